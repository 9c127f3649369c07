' Designer-generated partial Windows Forms form class holding the designer's component container
' plus three private fields, two Single and one Integer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Private VB_Nummer_Anlage As Single
    Private Sofortbeenden As Single
    Private EnEV As Integer

End Class
