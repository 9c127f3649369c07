Imports System.Runtime.InteropServices.Marshal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ' Ausdrucktypkennung (Falzung)
    Dim Ausdrucktyp As Single
    ' Überprüfung, ob sowohl Projekt- als auch Firmendaten mit OK gespeichert wurden
    Dim Speichern_OK As Boolean
End Class
