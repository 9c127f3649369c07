' Designer-generated part of a Windows form class, declaring its component container and one
' numeric field.
Imports Infragistics.Win.UltraWinTabControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Anlage_Klima_WB_Detail
    Inherits System.Windows.Forms.Form

    'Requires the Windows Forms Designer.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Held as a Single, so not every whole number above 16,777,216 can be stored exactly.
    ''' </summary>
    Private VB_Nummer_Anlage As Single

End Class
