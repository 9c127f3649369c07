' Designer-generated partial half of a Windows Forms form, holding the designer's component
' container and one Single field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A class-level Dim declares a private field, which starts at 0 until assigned.
    ''' </summary>
    Dim VB_Nummer_Raum As Single

End Class
