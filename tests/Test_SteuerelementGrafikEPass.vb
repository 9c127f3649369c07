Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Steuerelement_Grafik_EPass

Public Class Test_SteuerelementGrafikEPass

    ' Bounding box of the dark (text) pixels of an image inside the given area.
    Private Shared Function Tinte(Bild As Bitmap, x0 As Integer, x1 As Integer, y0 As Integer, y1 As Integer) As Rectangle
        Dim l = Integer.MaxValue, r = -1, o = Integer.MaxValue, u = -1
        For y = y0 To Math.Min(y1, Bild.Height - 1)
            For x = x0 To Math.Min(x1, Bild.Width - 1)
                Dim c = Bild.GetPixel(x, y)
                If c.A > 128 AndAlso c.R < 110 AndAlso c.G < 110 AndAlso c.B < 110 Then
                    l = Math.Min(l, x) : r = Math.Max(r, x) : o = Math.Min(o, y) : u = Math.Max(u, y)
                End If
            Next
        Next
        If r < 0 Then Return Rectangle.Empty
        Return Rectangle.FromLTRB(l, o, r + 1, u + 1)
    End Function

    Private Shared Function Bild(Steuerelement As Control) As Bitmap
        Return CType(Steuerelement.Controls.OfType(Of PictureBox)().First().Image, Bitmap)
    End Function

    <Fact>
    Public Sub Energieklassen_Label_setzt_Pfeile_in_das_Band_der_Klasse()
        ' As Form_Zentrale_2 fills it: final energy 150 kWh/(m²a) lies in class E (130 to 160),
        ' primary energy 60 kWh/(m²a) in class B (50 to 75).
        Dim Label As New Steuerelement_WB_Label
        Label.Wert_EE = 150
        Label.Wert_PE = 60
        Label.EnEV = 1
        Label.Aktualisieren()
        Dim b = Bild(Label)
        ' The class limits are the ticks of the scale, 25 px (the band's left edge) plus 1086 for
        ' 130, 1332 for 160, 425 for 50 and 627 for 75.
        ' On the right half the caption ends 20 px into the 120 px arrow (its middle is 40 px
        ' further right); on the left half it starts right after the arrow (its middle is 60 px
        ' to the left).
        Dim Oben = Tinte(b, 0, 2199, 0, 172)
        Dim MitteEE = Oben.Right + 40
        Assert.InRange(MitteEE, 25 + 1086, 25 + 1332)
        Dim Unten = Tinte(b, 0, 2199, 430, 599)
        Dim MittePE = Unten.Left - 60
        Assert.InRange(MittePE, 25 + 425, 25 + 627)
    End Sub

    <Theory>
    <InlineData(250.0F, 0)>
    <InlineData(300.0F, 1)>
    <InlineData(800.0F, 3)>
    Public Sub Grenzwertskala_folgt_dem_Neubauwert(Neubau As Single, Skala As Integer)
        ' EnEV 0 picks the scale from the new-building limit; 250 still takes the first scale.
        Dim Label As New Steuerelement_WB_Label
        Label.EnEV = 0
        Label.Skala = 2
        Label.Wert_zul_Neubau = Neubau
        Label.Aktualisieren()
        Assert.Equal(Skala, Label.Skala)
    End Sub

    <Fact>
    Public Sub Klick_auf_das_Label_meldet_das_Steuerelement()
        ' Form_Zentrale_2 opens the class overview from the label's Click. The picture fills the
        ' control, so a click on it has to arrive there.
        Dim Label As New Steuerelement_WB_Label
        Dim Geklickt = 0
        AddHandler Label.Click, Sub(s, e) Geklickt += 1
        Dim Bildfeld = Label.Controls.OfType(Of PictureBox)().First()
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Bildfeld, {EventArgs.Empty})
        Assert.Equal(1, Geklickt)
    End Sub

    <Fact>
    Public Sub Ausweisseite_wird_mit_den_Werten_als_Png_gespeichert()
        ' The print screen renders each page and saves it as Pfad & Name & "_" & Nummer & ".Png".
        Dim Pfad = Path.Combine(Path.GetTempPath(), "EPass_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Pfad)
        Try
            Dim Seite As New Steuerelement_WB2020_Seite_1
            Seite.Clear()
            Seite.EPASS_Zahl_1 = 1
            Seite.Aktualisieren()
            Seite.Picture(Pfad, "Energieausweis_Seite_1", 1)
            Seite.EPASS_Zahl_1 = 123456789
            Seite.Aktualisieren()
            Seite.Picture(Pfad, "Energieausweis_Seite_1", 2)

            Dim Klein = New Bitmap(New MemoryStream(File.ReadAllBytes(Pfad & "Energieausweis_Seite_1_1.Png")))
            Dim Gross = New Bitmap(New MemoryStream(File.ReadAllBytes(Pfad & "Energieausweis_Seite_1_2.Png")))
            Assert.Equal(New Size(1653, 2339), Gross.Size)
            ' EPASS_Zahl_1 is written left-aligned from x 596 in the row at y 744.
            Dim Zeile_Klein = Tinte(Klein, 596, 1200, 744, 772)
            Dim Zeile_Gross = Tinte(Gross, 596, 1200, 744, 772)
            Assert.True(Zeile_Gross.Width > Zeile_Klein.Width + 60, Zeile_Klein.Width & " / " & Zeile_Gross.Width)
        Finally
            Directory.Delete(Pfad, True)
        End Try
    End Sub

    <Fact>
    Public Sub Neuzeichnen_gibt_das_ersetzte_Bild_frei()
        ' Each control of this part draws a new bitmap on every resize; the one it replaces has
        ' to be released, or GDI memory grows with each resize. A released bitmap has no Width.
        ' Page 2 (2020) reads its label back from the temp folder below DatenPfad, by default the
        ' folder of the library.
        Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(GetType(Steuerelement_NWB_Label).Assembly.Location), "temp"))
        For Each Typ In GetType(Steuerelement_NWB_Label).Assembly.GetTypes().Where(Function(t) GetType(UserControl).IsAssignableFrom(t))
            Dim Steuerelement = CType(Activator.CreateInstance(Typ), Control)
            Steuerelement.Size = New Size(300, 200)
            Dim Alt = Bild(Steuerelement)
            Steuerelement.Size = New Size(400, 300)
            Assert.NotSame(Alt, Bild(Steuerelement))
            Assert.Throws(Of ArgumentException)(Function() Alt.Width)
        Next
    End Sub

End Class
