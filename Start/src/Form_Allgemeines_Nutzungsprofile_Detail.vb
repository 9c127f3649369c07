' Windows Forms dialog class, marked as designer-generated, that holds a component container and
' one single-precision value.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Starts at 0, the Single default, until some code assigns it.
    ''' </summary>
    Private VB_Nummer_Randbedingung As Single

End Class
