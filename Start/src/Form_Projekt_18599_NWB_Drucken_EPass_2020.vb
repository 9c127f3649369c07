' Part of a designer-generated Windows Forms class that holds a designer components container and
' two form-level fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

#Region "Globale Variablen"

    ''' <summary>
    ''' Stored as a Single and holds 0 until assigned.
    ''' </summary>
    Private Ausdrucktyp As Single
    ''' <summary>
    ''' Holds False until assigned.
    ''' </summary>
    Private Speichern_OK As Boolean

#End Region

End Class 'Form_Projekt_18599_NWB_Drucken_EPass_2020
