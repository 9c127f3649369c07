' Designer-generated part of a Windows form class, holding the designer's component container and
' form-level fields that every member of the class can use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    '**** Globale Variable

    Dim VB_Nummer_Anlage As Single
    Dim Sofortbeenden As Single
    Dim EnEV As Integer
End Class
