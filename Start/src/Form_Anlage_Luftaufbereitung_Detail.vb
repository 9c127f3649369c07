' Partial Windows Forms form that holds a designer component container, a Single number and a
' Luftaufbereitung value as private form state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class Form_Anlage_Luftaufbereitung_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes these fields private to this form.
    ''' </summary>
    Dim VB_Nummer_Anlage As Single
    Dim Luftaufbereitung As DLL_Structure.Class_Structure.VarLuftaufbereitung

End Class
