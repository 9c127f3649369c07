' Draws an energy label as a fixed 2200 by 600 pixel bitmap and shows it, scaled, in a PictureBox
' that fills the control. All inputs live in one VarSE structure behind pass-through properties.
' Setting a property does not redraw anything, so callers set the values and then call
' Aktualisieren; the constructor and every resize also redraw. Grafik_Aktualisieren picks a layout
' from EnEV: 1 draws a fixed 0 to 250 scale with two arrows, and 0 draws a scale chosen from
' Wert_zul_Neubau with three arrows. The Picture overloads hand the current image to
' Bild_speichern as a PNG file.
Imports System.Drawing.Text

Public Class Steuerelement_WB_Label
    ''' <summary>
    ''' Holds every input the drawing reads; Grafik_Aktualisieren also writes Skala back into it
    ''' when EnEV is 0.
    ''' </summary>
    Public Structure VarSE
        Public DatenPfad As String
        Public Bildname As String
        Public Wert_EE As Single
        Public Wert_PE As Single
        Public Wert_vorh As Single
        Public Wert_zul_Neubau As Single
        Public Wert_zul_Altbau As Single
        Public Skala As Integer
        Public EnEV As Integer
    End Structure

    '--------- Variablen -------------------------
    Dim Steuerelement As VarSE

    '------------ Deklaration von Namespace-Eigenschaften -------------
    Public Property Bildname() As String
        Get
            Return Steuerelement.Bildname
        End Get
        Set(ByVal value As String)
            ' Like every setter in this class, this only stores the value; the picture changes
            ' only after Aktualisieren or a resize.
            Steuerelement.Bildname = value
        End Set
    End Property
    Public Property DatenPfad() As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal value As String)
            ' Clear resets this to the application directory, and the first two Picture overloads
            ' append "\temp\" to it.
            Steuerelement.DatenPfad = value
        End Set
    End Property
    ''' <summary>
    ''' Read only by the EnEV 1 layout, which places the upper arrow from it.
    ''' </summary>
    Public Property Wert_EE() As Single
        Get
            Return Steuerelement.Wert_EE
        End Get
        Set(ByVal value As Single)
            Steuerelement.Wert_EE = value
        End Set
    End Property
    ''' <summary>
    ''' Read only by the EnEV 1 layout, which places the lower arrow from it.
    ''' </summary>
    Public Property Wert_PE() As Single
        Get
            Return Steuerelement.Wert_PE
        End Get
        Set(ByVal value As Single)
            Steuerelement.Wert_PE = value
        End Set
    End Property
    ''' <summary>
    ''' Read only by the EnEV 0 layout, which places the "Dieses Gebäude" arrow from it.
    ''' </summary>
    Public Property Wert_vorh() As Single
        Get
            Return Steuerelement.Wert_vorh
        End Get
        Set(ByVal value As Single)
            Steuerelement.Wert_vorh = value
        End Set
    End Property
    ''' <summary>
    ''' In the EnEV 0 layout this value places the "Neubau" arrow and also decides Skala.
    ''' </summary>
    Public Property Wert_zul_Neubau() As Single
        Get
            Return Steuerelement.Wert_zul_Neubau
        End Get
        Set(ByVal value As Single)
            Steuerelement.Wert_zul_Neubau = value
        End Set
    End Property
    Public Property Wert_zul_Altbau() As Single
        Get
            Return Steuerelement.Wert_zul_Altbau
        End Get
        Set(ByVal value As Single)
            Steuerelement.Wert_zul_Altbau = value
        End Set
    End Property
    ''' <summary>
    ''' In the EnEV 0 layout this is overwritten whenever Wert_zul_Neubau lies between 0 and 1000,
    ''' so a value set here only counts when Wert_zul_Neubau is outside that range.
    ''' </summary>
    Public Property Skala() As Integer
        Get
            Return Steuerelement.Skala
        End Get
        Set(ByVal value As Integer)
            Steuerelement.Skala = value
        End Set
    End Property
    ''' <summary>
    ''' Only 1 and 0 have a layout; any other value leaves just the white bitmap with the Label
    ''' resource band.
    ''' </summary>
    Public Property EnEV() As Integer
        Get
            Return Steuerelement.EnEV
        End Get
        Set(ByVal value As Integer)
            Steuerelement.EnEV = value
        End Set
    End Property

    '------------ Konstruktor -----------------------------------------
    Public Sub New()
        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Enables double-buffered painting done entirely by the control, and repaints on resize so
        ' the zoomed picture keeps following the control's size.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        ' Clear has to run before the first drawing so DatenPfad already has a value; the other
        ' values stay at their defaults (0, Nothing).
        Clear()

        ' With all values at zero, EnEV 0 is selected and Skala becomes 0, so the control starts
        ' out showing the 0 to 500 scale.
        Grafik_Aktualisieren()

    End Sub

    Public Sub Clear()
        ' Only the data path is reset; the energy values, EnEV and Skala keep whatever was set
        ' before.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    Public Sub Aktualisieren()
        ' Public entry point for redrawing after properties have been changed.
        Grafik_Aktualisieren()
    End Sub

    Private Sub Bild_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The bitmap size does not depend on the control's size, so each resize builds the same
        ' picture again and Zoom rescales it.
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' The PictureBox fills the whole control, so its click is passed on as the control's Click.
    ''' </summary>
    Private Sub PictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox.Click
        OnClick(e)
    End Sub

    'Speichern der Grafik
    Public Sub Picture()
        Try
            ' VB string comparison treats Nothing as equal to "", so a Bildname that was never set
            ' also shows the message and nothing is saved.
            If Steuerelement.Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' The path is built as DatenPfad & "\temp\" & Bildname & ".Png", for example Bildname
            ' "Label" gives ...\temp\Label.Png under the application directory. Any exception is
            ' caught and ignored, so the caller gets no sign that saving failed.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.Bildname & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as Picture() but adds "_" and the number to the file name; the &amp; conversion uses
    ''' the current culture, so under German settings 1.5 becomes "Label_1,5.Png".
    ''' </summary>
    Public Sub Picture(Zusatz As Single)
        Try
            If Steuerelement.Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.Bildname & "_" & Zusatz & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Picture(Pfad As String, Name As String, Zusatz As Single)
        Try
            ' Uses Or, so both strings are always tested; either one empty or Nothing stops the
            ' save.
            If Pfad = "" Or Name = "" Then
                MsgBox("Bitte einen Pfad und Dateinamen definieren.")
                Exit Sub
            End If
            ' Pfad is joined directly to Name with no separator, so the caller's Pfad must already
            ' end with a backslash.
            Bild_speichern(PictureBox.Image, Pfad & Name & "_" & Zusatz & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    '------------ Private Funktionen ----------------------------------

    Private Sub Grafik_Aktualisieren()
        ' Builds a new bitmap on each call and only then swaps it into the PictureBox, so a
        ' failure partway through leaves the previous picture shown.
        Dim myBitmap_bearb As Bitmap
        Dim formGraphics As Graphics
        Dim schriftart_normal As Font
        Dim schriftart_gross As Font
        Dim Pinsel_Schwarz As System.Drawing.Brush
        Dim Pinsel_Grau As System.Drawing.Brush
        Dim Stift_Schwarz As System.Drawing.Pen
        Dim myString As String
        Dim Platzhalter As Single
        Dim Reference As Single
        Dim x, y As Single

        Try
            ' Font sizes are in points on a 2200 pixel wide canvas; the picture only looks smaller
            ' on screen because Zoom scales it down.
            schriftart_normal = New Font("Arial", 40, FontStyle.Regular)
            schriftart_gross = New Font("Arial", 45, FontStyle.Regular)

            Pinsel_Schwarz = New SolidBrush(Color.Black)
            Pinsel_Grau = New SolidBrush(Color.Gray)
            Stift_Schwarz = New Pen(Color.Black, 2)

            ' A 32 bit ARGB bitmap, 2200 by 600, is the fixed drawing surface; every coordinate
            ' below is in these pixels.
            myBitmap_bearb = New Bitmap(2200, 600, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            formGraphics = Graphics.FromImage(myBitmap_bearb)
            ' Starts from opaque white because the text and arrow images are drawn on top without
            ' a background of their own.
            formGraphics.Clear(Color.White)
            formGraphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            formGraphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit


            '-------------------------------------------------------------------------------------------------
            'Grundraster
            '---------------------------------------------------------
            formGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ' The Label resource fills the band from x 25 to 2175 and y 175 to 425; the scale
            ' letters, tick lines and numbers below are placed inside or just under this band.
            formGraphics.DrawImage(My.Resources.Label, 25, 175, 2150, 250)
            ' Left offset that matches the band's left edge; the EnEV 1 positions are given
            ' relative to it.
            Platzhalter = 25

            ' Layout selector: 1 uses the fixed graduated scale with energy arrows, 0 uses a
            ' linear scale that adapts to the requirement values.
            Select Case Steuerelement.EnEV


                Case 1 'EnEV = 2014
                    '------ Bildskala oben ----------
                    y = 270
                    myString = "0"
                    ' Each label is centred on its tick position by subtracting half of its
                    ' measured width; for "0" the centre is at 25 + 21 = 46.
                    x = CType(Platzhalter + 21 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "25"
                    x = CType(Platzhalter + 214 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "50"
                    x = CType(Platzhalter + 425 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "75"
                    x = CType(Platzhalter + 627 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "100"
                    x = CType(Platzhalter + 830 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "125"
                    x = CType(Platzhalter + 1046 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "150"
                    x = CType(Platzhalter + 1253 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "175"
                    x = CType(Platzhalter + 1465 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "200"
                    x = CType(Platzhalter + 1664 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "225"
                    x = CType(Platzhalter + 1876 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "≥250"
                    x = CType(Platzhalter + 2082 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)

                    'Striche
                    x = Platzhalter + 267
                    ' Vertical class-boundary lines run from y 265 up to 180 across the band; they
                    ' sit between the letter positions drawn next, not at the number ticks.
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 425
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 627
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 830
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 1086
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 1332
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 1664
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)
                    x = Platzhalter + 2013
                    formGraphics.DrawLine(Stift_Schwarz, x, 265, x, 180)


                    '----- Bildskala unten -----------
                    y = 190
                    ' Class letters sit inside the band at y 190, each centred on its own position
                    ' like the numbers above.
                    myString = "A+"
                    x = CType(Platzhalter + 150 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "A"
                    x = CType(Platzhalter + 346 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "B"
                    x = CType(Platzhalter + 523 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "C"
                    x = CType(Platzhalter + 731 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "D"
                    x = CType(Platzhalter + 955 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "E"
                    x = CType(Platzhalter + 1208 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "F"
                    x = CType(Platzhalter + 1505 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "G"
                    x = CType(Platzhalter + 1834 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                    myString = "H"
                    x = CType(Platzhalter + 2082 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                    formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)

                    'Pfeil und Wert für Endenergie
                    Reference = 250
                    ' Maps the end-energy value onto the uneven scale in three linear pieces. VB
                    ' uses the first Case that matches, so exactly 100 falls in the first piece
                    ' and exactly 200 in the second.
                    Select Case Steuerelement.Wert_EE
                        Case 0 To 100
                            ' First piece: 2013 / 250 = 8.052 pixels per unit from the "0"
                            ' position. For 50, x = 25 + 21 + 402.6 - 56 = 392.6, so the 120 pixel
                            ' arrow is centred at 452.6, near the "50" label at 450.
                            x = Platzhalter + 21 + 2013 / Reference * Steuerelement.Wert_EE - 56
                        Case 100 To 200
                            ' Second piece: 8.34 pixels per unit from the "100" position at 855,
                            ' so 200 lands at 855 + 834 = 1689, the "200" position. For 150, x =
                            ' 25 + 830 + 417 - 56 = 1216.
                            x = CType(Platzhalter + 830 + 8.34 * (Steuerelement.Wert_EE - 100) - 56, Single)
                        Case 200 To 250
                            ' Third piece: 6.98 pixels per unit from the "200" position, so 250
                            ' reaches 1689 + 349 = 2038, the last boundary line. For 230, x = 1689
                            ' + 209.4 - 56 = 1842.4.
                            x = CType(Platzhalter + 1664 + 6.98 * (Steuerelement.Wert_EE - 200) - 56, Single)
                        Case Is > 250
                            ' Anything above 250 is pinned to the last boundary, so the arrow
                            ' never moves past the "≥250" area.
                            x = Platzhalter + 2013 - 56
                    End Select

                    ' Upper arrow image, 120 by 150, from y 25 down to 175, where the band starts.
                    formGraphics.DrawImage(My.Resources.Pfeil_oben, x, 25, 120, 150)
                    myString = "Endenergiebedarf dieses Gebäudes"
                    ' Keeps the caption on screen. Left of 1045 the text starts at the arrow's
                    ' right edge (x + 120). Otherwise it is right-aligned to end 20 pixels past
                    ' the arrow's left edge; for x = 1216 the text ends at 1236.
                    Select Case x
                        Case Is < 1045
                            x = x + 120
                        Case Is >= 1045
                            x = x + 20 - formGraphics.MeasureString(myString, schriftart_gross).Width
                    End Select
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Schwarz, x, 15)
                    ' FormatNumber uses two decimals and the current culture's separators; the
                    ' value line uses the same x as the caption, so both lines line up.
                    myString = FormatNumber(Steuerelement.Wert_EE, 2) & " kWh/(m²a)"
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Schwarz, x, 80)

                    'Pfeil und Wert für Primärenergie
                    Select Case Steuerelement.Wert_PE
                        Case 0 To 100
                            x = Platzhalter + 21 + 2013 / Reference * Steuerelement.Wert_PE - 56
                        Case 100 To 200
                            x = CType(Platzhalter + 830 + 8.34 * (Steuerelement.Wert_PE - 100) - 56, Single)
                        Case 200 To 250
                            x = CType(Platzhalter + 1664 + 6.98 * (Steuerelement.Wert_PE - 200) - 56, Single)
                        Case Is > 250
                            x = Platzhalter + 2013 - 56
                    End Select

                    ' A height of -150 makes GDI+ draw the image flipped vertically, covering y
                    ' 425 to 575 just below the band, so the lower arrow points up at the scale.
                    formGraphics.DrawImage(My.Resources.Pfeil_oben, x, 575, 120, -150)
                    myString = "Primärenergiebedarf dieses Gebäudes"
                    Select Case x
                        Case Is < 1045
                            x = x + 120
                        Case Is >= 1045
                            x = x + 20 - formGraphics.MeasureString(myString, schriftart_gross).Width
                    End Select
                    ' Below the band the order is reversed compared with the top: the value at y
                    ' 450 is nearest the arrow and the caption at y 515 sits under it.
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Schwarz, x, 515)
                    myString = FormatNumber(Steuerelement.Wert_PE, 2) & " kWh/(m²a)"
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Schwarz, x, 450)

                Case 0 'EnEV = 2009
                    ' Chooses the scale range from the new-build requirement. Because the first
                    ' matching Case wins, 250 gives Skala 0 and 500 gives Skala 1. Values below 0
                    ' or above 1000 leave Skala as it was.
                    Select Case Steuerelement.Wert_zul_Neubau
                        Case 0 To 250
                            Steuerelement.Skala = 0
                        Case 250 To 500
                            Steuerelement.Skala = 1
                        Case 500 To 750
                            Steuerelement.Skala = 2
                        Case 750 To 1000
                            Steuerelement.Skala = 3
                    End Select

                    '------ Bildskala oben ----------
                    Select Case Steuerelement.Skala
                        ' Every Skala case puts 11 labels at x 100, 300, ..., 2100, one step of
                        ' 200 pixels each, and only the step value changes: 50, 100, 150 or 200.
                        ' The matching Reference (500, 1000, 1500, 2000) is the value at x 2100.
                        Case 0
                            y = 270
                            myString = "0"
                            x = CType(100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "50"
                            x = CType(300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "100"
                            x = CType(500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "150"
                            x = CType(700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "200"
                            x = CType(900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "250"
                            x = CType(1100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "300"
                            x = CType(1300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "350"
                            x = CType(1500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "400"
                            x = CType(1700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "450"
                            x = CType(1900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "≥500"
                            x = CType(2100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            ' Reference is used by every arrow below: position = 100 + 2000 /
                            ' Reference * value. With Reference 500 the value 125 maps to 600, the
                            ' midpoint between the "100" and "150" labels.
                            Reference = 500

                        Case 1
                            y = 270
                            myString = "0"
                            x = CType(100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "100"
                            x = CType(300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "200"
                            x = CType(500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "300"
                            x = CType(700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "400"
                            x = CType(900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "500"
                            x = CType(1100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "600"
                            x = CType(1300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "700"
                            x = CType(1500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "800"
                            x = CType(1700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "900"
                            x = CType(1900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "≥1.000"
                            x = CType(2100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            Reference = 1000

                        Case 2
                            y = 270
                            myString = "0"
                            x = CType(100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "150"
                            x = CType(300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "300"
                            x = CType(500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "450"
                            x = CType(700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "600"
                            x = CType(900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "750"
                            x = CType(1100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "900"
                            x = CType(1300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1050"
                            x = CType(1500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1200"
                            x = CType(1700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1350"
                            x = CType(1900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "≥1.500"
                            x = CType(2100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            Reference = 1500

                        Case 3
                            y = 270
                            myString = "0"
                            x = CType(100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "200"
                            x = CType(300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "400"
                            x = CType(500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "600"
                            x = CType(700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "800"
                            x = CType(900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1.000"
                            x = CType(1100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1.200"
                            x = CType(1300 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1.400"
                            x = CType(1500 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1.600"
                            x = CType(1700 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "1.800"
                            x = CType(1900 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            myString = "≥2.000"
                            x = CType(2100 - (formGraphics.MeasureString(myString, schriftart_normal).Width * 0.5), Single)
                            formGraphics.DrawString(myString, schriftart_normal, Pinsel_Schwarz, x, y)
                            Reference = 2000

                    End Select

                    '----- Pfeil Wert für vorhandene Wärmebrückenwert -----------

                    x = 100 + 2000 / Reference * Steuerelement.Wert_vorh - 60
                    ' The arrow's left edge is the mapped position minus 60, so the 120 pixel
                    ' image is centred on the value; for 125 at Reference 500 it spans 540 to 660.
                    formGraphics.DrawImage(My.Resources.Pfeil_oben, x, 25, 120, 150)
                    myString = "Dieses Gebäude"
                    ' Captions left of 1100 start just right of the arrow (x + 120). Captions
                    ' right of 1100 are moved left by 130 plus the text width so they end before
                    ' the arrow. At exactly 1100 neither branch applies and the text starts at the
                    ' arrow's left edge.
                    If x < 1100 Then
                        x = x + 120
                    End If
                    If x > 1100 Then
                        x = x - 130 - formGraphics.MeasureString(myString, schriftart_gross).Width
                    End If
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Schwarz, x, 15)
                    myString = FormatNumber(Steuerelement.Wert_vorh, 2) & " kWh/(m²a)"
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Schwarz, x, 80)

                    ' Both requirement arrows hang below the band from y 425 to 575, in the same
                    ' place as the flipped arrow of the EnEV 1 layout.
                    x = 100 + 2000 / Reference * Steuerelement.Wert_zul_Neubau - 60
                    formGraphics.DrawImage(My.Resources.Pfeil_unten, x, 425, 120, 150)
                    myString = "Neubau"
                    ' Right-aligns "Neubau" so it ends 30 pixels into the arrow image's left side,
                    ' keeping the label to the left of its arrow.
                    x = 100 + 2000 / Reference * Steuerelement.Wert_zul_Neubau - 60 - formGraphics.MeasureString(myString, schriftart_gross).Width + 30
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Grau, x, 445)
                    x = 100 + 2000 / Reference * Steuerelement.Wert_zul_Altbau - 60
                    formGraphics.DrawImage(My.Resources.Pfeil_unten, x, 425, 120, 150)
                    myString = "Modernisierung"
                    ' "Modernisierung" starts 100 pixels right of its arrow's left edge, so the
                    ' two requirement labels point away from each other.
                    x = x + 100
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Grau, x, 445)

                    'Anforderungsbereich
                    formGraphics.FillRectangle(System.Drawing.Brushes.White, 25, 535, 2150, 80)

                    ' Before this label is drawn, a white rectangle covers the strip from y 535 to
                    ' the bottom. That hides the lower ends of both down arrows, so the text is
                    ' drawn on a clear background.
                    myString = "Anforderungswert"
                    ' Centres the text between the two requirement arrow centres. With Reference
                    ' 500, Altbau 200 and Neubau 100 the centres are 900 and 500, so the text is
                    ' centred at 700.
                    x = (100 + 2000 / Reference * Steuerelement.Wert_zul_Altbau + (100 + 2000 / Reference * Steuerelement.Wert_zul_Neubau)) / 2 - formGraphics.MeasureString(myString, schriftart_gross).Width / 2
                    formGraphics.DrawString(myString, schriftart_gross, Pinsel_Grau, x, 535)
            End Select
            'Display the graphic in the PictureBox
            formGraphics.Dispose() : schriftart_normal.Dispose() : schriftart_gross.Dispose() : Pinsel_Schwarz.Dispose() : Pinsel_Grau.Dispose() : Stift_Schwarz.Dispose()
            ' The finished bitmap replaces the old image before the old one is disposed, so the
            ' PictureBox never holds a disposed image while it paints.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = myBitmap_bearb
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed 2200 by 600 bitmap into the control while keeping its aspect
            ' ratio, which is why redrawing on resize gives the same bitmap again.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception

        End Try

    End Sub

End Class
