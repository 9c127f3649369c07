' Designer-generated partial Windows form class with a components container and two private fields
' visible to its other partial parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Bauteil_Dachfenster_Detail_18599
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared as Single, so it can hold fractional values.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    Dim VB_Typ As Integer

End Class
