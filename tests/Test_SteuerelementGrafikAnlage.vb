Imports System.Drawing
Imports System.Windows.Forms
Imports Steuerelement_Grafik_Anlage

Public Class Test_SteuerelementGrafikAnlage

    ' Bounding box of the pixels of an image inside the given area that match the colour test.
    Private Shared Function Flaeche(Bild As Bitmap, x0 As Integer, x1 As Integer, y0 As Integer, y1 As Integer, Farbe As Func(Of Color, Boolean)) As Rectangle
        Dim l = Integer.MaxValue, r = -1, o = Integer.MaxValue, u = -1
        For y = y0 To Math.Min(y1, Bild.Height - 1)
            For x = x0 To Math.Min(x1, Bild.Width - 1)
                If Farbe(Bild.GetPixel(x, y)) Then
                    l = Math.Min(l, x) : r = Math.Max(r, x) : o = Math.Min(o, y) : u = Math.Max(u, y)
                End If
            Next
        Next
        If r < 0 Then Return Rectangle.Empty
        Return Rectangle.FromLTRB(l, o, r + 1, u + 1)
    End Function

    Private Shared ReadOnly Schwarz As Func(Of Color, Boolean) = Function(c) c.A > 128 AndAlso c.R < 110 AndAlso c.G < 110 AndAlso c.B < 110
    Private Shared ReadOnly Rot As Func(Of Color, Boolean) = Function(c) c.A > 128 AndAlso c.R > 180 AndAlso c.G < 90 AndAlso c.B < 90

    Private Shared Function Bild(Steuerelement As Control) As Bitmap
        Return CType(Steuerelement.Controls.OfType(Of PictureBox)().First().Image, Bitmap)
    End Function

    <Fact>
    Public Sub Waermebilanz_Heizung_zeigt_jeden_Wert_in_seiner_Zeile()
        ' As Form_Anlage_4701_10_Heizung_Uebersicht fills it: only the ventilation heat demand
        ' q_H_L gets a long number, every other row keeps a short zero.
        Dim Grafik As New Steuerelement_Heizung_4701_Waerme
        Grafik.Clear()
        Grafik.q_H_L = 98765432.1
        Grafik.Aktualisieren()
        Dim b = Bild(Grafik)
        ' The rows of the column centred at x 636 start at y 203 (q_H_TW), 244 (q_H_L) and 285
        ' (q_H_ce).
        Dim TW = Flaeche(b, 500, 772, 203, 236, Schwarz)
        Dim L = Flaeche(b, 500, 772, 244, 277, Schwarz)
        Dim ce = Flaeche(b, 500, 772, 285, 318, Schwarz)
        Assert.True(L.Width > TW.Width + 50, TW.Width & " / " & L.Width)
        Assert.True(L.Width > ce.Width + 50, ce.Width & " / " & L.Width)
    End Sub

    <Fact>
    Public Sub Lueftungsgrafik_zeigt_ungueltige_Anlagennummer_rot()
        Dim Grafik As New Steuerelement_Grafik_Anlage_Lueftung
        Grafik.Size = New Size(800, 200)
        Grafik.RLT_Anlagentyp = 3
        Grafik.Anlagennummer = 0
        Grafik.Aktualisieren()
        Assert.False(Flaeche(Bild(Grafik), 0, 799, 0, 40, Rot).IsEmpty)

        Grafik.Anlagennummer = 2
        Grafik.Aktualisieren()
        Assert.True(Flaeche(Bild(Grafik), 0, 799, 0, 40, Rot).IsEmpty)
        Assert.False(Flaeche(Bild(Grafik), 0, 799, 0, 40, Schwarz).IsEmpty)
    End Sub

    <Fact>
    Public Sub Sprachtexte_erscheinen_in_der_Lueftungsgrafik()
        ' Modul_Berechnung_Bauteile hands both captions over through Class_Sprache.
        Dim Grafik As New Steuerelement_Grafik_Anlage_Lueftung
        Grafik.Size = New Size(800, 200)
        Grafik.Anlagennummer = 2
        Grafik.Aktualisieren()
        Dim Vorher = Flaeche(Bild(Grafik), 0, 799, 0, 40, Schwarz).Width
        Grafik.Anlagennummer = 0
        Grafik.Aktualisieren()
        Dim VorherRot = Flaeche(Bild(Grafik), 0, 799, 0, 40, Rot).Width

        Dim Sprache As New Class_Sprache
        Try
            Sprache.SpracheSetzen("Beschriftung_Anlagennummer", "Nummer der raumlufttechnischen Anlage")
            Sprache.SpracheSetzen("Beschriftung_ungueltige_Anlagennummer", "Diese Anlagenkonfiguration ist leider nicht zulässig")
            Grafik.Aktualisieren()
            Assert.True(Flaeche(Bild(Grafik), 0, 799, 0, 40, Rot).Width > VorherRot + 50)
            Grafik.Anlagennummer = 2
            Grafik.Aktualisieren()
            Assert.True(Flaeche(Bild(Grafik), 0, 799, 0, 40, Schwarz).Width > Vorher + 50)
        Finally
            Sprache.SpracheSetzen("Beschriftung_Anlagennummer", "Anlagennummer")
            Sprache.SpracheSetzen("Beschriftung_ungueltige_Anlagennummer", "Ungültige Anlagenkonfiguration")
        End Try
    End Sub

    <Fact>
    Public Sub Neuzeichnen_gibt_das_ersetzte_Bild_frei()
        ' Each control of this part draws a new bitmap on every resize; the one it replaces has
        ' to be released, or GDI memory grows with each resize. A released bitmap has no Width.
        For Each Typ In GetType(Steuerelement_Warmwasser_4701_Hilfsenergie).Assembly.GetTypes().Where(Function(t) GetType(UserControl).IsAssignableFrom(t))
            Dim Steuerelement = CType(Activator.CreateInstance(Typ), Control)
            Steuerelement.Size = New Size(300, 200)
            Dim Alt = Bild(Steuerelement)
            Steuerelement.Size = New Size(400, 300)
            Assert.NotSame(Alt, Bild(Steuerelement))
            Assert.Throws(Of ArgumentException)(Function() Alt.Width)
        Next
    End Sub

End Class
