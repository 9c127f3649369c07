Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Bauteil_Dachfenster_Detail_18599_ALT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's designer components; like any reference field it starts as Nothing until
    ''' something assigns it a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ' Variablen, die alle Steuerelemente miteinander teilen:
    Private VB_Nummer_Bauteil As Single


End Class
