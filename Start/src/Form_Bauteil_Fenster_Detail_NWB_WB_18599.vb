' Designer-generated partial Windows Forms class that holds a component container plus two
' per-form values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared as Single, so it can hold fractional values, not just whole numbers.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    Dim VB_Typ As Integer

End Class
