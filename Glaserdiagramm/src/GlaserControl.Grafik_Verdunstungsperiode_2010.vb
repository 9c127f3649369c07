' Draws the vapour-pressure diagram for the evaporation period into a new bitmap and evaluates
' condensation for the component held in Bauteil. The horizontal axis is the running sum of Dicke
' × Mue_Min over layers 1 to 15, so each layer's width shows its diffusion resistance. The
' vertical axis is pressure in Pa on a 2500 or 4500 scale chosen by VB_Skalentyp. Boundary
' pressures go to Bauteilauswertung.Dampf_Dunst, layer resistances to Bauteilauswertung.Lambda and
' the U-value to Bauteil.UWert. The Dampf_Fehler flags pick the condensation case, which sets the
' partial-pressure line, the amounts in Ergebnis and the text boxes; those flags and the
' Berechnung_Druck_* values are only read here.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class GlaserControl
    Inherits UserControl

#Region "  Grafik: Dunst-Diffusionsdiagramm erstellen und Eigenschaften festlegen... "

    ''' <summary>
    ''' Rebuilds the whole image on every call and keeps nothing drawn before. The new bitmap is put
    ''' into the picture box before any drawing starts, so if an exception ends the routine early,
    ''' the box still shows that bitmap with whatever had been drawn on it so far.
    ''' </summary>
    Private Sub Grafik_Verdunstungsperiode_2010_Aktualisieren()

        ' The empty Catch swallows every exception and shows no message. This includes the
        ' OverflowException raised when an infinite or NaN Single is converted to an Integer
        ' Rectangle coordinate, for example when C_S_Gesamt_d is 0.
        Try

            ' The picture box is sized first because every coordinate below comes from
            ' Grafik_Dunst.Width and Height. A control of 955 by 538 gives a drawing area of 935
            ' by 500, and the examples further down use those numbers.
            Grafik_Dunst.Width = Me.Width - 20
            Grafik_Dunst.Height = Me.Height - 38

            ' The bitmap has exactly the size of the picture box. The Graphics made from it is
            ' released together with the fonts and pens at the end of the routine, while the
            ' bitmap itself stays with the picture box.
            Dim myBitmap As New Bitmap(Grafik_Dunst.Width, Grafik_Dunst.Height, PixelFormat.Format32bppArgb)
            Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)
            myGraphics.Clear(Color.White)


            ' The old image is taken out before the new one is assigned and only disposed
            ' afterwards, so the picture box never refers to a disposed bitmap. Without the
            ' Dispose, each replaced bitmap would wait for the garbage collector.
            Dim Bild_Alt As Image = Grafik_Dunst.Image
            Grafik_Dunst.Image = myBitmap
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()


            ' Value 0 selects fast rendering without anti-aliasing and value 1 smoothed rendering
            ' with ClearType text. Any other value leaves the Graphics defaults in place.
            Select Case VB_Grafik_Qualitaet

                ' HighSpeed compositing and single-bit text give the plainest and fastest output.
                Case 0

                    myGraphics.CompositingQuality = CompositingQuality.HighSpeed
                    myGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
                    myGraphics.SmoothingMode = SmoothingMode.HighSpeed

                Case 1

                    myGraphics.CompositingQuality = CompositingQuality.HighQuality
                    myGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    myGraphics.SmoothingMode = SmoothingMode.HighQuality

            End Select


            ' Captions are read from My.Settings; only the unit suffixes are literal strings in
            ' this routine.
            Dim Bezeichnung_Dunst As String = My.Settings.Beschriftung_Diffusionsdiagramm_Verdunstungsperiode

            ' The thickness and U-value captions get ": " appended here, so the number and unit
            ' can follow directly when the legend lines are built.
            Dim TextDicke As String = My.Settings.Beschriftung_Dicke & ": "
            Dim Masseinheit_cm As String = " [cm]"

            Dim TextUWert As String = My.Settings.Beschriftung_U_Wert & ": "
            Dim Masseinheit_W_m2K As String = " [W/(m²*K)]"

            Dim B_S_Kurve As String = My.Settings.Beschriftung_Saettigungskurve
            Dim B_D_Kurve As String = My.Settings.Beschriftung_Dampfteildruckkurve

            ' Bold 12 is the heading, bold 9 the U-value and thickness lines, Arial Narrow 8 the
            ' legend and axis caption, 7 the axis numbers, and bold 7 the layer numbers, pressure
            ' labels and side captions.
            Dim Font12B As New Font("Arial", 12, FontStyle.Bold)
            Dim Font9B As New Font("Arial", 9, FontStyle.Bold)
            Dim Font8 As New Font("Arial Narrow", 8)
            Dim Font7 As New Font("Arial", 7)
            Dim Font7B As New Font("Arial", 7, FontStyle.Bold)

            ' Gray outlines the layers and draws the scale. Red pens draw the saturation curve and
            ' the pressure axis, green pens the partial-pressure line, and the black 2 px pen the
            ' outer frame.
            Dim Linie1 As New Pen(Color.Gray, 1)
            Dim Linie2r As New Pen(Color.Red, 2)
            Dim Linie1r As New Pen(Color.Red, 1)
            Dim Linie2g As New Pen(Color.Green, 2)
            Dim Linie1rPunkt As New Pen(Color.Red, 1)
            Dim Linie1gPunkt As New Pen(Color.Green, 1)
            Dim Linie2s As New Pen(Color.Black, 2)
            Linie1rPunkt.DashStyle = Drawing2D.DashStyle.Dot
            Linie1gPunkt.DashStyle = Drawing2D.DashStyle.Dot

            ' Dunst_X(k) is the left edge of layer k and Dunst_X(k + 1) its right edge, so indices
            ' 1 to 16 bound the 15 layers; index 0 is never filled.
            Dim Dunst_X(0 To 16) As Single

            REM --------------------------------------------------
            REM ---------- Beschriftung Masseinheit --------------
            REM --------------------------------------------------

            REM ---------- s ----------
            Dim C_S_Gesamt As Single = 0
            ' C_S_Gesamt sums the raw thicknesses and C_S_Gesamt_d the thickness times Mue_Min.
            ' Later code divides thickness by 100 for centimetres and by 10000 for metres, so
            ' C_S_Gesamt_d / 10000 is the total equivalent air-layer thickness in metres.
            Dim C_S_Gesamt_d As Single = 0

            ' These totals run to Schichten_max, while the positions, rectangles and pressures
            ' below address layers 1 to 15 directly.
            For x = 1 To Schichten_max
                C_S_Gesamt += Bauteil.Dicke(x)
                C_S_Gesamt_d += Bauteil.Dicke(x) * Bauteil.Mue_Min(x)
            Next

            REM ---------- ys ----------
            Dim C_yS_Gesamt As Single = Grafik_Dunst.Height - 80
            ' The same 35 px is the top margin above the plot and part of the horizontal reserve;
            ' 300 px on the right are kept for the legend strip.
            Dim C_OBERER_RAND_DUNST As Single = 35
            Dim Beschriftungstreifen_Breite As Single = 300
            ' Horizontal pixels per unit of Dicke × Mue_Min. Example: a width of 935 leaves 935 −
            ' 35 − 300 = 600 px. With C_S_Gesamt_d = 80000 (8 m) the factor is 0.0075, so a layer
            ' with Dicke 2000 and Mue_Min 20 (40000) becomes 300 px wide. A C_S_Gesamt_d of 0
            ' makes the factor non-finite.
            Dim C_yS_LS_Gesamt_bis_Trennung As Single = (Grafik_Dunst.Width - C_OBERER_RAND_DUNST - Beschriftungstreifen_Breite) / C_S_Gesamt_d

            REM ---------- xS ----------
            Dim C_xS_LS_Gesamt As Single = 60

            REM ---------- x ----------
            Dim X_Legende_Text_Anfang As Single = Grafik_Dunst.Width - (Beschriftungstreifen_Breite - 45)
            REM --------------------------------------------

            Dunst_X(1) = 0 + C_xS_LS_Gesamt
            ' Each boundary is the previous one plus that layer's scaled resistance, so a layer
            ' with zero thickness or zero Mue_Min gets two equal boundaries and no width. With the
            ' numbers above, Dunst_X(1) = 60 and a 300 px first layer put Dunst_X(2) at 360.
            ' Dunst_X(16) ends at 660, left of the legend text at 935 − 255 = 680.
            Dunst_X(2) = Dunst_X(1) + Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(3) = Dunst_X(2) + Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(4) = Dunst_X(3) + Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(5) = Dunst_X(4) + Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(6) = Dunst_X(5) + Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(7) = Dunst_X(6) + Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(8) = Dunst_X(7) + Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(9) = Dunst_X(8) + Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(10) = Dunst_X(9) + Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(11) = Dunst_X(10) + Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(12) = Dunst_X(11) + Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(13) = Dunst_X(12) + Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(14) = Dunst_X(13) + Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * C_yS_LS_Gesamt_bis_Trennung
            Dunst_X(15) = Dunst_X(14) + Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * C_yS_LS_Gesamt_bis_Trennung
            ' Dunst_X(16) is the outside face; the scale, the outside caption and every line that
            ' ends at the outside use it.
            Dunst_X(16) = Dunst_X(15) + Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * C_yS_LS_Gesamt_bis_Trennung


            REM ---------- Position...
            Dim Dunst_X_Zahlenabstand(16) As Single

            ' Midpoints used to centre each layer number. A zero-width layer's midpoint falls on
            ' its boundary, but its number is not drawn because the drawing step checks Dicke
            ' first.
            Dunst_X_Zahlenabstand(1) = (Dunst_X(1) + Dunst_X(2)) / 2
            Dunst_X_Zahlenabstand(2) = (Dunst_X(2) + Dunst_X(3)) / 2
            Dunst_X_Zahlenabstand(3) = (Dunst_X(3) + Dunst_X(4)) / 2
            Dunst_X_Zahlenabstand(4) = (Dunst_X(4) + Dunst_X(5)) / 2
            Dunst_X_Zahlenabstand(5) = (Dunst_X(5) + Dunst_X(6)) / 2
            Dunst_X_Zahlenabstand(6) = (Dunst_X(6) + Dunst_X(7)) / 2
            Dunst_X_Zahlenabstand(7) = (Dunst_X(7) + Dunst_X(8)) / 2
            Dunst_X_Zahlenabstand(8) = (Dunst_X(8) + Dunst_X(9)) / 2
            Dunst_X_Zahlenabstand(9) = (Dunst_X(9) + Dunst_X(10)) / 2
            Dunst_X_Zahlenabstand(10) = (Dunst_X(10) + Dunst_X(11)) / 2
            Dunst_X_Zahlenabstand(11) = (Dunst_X(11) + Dunst_X(12)) / 2
            Dunst_X_Zahlenabstand(12) = (Dunst_X(12) + Dunst_X(13)) / 2
            Dunst_X_Zahlenabstand(13) = (Dunst_X(13) + Dunst_X(14)) / 2
            Dunst_X_Zahlenabstand(14) = (Dunst_X(14) + Dunst_X(15)) / 2
            Dunst_X_Zahlenabstand(15) = (Dunst_X(15) + Dunst_X(16)) / 2

            ' Dunst_Y(1) is the top of the plot and Dunst_Y(2) its baseline, which stands for 0
            ' Pa. With a height of 500 the plot is 420 px high and runs from y = 35 to y = 455.
            Dim Dunst_Y(2) As Single
            Dunst_Y(1) = 0 + C_OBERER_RAND_DUNST
            Dunst_Y(2) = 0 + C_OBERER_RAND_DUNST + C_yS_Gesamt

            ' Vertical middle of the plot, rounded to an Integer: (35 + 455) / 2 = 245. It is the
            ' y for the layer numbers and the anchor for the rotated side captions.
            Dim Schichtdickennummer As Integer = (Dunst_Y(1) + Dunst_Y(2)) / 2

            REM ---------- Flächen erstellen ----------
            Dim Flaeche1 As New Rectangle(Dunst_X(1), Dunst_Y(1), Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)

            ' Each rectangle covers one layer at full plot height. The Single arguments are
            ' rounded to whole pixels when the Rectangle is built, so an outline can be a pixel
            ' off the exact boundaries used for the curves.
            Dim Flaeche2 As New Rectangle(Dunst_X(2), Dunst_Y(1), Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche3 As New Rectangle(Dunst_X(3), Dunst_Y(1), Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche4 As New Rectangle(Dunst_X(4), Dunst_Y(1), Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche5 As New Rectangle(Dunst_X(5), Dunst_Y(1), Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche6 As New Rectangle(Dunst_X(6), Dunst_Y(1), Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche7 As New Rectangle(Dunst_X(7), Dunst_Y(1), Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche8 As New Rectangle(Dunst_X(8), Dunst_Y(1), Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche9 As New Rectangle(Dunst_X(9), Dunst_Y(1), Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche10 As New Rectangle(Dunst_X(10), Dunst_Y(1), Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche11 As New Rectangle(Dunst_X(11), Dunst_Y(1), Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche12 As New Rectangle(Dunst_X(12), Dunst_Y(1), Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche13 As New Rectangle(Dunst_X(13), Dunst_Y(1), Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche14 As New Rectangle(Dunst_X(14), Dunst_Y(1), Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            Dim Flaeche15 As New Rectangle(Dunst_X(15), Dunst_Y(1), Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)

            ' The frame covers the whole resistance width, which equals Dunst_X(16) − Dunst_X(1)
            ' up to rounding.
            Dim Flaeche_Rahmen As New Rectangle(Dunst_X(1), Dunst_Y(1), C_S_Gesamt_d * C_yS_LS_Gesamt_bis_Trennung, C_yS_Gesamt)
            REM ----------------------------------------------------

            REM --------------- Einheitensystem eintragen: 'd' ----------------------

            If C_S_Gesamt > 0 Then

                REM ---------- Überschrift ... ----------
                myGraphics.DrawString(Bezeichnung_Dunst.ToString, Font12B, Brushes.Black, Dunst_X(1), 10)
                REM ----------------------------------------

                REM ---------- Beschriftung Masseinheit...
                myGraphics.DrawString("[m] 0", Font7, Brushes.Black, Dunst_X(1) - 30, Dunst_Y(2) + 15)
                ' The scale for equivalent air-layer thickness runs 10 px below the baseline. End
                ' ticks span +5 to +15 at the inside and outside faces, matching the inner ticks
                ' drawn by the loop below.
                myGraphics.DrawLine(Linie1, Dunst_X(1), Dunst_Y(2) + 10, Dunst_X(16), Dunst_Y(2) + 10)
                myGraphics.DrawLine(Linie1, Dunst_X(1), Dunst_Y(2) + 5, Dunst_X(1), Dunst_Y(2) + 15)
                myGraphics.DrawLine(Linie1, Dunst_X(16), Dunst_Y(2) + 5, Dunst_X(16), Dunst_Y(2) + 15)

                ' The outside end is labelled with the total in metres: C_S_Gesamt_d = 80000
                ' prints 8.0.
                myGraphics.DrawString(FormatNumber(C_S_Gesamt_d / 10000, 1), Font7, Brushes.Black, Dunst_X(16), Dunst_Y(2) + 15)
                myGraphics.DrawString(My.Settings.Beschriftung_aequiv_Luftschichtdicke & " s", Font8, Brushes.Black, Dunst_X(1), Dunst_Y(2) + 23) 'REM------------- äquivalente Luftschichtdicke s ----------------------
                ' The 'd' sits at a fixed 102 px right of the inside face and 4 px lower than the
                ' caption, however long the settings caption is.
                myGraphics.DrawString("d", Font8, Brushes.Black, Dunst_X(1) + 102, Dunst_Y(2) + 27)

                REM **************************************************************
                REM ****************** Einheitensystem ***************************
                REM **************************************************************

                Dim Beschriftung_Lage_xDunst As Single = (C_S_Gesamt_d / 10000)

                ' Einheiten_Dunst is the tick step in multiples of 0.5 m. The Ifs below are not
                ' exclusive, so the last threshold that is passed wins. Example: 25 m passes > 10
                ' and > 20 but not > 30, which gives step 4 and a tick every 2 m.
                Dim Einheiten_Dunst As Single
                Dim Einheiten_PosDunst As Single

                ' At exactly 10 m the step stays 1, because each step increase needs a strictly
                ' greater value.
                If Beschriftung_Lage_xDunst <= 10 Then
                    Einheiten_Dunst = 1
                    Einheiten_PosDunst = 1
                End If
                If Beschriftung_Lage_xDunst > 10 Then
                    Einheiten_Dunst = 2
                    Einheiten_PosDunst = 2
                End If
                If Beschriftung_Lage_xDunst > 20 Then
                    Einheiten_Dunst = 4
                    Einheiten_PosDunst = 4
                End If
                ' Above 30 m the step jumps to 10, a tick every 5 m; above 60 m it is 20, every 10
                ' m.
                If Beschriftung_Lage_xDunst > 30 Then
                    Einheiten_Dunst = 10
                    Einheiten_PosDunst = 10
                End If
                If Beschriftung_Lage_xDunst > 60 Then
                    Einheiten_Dunst = 20
                    Einheiten_PosDunst = 20
                End If
                ' Above 100 m: step 30, a tick every 15 m. Above 150 m: step 50, every 25 m. Above
                ' 200 m: step 75, every 37.5 m.
                If Beschriftung_Lage_xDunst > 100 Then
                    Einheiten_Dunst = 30
                    Einheiten_PosDunst = 30
                End If
                If Beschriftung_Lage_xDunst > 150 Then
                    Einheiten_Dunst = 50
                    Einheiten_PosDunst = 50
                End If
                If Beschriftung_Lage_xDunst > 200 Then
                    Einheiten_Dunst = 75
                    Einheiten_PosDunst = 75
                End If

                ' E counts half metres: a tick lies at E × 5000 units, which is E × 0.5 m, and
                ' only ticks strictly inside the total are drawn. For 8 m with step 1, E runs 1 to
                ' 15 and the labels read 0.5 to 7.5, with the 8.0 at the end coming from the label
                ' above. E stops at 500, so no tick lies beyond 250 m.
                For E As Single = Einheiten_Dunst To 500 Step Einheiten_PosDunst
                    If (E * 5000) < C_S_Gesamt_d Then
                        ' The x of a tick is scaled like the layer boundaries, so a tick at 4 m
                        ' lands at 60 + 40000 × 0.0075 = 360 for the example above.
                        myGraphics.DrawLine(Linie1, Dunst_X(1) + E * 5000 * C_yS_LS_Gesamt_bis_Trennung, Dunst_Y(2) + 5, Dunst_X(1) + E * 5000 * C_yS_LS_Gesamt_bis_Trennung, Dunst_Y(2) + 15)
                        myGraphics.DrawString(FormatNumber((E * 5000) / 10000, 1), Font7, Brushes.Black, Dunst_X(1) + E * 5000 * C_yS_LS_Gesamt_bis_Trennung, Dunst_Y(2) + 15)
                    End If
                Next

                ' A layer is drawn only when its thickness is positive: hatched fill from
                ' FunktionHatch(101), gray outline, its number at mid-layer and, when VB_Legende
                ' is 1, a legend row. Legend rows are 12 px apart, so layer k sits at Dunst_Y(1) +
                ' 12 × (k − 1) whether or not earlier layers are present.
                If Bauteil.Dicke(1) > 0 Then
                    Dim Flaecheneinfuellung1 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung1, Flaeche1) 'REM --------- Material 1 grau anfällen
                    ' The outline is drawn after the fill so the hatch does not cover it.
                    myGraphics.DrawRectangle(Linie1, Flaeche1)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("1", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(1) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("1) " & Bauteil.Bezeichnung(1), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 0)
                End If

                ' Layers 2 to 15 repeat the same steps with their own rectangle, midpoint and
                ' legend offset.
                If Bauteil.Dicke(2) > 0 Then
                    Dim Flaecheneinfuellung2 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung2, Flaeche2) 'REM --------- Material 2 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche2)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("2", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(2) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("2) " & Bauteil.Bezeichnung(2), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 12)
                End If

                If Bauteil.Dicke(3) > 0 Then
                    Dim Flaecheneinfuellung3 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung3, Flaeche3) 'REM --------- Material 3 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche3)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("3", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(3) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("3) " & Bauteil.Bezeichnung(3), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 24)
                End If

                If Bauteil.Dicke(4) > 0 Then
                    Dim Flaecheneinfuellung4 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung4, Flaeche4) 'REM --------- Material 4 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche4)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("4", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(4) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("4) " & Bauteil.Bezeichnung(4), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 36)
                End If

                If Bauteil.Dicke(5) > 0 Then
                    Dim Flaecheneinfuellung5 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung5, Flaeche5) 'REM --------- Material 5 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche5)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("5", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(5) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("5) " & Bauteil.Bezeichnung(5), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 48)
                End If

                If Bauteil.Dicke(6) > 0 Then
                    Dim Flaecheneinfuellung6 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung6, Flaeche6) 'REM --------- Material 6 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche6)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("6", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(6) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("6) " & Bauteil.Bezeichnung(6), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 60)
                End If

                If Bauteil.Dicke(7) > 0 Then
                    Dim Flaecheneinfuellung7 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung7, Flaeche7) 'REM --------- Material 7 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche7)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("7", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(7) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("7) " & Bauteil.Bezeichnung(7), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 72)
                End If

                If Bauteil.Dicke(8) > 0 Then
                    Dim Flaecheneinfuellung8 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung8, Flaeche8) 'REM --------- Material 8 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche8)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("8", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(8) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("8) " & Bauteil.Bezeichnung(8), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 84)
                End If

                If Bauteil.Dicke(9) > 0 Then
                    Dim Flaecheneinfuellung9 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung9, Flaeche9) 'REM --------- Material 9 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche9)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("9", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(9) - 3, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("9) " & Bauteil.Bezeichnung(9), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 96)
                End If

                ' From layer 10 on, the number moves 7 px left instead of 3 to centre two digits
                ' on the layer midpoint.
                If Bauteil.Dicke(10) > 0 Then
                    Dim Flaecheneinfuellung10 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung10, Flaeche10) 'REM --------- Material 10 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche10)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("10", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(10) - 7, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("10) " & Bauteil.Bezeichnung(10), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 108)
                End If

                If Bauteil.Dicke(11) > 0 Then
                    Dim Flaecheneinfuellung11 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung11, Flaeche11) 'REM --------- Material 11 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche11)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("11", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(11) - 7, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("11) " & Bauteil.Bezeichnung(11), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 120)
                End If

                If Bauteil.Dicke(12) > 0 Then
                    Dim Flaecheneinfuellung12 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung12, Flaeche12) 'REM --------- Material 12 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche12)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("12", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(12) - 7, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("12) " & Bauteil.Bezeichnung(12), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 132)
                End If

                If Bauteil.Dicke(13) > 0 Then
                    Dim Flaecheneinfuellung13 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung13, Flaeche13) 'REM --------- Material 13 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche13)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("13", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(13) - 7, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("13) " & Bauteil.Bezeichnung(13), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 144)
                End If

                If Bauteil.Dicke(14) > 0 Then
                    Dim Flaecheneinfuellung14 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung14, Flaeche14) 'REM --------- Material 14 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche14)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("14", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(14) - 7, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("14) " & Bauteil.Bezeichnung(14), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 156)
                End If

                ' Layer 15 is the last layer drawn; its legend row at +168 leaves room above the
                ' U-value line at +192.
                If Bauteil.Dicke(15) > 0 Then
                    Dim Flaecheneinfuellung15 As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(Flaecheneinfuellung15, Flaeche15) 'REM --------- Material 15 grau anfällen
                    myGraphics.DrawRectangle(Linie1, Flaeche15)

                    REM ----- Nummer in Schicht eintragen... -----
                    myGraphics.DrawString("15", Font7B, Brushes.Black, Dunst_X_Zahlenabstand(15) - 7, Schichtdickennummer)

                    REM ----- Legende aufzeichnen... -----
                    If VB_Legende = 1 Then myGraphics.DrawString("15) " & Bauteil.Bezeichnung(15), Font8, Brushes.Black, X_Legende_Text_Anfang, Dunst_Y(1) + 168)
                End If

                REM ----- Hintergrundrahmen zeichnen... -----'darf nicht eher gemacht werden, wie die Zahlen nache den Linien werden...
                myGraphics.DrawRectangle(Linie2s, Flaeche_Rahmen)

                Dim Text_Oben_Dunst As String = My.Settings.Beschriftung_Innenseite
                ' The inside caption is placed 7 px left of the inside face and the outside
                ' caption 7 px right of the outside face. Both get angle 270 and
                ' XYPosition.CenterMiddle at the plot's vertical middle.
                DrawRotatedString(Text_Oben_Dunst, myGraphics, Font7B, Brushes.DarkGray, Dunst_X(1) - 7, Schichtdickennummer, 270, XYPosition.CenterMiddle)

                Dim Text_Unten_Dunst As String = My.Settings.Beschriftung_Aussenseite
                DrawRotatedString(Text_Unten_Dunst, myGraphics, Font7B, Brushes.DarkGray, Dunst_X(16) + 7, Schichtdickennummer, 270, XYPosition.CenterMiddle)


                REM --------------------------------------------------

                Bauteil.UWert = 0
                ' The U-value field first collects the total resistance, starting from the two
                ' surface resistances. It holds a resistance, not a U-value, until the reciprocal
                ' is taken below.
                Bauteil.UWert = Bauteil.RSI + Bauteil.RSE

                Dim Schicht As Single

                ' The sum runs to Schichten_max, like the thickness totals at the top.
                For Schicht = 1 To Schichten_max 'REM --- lücke=0... +

                    If Bauteil.Lambda(Schicht) > 0 Then
                        ' Only layers with positive Lambda add d / λ, with d in metres through /
                        ' 10000; a layer with Lambda 0 or less adds nothing.
                        Dim Widerstand_Schicht As Single = Bauteil.Dicke(Schicht) / 10000 / Bauteil.Lambda(Schicht)
                        Bauteil.UWert = Bauteil.UWert + Widerstand_Schicht
                    End If
                Next


                ' Example: RSI 0.13 and RSE 0.04 with one layer of Dicke 2400 (0.24 m) and Lambda
                ' 0.8 give 0.13 + 0.04 + 0.3 = 0.47 and U = 1 / 0.47 ≈ 2.128, printed with three
                ' decimals.
                Bauteil.UWert = 1 / Bauteil.UWert

                REM ----------------------------------------------------

                REM ---------- U-Wert... ----------
                myGraphics.DrawString(TextUWert & FormatNumber(Bauteil.UWert, 3) & Masseinheit_W_m2K, Font9B, Brushes.Black, X_Legende_Text_Anfang + 10, Dunst_Y(1) + 192)
                REM ------------------------------

                REM ---------- Dicke... ----------
                myGraphics.DrawString(TextDicke & FormatNumber(C_S_Gesamt / 100, 1) & Masseinheit_cm, Font9B, Brushes.Black, X_Legende_Text_Anfang + 10, Dunst_Y(1) + 207.6)
                REM ------------------------------

                REM ---------- Kurve ... ----------
                myGraphics.DrawLine(Linie2r, X_Legende_Text_Anfang + 10, (Dunst_Y(1) + 6) + 222, (X_Legende_Text_Anfang + 18), (Dunst_Y(1) + 6) + 222)
                ' Each legend sample is a short stroke drawn 6 px below the top of its text row,
                ' so it sits at mid-height of the 8-point text; red stands for the saturation
                ' curve and green for the partial-pressure curve.
                myGraphics.DrawString(B_S_Kurve, Font8, Brushes.Black, X_Legende_Text_Anfang + 20, Dunst_Y(1) + 222)

                myGraphics.DrawLine(Linie2g, X_Legende_Text_Anfang + 10, (Dunst_Y(1) + 6) + 234, (X_Legende_Text_Anfang + 18), (Dunst_Y(1) + 6) + 234)
                myGraphics.DrawString(B_D_Kurve, Font8, Brushes.Black, X_Legende_Text_Anfang + 20, Dunst_Y(1) + 234)
                REM ------------------------------

                Dim Hoch As Single
                Dim yMaxDunst As Single
                Dim yMinDunst As Single

                Dim Einheiten As Single
                Dim Teiler As Single

                ' Teiler becomes pixels per 100 Pa. Example: a 420 px plot over 2500 Pa gives 420
                ' / 25 = 16.8, and over 4500 Pa 420 / 45 ≈ 9.33. A VB_Skalentyp other than 0, 1 or
                ' 2 leaves Hoch and Teiler at 0: one tick is drawn, no labels, and every curve
                ' lies on the baseline.
                Select Case VB_Skalentyp
                    Case 0 'REM --- DIN 4108: 2500 Pa bis 0 -

                        yMaxDunst = 2500
                        yMinDunst = 0
                        Hoch = yMaxDunst - yMinDunst
                        Einheiten = C_yS_Gesamt
                        Teiler = Einheiten / 25

                    Case 1, 2 'REM --- normal: 4500 Pa bis 0 -

                        yMaxDunst = 4500
                        yMinDunst = 0
                        Hoch = yMaxDunst - yMinDunst
                        Einheiten = C_yS_Gesamt
                        Teiler = Einheiten / 45

                End Select

                REM ---------- Vertikale Liniendrucklinie zeichnen... ----------
                myGraphics.DrawLine(Linie1r, Dunst_X(1) - 20, Dunst_Y(1), Dunst_X(1) - 20, Dunst_Y(2))

                REM ----------------------------------------------------------------

                For Hoehe As Single = 0 To Hoch Step 100
                    ' Ticks every 100 Pa, counted down from the top, so the first tick marks the
                    ' scale maximum. The last one, Hoehe = Hoch, lands at 35 + 25 × 16.8 = 455,
                    ' the baseline, on the 2500 scale.
                    myGraphics.DrawLine(Linie1r, Dunst_X(1) - 22, (Dunst_Y(1) + ((Teiler * Hoehe) / 100)), Dunst_X(1) - 18, (Dunst_Y(1) + ((Teiler * Hoehe) / 100)))
                Next

                REM --------------------------------------------------

                Select Case VB_Skalentyp
                    Case 0 'REM --- DIN 4108: 2500 Pa bis 0 -

                        Dim Text1 As String = "[Pa]"
                        ' Each label is measured so that its right edge ends 25 px left of the
                        ' inside face. The −6 centres the 7-point text on its tick, and the unit
                        ' label sits 20 px above the top.
                        Dim textsize1 As SizeF = myGraphics.MeasureString(Text1, Font7B)
                        myGraphics.DrawString(Text1, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize1.Width, Dunst_Y(1) - 20)

                        Dim Text2 As String = "2500"
                        Dim textsize2 As SizeF = myGraphics.MeasureString(Text2, Font7B)
                        myGraphics.DrawString(Text2, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize2.Width, Dunst_Y(1) - 6)

                        Dim Text3 As String = "2000"
                        Dim textsize3 As SizeF = myGraphics.MeasureString(Text3, Font7B)
                        ' Labels are 500 Pa apart, which is 5 × Teiler px: with Teiler 16.8, the
                        ' 2000 label is 84 px below the 2500 label.
                        myGraphics.DrawString(Text3, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize3.Width, (Dunst_Y(1) - 6) + (Teiler * 5))

                        Dim Text4 As String = "1500"
                        Dim textsize4 As SizeF = myGraphics.MeasureString(Text4, Font7B)
                        myGraphics.DrawString(Text4, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize4.Width, (Dunst_Y(1) - 6) + (Teiler * 10))

                        Dim Text5 As String = "1000"
                        Dim textsize5 As SizeF = myGraphics.MeasureString(Text5, Font7B)
                        myGraphics.DrawString(Text5, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize5.Width, (Dunst_Y(1) - 6) + (Teiler * 15))

                        Dim Text6 As String = "500"
                        Dim textsize6 As SizeF = myGraphics.MeasureString(Text6, Font7B)
                        myGraphics.DrawString(Text6, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize6.Width, (Dunst_Y(1) - 6) + (Teiler * 20))

                        Dim Text7 As String = "0"
                        Dim textsize7 As SizeF = myGraphics.MeasureString(Text7, Font7B)
                        ' The 0 label at 25 × Teiler lands on the baseline.
                        myGraphics.DrawString(Text7, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize7.Width, (Dunst_Y(1) - 6) + (Teiler * 25))

                    Case 1, 2 'REM --- normal: 4500 Pa bis 0 -

                        Dim Text1 As String = "[Pa]"
                        Dim textsize1 As SizeF = myGraphics.MeasureString(Text1, Font7B)
                        myGraphics.DrawString(Text1, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize1.Width, Dunst_Y(1) - 20)

                        ' The 4500 scale uses the same 5 × Teiler spacing for steps of 500 Pa,
                        ' nine steps down to 0 at 45 × Teiler.
                        Dim Text2 As String = "4500"
                        Dim textsize2 As SizeF = myGraphics.MeasureString(Text2, Font7B)
                        myGraphics.DrawString(Text2, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize2.Width, (Dunst_Y(1) - 6))

                        Dim Text3 As String = "4000"
                        Dim textsize3 As SizeF = myGraphics.MeasureString(Text3, Font7B)
                        myGraphics.DrawString(Text3, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize3.Width, (Dunst_Y(1) - 6) + (Teiler * 5))

                        Dim Text4 As String = "3500"
                        Dim textsize4 As SizeF = myGraphics.MeasureString(Text4, Font7B)
                        myGraphics.DrawString(Text4, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize4.Width, (Dunst_Y(1) - 6) + (Teiler * 10))

                        Dim Text5 As String = "3000"
                        Dim textsize5 As SizeF = myGraphics.MeasureString(Text5, Font7B)
                        myGraphics.DrawString(Text5, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize5.Width, (Dunst_Y(1) - 6) + (Teiler * 15))

                        Dim Text6 As String = "2500"
                        Dim textsize6 As SizeF = myGraphics.MeasureString(Text6, Font7B)
                        myGraphics.DrawString(Text6, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize6.Width, (Dunst_Y(1) - 6) + (Teiler * 20))

                        Dim Text7 As String = "2000"
                        Dim textsize7 As SizeF = myGraphics.MeasureString(Text7, Font7B)
                        myGraphics.DrawString(Text7, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize7.Width, (Dunst_Y(1) - 6) + (Teiler * 25))

                        Dim Text8 As String = "1500"
                        Dim textsize8 As SizeF = myGraphics.MeasureString(Text8, Font7B)
                        myGraphics.DrawString(Text8, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize8.Width, (Dunst_Y(1) - 6) + (Teiler * 30))

                        Dim Text9 As String = "1000"
                        Dim textsize9 As SizeF = myGraphics.MeasureString(Text9, Font7B)
                        myGraphics.DrawString(Text9, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize9.Width, (Dunst_Y(1) - 6) + (Teiler * 35))

                        Dim Text10 As String = "500"
                        Dim textsize10 As SizeF = myGraphics.MeasureString(Text10, Font7B)
                        myGraphics.DrawString(Text10, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize10.Width, (Dunst_Y(1) - 6) + (Teiler * 40))

                        Dim Text11 As String = "0"
                        Dim textsize11 As SizeF = myGraphics.MeasureString(Text11, Font7B)
                        myGraphics.DrawString(Text11, Font7B, Brushes.Red, Dunst_X(1) - 25 - textsize11.Width, (Dunst_Y(1) - 6) + (Teiler * 45))

                End Select


                Dim PC_Dunst(0 To 15) As Single
                Dim PC_Dunst_Faktor(0 To 15) As Single
                ' From here on Teiler is pixels per pascal, so y = Dunst_Y(2) − p × Teiler places
                ' pressure p in the plot. With Teiler 0.168, 1200 Pa lies 201.6 px above the
                ' baseline.
                Teiler /= 100

                Dim PC_Dunst_Wert As Single
                Dim PC_Dunst_Maximal As Single
                Dim PC_Dunst_Minimal As Single
                Dim PC_Dunst_Regressionsgerade_Y_Knick As Single

                REM -------------------------------------------------------------

                If Bauteil.Dunst_Temp_Dach_Ja = -1 Or Bauteil.Dunst_Temp_Dach_Ja = 1 Then

                    ' A Dunst_Temp_Dach_Ja of −1 or 1 selects the Dach value of
                    ' Dunst_Saettigungsdampfdruck_Taubereich, and any other value the Wand value.
                    ' The exterior and interior partial pressures are the same in both branches,
                    ' and the interior value is the left end of every green line below.
                    PC_Dunst_Wert = Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                    PC_Dunst_Maximal = Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                    PC_Dunst_Minimal = Bauteil.Dunst_Wasserdampfteildruck_Aussen
                    PC_Dunst_Regressionsgerade_Y_Knick = Bauteil.Dunst_Wasserdampfteildruck_Innen

                Else

                    PC_Dunst_Wert = Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                    PC_Dunst_Maximal = Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                    PC_Dunst_Minimal = Bauteil.Dunst_Wasserdampfteildruck_Aussen
                    PC_Dunst_Regressionsgerade_Y_Knick = Bauteil.Dunst_Wasserdampfteildruck_Innen

                End If

                REM ------------------------------------------------------

                REM ############################
                REM ### einheiten wegkürzen...
                REM ############################
                PC_Dunst(1) = Bauteil.Dicke(1) * Bauteil.Mue_Min(1) / 10000
                PC_Dunst(2) = Bauteil.Dicke(2) * Bauteil.Mue_Min(2) / 10000
                PC_Dunst(3) = Bauteil.Dicke(3) * Bauteil.Mue_Min(3) / 10000
                PC_Dunst(4) = Bauteil.Dicke(4) * Bauteil.Mue_Min(4) / 10000
                PC_Dunst(5) = Bauteil.Dicke(5) * Bauteil.Mue_Min(5) / 10000
                PC_Dunst(6) = Bauteil.Dicke(6) * Bauteil.Mue_Min(6) / 10000
                PC_Dunst(7) = Bauteil.Dicke(7) * Bauteil.Mue_Min(7) / 10000
                PC_Dunst(8) = Bauteil.Dicke(8) * Bauteil.Mue_Min(8) / 10000
                PC_Dunst(9) = Bauteil.Dicke(9) * Bauteil.Mue_Min(9) / 10000
                PC_Dunst(10) = Bauteil.Dicke(10) * Bauteil.Mue_Min(10) / 10000
                PC_Dunst(11) = Bauteil.Dicke(11) * Bauteil.Mue_Min(11) / 10000
                PC_Dunst(12) = Bauteil.Dicke(12) * Bauteil.Mue_Min(12) / 10000
                PC_Dunst(13) = Bauteil.Dicke(13) * Bauteil.Mue_Min(13) / 10000
                PC_Dunst(14) = Bauteil.Dicke(14) * Bauteil.Mue_Min(14) / 10000
                PC_Dunst(15) = Bauteil.Dicke(15) * Bauteil.Mue_Min(15) / 10000

                ' PC_Dunst(0) adds all 15 layers and so equals C_S_Gesamt_d / 10000 when
                ' Schichten_max is 15.
                PC_Dunst(0) = PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9) + PC_Dunst(10) + PC_Dunst(11) + PC_Dunst(12) + PC_Dunst(13) + PC_Dunst(14) + PC_Dunst(15)

                REM -----------

                PC_Dunst_Faktor(1) = PC_Dunst(0) - PC_Dunst(1)
                PC_Dunst_Faktor(2) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2))
                PC_Dunst_Faktor(3) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3))
                PC_Dunst_Faktor(4) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4))
                PC_Dunst_Faktor(5) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5))
                PC_Dunst_Faktor(6) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5))
                PC_Dunst_Faktor(7) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6))
                PC_Dunst_Faktor(8) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7))
                PC_Dunst_Faktor(9) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8))
                PC_Dunst_Faktor(10) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9))
                PC_Dunst_Faktor(11) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9) + PC_Dunst(10))
                PC_Dunst_Faktor(12) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9) + PC_Dunst(10) + PC_Dunst(11))
                PC_Dunst_Faktor(13) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9) + PC_Dunst(10) + PC_Dunst(11) + PC_Dunst(12))
                PC_Dunst_Faktor(14) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9) + PC_Dunst(10) + PC_Dunst(11) + PC_Dunst(12) + PC_Dunst(13))
                PC_Dunst_Faktor(15) = PC_Dunst(0) - (PC_Dunst(1) + PC_Dunst(2) + PC_Dunst(3) + PC_Dunst(4) + PC_Dunst(5) + PC_Dunst(6) + PC_Dunst(7) + PC_Dunst(8) + PC_Dunst(9) + PC_Dunst(10) + PC_Dunst(11) + PC_Dunst(12) + PC_Dunst(13) + PC_Dunst(14))

                REM --------------------------------------------------

                REM --- Dampfdruckteilkurve ---------------------------------------
                myGraphics.DrawLine(Linie1gPunkt, Dunst_X(1), Dunst_Y(2) - PC_Dunst_Regressionsgerade_Y_Knick * Teiler, Dunst_X(16), Dunst_Y(2) - PC_Dunst_Regressionsgerade_Y_Knick * Teiler)
                REM --------------------------------------------------

                Dim dWK As Single = PC_Dunst_Wert - PC_Dunst_Maximal
                Dim Winter_W As Single = Bauteil.UWert * dWK

                ' Layout of Dampf_Dunst: index 0 holds PC_Dunst_Maximal, 1 the inside surface, k +
                ' 1 the boundary after layer k up to 16 at the outside surface, and 17 holds
                ' PC_Dunst_Wert.
                Bauteilauswertung.Dampf_Dunst(0) = PC_Dunst_Maximal
                Bauteilauswertung.Dampf_Dunst(17) = PC_Dunst_Wert
                ' Each boundary pressure turns PC_Dunst_Maximal into a temperature with
                ' Wert_DampfTemp_2010, lowers it by Winter_W times the resistance from the inside
                ' to that boundary, and turns the result back into a pressure with
                ' Wert_DampfDruck_2010. The inside surface uses RSI alone.
                Bauteilauswertung.Dampf_Dunst(1) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * Bauteil.RSI)

                REM ----------------------------------------------------

                If Bauteil.Dicke(1) > 0 Then

                    ' Bauteilauswertung.Lambda(k) holds the thermal resistance d / λ of layer k
                    ' with d in metres, not a conductivity, and 0 when Lambda is not positive. The
                    ' growing sums in the following blocks add these entries one by one.
                    If Bauteil.Lambda(1) > 0 Then
                        Bauteilauswertung.Lambda(1) = Bauteil.Dicke(1) / 10000 / Bauteil.Lambda(1)
                    Else
                        Bauteilauswertung.Lambda(1) = 0
                    End If

                    ' Boundary 2 subtracts Winter_W × (RSI + R1); each later block adds one more
                    ' layer resistance to this sum.
                    Bauteilauswertung.Dampf_Dunst(2) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1)))
                    ' Red segment of the saturation curve from the inside face to boundary 2, each
                    ' end at Dunst_Y(2) − pressure × Teiler.
                    myGraphics.DrawLine(Linie2r, Dunst_X(1), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(1) * Teiler, Dunst_X(2), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(2) * Teiler)

                    ' The inside boundary layer is drawn as three red segments in the 20 px left
                    ' of the inside face, falling from Dampf_Dunst(0) to Dampf_Dunst(1). The two
                    ' inner points lie at 3/6 and 5/6 of the drop, at x − 14 and x − 8: from y 100
                    ' to 160 they are at 130 and 150. They are drawn only when layer 1 has a
                    ' thickness.
                    Dim Pos_Grenzschicht_y(4) As Single
                    Pos_Grenzschicht_y(1) = Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(0) * Teiler
                    Pos_Grenzschicht_y(4) = Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(1) * Teiler
                    Pos_Grenzschicht_y(2) = Pos_Grenzschicht_y(1) + (Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6 * 3
                    Pos_Grenzschicht_y(3) = Pos_Grenzschicht_y(1) + (Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6 * 5
                    myGraphics.DrawLine(Linie2r, Dunst_X(1) - 20, Pos_Grenzschicht_y(1), Dunst_X(1) - 14, Pos_Grenzschicht_y(2))
                    myGraphics.DrawLine(Linie2r, Dunst_X(1) - 14, Pos_Grenzschicht_y(2), Dunst_X(1) - 8, Pos_Grenzschicht_y(3))
                    myGraphics.DrawLine(Linie2r, Dunst_X(1) - 8, Pos_Grenzschicht_y(3), Dunst_X(1), Pos_Grenzschicht_y(4))

                Else
                    ' A layer without thickness copies the previous boundary pressure and stores
                    ' resistance 0, so the next sum and the start of the next segment are
                    ' unchanged and no segment is drawn for it.
                    Bauteilauswertung.Dampf_Dunst(2) = Bauteilauswertung.Dampf_Dunst(1)
                    Bauteilauswertung.Lambda(1) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(2) > 0 Then

                    If Bauteil.Lambda(2) > 0 Then
                        Bauteilauswertung.Lambda(2) = Bauteil.Dicke(2) / 10000 / Bauteil.Lambda(2)
                    Else
                        Bauteilauswertung.Lambda(2) = 0
                    End If

                    ' Boundary 3 includes the resistances of layers 1 and 2, and its segment runs
                    ' from Dunst_X(2) to Dunst_X(3); layers 3 to 15 follow the same pattern one
                    ' index further.
                    Bauteilauswertung.Dampf_Dunst(3) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(2), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(2) * Teiler, Dunst_X(3), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(3) * Teiler)
                Else
                    ' Copying keeps Dampf_Dunst filled without gaps up to index 16, even when
                    ' middle layers are missing.
                    Bauteilauswertung.Dampf_Dunst(3) = Bauteilauswertung.Dampf_Dunst(2)
                    Bauteilauswertung.Lambda(2) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(3) > 0 Then

                    If Bauteil.Lambda(3) > 0 Then
                        Bauteilauswertung.Lambda(3) = Bauteil.Dicke(3) / 10000 / Bauteil.Lambda(3)
                    Else
                        Bauteilauswertung.Lambda(3) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(4) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(3), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(3) * Teiler, Dunst_X(4), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(4) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(4) = Bauteilauswertung.Dampf_Dunst(3)
                    Bauteilauswertung.Lambda(3) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(4) > 0 Then

                    If Bauteil.Lambda(4) > 0 Then
                        Bauteilauswertung.Lambda(4) = Bauteil.Dicke(4) / 10000 / Bauteil.Lambda(4)
                    Else
                        Bauteilauswertung.Lambda(4) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(5) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(4), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(4) * Teiler, Dunst_X(5), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(5) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(5) = Bauteilauswertung.Dampf_Dunst(4)
                    Bauteilauswertung.Lambda(4) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(5) > 0 Then

                    If Bauteil.Lambda(5) > 0 Then
                        Bauteilauswertung.Lambda(5) = Bauteil.Dicke(5) / 10000 / Bauteil.Lambda(5)
                    Else
                        Bauteilauswertung.Lambda(5) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(6) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(5), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(5) * Teiler, Dunst_X(6), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(6) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(6) = Bauteilauswertung.Dampf_Dunst(5)
                    Bauteilauswertung.Lambda(5) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(6) > 0 Then

                    If Bauteil.Lambda(6) > 0 Then
                        Bauteilauswertung.Lambda(6) = Bauteil.Dicke(6) / 10000 / Bauteil.Lambda(6)
                    Else
                        Bauteilauswertung.Lambda(6) = 0
                    End If

                    ' Boundary 7 adds the resistances of layers 1 to 6; the segment starts from
                    ' Dampf_Dunst(6), which may itself have been copied from an earlier boundary.
                    Bauteilauswertung.Dampf_Dunst(7) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(6), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(6) * Teiler, Dunst_X(7), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(7) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(7) = Bauteilauswertung.Dampf_Dunst(6)
                    Bauteilauswertung.Lambda(6) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(7) > 0 Then

                    If Bauteil.Lambda(7) > 0 Then
                        Bauteilauswertung.Lambda(7) = Bauteil.Dicke(7) / 10000 / Bauteil.Lambda(7)
                    Else
                        Bauteilauswertung.Lambda(7) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(8) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(7), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(7) * Teiler, Dunst_X(8), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(8) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(8) = Bauteilauswertung.Dampf_Dunst(7)
                    Bauteilauswertung.Lambda(7) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(8) > 0 Then

                    If Bauteil.Lambda(8) > 0 Then
                        Bauteilauswertung.Lambda(8) = Bauteil.Dicke(8) / 10000 / Bauteil.Lambda(8)
                    Else
                        Bauteilauswertung.Lambda(8) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(9) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(8), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(8) * Teiler, Dunst_X(9), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(9) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(9) = Bauteilauswertung.Dampf_Dunst(8)
                    Bauteilauswertung.Lambda(8) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(9) > 0 Then

                    If Bauteil.Lambda(9) > 0 Then
                        Bauteilauswertung.Lambda(9) = Bauteil.Dicke(9) / 10000 / Bauteil.Lambda(9)
                    Else
                        Bauteilauswertung.Lambda(9) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(10) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(9), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(9) * Teiler, Dunst_X(10), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(10) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(10) = Bauteilauswertung.Dampf_Dunst(9)
                    Bauteilauswertung.Lambda(9) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(10) > 0 Then

                    If Bauteil.Lambda(10) > 0 Then
                        Bauteilauswertung.Lambda(10) = Bauteil.Dicke(10) / 10000 / Bauteil.Lambda(10)
                    Else
                        Bauteilauswertung.Lambda(10) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(11) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(10), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(10) * Teiler, Dunst_X(11), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(11) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(11) = Bauteilauswertung.Dampf_Dunst(10)
                    Bauteilauswertung.Lambda(10) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(11) > 0 Then

                    If Bauteil.Lambda(11) > 0 Then
                        Bauteilauswertung.Lambda(11) = Bauteil.Dicke(11) / 10000 / Bauteil.Lambda(11)
                    Else
                        Bauteilauswertung.Lambda(11) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(12) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(11), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(11) * Teiler, Dunst_X(12), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(12) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(12) = Bauteilauswertung.Dampf_Dunst(11)
                    Bauteilauswertung.Lambda(11) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(12) > 0 Then

                    If Bauteil.Lambda(12) > 0 Then
                        Bauteilauswertung.Lambda(12) = Bauteil.Dicke(12) / 10000 / Bauteil.Lambda(12)
                    Else
                        Bauteilauswertung.Lambda(12) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(13) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(12), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(12) * Teiler, Dunst_X(13), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(13) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(13) = Bauteilauswertung.Dampf_Dunst(12)
                    Bauteilauswertung.Lambda(12) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(13) > 0 Then

                    If Bauteil.Lambda(13) > 0 Then
                        Bauteilauswertung.Lambda(13) = Bauteil.Dicke(13) / 10000 / Bauteil.Lambda(13)
                    Else
                        Bauteilauswertung.Lambda(13) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(14) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(13), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(13) * Teiler, Dunst_X(14), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(14) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(14) = Bauteilauswertung.Dampf_Dunst(13)
                    Bauteilauswertung.Lambda(13) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(14) > 0 Then

                    If Bauteil.Lambda(14) > 0 Then
                        Bauteilauswertung.Lambda(14) = Bauteil.Dicke(14) / 10000 / Bauteil.Lambda(14)
                    Else
                        Bauteilauswertung.Lambda(14) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(15) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14)))
                    myGraphics.DrawLine(Linie2r, Dunst_X(14), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(14) * Teiler, Dunst_X(15), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(15) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(15) = Bauteilauswertung.Dampf_Dunst(14)
                    Bauteilauswertung.Lambda(14) = 0
                End If

                REM ----------------------------------------------------

                If Bauteil.Dicke(15) > 0 Then

                    If Bauteil.Lambda(15) > 0 Then
                        Bauteilauswertung.Lambda(15) = Bauteil.Dicke(15) / 10000 / Bauteil.Lambda(15)
                    Else
                        Bauteilauswertung.Lambda(15) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(16) = Wert_DampfDruck_2010(Wert_DampfTemp_2010(PC_Dunst_Maximal) - Winter_W * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14) + Bauteilauswertung.Lambda(15)))
                    ' The last segment ends at Dunst_X(16), the outside face. If layer 15 is
                    ' missing, Dampf_Dunst(16) repeats the last boundary that was computed.
                    myGraphics.DrawLine(Linie2r, Dunst_X(15), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(15) * Teiler, Dunst_X(16), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(16) * Teiler)
                Else
                    Bauteilauswertung.Dampf_Dunst(16) = Bauteilauswertung.Dampf_Dunst(15)
                    Bauteilauswertung.Lambda(15) = 0
                End If

                REM ----------------------------------------------------
                REM ----------------------------------------------------

                Dim Kondensierung As Single = 0

                ' Kondensierung adds the values of Dampf_Fehler(0 To 15), not a count. With flags
                ' of 0 or 1 it is the number of flagged interfaces. Case 0 means none, Case 1
                ' exactly one, anything above means several. A flag at index ew refers to
                ' Dunst_X(ew + 1) and Dampf_Dunst(ew + 1). This routine only reads Dampf_Fehler, so
                ' the flags must already match the current layers.
                For ew = 0 To 15
                    Kondensierung += Dampf_Fehler(ew)
                Next

                Select Case Kondensierung

                    Case 0

                        ' No flagged boundary: the partial pressure is one straight green line
                        ' from the interior value at the inside face to the exterior value at the
                        ' outside face.
                        myGraphics.DrawLine(Linie2g, Dunst_X(1), Dunst_Y(2) - PC_Dunst_Regressionsgerade_Y_Knick * Teiler, Dunst_X(16), Dunst_Y(2) - PC_Dunst_Minimal * Teiler)
                        ' The detailed text is cleared and both amounts are set to 0, so this case
                        ' always ends with the Fall_a caption and the Erfuellt verdict.
                        Auswertung_Text_2.Text = ""
                        Ergebnis.Fall = My.Settings.Beschriftung_Fall_a
                        Ergebnis.Tauwasser_m_W_T = 0
                        Ergebnis.Verdunstung_m_W_V = 0
                        Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt

                    Case 1

                        Dim ew_Dampf_Dunst As Single
                        Dim Spitze_Dunst As Single

                        ' Exactly one flag is expected, so the loop keeps the last match.
                        ' Spitze_Dunst is the x of boundary ew + 1, and ew_Dampf_Dunst keeps the
                        ' flag index for the pressure lookups.
                        For ew = 0 To 15
                            If Dampf_Fehler(ew) = 1 Then
                                Spitze_Dunst = Dunst_X(ew + 1)
                                ew_Dampf_Dunst = ew
                            End If
                        Next

                        ' The green line bends at the flagged boundary and meets the saturation
                        ' pressure there, running from inside to the plane and then to outside.
                        myGraphics.DrawLine(Linie2g, Dunst_X(1), Dunst_Y(2) - PC_Dunst_Regressionsgerade_Y_Knick * Teiler, Spitze_Dunst, Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst + 1) * Teiler)
                        myGraphics.DrawLine(Linie2g, Spitze_Dunst, Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst + 1) * Teiler, Dunst_X(16), Dunst_Y(2) - PC_Dunst_Minimal * Teiler)

                        ' The plane is marked by two hatched 20 px bands: FunktionHatch(102) to
                        ' its right and FunktionHatch(103) to its left.
                        Dim Bereich_Spitze_Dunst As New Rectangle(Spitze_Dunst, Dunst_Y(1), 20, C_yS_Gesamt)
                        Dim Dunst_Kond As Brush = FunktionHatch(102)
                        myGraphics.FillRectangle(Dunst_Kond, Bereich_Spitze_Dunst)

                        Dim Bereich_Spitze_Dunstg As New Rectangle(Spitze_Dunst - 20, Dunst_Y(1), 20, C_yS_Gesamt)
                        Dim Dunst_Kond2 As Brush = FunktionHatch(103)
                        myGraphics.FillRectangle(Dunst_Kond2, Bereich_Spitze_Dunstg)

                        REM ---------------------------------

                        Dim Druck_Pi_Tau As Single = Berechnung_Druck_Pi
                        Dim Druck_Pe_Tau As Single = Berechnung_Druck_Pe
                        ' Berechnung_Druck_Psw is read with the flag index, not the Dunst_X index
                        ' ew + 1.
                        Dim Druck_Pc_Tau As Single = Berechnung_Druck_Psw(ew_Dampf_Dunst)
                        Dim Druck_Pi_Dunst As Single = PC_Dunst_Regressionsgerade_Y_Knick
                        Dim Druck_Pe_Dunst As Single = PC_Dunst_Minimal
                        Dim Druck_Pc_Dunst As Single = PC_Dunst_Wert

                        ' Total equivalent air-layer thickness in metres over Schichten_max
                        ' layers.
                        Dim Winter_Dunst_Sd_T As Single = 0
                        For Dunst_z = 1 To Schichten_max
                            Winter_Dunst_Sd_T += Bauteil.Dicke(Dunst_z) / 10000 * Bauteil.Mue_Min(Dunst_z)
                        Next

                        REM ---------------------------------

                        Dim Summe_Winter_Dunst_Sd As Single = 0

                        ' Thickness from the inside up to the plane: ew layers lie inside boundary
                        ' ew + 1. With the flag at index 0 the loop does not run, the sum stays 0
                        ' and the first quotient below becomes non-finite.
                        For Dunst_d = 1 To ew_Dampf_Dunst
                            Summe_Winter_Dunst_Sd += Bauteil.Dicke(Dunst_d) / 10000 * Bauteil.Mue_Min(Dunst_d)
                        Next

                        ' Condensate amount: 2 × 10⁻¹⁰ times the flux into the plane minus the
                        ' flux out of it, times the period in seconds (Tau_Dauer hours × 3600).
                        ' Example: Pi 1170, Pc 500, Pe 208, S_d,c 2, S_d,T 10 and 2160 h give 670
                        ' / 2 − 292 / 8 = 298.5, and 298.5 × 2e−10 × 7 776 000 ≈ 0.464.
                        Dim Tauperiode_1 As Single = 2 * 10 ^ -10 * ((Druck_Pi_Tau - Druck_Pc_Tau) / (Summe_Winter_Dunst_Sd) - (Druck_Pc_Tau - Druck_Pe_Tau) / (Winter_Dunst_Sd_T - Summe_Winter_Dunst_Sd)) * (Bauteil.Tau_Dauer * 60 * 60)
                        ' Evaporation amount: in this period both fluxes leave the plane, so the
                        ' two quotients are added. Example: Pc 1700, Pi and Pe 1200, S_d,c 2,
                        ' S_d,T 10 and 2160 h give 500 / 2 + 500 / 8 = 312.5, which is about
                        ' 0.486.
                        Dim Tauperiode_2 As Single = 2 * 10 ^ -10 * ((Druck_Pc_Dunst - Druck_Pi_Dunst) / (Summe_Winter_Dunst_Sd) + (Druck_Pc_Dunst - Druck_Pe_Dunst) / (Winter_Dunst_Sd_T - Summe_Winter_Dunst_Sd)) * (Bauteil.Dunst_Dauer * 60 * 60)
                        ' The text lists inputs and results for both periods. FormatNumber with −1
                        ' uses the regional default number of decimals for the period in seconds.
                        Auswertung_Text_2.Text = My.Settings.Beschriftung_Tauperiode & vbCrLf & "Pi: " & FormatNumber(Druck_Pi_Tau, 1) & vbCrLf & "Pe: " & FormatNumber(Druck_Pe_Tau, 1) & vbCrLf & "Pc: " & FormatNumber(Druck_Pc_Tau, 1) & vbCrLf & "tc: " & FormatNumber((Bauteil.Tau_Dauer * 60 * 60), -1) & vbCrLf & "S_d,T: " & FormatNumber(Winter_Dunst_Sd_T, 2) & vbCrLf & "S_d,c: " & FormatNumber(Summe_Winter_Dunst_Sd, 2) & vbCrLf & "M_c: " & FormatNumber(Tauperiode_1, 5) & vbCrLf & vbCrLf & My.Settings.Beschriftung_Verdunstungsperiode & vbCrLf & "Pi: " & FormatNumber(Druck_Pi_Dunst, 1) & vbCrLf & "Pe: " & FormatNumber(Druck_Pe_Dunst, 1) & vbCrLf & "Pc: " & FormatNumber(Druck_Pc_Dunst, 1) & vbCrLf & "tev: " & FormatNumber((Bauteil.Dunst_Dauer * 60 * 60), -1) & vbCrLf & "S_d,T: " & FormatNumber(Winter_Dunst_Sd_T, 2) & vbCrLf & "S_d,c: " & FormatNumber(Summe_Winter_Dunst_Sd, 2) & vbCrLf & "M_ev: " & FormatNumber(Tauperiode_2, 5)
                        Ergebnis.Fall = My.Settings.Beschriftung_Fall_b
                        Ergebnis.Tauwasser_m_W_T = Tauperiode_1
                        Ergebnis.Verdunstung_m_W_V = Tauperiode_2
                        ' Not satisfied when the condensate is over 0.5 or over the evaporation
                        ' amount; equal values pass. With the examples above, 0.464 against 0.486
                        ' is satisfied.
                        If Ergebnis.Tauwasser_m_W_T > 0.5 Or Ergebnis.Tauwasser_m_W_T > Ergebnis.Verdunstung_m_W_V Then Ergebnis.Ergebnis = My.Settings.Beschriftung_Nicht_Erfuellt Else Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt

                    Case Is > 1

                        Dim ew_Dampf_Dunst_Tau As Single
                        Dim Spitze_Dunst_Tau As Single

                        Dim ew_Dampf_Dunst_Verdunstung As Single
                        Dim Spitze_Dunst_Verdunstung As Single

                        ' Several flags: this loop stops at the first flagged index, the inner
                        ' plane, and the next one keeps the last flagged index, the outer plane.
                        For ew = 0 To 15
                            If Dampf_Fehler(ew) = 1 Then
                                Spitze_Dunst_Tau = Dunst_X(ew + 1)
                                ew_Dampf_Dunst_Tau = ew
                                Exit For
                            End If
                        Next

                        For ew = 0 To 15
                            If Dampf_Fehler(ew) = 1 Then
                                Spitze_Dunst_Verdunstung = Dunst_X(ew + 1)
                                ew_Dampf_Dunst_Verdunstung = ew
                            End If
                        Next

                        ' Anzahl_Kondensationsbereiche counts separate runs of consecutive flags:
                        ' each flagged index whose predecessor is unflagged starts a new run.
                        ' Because the loop starts at 1, index 0 is counted only when index 1 is
                        ' also flagged. Example: flags at 3, 4 and 5 give 1, a single condensation
                        ' zone (case d). Flags at 3 and 7 give 2, two separate planes (case c).
                        Dim Anzahl_Kondensationsbereiche As Single = 0
                        If Dampf_Fehler(0) = 1 And Dampf_Fehler(1) = 1 Then Anzahl_Kondensationsbereiche += 1
                        For yS As Single = 1 To 15
                            If Dampf_Fehler(yS) = 1 And Dampf_Fehler(yS - 1) = 0 Then Anzahl_Kondensationsbereiche += 1
                        Next

                        Select Case Anzahl_Kondensationsbereiche

                            Case 1

                                ' Fall_d: one zone from the first to the last flagged boundary,
                                ' with yS_Hinten_T as its inside edge and yS_Vorne_T as its
                                ' outside edge. The green line bends at the midpoint of the two
                                ' edges in x and at the mean of their pressures. Example: edges at
                                ' x 200 and 300 with 800 and 600 Pa give a bend at x 250 and 700
                                ' Pa.
                                Dim yS_Hinten_T As Single = Dunst_X(ew_Dampf_Dunst_Tau + 1)
                                Dim yS_Vorne_T As Single = Dunst_X(ew_Dampf_Dunst_Verdunstung + 1)
                                Dim Spitze_X_T As Single = (yS_Vorne_T - yS_Hinten_T) / 2 + yS_Hinten_T
                                Dim Spitze_Y_T As Single = (Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst_Verdunstung + 1) - Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst_Tau + 1)) / 2 + Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst_Tau + 1)

                                ' Unlike the single-plane case, the bend point need not lie on a
                                ' drawn boundary of the saturation curve.
                                myGraphics.DrawLine(Linie2g, Dunst_X(1), Dunst_Y(2) - PC_Dunst_Regressionsgerade_Y_Knick * Teiler, Spitze_X_T, Dunst_Y(2) - Spitze_Y_T * Teiler)
                                myGraphics.DrawLine(Linie2g, Spitze_X_T, Dunst_Y(2) - Spitze_Y_T * Teiler, Dunst_X(16), Dunst_Y(2) - PC_Dunst_Minimal * Teiler)

                                ' Each edge of the zone gets the same pair of hatched 20 px bands
                                ' as a single plane.
                                Dim Bereich_Spitze_Dunst_Tau_B As New Rectangle(yS_Hinten_T, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond_Tau_B As Brush = FunktionHatch(102)
                                myGraphics.FillRectangle(Dunst_Kond_Tau_B, Bereich_Spitze_Dunst_Tau_B)

                                Dim Bereich_Spitze_Dunst_Tau_B_W As New Rectangle(yS_Hinten_T - 20, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond2_Tau_B As Brush = FunktionHatch(103)
                                myGraphics.FillRectangle(Dunst_Kond2_Tau_B, Bereich_Spitze_Dunst_Tau_B_W)

                                Dim Bereich_Spitze_Dunst_Tau_O As New Rectangle(yS_Vorne_T, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond_Tau_O As Brush = FunktionHatch(102)
                                myGraphics.FillRectangle(Dunst_Kond_Tau_O, Bereich_Spitze_Dunst_Tau_O)

                                Dim Bereich_Spitze_Dunst_Tau_O_W As New Rectangle(yS_Vorne_T - 20, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond2_Tau_O As Brush = FunktionHatch(103)
                                myGraphics.FillRectangle(Dunst_Kond2_Tau_O, Bereich_Spitze_Dunst_Tau_O_W)

                                Dim Druck_Pi_Tau As Single = Berechnung_Druck_Pi
                                Dim Druck_Pe_Tau As Single = Berechnung_Druck_Pe
                                ' Pc1 is read at the inner edge and Pc2 at the outer edge of the
                                ' zone, both with flag indexes.
                                Dim Druck_Pc1_Tau As Single = Berechnung_Druck_Psw(ew_Dampf_Dunst_Tau)
                                Dim Druck_Pc2_Tau As Single = Berechnung_Druck_Psw(ew_Dampf_Dunst_Verdunstung)
                                Dim Druck_Pi_Dunst As Single = PC_Dunst_Regressionsgerade_Y_Knick
                                Dim Druck_Pe_Dunst As Single = PC_Dunst_Minimal
                                Dim Druck_Pc_Dunst As Single = PC_Dunst_Wert

                                Dim Dunst_Winter As Single = 0
                                For Dunst_z = 1 To Schichten_max
                                    Dunst_Winter += Bauteil.Dicke(Dunst_z) / 10000 * Bauteil.Mue_Min(Dunst_z)
                                Next

                                REM ---------------------------------

                                Dim Summe_Winter_Dunst_Sd1 As Single = 0
                                ' S_d,c1 and S_d,c2 add the layers inside the inner and the outer
                                ' edge, so the zone itself spans S_d,c2 − S_d,c1.
                                For Dunst_d = 1 To ew_Dampf_Dunst_Tau
                                    Summe_Winter_Dunst_Sd1 += Bauteil.Dicke(Dunst_d) / 10000 * Bauteil.Mue_Min(Dunst_d)
                                Next

                                Dim Summe_Winter_Dunst_Sd2 As Single = 0
                                For Dunst_d = 1 To ew_Dampf_Dunst_Verdunstung
                                    Summe_Winter_Dunst_Sd2 += Bauteil.Dicke(Dunst_d) / 10000 * Bauteil.Mue_Min(Dunst_d)
                                Next

                                ' Inflow uses Pc1 over S_d,c1, and outflow uses Pc2 over the
                                ' thickness outside the zone. Example: Pi 1170, Pc1 600, Pc2 400,
                                ' Pe 208, S_d,c1 2, S_d,c2 4, S_d,T 10 and 2160 h give 570 / 2 −
                                ' 192 / 6 = 253, which is about 0.393.
                                Dim Tauperiode_1 As Single = 2 * 10 ^ -10 * ((Druck_Pi_Tau - Druck_Pc1_Tau) / Summe_Winter_Dunst_Sd1 - (Druck_Pc2_Tau - Druck_Pe_Tau) / (Dunst_Winter - Summe_Winter_Dunst_Sd2)) * (Bauteil.Tau_Dauer * 60 * 60)

                                REM ---------------------------------

                                Dim Summe_Winter_mitte As Single = 0
                                ' Evaporation is taken from the middle of the zone: S_d,c1 2 and
                                ' S_d,c2 4 give 3.
                                Summe_Winter_mitte = Summe_Winter_Dunst_Sd1 + 0.5 * (Summe_Winter_Dunst_Sd2 - Summe_Winter_Dunst_Sd1)

                                ' Same form as the single-plane evaporation, with the mid-zone
                                ' thickness on the inside and the rest on the outside.
                                Dim Tauperiode_2 As Single = 2 * 10 ^ -10 * ((Druck_Pc_Dunst - Druck_Pi_Dunst) / Summe_Winter_mitte + (Druck_Pc_Dunst - Druck_Pe_Dunst) / (Dunst_Winter - Summe_Winter_mitte)) * (Bauteil.Dunst_Dauer * 60 * 60)
                                Auswertung_Text_2.Text = My.Settings.Beschriftung_Tauperiode & vbCrLf & "Pi: " & FormatNumber(Druck_Pi_Tau, 1) & vbCrLf & "Pe: " & FormatNumber(Druck_Pe_Tau, 1) & vbCrLf & "Pc1: " & FormatNumber(Druck_Pc1_Tau, 1) & vbCrLf & "Pc2: " & FormatNumber(Druck_Pc2_Tau, 1) & vbCrLf & "tc: " & FormatNumber((Bauteil.Tau_Dauer * 60 * 60), -1) & vbCrLf & "S_d,T: " & FormatNumber(Dunst_Winter, 2) & vbCrLf & "S_d,c1: " & FormatNumber(Summe_Winter_Dunst_Sd1, 2) & vbCrLf & "S_d,c2: " & FormatNumber(Summe_Winter_Dunst_Sd2, 2) & vbCrLf & "M_c: " & FormatNumber(Tauperiode_1, 5) & vbCrLf & vbCrLf & My.Settings.Beschriftung_Verdunstungsperiode & vbCrLf & "Pi: " & FormatNumber(Druck_Pi_Dunst, 1) & vbCrLf & "Pe: " & FormatNumber(Druck_Pe_Dunst, 1) & vbCrLf & "Pc: " & FormatNumber(Druck_Pc_Dunst, 1) & vbCrLf & "tev: " & FormatNumber((Bauteil.Dunst_Dauer * 60 * 60), -1) & vbCrLf & "S_d,T: " & FormatNumber(Dunst_Winter, 2) & vbCrLf & "S_d,c1: " & FormatNumber(Summe_Winter_Dunst_Sd1, 2) & vbCrLf & "S_d,c2: " & FormatNumber(Summe_Winter_Dunst_Sd2, 2) & vbCrLf & "S_d,c,m: " & FormatNumber(Summe_Winter_mitte, 2) & vbCrLf & "M_ev: " & FormatNumber(Tauperiode_2, 5)
                                ' Ergebnis gets the Fall_d caption, and the verdict below uses the
                                ' same 0.5 and comparison rule as the single plane.
                                Ergebnis.Fall = My.Settings.Beschriftung_Fall_d
                                Ergebnis.Tauwasser_m_W_T = Tauperiode_1
                                Ergebnis.Verdunstung_m_W_V = Tauperiode_2
                                If Ergebnis.Tauwasser_m_W_T > 0.5 Or Ergebnis.Tauwasser_m_W_T > Ergebnis.Verdunstung_m_W_V Then Ergebnis.Ergebnis = My.Settings.Beschriftung_Nicht_Erfuellt Else Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt

                            Case Is > 1


                                ' Fall_c: the green line runs straight to the inner plane, then
                                ' follows the saturation boundary pressures segment by segment to
                                ' the outer plane, then runs straight to the outside.
                                myGraphics.DrawLine(Linie2g, Dunst_X(1), Dunst_Y(2) - PC_Dunst_Regressionsgerade_Y_Knick * Teiler, Spitze_Dunst_Tau, Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst_Tau + 1) * Teiler)

                                ' yS is a Dunst_X index here: it starts at ew_Dampf_Dunst_Tau + 1
                                ' and each step draws to yS + 1, so the last segment ends at
                                ' Dunst_X(ew_Dampf_Dunst_Verdunstung + 1).
                                For yS = ew_Dampf_Dunst_Tau + 1 To ew_Dampf_Dunst_Verdunstung
                                    myGraphics.DrawLine(Linie2g, Dunst_X(yS), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(yS) * Teiler, Dunst_X(yS + 1), Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(yS + 1) * Teiler)
                                Next

                                myGraphics.DrawLine(Linie2g, Spitze_Dunst_Verdunstung, Dunst_Y(2) - Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst_Verdunstung + 1) * Teiler, Dunst_X(16), Dunst_Y(2) - PC_Dunst_Minimal * Teiler)

                                ' Both planes get the pair of hatched bands; unflagged boundaries
                                ' between them get none.
                                Dim Bereich_Spitze_Dunst_Tau_D As New Rectangle(Spitze_Dunst_Tau, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond_Tau As Brush = FunktionHatch(102)
                                myGraphics.FillRectangle(Dunst_Kond_Tau, Bereich_Spitze_Dunst_Tau_D)

                                Dim Bereich_Spitze_Dunst_Tau_Dg As New Rectangle(Spitze_Dunst_Tau - 20, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond2_Tau As Brush = FunktionHatch(103)
                                myGraphics.FillRectangle(Dunst_Kond2_Tau, Bereich_Spitze_Dunst_Tau_Dg)

                                Dim Bereich_Spitze_Dunst_Verdunstung_D As New Rectangle(Spitze_Dunst_Verdunstung, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond_Verdunstung As Brush = FunktionHatch(102)
                                myGraphics.FillRectangle(Dunst_Kond_Verdunstung, Bereich_Spitze_Dunst_Verdunstung_D)
                                Dim Bereich_Spitze_Dunst_Verdunstung_Dg As New Rectangle(Spitze_Dunst_Verdunstung - 20, Dunst_Y(1), 20, C_yS_Gesamt)
                                Dim Dunst_Kond2_Verdunstung As Brush = FunktionHatch(103)
                                myGraphics.FillRectangle(Dunst_Kond2_Verdunstung, Bereich_Spitze_Dunst_Verdunstung_Dg)

                                REM ---------------------------------

                                Dim Druck_Pi_Tau As Single = Berechnung_Druck_Pi
                                Dim Druck_Pe_Tau As Single = Berechnung_Druck_Pe
                                Dim Druck_Pc1_Tau As Single = Berechnung_Druck_Psw(ew_Dampf_Dunst_Tau)
                                Dim Druck_Pc2_Tau As Single = Berechnung_Druck_Psw(ew_Dampf_Dunst_Verdunstung)
                                Dim Druck_Pi_Dunst As Single = PC_Dunst_Regressionsgerade_Y_Knick
                                Dim Druck_Pe_Dunst As Single = PC_Dunst_Minimal
                                Dim Druck_Pc_Dunst As Single = PC_Dunst_Wert

                                ' The pressure of the evaporation diagram at the outer plane, used
                                ' in the second evaporation term below.
                                Dim Druck_Pc2_Dunst As Single = Bauteilauswertung.Dampf_Dunst(ew_Dampf_Dunst_Verdunstung + 1)

                                Dim Dunst_Winter As Single = 0
                                For Dunst_z = 1 To Schichten_max
                                    Dunst_Winter += Bauteil.Dicke(Dunst_z) / 10000 * Bauteil.Mue_Min(Dunst_z)
                                Next

                                REM ---------------------------------

                                Dim Summe_Winter_Dunst_Sd1 As Single = 0
                                For Dunst_d = 1 To ew_Dampf_Dunst_Tau
                                    Summe_Winter_Dunst_Sd1 += Bauteil.Dicke(Dunst_d) / 10000 * Bauteil.Mue_Min(Dunst_d)
                                Next

                                Dim Summe_Winter_Dunst_Sd2 As Single = 0
                                For Dunst_d = 1 To ew_Dampf_Dunst_Verdunstung
                                    Summe_Winter_Dunst_Sd2 += Bauteil.Dicke(Dunst_d) / 10000 * Bauteil.Mue_Min(Dunst_d)
                                Next

                                ' Tauperiode1 is the condensate at the inner plane: inflow from
                                ' the inside minus the flux from plane 1 to plane 2. Tauperiode2
                                ' is that flux minus the outflow to the outside, the condensate at
                                ' the outer plane, and Tauperiode3 is their total.
                                Dim Tauperiode1 As Single = 2 * 10 ^ -10 * ((Druck_Pi_Tau - Druck_Pc1_Tau) / Summe_Winter_Dunst_Sd1 - (Druck_Pc1_Tau - Druck_Pc2_Tau) / (Summe_Winter_Dunst_Sd2 - Summe_Winter_Dunst_Sd1)) * (Bauteil.Tau_Dauer * 60 * 60)
                                Dim Tauperiode2 As Single = 2 * 10 ^ -10 * ((Druck_Pc1_Tau - Druck_Pc2_Tau) / (Summe_Winter_Dunst_Sd2 - Summe_Winter_Dunst_Sd1) - (Druck_Pc2_Tau - Druck_Pe_Tau) / (Dunst_Winter - Summe_Winter_Dunst_Sd2)) * (Bauteil.Tau_Dauer * 60 * 60)
                                ' Example: Pi 1170, Pc1 600, Pc2 400, Pe 208, S_d,c1 2, S_d,c2 4,
                                ' S_d,T 10 and 2160 h give 285 − 100 = 185 (≈ 0.288) at the inner
                                ' plane and 100 − 32 = 68 (≈ 0.106) at the outer plane, about
                                ' 0.393 in total.
                                Dim Tauperiode3 As Single = Tauperiode1 + Tauperiode2

                                REM --------------------------------------------------

                                Dim Verdunstungperiode1 As Single = 2 * 10 ^ -10 * ((Druck_Pc_Dunst - Druck_Pi_Dunst) / Summe_Winter_Dunst_Sd1)
                                ' These are rates per second with no time factor. The first is
                                ' evaporation from the inner plane to the inside; this one is from
                                ' the outer plane to the outside. A rate of 0, when Druck_Pc_Dunst
                                ' equals Druck_Pi_Dunst or Druck_Pe_Dunst, makes the divisions below
                                ' non-finite.
                                Dim Verdunstungperiode1a As Single = 2 * 10 ^ -10 * ((Druck_Pc_Dunst - Druck_Pe_Dunst) / (Dunst_Winter - Summe_Winter_Dunst_Sd2))

                                ' Verdunstungsdauer_1 divides the total condensate by the inward
                                ' rate, and Verdunstungsdauer_2 divides the outer plane's
                                ' condensate by the outward rate, both in seconds. They only
                                ' appear as tev1 and tev2 in the text.
                                Dim Verdunstungsdauer_1 As Single = Tauperiode3 / Verdunstungperiode1
                                Dim Verdunstungsdauer_2 As Single = Tauperiode2 / Verdunstungperiode1a

                                ' The stored evaporation amount is the sum of three terms. The
                                ' text shows the first as M_ev1, the second as M_ev2 and their sum
                                ' as M_ev.
                                Dim Verdunstungperiode2 As Single = 2 * 10 ^ -10 * ((Druck_Pc_Dunst - Druck_Pe_Dunst) / (Summe_Winter_Dunst_Sd2 - Summe_Winter_Dunst_Sd1)) * (Bauteil.Dunst_Dauer * 60 * 60)
                                Dim Verdunstungperiode1b As Single = 2 * 10 ^ -10 * ((Druck_Pc2_Dunst - Druck_Pc2_Tau) / Summe_Winter_Dunst_Sd2)
                                Dim Verdunstungperiode1c As Single = 2 * 10 ^ -10 * ((Druck_Pc2_Dunst - Druck_Pe_Tau) / (Dunst_Winter - Summe_Winter_Dunst_Sd2)) * (Bauteil.Dunst_Dauer * 60 * 60)

                                Dim Verdunstungperiode61 As Single = Verdunstungperiode2 + Verdunstungperiode1b + Verdunstungperiode1c

                                Auswertung_Text_2.Text = My.Settings.Beschriftung_Tauperiode & vbCrLf & "Pi: " & FormatNumber(Druck_Pi_Tau, 1) & vbCrLf & "Pe: " & FormatNumber(Druck_Pe_Tau, 1) & vbCrLf & "Pc1: " & FormatNumber(Druck_Pc1_Tau, 1) & vbCrLf & "Pc2: " & FormatNumber(Druck_Pc2_Tau, 1) & vbCrLf & "tc: " & FormatNumber((Bauteil.Tau_Dauer * 60 * 60), -1) & vbCrLf & "S_d,T: " & FormatNumber(Dunst_Winter, 2) & vbCrLf & "S_d,c1: " & FormatNumber(Summe_Winter_Dunst_Sd1, 2) & vbCrLf & "S_d,c2: " & FormatNumber(Summe_Winter_Dunst_Sd2, 2) & vbCrLf & "M_c1: " & FormatNumber(Tauperiode1, 5) & vbCrLf & "M_c2: " & FormatNumber(Tauperiode2, 5) & vbCrLf & "M_c: " & FormatNumber(Tauperiode3, 5) & vbCrLf & vbCrLf & My.Settings.Beschriftung_Verdunstungsperiode & vbCrLf & "Pi: " & FormatNumber(Druck_Pi_Dunst, 1) & vbCrLf & "Pe: " & FormatNumber(Druck_Pe_Dunst, 1) & vbCrLf & "Pc: " & FormatNumber(Druck_Pc_Dunst, 1) & vbCrLf & "gev1: " & FormatNumber(Verdunstungperiode1, 10) & vbCrLf & "gev2: " & FormatNumber(Verdunstungperiode1a, 10) & vbCrLf & "tev1: " & FormatNumber(Verdunstungsdauer_1, -1) & vbCrLf & "tev2: " & FormatNumber(Verdunstungsdauer_2, -1) & vbCrLf & "S_d,T: " & FormatNumber(Dunst_Winter, 2) & vbCrLf & "S_d,c1: " & FormatNumber(Summe_Winter_Dunst_Sd1, 2) & vbCrLf & "S_d,c2: " & FormatNumber(Summe_Winter_Dunst_Sd2, 2) & vbCrLf & "M_ev1: " & FormatNumber(Verdunstungperiode2, 5) & vbCrLf & "M_ev2: " & FormatNumber(Verdunstungperiode1b, 5) & vbCrLf & "M_ev: " & FormatNumber(Verdunstungperiode61, 5)
                                ' Ergebnis gets the Fall_c caption, with Tauperiode3 as condensate
                                ' and the three-term sum as evaporation.
                                Ergebnis.Fall = My.Settings.Beschriftung_Fall_c
                                Ergebnis.Tauwasser_m_W_T = Tauperiode3
                                Ergebnis.Verdunstung_m_W_V = Verdunstungperiode61
                                ' Same verdict rule as the other cases, applied to the total over
                                ' both planes.
                                If Ergebnis.Tauwasser_m_W_T > 0.5 Or Ergebnis.Tauwasser_m_W_T > Ergebnis.Verdunstung_m_W_V Then Ergebnis.Ergebnis = My.Settings.Beschriftung_Nicht_Erfuellt Else Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt

                        End Select

                End Select

                REM ----------------------------------------------------------------------------------------------------------------

                Auswertung_Text.Text = Ergebnis.Fall & vbCrLf & Ergebnis.Ergebnis
                ' The result boxes show the case caption and verdict, plus both amounts with five
                ' decimals, from whatever Ergebnis holds after the case selection.
                Text_Tau_m_W_T.Text = FormatNumber(Ergebnis.Tauwasser_m_W_T, 5)
                Text_Dunst_m_W_V.Text = FormatNumber(Ergebnis.Verdunstung_m_W_V, 5)

            End If

            REM ----- Grafik aktualisieren... -----
            Grafik_Dunst.Image = myBitmap
            ' The bitmap stays with the picture box and is disposed on the next redraw; the
            ' Graphics, fonts and pens are released here.
            myGraphics.Dispose() : Font12B.Dispose() : Font9B.Dispose() : Font8.Dispose() : Font7.Dispose() : Font7B.Dispose()
            Linie1.Dispose() : Linie2r.Dispose() : Linie1r.Dispose() : Linie2g.Dispose() : Linie1rPunkt.Dispose() : Linie1gPunkt.Dispose() : Linie2s.Dispose()

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
