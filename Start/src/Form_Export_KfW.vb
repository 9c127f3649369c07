' Designer-marked partial Windows Forms class that holds a component container and three private
' integer values as form state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Export_KfW
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three integers start at zero when the form is constructed.
    ''' </summary>
    Private VB_Typ As Integer
    Private VB_Anlass As Integer
    Private VB_Foerderung As Integer

End Class
