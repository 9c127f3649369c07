Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer verwendet.
    Private components As System.ComponentModel.IContainer

    ' Für die Steuerung des Formulars notwendige Variable
End Class
