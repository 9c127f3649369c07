' Renders the vapour-diffusion chart for the condensation period into a new bitmap shown in the
' Grafik_Tau picture box, and fills the matching pressure columns of Tabelle_Berechnung_rechts.
' The single method first lays out layers 1 to 15 side by side, each as wide as its thickness
' times Mue_Min. It then computes the U-value and a red pressure curve from the temperature drop
' through the layers. Next it draws a green pressure line from indoor to outdoor humidity,
' clamping it to the red value at any interface where it is higher, marking that spot and listing
' it in the legend. Results also go to shared members: Bauteil.UWert, Bauteilauswertung,
' Dampf_Fehler and the Berechnung_Druck fields.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class GlaserControl
    Inherits UserControl

    ''' <summary>
    ''' Redraws the whole chart from scratch on every call; nothing from an earlier run is reused
    ''' except the picture box itself. It reads the Bauteil layer data (Dicke, Mue_Min, Lambda,
    ''' Bezeichnung, RSI, RSE, the Tau temperatures and humidities) and the options
    ''' VB_Grafik_Qualitaet, VB_Legende, VB_Skalentyp and VB_Schrift_Temp, so it has to run again
    ''' after any of these change or after the control is resized. Layer arrays are used with
    ''' indices 1 to 15 and the Dampf array with 0 to 17.
    ''' </summary>
    Private Sub Grafik_Tauperiode_Aktualisieren()

        ' The Catch of this Try is empty, so any exception stops the drawing at that point without
        ' a message. The picture box then keeps whatever had been drawn into the new bitmap so
        ' far, and table cells already written keep their new text.
        Try

            ' The picture box is sized to the control minus a 20 px horizontal and a 38 px
            ' vertical margin before the bitmap is created. Every later coordinate is derived from
            ' Grafik_Tau.Width and Grafik_Tau.Height: the wall height, the legend start and the
            ' pixels per s_d unit.
            Grafik_Tau.Width = Me.Width - 20
            Grafik_Tau.Height = Me.Height - 38

            ' A 32-bit ARGB bitmap of exactly the box size; all drawing below goes into it through
            ' Zeichne_Tau. Clear paints it white, so any area left empty shows white, including
            ' the whole picture when no layer has thickness.
            Dim Bild_Tau As New Bitmap(Grafik_Tau.Width, Grafik_Tau.Height, Imaging.PixelFormat.Format32bppArgb)
            Dim Zeichne_Tau As Graphics = Graphics.FromImage(Bild_Tau)
            Zeichne_Tau.Clear(Color.White)


            ' The new bitmap is handed to the box before the previous one is disposed, so the box
            ' never refers to an image that is already disposed. On the first call the box has no
            ' image yet, hence the Nothing check.
            Dim Bild_Tau_Alt As Image = Grafik_Tau.Image
            Grafik_Tau.Image = Bild_Tau
            If Bild_Tau_Alt IsNot Nothing Then Bild_Tau_Alt.Dispose()

            'Grafikqualitaet
            Select Case VB_Grafik_Qualitaet
                ' Value 0 trades quality for speed: no antialiasing of lines and single-bit text.
                ' Any value other than 0 or 1 leaves the Graphics defaults untouched.
                Case 0
                    'Grafik Schnell
                    Zeichne_Tau.CompositingQuality = CompositingQuality.HighSpeed
                    Zeichne_Tau.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
                    Zeichne_Tau.SmoothingMode = SmoothingMode.HighSpeed
                ' Value 1 switches on antialiased lines, high-quality compositing and grid-fitted
                ' ClearType text. The choice affects appearance only, never a computed or
                ' tabulated value.
                Case 1
                    'Hohe Grafikqualitaet
                    Zeichne_Tau.CompositingQuality = CompositingQuality.HighQuality
                    Zeichne_Tau.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    Zeichne_Tau.SmoothingMode = SmoothingMode.HighQuality
            End Select

            'Option Tauperiode_Auswertungsgrafik
            Dim Beschriftung_Titel As String = My.MySettings.Default.Beschriftung_Diffusionsdiagramm_Tauperiode
            ' Captions come from My.MySettings; the colon and space are appended here, so the
            ' stored values hold only the words. The unit text for the U-value is fixed and not
            ' taken from the settings.
            Dim Beschriftung_Dicke As String = My.MySettings.Default.Beschriftung_Dicke & ": "
            Dim Beschriftung_U_Wert As String = My.MySettings.Default.Beschriftung_U_Wert & ": "
            Dim Beschriftung_U_Wert_Einheit As String = " [W/(m²*K)]"
            Dim Beschriftung_Saettigungsdampfdruck As String = My.MySettings.Default.Beschriftung_Saettigungsdampfdruck
            Dim Beschriftung_Dampfdruck As String = My.MySettings.Default.Beschriftung_Dampfdruck

            ' Six fonts with fixed families and sizes. They and the pens below are created on each
            ' call and disposed at the end of the Try block. Schrift_Dicke_Zahl is also used to
            ' measure the pressure-scale labels, so changing its size moves their right alignment
            ' with it.
            Dim Schrift_Titel As New Font("Arial", 12, FontStyle.Bold)
            Dim Schrift_U_Wert As New Font("Arial", 9, FontStyle.Bold)
            Dim Schrift_Text_oben As New Font("Arial Narrow", 8)
            Dim Schrift_Dicke_Legende As New Font("Arial", 7)
            Dim Schrift_Dicke_Zahl As New Font("Arial", 7, FontStyle.Bold)
            Dim Schrift_Temp As New Font("Arial Narrow", 6)

            ' Colour coding for the chart: gray for outlines and ticks, thick red for the curve
            ' built from Wert_DampfDruck, thin red for the pressure axis, thick green for the
            ' humidity-based line and its markers, dotted red for the straight indoor-to-outdoor
            ' line, and thick black for the frame around the whole wall.
            Dim Stift_Grau As New Pen(Color.Gray, 1)
            Dim Stift_Rot_Dick As New Pen(Color.Red, 2)
            Dim Stift_Rot_Duenn As New Pen(Color.Red, 1)
            Dim Stift_Gruen_Dick As New Pen(Color.Green, 2)

            Dim Stift_rot_gerissen As New Pen(Color.Red, 1)
            Stift_rot_gerissen.DashStyle = DashStyle.Dot
            Dim Stift_Schwarz_Dick As New Pen(Color.Black, 2)

            ' Both arrays are used with indices 1 to 16, and index 0 is never read.
            ' Bauteil_x_Position(n) is the left edge of layer n and position 16 the right edge of
            ' layer 15. Bauteil_breite(n) holds the horizontal midpoint of layer n, where its
            ' number is drawn.
            Dim Bauteil_breite(16) As Single
            Dim Bauteil_x_Position(16) As Single 'X-Position ab Linkem Rand beginnend
            ' Index 1 is the top edge and index 2 the bottom edge of the wall drawing; index 0 is
            ' unused.
            Dim Bauteil_y_Position(2) As Single
            ' Declared Integer, so the vertical midpoint assigned to it is rounded to a whole
            ' pixel. It gives the y of the layer numbers and of the rotated inside and outside
            ' labels.
            Dim I_Temp_Druck_Y_Position_unten As Integer
            Dim X_Startposition As Single
            Dim Dicke_Bauteil As Single
            Dim Hoehe_Bauteil As Single
            Dim y_Position_unten As Single
            Dim X_Legende_Anfang As Single
            Dim X_Maximum As Single
            Dim Faktor_Y_Akse As Single
            Dim Bauteil_Rechteck_1 As Rectangle
            Dim Bauteil_Rechteck_2 As Rectangle
            Dim Bauteil_Rechteck_3 As Rectangle
            Dim Bauteil_Rechteck_4 As Rectangle
            Dim Bauteil_Rechteck_5 As Rectangle
            Dim Bauteil_Rechteck_6 As Rectangle
            Dim Bauteil_Rechteck_7 As Rectangle
            Dim Bauteil_Rechteck_8 As Rectangle
            Dim Bauteil_Rechteck_9 As Rectangle
            Dim Bauteil_Rechteck_10 As Rectangle
            Dim Bauteil_Rechteck_11 As Rectangle
            Dim Bauteil_Rechteck_12 As Rectangle
            Dim Bauteil_Rechteck_13 As Rectangle
            Dim Bauteil_Rechteck_14 As Rectangle
            Dim Bauteil_Rechteck_15 As Rectangle
            Dim Bauteil_Rechteck_gesamt As Rectangle

            ' Temp_Diff_Temperatur and Temp_Diff_Psw serve twice. First they are the start and the
            ' step of the s_d axis ticks; after the scale is drawn they become heat flux and
            ' inside-outside temperature difference. Code placed between the two uses must not
            ' rely on the earlier meaning.
            Dim Temp_Diff_Temperatur As Single
            Dim Temp_Diff_Psw As Single
            Dim Skala_Min As Single
            Dim Skala_Max As Single
            Dim Skala_Diff As Single
            Dim Hilfe_Skala As Single

            ' Used further down as a scratch value for the thermal resistance of one layer in the
            ' U-value loop.
            Dim I_Temp_y_Position_unten As Single

            Dim Temp_Anzahl_1 As Single 'Zaehler
            Dim Summe_Dicke As Single
            Dim Summe_s_eq As Single
            ' Loop variable for the axis ticks. The tick steps are small whole numbers, which
            ' Single holds exactly, so the stop test against Summe_s_eq is not disturbed by
            ' rounding.
            Dim Zaehler As Single
            Dim X_Legende_Text_Anfang As Single
            Dim Temp_Begin_in As Single
            Dim Temp_Begin_aus As Single
            ' After the red-curve blocks have run, this holds the number of the last layer (1 to
            ' 15) with non-zero thickness. It stays 0 if none of these layers has thickness.
            Dim Temp_Anzahl_zaehler_1 As Single

            Dicke_Bauteil = 0
            Summe_Dicke = 0
            Summe_s_eq = 0
            X_Maximum = 0
            X_Startposition = 0
            ' Sums physical thickness and s_eq (thickness times Mue_Min) over layers 1 to
            ' Schichten_max. Summe_Dicke decides below whether anything is drawn; Summe_s_eq sets
            ' the horizontal scale and the value at the end of the axis. Example: a layer of Dicke
            ' 2000 with Mue_Min 5 and one of Dicke 300 with Mue_Min 1000 give Summe_Dicke 2300 and
            ' Summe_s_eq 10000 + 300000 = 310000.
            For Temp_Anzahl_1 = 1 To Schichten_max Step 1
                Summe_Dicke = Summe_Dicke + Bauteil.Dicke(Temp_Anzahl_1)
                Summe_s_eq = Summe_s_eq + ((Bauteil.Dicke(Temp_Anzahl_1)) * Bauteil.Mue_Min(Temp_Anzahl_1))
            Next Temp_Anzahl_1

            ' Fixed layout: the wall is 80 px shorter than the box and starts 35 px from the top,
            ' with X_Startposition reused below as that top margin. Another 300 px of width are
            ' kept free for the legend on the right.
            Hoehe_Bauteil = Grafik_Tau.Height - 80
            X_Startposition = 35 'Legehende links
            X_Legende_Anfang = 300 'Legende rechts
            ' Dicke_Bauteil is pixels per unit of Dicke times Mue_Min, so each layer's width
            ' follows its diffusion-equivalent thickness, not its real thickness. Example: a box
            ' width of 935 leaves 935 - 35 - 300 = 600 px. With Summe_s_eq 310000, one unit is
            ' about 0.00194 px, so the 10000-unit layer is about 19 px wide and the 300000-unit
            ' layer about 581 px.
            Dicke_Bauteil = (Grafik_Tau.Width - X_Startposition - X_Legende_Anfang) / (Summe_s_eq)

            ' The left wall edge is placed at 60 px, leaving room for the pressure axis at 40 px
            ' and its labels. In the 935 px example the wall therefore runs from 60 to 660, ending
            ' 20 px before the legend text begins.
            X_Maximum = 60

            ' Legend text starts 255 px left of the right border of the box: at 680 px in the 935
            ' px example.
            X_Legende_Text_Anfang = Grafik_Tau.Width - (X_Legende_Anfang - 45)

            ' Left edges are accumulated from layer 1 outward, each adding its own s_eq width. A
            ' layer with Dicke 0 gets width 0 and shares its left edge with the next layer. As
            ' long as Dicke and Mue_Min are not negative, positions 1 to 16 never decrease, and
            ' position 16 equals position 1 plus Summe_s_eq times the scale.
            Bauteil_x_Position(1) = 0 + X_Maximum
            Bauteil_x_Position(2) = Bauteil_x_Position(1) + (Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * Dicke_Bauteil)
            Bauteil_x_Position(3) = Bauteil_x_Position(2) + (Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * Dicke_Bauteil)
            Bauteil_x_Position(4) = Bauteil_x_Position(3) + (Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * Dicke_Bauteil)
            Bauteil_x_Position(5) = Bauteil_x_Position(4) + (Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * Dicke_Bauteil)
            Bauteil_x_Position(6) = Bauteil_x_Position(5) + (Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * Dicke_Bauteil)
            Bauteil_x_Position(7) = Bauteil_x_Position(6) + (Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * Dicke_Bauteil)
            Bauteil_x_Position(8) = Bauteil_x_Position(7) + (Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * Dicke_Bauteil)
            Bauteil_x_Position(9) = Bauteil_x_Position(8) + (Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * Dicke_Bauteil)
            Bauteil_x_Position(10) = Bauteil_x_Position(9) + (Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * Dicke_Bauteil)
            Bauteil_x_Position(11) = Bauteil_x_Position(10) + (Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * Dicke_Bauteil)
            Bauteil_x_Position(12) = Bauteil_x_Position(11) + (Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * Dicke_Bauteil)
            Bauteil_x_Position(13) = Bauteil_x_Position(12) + (Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * Dicke_Bauteil)
            Bauteil_x_Position(14) = Bauteil_x_Position(13) + (Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * Dicke_Bauteil)
            Bauteil_x_Position(15) = Bauteil_x_Position(14) + (Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * Dicke_Bauteil)
            Bauteil_x_Position(16) = Bauteil_x_Position(15) + (Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * Dicke_Bauteil)

            ' Midpoints of the layers, used to place the layer number. Subtracting 3 px for
            ' one-digit and 7 px for two-digit numbers roughly centres the text. Example: edges at
            ' 60 and 79.35 give a midpoint of about 69.7.
            Bauteil_breite(1) = (Bauteil_x_Position(1) + Bauteil_x_Position(2)) / 2
            Bauteil_breite(2) = (Bauteil_x_Position(2) + Bauteil_x_Position(3)) / 2
            Bauteil_breite(3) = (Bauteil_x_Position(3) + Bauteil_x_Position(4)) / 2
            Bauteil_breite(4) = (Bauteil_x_Position(4) + Bauteil_x_Position(5)) / 2
            Bauteil_breite(5) = (Bauteil_x_Position(5) + Bauteil_x_Position(6)) / 2
            Bauteil_breite(6) = (Bauteil_x_Position(6) + Bauteil_x_Position(7)) / 2
            Bauteil_breite(7) = (Bauteil_x_Position(7) + Bauteil_x_Position(8)) / 2
            Bauteil_breite(8) = (Bauteil_x_Position(8) + Bauteil_x_Position(9)) / 2
            Bauteil_breite(9) = (Bauteil_x_Position(9) + Bauteil_x_Position(10)) / 2
            Bauteil_breite(10) = (Bauteil_x_Position(10) + Bauteil_x_Position(11)) / 2
            Bauteil_breite(11) = (Bauteil_x_Position(11) + Bauteil_x_Position(12)) / 2
            Bauteil_breite(12) = (Bauteil_x_Position(12) + Bauteil_x_Position(13)) / 2
            Bauteil_breite(13) = (Bauteil_x_Position(13) + Bauteil_x_Position(14)) / 2
            Bauteil_breite(14) = (Bauteil_x_Position(14) + Bauteil_x_Position(15)) / 2
            Bauteil_breite(15) = (Bauteil_x_Position(15) + Bauteil_x_Position(16)) / 2

            'Werte fur Tagein und Tagaus
            Bauteil_y_Position(1) = 0 + X_Startposition
            ' Bottom edge = 35 + (Grafik_Tau.Height - 80). With a box height of 400 this is 355,
            ' leaving 45 px below the wall for the s_d axis and its caption.
            Bauteil_y_Position(2) = 0 + X_Startposition + Hoehe_Bauteil


            ' The midpoint is rounded to Integer: with top 35 and bottom 355 it is 195.
            I_Temp_Druck_Y_Position_unten = (Bauteil_y_Position(1) + Bauteil_y_Position(2)) / 2

            ' Rectangle takes Integer arguments, so each Single here is rounded on its own. A left
            ' edge and a width rounded separately can end one pixel away from the next rectangle's
            ' rounded left edge. All fifteen rectangles are built even for empty layers, whose
            ' width is then 0, and the red-curve code below reads their X, Y, Width and Height.
            Bauteil_Rechteck_1 = New Rectangle((Bauteil_x_Position(1)), (Bauteil_y_Position(1)), (Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_2 = New Rectangle((Bauteil_x_Position(2)), (Bauteil_y_Position(1)), (Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_3 = New Rectangle((Bauteil_x_Position(3)), (Bauteil_y_Position(1)), (Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_4 = New Rectangle((Bauteil_x_Position(4)), (Bauteil_y_Position(1)), (Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_5 = New Rectangle((Bauteil_x_Position(5)), (Bauteil_y_Position(1)), (Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_6 = New Rectangle((Bauteil_x_Position(6)), (Bauteil_y_Position(1)), (Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_7 = New Rectangle((Bauteil_x_Position(7)), (Bauteil_y_Position(1)), (Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_8 = New Rectangle((Bauteil_x_Position(8)), (Bauteil_y_Position(1)), (Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_9 = New Rectangle((Bauteil_x_Position(9)), (Bauteil_y_Position(1)), (Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_10 = New Rectangle((Bauteil_x_Position(10)), (Bauteil_y_Position(1)), (Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_11 = New Rectangle((Bauteil_x_Position(11)), (Bauteil_y_Position(1)), (Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_12 = New Rectangle((Bauteil_x_Position(12)), (Bauteil_y_Position(1)), (Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_13 = New Rectangle((Bauteil_x_Position(13)), (Bauteil_y_Position(1)), (Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_14 = New Rectangle((Bauteil_x_Position(14)), (Bauteil_y_Position(1)), (Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * Dicke_Bauteil), (Hoehe_Bauteil))
            Bauteil_Rechteck_15 = New Rectangle((Bauteil_x_Position(15)), (Bauteil_y_Position(1)), (Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * Dicke_Bauteil), (Hoehe_Bauteil))
            ' Frame around the whole wall, Summe_s_eq wide in scaled units. Its right edge is the
            ' x used for the outdoor end of the green line, its last vertex and its label.
            Bauteil_Rechteck_gesamt = New Rectangle(Bauteil_x_Position(1), Bauteil_y_Position(1), (Summe_s_eq * Dicke_Bauteil), (Hoehe_Bauteil))

            ' All drawing and every calculation below need at least one layer with thickness.
            ' Otherwise only the white bitmap is shown, and Bauteil.UWert, Bauteilauswertung,
            ' Dampf_Fehler and the table are left unchanged.
            If Summe_Dicke > 0 Then 'Summe Dicke > 0

                ' Title at y 10, aligned with the left wall edge.
                Zeichne_Tau.DrawString(Beschriftung_Titel.ToString, Schrift_Titel, Brushes.Black, Bauteil_x_Position(1), 10)
                ' Left end of the s_d axis: the unit and the zero are drawn 30 px left of the wall
                ' edge and 15 px below the wall, level with the other tick labels.
                Zeichne_Tau.DrawString("[m] 0", Schrift_Dicke_Legende, Brushes.Black, Bauteil_x_Position(1) - 30, Bauteil_y_Position(2) + 15)


                Zeichne_Tau.DrawLine(Stift_Grau, Bauteil_x_Position(1), Bauteil_y_Position(2) + 10, Bauteil_x_Position(16), Bauteil_y_Position(2) + 10)
                Zeichne_Tau.DrawLine(Stift_Grau, Bauteil_x_Position(1), Bauteil_y_Position(2) + 5, Bauteil_x_Position(1), Bauteil_y_Position(2) + 15)
                Zeichne_Tau.DrawLine(Stift_Grau, Bauteil_x_Position(16), Bauteil_y_Position(2) + 5, Bauteil_x_Position(16), Bauteil_y_Position(2) + 15)

                ' The end label is Summe_s_eq / 10000, the total s_d in metres with one decimal:
                ' 310000 shows as 31.0. Dicke is counted in tenths of a millimetre, as the
                ' division by 100 for the centimetre label and by 10000 for metres elsewhere in
                ' this method show.
                Zeichne_Tau.DrawString(FormatNumber(Summe_s_eq / 10000, 1), Schrift_Dicke_Legende, Brushes.Black, Bauteil_x_Position(16), Bauteil_y_Position(2) + 15)

                ' The caption ends with s, and the separately drawn d sits 102 px to the right and
                ' 4 px lower. If the caption text or font changes, both positions must be moved
                ' together.
                Zeichne_Tau.DrawString(My.MySettings.Default.Beschriftung_aequiv_Luftschichtdicke & " s", Schrift_Text_oben, Brushes.Black, Bauteil_x_Position(1), Bauteil_y_Position(2) + 23)
                Zeichne_Tau.DrawString("d", Schrift_Text_oben, Brushes.Black, Bauteil_x_Position(1) + 102, Bauteil_y_Position(2) + 27)

                'Kaempferlinie
                If Summe_s_eq / 10000 <= 10 Then
                    ' The tick step grows with the total s_d in metres: up to 10 m step 1, above
                    ' 10 m step 2, above 20 m step 4, above 30 m step 10, above 60 m step 20,
                    ' above 100 m step 30, above 150 m step 50 and above 200 m step 75. The Ifs
                    ' run in ascending order and are not exclusive, so the last matching one wins;
                    ' 31 m ends with step 10.
                    Temp_Diff_Temperatur = 1
                    Temp_Diff_Psw = 1
                End If

                If Summe_s_eq / 10000 > 10 Then
                    Temp_Diff_Temperatur = 2
                    Temp_Diff_Psw = 2
                End If

                If Summe_s_eq / 10000 > 20 Then
                    Temp_Diff_Temperatur = 4
                    Temp_Diff_Psw = 4
                End If

                If Summe_s_eq / 10000 > 30 Then
                    Temp_Diff_Temperatur = 10
                    Temp_Diff_Psw = 10
                End If

                If Summe_s_eq / 10000 > 60 Then
                    Temp_Diff_Temperatur = 20
                    Temp_Diff_Psw = 20
                End If

                If Summe_s_eq / 10000 > 100 Then
                    Temp_Diff_Temperatur = 30
                    Temp_Diff_Psw = 30
                End If

                If Summe_s_eq / 10000 > 150 Then
                    Temp_Diff_Temperatur = 50
                    Temp_Diff_Psw = 50
                End If

                If Summe_s_eq / 10000 > 200 Then
                    Temp_Diff_Temperatur = 75
                    Temp_Diff_Psw = 75
                End If

                ' Zaehler counts half metres of s_d: each tick sits at Zaehler*5000 units, which
                ' is Zaehler/2 m. With 31 m and step 10 the ticks are at 5, 10, 15, 20, 25 and 30
                ' m, and Zaehler 70 (35 m) ends the loop. No tick is drawn beyond Zaehler 500,
                ' which is 250 m.
                For Zaehler = Temp_Diff_Temperatur To 500 Step Temp_Diff_Psw

                    ' The loop stops before a tick would land on or beyond the right end, where
                    ' the end label is already drawn. For a total of exactly 2 m with step 1, the
                    ' last tick drawn is at 1.5 m.
                    If Zaehler * 5000 >= (Summe_s_eq) Then
                        Exit For
                    End If

                    ' Tick x is the left wall edge plus the tick's units times the same
                    ' px-per-unit scale as the layers. A tick therefore lines up with a layer
                    ' boundary at the same cumulative s_d.
                    Zeichne_Tau.DrawLine(Stift_Grau, Bauteil_x_Position(1) + (Zaehler * 5000 * Dicke_Bauteil), Bauteil_y_Position(2) + 5, Bauteil_x_Position(1) + (Zaehler * 5000 * Dicke_Bauteil), Bauteil_y_Position(2) + 15)
                    Zeichne_Tau.DrawString(FormatNumber((Zaehler * 5000) / 10000, 1), Schrift_Dicke_Legende, Brushes.Black, Bauteil_x_Position(1) + (Zaehler * 5000 * Dicke_Bauteil), Bauteil_y_Position(2) + 15)
                Next

                ' The fifteen layer blocks below all repeat one pattern. A layer is drawn only
                ' when its Dicke is above 0: it is filled with the brush from FunktionHatch(101),
                ' outlined in gray, numbered at its midpoint and, with VB_Legende = 1, listed in
                ' the legend.
                Dim Bauteil_Hatch As Brush

                If Bauteil.Dicke(1) > 0 Then
                    Bauteil_Hatch = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch, Bauteil_Rechteck_1)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_1)
                    Zeichne_Tau.DrawString("1", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(1) - 3, I_Temp_Druck_Y_Position_unten)

                    ' Legend rows are 12 px apart, with a fixed slot per layer number (row n at Y
                    ' + 12*(n-1)). An empty layer therefore leaves a blank line instead of moving
                    ' the following entries up.
                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("1)" & " " & Bauteil.Bezeichnung(1), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 0)
                    End If
                End If

                Dim Bauteil_Hatch_2 As Brush
                If Bauteil.Dicke(2) > 0 Then
                    Bauteil_Hatch_2 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_2, Bauteil_Rechteck_2)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_2)
                    Zeichne_Tau.DrawString("2", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(2) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("2)" & " " & Bauteil.Bezeichnung(2), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 12)
                    End If

                End If

                Dim Bauteil_Hatch_3 As Brush
                If Bauteil.Dicke(3) > 0 Then
                    Bauteil_Hatch_3 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_3, Bauteil_Rechteck_3)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_3)
                    Zeichne_Tau.DrawString("3", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(3) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("3)" & " " & Bauteil.Bezeichnung(3), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 24)
                    End If
                End If

                Dim Bauteil_Hatch_4 As Brush
                If Bauteil.Dicke(4) > 0 Then
                    Bauteil_Hatch_4 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_4, Bauteil_Rechteck_4)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_4)
                    Zeichne_Tau.DrawString("4", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(4) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("4)" & " " & Bauteil.Bezeichnung(4), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 36)
                    End If
                End If

                Dim Bauteil_Hatch_5 As Brush
                If Bauteil.Dicke(5) > 0 Then
                    Bauteil_Hatch_5 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_5, Bauteil_Rechteck_5)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_5)
                    Zeichne_Tau.DrawString("5", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(5) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("5)" & " " & Bauteil.Bezeichnung(5), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 48)
                    End If
                End If

                Dim Bauteil_Hatch_6 As Brush
                If Bauteil.Dicke(6) > 0 Then
                    Bauteil_Hatch_6 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_6, Bauteil_Rechteck_6)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_6)
                    Zeichne_Tau.DrawString("6", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(6) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("6)" & " " & Bauteil.Bezeichnung(6), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 60)
                    End If
                End If

                Dim Bauteil_Hatch_7 As Brush
                If Bauteil.Dicke(7) > 0 Then
                    Bauteil_Hatch_7 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_7, Bauteil_Rechteck_7)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_7)
                    Zeichne_Tau.DrawString("7", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(7) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("7)" & " " & Bauteil.Bezeichnung(7), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 72)
                    End If
                End If

                Dim Bauteil_Hatch_8 As Brush
                If Bauteil.Dicke(8) > 0 Then
                    Bauteil_Hatch_8 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_8, Bauteil_Rechteck_8)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_8)
                    Zeichne_Tau.DrawString("8", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(8) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("8)" & " " & Bauteil.Bezeichnung(8), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 84)
                    End If
                End If

                Dim Bauteil_Hatch_9 As Brush
                If Bauteil.Dicke(9) > 0 Then
                    Bauteil_Hatch_9 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_9, Bauteil_Rechteck_9)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_9)
                    Zeichne_Tau.DrawString("9", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(9) - 3, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("9)" & " " & Bauteil.Bezeichnung(9), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 96)
                    End If
                End If

                Dim Bauteil_Hatch_10 As Brush
                If Bauteil.Dicke(10) > 0 Then
                    Bauteil_Hatch_10 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_10, Bauteil_Rechteck_10)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_10)
                    ' From layer 10 on the number has two digits, so the offset from the midpoint
                    ' grows from 3 to 7 px.
                    Zeichne_Tau.DrawString("10", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(10) - 7, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("10)" & " " & Bauteil.Bezeichnung(10), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 108)
                    End If
                End If

                Dim Bauteil_Hatch_11 As Brush
                If Bauteil.Dicke(11) > 0 Then
                    Bauteil_Hatch_11 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_11, Bauteil_Rechteck_11)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_11)
                    Zeichne_Tau.DrawString("11", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(11) - 7, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("11)" & " " & Bauteil.Bezeichnung(11), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 120)
                    End If
                End If

                Dim Bauteil_Hatch_12 As Brush
                If Bauteil.Dicke(12) > 0 Then
                    Bauteil_Hatch_12 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_12, Bauteil_Rechteck_12)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_12)
                    Zeichne_Tau.DrawString("12", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(12) - 7, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("12)" & " " & Bauteil.Bezeichnung(12), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 132)
                    End If
                End If

                Dim Bauteil_Hatch_13 As Brush
                If Bauteil.Dicke(13) > 0 Then
                    Bauteil_Hatch_13 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_13, Bauteil_Rechteck_13)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_13)
                    Zeichne_Tau.DrawString("13", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(13) - 7, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("13)" & " " & Bauteil.Bezeichnung(13), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 144)
                    End If
                End If

                Dim Bauteil_Hatch_14 As Brush
                If Bauteil.Dicke(14) > 0 Then
                    Bauteil_Hatch_14 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_14, Bauteil_Rechteck_14)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_14)
                    Zeichne_Tau.DrawString("14", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(14) - 7, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("14)" & " " & Bauteil.Bezeichnung(14), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 156)
                    End If
                End If

                Dim Bauteil_Hatch_15 As Brush
                If Bauteil.Dicke(15) > 0 Then
                    Bauteil_Hatch_15 = FunktionHatch(101)
                    Zeichne_Tau.FillRectangle(Bauteil_Hatch_15, Bauteil_Rechteck_15)
                    Zeichne_Tau.DrawRectangle(Stift_Grau, Bauteil_Rechteck_15)
                    Zeichne_Tau.DrawString("15", Schrift_Dicke_Zahl, Brushes.Black, Bauteil_breite(15) - 7, I_Temp_Druck_Y_Position_unten)

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString("15)" & " " & Bauteil.Bezeichnung(15), Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang, Bauteil_Rechteck_1.Y + 168)
                    End If
                End If

                ' The thick black frame is drawn after all fills and gray outlines, so it stays on
                ' top of the outer layer borders.
                Zeichne_Tau.DrawRectangle(Stift_Schwarz_Dick, Bauteil_Rechteck_gesamt)

                'Innenbezeichnung
                Dim Beschriftung_Innenseite As String = My.MySettings.Default.Beschriftung_Innenseite
                ' The inside label sits 7 px left of the wall and the outside label 7 px right of
                ' it, both at the wall's vertical midpoint. Both are passed to DrawRotatedString
                ' with 270 and XYPosition.CenterMiddle.
                DrawRotatedString(Beschriftung_Innenseite, Zeichne_Tau, Schrift_Dicke_Zahl, Brushes.DarkGray, (Bauteil_x_Position(1) - 7), I_Temp_Druck_Y_Position_unten, 270, XYPosition.CenterMiddle)

                'Aussenbezeichnung
                Dim Beschriftung_Aussenseite As String = My.MySettings.Default.Beschriftung_Aussenseite
                DrawRotatedString(Beschriftung_Aussenseite, Zeichne_Tau, Schrift_Dicke_Zahl, Brushes.DarkGray, (Bauteil_x_Position(16) + 7), I_Temp_Druck_Y_Position_unten, 270, XYPosition.CenterMiddle)

                'U-Wert in Tabelle und Legende Grafik eintragen

                'U-Wert auslesen
                Bauteil.UWert = 0
                ' Bauteil.UWert is rebuilt on each call, first as a total resistance and then
                ' inverted. The total is RSI + RSE plus Dicke/10000/Lambda for every layer with
                ' Lambda above 0; layers with Lambda 0 or less add no resistance. The result
                ' replaces any U-value stored on Bauteil and drives the temperature drop further
                ' down.
                Bauteil.UWert = Bauteil.RSI + Bauteil.RSE
                Temp_Anzahl_1 = 1
                ' The loop runs to Schichten_max, the same bound as the thickness sums at the top
                ' of the method.
                Do Until Temp_Anzahl_1 > Schichten_max
                    If Bauteil.Lambda(Temp_Anzahl_1) > 0 Then
                        I_Temp_y_Position_unten = Bauteil.Dicke(Temp_Anzahl_1) / 10000 / Bauteil.Lambda(Temp_Anzahl_1)
                        Bauteil.UWert = Bauteil.UWert + I_Temp_y_Position_unten
                    End If
                    Temp_Anzahl_1 = Temp_Anzahl_1 + 1
                Loop
                ' Example: RSI 0.13, RSE 0.04 and one layer of Dicke 2000 (0.2 m) with Lambda 0.04
                ' give 0.13 + 0.04 + 5 = 5.17, so UWert = 1/5.17, about 0.193.
                Bauteil.UWert = 1 / Bauteil.UWert

                ' The U-value with three decimals and the total thickness Summe_Dicke/100 in
                ' centimetres with one decimal, placed 15.6 px apart. They start at legend row 17
                ' (Y + 192), below the fifteen layer slots and one empty row.
                Zeichne_Tau.DrawString(Beschriftung_U_Wert & FormatNumber(Bauteil.UWert, 3) & Beschriftung_U_Wert_Einheit, Schrift_U_Wert, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + 192)
                Zeichne_Tau.DrawString(Beschriftung_Dicke & FormatNumber(Summe_Dicke / 100, 1) & " [cm]", Schrift_U_Wert, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + 192 + 15.6)

                ' Colour key: 8 px sample lines, red at Y + 234 and green at Y + 246. Each line
                ' sits 6 px below the top of its caption, so it appears beside the text.
                Zeichne_Tau.DrawLine(Stift_Rot_Dick, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + 6 + 228, X_Legende_Text_Anfang + 18, Bauteil_Rechteck_1.Y + 6 + 228)
                Zeichne_Tau.DrawString(Beschriftung_Saettigungsdampfdruck, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 20, Bauteil_Rechteck_1.Y + 228)

                Zeichne_Tau.DrawLine(Stift_Gruen_Dick, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + 6 + 240, X_Legende_Text_Anfang + 18, Bauteil_Rechteck_1.Y + 6 + 240)
                Zeichne_Tau.DrawString(Beschriftung_Dampfdruck, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 20, Bauteil_Rechteck_1.Y + 240)

                ' VB_Skalentyp picks the pressure range: 0 means 0 to 2500 Pa, while 1 and 2 both
                ' mean 0 to 4500 Pa. Faktor_Y_Akse starts as pixels per 100 Pa, the wall height
                ' divided by 25 or 45. Any other value leaves Skala_Diff and Faktor_Y_Akse at 0:
                ' then only one tick is drawn, no labels appear, and every pressure is plotted on
                ' the bottom edge.
                Select Case VB_Skalentyp

                    Case 0
                        'Mit 2500 Pa Min. Max 500 Pa
                        Skala_Max = 2500
                        Skala_Min = 0
                        Skala_Diff = Skala_Max - Skala_Min

                        y_Position_unten = Hoehe_Bauteil
                        ' With a wall height of 320 px this is 320/25 = 12.8 px per 100 Pa.
                        Faktor_Y_Akse = y_Position_unten / 25

                    Case 1, 2

                        Skala_Max = 4500
                        Skala_Min = 0
                        Skala_Diff = Skala_Max - Skala_Min

                        y_Position_unten = Hoehe_Bauteil
                        ' With a wall height of 320 px this is 320/45, about 7.1 px per 100 Pa.
                        Faktor_Y_Akse = y_Position_unten / 45

                End Select

                'Skala zeichnen
                Zeichne_Tau.DrawLine(Stift_Rot_Duenn, Bauteil_Rechteck_1.X - 20, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_1.X - 20, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height)
                ' Ticks every 100 Pa, counted downward from the top edge. The range is a whole
                ' multiple of 100, so the last tick falls on the bottom edge: 26 ticks for 2500 Pa
                ' and 46 for 4500 Pa.
                For Hilfe_Skala = 0 To Skala_Diff Step 100
                    Zeichne_Tau.DrawLine(Stift_Rot_Duenn, Bauteil_Rechteck_1.X - 20 - 2, Bauteil_Rechteck_1.Y + Faktor_Y_Akse * Hilfe_Skala / 100, Bauteil_Rechteck_1.X - 20 + 2, Bauteil_Rechteck_1.Y + Faktor_Y_Akse * Hilfe_Skala / 100)
                Next

                ' Labels every 500 Pa, right-aligned 5 px left of the axis by subtracting the
                ' measured text width, and raised 6 px to sit about level with their tick. The
                ' label k steps of 500 Pa below the top is drawn at Y - 6 + Faktor_Y_Akse*5k,
                ' which matches the tick 500k Pa from the top.
                Select Case VB_Skalentyp

                    Case 0
                        Dim Text_Skala As String = "[Pa]"
                        Dim Text_Skala_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_Skala, Schrift_Dicke_Zahl)
                        ' The unit text is placed 20 px above the wall, above the top value.
                        Zeichne_Tau.DrawString(Text_Skala, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_Skala_RectangleS.Width, Bauteil_Rechteck_1.Y - 20)

                        Dim Text_2500 As String = "2500"
                        Dim Text_2500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_2500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_2500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_2500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6)

                        Dim Text_2000 As String = "2000"
                        Dim Text_2000_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_2000, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_2000, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_2000_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 5))

                        Dim Text_1500 As String = "1500"
                        Dim Text_1500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_1500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_1500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_1500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 10))

                        Dim Text_1000 As String = "1000"
                        Dim Text_1000_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_1000, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_1000, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_1000_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 15))

                        Dim Text_500 As String = "500"
                        Dim Text_500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 20))

                        Dim Text_0 As String = "0"
                        Dim Text_0_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_0, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_0, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_0_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 25))

                    Case 1, 2

                        Dim Text_Skala As String = "[Pa]"
                        Dim Text_Skala_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_Skala, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_Skala, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_Skala_RectangleS.Width, Bauteil_Rechteck_1.Y - 20)

                        Dim Text_4500 As String = "4500"
                        Dim Text_4500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_4500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_4500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_4500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6)

                        Dim Text_4000 As String = "4000"
                        Dim Text_4000_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_4000, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_4000, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_4000_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 5))

                        Dim Text_3500 As String = "3500"
                        Dim Text_3500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_3500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_3500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_3500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 10))

                        Dim Text_3000 As String = "3000"
                        Dim Text_3000_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_3000, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_3000, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_3000_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 15))

                        Dim Text_2500 As String = "2500"
                        Dim Text_2500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_2500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_2500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_2500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 20))

                        Dim Text_2000 As String = "2000"
                        Dim Text_2000_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_2000, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_2000, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_2000_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 25))

                        Dim Text_1500 As String = "1500"
                        Dim Text_1500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_1500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_1500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_1500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 30))

                        Dim Text_1000 As String = "1000"
                        Dim Text_1000_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_1000, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_1000, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_1000_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 35))

                        Dim Text_500 As String = "500"
                        Dim Text_500_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_500, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_500, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_500_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 40))

                        Dim Text_0 As String = "0"
                        Dim Text_0_RectangleS As SizeF = Zeichne_Tau.MeasureString(Text_0, Schrift_Dicke_Zahl)
                        Zeichne_Tau.DrawString(Text_0, Schrift_Dicke_Zahl, Brushes.Red, Bauteil_Rechteck_1.X - 25 - Text_0_RectangleS.Width, Bauteil_Rechteck_1.Y - 6 + (Faktor_Y_Akse * 45))

                End Select

                ' From here on Faktor_Y_Akse is pixels per Pa. A pressure p is drawn at y = bottom
                ' of the wall minus p*Faktor_Y_Akse. With 0.128 px per Pa, 1400 Pa lies 179.2 px
                ' above the bottom edge. Values above the scale maximum end up above the wall.
                Faktor_Y_Akse = Faktor_Y_Akse / 100

                'T-Diff und P-Diff ermitteln
                Temp_Diff_Psw = Bauteil.Tau_Temp_Innen - Bauteil.Tau_Temp_Aussen
                ' Temp_Diff_Psw now holds indoor minus outdoor temperature, and
                ' Temp_Diff_Temperatur holds the heat flux, U times that difference. The
                ' temperature after a resistance R from the indoor side is Tau_Temp_Innen minus
                ' flux times R. Example: 20 and -10 with U 0.193 give a difference of 30 and a
                ' flux of about 5.80.
                Temp_Diff_Temperatur = Bauteil.UWert * Temp_Diff_Psw

                'Innenwert und Aussenwert eintragen

                Bauteilauswertung.Dampf(0) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen)
                ' Column 1 of the table receives the red values. Row 2 holds the value at indoor
                ' air temperature, row 3 the inner surface, rows 4 to 18 the outer faces of layers
                ' 1 to 15, and row 19 the outdoor air temperature. All are shown rounded to whole
                ' numbers.
                Tabelle_Berechnung_rechts.TextMatrix(2, 1) = FormatNumber(Bauteilauswertung.Dampf(0), 0)

                ' Dampf(17) is the outdoor end. Between it and Dampf(16) lies only RSE, which the
                ' layer chain below never adds.
                Bauteilauswertung.Dampf(17) = Wert_DampfDruck(Bauteil.Tau_Temp_Aussen)
                Tabelle_Berechnung_rechts.TextMatrix(19, 1) = FormatNumber(Bauteilauswertung.Dampf(17), 0)

                ' The inner surface temperature is the indoor temperature minus flux times RSI: 20
                ' - 5.80*0.13 = 19.25 in the example.
                Bauteilauswertung.Dampf(1) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * Bauteil.RSI))
                Tabelle_Berechnung_rechts.TextMatrix(3, 1) = FormatNumber(Bauteilauswertung.Dampf(1), 0)

                ' VB_Schrift_Temp = 0 enables the small numeric labels next to each point, drawn
                ' 10 px above the point they belong to.
                If VB_Schrift_Temp = 0 Then
                    Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(1), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_1.X + 2, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Bauteilauswertung.Dampf(1) * Faktor_Y_Akse) - 10)
                End If

                'Lambda Sprung Schicht Nr 1
                If Bauteil.Dicke(1) > 0 Then
                    ' Bauteilauswertung.Lambda(n) stores the layer's thermal resistance
                    ' Dicke/10000/Lambda, not the conductivity. A layer with Lambda 0 or less gets
                    ' 0 and so adds no temperature drop.
                    If Bauteil.Lambda(1) > 0 Then
                        Bauteilauswertung.Lambda(1) = (Bauteil.Dicke(1) / 10000) / (Bauteil.Lambda(1))
                    Else
                        Bauteilauswertung.Lambda(1) = 0
                    End If

                    ' The temperature at the outer face of layer 1 subtracts flux times the sum of
                    ' RSI and the resistances so far; every later block extends this sum by one
                    ' term. Example: 20 - 5.80*(0.13 + 5) = -9.77, which equals -10 + 5.80*0.04,
                    ' the outdoor temperature plus the drop across RSE.
                    Bauteilauswertung.Dampf(2) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1))))
                    ' Red segment across layer 1, drawn straight from the inner-face value to the
                    ' outer-face value; inside a layer the curve is linear in the s_d-scaled x.
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_1.X, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Bauteilauswertung.Dampf(1) * Faktor_Y_Akse), Bauteil_Rechteck_1.X + Bauteil_Rechteck_1.Width, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Bauteilauswertung.Dampf(2) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(4, 1) = FormatNumber(Bauteilauswertung.Dampf(2), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(2), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_1.X + Bauteil_Rechteck_1.Width + 2, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Bauteilauswertung.Dampf(2) * Faktor_Y_Akse) - 10)
                    End If
                    ' Records layer 1 as the last layer with thickness so far. Each later block
                    ' overwrites this with its own number, and after the fifteenth block it
                    ' selects the column-1 row that receives Dampf(16).
                    Temp_Anzahl_zaehler_1 = 1

                    ' The short red curve in the 20 px gap between the pressure axis and the wall
                    ' links the indoor-air value Dampf(0) to the inner-surface value Dampf(1). It
                    ' is drawn only when layer 1 has thickness.
                    Dim I_Schritt As Single = 6
                    Dim I_Diff As Single

                    'Schichten
                    Dim I_Temp_Druck_Y_Position_1(4) As Single
                    'Startdruck



                    I_Temp_Druck_Y_Position_1(1) = Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Bauteilauswertung.Dampf(0) * Faktor_Y_Akse)
                    'Enddruck
                    I_Temp_Druck_Y_Position_1(4) = Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Bauteilauswertung.Dampf(1) * Faktor_Y_Akse)
                    'Differenz zw. Start und Ende in 6 Teilen berechnet

                    I_Diff = (I_Temp_Druck_Y_Position_1(4) - I_Temp_Druck_Y_Position_1(1)) / I_Schritt
                    ' The vertical difference is cut into sixths, and the inner points are placed
                    ' at 3/6 and 5/6 of it, at x steps of 6 px, 6 px and the remaining 8 px. The
                    ' curve therefore falls steeply first and flattens towards the wall. Example:
                    ' y 100 to 130 gives points at 100, 115, 125 and 130.
                    I_Temp_Druck_Y_Position_1(2) = I_Temp_Druck_Y_Position_1(1) + (I_Diff * 3)
                    I_Temp_Druck_Y_Position_1(3) = I_Temp_Druck_Y_Position_1(1) + (I_Diff * 5)

                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_1.X - 20, I_Temp_Druck_Y_Position_1(1), Bauteil_Rechteck_1.X - 20 + 1 * I_Schritt, I_Temp_Druck_Y_Position_1(2))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_1.X - 20 + 1 * I_Schritt, I_Temp_Druck_Y_Position_1(2), Bauteil_Rechteck_1.X - 20 + 2 * I_Schritt, I_Temp_Druck_Y_Position_1(3))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_1.X - 20 + 2 * I_Schritt, I_Temp_Druck_Y_Position_1(3), Bauteil_Rechteck_1.X, I_Temp_Druck_Y_Position_1(4))

                Else
                    ' A layer with Dicke 0 carries the previous value forward and adds no
                    ' resistance. The next block therefore starts from the right value, and no red
                    ' segment, table cell or label is produced for the empty layer.
                    Bauteilauswertung.Dampf(2) = Bauteilauswertung.Dampf(1) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(1) = 0
                End If

                'Lambda Sprung Schicht Nr 2
                If Bauteil.Dicke(2) > 0 Then
                    If Bauteil.Lambda(2) > 0 Then
                        Bauteilauswertung.Lambda(2) = (Bauteil.Dicke(2) / 10000) / (Bauteil.Lambda(2))
                    Else
                        Bauteilauswertung.Lambda(2) = 0
                    End If

                    ' Same pattern as layer 1, with the resistances of layers 1 and 2 summed. The
                    ' segment starts at Dampf(2): the end of layer 1, or the carried value if
                    ' layer 1 was empty.
                    Bauteilauswertung.Dampf(3) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2))))
                    ' The rounded rectangle X and Width are used as segment ends, so each red
                    ' segment starts and stops exactly on the drawn layer borders.
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_2.X, Bauteil_Rechteck_2.Y + Bauteil_Rechteck_2.Height - (Bauteilauswertung.Dampf(2) * Faktor_Y_Akse), Bauteil_Rechteck_2.X + Bauteil_Rechteck_2.Width, Bauteil_Rechteck_2.Y + Bauteil_Rechteck_2.Height - (Bauteilauswertung.Dampf(3) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(5, 1) = FormatNumber(Bauteilauswertung.Dampf(3), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(3), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_2.X + Bauteil_Rechteck_2.Width + 2, Bauteil_Rechteck_2.Y + Bauteil_Rechteck_2.Height - (Bauteilauswertung.Dampf(3) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 2
                Else
                    Bauteilauswertung.Dampf(3) = Bauteilauswertung.Dampf(2) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(2) = 0
                End If

                'Lambda Sprung Schicht Nr 3
                If Bauteil.Dicke(3) > 0 Then
                    If Bauteil.Lambda(3) > 0 Then
                        Bauteilauswertung.Lambda(3) = (Bauteil.Dicke(3) / 10000) / (Bauteil.Lambda(3))
                    Else
                        Bauteilauswertung.Lambda(3) = 0
                    End If

                    ' Layer 3 adds its resistance to the running sum. Each further block up to
                    ' layer 15 does the same, so Dampf(n+1) always ends up at the outer face of
                    ' layer n.
                    Bauteilauswertung.Dampf(4) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_3.X, Bauteil_Rechteck_3.Y + Bauteil_Rechteck_3.Height - (Bauteilauswertung.Dampf(3) * Faktor_Y_Akse), Bauteil_Rechteck_3.X + Bauteil_Rechteck_3.Width, Bauteil_Rechteck_3.Y + Bauteil_Rechteck_3.Height - (Bauteilauswertung.Dampf(4) * Faktor_Y_Akse))
                    Tabelle_Berechnung_rechts.TextMatrix(6, 1) = FormatNumber(Bauteilauswertung.Dampf(4), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(4), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_3.X + Bauteil_Rechteck_3.Width + 2, Bauteil_Rechteck_3.Y + Bauteil_Rechteck_3.Height - (Bauteilauswertung.Dampf(4) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 3
                Else
                    Bauteilauswertung.Dampf(4) = Bauteilauswertung.Dampf(3) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(3) = 0
                End If

                'Lambda Sprung Schicht Nr 4
                If Bauteil.Dicke(4) > 0 Then
                    If Bauteil.Lambda(4) > 0 Then
                        Bauteilauswertung.Lambda(4) = (Bauteil.Dicke(4) / 10000) / (Bauteil.Lambda(4))
                    Else
                        Bauteilauswertung.Lambda(4) = 0
                    End If

                    Bauteilauswertung.Dampf(5) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_4.X, Bauteil_Rechteck_4.Y + Bauteil_Rechteck_4.Height - (Bauteilauswertung.Dampf(4) * Faktor_Y_Akse), Bauteil_Rechteck_4.X + Bauteil_Rechteck_4.Width, Bauteil_Rechteck_4.Y + Bauteil_Rechteck_4.Height - (Bauteilauswertung.Dampf(5) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(7, 1) = FormatNumber(Bauteilauswertung.Dampf(5), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(5), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_4.X + Bauteil_Rechteck_4.Width + 2, Bauteil_Rechteck_4.Y + Bauteil_Rechteck_4.Height - (Bauteilauswertung.Dampf(5) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 4
                Else
                    Bauteilauswertung.Dampf(5) = Bauteilauswertung.Dampf(4) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(4) = 0
                End If

                'Lambda Sprung Schicht Nr 5
                If Bauteil.Dicke(5) > 0 Then
                    If Bauteil.Lambda(5) > 0 Then
                        Bauteilauswertung.Lambda(5) = (Bauteil.Dicke(5) / 10000) / (Bauteil.Lambda(5))
                    Else
                        Bauteilauswertung.Lambda(5) = 0
                    End If

                    Bauteilauswertung.Dampf(6) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_5.X, Bauteil_Rechteck_5.Y + Bauteil_Rechteck_5.Height - (Bauteilauswertung.Dampf(5) * Faktor_Y_Akse), Bauteil_Rechteck_5.X + Bauteil_Rechteck_5.Width, Bauteil_Rechteck_5.Y + Bauteil_Rechteck_5.Height - (Bauteilauswertung.Dampf(6) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(8, 1) = FormatNumber(Bauteilauswertung.Dampf(6), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(6), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_5.X + Bauteil_Rechteck_5.Width + 2, Bauteil_Rechteck_5.Y + Bauteil_Rechteck_5.Height - (Bauteilauswertung.Dampf(6) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 5
                Else
                    Bauteilauswertung.Dampf(6) = Bauteilauswertung.Dampf(5) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(5) = 0
                End If

                'Lambda Sprung Schicht Nr 6
                If Bauteil.Dicke(6) > 0 Then
                    If Bauteil.Lambda(6) > 0 Then
                        Bauteilauswertung.Lambda(6) = (Bauteil.Dicke(6) / 10000) / (Bauteil.Lambda(6))
                    Else
                        Bauteilauswertung.Lambda(6) = 0
                    End If

                    Bauteilauswertung.Dampf(7) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_6.X, Bauteil_Rechteck_6.Y + Bauteil_Rechteck_6.Height - (Bauteilauswertung.Dampf(6) * Faktor_Y_Akse), Bauteil_Rechteck_6.X + Bauteil_Rechteck_6.Width, Bauteil_Rechteck_6.Y + Bauteil_Rechteck_6.Height - (Bauteilauswertung.Dampf(7) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(9, 1) = FormatNumber(Bauteilauswertung.Dampf(7), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(7), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_6.X + Bauteil_Rechteck_6.Width + 2, Bauteil_Rechteck_6.Y + Bauteil_Rechteck_6.Height - (Bauteilauswertung.Dampf(7) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 6
                Else
                    Bauteilauswertung.Dampf(7) = Bauteilauswertung.Dampf(6) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(6) = 0
                End If

                'Lambda Sprung Schicht Nr 7
                If Bauteil.Dicke(7) > 0 Then
                    If Bauteil.Lambda(7) > 0 Then
                        Bauteilauswertung.Lambda(7) = (Bauteil.Dicke(7) / 10000) / (Bauteil.Lambda(7))
                    Else
                        Bauteilauswertung.Lambda(7) = 0
                    End If

                    ' As in every block, the new red value is written to table row n+3 and, with
                    ' VB_Schrift_Temp = 0, labelled 2 px right of the layer's right edge.
                    Bauteilauswertung.Dampf(8) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_7.X, Bauteil_Rechteck_7.Y + Bauteil_Rechteck_7.Height - (Bauteilauswertung.Dampf(7) * Faktor_Y_Akse), Bauteil_Rechteck_7.X + Bauteil_Rechteck_7.Width, Bauteil_Rechteck_7.Y + Bauteil_Rechteck_7.Height - (Bauteilauswertung.Dampf(8) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(10, 1) = FormatNumber(Bauteilauswertung.Dampf(8), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(8), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_7.X + Bauteil_Rechteck_7.Width + 2, Bauteil_Rechteck_7.Y + Bauteil_Rechteck_7.Height - (Bauteilauswertung.Dampf(8) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 7
                Else
                    Bauteilauswertung.Dampf(8) = Bauteilauswertung.Dampf(7) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(7) = 0
                End If

                'Lambda Sprung Schicht Nr 8
                If Bauteil.Dicke(8) > 0 Then
                    If Bauteil.Lambda(8) > 0 Then
                        Bauteilauswertung.Lambda(8) = (Bauteil.Dicke(8) / 10000) / (Bauteil.Lambda(8))
                    Else
                        Bauteilauswertung.Lambda(8) = 0
                    End If

                    Bauteilauswertung.Dampf(9) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_8.X, Bauteil_Rechteck_8.Y + Bauteil_Rechteck_8.Height - (Bauteilauswertung.Dampf(8) * Faktor_Y_Akse), Bauteil_Rechteck_8.X + Bauteil_Rechteck_8.Width, Bauteil_Rechteck_8.Y + Bauteil_Rechteck_8.Height - (Bauteilauswertung.Dampf(9) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(11, 1) = FormatNumber(Bauteilauswertung.Dampf(9), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(9), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_8.X + Bauteil_Rechteck_8.Width + 2, Bauteil_Rechteck_8.Y + Bauteil_Rechteck_8.Height - (Bauteilauswertung.Dampf(9) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 8
                Else
                    Bauteilauswertung.Dampf(9) = Bauteilauswertung.Dampf(8) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(8) = 0
                End If

                'Lambda Sprung Schicht Nr 9
                If Bauteil.Dicke(9) > 0 Then
                    If Bauteil.Lambda(9) > 0 Then
                        Bauteilauswertung.Lambda(9) = (Bauteil.Dicke(9) / 10000) / (Bauteil.Lambda(9))
                    Else
                        Bauteilauswertung.Lambda(9) = 0
                    End If
                    Bauteilauswertung.Dampf(10) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_9.X, Bauteil_Rechteck_9.Y + Bauteil_Rechteck_9.Height - (Bauteilauswertung.Dampf(9) * Faktor_Y_Akse), Bauteil_Rechteck_9.X + Bauteil_Rechteck_9.Width, Bauteil_Rechteck_9.Y + Bauteil_Rechteck_9.Height - (Bauteilauswertung.Dampf(10) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(12, 1) = FormatNumber(Bauteilauswertung.Dampf(10), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(10), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_9.X + Bauteil_Rechteck_9.Width + 2, Bauteil_Rechteck_9.Y + Bauteil_Rechteck_9.Height - (Bauteilauswertung.Dampf(10) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 9
                Else
                    Bauteilauswertung.Dampf(10) = Bauteilauswertung.Dampf(9) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(9) = 0
                End If

                'Lambda Sprung Schicht Nr 10
                If Bauteil.Dicke(10) > 0 Then
                    If Bauteil.Lambda(10) > 0 Then
                        Bauteilauswertung.Lambda(10) = (Bauteil.Dicke(10) / 10000) / (Bauteil.Lambda(10))
                    Else
                        Bauteilauswertung.Lambda(10) = 0
                    End If
                    Bauteilauswertung.Dampf(11) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_10.X, Bauteil_Rechteck_10.Y + Bauteil_Rechteck_10.Height - (Bauteilauswertung.Dampf(10) * Faktor_Y_Akse), Bauteil_Rechteck_10.X + Bauteil_Rechteck_10.Width, Bauteil_Rechteck_10.Y + Bauteil_Rechteck_10.Height - (Bauteilauswertung.Dampf(11) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(13, 1) = FormatNumber(Bauteilauswertung.Dampf(11), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(11), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_10.X + Bauteil_Rechteck_10.Width + 2, Bauteil_Rechteck_10.Y + Bauteil_Rechteck_10.Height - (Bauteilauswertung.Dampf(11) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 10
                Else
                    Bauteilauswertung.Dampf(11) = Bauteilauswertung.Dampf(10) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(10) = 0
                End If

                'Lambda Sprung Schicht Nr 11
                If Bauteil.Dicke(11) > 0 Then
                    If Bauteil.Lambda(11) > 0 Then
                        Bauteilauswertung.Lambda(11) = (Bauteil.Dicke(11) / 10000) / (Bauteil.Lambda(11))
                    Else
                        Bauteilauswertung.Lambda(11) = 0
                    End If
                    Bauteilauswertung.Dampf(12) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_11.X, Bauteil_Rechteck_11.Y + Bauteil_Rechteck_11.Height - (Bauteilauswertung.Dampf(11) * Faktor_Y_Akse), Bauteil_Rechteck_11.X + Bauteil_Rechteck_11.Width, Bauteil_Rechteck_11.Y + Bauteil_Rechteck_11.Height - (Bauteilauswertung.Dampf(12) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(14, 1) = FormatNumber(Bauteilauswertung.Dampf(12), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(12), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_11.X + Bauteil_Rechteck_11.Width + 2, Bauteil_Rechteck_11.Y + Bauteil_Rechteck_11.Height - (Bauteilauswertung.Dampf(12) * Faktor_Y_Akse) - 10)
                    End If
                    Temp_Anzahl_zaehler_1 = 11
                Else
                    Bauteilauswertung.Dampf(12) = Bauteilauswertung.Dampf(11) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(11) = 0
                End If

                'Lambda Sprung Schicht Nr 12
                If Bauteil.Dicke(12) > 0 Then
                    If Bauteil.Lambda(12) > 0 Then
                        Bauteilauswertung.Lambda(12) = (Bauteil.Dicke(12) / 10000) / (Bauteil.Lambda(12))
                    Else
                        Bauteilauswertung.Lambda(12) = 0
                    End If
                    Bauteilauswertung.Dampf(13) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_12.X, Bauteil_Rechteck_12.Y + Bauteil_Rechteck_12.Height - (Bauteilauswertung.Dampf(12) * Faktor_Y_Akse), Bauteil_Rechteck_12.X + Bauteil_Rechteck_12.Width, Bauteil_Rechteck_12.Y + Bauteil_Rechteck_12.Height - (Bauteilauswertung.Dampf(13) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(15, 1) = FormatNumber(Bauteilauswertung.Dampf(13), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(13), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_12.X + Bauteil_Rechteck_12.Width + 2, Bauteil_Rechteck_12.Y + Bauteil_Rechteck_12.Height - (Bauteilauswertung.Dampf(13) * Faktor_Y_Akse) - 10)
                    End If

                    Temp_Anzahl_zaehler_1 = 12
                Else
                    Bauteilauswertung.Dampf(13) = Bauteilauswertung.Dampf(12) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(12) = 0
                End If

                'Lambda Sprung Schicht Nr 13
                If Bauteil.Dicke(13) > 0 Then
                    If Bauteil.Lambda(13) > 0 Then
                        Bauteilauswertung.Lambda(13) = (Bauteil.Dicke(13) / 10000) / (Bauteil.Lambda(13))
                    Else
                        Bauteilauswertung.Lambda(13) = 0
                    End If
                    Bauteilauswertung.Dampf(14) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_13.X, Bauteil_Rechteck_13.Y + Bauteil_Rechteck_13.Height - (Bauteilauswertung.Dampf(13) * Faktor_Y_Akse), Bauteil_Rechteck_13.X + Bauteil_Rechteck_13.Width, Bauteil_Rechteck_13.Y + Bauteil_Rechteck_13.Height - (Bauteilauswertung.Dampf(14) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(16, 1) = FormatNumber(Bauteilauswertung.Dampf(14), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(14), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_13.X + Bauteil_Rechteck_13.Width + 2, Bauteil_Rechteck_13.Y + Bauteil_Rechteck_13.Height - (Bauteilauswertung.Dampf(14) * Faktor_Y_Akse) - 10)
                    End If

                    Temp_Anzahl_zaehler_1 = 13
                Else
                    Bauteilauswertung.Dampf(14) = Bauteilauswertung.Dampf(13) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(13) = 0
                End If

                'Lambda Sprung Schicht Nr 14
                If Bauteil.Dicke(14) > 0 Then
                    If Bauteil.Lambda(14) > 0 Then
                        Bauteilauswertung.Lambda(14) = (Bauteil.Dicke(14) / 10000) / (Bauteil.Lambda(14))
                    Else
                        Bauteilauswertung.Lambda(14) = 0
                    End If
                    Bauteilauswertung.Dampf(15) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14))))
                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_14.X, Bauteil_Rechteck_14.Y + Bauteil_Rechteck_14.Height - (Bauteilauswertung.Dampf(14) * Faktor_Y_Akse), Bauteil_Rechteck_14.X + Bauteil_Rechteck_14.Width, Bauteil_Rechteck_14.Y + Bauteil_Rechteck_14.Height - (Bauteilauswertung.Dampf(15) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(17, 1) = FormatNumber(Bauteilauswertung.Dampf(15), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(15), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_14.X + Bauteil_Rechteck_14.Width + 2, Bauteil_Rechteck_14.Y + Bauteil_Rechteck_14.Height - (Bauteilauswertung.Dampf(15) * Faktor_Y_Akse) - 10)
                    End If

                    Temp_Anzahl_zaehler_1 = 14
                Else
                    Bauteilauswertung.Dampf(15) = Bauteilauswertung.Dampf(14) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(14) = 0
                End If

                'Lambda Sprung Schicht Nr 15
                If Bauteil.Dicke(15) > 0 Then
                    If Bauteil.Lambda(15) > 0 Then
                        Bauteilauswertung.Lambda(15) = (Bauteil.Dicke(15) / 10000) / (Bauteil.Lambda(15))
                    Else
                        Bauteilauswertung.Lambda(15) = 0
                    End If
                    ' The sum now holds all fifteen layer resistances. Empty layers only copy
                    ' their predecessor, so Dampf(16) is the value at the outer face of the last
                    ' layer that has thickness.
                    Bauteilauswertung.Dampf(16) = Wert_DampfDruck(Bauteil.Tau_Temp_Innen - (Temp_Diff_Temperatur * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14) + Bauteilauswertung.Lambda(15))))

                    Zeichne_Tau.DrawLine(Stift_Rot_Dick, Bauteil_Rechteck_15.X, Bauteil_Rechteck_15.Y + Bauteil_Rechteck_15.Height - (Bauteilauswertung.Dampf(15) * Faktor_Y_Akse), Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width, Bauteil_Rechteck_15.Y + Bauteil_Rechteck_15.Height - (Bauteilauswertung.Dampf(16) * Faktor_Y_Akse))

                    Tabelle_Berechnung_rechts.TextMatrix(18, 1) = FormatNumber(Bauteilauswertung.Dampf(16), 0)

                    If VB_Schrift_Temp = 0 Then
                        Zeichne_Tau.DrawString(FormatNumber(Bauteilauswertung.Dampf(16), 0), Schrift_Temp, Brushes.Red, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width + 2, Bauteil_Rechteck_15.Y + Bauteil_Rechteck_15.Height - (Bauteilauswertung.Dampf(16) * Faktor_Y_Akse) - 10)
                    End If

                    ' After this block Temp_Anzahl_zaehler_1 names the last layer with thickness.
                    ' The statement after the If writes Dampf(16) into that layer's row, 3 higher
                    ' than its number, in column 1; because of the carry-forward rule this repeats
                    ' the value already shown there.
                    Temp_Anzahl_zaehler_1 = 15
                Else
                    Bauteilauswertung.Dampf(16) = Bauteilauswertung.Dampf(15) 'bei Lambda=0 bleibt T und WSD Verlauf gleich
                    Bauteilauswertung.Lambda(15) = 0
                End If

                'Return Temp Min aussen eintragen WSD Ps
                Tabelle_Berechnung_rechts.TextMatrix(Temp_Anzahl_zaehler_1 + 3, 1) = FormatNumber(Bauteilauswertung.Dampf(16), 0)

                ' Temp_Begin_in_bis_aus(n) holds the s_d of layer n in metres, with index 0 the
                ' total. Temp_Begin_in_bis_aus_korr(n) holds the s_d still lying between the outer
                ' face of layer n and the outside.
                Dim Temp_Begin_in_bis_aus(15) As Single
                Dim Temp_Begin_in_bis_aus_korr(15) As Single

                'einfache äussere Diffusionswiderstandzahl errechnen und in Tabelle schreiben
                Dim Temp_Zeile_Tabelle As Single

                ' Dampf_Fehler is cleared for indices 0 to 15 before the clamp checks below set a
                ' 1 where the green value has to be lowered. Flags from a previous call therefore
                ' do not carry over.
                Temp_Anzahl_1 = 0
                Do Until Temp_Anzahl_1 > 15
                    Dampf_Fehler(Temp_Anzahl_1) = 0
                    Temp_Anzahl_1 = Temp_Anzahl_1 + 1
                Loop

                ' The outdoor and indoor pressures of the green line are the relative humidity in
                ' percent, divided by 100, times the value Wert_DampfDruck returns for the air
                ' temperature. Example: 50 % and a returned value of 2340 give 1170.
                Temp_Begin_aus = Bauteil.Tau_Feucht_Aussen / 100 * Wert_DampfDruck(Bauteil.Tau_Temp_Aussen)
                Temp_Begin_in = Bauteil.Tau_Feucht_Innen / 100 * Wert_DampfDruck(Bauteil.Tau_Temp_Innen)

                'Dicke inkl. Widerstandzahl eq
                Temp_Begin_in_bis_aus(1) = Bauteil.Dicke(1) * Bauteil.Mue_Min(1) / 10000
                ' Per-layer s_d in metres: Dicke 2000 with Mue_Min 5 gives 2000*5/10000 = 1.0 m,
                ' and Dicke 300 with Mue_Min 1000 gives 30 m. Empty layers give 0.
                Temp_Begin_in_bis_aus(2) = Bauteil.Dicke(2) * Bauteil.Mue_Min(2) / 10000
                Temp_Begin_in_bis_aus(3) = Bauteil.Dicke(3) * Bauteil.Mue_Min(3) / 10000
                Temp_Begin_in_bis_aus(4) = Bauteil.Dicke(4) * Bauteil.Mue_Min(4) / 10000
                Temp_Begin_in_bis_aus(5) = Bauteil.Dicke(5) * Bauteil.Mue_Min(5) / 10000
                Temp_Begin_in_bis_aus(6) = Bauteil.Dicke(6) * Bauteil.Mue_Min(6) / 10000
                Temp_Begin_in_bis_aus(7) = Bauteil.Dicke(7) * Bauteil.Mue_Min(7) / 10000
                Temp_Begin_in_bis_aus(8) = Bauteil.Dicke(8) * Bauteil.Mue_Min(8) / 10000
                Temp_Begin_in_bis_aus(9) = Bauteil.Dicke(9) * Bauteil.Mue_Min(9) / 10000
                Temp_Begin_in_bis_aus(10) = Bauteil.Dicke(10) * Bauteil.Mue_Min(10) / 10000
                Temp_Begin_in_bis_aus(11) = Bauteil.Dicke(11) * Bauteil.Mue_Min(11) / 10000
                Temp_Begin_in_bis_aus(12) = Bauteil.Dicke(12) * Bauteil.Mue_Min(12) / 10000
                Temp_Begin_in_bis_aus(13) = Bauteil.Dicke(13) * Bauteil.Mue_Min(13) / 10000
                Temp_Begin_in_bis_aus(14) = Bauteil.Dicke(14) * Bauteil.Mue_Min(14) / 10000
                Temp_Begin_in_bis_aus(15) = Bauteil.Dicke(15) * Bauteil.Mue_Min(15) / 10000

                ' Total s_d over the fixed fifteen layers. It equals Summe_s_eq / 10000 when
                ' Schichten_max covers the same layers.
                Temp_Begin_in_bis_aus(0) = Temp_Begin_in_bis_aus(1) +
                                           Temp_Begin_in_bis_aus(2) +
                                           Temp_Begin_in_bis_aus(3) +
                                           Temp_Begin_in_bis_aus(4) +
                                           Temp_Begin_in_bis_aus(5) +
                                           Temp_Begin_in_bis_aus(6) +
                                           Temp_Begin_in_bis_aus(7) +
                                           Temp_Begin_in_bis_aus(8) +
                                           Temp_Begin_in_bis_aus(9) +
                                           Temp_Begin_in_bis_aus(10) +
                                           Temp_Begin_in_bis_aus(11) +
                                           Temp_Begin_in_bis_aus(12) +
                                           Temp_Begin_in_bis_aus(13) +
                                           Temp_Begin_in_bis_aus(14) +
                                           Temp_Begin_in_bis_aus(15)


                'Dicken von oben her einzelnd immer von total abziehen, immer dies eintragen, um von 0 p anzufangen und bei x p aufzuhören
                'Z.B. 1. Feld =100 2. Feld = 0 usw.


                Temp_Begin_in_bis_aus_korr(1) = Temp_Begin_in_bis_aus(0) - Temp_Begin_in_bis_aus(1)
                ' Each remainder subtracts the cumulative s_d up to and including layer n from the
                ' total. Example: layer values of 0.2, 1.0 and 0.3 m give a total of 1.5 and
                ' remainders 1.3, 0.3 and 0 for layers 1, 2 and 3; all later remainders are 0.
                Temp_Begin_in_bis_aus_korr(2) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2))
                Temp_Begin_in_bis_aus_korr(3) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3))
                Temp_Begin_in_bis_aus_korr(4) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4))
                Temp_Begin_in_bis_aus_korr(5) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5))
                Temp_Begin_in_bis_aus_korr(6) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6))
                Temp_Begin_in_bis_aus_korr(7) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7))
                Temp_Begin_in_bis_aus_korr(8) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8))
                Temp_Begin_in_bis_aus_korr(9) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9))
                Temp_Begin_in_bis_aus_korr(10) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9) + Temp_Begin_in_bis_aus(10))
                Temp_Begin_in_bis_aus_korr(11) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9) + Temp_Begin_in_bis_aus(10) + Temp_Begin_in_bis_aus(11))
                Temp_Begin_in_bis_aus_korr(12) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9) + Temp_Begin_in_bis_aus(10) + Temp_Begin_in_bis_aus(11) + Temp_Begin_in_bis_aus(12))
                Temp_Begin_in_bis_aus_korr(13) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9) + Temp_Begin_in_bis_aus(10) + Temp_Begin_in_bis_aus(11) + Temp_Begin_in_bis_aus(12) + Temp_Begin_in_bis_aus(13))
                Temp_Begin_in_bis_aus_korr(14) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9) + Temp_Begin_in_bis_aus(10) + Temp_Begin_in_bis_aus(11) + Temp_Begin_in_bis_aus(12) + Temp_Begin_in_bis_aus(13) + Temp_Begin_in_bis_aus(14))
                Temp_Begin_in_bis_aus_korr(15) = Temp_Begin_in_bis_aus(0) - (Temp_Begin_in_bis_aus(1) + Temp_Begin_in_bis_aus(2) + Temp_Begin_in_bis_aus(3) + Temp_Begin_in_bis_aus(4) + Temp_Begin_in_bis_aus(5) + Temp_Begin_in_bis_aus(6) + Temp_Begin_in_bis_aus(7) + Temp_Begin_in_bis_aus(8) + Temp_Begin_in_bis_aus(9) + Temp_Begin_in_bis_aus(10) + Temp_Begin_in_bis_aus(11) + Temp_Begin_in_bis_aus(12) + Temp_Begin_in_bis_aus(13) + Temp_Begin_in_bis_aus(14) + Temp_Begin_in_bis_aus(15))

                'initialer Verlauf WSD
                Zeichne_Tau.DrawLine(Stift_rot_gerissen, Bauteil_Rechteck_1.X, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Begin_in * Faktor_Y_Akse), Bauteil_Rechteck_gesamt.X + Bauteil_Rechteck_gesamt.Width, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Begin_aus * Faktor_Y_Akse))

                ' The dotted red line drawn just above runs straight from p_i at the inner face to
                ' p_e at the outer face, with no condensation taken into account. Because x is
                ' scaled by s_d, this straight line is the profile the green line follows wherever
                ' nothing is clamped. The arrays below collect the vertices of the green line: x
                ' in pixels and y in Pa.
                ' Temp_Psw_Aktuell(n) is the green value at the outer face of layer n, and index 0
                ' is the inner surface.
                Dim Temp_Psw_Aktuell(15) As Single
                ' Temp_Zeile below is the next free vertex slot. Only the indoor start, clamped
                ' interfaces and the outdoor end become vertices; unclamped interfaces are not
                ' stored.
                Dim Temp_Dampf_Druck_y(15) As Single
                Dim Temp_Dampf_Druck_x(15) As Single

                Dim Temp_Zeile As Single
                ' Starts at 0, so the indoor point becomes vertex 0.
                Temp_Zeile = 0
                'Leerzeilen überspringen, wenn Schichten zuwenig eingegeben wurden: ZähleTempZeile
                Dim Zeilen_Zaehler As Single = 23

                ' Heading of the condensation list at legend row 22 (Y + 264). Zeilen_Zaehler then
                ' advances, so each later message goes one 12 px row lower; it advances whether or
                ' not the legend is shown.
                If VB_Legende = 1 Then
                    Zeichne_Tau.DrawString(My.MySettings.Default.Beschriftung_Feuchtigkeit_am, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))

                End If
                Zeilen_Zaehler = Zeilen_Zaehler + 1

                ' Flat green stub across the 20 px gap left of the wall, at the indoor pressure.
                ' It is drawn separately from the polyline, which starts at the wall face.
                Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_1.X - 20, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Begin_in * Faktor_Y_Akse), Bauteil_Rechteck_1.X, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Begin_in * Faktor_Y_Akse))

                ' Column 2 of the table receives the green values in the same row layout as column
                ' 1. Row 2 holds the indoor value, row 3 the inner surface, rows 4 to 18 the outer
                ' faces of layers 1 to 15, and row 19 the outdoor value.
                Tabelle_Berechnung_rechts.TextMatrix(2, 2) = FormatNumber(Temp_Begin_in, 0)
                If VB_Schrift_Temp = 0 Then
                    Zeichne_Tau.DrawString(FormatNumber(Temp_Begin_in, 0), Schrift_Temp, Brushes.Green, Bauteil_Rechteck_1.X + 2, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Begin_in * Faktor_Y_Akse) - 10)
                End If


                ' Berechnung_Druck_Pi, Berechnung_Druck_Psw(0 to 15) and Berechnung_Druck_Pe
                ' receive the indoor, interface and outdoor green values, so they can be read
                ' outside this method.
                Berechnung_Druck_Pi = Temp_Begin_in

                ' First vertex: the indoor pressure at the inner wall face.
                Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Begin_in
                Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_1.X

                Temp_Zeile = Temp_Zeile + 1

                ' If the indoor pressure is above the red value at the inner surface, the green
                ' line drops vertically at the wall face to that value. This adds a second vertex
                ' at the same x, sets Dampf_Fehler(0), and adds a legend message and a marker.
                If Temp_Begin_in > Bauteilauswertung.Dampf(1) Then

                    Temp_Psw_Aktuell(0) = Bauteilauswertung.Dampf(1)

                    Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(0)
                    Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_1.X

                    Temp_Zeile = Temp_Zeile + 1

                    If VB_Legende = 1 Then
                        Zeichne_Tau.DrawString(My.MySettings.Default.Beschriftung_An_der_Wandinnenseite, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                    End If

                    Dampf_Fehler(0) = 1

                    ' Marker: a green triangle with its tip on the top edge of the wall at the
                    ' interface and a 20 px base 6 px above it. The same shape is drawn at each
                    ' clamped interface below.
                    Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_1.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_1.X - 10, Bauteil_Rechteck_1.Y - 6)
                    Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_1.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_1.X + 10, Bauteil_Rechteck_1.Y - 6)
                    Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_1.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_1.X + 10, Bauteil_Rechteck_1.Y - 6)

                    ' Moves the next legend message one row down; this is done only for clamps, so
                    ' messages stack without gaps.
                    Zeilen_Zaehler = Zeilen_Zaehler + 1

                    'Druck
                    Berechnung_Druck_Psw(0) = Temp_Psw_Aktuell(0)
                Else
                    ' No clamp: the inner-surface green value equals the indoor value.
                    Temp_Psw_Aktuell(0) = Temp_Begin_in
                    Berechnung_Druck_Psw(0) = Temp_Begin_in
                End If

                ' Row 3 shows the inner-surface green value after any clamp.
                Tabelle_Berechnung_rechts.TextMatrix(3, 2) = FormatNumber(Temp_Psw_Aktuell(0), 0)

                If Bauteil.Dicke(1) > 0 Then

                    ' Druck_Korr receives the pressure where the layer begins, the outdoor
                    ' pressure, the s_d still lying between that start and outside, and the
                    ' layer's own s_d. Its result is taken as the green value at the layer's outer
                    ' face. For layer 1 the start is Temp_Begin_in and the remaining s_d is the
                    ' whole total.
                    Temp_Psw_Aktuell(1) = Druck_Korr(Temp_Begin_in, Temp_Begin_aus, Temp_Begin_in_bis_aus(0), Temp_Begin_in_bis_aus(1))

                    If Temp_Psw_Aktuell(1) > Bauteilauswertung.Dampf(2) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(1) = Bauteilauswertung.Dampf(2)

                        ' Clamp at the interface between layers 1 and 2. The value is cut to
                        ' Dampf(2) and becomes a vertex at the left edge of rectangle 2, the
                        ' rounded outer face of layer 1.
                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(1)

                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_2.X

                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 1 " & My.Settings.Beschriftung_zu_Schicht & " 2", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        ' Dampf_Fehler(n) = 1 marks a clamp at the outer face of layer n; index 0
                        ' marks the inner surface.
                        Dampf_Fehler(1) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_2.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_2.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_2.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_2.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_2.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_2.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    ' The table cell and Berechnung_Druck_Psw(1) receive the value after any
                    ' clamp, the same value the next layer starts from.
                    Tabelle_Berechnung_rechts.TextMatrix(4, 2) = FormatNumber(Temp_Psw_Aktuell(1), 0)

                    Berechnung_Druck_Psw(1) = Temp_Psw_Aktuell(1)

                    ' Temp_Zeile_Tabelle tracks the last layer with thickness, as
                    ' Temp_Anzahl_zaehler_1 does for the red values. After layer 15 it picks the
                    ' column-2 row that receives the outdoor value.
                    Temp_Zeile_Tabelle = 1

                Else
                    ' Layer 1 empty: the green value stays at the indoor value, and no vertex or
                    ' table cell is written.
                    Temp_Psw_Aktuell(1) = Temp_Begin_in
                    Berechnung_Druck_Psw(1) = Temp_Begin_in
                End If

                If Bauteil.Dicke(2) > 0 Then

                    ' From layer 2 on, the start is the previous green value, clamped or not, and
                    ' the remaining s_d is korr(n-1). After a clamp the line is therefore worked
                    ' out again from the lowered value toward the outdoor pressure, over the s_d
                    ' still ahead. Example: with 1.3 m ahead after a clamp at the end of layer 1,
                    ' layer 2 starts from the clamped pressure over those 1.3 m.
                    Temp_Psw_Aktuell(2) = Druck_Korr(Temp_Psw_Aktuell(1), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(1), Temp_Begin_in_bis_aus(2))

                    ' The check compares against Dampf(3), the red value at the outer face of
                    ' layer 2, so the clamp vertex belongs at the left edge of rectangle 3.
                    If Temp_Psw_Aktuell(2) > Bauteilauswertung.Dampf(3) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(2) = Bauteilauswertung.Dampf(3)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(2)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_3.X
                        Temp_Zeile = Temp_Zeile + 1

                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 2 " & My.Settings.Beschriftung_zu_Schicht & " 3", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(2) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_3.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_3.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_3.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_3.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_3.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_3.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1
                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(5, 2) = FormatNumber(Temp_Psw_Aktuell(2), 0)

                    Berechnung_Druck_Psw(2) = Temp_Psw_Aktuell(2)

                    Temp_Zeile_Tabelle = 2
                Else
                    ' Empty layer: as for the red curve, the green value is carried over, so the
                    ' next layer's Druck_Korr starts from the right pressure.
                    Temp_Psw_Aktuell(2) = Temp_Psw_Aktuell(1)
                    Berechnung_Druck_Psw(2) = Temp_Psw_Aktuell(1)
                End If
                'Schicht Nr 3
                If Bauteil.Dicke(3) > 0 Then

                    ' Layers 3 to 15 repeat the layer 2 block with their own indices. The outer
                    ' face of layer n is checked against Dampf(n+1), and a clamp vertex goes at
                    ' the left edge of rectangle n+1.
                    Temp_Psw_Aktuell(3) = Druck_Korr(Temp_Psw_Aktuell(2), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(2), Temp_Begin_in_bis_aus(3))

                    If Temp_Psw_Aktuell(3) > Bauteilauswertung.Dampf(4) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(3) = Bauteilauswertung.Dampf(4)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(3)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_4.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 3 " & My.Settings.Beschriftung_zu_Schicht & " 4", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(3) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_4.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_4.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_4.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_4.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_4.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_4.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(6, 2) = FormatNumber(Temp_Psw_Aktuell(3), 0)
                    Berechnung_Druck_Psw(3) = Temp_Psw_Aktuell(3)
                    Temp_Zeile_Tabelle = 3
                Else
                    Temp_Psw_Aktuell(3) = Temp_Psw_Aktuell(2)
                    Berechnung_Druck_Psw(3) = Temp_Psw_Aktuell(2)
                End If

                'Schicht Nr 4
                If Bauteil.Dicke(4) > 0 Then

                    ' Table row n+3 in column 2 and Berechnung_Druck_Psw(n) always receive the
                    ' final Temp_Psw_Aktuell(n) of the layer.
                    Temp_Psw_Aktuell(4) = Druck_Korr(Temp_Psw_Aktuell(3), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(3), Temp_Begin_in_bis_aus(4))

                    If Temp_Psw_Aktuell(4) > Bauteilauswertung.Dampf(5) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(4) = Bauteilauswertung.Dampf(5)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(4)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_5.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 4 " & My.Settings.Beschriftung_zu_Schicht & " 5", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(4) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_5.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_5.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_5.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_5.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_5.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_5.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(7, 2) = FormatNumber(Temp_Psw_Aktuell(4), 0)
                    Berechnung_Druck_Psw(4) = Temp_Psw_Aktuell(4)

                    Temp_Zeile_Tabelle = 4
                Else
                    Temp_Psw_Aktuell(4) = Temp_Psw_Aktuell(3)
                    Berechnung_Druck_Psw(4) = Temp_Psw_Aktuell(3)
                End If

                'Schicht Nr 5
                If Bauteil.Dicke(5) > 0 Then

                    Temp_Psw_Aktuell(5) = Druck_Korr(Temp_Psw_Aktuell(4), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(4), Temp_Begin_in_bis_aus(5))

                    If Temp_Psw_Aktuell(5) > Bauteilauswertung.Dampf(6) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(5) = Bauteilauswertung.Dampf(6)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(5)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_6.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 5 " & My.Settings.Beschriftung_zu_Schicht & " 6", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(5) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_6.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_6.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_6.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_6.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_6.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_6.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(8, 2) = FormatNumber(Temp_Psw_Aktuell(5), 0)
                    Berechnung_Druck_Psw(5) = Temp_Psw_Aktuell(5)

                    Temp_Zeile_Tabelle = 5
                Else
                    Temp_Psw_Aktuell(5) = Temp_Psw_Aktuell(4)
                    Berechnung_Druck_Psw(5) = Temp_Psw_Aktuell(4)
                End If

                'Schicht Nr 6
                If Bauteil.Dicke(6) > 0 Then

                    Temp_Psw_Aktuell(6) = Druck_Korr(Temp_Psw_Aktuell(5), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(5), Temp_Begin_in_bis_aus(6))

                    If Temp_Psw_Aktuell(6) > Bauteilauswertung.Dampf(7) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(6) = Bauteilauswertung.Dampf(7)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(6)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_7.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 6 " & My.Settings.Beschriftung_zu_Schicht & " 7", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(6) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_7.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_7.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_7.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_7.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_7.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_7.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(9, 2) = FormatNumber(Temp_Psw_Aktuell(6), 0)
                    Berechnung_Druck_Psw(6) = Temp_Psw_Aktuell(6)

                    Temp_Zeile_Tabelle = 6
                Else
                    Temp_Psw_Aktuell(6) = Temp_Psw_Aktuell(5)
                    Berechnung_Druck_Psw(6) = Temp_Psw_Aktuell(5)
                End If

                'Schicht Nr 7
                If Bauteil.Dicke(7) > 0 Then

                    ' Uses korr(6), the s_d beyond layer 6, as the distance still ahead of layer
                    ' 7's inner face.
                    Temp_Psw_Aktuell(7) = Druck_Korr(Temp_Psw_Aktuell(6), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(6), Temp_Begin_in_bis_aus(7))

                    If Temp_Psw_Aktuell(7) > Bauteilauswertung.Dampf(8) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(7) = Bauteilauswertung.Dampf(8)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(7)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_8.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 7 " & My.Settings.Beschriftung_zu_Schicht & " 8", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(7) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_8.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_8.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_8.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_8.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_8.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_8.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(10, 2) = FormatNumber(Temp_Psw_Aktuell(7), 0)
                    Berechnung_Druck_Psw(7) = Temp_Psw_Aktuell(7)
                    Temp_Zeile_Tabelle = 7
                Else
                    Temp_Psw_Aktuell(7) = Temp_Psw_Aktuell(6)
                    Berechnung_Druck_Psw(7) = Temp_Psw_Aktuell(6)
                End If
                'Schicht Nr 8
                If Bauteil.Dicke(8) > 0 Then

                    Temp_Psw_Aktuell(8) = Druck_Korr(Temp_Psw_Aktuell(7), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(7), Temp_Begin_in_bis_aus(8))

                    If Temp_Psw_Aktuell(8) > Bauteilauswertung.Dampf(9) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(8) = Bauteilauswertung.Dampf(9)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(8)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_9.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 8 " & My.Settings.Beschriftung_zu_Schicht & " 9", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If
                        Dampf_Fehler(8) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_9.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_9.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_9.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_9.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_9.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_9.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(11, 2) = FormatNumber(Temp_Psw_Aktuell(8), 0)
                    Berechnung_Druck_Psw(8) = Temp_Psw_Aktuell(8)

                    Temp_Zeile_Tabelle = 8
                Else
                    Temp_Psw_Aktuell(8) = Temp_Psw_Aktuell(7)
                    Berechnung_Druck_Psw(8) = Temp_Psw_Aktuell(7)
                End If

                'Schicht Nr 9
                If Bauteil.Dicke(9) > 0 Then

                    Temp_Psw_Aktuell(9) = Druck_Korr(Temp_Psw_Aktuell(8), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(8), Temp_Begin_in_bis_aus(9))

                    If Temp_Psw_Aktuell(9) > Bauteilauswertung.Dampf(10) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(9) = Bauteilauswertung.Dampf(10)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(9)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_10.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 9 " & My.Settings.Beschriftung_zu_Schicht & " 10", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(9) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_10.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_10.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_10.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_10.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_10.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_10.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(12, 2) = FormatNumber(Temp_Psw_Aktuell(9), 0)
                    Berechnung_Druck_Psw(9) = Temp_Psw_Aktuell(9)
                    Temp_Zeile_Tabelle = 9
                Else
                    Temp_Psw_Aktuell(9) = Temp_Psw_Aktuell(8)
                    Berechnung_Druck_Psw(9) = Temp_Psw_Aktuell(8)
                End If

                'Schicht Nr 10
                If Bauteil.Dicke(10) > 0 Then

                    Temp_Psw_Aktuell(10) = Druck_Korr(Temp_Psw_Aktuell(9), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(9), Temp_Begin_in_bis_aus(10))

                    If Temp_Psw_Aktuell(10) > Bauteilauswertung.Dampf(11) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(10) = Bauteilauswertung.Dampf(11)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(10)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_11.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 10 " & My.Settings.Beschriftung_zu_Schicht & " 11", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(10) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_11.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_11.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_11.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_11.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_11.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_11.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(13, 2) = FormatNumber(Temp_Psw_Aktuell(10), 0)
                    Berechnung_Druck_Psw(10) = Temp_Psw_Aktuell(10)

                    Temp_Zeile_Tabelle = 10
                Else
                    Temp_Psw_Aktuell(10) = Temp_Psw_Aktuell(9)
                    Berechnung_Druck_Psw(10) = Temp_Psw_Aktuell(9)
                End If

                'Schicht Nr 11
                If Bauteil.Dicke(11) > 0 Then

                    ' The transition text combines the two settings captions with the layer
                    ' numbers 10 and 11 written into the string.
                    Temp_Psw_Aktuell(11) = Druck_Korr(Temp_Psw_Aktuell(10), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(10), Temp_Begin_in_bis_aus(11))

                    If Temp_Psw_Aktuell(11) > Bauteilauswertung.Dampf(12) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(11) = Bauteilauswertung.Dampf(12)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(11)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_12.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 11 " & My.Settings.Beschriftung_zu_Schicht & " 12", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(11) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_12.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_12.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_12.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_12.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_12.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_12.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(14, 2) = FormatNumber(Temp_Psw_Aktuell(11), 0)
                    Berechnung_Druck_Psw(11) = Temp_Psw_Aktuell(11)

                    Temp_Zeile_Tabelle = 11
                Else
                    Temp_Psw_Aktuell(11) = Temp_Psw_Aktuell(10)
                    Berechnung_Druck_Psw(11) = Temp_Psw_Aktuell(10)
                End If

                'Schicht Nr 12
                If Bauteil.Dicke(12) > 0 Then

                    Temp_Psw_Aktuell(12) = Druck_Korr(Temp_Psw_Aktuell(11), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(11), Temp_Begin_in_bis_aus(12))

                    If Temp_Psw_Aktuell(12) > Bauteilauswertung.Dampf(13) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(12) = Bauteilauswertung.Dampf(13)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(12)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_13.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 12 " & My.Settings.Beschriftung_zu_Schicht & " 13", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(12) = 1
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_13.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_13.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_13.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_13.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_13.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_13.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(15, 2) = FormatNumber(Temp_Psw_Aktuell(12), 0)
                    Berechnung_Druck_Psw(12) = Temp_Psw_Aktuell(12)

                    Temp_Zeile_Tabelle = 12
                Else
                    Temp_Psw_Aktuell(12) = Temp_Psw_Aktuell(11)
                    Berechnung_Druck_Psw(12) = Temp_Psw_Aktuell(11)
                End If

                'Schicht Nr 13
                If Bauteil.Dicke(13) > 0 Then

                    Temp_Psw_Aktuell(13) = Druck_Korr(Temp_Psw_Aktuell(12), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(12), Temp_Begin_in_bis_aus(13))

                    If Temp_Psw_Aktuell(13) > Bauteilauswertung.Dampf(14) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(13) = Bauteilauswertung.Dampf(14)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(13)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_14.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 13 " & My.Settings.Beschriftung_zu_Schicht & " 14", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(13) = 1
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_14.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_14.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_14.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_14.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_14.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_14.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(16, 2) = FormatNumber(Temp_Psw_Aktuell(13), 0)
                    Berechnung_Druck_Psw(13) = Temp_Psw_Aktuell(13)

                    Temp_Zeile_Tabelle = 13
                Else
                    Temp_Psw_Aktuell(13) = Temp_Psw_Aktuell(12)
                    Berechnung_Druck_Psw(13) = Temp_Psw_Aktuell(12)
                End If

                'Schicht Nr 14
                If Bauteil.Dicke(14) > 0 Then

                    Temp_Psw_Aktuell(14) = Druck_Korr(Temp_Psw_Aktuell(13), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(13), Temp_Begin_in_bis_aus(14))

                    If Temp_Psw_Aktuell(14) > Bauteilauswertung.Dampf(15) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(14) = Bauteilauswertung.Dampf(15)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(14)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_15.X
                        Temp_Zeile = Temp_Zeile + 1
                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Uebergang_von_Schicht & " 14 " & My.Settings.Beschriftung_zu_Schicht & " 15", Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(14) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_15.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_15.X - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_15.X, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_15.X + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_15.X - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_15.X + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(17, 2) = FormatNumber(Temp_Psw_Aktuell(14), 0)
                    Berechnung_Druck_Psw(14) = Temp_Psw_Aktuell(14)

                    Temp_Zeile_Tabelle = 14
                Else
                    Temp_Psw_Aktuell(14) = Temp_Psw_Aktuell(13)
                    Berechnung_Druck_Psw(14) = Temp_Psw_Aktuell(13)
                End If

                'Schicht Nr 15
                If Bauteil.Dicke(15) > 0 Then

                    ' Layer 15 has no following rectangle. A clamp here puts the vertex at the
                    ' right edge of the whole wall and the marker at the right edge of rectangle
                    ' 15, and the legend shows the outside caption instead of a transition.
                    Temp_Psw_Aktuell(15) = Druck_Korr(Temp_Psw_Aktuell(14), Temp_Begin_aus, Temp_Begin_in_bis_aus_korr(14), Temp_Begin_in_bis_aus(15))

                    If Temp_Psw_Aktuell(15) > Bauteilauswertung.Dampf(16) Then 'W.Ds. der aktuellen Schicht kleiner als der vorherigen

                        Temp_Psw_Aktuell(15) = Bauteilauswertung.Dampf(16)

                        Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Psw_Aktuell(15)
                        Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_gesamt.X + Bauteil_Rechteck_gesamt.Width
                        Temp_Zeile = Temp_Zeile + 1

                        If VB_Legende = 1 Then
                            Zeichne_Tau.DrawString(My.Settings.Beschriftung_Aussenseite, Schrift_Text_oben, Brushes.Black, X_Legende_Text_Anfang + 10, Bauteil_Rechteck_1.Y + ((Zeilen_Zaehler - 1) * 12))
                        End If

                        Dampf_Fehler(15) = 1

                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width - 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width, Bauteil_Rechteck_1.Y, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width + 10, Bauteil_Rechteck_1.Y - 6)
                        Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width - 10, Bauteil_Rechteck_1.Y - 6, Bauteil_Rechteck_15.X + Bauteil_Rechteck_15.Width + 10, Bauteil_Rechteck_1.Y - 6)

                        Zeilen_Zaehler = Zeilen_Zaehler + 1

                    End If

                    Tabelle_Berechnung_rechts.TextMatrix(18, 2) = FormatNumber(Temp_Psw_Aktuell(15), 0)
                    Berechnung_Druck_Psw(15) = Temp_Psw_Aktuell(15)

                    Temp_Zeile_Tabelle = 15
                Else
                    Temp_Psw_Aktuell(15) = Temp_Psw_Aktuell(14)
                    Berechnung_Druck_Psw(15) = Temp_Psw_Aktuell(14)
                End If

                'Return Temp Max aussen eintragen WSD psw

                Tabelle_Berechnung_rechts.TextMatrix(Temp_Zeile_Tabelle + 3, 2) = FormatNumber(Temp_Begin_aus, 0)
                ' Together with the statement above, the row of the last layer with thickness
                ' (Temp_Zeile_Tabelle + 3) is overwritten with the outdoor pressure, and row 19
                ' receives the same value. With three layers that is row 6.
                Tabelle_Berechnung_rechts.TextMatrix(19, 2) = FormatNumber(Temp_Begin_aus, 0)

                'WSD psw
                Berechnung_Druck_Pe = Temp_Begin_aus

                ' Last vertex: the outdoor pressure at the right wall edge. Without clamps the
                ' polyline is one segment from the indoor to the outdoor pressure, drawn over the
                ' dotted line.
                Temp_Dampf_Druck_y(Temp_Zeile) = Temp_Begin_aus
                Temp_Dampf_Druck_x(Temp_Zeile) = Bauteil_Rechteck_gesamt.X + Bauteil_Rechteck_gesamt.Width

                Dim Temp_Anzahl_zaehler As Single
                ' Joins vertex k to vertex k+1 for k from 0 to Temp_Zeile - 1, so Temp_Zeile + 1
                ' vertices give Temp_Zeile segments. Example: one clamp at the end of layer 1
                ' gives the vertices indoor, clamp and outdoor, joined by two segments.
                For Temp_Anzahl_zaehler = 0 To (Temp_Zeile - 1)
                    Zeichne_Tau.DrawLine(Stift_Gruen_Dick, Temp_Dampf_Druck_x(Temp_Anzahl_zaehler), Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Dampf_Druck_y(Temp_Anzahl_zaehler) * Faktor_Y_Akse), Temp_Dampf_Druck_x(Temp_Anzahl_zaehler + 1), Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Dampf_Druck_y(Temp_Anzahl_zaehler + 1) * Faktor_Y_Akse))
                Next

                ' The outdoor green value is labelled 2 px right of the wall.
                If VB_Schrift_Temp = 0 Then
                    Zeichne_Tau.DrawString(FormatNumber(Temp_Begin_aus, 0), Schrift_Temp, Brushes.Green, Bauteil_Rechteck_gesamt.X + Bauteil_Rechteck_gesamt.Width + 2, Bauteil_Rechteck_1.Y + Bauteil_Rechteck_1.Height - (Temp_Begin_aus * Faktor_Y_Akse) - 10)
                End If

            End If 'Summe Dicke Ende

            'Virtuelle Kopie ausblenden und Kopie in der Picturebox einfügen
            Grafik_Tau.Image = Bild_Tau
            ' The Graphics, fonts and pens are released here. The bitmap is not: the picture box
            ' keeps showing it, and the next call disposes it when replacing it.
            Zeichne_Tau.Dispose()
            Schrift_Titel.Dispose()
            Schrift_U_Wert.Dispose()
            Schrift_Text_oben.Dispose()
            Schrift_Dicke_Legende.Dispose()
            Schrift_Dicke_Zahl.Dispose()
            Schrift_Temp.Dispose()
            Stift_Grau.Dispose()
            Stift_Rot_Dick.Dispose()
            Stift_Rot_Duenn.Dispose()
            Stift_Gruen_Dick.Dispose()
            Stift_rot_gerissen.Dispose()
            Stift_Schwarz_Dick.Dispose()

        Catch ex As Exception

        End Try

    End Sub

End Class
