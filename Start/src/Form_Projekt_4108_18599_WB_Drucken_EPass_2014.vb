<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Ausdrucktyp is 0 until it is assigned. A Single holds whole numbers exactly up to
    ''' 16,777,216, so equality tests against whole-number values stay exact. Fractional values such
    ''' as 0.1 may not compare equal after arithmetic.
    ''' </summary>
    Private Ausdrucktyp As Single

    ' Speicherung erfolgreich
    Private Speichern_OK As Boolean

End Class
