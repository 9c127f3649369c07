' Draws a Glaser-type vapour diffusion diagram for a wall of up to 15 layers into a freshly sized
' bitmap. On the way it computes the U-value, the saturation pressure at each layer face and a
' partial-pressure profile capped at saturation, and writes both pressure columns into
' Tabelle_Berechnung_rechts. The horizontal axis gives each layer a width in proportion to Dicke ×
' Mue_Min, and the vertical axis is pressure in Pa on a range chosen by VB_Skalentyp. The order of
' steps matters: Bauteil.UWert is computed before the heat flux is derived from it, the saturation
' values in Bauteilauswertung.Dampf are filled before the partial-pressure pass compares against
' them, and Faktor_Y_Akse is changed from per-100 Pa to per-Pa only after the axis labels are
' drawn. Results also go to shared members (Dampf_Fehler, Berechnung_Druck_Pi,
' Berechnung_Druck_Psw, Berechnung_Druck_Pe and two text boxes), and any exception is swallowed
' silently.
Imports Infragistics.Win.UltraWinTabControl
Imports System.Drawing.Drawing2D
Imports Infragistics.Win
Imports C1.Win.C1FlexGrid

Partial Public Class GlaserControl
    Inherits UserControl

    'Funktion zum Diagramm vom Tau-Temperatur-Verfahen
    Private Sub Grafik_Tauperiode_2010_Aktualisieren()

        ' The whole method runs inside one Try whose Catch is empty, so an exception at any step
        ' ends it without a message. The new bitmap is attached to Grafik_Tau before any drawing,
        ' so in that case the picture box keeps whatever was drawn up to that point. The table
        ' cells, text boxes and shared members keep whatever values had been written to them so
        ' far.
        Try

            ' The picture box is resized to the control minus 20 px in width and 38 px in height
            ' before its size is read for the bitmap, so the drawing follows the current control
            ' size. A control too small to leave a positive size gives the Bitmap constructor a
            ' non-positive dimension, which throws and ends the method in the Catch.
            Grafik_Tau.Width = Me.Width - 20
            Grafik_Tau.Height = Me.Height - 38


            ' The bitmap is cleared to white. Any area that is never drawn therefore stays white,
            ' and when Summe_Dicke is 0 below, the whole image stays white.
            Dim myBitmap As New Bitmap(Grafik_Tau.Width, Grafik_Tau.Height, Imaging.PixelFormat.Format32bppArgb)
            Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)
            myGraphics.Clear(Color.White)

            ' The new bitmap is attached before the old image is disposed, so the picture box
            ' never holds a disposed image. The bitmap made here is not disposed at the end of
            ' this method: it stays attached and becomes Bild_Alt on the next call.
            Dim Bild_Alt As Image = Grafik_Tau.Image
            Grafik_Tau.Image = myBitmap
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()

            ' A value of 0 chooses the fast settings and a value of 1 chooses anti-aliased drawing
            ' and ClearType text. Any other value leaves the Graphics defaults unchanged.
            Select Case VB_Grafik_Qualitaet
                Case 0
                    myGraphics.CompositingQuality = CompositingQuality.HighSpeed
                    myGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixel
                    myGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                Case 1
                    myGraphics.CompositingQuality = CompositingQuality.HighQuality
                    myGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    myGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            End Select


            ' Every caption drawn in the diagram comes from My.Settings, so the wording is changed
            ' there and not in this method. Only the units and the layer numbers are fixed
            ' strings.
            Dim Beschriftung_Diagramm As String = My.Settings.Beschriftung_Diffusionsdiagramm_Tauperiode

            Dim Beschriftung_Dicke As String = My.Settings.Beschriftung_Dicke & ": "
            Dim Beschriftung_UWert As String = My.Settings.Beschriftung_U_Wert & ": "
            ' This unit suffix follows the U-value, which is formatted with three decimals further
            ' down.
            Dim Beschriftung_UWert1 As String = " [W/(m²*K)]"

            Dim Beschriftung_Saettigungsdampfdruck As String = My.Settings.Beschriftung_Saettigungsdampfdruck
            Dim Beschriftung_Dampfdruck As String = My.Settings.Beschriftung_Dampfdruck

            ' Each call creates its own fonts and pens and disposes all of them after drawing. Any
            ' font or pen added here must also be added to the two Dispose lines at the end.
            Dim Schrift_Titel As New Font("Arial", 12, FontStyle.Bold)
            Dim Schrift_U_Wert As New Font("Arial", 9, FontStyle.Bold)
            Dim Schrift_Text_oben As New Font("Arial Narrow", 8)
            Dim Schrift_Dicke_Legende As New Font("Arial", 7)
            Dim Schrift_Dicke_Zahl As New Font("Arial", 7, FontStyle.Bold)
            Dim Schrift_Temp As New Font("Arial Narrow", 6)

            Dim Stift_Grau As New Pen(Color.Gray, 1)
            Dim Stift_Rot_Dick As New Pen(Color.Red, 2)
            Dim Stift_Rot_Duenn As New Pen(Color.Red, 1)
            Dim Stift_Gruen_Dick As New Pen(Color.Green, 2)
            Dim Stift_rot_gerissen As New Pen(Color.Red, 1)
            ' The dotted thin red pen draws the straight reference line from the indoor to the
            ' outdoor partial pressure.
            Stift_rot_gerissen.DashStyle = Drawing2D.DashStyle.Dot
            Dim Stift_Schwarz_Dick As New Pen(Color.Black, 2)


            ' Index 0 is unused. Pos_Schicht_von(k) is the left edge of layer k in pixels, and
            ' Pos_Schicht_von(16) is the right edge of layer 15, so 15 layers need 16 boundaries.
            ' Pos_Schicht_Mitte(k) is the centre of layer k, where its number is printed.
            Dim Pos_Schicht_von(16) As Single
            Dim Pos_Schicht_Mitte(16) As Single


            ' Index 1 holds the top edge and index 2 the bottom edge of the bar area. Pressures
            ' are plotted upward from index 2, and index 0 is unused.
            Dim Pos_Diagramm_y(2) As Single
            Dim Pos_text_y As Integer

            ' TeilergebnissE is the horizontal scale in pixels per unit of Dicke × Mue_Min.
            ' X_Legende_Text_Anfang is the x position where the legend column on the right begins.
            Dim TeilergebnissE, X_Legende_Text_Anfang As Single

            ' There is one rectangle per layer, 1 to 15. Each layer has its own written-out copy
            ' of the positioning and drawing code, so a change to how layers are drawn must be
            ' made in all fifteen copies.
            Dim Rechteck_Schicht01_von_cm, Rechteck_Schicht02_von_cm, Rechteck_Schicht03_von_cm, Rechteck_Schicht04_von_cm, Rechteck_Schicht05_von_cm, Rechteck_Schicht06_von_cm, Rechteck_Schicht07_von_cm As Rectangle
            Dim Rechteck_Schicht08_von_cm, Rechteck_Schicht09_von_cm, Rechteck_Schicht10_von_cm, Rechteck_Schicht11_von_cm, Rechteck_Schicht12_von_cm, Rechteck_Schicht13_von_cm, Rechteck_Schicht14_von_cm, Rechteck_Schicht15_von_cm As Rectangle
            Dim Rechteck_alle_Schichten_cm As Rectangle
            ' Laufer first holds x offsets in pixels. Further down it is reused as the index that
            ' clears Dampf_Fehler.
            Dim Laufer As Single

            Dim Summe_Dicke, Summe_s_eq As Single

            Laufer = 0
            Summe_Dicke = 0
            Summe_s_eq = 0

            Dim Zaehler As Integer
            ' Letzte_Schicht starts at 0. In each of the two passes below, every non-empty layer
            ' raises it to that layer's number.
            Dim Letzte_Schicht As Single

            'Darstellungsfläche
            Zaehler = 1 : Do
                ' Both totals cover layers 1 through Schichten_max. Do...Loop Until runs at least
                ' once, so layer 1 is always read. Summe_s_eq, the total of Dicke * Mue_Min, sets
                ' the width of the diagram.
                Summe_Dicke = Summe_Dicke + Bauteil.Dicke(Zaehler)
                Summe_s_eq = Summe_s_eq + Bauteil.Dicke(Zaehler) * Bauteil.Mue_Min(Zaehler)
                Zaehler = Zaehler + 1
            Loop Until Zaehler > Schichten_max

            ' 80 px of the picture height stay outside the bars: 35 px above them for the title
            ' and the Pa unit, and 45 px below for the sd axis and its caption. Example: a picture
            ' 500 px high gives bars 420 px high, spanning y 35 to 455.
            Dim BalkenHoehe As Single = Grafik_Tau.Height - 80
            Laufer = 35  'aktuelle X Pos
            Dim Beschriftungstreifen_Breite As Single = 300

            ' The width left for the layers is the picture width minus 35 px and minus the 300 px
            ' legend strip, divided by the total Dicke × Mue_Min. Example: a 1000 px picture and
            ' Summe_s_eq 30000 give 665 / 30000 ≈ 0.0222 px per unit. A Summe_s_eq of 0 makes this
            ' Single division give infinity or NaN instead of throwing. The conversion of the
            ' rectangle values to Integer further down then throws and ends the method in the
            ' Catch.
            TeilergebnissE = (Grafik_Tau.Width - Laufer - Beschriftungstreifen_Breite) / Summe_s_eq 'Teilergebnisse der Skalierung (nach rechts)

            ' Drawing starts 60 px from the left, while the scale above only set aside 35 px. The
            ' extra 25 px hold the pressure axis and its labels. The layers therefore end 275 px
            ' from the right edge: in a 1000 px picture they span x 60 to 725.
            Laufer = 60 ' X-Pos am Rand

            ' The legend starts 255 px from the right edge, 20 px past the right end of the
            ' layers. For a 1000 px picture that is x 745.
            X_Legende_Text_Anfang = Grafik_Tau.Width - (Beschriftungstreifen_Breite - 45)

            'Berechnung der Zwischenabstände (x-Werte)

            Pos_Schicht_von(1) = 0 + Laufer
            ' Each boundary is the previous boundary plus that layer's Dicke × Mue_Min times the
            ' scale, so a layer's width shows its diffusion resistance and not its thickness.
            ' Example with the 0.0222 scale: a layer with Dicke 2000 and Mue_Min 5 is 10000 units,
            ' about 222 px wide. A layer with Dicke 0 or Mue_Min 0 has zero width, so its two
            ' boundaries coincide. These lines use all 15 layers whatever Schichten_max is.
            Pos_Schicht_von(2) = Pos_Schicht_von(1) + Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * TeilergebnissE
            Pos_Schicht_von(3) = Pos_Schicht_von(2) + Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * TeilergebnissE
            Pos_Schicht_von(4) = Pos_Schicht_von(3) + Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * TeilergebnissE
            Pos_Schicht_von(5) = Pos_Schicht_von(4) + Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * TeilergebnissE
            Pos_Schicht_von(6) = Pos_Schicht_von(5) + Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * TeilergebnissE
            Pos_Schicht_von(7) = Pos_Schicht_von(6) + Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * TeilergebnissE
            Pos_Schicht_von(8) = Pos_Schicht_von(7) + Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * TeilergebnissE
            Pos_Schicht_von(9) = Pos_Schicht_von(8) + Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * TeilergebnissE
            Pos_Schicht_von(10) = Pos_Schicht_von(9) + Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * TeilergebnissE
            Pos_Schicht_von(11) = Pos_Schicht_von(10) + Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * TeilergebnissE
            Pos_Schicht_von(12) = Pos_Schicht_von(11) + Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * TeilergebnissE
            Pos_Schicht_von(13) = Pos_Schicht_von(12) + Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * TeilergebnissE
            Pos_Schicht_von(14) = Pos_Schicht_von(13) + Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * TeilergebnissE
            Pos_Schicht_von(15) = Pos_Schicht_von(14) + Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * TeilergebnissE
            Pos_Schicht_von(16) = Pos_Schicht_von(15) + Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * TeilergebnissE

            ' Each layer number is printed at the midpoint of the layer's two boundaries. For a
            ' zero-width layer the midpoint is the shared boundary itself.
            Pos_Schicht_Mitte(1) = (Pos_Schicht_von(1) + Pos_Schicht_von(2)) / 2
            Pos_Schicht_Mitte(2) = (Pos_Schicht_von(2) + Pos_Schicht_von(3)) / 2
            Pos_Schicht_Mitte(3) = (Pos_Schicht_von(3) + Pos_Schicht_von(4)) / 2
            Pos_Schicht_Mitte(4) = (Pos_Schicht_von(4) + Pos_Schicht_von(5)) / 2
            Pos_Schicht_Mitte(5) = (Pos_Schicht_von(5) + Pos_Schicht_von(6)) / 2
            Pos_Schicht_Mitte(6) = (Pos_Schicht_von(6) + Pos_Schicht_von(7)) / 2
            Pos_Schicht_Mitte(7) = (Pos_Schicht_von(7) + Pos_Schicht_von(8)) / 2
            Pos_Schicht_Mitte(8) = (Pos_Schicht_von(8) + Pos_Schicht_von(9)) / 2
            Pos_Schicht_Mitte(9) = (Pos_Schicht_von(9) + Pos_Schicht_von(10)) / 2
            Pos_Schicht_Mitte(10) = (Pos_Schicht_von(10) + Pos_Schicht_von(11)) / 2
            Pos_Schicht_Mitte(11) = (Pos_Schicht_von(11) + Pos_Schicht_von(12)) / 2
            Pos_Schicht_Mitte(12) = (Pos_Schicht_von(12) + Pos_Schicht_von(13)) / 2
            Pos_Schicht_Mitte(13) = (Pos_Schicht_von(13) + Pos_Schicht_von(14)) / 2
            Pos_Schicht_Mitte(14) = (Pos_Schicht_von(14) + Pos_Schicht_von(15)) / 2
            Pos_Schicht_Mitte(15) = (Pos_Schicht_von(15) + Pos_Schicht_von(16)) / 2

            'Berechnung der Balken Höhen (y-Werte)

            Pos_Diagramm_y(1) = 0 + BalkenHoehe - BalkenHoehe + (Grafik_Tau.Height - 80) - (Grafik_Tau.Height - 80) + 35
            ' The expression for Pos_Diagramm_y(1) above reduces to 35, and this one reduces to
            ' BalkenHoehe + 35, which is the picture height minus 45, because the other terms
            ' cancel.
            Pos_Diagramm_y(2) = 0 + BalkenHoehe + (Grafik_Tau.Height - 80) - (Grafik_Tau.Height - 80) + 35
            ' Pos_text_y is an Integer, so the midpoint is rounded. Example: 35 and 455 give 245.
            ' Layer numbers and the two rotated side captions are centred vertically on this row.
            Pos_text_y = (Pos_Diagramm_y(1) + Pos_Diagramm_y(2)) / 2


            'Balken Höhen (Flächenberechnung)
            Rechteck_Schicht01_von_cm = New Rectangle(Pos_Schicht_von(1), Pos_Diagramm_y(1), Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * TeilergebnissE, BalkenHoehe)
            ' Each rectangle spans the full bar height, and its width is in proportion to the
            ' layer's sd. Rectangle takes Integer values, so each Single position and width is
            ' rounded on its own. Neighbouring rectangles can therefore overlap by a pixel or
            ' leave a one-pixel gap.
            Rechteck_Schicht02_von_cm = New Rectangle(Pos_Schicht_von(2), Pos_Diagramm_y(1), Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht03_von_cm = New Rectangle(Pos_Schicht_von(3), Pos_Diagramm_y(1), Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht04_von_cm = New Rectangle(Pos_Schicht_von(4), Pos_Diagramm_y(1), Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht05_von_cm = New Rectangle(Pos_Schicht_von(5), Pos_Diagramm_y(1), Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht06_von_cm = New Rectangle(Pos_Schicht_von(6), Pos_Diagramm_y(1), Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht07_von_cm = New Rectangle(Pos_Schicht_von(7), Pos_Diagramm_y(1), Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht08_von_cm = New Rectangle(Pos_Schicht_von(8), Pos_Diagramm_y(1), Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht09_von_cm = New Rectangle(Pos_Schicht_von(9), Pos_Diagramm_y(1), Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht10_von_cm = New Rectangle(Pos_Schicht_von(10), Pos_Diagramm_y(1), Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht11_von_cm = New Rectangle(Pos_Schicht_von(11), Pos_Diagramm_y(1), Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht12_von_cm = New Rectangle(Pos_Schicht_von(12), Pos_Diagramm_y(1), Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht13_von_cm = New Rectangle(Pos_Schicht_von(13), Pos_Diagramm_y(1), Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht14_von_cm = New Rectangle(Pos_Schicht_von(14), Pos_Diagramm_y(1), Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * TeilergebnissE, BalkenHoehe)
            Rechteck_Schicht15_von_cm = New Rectangle(Pos_Schicht_von(15), Pos_Diagramm_y(1), Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * TeilergebnissE, BalkenHoehe)

            ' This frame spans all layers, because its width uses the same total that set the
            ' scale. It is drawn after all the hatched rectangles, so its thick black outline
            ' stays on top of them.
            Rechteck_alle_Schichten_cm = New Rectangle(Pos_Schicht_von(1), Pos_Diagramm_y(1), Summe_s_eq * TeilergebnissE, BalkenHoehe)


            ' Everything below runs only when the summed thickness is positive: the drawing, the
            ' U-value, the saturation and partial pressures, the table entries and Dampf_Fehler.
            ' Otherwise the picture stays white, and those members and cells keep whatever they
            ' held before.
            If Summe_Dicke > 0 Then

                ' The title sits at the top left, at y 10 inside the 35 px top margin, aligned
                ' with the first layer boundary.
                myGraphics.DrawString(Beschriftung_Diagramm.ToString, Schrift_Titel, Brushes.Black, Pos_Schicht_von(1), 10)

                ' The sd axis lies 10 px below the bars. It has a grey baseline across the full
                ' width, end ticks from 5 to 15 px below the bars, and labels 15 px below them.
                ' The left end is labelled with the unit and 0, and the right end with the total.
                myGraphics.DrawString("[m] 0", Schrift_Dicke_Legende, Brushes.Black, Pos_Schicht_von(1) - 30, Pos_Diagramm_y(2) + 15)
                myGraphics.DrawLine(Stift_Grau, Pos_Schicht_von(1), Pos_Diagramm_y(2) + 10, Pos_Schicht_von(16), Pos_Diagramm_y(2) + 10)
                myGraphics.DrawLine(Stift_Grau, Pos_Schicht_von(1), Pos_Diagramm_y(2) + 5, Pos_Schicht_von(1), Pos_Diagramm_y(2) + 15)
                myGraphics.DrawLine(Stift_Grau, Pos_Schicht_von(16), Pos_Diagramm_y(2) + 5, Pos_Schicht_von(16), Pos_Diagramm_y(2) + 15)
                ' Dividing by 10000 converts to metres, the unit shown at the left end.
                ' FormatNumber with one decimal follows the regional settings. Example: Summe_s_eq
                ' 30000 is shown as 3.0.
                myGraphics.DrawString(FormatNumber(Summe_s_eq / 10000, 1), Schrift_Dicke_Legende, Brushes.Black, Pos_Schicht_von(16), Pos_Diagramm_y(2) + 15)


                myGraphics.DrawString(My.Settings.Beschriftung_aequiv_Luftschichtdicke & " s", Schrift_Text_oben, Brushes.Black, Pos_Schicht_von(1), Pos_Diagramm_y(2) + 23)
                ' The "d" is drawn 102 px to the right of the caption start and 4 px lower, as a
                ' subscript to the " s" that ends the caption. Because the offset is fixed, the
                ' "d" only lines up behind the "s" when the caption from settings has a matching
                ' width.
                myGraphics.DrawString("d", Schrift_Text_oben, Brushes.Black, Pos_Schicht_von(1) + 102, Pos_Diagramm_y(2) + 27)

                ' Sprung and Zwischen_1 always receive the same value, so the first tick lies one
                ' step from zero.
                Dim Sprung, Zwischen_1 As Single

                ' Tick spacing grows with the total sd in metres. Each later If overrides the
                ' earlier ones once its threshold is passed, so the last true condition wins. In a
                ' one-line If, both statements after Then belong to the condition. Example: 25 m
                ' passes the tests for more than 10 and more than 20 m and ends with Sprung 4.
                If Summe_s_eq / 10000 <= 10 Then Sprung = 1 : Zwischen_1 = 1
                If Summe_s_eq / 10000 > 10 Then Sprung = 2 : Zwischen_1 = 2
                If Summe_s_eq / 10000 > 20 Then Sprung = 4 : Zwischen_1 = 4
                If Summe_s_eq / 10000 > 30 Then Sprung = 10 : Zwischen_1 = 10
                If Summe_s_eq / 10000 > 60 Then Sprung = 20 : Zwischen_1 = 20
                If Summe_s_eq / 10000 > 100 Then Sprung = 30 : Zwischen_1 = 30
                If Summe_s_eq / 10000 > 150 Then Sprung = 50 : Zwischen_1 = 50
                If Summe_s_eq / 10000 > 200 Then Sprung = 75 : Zwischen_1 = 75


                Dim alpha As Single

                ' alpha counts half-metres: alpha × 5000 units is alpha / 2 m, and the label shows
                ' that value. Example: a 25 m total with Sprung 4 gives ticks at 2, 4, … 24 m. An
                ' 8 m total with Sprung 1 gives ticks every 0.5 m up to 7.5 m. The loop stops at
                ' alpha 500, which is 250 m.
                For alpha = Sprung To 500 Step Zwischen_1
                    ' Only ticks strictly inside the total are drawn. The right end already has
                    ' its own tick and label, so a tick there would double them.
                    If alpha * 5000 < Summe_s_eq Then
                        myGraphics.DrawLine(Stift_Grau, Pos_Schicht_von(1) + (alpha * 5000) * TeilergebnissE, Pos_Diagramm_y(2) + 5, Pos_Schicht_von(1) + (alpha * 5000) * TeilergebnissE, Pos_Diagramm_y(2) + 15)
                        myGraphics.DrawString(FormatNumber(alpha * 5000 / 10000, 1), Schrift_Dicke_Legende, Brushes.Black, Pos_Schicht_von(1) + (alpha * 5000) * TeilergebnissE, Pos_Diagramm_y(2) + 15)
                    End If
                Next

                ' Each non-empty layer gets the same hatch brush from FunktionHatch(101), a grey
                ' outline and its number inside the bar. When VB_Legende is 1 it also gets a
                ' legend line with its Bezeichnung. Legend lines are 12 px apart, so layer k's
                ' line sits (k − 1) × 12 px below the top. Layers with Dicke 0 draw nothing and
                ' leave their legend line empty.
                If Bauteil.Dicke(1) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht01_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht01_von_cm)
                    ' The number starts 3 px left of the midpoint, which roughly centres one
                    ' digit. From layer 10 on, the shift is 7 px to allow for two digits.
                    myGraphics.DrawString(1, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(1) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("1) " & Bauteil.Bezeichnung(1), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 0)
                End If

                If Bauteil.Dicke(2) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht02_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht02_von_cm)
                    myGraphics.DrawString(2, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(2) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("2) " & Bauteil.Bezeichnung(2), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 12)
                End If

                If Bauteil.Dicke(3) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht03_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht03_von_cm)
                    myGraphics.DrawString(3, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(3) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("3) " & Bauteil.Bezeichnung(3), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 24)
                End If

                If Bauteil.Dicke(4) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht04_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht04_von_cm)
                    myGraphics.DrawString(4, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(4) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("4) " & Bauteil.Bezeichnung(4), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 36)
                End If

                If Bauteil.Dicke(5) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht05_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht05_von_cm)
                    myGraphics.DrawString(5, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(5) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("5) " & Bauteil.Bezeichnung(5), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 48)
                End If

                If Bauteil.Dicke(6) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht06_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht06_von_cm)
                    myGraphics.DrawString(6, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(6) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("6) " & Bauteil.Bezeichnung(6), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 60)
                End If

                If Bauteil.Dicke(7) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht07_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht07_von_cm)
                    myGraphics.DrawString(7, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(7) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("7) " & Bauteil.Bezeichnung(7), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 72)
                End If

                If Bauteil.Dicke(8) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht08_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht08_von_cm)
                    myGraphics.DrawString(8, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(8) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("8) " & Bauteil.Bezeichnung(8), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 84)
                End If

                If Bauteil.Dicke(9) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht09_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht09_von_cm)
                    myGraphics.DrawString(9, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(9) - 3, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("9) " & Bauteil.Bezeichnung(9), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 96)
                End If

                If Bauteil.Dicke(10) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht10_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht10_von_cm)
                    myGraphics.DrawString(10, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(10) - 7, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("10) " & Bauteil.Bezeichnung(10), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 108)
                End If

                If Bauteil.Dicke(11) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht11_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht11_von_cm)
                    myGraphics.DrawString(11, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(11) - 7, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("11) " & Bauteil.Bezeichnung(11), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 120)
                End If

                If Bauteil.Dicke(12) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht12_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht12_von_cm)
                    myGraphics.DrawString(12, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(12) - 7, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("12) " & Bauteil.Bezeichnung(12), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 132)
                End If

                If Bauteil.Dicke(13) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht13_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht13_von_cm)
                    myGraphics.DrawString(13, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(13) - 7, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("13) " & Bauteil.Bezeichnung(13), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 144)
                End If

                If Bauteil.Dicke(14) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht14_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht14_von_cm)
                    myGraphics.DrawString(14, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(14) - 7, Pos_text_y)
                    If VB_Legende = 1 Then myGraphics.DrawString("14) " & Bauteil.Bezeichnung(14), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 156)
                End If

                If Bauteil.Dicke(15) > 0 Then
                    Dim myHatch As Brush = FunktionHatch(101)
                    myGraphics.FillRectangle(myHatch, Rechteck_Schicht15_von_cm)
                    myGraphics.DrawRectangle(Stift_Grau, Rechteck_Schicht15_von_cm)
                    myGraphics.DrawString(15, Schrift_Dicke_Zahl, Brushes.Black, Pos_Schicht_Mitte(15) - 7, Pos_text_y)
                    ' Layer 15's legend line is at offset 168. The U-value line comes next at
                    ' offset 192, which leaves one empty row between them.
                    If VB_Legende = 1 Then myGraphics.DrawString("15) " & Bauteil.Bezeichnung(15), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Pos_Diagramm_y(1) + 168)
                End If

                myGraphics.DrawRectangle(Stift_Schwarz_Dick, Rechteck_alle_Schichten_cm)

                Dim Innenseite As String = My.Settings.Beschriftung_Innenseite
                ' The inside and outside captions are passed to DrawRotatedString with an angle of
                ' 270 and CenterMiddle. They are drawn 7 px outside the first and the last
                ' boundary, at the height Pos_text_y.
                DrawRotatedString(Innenseite, myGraphics, Schrift_Dicke_Zahl, Brushes.DarkGray, Pos_Schicht_von(1) - 7, Pos_text_y, 270, XYPosition.CenterMiddle)
                Dim Aussenseite As String = My.Settings.Beschriftung_Aussenseite
                DrawRotatedString(Aussenseite, myGraphics, Schrift_Dicke_Zahl, Brushes.DarkGray, Pos_Schicht_von(16) + 7, Pos_text_y, 270, XYPosition.CenterMiddle)

                'U-Wert Berechnung

                Dim Widerstand_Schicht As Single
                Dim Zaehler_Lamda As Single
                ' Bauteil.UWert first collects the total resistance RSI + RSE plus each layer's
                ' (Dicke / 10000) / Lambda, and it is inverted only after the loop. Example: RSI
                ' 0.13, RSE 0.04 and one layer with Dicke 2400 and Lambda 0.8 (0.3) give 0.47, so
                ' U = 1 / 0.47 ≈ 2.128.
                Bauteil.UWert = 0
                Bauteil.UWert = Bauteil.RSI + Bauteil.RSE

                Zaehler_Lamda = 1 : Do
                    ' A layer whose Lambda is 0 or less adds no resistance. Like the thickness
                    ' loop, this Do loop runs at least once, so layer 1 is always read, and it
                    ' stops after Schichten_max.
                    If Bauteil.Lambda(Zaehler_Lamda) > 0 Then
                        Widerstand_Schicht = (Bauteil.Dicke(Zaehler_Lamda) / 10000) / Bauteil.Lambda(Zaehler_Lamda)
                        Bauteil.UWert = Bauteil.UWert + Widerstand_Schicht
                    End If
                    Zaehler_Lamda = Zaehler_Lamda + 1
                Loop Until Zaehler_Lamda > Schichten_max

                ' The U-value stored here is the one the heat flux uses below. It must therefore
                ' be computed before Waermestromdichte, and any change to how it is computed also
                ' moves every face temperature.
                Bauteil.UWert = 1 / Bauteil.UWert
                ' The U-value is written in the legend column at offset 192, with three decimals
                ' and the unit suffix.
                myGraphics.DrawString(Beschriftung_UWert & FormatNumber(Bauteil.UWert, 3) & Beschriftung_UWert1, Schrift_U_Wert, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + 192)

                ' Summe_Dicke / 100 gives centimetres. Together with the / 10000 that gives metres
                ' elsewhere, this means one Dicke unit is a tenth of a millimetre. Example: 2400
                ' is shown as 24.0 cm.
                myGraphics.DrawString(Beschriftung_Dicke & FormatNumber(Summe_Dicke / 100, 1) & " [cm]", Schrift_U_Wert, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + 207.6)

                ' These are the legend swatches: an 8 px stroke placed 6 px below the top of its
                ' text, red for the saturation pressure at offset 228 and green for the partial
                ' pressure at offset 240.
                myGraphics.DrawLine(Stift_Rot_Dick, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + 6 + 228, X_Legende_Text_Anfang + 18, Pos_Diagramm_y(1) + 6 + 228)
                myGraphics.DrawString(Beschriftung_Saettigungsdampfdruck, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 20, Pos_Diagramm_y(1) + 228)
                myGraphics.DrawLine(Stift_Gruen_Dick, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + 6 + 240, X_Legende_Text_Anfang + 18, Pos_Diagramm_y(1) + 6 + 240)
                myGraphics.DrawString(Beschriftung_Dampfdruck, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 20, Pos_Diagramm_y(1) + 240)


                'Berechnung für die Skalen
                Dim Skala_Max, Skala_Min As Single
                Dim Faktor_Y_Akse, Skala_Diff, Abstand_auf_y_Achse As Single

                ' Skala_Min is 0 in both ranges, so Skala_Diff equals the top value of the scale.
                ' Values 1 and 2 of VB_Skalentyp share the 4500 Pa range.
                Select Case VB_Skalentyp
                    Case 0
                        Skala_Max = 2500 : Skala_Min = 0
                        ' Faktor_Y_Akse is the number of pixels per 100 Pa. The 2500 Pa range
                        ' has 25 such steps and the 4500 Pa range has 45. Example:
                        ' BalkenHoehe 420 gives 16.8 px or 9.33 px per 100 Pa. Any other value of
                        ' VB_Skalentyp leaves both the range and the scale at zero, so one tick is
                        ' drawn and every curve lies on the bottom line.
                        Skala_Diff = Skala_Max - Skala_Min : Faktor_Y_Akse = BalkenHoehe / 25
                    Case 1, 2
                        Skala_Max = 4500 : Skala_Min = 0
                        Skala_Diff = Skala_Max - Skala_Min : Faktor_Y_Akse = BalkenHoehe / 45
                End Select

                ' The pressure axis line stands 20 px left of the first layer and runs from the
                ' top to the bottom of the bars.
                myGraphics.DrawLine(Stift_Rot_Duenn, Pos_Schicht_von(1) - 20, Pos_Diagramm_y(1), Pos_Schicht_von(1) - 20, Pos_Diagramm_y(2))

                ' One tick is drawn every 100 Pa, counted down from the top, while Faktor_Y_Akse
                ' still holds pixels per 100 Pa. Each tick is 4 px wide and centred on the axis.
                ' The 2500 Pa scale gives 26 ticks, from 0 to 2500.
                For Abstand_auf_y_Achse = 0 To Skala_Diff Step 100
                    myGraphics.DrawLine(Stift_Rot_Duenn, Pos_Schicht_von(1) - 22, Pos_Diagramm_y(1) + Faktor_Y_Akse * Abstand_auf_y_Achse / 100, Pos_Schicht_von(1) - 18, Pos_Diagramm_y(1) + Faktor_Y_Akse * Abstand_auf_y_Achse / 100)
                Next


                ' Labels are 500 Pa apart, so each one sits Faktor_Y_Akse × 5 px lower than the
                ' one before. Each is shifted 6 px up so the text is centred on its tick. Example:
                ' 420 px bars on the 2500 Pa scale put "2000" 84 px below "2500".
                Select Case VB_Skalentyp
                    Case 0

                        Dim ssp3 As String = "[Pa]"
                        ' Subtracting the measured text width aligns every label to the right, so
                        ' its right end sits 25 px left of the first boundary, 5 px left of the
                        ' axis, however many digits it has.
                        Dim drawF3 As SizeF = myGraphics.MeasureString(ssp3, Schrift_Dicke_Zahl)
                        ' The unit label sits 20 px above the top of the bars, at y 15.
                        myGraphics.DrawString(ssp3, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF3.Width, Pos_Diagramm_y(1) - 20)

                        Dim ssp1 As String = "2500"
                        Dim drawF1 As SizeF = myGraphics.MeasureString(ssp1, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp1, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF1.Width, Pos_Diagramm_y(1) - 6)
                        Dim ssp2 As String = "2000"
                        Dim drawF2 As SizeF = myGraphics.MeasureString(ssp2, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp2, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF2.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 5)
                        Dim ssp4 As String = "1500"
                        Dim drawF4 As SizeF = myGraphics.MeasureString(ssp4, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp4, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF4.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 10)
                        Dim ssp5 As String = "1000"
                        Dim drawF5 As SizeF = myGraphics.MeasureString(ssp5, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp5, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF5.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 15)
                        Dim ssp6 As String = "500"
                        Dim drawF6 As SizeF = myGraphics.MeasureString(ssp6, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp6, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF6.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 20)
                        Dim ssp7 As String = "0"
                        Dim drawF7 As SizeF = myGraphics.MeasureString(ssp7, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp7, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF7.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 25)


                    ' The 4500 Pa range repeats the same layout with ten labels, still 500 Pa
                    ' apart. With 420 px bars they are about 46.7 px apart.
                    Case 1, 2

                        Dim ssp3 As String = "[Pa]"
                        Dim drawF3 As SizeF = myGraphics.MeasureString(ssp3, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp3, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF3.Width, Pos_Diagramm_y(1) - 20)

                        Dim ssp1 As String = "4500"
                        Dim drawF1 As SizeF = myGraphics.MeasureString(ssp1, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp1, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF1.Width, Pos_Diagramm_y(1) - 6)
                        Dim ssp2 As String = "4000"
                        Dim drawF2 As SizeF = myGraphics.MeasureString(ssp2, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp2, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF2.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 5)
                        Dim ssp4 As String = "3500"
                        Dim drawF4 As SizeF = myGraphics.MeasureString(ssp4, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp4, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF4.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 10)
                        Dim ssp5 As String = "3000"
                        Dim drawF5 As SizeF = myGraphics.MeasureString(ssp5, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp5, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF5.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 15)
                        Dim ssp7 As String = "2500"
                        Dim drawF7 As SizeF = myGraphics.MeasureString(ssp7, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp7, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF7.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 20)
                        Dim ssp8 As String = "2000"
                        Dim drawF8 As SizeF = myGraphics.MeasureString(ssp8, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp8, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF8.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 25)
                        Dim ssp9 As String = "1500"
                        Dim drawF9 As SizeF = myGraphics.MeasureString(ssp9, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp9, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF9.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 30)
                        Dim ssp10 As String = "1000"
                        Dim drawF10 As SizeF = myGraphics.MeasureString(ssp10, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp10, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF10.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 35)
                        Dim ssp11 As String = "500"
                        Dim drawF11 As SizeF = myGraphics.MeasureString(ssp11, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp11, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF11.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 40)
                        Dim ssp12 As String = "0"
                        Dim drawF12 As SizeF = myGraphics.MeasureString(ssp12, Schrift_Dicke_Zahl)
                        myGraphics.DrawString(ssp12, Schrift_Dicke_Zahl, Brushes.Red, Pos_Schicht_von(1) - 25 - drawF12.Width, Pos_Diagramm_y(1) - 6 + Faktor_Y_Akse * 45)

                End Select


                ' From here on, Faktor_Y_Akse means pixels per Pa instead of pixels per 100
                ' Pa. The tick and label code above still uses the per-100 Pa value, so this
                ' division must stay after it. Example: BalkenHoehe 420 on the 2500 Pa scale gives
                ' 16.8 px per 100 Pa, so 0.168 px per Pa, and 1000 Pa is plotted 168 px above the
                ' bottom line.
                Faktor_Y_Akse = Faktor_Y_Akse / 100

                Dim Delta_Temperatur, Waermestromdichte As Single

                Delta_Temperatur = Bauteil.Tau_Temp_Innen - Bauteil.Tau_Temp_Aussen
                ' Waermestromdichte is U times the air temperature difference, the heat flux
                ' density in W/m². Every temperature below is Tau_Temp_Innen minus this
                ' flux times the resistance from the inside air up to that plane. Example: with U
                ' 2.128, 20 °C inside and -10 °C outside, the flux is 63.8 W/m². With RSI 0.13 the
                ' inner surface is then at 20 - 63.8 * 0.13 ≈ 11.7 °C.
                Waermestromdichte = Bauteil.UWert * Delta_Temperatur

                ' Dampf(0) and Dampf(17) are the values of Wert_DampfDruck_2010 at the inside and
                ' outside air temperatures, which the red curve plots as saturation pressures. In
                ' the table, column 1 holds saturation values and column 2 partial pressures. Row
                ' 2 is the inside air, row 3 the inner surface, rows 4 to 18 the faces behind
                ' layers 1 to 15, and row 19 the outside air. The values are rounded to whole
                ' pascals only for display.
                Bauteilauswertung.Dampf(0) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen)
                Tabelle_Berechnung_rechts.TextMatrix(2, 1) = FormatNumber(Bauteilauswertung.Dampf(0), 0)
                Bauteilauswertung.Dampf(17) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Aussen)
                Tabelle_Berechnung_rechts.TextMatrix(19, 1) = FormatNumber(Bauteilauswertung.Dampf(17), 0)

                ' Dampf(1) is taken at the inner surface temperature: the inside air temperature
                ' minus the flux times RSI. With the 63.8 W/m² and RSI 0.13 example that is about
                ' 11.7 °C. Dampf(1) is the first point of the red curve inside the wall.
                Bauteilauswertung.Dampf(1) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * Bauteil.RSI)
                Tabelle_Berechnung_rechts.TextMatrix(3, 1) = FormatNumber(Bauteilauswertung.Dampf(1), 0)
                ' A value label is drawn 2 px right of its point and 10 px above it, and only when
                ' VB_Schrift_Temp is 0.
                If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(1), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(1) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(1) * Faktor_Y_Akse - 10)


                ' Each of the 15 layer blocks below handles layer k the same way. It stores the
                ' layer's thermal resistance, takes the saturation value at the face behind the
                ' layer at the inside air temperature minus flux × (RSI plus the resistances of
                ' layers 1 to k), draws the red segment from face k to face k + 1, fills table row
                ' k + 3 and sets Letzte_Schicht to k. An empty layer instead copies the previous
                ' face value forward and sets its resistance to 0.
                If Bauteil.Dicke(1) > 0 Then
                    If Bauteil.Lambda(1) > 0 Then
                        ' Bauteilauswertung.Lambda(k) holds a resistance, not a conductivity.
                        ' Example: Dicke 2400 and Lambda 0.8 give (2400 / 10000) / 0.8 = 0.3
                        ' m²K/W. A Lambda of 0 or less counts as zero resistance, so the layer
                        ' then causes no temperature drop.
                        Bauteilauswertung.Lambda(1) = (Bauteil.Dicke(1) / 10000) / Bauteil.Lambda(1)
                    Else
                        Bauteilauswertung.Lambda(1) = 0
                    End If

                    ' Continuing the U = 2.128 example: 20 − 63.8 × (0.13 + 0.3) ≈ −7.4 °C behind
                    ' layer 1. That equals the outside air temperature plus the flux times RSE
                    ' (−10 + 63.8 × 0.04), as it must when layer 1 is the only layer.
                    Bauteilauswertung.Dampf(2) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1)))
                    ' Only the two face values are computed. The segment joining them is a
                    ' straight line between those points on the sd axis, not a profile calculated
                    ' through the layer.
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(1), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(1) * Faktor_Y_Akse, Pos_Schicht_von(2), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(2) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(4, 1) = FormatNumber(Bauteilauswertung.Dampf(2), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(2), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(2) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(2) * Faktor_Y_Akse - 10)

                    ' Letzte_Schicht ends up as the number of the last non-empty layer, and it
                    ' chooses the table row that the closing lines write into.
                    Letzte_Schicht = 1
                    ' Pos_Grenzschicht_y holds the four y values of the stub for the inside
                    ' surface layer, which is drawn between the pressure axis and the wall. Index
                    ' 0 is unused.
                    Dim Pos_Grenzschicht_y(4) As Single

                    ' The stub runs from the inside-air saturation value at the axis to the
                    ' inner-surface value at the wall. Its x steps are all 6 px, but its y steps
                    ' are 1/2, 1/3 and 1/6 of the total drop, so it falls steeply first and
                    ' flattens toward the wall. Example: a 60 px drop gives points 30, 50 and 60
                    ' px below the start. The stub is drawn only when layer 1 has a thickness.
                    Pos_Grenzschicht_y(1) = Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(0) * Faktor_Y_Akse
                    Pos_Grenzschicht_y(4) = Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(1) * Faktor_Y_Akse
                    Pos_Grenzschicht_y(2) = Pos_Grenzschicht_y(1) + (Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6 * 3
                    Pos_Grenzschicht_y(3) = Pos_Grenzschicht_y(1) + (Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6 * 5

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(1) - 20, Pos_Grenzschicht_y(1), Pos_Schicht_von(1) - 14, Pos_Grenzschicht_y(2))
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(1) - 14, Pos_Grenzschicht_y(2), Pos_Schicht_von(1) - 8, Pos_Grenzschicht_y(3))
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(1) - 8, Pos_Grenzschicht_y(3), Pos_Schicht_von(1), Pos_Grenzschicht_y(4))

                Else
                    ' With layer 1 empty, face 2 takes the inner surface value, so the next
                    ' non-empty layer starts from there. The resistance of 0 keeps every later sum
                    ' correct. Letzte_Schicht stays 0 unless a later layer raises it.
                    Bauteilauswertung.Dampf(2) = Bauteilauswertung.Dampf(1)
                    Bauteilauswertung.Lambda(1) = 0
                End If


                If Bauteil.Dicke(2) > 0 Then
                    If Bauteil.Lambda(2) > 0 Then
                        Bauteilauswertung.Lambda(2) = (Bauteil.Dicke(2) / 10000) / Bauteil.Lambda(2)
                    Else
                        Bauteilauswertung.Lambda(2) = 0
                    End If

                    ' Each block rebuilds the resistance sum from the stored values. Every block
                    ' writes its own Lambda(k) in both branches, so no value left from an earlier
                    ' call can get into these sums.
                    Bauteilauswertung.Dampf(3) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(2), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(2) * Faktor_Y_Akse, Pos_Schicht_von(3), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(3) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(5, 1) = FormatNumber(Bauteilauswertung.Dampf(3), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(3), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(3) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(3) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 2

                Else
                    Bauteilauswertung.Dampf(3) = Bauteilauswertung.Dampf(2)
                    Bauteilauswertung.Lambda(2) = 0
                End If

                ' Layer 3 writes face 4 into table row 6. Its red segment starts at Dampf(3),
                ' which layer 2 either computed or carried forward, so the curve stays continuous
                ' across empty layers.
                If Bauteil.Dicke(3) > 0 Then
                    If Bauteil.Lambda(3) > 0 Then
                        Bauteilauswertung.Lambda(3) = (Bauteil.Dicke(3) / 10000) / Bauteil.Lambda(3)
                    Else
                        Bauteilauswertung.Lambda(3) = 0
                    End If

                    Bauteilauswertung.Dampf(4) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(3), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(3) * Faktor_Y_Akse, Pos_Schicht_von(4), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(4) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(6, 1) = FormatNumber(Bauteilauswertung.Dampf(4), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(4), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(4) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(4) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 3

                Else
                    Bauteilauswertung.Dampf(4) = Bauteilauswertung.Dampf(3)
                    Bauteilauswertung.Lambda(3) = 0
                End If

                ' A layer whose Mue_Min is 0 has zero width on the sd axis but still has a thermal
                ' resistance. Its red segment is therefore drawn vertically at a single x, showing
                ' the temperature drop across it as a jump.
                If Bauteil.Dicke(4) > 0 Then
                    If Bauteil.Lambda(4) > 0 Then
                        Bauteilauswertung.Lambda(4) = (Bauteil.Dicke(4) / 10000) / Bauteil.Lambda(4)
                    Else
                        Bauteilauswertung.Lambda(4) = 0
                    End If

                    Bauteilauswertung.Dampf(5) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(4), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(4) * Faktor_Y_Akse, Pos_Schicht_von(5), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(5) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(7, 1) = FormatNumber(Bauteilauswertung.Dampf(5), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(5), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(5) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(5) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 4

                Else
                    Bauteilauswertung.Dampf(5) = Bauteilauswertung.Dampf(4)
                    Bauteilauswertung.Lambda(4) = 0

                End If

                ' A layer whose Lambda is 0 or less gets resistance 0 here, so Dampf(6) equals
                ' Dampf(5) and its red segment is horizontal, though the layer can still be wide
                ' on the sd axis.
                If Bauteil.Dicke(5) > 0 Then
                    If Bauteil.Lambda(5) > 0 Then
                        Bauteilauswertung.Lambda(5) = (Bauteil.Dicke(5) / 10000) / Bauteil.Lambda(5)
                    Else
                        Bauteilauswertung.Lambda(5) = 0
                    End If

                    Bauteilauswertung.Dampf(6) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(5), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(5) * Faktor_Y_Akse, Pos_Schicht_von(6), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(6) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(8, 1) = FormatNumber(Bauteilauswertung.Dampf(6), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(6), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(6) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(6) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 5

                Else
                    Bauteilauswertung.Dampf(6) = Bauteilauswertung.Dampf(5)
                    Bauteilauswertung.Lambda(5) = 0
                End If

                ' Example of a longer sum: RSI 0.13 and layer resistances 0.3, 0.05, 1.2, 0.02,
                ' 0.4 and 0.1 put face 7 at the inside air temperature minus the flux × 2.2.
                If Bauteil.Dicke(6) > 0 Then
                    If Bauteil.Lambda(6) > 0 Then
                        Bauteilauswertung.Lambda(6) = (Bauteil.Dicke(6) / 10000) / Bauteil.Lambda(6)
                    Else
                        Bauteilauswertung.Lambda(6) = 0
                    End If

                    Bauteilauswertung.Dampf(7) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(6), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(6) * Faktor_Y_Akse, Pos_Schicht_von(7), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(7) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(9, 1) = FormatNumber(Bauteilauswertung.Dampf(7), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(7), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(7) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(7) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 6

                Else
                    Bauteilauswertung.Dampf(7) = Bauteilauswertung.Dampf(6)
                    Bauteilauswertung.Lambda(6) = 0
                End If

                ' A face temperature depends only on the resistances up to its own layer. Adding
                ' or removing a later layer changes it only through the U-value and therefore the
                ' flux.
                If Bauteil.Dicke(7) > 0 Then
                    If Bauteil.Lambda(7) > 0 Then
                        Bauteilauswertung.Lambda(7) = (Bauteil.Dicke(7) / 10000) / Bauteil.Lambda(7)
                    Else
                        Bauteilauswertung.Lambda(7) = 0
                    End If

                    Bauteilauswertung.Dampf(8) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(7), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(7) * Faktor_Y_Akse, Pos_Schicht_von(8), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(8) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(10, 1) = FormatNumber(Bauteilauswertung.Dampf(8), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(8), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(8) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(8) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 7

                Else
                    Bauteilauswertung.Dampf(8) = Bauteilauswertung.Dampf(7)
                    Bauteilauswertung.Lambda(7) = 0
                End If

                ' If layer 8 is empty, Dampf(9) equals Dampf(8), no segment or label is drawn, and
                ' table row 11 is not written in this pass.
                If Bauteil.Dicke(8) > 0 Then
                    If Bauteil.Lambda(8) > 0 Then
                        Bauteilauswertung.Lambda(8) = (Bauteil.Dicke(8) / 10000) / Bauteil.Lambda(8)
                    Else
                        Bauteilauswertung.Lambda(8) = 0
                    End If

                    Bauteilauswertung.Dampf(9) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8)))


                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(8), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(8) * Faktor_Y_Akse, Pos_Schicht_von(9), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(9) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(11, 1) = FormatNumber(Bauteilauswertung.Dampf(9), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(9), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(9) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(9) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 8

                Else
                    Bauteilauswertung.Dampf(9) = Bauteilauswertung.Dampf(8)
                    Bauteilauswertung.Lambda(8) = 0
                End If

                If Bauteil.Dicke(9) > 0 Then
                    If Bauteil.Lambda(9) > 0 Then
                        Bauteilauswertung.Lambda(9) = (Bauteil.Dicke(9) / 10000) / Bauteil.Lambda(9)
                    Else
                        Bauteilauswertung.Lambda(9) = 0
                    End If

                    Bauteilauswertung.Dampf(10) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(9), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(9) * Faktor_Y_Akse, Pos_Schicht_von(10), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(10) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(12, 1) = FormatNumber(Bauteilauswertung.Dampf(10), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(10), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(10) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(10) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 9

                Else
                    Bauteilauswertung.Dampf(10) = Bauteilauswertung.Dampf(9)
                    Bauteilauswertung.Lambda(9) = 0
                End If

                ' For layer 10 the indices are resistance Lambda(10), face value Dampf(11),
                ' segment from Pos_Schicht_von(10) to Pos_Schicht_von(11), table row 13 and
                ' Letzte_Schicht 10. Every other block shifts all of these by the same amount.
                If Bauteil.Dicke(10) > 0 Then
                    If Bauteil.Lambda(10) > 0 Then
                        Bauteilauswertung.Lambda(10) = (Bauteil.Dicke(10) / 10000) / Bauteil.Lambda(10)
                    Else
                        Bauteilauswertung.Lambda(10) = 0
                    End If

                    Bauteilauswertung.Dampf(11) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(10), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(10) * Faktor_Y_Akse, Pos_Schicht_von(11), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(11) * Faktor_Y_Akse)

                    Tabelle_Berechnung_rechts.TextMatrix(13, 1) = FormatNumber(Bauteilauswertung.Dampf(11), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(11), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(11) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(11) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 10

                Else
                    Bauteilauswertung.Dampf(11) = Bauteilauswertung.Dampf(10)
                    Bauteilauswertung.Lambda(10) = 0
                End If

                If Bauteil.Dicke(11) > 0 Then
                    If Bauteil.Lambda(11) > 0 Then
                        Bauteilauswertung.Lambda(11) = (Bauteil.Dicke(11) / 10000) / Bauteil.Lambda(11)
                    Else
                        Bauteilauswertung.Lambda(11) = 0
                    End If

                    Bauteilauswertung.Dampf(12) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11)))
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(11), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(11) * Faktor_Y_Akse, Pos_Schicht_von(12), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(12) * Faktor_Y_Akse)

                    Tabelle_Berechnung_rechts.TextMatrix(14, 1) = FormatNumber(Bauteilauswertung.Dampf(12), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(12), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(12) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(12) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 11

                Else
                    Bauteilauswertung.Dampf(12) = Bauteilauswertung.Dampf(11)
                    Bauteilauswertung.Lambda(11) = 0
                End If

                If Bauteil.Dicke(12) > 0 Then
                    If Bauteil.Lambda(12) > 0 Then
                        Bauteilauswertung.Lambda(12) = (Bauteil.Dicke(12) / 10000) / Bauteil.Lambda(12)
                    Else
                        Bauteilauswertung.Lambda(12) = 0
                    End If
                    Bauteilauswertung.Dampf(13) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12)))
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(12), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(12) * Faktor_Y_Akse, Pos_Schicht_von(13), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(13) * Faktor_Y_Akse)

                    Tabelle_Berechnung_rechts.TextMatrix(15, 1) = FormatNumber(Bauteilauswertung.Dampf(13), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(13), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(13) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(13) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 12

                Else
                    Bauteilauswertung.Dampf(13) = Bauteilauswertung.Dampf(12)
                    Bauteilauswertung.Lambda(12) = 0
                End If

                If Bauteil.Dicke(13) > 0 Then
                    If Bauteil.Lambda(13) > 0 Then
                        Bauteilauswertung.Lambda(13) = (Bauteil.Dicke(13) / 10000) / Bauteil.Lambda(13)
                    Else
                        Bauteilauswertung.Lambda(13) = 0
                    End If
                    Bauteilauswertung.Dampf(14) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13)))
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(13), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(13) * Faktor_Y_Akse, Pos_Schicht_von(14), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(14) * Faktor_Y_Akse)

                    Tabelle_Berechnung_rechts.TextMatrix(16, 1) = FormatNumber(Bauteilauswertung.Dampf(14), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(14), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(14) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(14) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 13

                Else
                    Bauteilauswertung.Dampf(14) = Bauteilauswertung.Dampf(13)
                    Bauteilauswertung.Lambda(13) = 0
                End If

                If Bauteil.Dicke(14) > 0 Then
                    If Bauteil.Lambda(14) > 0 Then
                        Bauteilauswertung.Lambda(14) = (Bauteil.Dicke(14) / 10000) / Bauteil.Lambda(14)
                    Else
                        Bauteilauswertung.Lambda(14) = 0
                    End If
                    Bauteilauswertung.Dampf(15) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14)))
                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(14), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(14) * Faktor_Y_Akse, Pos_Schicht_von(15), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(15) * Faktor_Y_Akse)

                    Tabelle_Berechnung_rechts.TextMatrix(17, 1) = FormatNumber(Bauteilauswertung.Dampf(15), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(15), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(15) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(15) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 14

                Else
                    Bauteilauswertung.Dampf(15) = Bauteilauswertung.Dampf(14)
                    Bauteilauswertung.Lambda(14) = 0
                End If

                ' Face 16 is the outer surface of the wall. Its value goes to row 18 here, and
                ' below it is written again to row Letzte_Schicht + 3, so when layer 15 is the
                ' last non-empty layer both writes go to row 18.
                If Bauteil.Dicke(15) > 0 Then
                    If Bauteil.Lambda(15) > 0 Then
                        Bauteilauswertung.Lambda(15) = (Bauteil.Dicke(15) / 10000) / Bauteil.Lambda(15)
                    Else
                        Bauteilauswertung.Lambda(15) = 0
                    End If
                    Bauteilauswertung.Dampf(16) = Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen - Waermestromdichte * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14) + Bauteilauswertung.Lambda(15)))

                    myGraphics.DrawLine(Stift_Rot_Dick, Pos_Schicht_von(15), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(15) * Faktor_Y_Akse, Pos_Schicht_von(16), Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(16) * Faktor_Y_Akse)
                    Tabelle_Berechnung_rechts.TextMatrix(18, 1) = FormatNumber(Bauteilauswertung.Dampf(16), 0)
                    If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(Bauteilauswertung.Dampf(16), 0), Schrift_Temp, Brushes.Red, Pos_Schicht_von(16) + 2, Pos_Diagramm_y(2) - Bauteilauswertung.Dampf(16) * Faktor_Y_Akse - 10)
                    Letzte_Schicht = 15

                Else
                    Bauteilauswertung.Dampf(16) = Bauteilauswertung.Dampf(15)
                    Bauteilauswertung.Lambda(15) = 0
                End If


                ' Row Letzte_Schicht + 3 is the face after the last non-empty layer. Because empty
                ' layers carry the value forward, Dampf(16) equals that face's value.
                Tabelle_Berechnung_rechts.TextMatrix(Letzte_Schicht + 3, 1) = FormatNumber(Bauteilauswertung.Dampf(16), 0)

                ' Sd_Schicht(k) is the sd of layer k in metres, and index 0 receives the total.
                ' Sd_bis_aussen uses indices 1 to 15.
                Dim Sd_Schicht(15), Sd_bis_aussen(15) As Single

                Laufer = 0
                ' Laufer is reused here as an index. It clears the condensation flags 0 to
                ' Schichten_max so that marks from the previous call do not remain. Flag 0 stands
                ' for the inner surface and flag k for the face behind layer k.
                Do
                    Dampf_Fehler(Laufer) = 0
                    Laufer = Laufer + 1
                Loop Until Laufer > Schichten_max

                Dim DampfSAussen, DampfSInnen As Single

                ' Each air side's partial pressure is its relative humidity in percent, divided by
                ' 100, times the saturation value at that air temperature. Example: 80 % and a
                ' saturation value of 260 Pa give 208 Pa.
                DampfSAussen = Bauteil.Tau_Feucht_Aussen / 100 * Wert_DampfDruck_2010(Bauteil.Tau_Temp_Aussen)
                DampfSInnen = Bauteil.Tau_Feucht_Innen / 100 * Wert_DampfDruck_2010(Bauteil.Tau_Temp_Innen)

                Text_Tau_Wasserdampfteildruck_Aussen.Text = FormatNumber(DampfSAussen, 0)
                Text_Tau_Wasserdampfteildruck_Innen.Text = FormatNumber(DampfSInnen, 0)


                ' Dicke × Mue_Min / 10000 is the layer's sd in metres. Example: Dicke 2400 and
                ' Mue_Min 10 give 2.4 m. Unlike the loops at the top, this uses all 15 layers
                ' regardless of Schichten_max.
                Sd_Schicht(1) = Bauteil.Dicke(1) * Bauteil.Mue_Min(1) / 10000
                Sd_Schicht(2) = Bauteil.Dicke(2) * Bauteil.Mue_Min(2) / 10000
                Sd_Schicht(3) = Bauteil.Dicke(3) * Bauteil.Mue_Min(3) / 10000
                Sd_Schicht(4) = Bauteil.Dicke(4) * Bauteil.Mue_Min(4) / 10000
                Sd_Schicht(5) = Bauteil.Dicke(5) * Bauteil.Mue_Min(5) / 10000
                Sd_Schicht(6) = Bauteil.Dicke(6) * Bauteil.Mue_Min(6) / 10000
                Sd_Schicht(7) = Bauteil.Dicke(7) * Bauteil.Mue_Min(7) / 10000
                Sd_Schicht(8) = Bauteil.Dicke(8) * Bauteil.Mue_Min(8) / 10000
                Sd_Schicht(9) = Bauteil.Dicke(9) * Bauteil.Mue_Min(9) / 10000
                Sd_Schicht(10) = Bauteil.Dicke(10) * Bauteil.Mue_Min(10) / 10000
                Sd_Schicht(11) = Bauteil.Dicke(11) * Bauteil.Mue_Min(11) / 10000
                Sd_Schicht(12) = Bauteil.Dicke(12) * Bauteil.Mue_Min(12) / 10000
                Sd_Schicht(13) = Bauteil.Dicke(13) * Bauteil.Mue_Min(13) / 10000
                Sd_Schicht(14) = Bauteil.Dicke(14) * Bauteil.Mue_Min(14) / 10000
                Sd_Schicht(15) = Bauteil.Dicke(15) * Bauteil.Mue_Min(15) / 10000

                Sd_Schicht(0) = Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10) + Sd_Schicht(11) + Sd_Schicht(12) + Sd_Schicht(13) + Sd_Schicht(14) + Sd_Schicht(15)


                ' Sd_bis_aussen(k) is the sd still lying between the outer face of layer k and the
                ' outside. It is passed to Druck_Korr for layer k + 1.
                Sd_bis_aussen(1) = Sd_Schicht(0) - Sd_Schicht(1)
                ' Example: layer sd values of 0.4, 2.0 and 0.6 m give a total of 3.0 m and
                ' Sd_bis_aussen values of 2.6, 0.6 and 0. An empty layer leaves the value of the
                ' previous index unchanged.
                Sd_bis_aussen(2) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2))
                Sd_bis_aussen(3) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3))
                Sd_bis_aussen(4) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4))
                Sd_bis_aussen(5) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5))
                Sd_bis_aussen(6) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6))
                Sd_bis_aussen(7) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7))
                Sd_bis_aussen(8) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8))
                Sd_bis_aussen(9) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9))
                Sd_bis_aussen(10) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10))
                Sd_bis_aussen(11) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10) + Sd_Schicht(11))
                Sd_bis_aussen(12) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10) + Sd_Schicht(11) + Sd_Schicht(12))
                Sd_bis_aussen(13) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10) + Sd_Schicht(11) + Sd_Schicht(12) + Sd_Schicht(13))
                Sd_bis_aussen(14) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10) + Sd_Schicht(11) + Sd_Schicht(12) + Sd_Schicht(13) + Sd_Schicht(14))
                Sd_bis_aussen(15) = Sd_Schicht(0) - (Sd_Schicht(1) + Sd_Schicht(2) + Sd_Schicht(3) + Sd_Schicht(4) + Sd_Schicht(5) + Sd_Schicht(6) + Sd_Schicht(7) + Sd_Schicht(8) + Sd_Schicht(9) + Sd_Schicht(10) + Sd_Schicht(11) + Sd_Schicht(12) + Sd_Schicht(13) + Sd_Schicht(14) + Sd_Schicht(15))

                ' The dotted reference line runs straight from the indoor partial pressure at the
                ' inner face to the outdoor partial pressure at the outer face, across the whole
                ' sd width, with no capping applied.
                myGraphics.DrawLine(Stift_rot_gerissen, Pos_Schicht_von(1), Pos_Diagramm_y(2) - DampfSInnen * Faktor_Y_Akse, Pos_Schicht_von(16), Pos_Diagramm_y(2) - DampfSAussen * Faktor_Y_Akse)


                ' Punkt_x and Punkt_Druck hold the vertices of the green curve, and Punkt_Nr is
                ' the index of the next free vertex. Teildruck(k) is the partial pressure at the
                ' face behind layer k, and Teildruck(0) the value at the inner surface.
                Dim Teildruck(15), Punkt_x(15), Punkt_Druck(15) As Single
                Dim Punkt_Nr As Single

                Punkt_Nr = 0

                ' DampfDrucklinie is the legend row number: row r is drawn (r − 1) × 12 px below
                ' the top. Row 23 therefore lands at offset 264, below the swatches at 228 and
                ' 240, and the row number grows by one for each condensation entry.
                Dim DampfDrucklinie As Single = 23

                If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Feuchtigkeit_am, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)

                DampfDrucklinie = DampfDrucklinie + 1

                ' The green stub from the pressure axis to the wall is horizontal at the indoor
                ' partial pressure, because the code puts no partial-pressure drop across the
                ' inside surface layer.
                myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(1) - 20, Pos_Diagramm_y(2) - DampfSInnen * Faktor_Y_Akse, Pos_Schicht_von(1), Pos_Diagramm_y(2) - DampfSInnen * Faktor_Y_Akse)
                Tabelle_Berechnung_rechts.TextMatrix(2, 2) = FormatNumber(DampfSInnen, 0)
                If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(DampfSInnen, 0), Schrift_Temp, Brushes.Green, Pos_Schicht_von(1) + 2, Pos_Diagramm_y(2) - DampfSInnen * Faktor_Y_Akse - 10)

                ' Berechnung_Druck_Pi, the face values in Berechnung_Druck_Psw(0) to (15) and
                ' Berechnung_Druck_Pe are stored in members, so they outlive this call.
                Berechnung_Druck_Pi = DampfSInnen

                Punkt_Druck(Punkt_Nr) = DampfSInnen
                Punkt_x(Punkt_Nr) = Pos_Schicht_von(1)
                Punkt_Nr = Punkt_Nr + 1

                ' If the indoor partial pressure is higher than the saturation value at the inner
                ' surface, condensation is reported there. The value is capped, a second vertex at
                ' the same x makes the green curve drop vertically to saturation, flag 0 is set,
                ' and a legend line and a marker are drawn. Example: 1400 Pa indoors against 1370
                ' Pa saturation gives a 30 Pa vertical step.
                If DampfSInnen > Bauteilauswertung.Dampf(1) Then
                    Teildruck(0) = Bauteilauswertung.Dampf(1)
                    Punkt_Druck(Punkt_Nr) = Teildruck(0)
                    Punkt_x(Punkt_Nr) = Pos_Schicht_von(1)
                    Punkt_Nr = Punkt_Nr + 1

                    If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_An_der_Wandinnenseite, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                    Dampf_Fehler(0) = 1
                    ' The marker is a green triangle 20 px wide and 6 px high, with its tip on the
                    ' top edge of the bars above the affected face. Every capped face gets the
                    ' same marker.
                    myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(1), Pos_Diagramm_y(1), Pos_Schicht_von(1) - 10, Pos_Diagramm_y(1) - 6)
                    myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(1), Pos_Diagramm_y(1), Pos_Schicht_von(1) + 10, Pos_Diagramm_y(1) - 6)
                    myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(1) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(1) + 10, Pos_Diagramm_y(1) - 6)
                    DampfDrucklinie = DampfDrucklinie + 1
                    Berechnung_Druck_Psw(0) = Teildruck(0)
                Else
                    ' Without condensation, Teildruck(0) is simply the indoor value and no extra
                    ' vertex is added.
                    Teildruck(0) = DampfSInnen
                    Berechnung_Druck_Psw(0) = DampfSInnen
                End If

                Tabelle_Berechnung_rechts.TextMatrix(3, 2) = FormatNumber(Teildruck(0), 0)

                If Bauteil.Dicke(1) > 0 Then
                    ' Layer 1 starts from the indoor partial pressure DampfSInnen and the full sd
                    ' of the wall, Sd_Schicht(0). It does not start from Teildruck(0), even when
                    ' Teildruck(0) was capped at the inner surface.
                    Teildruck(1) = Druck_Korr(DampfSInnen, DampfSAussen, Sd_Schicht(0), Sd_Schicht(1))

                    ' The result is compared with the saturation value at the face behind layer 1,
                    ' Dampf(2). If it is higher, it is capped, a vertex is added at that face and
                    ' the step is reported as the transition from layer 1 to layer 2. Layer 2
                    ' starts from the capped value, not from the result of Druck_Korr.
                    If Teildruck(1) > Bauteilauswertung.Dampf(2) Then
                        Teildruck(1) = Bauteilauswertung.Dampf(2)
                        Punkt_Druck(Punkt_Nr) = Teildruck(1)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(2)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 1 " & My.Settings.Beschriftung_zu_Schicht & " 2", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(1) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(2), Pos_Diagramm_y(1), Pos_Schicht_von(2) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(2), Pos_Diagramm_y(1), Pos_Schicht_von(2) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(2) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(2) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(4, 2) = FormatNumber(Teildruck(1), 0)
                    Berechnung_Druck_Psw(1) = Teildruck(1)
                    ' Letzte_Schicht is raised again as the layers are walked. Both passes test
                    ' the same Dicke values, so it ends at the same number as in the saturation
                    ' pass.
                    Letzte_Schicht = 1
                Else
                    Teildruck(1) = DampfSInnen
                    Berechnung_Druck_Psw(1) = DampfSInnen
                End If

                If Bauteil.Dicke(2) > 0 Then
                    ' Each later layer starts from the pressure reached at its inner face, which
                    ' may have been capped, and receives the sd still lying between that face and
                    ' the outside. For example, with a total sd of 3.0 m and 0.4 m in layer 1,
                    ' Sd_bis_aussen(1) is 2.6 m, so layer 2 only sees the remaining 2.6 m.
                    Teildruck(2) = Druck_Korr(Teildruck(1), DampfSAussen, Sd_bis_aussen(1), Sd_Schicht(2))

                    ' Layer 2 is compared with Dampf(3), the saturation value behind it, and its
                    ' legend entry names the transition from layer 2 to layer 3.
                    If Teildruck(2) > Bauteilauswertung.Dampf(3) Then
                        Teildruck(2) = Bauteilauswertung.Dampf(3)
                        Punkt_Druck(Punkt_Nr) = Teildruck(2)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(3)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 2 " & My.Settings.Beschriftung_zu_Schicht & " 3", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(2) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(3), Pos_Diagramm_y(1), Pos_Schicht_von(3) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(3), Pos_Diagramm_y(1), Pos_Schicht_von(3) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(3) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(3) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(5, 2) = FormatNumber(Teildruck(2), 0)
                    Berechnung_Druck_Psw(2) = Teildruck(2)
                    Letzte_Schicht = 2
                Else
                    Teildruck(2) = Teildruck(1)
                    Berechnung_Druck_Psw(2) = Teildruck(1)
                End If

                ' Layers 3 to 15 follow one pattern. Druck_Korr receives the previous face value,
                ' the outdoor value, Sd_bis_aussen(k − 1) and the layer's own sd. The result is
                ' compared with Dampf(k + 1), and the final value goes to table row k + 3 in
                ' column 2 and to Berechnung_Druck_Psw(k).
                If Bauteil.Dicke(3) > 0 Then
                    Teildruck(3) = Druck_Korr(Teildruck(2), DampfSAussen, Sd_bis_aussen(2), Sd_Schicht(3))
                    If Teildruck(3) > Bauteilauswertung.Dampf(4) Then
                        Teildruck(3) = Bauteilauswertung.Dampf(4)
                        Punkt_Druck(Punkt_Nr) = Teildruck(3)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(4)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 3 " & My.Settings.Beschriftung_zu_Schicht & " 4", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(3) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(4), Pos_Diagramm_y(1), Pos_Schicht_von(4) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(4), Pos_Diagramm_y(1), Pos_Schicht_von(4) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(4) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(4) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(6, 2) = FormatNumber(Teildruck(3), 0)
                    Berechnung_Druck_Psw(3) = Teildruck(3)
                    Letzte_Schicht = 3
                Else
                    ' An empty layer passes the previous face value on unchanged. It adds no
                    ' vertex and writes no table row.
                    Teildruck(3) = Teildruck(2)
                    Berechnung_Druck_Psw(3) = Teildruck(2)
                End If

                ' Example: if Druck_Korr returns 700 Pa for layer 4 and Dampf(5) is 650 Pa,
                ' Teildruck(4) becomes 650. A vertex is added at Pos_Schicht_von(5), flag 4 is
                ' set, and layer 5 then starts from 650 Pa.
                If Bauteil.Dicke(4) > 0 Then
                    Teildruck(4) = Druck_Korr(Teildruck(3), DampfSAussen, Sd_bis_aussen(3), Sd_Schicht(4))
                    If Teildruck(4) > Bauteilauswertung.Dampf(5) Then
                        Teildruck(4) = Bauteilauswertung.Dampf(5)
                        Punkt_Druck(Punkt_Nr) = Teildruck(4)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(5)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 4 " & My.Settings.Beschriftung_zu_Schicht & " 5", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(4) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(5), Pos_Diagramm_y(1), Pos_Schicht_von(5) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(5), Pos_Diagramm_y(1), Pos_Schicht_von(5) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(5) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(5) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(7, 2) = FormatNumber(Teildruck(4), 0)
                    Berechnung_Druck_Psw(4) = Teildruck(4)
                    Letzte_Schicht = 4
                Else
                    Teildruck(4) = Teildruck(3)
                    Berechnung_Druck_Psw(4) = Teildruck(3)
                End If

                If Bauteil.Dicke(5) > 0 Then
                    Teildruck(5) = Druck_Korr(Teildruck(4), DampfSAussen, Sd_bis_aussen(4), Sd_Schicht(5))
                    If Teildruck(5) > Bauteilauswertung.Dampf(6) Then
                        Teildruck(5) = Bauteilauswertung.Dampf(6)
                        Punkt_Druck(Punkt_Nr) = Teildruck(5)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(6)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 5 " & My.Settings.Beschriftung_zu_Schicht & " 6", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(5) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(6), Pos_Diagramm_y(1), Pos_Schicht_von(6) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(6), Pos_Diagramm_y(1), Pos_Schicht_von(6) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(6) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(6) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(8, 2) = FormatNumber(Teildruck(5), 0)
                    Berechnung_Druck_Psw(5) = Teildruck(5)
                    Letzte_Schicht = 5

                Else
                    Teildruck(5) = Teildruck(4)
                    Berechnung_Druck_Psw(5) = Teildruck(4)
                End If

                ' Legend entries appear in wall order, one row for each capped face, below the
                ' header line. Their text is built from two settings placed around the two layer
                ' numbers.
                If Bauteil.Dicke(6) > 0 Then
                    Teildruck(6) = Druck_Korr(Teildruck(5), DampfSAussen, Sd_bis_aussen(5), Sd_Schicht(6))
                    If Teildruck(6) > Bauteilauswertung.Dampf(7) Then
                        Teildruck(6) = Bauteilauswertung.Dampf(7)
                        Punkt_Druck(Punkt_Nr) = Teildruck(6)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(7)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 6 " & My.Settings.Beschriftung_zu_Schicht & " 7", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(6) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(7), Pos_Diagramm_y(1), Pos_Schicht_von(7) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(7), Pos_Diagramm_y(1), Pos_Schicht_von(7) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(7) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(7) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(9, 2) = FormatNumber(Teildruck(6), 0)
                    Berechnung_Druck_Psw(6) = Teildruck(6)
                    Letzte_Schicht = 6
                Else
                    Teildruck(6) = Teildruck(5)
                    Berechnung_Druck_Psw(6) = Teildruck(5)
                End If

                ' A capped face both lowers the starting value for the next layer and adds a
                ' vertex. Each condensation therefore shows as a corner in the green curve,
                ' resting on the red saturation curve.
                If Bauteil.Dicke(7) > 0 Then
                    Teildruck(7) = Druck_Korr(Teildruck(6), DampfSAussen, Sd_bis_aussen(6), Sd_Schicht(7))
                    If Teildruck(7) > Bauteilauswertung.Dampf(8) Then
                        Teildruck(7) = Bauteilauswertung.Dampf(8)
                        Punkt_Druck(Punkt_Nr) = Teildruck(7)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(8)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 7 " & My.Settings.Beschriftung_zu_Schicht & " 8", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(7) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(8), Pos_Diagramm_y(1), Pos_Schicht_von(8) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(8), Pos_Diagramm_y(1), Pos_Schicht_von(8) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(8) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(8) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(10, 2) = FormatNumber(Teildruck(7), 0)
                    Berechnung_Druck_Psw(7) = Teildruck(7)
                    Letzte_Schicht = 7
                Else
                    Teildruck(7) = Teildruck(6)
                    Berechnung_Druck_Psw(7) = Teildruck(6)
                End If

                If Bauteil.Dicke(8) > 0 Then
                    Teildruck(8) = Druck_Korr(Teildruck(7), DampfSAussen, Sd_bis_aussen(7), Sd_Schicht(8))
                    If Teildruck(8) > Bauteilauswertung.Dampf(9) Then
                        Teildruck(8) = Bauteilauswertung.Dampf(9)
                        Punkt_Druck(Punkt_Nr) = Teildruck(8)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(9)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 8 " & My.Settings.Beschriftung_zu_Schicht & " 9", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(8) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(9), Pos_Diagramm_y(1), Pos_Schicht_von(9) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(9), Pos_Diagramm_y(1), Pos_Schicht_von(9) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(9) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(9) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(11, 2) = FormatNumber(Teildruck(8), 0)
                    Berechnung_Druck_Psw(8) = Teildruck(8)
                    Letzte_Schicht = 8
                Else
                    Teildruck(8) = Teildruck(7)
                    Berechnung_Druck_Psw(8) = Teildruck(7)
                End If

                If Bauteil.Dicke(9) > 0 Then
                    Teildruck(9) = Druck_Korr(Teildruck(8), DampfSAussen, Sd_bis_aussen(8), Sd_Schicht(9))
                    If Teildruck(9) > Bauteilauswertung.Dampf(10) Then
                        Teildruck(9) = Bauteilauswertung.Dampf(10)
                        Punkt_Druck(Punkt_Nr) = Teildruck(9)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(10)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 9 " & My.Settings.Beschriftung_zu_Schicht & " 10", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(9) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(10), Pos_Diagramm_y(1), Pos_Schicht_von(10) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(10), Pos_Diagramm_y(1), Pos_Schicht_von(10) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(10) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(10) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(12, 2) = FormatNumber(Teildruck(9), 0)
                    Berechnung_Druck_Psw(9) = Teildruck(9)
                    Letzte_Schicht = 9
                Else
                    Teildruck(9) = Teildruck(8)
                    Berechnung_Druck_Psw(9) = Teildruck(8)
                End If

                ' For layer 10 the indices are Teildruck(10), Sd_bis_aussen(9), comparison with
                ' Dampf(11), vertex at Pos_Schicht_von(11), flag 10, table row 13 in column 2 and
                ' Berechnung_Druck_Psw(10).
                If Bauteil.Dicke(10) > 0 Then
                    Teildruck(10) = Druck_Korr(Teildruck(9), DampfSAussen, Sd_bis_aussen(9), Sd_Schicht(10))
                    If Teildruck(10) > Bauteilauswertung.Dampf(11) Then
                        Teildruck(10) = Bauteilauswertung.Dampf(11)
                        Punkt_Druck(Punkt_Nr) = Teildruck(10)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(11)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 10 " & My.Settings.Beschriftung_zu_Schicht & " 11", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(10) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(11), Pos_Diagramm_y(1), Pos_Schicht_von(11) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(11), Pos_Diagramm_y(1), Pos_Schicht_von(11) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(11) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(11) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(13, 2) = FormatNumber(Teildruck(10), 0)
                    Berechnung_Druck_Psw(10) = Teildruck(10)
                    Letzte_Schicht = 10
                Else
                    Teildruck(10) = Teildruck(9)
                    Berechnung_Druck_Psw(10) = Teildruck(9)
                End If

                If Bauteil.Dicke(11) > 0 Then
                    Teildruck(11) = Druck_Korr(Teildruck(10), DampfSAussen, Sd_bis_aussen(10), Sd_Schicht(11))
                    If Teildruck(11) > Bauteilauswertung.Dampf(12) Then
                        Teildruck(11) = Bauteilauswertung.Dampf(12)
                        Punkt_Druck(Punkt_Nr) = Teildruck(11)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(12)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 11 " & My.Settings.Beschriftung_zu_Schicht & " 12", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(11) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(12), Pos_Diagramm_y(1), Pos_Schicht_von(12) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(12), Pos_Diagramm_y(1), Pos_Schicht_von(12) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(12) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(12) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(14, 2) = FormatNumber(Teildruck(11), 0)
                    Berechnung_Druck_Psw(11) = Teildruck(11)
                    Letzte_Schicht = 11
                Else
                    Teildruck(11) = Teildruck(10)
                    Berechnung_Druck_Psw(11) = Teildruck(10)
                End If

                If Bauteil.Dicke(12) > 0 Then
                    Teildruck(12) = Druck_Korr(Teildruck(11), DampfSAussen, Sd_bis_aussen(11), Sd_Schicht(12))
                    If Teildruck(12) > Bauteilauswertung.Dampf(13) Then
                        Teildruck(12) = Bauteilauswertung.Dampf(13)
                        Punkt_Druck(Punkt_Nr) = Teildruck(12)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(13)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 12 " & My.Settings.Beschriftung_zu_Schicht & " 13", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(12) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(13), Pos_Diagramm_y(1), Pos_Schicht_von(13) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(13), Pos_Diagramm_y(1), Pos_Schicht_von(13) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(13) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(13) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(15, 2) = FormatNumber(Teildruck(12), 0)
                    Berechnung_Druck_Psw(12) = Teildruck(12)
                    Letzte_Schicht = 12
                Else
                    Teildruck(12) = Teildruck(11)
                    Berechnung_Druck_Psw(12) = Teildruck(11)
                End If

                If Bauteil.Dicke(13) > 0 Then
                    Teildruck(13) = Druck_Korr(Teildruck(12), DampfSAussen, Sd_bis_aussen(12), Sd_Schicht(13))
                    If Teildruck(13) > Bauteilauswertung.Dampf(14) Then
                        Teildruck(13) = Bauteilauswertung.Dampf(14)
                        Punkt_Druck(Punkt_Nr) = Teildruck(13)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(14)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 13 " & My.Settings.Beschriftung_zu_Schicht & " 14", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(13) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(14), Pos_Diagramm_y(1), Pos_Schicht_von(14) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(14), Pos_Diagramm_y(1), Pos_Schicht_von(14) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(14) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(14) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(16, 2) = FormatNumber(Teildruck(13), 0)
                    Berechnung_Druck_Psw(13) = Teildruck(13)
                    Letzte_Schicht = 13
                Else
                    Teildruck(13) = Teildruck(12)
                    Berechnung_Druck_Psw(13) = Teildruck(12)
                End If

                ' Layer 14 is compared with Dampf(15), the face between layers 14 and 15, and its
                ' legend entry names the transition from layer 14 to layer 15.
                If Bauteil.Dicke(14) > 0 Then
                    Teildruck(14) = Druck_Korr(Teildruck(13), DampfSAussen, Sd_bis_aussen(13), Sd_Schicht(14))
                    If Teildruck(14) > Bauteilauswertung.Dampf(15) Then
                        Teildruck(14) = Bauteilauswertung.Dampf(15)
                        Punkt_Druck(Punkt_Nr) = Teildruck(14)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(15)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 14 " & My.Settings.Beschriftung_zu_Schicht & " 15", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(14) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(15), Pos_Diagramm_y(1), Pos_Schicht_von(15) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(15), Pos_Diagramm_y(1), Pos_Schicht_von(15) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(15) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(15) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(17, 2) = FormatNumber(Teildruck(14), 0)
                    Berechnung_Druck_Psw(14) = Teildruck(14)
                    Letzte_Schicht = 14
                Else
                    Teildruck(14) = Teildruck(13)
                    Berechnung_Druck_Psw(14) = Teildruck(13)
                End If

                ' The face behind layer 15 is the outer surface. Its legend entry therefore uses
                ' the outside caption instead of a transition text, and its vertex sits at
                ' Pos_Schicht_von(16), the same x as the closing vertex.
                If Bauteil.Dicke(15) > 0 Then
                    Teildruck(15) = Druck_Korr(Teildruck(14), DampfSAussen, Sd_bis_aussen(14), Sd_Schicht(15))
                    If Teildruck(15) > Bauteilauswertung.Dampf(16) Then
                        Teildruck(15) = Bauteilauswertung.Dampf(16)
                        Punkt_Druck(Punkt_Nr) = Teildruck(15)
                        Punkt_x(Punkt_Nr) = Pos_Schicht_von(16)
                        Punkt_Nr = Punkt_Nr + 1
                        If VB_Legende = 1 Then myGraphics.DrawString(My.Settings.Beschriftung_Aussenseite, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Pos_Diagramm_y(1) + (DampfDrucklinie - 1) * 12)
                        Dampf_Fehler(15) = 1
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(16), Pos_Diagramm_y(1), Pos_Schicht_von(16) - 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(16), Pos_Diagramm_y(1), Pos_Schicht_von(16) + 10, Pos_Diagramm_y(1) - 6)
                        myGraphics.DrawLine(Stift_Gruen_Dick, Pos_Schicht_von(16) - 10, Pos_Diagramm_y(1) - 6, Pos_Schicht_von(16) + 10, Pos_Diagramm_y(1) - 6)
                        DampfDrucklinie = DampfDrucklinie + 1
                    End If
                    Tabelle_Berechnung_rechts.TextMatrix(18, 2) = FormatNumber(Teildruck(15), 0)
                    Berechnung_Druck_Psw(15) = Teildruck(15)
                    Letzte_Schicht = 15
                Else
                    Teildruck(15) = Teildruck(14)
                    Berechnung_Druck_Psw(15) = Teildruck(14)
                End If

                ' The face behind the last non-empty layer is the outer surface. Its column 2
                ' entry is overwritten with the outdoor partial pressure, which replaces the value
                ' that layer's block wrote. Row 19, the outside air, gets the same value.
                Tabelle_Berechnung_rechts.TextMatrix(Letzte_Schicht + 3, 2) = FormatNumber(DampfSAussen, 0)
                Tabelle_Berechnung_rechts.TextMatrix(19, 2) = FormatNumber(DampfSAussen, 0)

                Berechnung_Druck_Pe = DampfSAussen

                ' The closing vertex at the right edge is stored without increasing Punkt_Nr, so
                ' the drawing loop below stops one short of it and joins its last segment to this
                ' point.
                Punkt_Druck(Punkt_Nr) = DampfSAussen
                Punkt_x(Punkt_Nr) = Pos_Schicht_von(16)

                Dim Laufer2 As Single

                ' This polyline is the green partial-pressure curve. Its only vertices are stored
                ' in Punkt_Druck and Punkt_x: the indoor value at the inner face, each plane
                ' where the pressure was capped at saturation, and the outdoor value at the outer
                ' face. The x axis is proportional to sd, so a straight segment between two
                ' vertices is a linear pressure drop over that sd, and interfaces without
                ' condensation need no vertex of their own. Punkt_Nr indexes the last vertex, so
                ' the loop draws Punkt_Nr segments joining Punkt_Nr + 1 points.
                For Laufer2 = 0 To Punkt_Nr - 1
                    ' Each segment joins vertex Laufer2 to vertex Laufer2 + 1, with y equal to the
                    ' bottom edge minus pressure × pixels per Pa. Example: 1169 Pa at the inner
                    ' face, a capped 650 Pa at face 5 and 208 Pa at the right edge give two
                    ' straight segments.
                    myGraphics.DrawLine(Stift_Gruen_Dick, Punkt_x(Laufer2), Pos_Diagramm_y(2) - Punkt_Druck(Laufer2) * Faktor_Y_Akse, Punkt_x(Laufer2 + 1), Pos_Diagramm_y(2) - Punkt_Druck(Laufer2 + 1) * Faktor_Y_Akse)
                Next

                ' The outdoor partial pressure is labelled at the right edge, in green like the
                ' curve.
                If VB_Schrift_Temp = 0 Then myGraphics.DrawString(FormatNumber(DampfSAussen, 0), Schrift_Temp, Brushes.Green, Pos_Schicht_von(16) + 2, Pos_Diagramm_y(2) - DampfSAussen * Faktor_Y_Akse - 10)

            End If

            ' The bitmap has been attached since the start and is assigned once more after
            ' drawing. It stays with the picture box, while the Graphics object is disposed.
            Grafik_Tau.Image = myBitmap
            ' These two lines dispose every font and pen created above. They are reached only when
            ' no exception occurred.
            myGraphics.Dispose() : Schrift_Titel.Dispose() : Schrift_U_Wert.Dispose() : Schrift_Text_oben.Dispose() : Schrift_Dicke_Legende.Dispose() : Schrift_Dicke_Zahl.Dispose() : Schrift_Temp.Dispose()
            Stift_Grau.Dispose() : Stift_Rot_Dick.Dispose() : Stift_Rot_Duenn.Dispose() : Stift_Gruen_Dick.Dispose() : Stift_rot_gerissen.Dispose() : Stift_Schwarz_Dick.Dispose()

        Catch ex As Exception


        End Try

    End Sub

End Class
