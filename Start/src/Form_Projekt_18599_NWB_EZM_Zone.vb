' Declares part of a Windows Forms form, holding the designer's component container and one
' numeric field.
Imports Infragistics.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Projekt_18599_NWB_EZM_Zone
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Starts at 0, the default for an unassigned Single field.
    ''' </summary>
    Private VB_Nummer_Zonen As Single

End Class
