' Designer-generated part of a Windows Forms form, holding the designer's component container and
' one numeric field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Allgemeines_WB_4108
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Class-level Dim makes this private to the form; it starts at 0 until assigned.
    ''' </summary>
    Dim Berechnungsart As Single

End Class
