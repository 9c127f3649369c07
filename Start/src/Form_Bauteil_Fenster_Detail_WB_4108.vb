' Designer-marked partial form class holding a component container and one Single-precision field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private VB_Nummer_Bauteil As Single

End Class
