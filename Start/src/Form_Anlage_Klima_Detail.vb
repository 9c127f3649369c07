' Designer part of a partial Windows Forms form, which the compiler merges with any other parts of
' the class; it adds the components container and two private Single fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Anlage_Klima_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Private VB_Nummer_Anlage As Single
    Private Sofortbeenden As Single
End Class
