Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Steuerelement_Formelberechnung

Public Class Test_Formelberechnung

    ' Types the formula into the field and leaves it, as a user does; returns whether LostAction came.
    Private Shared Function Eingeben(Feld As FormelControl, Formel As String) As Boolean
        ' The flag is captured by the lambda, so the handler is attached before the text changes;
        ' each call adds one more handler to the control.
        Dim Gemeldet As Boolean = False
        AddHandler Feld.LostAction, Sub(sender) Gemeldet = True
        Dim Eingabe As Control = Feld.Controls("Text_Formel")
        Eingabe.Text = Formel
        ' OnLostFocus is protected on Control, so it is invoked through reflection on the inner
        ' text box to run the leave logic without real window focus.
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Eingabe, New Object() {EventArgs.Empty})
        Return Gemeldet
    End Function

    Private Shared Sub MitKultur(Name As String, Pruefung As Action)
        Dim Vorher As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo(Name)
        Try
            ' Finally restores the previous culture even when an assertion throws, so later tests
            ' keep their own culture.
            Pruefung()
        Finally
            Thread.CurrentThread.CurrentCulture = Vorher
        End Try
    End Sub

    <Fact>
    Public Sub Formel_mit_Dezimalkomma_ergibt_ihren_Wert()
        MitKultur("de-DE",
            Sub()
                Dim Feld As New FormelControl
                ' Under de-DE the comma is the decimal separator: 12.5*3 = 37.5, plus 2 gives
                ' 39.5.
                Assert.True(Eingeben(Feld, "12,5*3+2"))
                Assert.Equal("12,5*3+2", Feld.Formel)
                Assert.Equal(39.5F, Feld.Wert)
            End Sub)
    End Sub

    <Fact>
    Public Sub Formel_mit_Dezimalpunkt_ergibt_ihren_Wert_auch_in_englischer_Kultur()
        MitKultur("en-US",
            Sub()
                Dim Feld As New FormelControl
                Eingeben(Feld, "(1,5+2.5)*2")
                ' Comma and point are both read as decimal points here: (1.5+2.5)*2 = 8.
                Assert.Equal(8.0F, Feld.Wert)
            End Sub)
    End Sub

    <Fact>
    Public Sub Leere_Eingabe_wird_zu_null()
        Dim Feld As New FormelControl
        ' 7 is set first, so the later 0 shows that the empty input replaced the old value.
        Feld.Wert = 7
        Eingeben(Feld, "")
        Assert.Equal("0", Feld.Formel)
        Assert.Equal(0.0F, Feld.Wert)
    End Sub

End Class
