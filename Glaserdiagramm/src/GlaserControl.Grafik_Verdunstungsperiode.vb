' Draws the diffusion diagram for the evaporation period of a component with up to 15 layers into
' the Grafik_Dunst picture box, and computes the component's thermal and vapour results along the
' way. The single routine first builds a horizontal scale in which each layer's width is
' proportional to Dicke times Mue_Min. It then draws the layer bars, legend, thickness axis and
' pressure axis, and finally plots the red saturation curve and the green vapour-pressure line. It
' reads Bauteil, Dampf_Fehler, Berechnung_Druck_Pi, Berechnung_Druck_Pe, Berechnung_Druck_Psw and
' the VB_ switches. It writes Bauteil.UWert, Bauteil.Dunst_Temp_Aussen, Bauteilauswertung and
' Ergebnis, so code that reads those afterwards depends on this method having run first. The sum
' of the Dampf_Fehler entries picks one of four evaluation branches, whose figures end up in
' Auswertung_Text, Auswertung_Text_2 and the two result text boxes.
Partial Public Class GlaserControl
    Inherits System.Windows.Forms.UserControl

#Region "Grafik"

#Region "Verdunstungsperiode"

    ''' <summary>
    ''' Rebuilds the whole image from scratch on every call; nothing drawn earlier is reused. It
    ''' sets Size, Image and Text on child controls, so as a Windows Forms routine it has to run on
    ''' the thread that owns the control. It also recomputes Bauteil.UWert and every
    ''' Bauteilauswertung entry, so a caller that only needs those values still gets the full
    ''' drawing pass.
    ''' </summary>
    Private Sub Grafik_Verdunstungsperiode_Aktualisieren()

        ' Every step runs inside this block, and the matching Catch is empty. An exception thrown
        ' partway through therefore ends the routine silently. The picture box keeps the partly
        ' drawn bitmap that was already assigned to it, and Ergebnis and the text boxes keep
        ' whatever had been written to them up to that point.
        Try


            ' The picture box is sized to the control minus a 20 px horizontal and a 38 px
            ' vertical margin. Every coordinate below is derived from Grafik_Dunst.Width and
            ' Height, so changing these two margins rescales the whole diagram. If the control is
            ' too small to leave a positive size, the Bitmap constructor below throws and the
            ' empty Catch ends the call.
            Grafik_Dunst.Width = Me.Width - 20
            Grafik_Dunst.Height = Me.Height - 38


            ' A 32-bit ARGB bitmap exactly the size of the picture box, so one bitmap pixel maps
            ' to one box pixel and the fixed pixel offsets used below are screen pixels.
            Dim bm As Bitmap = New Bitmap(Grafik_Dunst.Width, Grafik_Dunst.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim gr As Graphics = System.Drawing.Graphics.FromImage(bm)
            ' The white background is also the entire visible result when the summed layer
            ' thickness is not positive, because all drawing further down sits inside that check.
            gr.Clear(Color.White)

            ' The new bitmap is handed to the picture box before the old one is disposed. With the
            ' opposite order the box would briefly reference a disposed image, and a repaint in
            ' between would fail. On the first call Image is Nothing, so nothing is disposed.
            Dim Bild_Alt As Image = Grafik_Dunst.Image
            Grafik_Dunst.Image = bm
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()

            ' Only 0 and 1 are handled. For any other VB_Grafik_Qualitaet the Graphics object
            ' keeps its GDI+ defaults. The high-speed settings turn off anti-aliasing of both
            ' lines and text, and the high-quality settings turn it on.
            Select Case VB_Grafik_Qualitaet
                Case 0 'Qualität niedrig - schnell

                    gr.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
                    gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixel
                    gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighSpeed

                Case 1 'Qualität hoch - langsam

                    gr.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
                    gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

            End Select


            'Graphics-Objekte deklarieren und initialisieren
            Dim Beschriftung_Diffusionsdiagramm_Verdunstungsperiode As String = My.Settings.Beschriftung_Diffusionsdiagramm_Verdunstungsperiode

            ' Captions come from My.Settings, so the visible wording can be changed without
            ' touching the drawing code. The ': ' suffixes exist because the formatted numbers are
            ' concatenated directly after these captions in the legend below.
            Dim Zeichenkette_Dicke As String = My.Settings.Beschriftung_Dicke
            Dim Zeichenkette_Dicke2 As String = Zeichenkette_Dicke & ": "

            Dim Zeichenkette_U_Wert As String = My.Settings.Beschriftung_U_Wert
            Dim Zeichenkette_U_Wert2 As String = Zeichenkette_U_Wert & ": "
            Dim Zeichenkette_U_Wert3 As String = " [W/(m²*K)]"

            Dim Beschriftung_Saettigungskurve As String = My.Settings.Beschriftung_Saettigungskurve
            Dim Beschriftung_Dampfteildruckkurve As String = My.Settings.Beschriftung_Dampfteildruckkurve

            ' All fonts and pens are created fresh on every call and disposed together at the end
            ' of the Try block. If an exception is thrown first, those Dispose calls are not
            ' reached.
            Dim TitelFont As New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
            Dim SecTitelFont As New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            Dim GlaserbereichBeschriftungFont As New System.Drawing.Font("Arial Narrow", 8)
            Dim SkalaFont As New System.Drawing.Font("Arial", 7)
            Dim BauteilsBeschriftungsFont As New System.Drawing.Font("Arial", 7, System.Drawing.FontStyle.Bold)

            ' Despite its name this is a 1 px gray pen. It draws the thickness axis, its ticks and
            ' the outline of each layer rectangle.
            Dim DunkelrotPLinie As New System.Drawing.Pen(Color.Gray, 1)

            ' The red 2 px pen draws the saturation curve and its approach inside the boundary
            ' zone. The 1 px red pen draws the pressure axis and its ticks. The green 2 px pen
            ' draws the vapour-pressure line chosen by the condensation branch.
            Dim Saettigung_TD As New System.Drawing.Pen(Color.Red, 2)
            Dim Saettigung_TD_Fein As New System.Drawing.Pen(Color.Red, 1)
            Dim Saettigung_TD_Dust As New System.Drawing.Pen(Color.Green, 2)

            Dim Saettigung_TD_Kritisch As New System.Drawing.Pen(Color.Red, 1)
            Saettigung_TD_Kritisch.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            ' The dotted green pen draws the straight reference line from inside to outside
            ' pressure. The solid green line of the chosen branch is drawn over it.
            Dim Saettigung_TD_Dust_Kritisch As New System.Drawing.Pen(Color.Green, 1)
            Saettigung_TD_Dust_Kritisch.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot

            ' The black 2 px pen frames the full component width after the individual layers are
            ' drawn, so the frame is not covered by layer fills.
            Dim Begrenzugslinie As New System.Drawing.Pen(Color.Black, 2)

            ' Gesamtdicke is the plain sum of Dicke. It is only used for the positivity check and
            ' for the centimetre thickness shown in the legend.
            Dim Gesamtdicke As Single = 0

            ' BT_Gesamtdicke is the sum of Dicke times Mue_Min. It sets the horizontal scale, so
            ' the bars show diffusion-equivalent thickness, not geometric thickness.
            Dim BT_Gesamtdicke As Single = 0

            Dim Zaehler As Single = 0

            Dim BT_Y_Beginn As Single = 0
            Dim BT_Y_Hoehe As Single = 0
            Dim X_Versatz As Single = 0
            Dim X_Balken_Versatz As Single = 0
            Dim Mass_Beiwert As Single = 0

            ' Left x of the legend column on the right-hand side of the diagram. It is set below
            ' to 255 px in from the right edge of the picture box.
            Dim Legende_X_Pos As Single

            ' Slots 1 to 16 of Bauteil_X hold the 16 boundaries of the 15 layers, and slots 1 to
            ' 15 of Bauteil_X_Mitte hold the layer centres. Slot 0 of both arrays is never
            ' written.
            Dim Bauteil_X(16) As Single
            Dim Bauteil_X_Mitte(16) As Single

            ' Y_Seite(1) is the top edge and Y_Seite(2) the bottom edge of the layer bars. Slot 0
            ' is not used. Pressures are plotted upward from Y_Seite(2).
            Dim Y_Seite(2) As Single

            Dim Legende_X As Single
            Dim Skala_X_Abstand As Single

            ' Slots for the branch evaluation: the Dampf_Fehler index of the first and last
            ' flagged position, and the matching x coordinates taken from Bauteil_X.
            Dim Dunst_Kondensation_1, Dunst_Kondensation_2, Dunst_Kondensationswert_1, Dunst_Kondensationswert_2 As Single


            'Zähler für die Gesamt-Diffusionsdicken
            For Zaehler = 1 To Schichten_max
                ' Accumulates both totals over 1 To Schichten_max, while the boundaries,
                ' rectangles and per-layer blocks below use the fixed indices 1 to 15.
                Gesamtdicke += Bauteil.Dicke(Zaehler)
                BT_Gesamtdicke += Bauteil.Dicke(Zaehler) * Bauteil.Mue_Min(Zaehler)

            Next

            ' The bars span the box height minus 80 px. With the top at 35 px, 45 px remain below
            ' the bars for the thickness axis and its labels. For example, a box height of 480
            ' gives bars 400 px tall, running from y 35 to 435.
            BT_Y_Hoehe = Me.Grafik_Dunst.Height - 80
            ' X_Balken_Versatz enters both the horizontal budget and Y_Seite(1), so it also fixes
            ' the top margin. X_Versatz reserves 300 px on the right for the legend and the outer
            ' side label.
            X_Balken_Versatz = 35
            X_Versatz = 300


            ' Pixels per unit of Dicke times Mue_Min. For example, with a box 800 px wide, 465 px
            ' are available. A layer with Dicke 1000 and Mue_Min 10 plus one with Dicke 500 and
            ' Mue_Min 100 give 60000 in total, so Mass_Beiwert is 0.00775 and the bars are 77.5 px
            ' and 387.5 px wide.
            Mass_Beiwert = (Me.Grafik_Dunst.Width - X_Balken_Versatz - X_Versatz) / BT_Gesamtdicke

            ' Despite its name, BT_Y_Beginn is used as the x position of the inner face, 60 px
            ' from the left. That leaves room for the pressure axis and its labels, which are
            ' drawn 20 to 25 px left of it.
            BT_Y_Beginn = 60

            ' The outer face ends at Width minus 275 (60 plus the 465 px of the 800 px example,
            ' which is 525). The legend starts at Width minus 255, i.e. 20 px to its right. The
            ' outer side label sits at the face plus 7 px, between the two.
            Legende_X_Pos = Me.Grafik_Dunst.Width - (X_Versatz - 45)

            'Berechnung der Einzelbereiche der Bauteils
            Bauteil_X(1) = 0 + BT_Y_Beginn
            ' Each boundary is the previous one plus the layer's scaled width. A layer with zero
            ' thickness adds nothing, so its two boundaries coincide and every later boundary is
            ' unaffected. Bauteil_X(16) always equals the outer face.
            Bauteil_X(2) = Bauteil_X(1) + (Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * Mass_Beiwert)
            Bauteil_X(3) = Bauteil_X(2) + (Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * Mass_Beiwert)
            Bauteil_X(4) = Bauteil_X(3) + (Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * Mass_Beiwert)
            Bauteil_X(5) = Bauteil_X(4) + (Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * Mass_Beiwert)
            Bauteil_X(6) = Bauteil_X(5) + (Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * Mass_Beiwert)
            Bauteil_X(7) = Bauteil_X(6) + (Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * Mass_Beiwert)
            Bauteil_X(8) = Bauteil_X(7) + (Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * Mass_Beiwert)
            Bauteil_X(9) = Bauteil_X(8) + (Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * Mass_Beiwert)
            Bauteil_X(10) = Bauteil_X(9) + (Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * Mass_Beiwert)
            Bauteil_X(11) = Bauteil_X(10) + (Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * Mass_Beiwert)
            Bauteil_X(12) = Bauteil_X(11) + (Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * Mass_Beiwert)
            Bauteil_X(13) = Bauteil_X(12) + (Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * Mass_Beiwert)
            Bauteil_X(14) = Bauteil_X(13) + (Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * Mass_Beiwert)
            Bauteil_X(15) = Bauteil_X(14) + (Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * Mass_Beiwert)
            Bauteil_X(16) = Bauteil_X(15) + (Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * Mass_Beiwert)

            'Berechnung der der mittleren Bereiche für die Beschriftung der einzelnen Bauteilschichten
            Bauteil_X_Mitte(1) = (Bauteil_X(1) + Bauteil_X(2)) / 2
            ' Layer centres for the layer numbers. The number is drawn 3 px left of the centre for
            ' one-digit numbers and 7 px left for two-digit numbers, so that it appears roughly
            ' centred.
            Bauteil_X_Mitte(2) = (Bauteil_X(2) + Bauteil_X(3)) / 2
            Bauteil_X_Mitte(3) = (Bauteil_X(3) + Bauteil_X(4)) / 2
            Bauteil_X_Mitte(4) = (Bauteil_X(4) + Bauteil_X(5)) / 2
            Bauteil_X_Mitte(5) = (Bauteil_X(5) + Bauteil_X(6)) / 2
            Bauteil_X_Mitte(6) = (Bauteil_X(6) + Bauteil_X(7)) / 2
            Bauteil_X_Mitte(7) = (Bauteil_X(7) + Bauteil_X(8)) / 2
            Bauteil_X_Mitte(8) = (Bauteil_X(8) + Bauteil_X(9)) / 2
            Bauteil_X_Mitte(9) = (Bauteil_X(9) + Bauteil_X(10)) / 2
            Bauteil_X_Mitte(10) = (Bauteil_X(10) + Bauteil_X(11)) / 2
            Bauteil_X_Mitte(11) = (Bauteil_X(11) + Bauteil_X(12)) / 2
            Bauteil_X_Mitte(12) = (Bauteil_X(12) + Bauteil_X(13)) / 2
            Bauteil_X_Mitte(13) = (Bauteil_X(13) + Bauteil_X(14)) / 2
            Bauteil_X_Mitte(14) = (Bauteil_X(14) + Bauteil_X(15)) / 2
            Bauteil_X_Mitte(15) = (Bauteil_X(15) + Bauteil_X(16)) / 2

            'Seitenberechnung
            Y_Seite(1) = 0 + X_Balken_Versatz
            ' Bottom edge of the bars. Both edges are offset by the same 35 px, so Y_Seite(2)
            ' minus Y_Seite(1) equals BT_Y_Hoehe.
            Y_Seite(2) = 0 + X_Balken_Versatz + BT_Y_Hoehe

            ' Vertical middle of the bars. It is rounded to whole pixels and used as the y
            ' position for layer numbers and for the rotated side labels.
            Dim center As Integer = CInt((Y_Seite(1) + Y_Seite(2)) / 2)

            'Rechteck für die unterschiedliche Materialdicke erstellen (Baustoffe)    
            Dim Rechteck1 As New Rectangle(CInt(Bauteil_X(1)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(1) * Bauteil.Mue_Min(1) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            ' Widths are converted with CInt, so a rectangle can differ by a pixel from the Single
            ' boundaries that the curves use. Rectangles are built for all 15 layers, but only
            ' layers with Dicke above 0 are drawn.
            Dim Rechteck2 As New Rectangle(CInt(Bauteil_X(2)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(2) * Bauteil.Mue_Min(2) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck3 As New Rectangle(CInt(Bauteil_X(3)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(3) * Bauteil.Mue_Min(3) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck4 As New Rectangle(CInt(Bauteil_X(4)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(4) * Bauteil.Mue_Min(4) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck5 As New Rectangle(CInt(Bauteil_X(5)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(5) * Bauteil.Mue_Min(5) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck6 As New Rectangle(CInt(Bauteil_X(6)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(6) * Bauteil.Mue_Min(6) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck7 As New Rectangle(CInt(Bauteil_X(7)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(7) * Bauteil.Mue_Min(7) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck8 As New Rectangle(CInt(Bauteil_X(8)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(8) * Bauteil.Mue_Min(8) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck9 As New Rectangle(CInt(Bauteil_X(9)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(9) * Bauteil.Mue_Min(9) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck10 As New Rectangle(CInt(Bauteil_X(10)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(10) * Bauteil.Mue_Min(10) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck11 As New Rectangle(CInt(Bauteil_X(11)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(11) * Bauteil.Mue_Min(11) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck12 As New Rectangle(CInt(Bauteil_X(12)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(12) * Bauteil.Mue_Min(12) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck13 As New Rectangle(CInt(Bauteil_X(13)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(13) * Bauteil.Mue_Min(13) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck14 As New Rectangle(CInt(Bauteil_X(14)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(14) * Bauteil.Mue_Min(14) * Mass_Beiwert), CInt(BT_Y_Hoehe))
            Dim Rechteck15 As New Rectangle(CInt(Bauteil_X(15)), CInt(Y_Seite(1)), CInt(Bauteil.Dicke(15) * Bauteil.Mue_Min(15) * Mass_Beiwert), CInt(BT_Y_Hoehe))

            'Rechteck für die Begrenzung, bzw. Gesamtdicke
            Dim Rechteck_Grenze As New Rectangle(CInt(Bauteil_X(1)), CInt(Y_Seite(1)), CInt(BT_Gesamtdicke * Mass_Beiwert), CInt(BT_Y_Hoehe))

            ' Everything visible besides the white background, and the whole evaluation, happens
            ' only when the layers have a positive total thickness. Otherwise Ergebnis and the
            ' text boxes keep their values from the previous call.
            If Gesamtdicke > 0 Then 'Falls Bauteil-Gesamtdicke > 0

                '----------Begrenzungsbereich anzeigen
                'Diagrammtitel ausgeben
                gr.DrawString(Beschriftung_Diffusionsdiagramm_Verdunstungsperiode.ToString, TitelFont, Brushes.Black, Bauteil_X(1), 10)

                'Skala 0 ausgeben und Beschriftungslinie unter Sockel und Giebelseite
                gr.DrawString("[m] 0", SkalaFont, Brushes.Black, Bauteil_X(1) - 30, Y_Seite(2) + 15)

                ' Thickness axis 10 px below the bars, running from the inner to the outer face,
                ' with 10 px end ticks at both faces. The total is printed under the outer tick,
                ' and 0 with its unit under the inner one.
                gr.DrawLine(DunkelrotPLinie, Bauteil_X(1), Y_Seite(2) + 10, Bauteil_X(16), Y_Seite(2) + 10)
                gr.DrawLine(DunkelrotPLinie, Bauteil_X(1), Y_Seite(2) + 5, Bauteil_X(1), Y_Seite(2) + 15)
                gr.DrawLine(DunkelrotPLinie, Bauteil_X(16), Y_Seite(2) + 5, Bauteil_X(16), Y_Seite(2) + 15)

                'Gesamtdicke ausgeben
                gr.DrawString(FormatNumber(BT_Gesamtdicke / 10000, 1), SkalaFont, Brushes.Black, Bauteil_X(16), Y_Seite(2) + 15)
                ' The caption is followed by a hand-placed subscript d, 102 px to the right and 4
                ' px lower. Its position does not follow the length of the settings text, so a
                ' longer or shorter caption misaligns the subscript.
                gr.DrawString(My.Settings.Beschriftung_aequiv_Luftschichtdicke & " s", GlaserbereichBeschriftungFont, Brushes.Black, Bauteil_X(1), Y_Seite(2) + 23)
                gr.DrawString("d", GlaserbereichBeschriftungFont, Brushes.Black, Bauteil_X(1) + 102, Y_Seite(2) + 27)

                'Beschriftung des Begrenzungsbereichs der Gesamtdicke erstellen
                'Markierungsabstandberechnung in Abhängigkeit zur Dicke des Bauteils
                If BT_Gesamtdicke / 10000 <= 10 Then 'Falls <= 10m
                    ' These threshold blocks are separate Ifs, not ElseIf, so every block that
                    ' matches overwrites the previous result and the last match wins. For example,
                    ' 25 m matches the first block above 10 m and the next above 20 m, giving 4.
                    ' With 5000 units per step, a value of 4 means a tick every 2 m.
                    Legende_X = 1
                    Skala_X_Abstand = 1
                End If

                If BT_Gesamtdicke / 10000 > 10 Then 'Falls > 10m

                    Legende_X = 2
                    Skala_X_Abstand = 2

                End If

                If BT_Gesamtdicke / 10000 > 20 Then 'Falls > 20m

                    Legende_X = 4
                    Skala_X_Abstand = 4

                End If

                If BT_Gesamtdicke / 10000 > 30 Then 'Falls > 30m

                    Legende_X = 10
                    Skala_X_Abstand = 10

                End If

                If BT_Gesamtdicke / 10000 > 60 Then 'Falls > 60m

                    Legende_X = 20
                    Skala_X_Abstand = 20

                End If

                If BT_Gesamtdicke / 10000 > 100 Then 'Falls > 100m
                    Legende_X = 30
                    Skala_X_Abstand = 30

                End If

                If BT_Gesamtdicke / 10000 > 150 Then 'Falls > 150m
                    Legende_X = 50
                    Skala_X_Abstand = 50

                End If

                If BT_Gesamtdicke / 10000 > 200 Then 'Falls > 200m
                    Legende_X = 75
                    Skala_X_Abstand = 75

                End If


                ' Tick i is drawn at i times 5000 units, which is i/2 m. For example,
                ' BT_Gesamtdicke 80000 (8 m) gives a step of 1, and ticks at 0.5, 1.0 … 7.5 m. The
                ' loop stops when i reaches 16, because 16 × 5000 is not below 80000. The upper
                ' bound of 500 is never reached before that test ends the loop.
                For i As Single = Legende_X To 500 Step Skala_X_Abstand
                    ' This stop test keeps a tick from being drawn at or past the outer face,
                    ' where the total thickness label already sits.
                    If i * 5000 >= BT_Gesamtdicke Then

                        Exit For

                    Else
                        ' The tick's x position uses the same Mass_Beiwert as the bars, so each
                        ' tick lines up with the equivalent thickness measured from the inner
                        ' face.
                        gr.DrawLine(DunkelrotPLinie, Bauteil_X(1) + (i * 5000 * Mass_Beiwert), Y_Seite(2) + 5, Bauteil_X(1) + (i * 5000 * Mass_Beiwert), Y_Seite(2) + 15)
                        gr.DrawString(FormatNumber(i * 5000 / 10000, 1), SkalaFont, Brushes.Black, Bauteil_X(1) + (i * 5000 * Mass_Beiwert), Y_Seite(2) + 15)

                    End If

                Next

                '----------Schichtbereich anzeigen - Falls die Einzeldicke > 0 beträgt
                'Schichtbereich 1
                If Bauteil.Dicke(1) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    ' Every layer uses the brush returned by FunktionHatch(101), so layers are
                    ' told apart only by their outline and number. A layer with zero Dicke gets no
                    ' fill, no number and no legend row.
                    gr.FillRectangle(Schraffur, Rechteck1)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck1)
                    gr.DrawString("1", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(1) - 3, center)
                    ' Legend rows are placed by layer index at fixed 12 px steps below Y_Seite(1),
                    ' from row 1 at +0 to row 15 at +168. A skipped empty layer therefore leaves a
                    ' blank row instead of moving the rows below it up. Rows appear only when
                    ' VB_Legende is 1.
                    If VB_Legende = 1 Then
                        gr.DrawString("1) " & Bauteil.Bezeichnung(1), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 0)
                    End If


                End If


                'Schichtbereich 2
                If Bauteil.Dicke(2) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck2)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck2)
                    gr.DrawString("2", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(2) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("2) " & Bauteil.Bezeichnung(2), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 12)
                    End If


                End If

                'Schichtbereich 3
                If Bauteil.Dicke(3) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck3)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck3)
                    gr.DrawString("3", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(3) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("3) " & Bauteil.Bezeichnung(3), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 24)
                    End If


                End If

                'Schichtbereich 4
                If Bauteil.Dicke(4) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck4)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck4)
                    gr.DrawString("4", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(4) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("4) " & Bauteil.Bezeichnung(4), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 36)
                    End If


                End If

                'Schichtbereich 5
                If Bauteil.Dicke(5) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck5)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck5)
                    gr.DrawString("5", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(5) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("5) " & Bauteil.Bezeichnung(5), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 48)
                    End If


                End If

                'Schichtbereich 6
                If Bauteil.Dicke(6) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck6)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck6)
                    gr.DrawString("6", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(6) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("6) " & Bauteil.Bezeichnung(6), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 60)
                    End If


                End If

                'Schichtbereich 7
                If Bauteil.Dicke(7) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck7)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck7)
                    gr.DrawString("7", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(7) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("7) " & Bauteil.Bezeichnung(7), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 72)
                    End If


                End If

                'Schichtbereich 8
                If Bauteil.Dicke(8) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck8)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck8)
                    gr.DrawString("8", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(8) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("8) " & Bauteil.Bezeichnung(8), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 84)
                    End If


                End If

                'Schichtbereich 9
                If Bauteil.Dicke(9) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck9)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck9)
                    gr.DrawString("9", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(9) - 3, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("9) " & Bauteil.Bezeichnung(9), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 96)
                    End If


                End If

                'Schichtbereich 10
                If Bauteil.Dicke(10) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck10)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck10)
                    ' From layer 10 on, the number has two digits, so the offset from the centre
                    ' grows from 3 px to 7 px.
                    gr.DrawString("10", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(10) - 7, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("10) " & Bauteil.Bezeichnung(10), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 108)
                    End If


                End If

                'Schichtbereich 11
                If Bauteil.Dicke(11) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck11)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck11)
                    gr.DrawString("11", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(11) - 7, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("11) " & Bauteil.Bezeichnung(11), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 120)
                    End If


                End If

                'Schichtbereich 12
                If Bauteil.Dicke(12) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck12)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck12)
                    gr.DrawString("12", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(12) - 7, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("12) " & Bauteil.Bezeichnung(12), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 132)
                    End If


                End If

                'Schichtbereich 13
                If Bauteil.Dicke(13) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck13)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck13)
                    gr.DrawString("13", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(13) - 7, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("13) " & Bauteil.Bezeichnung(13), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 144)
                    End If


                End If

                'Schichtbereich 14
                If Bauteil.Dicke(14) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck14)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck14)
                    gr.DrawString("14", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(14) - 7, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("14) " & Bauteil.Bezeichnung(14), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 156)
                    End If


                End If

                'Schichtbereich 15
                If Bauteil.Dicke(15) > 0 Then
                    'Rechteck mit Farbe füllen
                    Dim Schraffur As Brush = FunktionHatch(101)
                    gr.FillRectangle(Schraffur, Rechteck15)

                    'Bauteils-Schichtrechteck-Zaeunung
                    gr.DrawRectangle(DunkelrotPLinie, Rechteck15)
                    gr.DrawString("15", BauteilsBeschriftungsFont, Brushes.Black, Bauteil_X_Mitte(15) - 7, center)
                    If VB_Legende = 1 Then
                        gr.DrawString("15) " & Bauteil.Bezeichnung(15), GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos, Y_Seite(1) + 168)
                    End If


                End If

                'Rechteck-Begrenzung zeichnen
                gr.DrawRectangle(Begrenzugslinie, Rechteck_Grenze)

                'Ausgabe der Seitenbeschriftung
                Dim Bauteil_Innenseite As String = My.Settings.Beschriftung_Innenseite
                ' Both side labels are drawn by DrawRotatedString with an angle of 270 and
                ' CenterMiddle alignment, 7 px outside the inner face and 7 px outside the outer
                ' face, at the vertical middle of the bars.
                Me.DrawRotatedString(Bauteil_Innenseite, gr, BauteilsBeschriftungsFont, Brushes.DarkGray, Bauteil_X(1) - 7, center, 270, GlaserControl.XYPosition.CenterMiddle)
                Dim Bauteil_Außenseite As String = My.Settings.Beschriftung_Aussenseite




                Me.DrawRotatedString(Bauteil_Außenseite, gr, BauteilsBeschriftungsFont, Brushes.DarkGray, Bauteil_X(16) + 7, center, 270, GlaserControl.XYPosition.CenterMiddle)

                '-----------------------U-Wert-Berechnung
                Bauteil.UWert = 0
                ' U-value: it starts from the two surface resistances and adds Dicke/10000 divided
                ' by Lambda for each layer, then takes the reciprocal. Dicke is read as tenths of
                ' a millimetre here. For example, RSI 0.13 and RSE 0.04 plus a 2400-unit (0.24 m)
                ' layer with Lambda 0.8 give 0.13 + 0.04 + 0.3 = 0.47, so U is about 2.128.
                Bauteil.UWert = Bauteil.RSI + Bauteil.RSE
                Dim Schicht As Single
                For Schicht = 1 To Schichten_max

                    ' A layer whose Lambda is not positive adds no resistance, and the division by
                    ' zero is avoided. The layer is still drawn with a width set by its Mue_Min.
                    If Bauteil.Lambda(Schicht) > 0 Then

                        Dim Widerstand_Schicht As Single = Bauteil.Dicke(Schicht) / 10000 / Bauteil.Lambda(Schicht)
                        Bauteil.UWert += Widerstand_Schicht


                    End If

                Next
                ' The result is written back to Bauteil.UWert. It feeds the heat flow used for the
                ' interface temperatures below, and any other code that reads Bauteil.UWert later.
                Bauteil.UWert = 1 / Bauteil.UWert


                ' The U-value and the total thickness are written in bold below the legend rows,
                ' 192 px and 207.6 px below Y_Seite(1). Gesamtdicke/100 gives centimetres,
                ' consistent with the tenth-of-millimetre reading of Dicke above.
                gr.DrawString(Zeichenkette_U_Wert2 & FormatNumber(Bauteil.UWert, 3) & Zeichenkette_U_Wert3, SecTitelFont, Brushes.Black, Legende_X_Pos + 10, Y_Seite(1) + 192)
                gr.DrawString(Zeichenkette_Dicke2 & FormatNumber(Gesamtdicke / 100, 1) & " [cm]", SecTitelFont, Brushes.Black, Legende_X_Pos + 10, Y_Seite(1) + (192 + 15.6))

                '----------------------------------------------------------------------------------------------------

                'Sättigungslinien anzeigen
                gr.DrawLine(Saettigung_TD, Legende_X_Pos + 10, Y_Seite(1) + 6 + 228, Legende_X_Pos + 18, Y_Seite(1) + 6 + 228)
                ' Legend entries for the two curves. Each sample line is drawn 6 px below the top
                ' of its text, so it sits roughly at the text's middle.
                gr.DrawString(Beschriftung_Saettigungskurve, GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos + 20, Y_Seite(1) + 228)
                gr.DrawLine(Saettigung_TD_Dust, Legende_X_Pos + 10, Y_Seite(1) + 6 + 240, Legende_X_Pos + 18, Y_Seite(1) + 6 + 240)
                gr.DrawString(Beschriftung_Dampfteildruckkurve, GlaserbereichBeschriftungFont, Brushes.Black, Legende_X_Pos + 20, Y_Seite(1) + 240)

                '------------------Saettigungsdruckberechnungen-----------------------------------------------------------------

                Dim Saettigungseinheit, Saettigungsstartpunkt, Saettigungsendpunkt, Bewertungsbereichsteiler, Bewertungsbereichsanteil, Saettigungsfaktor As Single

                ' The chosen scale fixes the pressure at the top of the bars, 2500 Pa or 4500 Pa.
                ' Bewertungsbereichsanteil becomes pixels per 100 Pa: 25 or 45 steps across the
                ' bar height. For any other VB_Skalentyp both stay 0, so only the top tick is
                ' drawn and every plotted pressure falls on the bottom edge.
                Select Case VB_Skalentyp

                    Case 0 ' Für 0 bis -25°C

                        Saettigungseinheit = 2500
                        Saettigungsstartpunkt = 0
                        Saettigungsendpunkt = Saettigungseinheit - Saettigungsstartpunkt


                        Bewertungsbereichsteiler = BT_Y_Hoehe
                        ' For example, with bars 400 px tall, scale type 0 gives 16 px per 100 Pa
                        ' and types 1 and 2 give about 8.9 px per 100 Pa.
                        Bewertungsbereichsanteil = Bewertungsbereichsteiler / 25

                    Case 1, 2 ' Für 0 bis -45°C + Nachkommastellen

                        Saettigungseinheit = 4500
                        Saettigungsstartpunkt = 0
                        Saettigungsendpunkt = Saettigungseinheit - Saettigungsstartpunkt


                        Bewertungsbereichsteiler = BT_Y_Hoehe
                        Bewertungsbereichsanteil = Bewertungsbereichsteiler / 45


                End Select

                'Beschriftung 'Pa ' anzeigen
                gr.DrawLine(Saettigung_TD_Fein, Bauteil_X(1) - 20, Y_Seite(1), Bauteil_X(1) - 20, Y_Seite(2))
                ' One tick every 100 Pa, measured downward from the top edge. Because the axis
                ' runs from the maximum at the top to 0 at the bottom, the tick at Y_Seite(1)
                ' stands for the maximum pressure. Scale type 0 gives 26 ticks and types 1 and 2
                ' give 46.
                For Saettigungsfaktor = 0 To Saettigungsendpunkt Step 100

                    gr.DrawLine(Saettigung_TD_Fein, Bauteil_X(1) - 22, Y_Seite(1) + (Bewertungsbereichsanteil * Saettigungsfaktor / 100), Bauteil_X(1) - 18, Y_Seite(1) + (Bewertungsbereichsanteil * Saettigungsfaktor / 100))

                Next

                Select Case VB_Skalentyp

                    Case 0 '------------------Beschriftungswerte für 0 bis -25°C---------------
                        'Pa Beschriftung erzeugen
                        Dim Pa_Bereich As String = "[Pa]"
                        ' Each label is measured so that it can be right-aligned: its right edge
                        ' ends 25 px left of the inner face, which is 5 px left of the axis at 20
                        ' px. Moving the axis means changing both offsets together.
                        Dim Pa_Bereich_Abstand As System.Drawing.SizeF = gr.MeasureString(Pa_Bereich, BauteilsBeschriftungsFont)
                        gr.DrawString(Pa_Bereich, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - Pa_Bereich_Abstand.Width, Y_Seite(1) - 20)


                        ' Labels every 500 Pa: the label placed k × 5 steps below the top reads
                        ' the maximum minus 500k. The extra −6 px shifts the text up so that it
                        ' centres on its tick.
                        Dim Bereichsbeschriftung1 As String = "2500"
                        Dim B_Abstand1 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung1, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung1, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand1.Width, Y_Seite(1) - 6)

                        Dim Bereichsbeschriftung2 As String = "2000"
                        Dim B_Abstand2 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung2, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung2, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand2.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 5))

                        Dim Bereichsbeschriftung3 As String = "1500"
                        Dim B_Abstand3 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung3, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung3, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand3.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 10))

                        Dim Bereichsbeschriftung4 As String = "1000"
                        Dim B_Abstand4 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung4, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung4, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand4.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 15))

                        Dim Bereichsbeschriftung5 As String = "500"
                        Dim B_Abstand5 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung5, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung5, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand5.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 20))

                        Dim Bereichsbeschriftung6 As String = "0"
                        Dim B_Abstand6 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung6, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung6, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand6.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 25))

                    Case 1, 2 '------------------Beschriftungswerte für 0 bis -45°C---------------
                        'Pa Beschriftung erzeugen
                        Dim Pa_Bereich As String = "[Pa]"
                        Dim Pa_Bereich_Abstand As System.Drawing.SizeF = gr.MeasureString(Pa_Bereich, BauteilsBeschriftungsFont)
                        gr.DrawString(Pa_Bereich, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - Pa_Bereich_Abstand.Width, Y_Seite(1) - 20)


                        Dim Bereichsbeschriftung1 As String = "4500"
                        Dim B_Abstand1 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung1, BauteilsBeschriftungsFont)
                        ' Same layout as scale type 0, with the top value raised to 4500 and four
                        ' more labels, so that the last one, 0, again lands on the bottom edge
                        ' after 45 steps.
                        gr.DrawString(Bereichsbeschriftung1, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand1.Width, Y_Seite(1) - 6)

                        Dim Bereichsbeschriftung2 As String = "4000"
                        Dim B_Abstand2 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung2, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung2, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand2.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 5))

                        Dim Bereichsbeschriftung3 As String = "3500"
                        Dim B_Abstand3 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung3, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung3, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand3.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 10))

                        Dim Bereichsbeschriftung4 As String = "3000"
                        Dim B_Abstand4 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung4, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung4, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand4.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 15))

                        Dim Bereichsbeschriftung5 As String = "2500"
                        Dim B_Abstand5 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung5, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung5, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand5.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 20))

                        Dim Bereichsbeschriftung6 As String = "2000"
                        Dim B_Abstand6 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung6, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung6, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand6.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 25))

                        Dim Bereichsbeschriftung7 As String = "1500"
                        Dim B_Abstand7 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung7, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung7, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand7.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 30))

                        Dim Bereichsbeschriftung8 As String = "1000"
                        Dim B_Abstand8 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung8, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung8, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand8.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 35))

                        Dim Bereichsbeschriftung9 As String = "500"
                        Dim B_Abstand9 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung9, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung9, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand9.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 40))

                        Dim Bereichsbeschriftung10 As String = "0"
                        Dim B_Abstand10 As System.Drawing.SizeF = gr.MeasureString(Bereichsbeschriftung10, BauteilsBeschriftungsFont)
                        gr.DrawString(Bereichsbeschriftung10, BauteilsBeschriftungsFont, Brushes.Red, Bauteil_X(1) - 25 - B_Abstand10.Width, Y_Seite(1) - 6 + (Bewertungsbereichsanteil * 45))

                End Select


                '-----------------------Berechnungsabschnitt der taupunkte, S-Linie usw..
                Dim Punkte(15), S_Punkte_Dunst(15) As Single
                ' Converts pixels per 100 Pa into pixels per Pa. From here on, a pressure p is
                ' plotted at Y_Seite(2) minus p times this factor. For example, 0.16 px/Pa on a
                ' 400 px bar puts 1000 Pa 160 px above the bottom edge.
                Bewertungsbereichsanteil = Bewertungsbereichsanteil / 100

                'Berechnung der Punkteanzeige
                Dim Dunst_Uebergangswert_Pe As Single = Bauteil.Dunst_Feucht_Aussen / 100 * Wert_DampfDruck(Bauteil.Dunst_Temp_Aussen)

                ' When the roof flag is −1 or 1, the outside temperature stored in Bauteil is
                ' replaced by Dunst_Temp_Dach. The change persists, so
                ' Dunst_Uebergangswert_Pe_Nord, the temperature difference and Dampf_Dunst(17) all
                ' use the roof value. A later call, unless other code restores the field, also
                ' computes Dunst_Uebergangswert_Pe from it.
                If Bauteil.Dunst_Temp_Dach_Ja = -1 Or Bauteil.Dunst_Temp_Dach_Ja = 1 Then Bauteil.Dunst_Temp_Aussen = Bauteil.Dunst_Temp_Dach
                Dim Dunst_Uebergangswert_Pe_Nord As Single = Bauteil.Dunst_Feucht_Aussen / 100 * Wert_DampfDruck(Bauteil.Dunst_Temp_Aussen)

                ' Inside partial pressure, computed the same way from the inside humidity and
                ' temperature. It is the left end of every green line.
                Dim Dunst_Uebergangswert_Pi As Single = Bauteil.Dunst_Feucht_Innen / 100 * Wert_DampfDruck(Bauteil.Dunst_Temp_Innen)

                Punkte(1) = Bauteil.Dicke(1) * Bauteil.Mue_Min(1) / 10000
                Punkte(2) = Bauteil.Dicke(2) * Bauteil.Mue_Min(2) / 10000
                Punkte(3) = Bauteil.Dicke(3) * Bauteil.Mue_Min(3) / 10000
                Punkte(4) = Bauteil.Dicke(4) * Bauteil.Mue_Min(4) / 10000
                Punkte(5) = Bauteil.Dicke(5) * Bauteil.Mue_Min(5) / 10000
                Punkte(6) = Bauteil.Dicke(6) * Bauteil.Mue_Min(6) / 10000
                Punkte(7) = Bauteil.Dicke(7) * Bauteil.Mue_Min(7) / 10000
                Punkte(8) = Bauteil.Dicke(8) * Bauteil.Mue_Min(8) / 10000
                Punkte(9) = Bauteil.Dicke(9) * Bauteil.Mue_Min(9) / 10000
                Punkte(10) = Bauteil.Dicke(10) * Bauteil.Mue_Min(10) / 10000
                Punkte(11) = Bauteil.Dicke(11) * Bauteil.Mue_Min(11) / 10000
                Punkte(12) = Bauteil.Dicke(12) * Bauteil.Mue_Min(12) / 10000
                Punkte(13) = Bauteil.Dicke(13) * Bauteil.Mue_Min(13) / 10000
                Punkte(14) = Bauteil.Dicke(14) * Bauteil.Mue_Min(14) / 10000
                Punkte(15) = Bauteil.Dicke(15) * Bauteil.Mue_Min(15) / 10000
                Punkte(0) = Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10) + Punkte(11) + Punkte(12) + Punkte(13) + Punkte(14) + Punkte(15)

                S_Punkte_Dunst(1) = Punkte(0) - Punkte(1)
                S_Punkte_Dunst(2) = Punkte(0) - (Punkte(1) + Punkte(2))
                S_Punkte_Dunst(3) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3))
                S_Punkte_Dunst(4) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4))
                S_Punkte_Dunst(5) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5))
                S_Punkte_Dunst(6) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6))
                S_Punkte_Dunst(7) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7))
                S_Punkte_Dunst(8) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8))
                S_Punkte_Dunst(9) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9))
                S_Punkte_Dunst(10) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10))
                S_Punkte_Dunst(11) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10) + Punkte(11))
                S_Punkte_Dunst(12) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10) + Punkte(11) + Punkte(12))
                S_Punkte_Dunst(13) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10) + Punkte(11) + Punkte(12) + Punkte(13))
                S_Punkte_Dunst(14) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10) + Punkte(11) + Punkte(12) + Punkte(13) + Punkte(14))
                S_Punkte_Dunst(15) = Punkte(0) - (Punkte(1) + Punkte(2) + Punkte(3) + Punkte(4) + Punkte(5) + Punkte(6) + Punkte(7) + Punkte(8) + Punkte(9) + Punkte(10) + Punkte(11) + Punkte(12) + Punkte(13) + Punkte(14) + Punkte(15))

                'Sättigungstemperaturlinie zeichnen
                gr.DrawLine(Saettigung_TD_Dust_Kritisch, Bauteil_X(1), Y_Seite(2) - Dunst_Uebergangswert_Pi * Bewertungsbereichsanteil, Bauteil_X(16), Y_Seite(2) - Dunst_Uebergangswert_Pe_Nord * Bewertungsbereichsanteil)

                ' Heat flux is U times the temperature difference. Each interface temperature is
                ' the inside temperature minus this flux times the resistance accumulated from the
                ' inside. For example, 20 °C inside, −10 °C outside and U 0.5 give 15; with RSI
                ' 0.13 the inner surface is at 20 − 1.95 = 18.05 °C.
                Dim Delta_Temperatur As Single = Bauteil.Dunst_Temp_Innen - Bauteil.Dunst_Temp_Aussen

                Dim Heat_Flow_Between As Single = Bauteil.UWert * Delta_Temperatur
                ' Slot 0 holds the value for room temperature and slot 17 the value for the
                ' outside temperature, which may be the replaced one. Slot 1 holds the value at
                ' the inner surface. Slots 2 to 16 are filled layer by layer below, one slot per
                ' boundary.
                Bauteilauswertung.Dampf_Dunst(0) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen)
                Bauteilauswertung.Dampf_Dunst(17) = Wert_DampfDruck(Bauteil.Dunst_Temp_Aussen)
                Bauteilauswertung.Dampf_Dunst(1) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * Bauteil.RSI)

                ' Each layer block repeats the same steps. It stores the layer's thermal
                ' resistance Dicke/10000/Lambda in Bauteilauswertung.Lambda (a resistance despite
                ' the name). It then computes the saturation value at the layer's right-hand
                ' boundary from the resistance summed so far, and draws the red segment across the
                ' layer.
                If Bauteil.Dicke(1) > 0 Then

                    If Bauteil.Lambda(1) > 0 Then
                        Bauteilauswertung.Lambda(1) = Bauteil.Dicke(1) / 10000 / Bauteil.Lambda(1)
                    Else
                        Bauteilauswertung.Lambda(1) = 0
                    End If

                    ' For example, continuing the 18.05 °C surface, a layer resistance of 0.2
                    ' gives 20 − 15 × (0.13 + 0.2) = 15.05 °C. Wert_DampfDruck of that temperature
                    ' is stored for the boundary at Bauteil_X(2).
                    Bauteilauswertung.Dampf_Dunst(2) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(1), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(1) * Bewertungsbereichsanteil, Bauteil_X(2), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(2) * Bewertungsbereichsanteil)

                    '-----------------------------Sättigungsschweiffung zeichnen 
                    Dim Pos_Grenzschicht_y(4) As Single
                    ' The curve inside the 20 px boundary zone left of the inner face runs from
                    ' the room-temperature value down to the inner-surface value. The two inner
                    ' points sit 3/6 and 5/6 of the way, so the curve bends. For example, y 100 to
                    ' 130 gives points at 115 and 125.
                    Pos_Grenzschicht_y(1) = Y_Seite(2) - (Bauteilauswertung.Dampf_Dunst(0) * Bewertungsbereichsanteil)
                    Pos_Grenzschicht_y(4) = Y_Seite(2) - (Bauteilauswertung.Dampf_Dunst(1) * Bewertungsbereichsanteil)

                    Pos_Grenzschicht_y(2) = Pos_Grenzschicht_y(1) + ((Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6 * 3)
                    Pos_Grenzschicht_y(3) = Pos_Grenzschicht_y(1) + ((Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6 * 5)

                    ' Three joined segments, each 6 to 8 px wide, run from the axis at 20 px left
                    ' of the face to the face itself. They are drawn only when layer 1 has
                    ' thickness, because they sit inside this block.
                    gr.DrawLine(Saettigung_TD, Bauteil_X(1) - 20, Pos_Grenzschicht_y(1), Bauteil_X(1) - 14, Pos_Grenzschicht_y(2))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(1) - 14, Pos_Grenzschicht_y(2), Bauteil_X(1) - 8, Pos_Grenzschicht_y(3))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(1) - 8, Pos_Grenzschicht_y(3), Bauteil_X(1), Pos_Grenzschicht_y(4))
                    '-------------------------------------------------------------------------------
                Else
                    ' An empty layer passes the previous boundary's value through unchanged and
                    ' records zero resistance. This keeps every slot defined, so the boundary
                    ' indices used by the branches below stay valid even when layers are skipped.
                    Bauteilauswertung.Dampf_Dunst(2) = Bauteilauswertung.Dampf_Dunst(1)
                    Bauteilauswertung.Lambda(1) = 0
                End If

                If Bauteil.Dicke(2) > 0 Then

                    If Bauteil.Lambda(2) > 0 Then
                        Bauteilauswertung.Lambda(2) = Bauteil.Dicke(2) / 10000 / Bauteil.Lambda(2)
                    Else
                        Bauteilauswertung.Lambda(2) = 0
                    End If

                    ' The resistance sum grows by one term for each layer. An empty or Lambda-less
                    ' layer contributes a stored 0, so the temperature, and with it the saturation
                    ' value, stays the same across it.
                    Bauteilauswertung.Dampf_Dunst(3) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(2), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(2) * Bewertungsbereichsanteil, Bauteil_X(3), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(3) * Bewertungsbereichsanteil)
                Else
                    ' Same pass-through as for layer 1, so Dampf_Dunst(k+1) always exists and
                    ' equals the last non-empty boundary to its left.
                    Bauteilauswertung.Dampf_Dunst(3) = Bauteilauswertung.Dampf_Dunst(2)
                    Bauteilauswertung.Lambda(2) = 0
                End If

                If Bauteil.Dicke(3) > 0 Then

                    If Bauteil.Lambda(3) > 0 Then
                        Bauteilauswertung.Lambda(3) = Bauteil.Dicke(3) / 10000 / Bauteil.Lambda(3)
                    Else
                        Bauteilauswertung.Lambda(3) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(4) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(3), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(3) * Bewertungsbereichsanteil, Bauteil_X(4), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(4) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(4) = Bauteilauswertung.Dampf_Dunst(3)
                    Bauteilauswertung.Lambda(3) = 0
                End If

                If Bauteil.Dicke(4) > 0 Then

                    If Bauteil.Lambda(4) > 0 Then
                        Bauteilauswertung.Lambda(4) = Bauteil.Dicke(4) / 10000 / Bauteil.Lambda(4)
                    Else
                        Bauteilauswertung.Lambda(4) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(5) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(4), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(4) * Bewertungsbereichsanteil, Bauteil_X(5), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(5) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(5) = Bauteilauswertung.Dampf_Dunst(4)
                    Bauteilauswertung.Lambda(4) = 0
                End If

                If Bauteil.Dicke(5) > 0 Then

                    If Bauteil.Lambda(5) > 0 Then
                        Bauteilauswertung.Lambda(5) = Bauteil.Dicke(5) / 10000 / Bauteil.Lambda(5)
                    Else
                        Bauteilauswertung.Lambda(5) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(6) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(5), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(5) * Bewertungsbereichsanteil, Bauteil_X(6), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(6) * Bewertungsbereichsanteil)

                Else
                    Bauteilauswertung.Dampf_Dunst(6) = Bauteilauswertung.Dampf_Dunst(5)
                    Bauteilauswertung.Lambda(5) = 0
                End If

                If Bauteil.Dicke(6) > 0 Then

                    If Bauteil.Lambda(6) > 0 Then
                        Bauteilauswertung.Lambda(6) = Bauteil.Dicke(6) / 10000 / Bauteil.Lambda(6)
                    Else
                        Bauteilauswertung.Lambda(6) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(7) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(6), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(6) * Bewertungsbereichsanteil, Bauteil_X(7), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(7) * Bewertungsbereichsanteil)

                Else
                    Bauteilauswertung.Dampf_Dunst(7) = Bauteilauswertung.Dampf_Dunst(6)
                    Bauteilauswertung.Lambda(6) = 0
                End If

                If Bauteil.Dicke(7) > 0 Then

                    If Bauteil.Lambda(7) > 0 Then
                        Bauteilauswertung.Lambda(7) = Bauteil.Dicke(7) / 10000 / Bauteil.Lambda(7)
                    Else
                        Bauteilauswertung.Lambda(7) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(8) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(7), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(7) * Bewertungsbereichsanteil, Bauteil_X(8), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(8) * Bewertungsbereichsanteil)

                Else
                    Bauteilauswertung.Dampf_Dunst(8) = Bauteilauswertung.Dampf_Dunst(7)
                    Bauteilauswertung.Lambda(7) = 0
                End If

                If Bauteil.Dicke(8) > 0 Then

                    If Bauteil.Lambda(8) > 0 Then
                        Bauteilauswertung.Lambda(8) = Bauteil.Dicke(8) / 10000 / Bauteil.Lambda(8)
                    Else
                        Bauteilauswertung.Lambda(8) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(9) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(8), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(8) * Bewertungsbereichsanteil, Bauteil_X(9), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(9) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(9) = Bauteilauswertung.Dampf_Dunst(8)
                    Bauteilauswertung.Lambda(8) = 0
                End If

                If Bauteil.Dicke(9) > 0 Then

                    If Bauteil.Lambda(9) > 0 Then
                        Bauteilauswertung.Lambda(9) = Bauteil.Dicke(9) / 10000 / Bauteil.Lambda(9)
                    Else
                        Bauteilauswertung.Lambda(9) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(10) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(9), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(9) * Bewertungsbereichsanteil, Bauteil_X(10), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(10) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(10) = Bauteilauswertung.Dampf_Dunst(9)
                    Bauteilauswertung.Lambda(9) = 0
                End If

                If Bauteil.Dicke(10) > 0 Then

                    If Bauteil.Lambda(10) > 0 Then
                        Bauteilauswertung.Lambda(10) = Bauteil.Dicke(10) / 10000 / Bauteil.Lambda(10)
                    Else
                        Bauteilauswertung.Lambda(10) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(11) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(10), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(10) * Bewertungsbereichsanteil, Bauteil_X(11), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(11) * Bewertungsbereichsanteil)


                Else
                    Bauteilauswertung.Dampf_Dunst(11) = Bauteilauswertung.Dampf_Dunst(10)
                    Bauteilauswertung.Lambda(10) = 0
                End If

                If Bauteil.Dicke(11) > 0 Then

                    If Bauteil.Lambda(11) > 0 Then
                        Bauteilauswertung.Lambda(11) = Bauteil.Dicke(11) / 10000 / Bauteil.Lambda(11)
                    Else
                        Bauteilauswertung.Lambda(11) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(12) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(11), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(11) * Bewertungsbereichsanteil, Bauteil_X(12), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(12) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(12) = Bauteilauswertung.Dampf_Dunst(11)
                    Bauteilauswertung.Lambda(11) = 0
                End If

                If Bauteil.Dicke(12) > 0 Then

                    If Bauteil.Lambda(12) > 0 Then
                        Bauteilauswertung.Lambda(12) = Bauteil.Dicke(12) / 10000 / Bauteil.Lambda(12)
                    Else
                        Bauteilauswertung.Lambda(12) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(13) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(12), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(12) * Bewertungsbereichsanteil, Bauteil_X(13), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(13) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(13) = Bauteilauswertung.Dampf_Dunst(12)
                    Bauteilauswertung.Lambda(12) = 0
                End If

                If Bauteil.Dicke(13) > 0 Then

                    If Bauteil.Lambda(13) > 0 Then
                        Bauteilauswertung.Lambda(13) = Bauteil.Dicke(13) / 10000 / Bauteil.Lambda(13)
                    Else
                        Bauteilauswertung.Lambda(13) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(14) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(13), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(13) * Bewertungsbereichsanteil, Bauteil_X(14), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(14) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(14) = Bauteilauswertung.Dampf_Dunst(13)
                    Bauteilauswertung.Lambda(13) = 0
                End If

                If Bauteil.Dicke(14) > 0 Then

                    If Bauteil.Lambda(14) > 0 Then
                        Bauteilauswertung.Lambda(14) = Bauteil.Dicke(14) / 10000 / Bauteil.Lambda(14)
                    Else
                        Bauteilauswertung.Lambda(14) = 0
                    End If

                    Bauteilauswertung.Dampf_Dunst(15) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(14), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(14) * Bewertungsbereichsanteil, Bauteil_X(15), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(15) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(15) = Bauteilauswertung.Dampf_Dunst(14)
                    Bauteilauswertung.Lambda(14) = 0
                End If

                If Bauteil.Dicke(15) > 0 Then

                    If Bauteil.Lambda(15) > 0 Then
                        Bauteilauswertung.Lambda(15) = Bauteil.Dicke(15) / 10000 / Bauteil.Lambda(15)
                    Else
                        Bauteilauswertung.Lambda(15) = 0
                    End If

                    ' The last layer's right-hand boundary is the outer face. Dampf_Dunst(16) is
                    ' therefore the outer surface value. It includes the resistances of all 15
                    ' layers but not RSE.
                    Bauteilauswertung.Dampf_Dunst(16) = Wert_DampfDruck(Bauteil.Dunst_Temp_Innen - Heat_Flow_Between * (Bauteil.RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14) + Bauteilauswertung.Lambda(15)))
                    gr.DrawLine(Saettigung_TD, Bauteil_X(15), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(15) * Bewertungsbereichsanteil, Bauteil_X(16), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(16) * Bewertungsbereichsanteil)
                Else
                    Bauteilauswertung.Dampf_Dunst(16) = Bauteilauswertung.Dampf_Dunst(15)
                    Bauteilauswertung.Lambda(15) = 0
                End If
                '-----------------------Berechnung der Kondensierung

                Dim Kondensierung As Single = 0

                ' Dampf_Fehler entries 0 to 15 are summed. The entries are tested against 1 and 0
                ' below, so with 0/1 flags the sum counts the flagged positions. Index z refers to
                ' the boundary Bauteil_X(z+1): 0 is the inner face, and k is the right edge of
                ' layer k.
                For Zaehler = 0 To 15
                    Kondensierung += Dampf_Fehler(Zaehler)
                Next

                ' No flags, one flag and more than one flag lead to different evaluations. A sum
                ' that matches none of the cases (negative, or between 0 and 1) writes nothing,
                ' and Ergebnis keeps its earlier values.
                Select Case Kondensierung

                    Case 0 'Kein Wassereintritt; Fall a

                        ' With no flag the solid green line is the same straight line as the
                        ' dotted one. All six result figures are set to 0, and the case is marked
                        ' with the Fall a and Erfuellt captions.
                        gr.DrawLine(Saettigung_TD_Dust, Bauteil_X(1), Y_Seite(2) - Dunst_Uebergangswert_Pi * Bewertungsbereichsanteil, Bauteil_X(16), Y_Seite(2) - Dunst_Uebergangswert_Pe_Nord * Bewertungsbereichsanteil)
                        Auswertung_Text_2.Text = ""
                        Ergebnis.Fall = My.Settings.Beschriftung_Fall_a 'Fall a)
                        Ergebnis.Tauwasser_gi = 0
                        Ergebnis.Tauwasser_ge = 0
                        Ergebnis.Tauwasser_m_W_T = 0
                        Ergebnis.Verdunstung_gi = 0
                        Ergebnis.Verdunstung_ge = 0
                        Ergebnis.Verdunstung_m_W_V = 0
                        Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt 'erfüllt

                    Case 1 'Ein Wassereintritt

                        'Kondensationswert zuweisen
                        For Zaehler = 0 To 15
                            ' There is no Exit For, so the last flagged index wins. With exactly
                            ' one flag that is the only one. The same index is stored as both the
                            ' first and the last position.
                            If Dampf_Fehler(Zaehler) = 1 Then
                                Dunst_Kondensationswert_2 = Bauteil_X(Zaehler + 1)
                                Dunst_Kondensation_1 = Zaehler
                                Dunst_Kondensation_2 = Zaehler
                            End If

                        Next


                        ' The green line bends at the flagged boundary and touches the red curve
                        ' there, using the saturation value of that boundary,
                        ' Dampf_Dunst(index+1).
                        gr.DrawLine(Saettigung_TD_Dust, Bauteil_X(1), Y_Seite(2) - Dunst_Uebergangswert_Pi * Bewertungsbereichsanteil, Dunst_Kondensationswert_2, Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1) * Bewertungsbereichsanteil)
                        gr.DrawLine(Saettigung_TD_Dust, Dunst_Kondensationswert_2, Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1) * Bewertungsbereichsanteil, Bauteil_X(16), Y_Seite(2) - Dunst_Uebergangswert_Pe_Nord * Bewertungsbereichsanteil)

                        'Kondensationsbereich anzeigen
                        Dim Kondensation As New Rectangle(CInt(Dunst_Kondensationswert_2), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                        ' A 20 px band from FunktionHatch(102) is drawn to the right of the
                        ' flagged boundary and one from FunktionHatch(103) to its left, both over
                        ' the full bar height.
                        Dim Dunst_Kond As Brush = FunktionHatch(102) 'Dunkelblau
                        gr.FillRectangle(Dunst_Kond, Kondensation)

                        Dim Kondensation2 As New Rectangle(CInt(Dunst_Kondensationswert_2 - 20), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                        Dim Dunst_Kond2 As Brush = FunktionHatch(103) 'hellblau
                        gr.FillRectangle(Dunst_Kond2, Kondensation2)

                        ' Dampf_Dunst_2 is the value this routine computed at the flagged
                        ' boundary. Berechnung_Druck_Psw is indexed with the same flag index.
                        Dim Berechnung_Druck_Psw_Dunst As Single = Berechnung_Druck_Psw(Dunst_Kondensation_1)
                        Dim Dampf_Dunst_2 As Single = Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1)
                        Dim dsd_Schicht_Sd_Hi_2 As Single = 0
                        Dim Schichtzaehler_Di_2 As Single
                        ' Equivalent air-layer thickness on the inside: Dicke/10000 times Mue_Min
                        ' for layers 1 up to the flagged index. For index 0 the loop does not run
                        ' and the sum stays 0.
                        For Schichtzaehler_Di_2 = 1 To Dunst_Kondensation_1 Step 1
                            dsd_Schicht_Sd_Hi_2 += Bauteil.Dicke(Schichtzaehler_Di_2) / 10000 * Bauteil.Mue_Min(Schichtzaehler_Di_2)
                        Next
                        Dim dsd_Sd_Zu_Tau_Winter_2 As Single = 0
                        Dim Schichtzaehler_2 As Single
                        ' The outside part sums the remaining layers up to 15 with Mue_Max instead
                        ' of Mue_Min, so the two sides of the plane use different resistance
                        ' factors.
                        For Schichtzaehler_2 = Dunst_Kondensation_1 + 1 To 15 Step 1
                            dsd_Sd_Zu_Tau_Winter_2 += Bauteil.Dicke(Schichtzaehler_2) / 10000 * Bauteil.Mue_Max(Schichtzaehler_2)
                        Next


                        ' Each thickness is multiplied by 1.5 × 10^6 to give the Z values shown as
                        ' Z_i and Z_e. For example, 0.6 m gives 900000.
                        Dim dsd_Schicht_Sd_Hi_ges_2 As Single = 1.5 * 10 ^ 6 * dsd_Schicht_Sd_Hi_2 'Sd-Wert [3] 
                        Dim dsd_Schicht_Sd_Ze_ges_2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2 'Sd-Wert [3] 
                        'Fall C
                        Dim DG_Hi1_2 As Single = (Berechnung_Druck_Pi - Berechnung_Druck_Psw_Dunst) / dsd_Schicht_Sd_Hi_ges_2 * 1000 ' Differenz-Dampfdruckstrom (innen) [1]
                        ' Flow toward the plane from the inside minus flow away from it to the
                        ' outside, each as a pressure difference over Z, times 1000. For example,
                        ' Pi 1200, Psw 300, Pe 250, Z_i 9e5 and Z_e 3e6 give g_i 1.0 and g_e about
                        ' 0.0167.
                        Dim DG_Ze1_2 As Single = (Berechnung_Druck_Psw_Dunst - Berechnung_Druck_Pe) / dsd_Schicht_Sd_Ze_ges_2 * 1000 ' Differenz-Dampfdruckstrom (außen) 
                        ' The net flow is multiplied by Tau_Dauer and scaled by 1/1000. Continuing
                        ' the example, a Tau_Dauer of 600 gives about 0.59, which is above the 0.5
                        ' limit tested below.
                        Dim Tau_Frost_c_2_Dauer As Single = Bauteil.Tau_Dauer * (DG_Hi1_2 - DG_Ze1_2) 'Periodendauer in Sekunden [s]**5
                        Dim Tau_Frost_c_2_DauerM As Single = Tau_Frost_c_2_Dauer / 1000 'in Monate

                        '--------------------Ausgabe der Verdunstungsperiodenberechnung
                        'U-Werte
                        Dim Dunst_gi, Dunst_ge As Single
                        Dim dHi_int2 As Single = 1.5 * 10 ^ 6 * dsd_Schicht_Sd_Hi_2 'Sd-Wert [3] 
                        Dim dHe_int2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2 'Sd-Wert [3] 
                        'Fall D


                        Dunst_gi = (Dampf_Dunst_2 - Dunst_Uebergangswert_Pi) / dHi_int2 * 1000
                        ' For the evaporation period both flows leave the plane: toward the inside
                        ' using Dunst_Uebergangswert_Pi, and toward the outside using
                        ' Dunst_Uebergangswert_Pe (not the roof-based Pe_Nord). The plane pressure
                        ' is Dampf_Dunst_2, and the Z values are the same as above.
                        Dunst_ge = (Dampf_Dunst_2 - Dunst_Uebergangswert_Pe) / dHe_int2 * 1000
                        'Fall D ERGEBNIS: monatliche verdunstungsperiode
                        Dim Dunst_Menge As Single = Bauteil.Dunst_Dauer * (Dunst_gi + Dunst_ge)
                        ' The summed outward flows are multiplied by Dunst_Dauer and scaled by
                        ' 1/1000, matching the scaling of the condensate figure so the two can be
                        ' compared directly.
                        Dim Dunst_m_W_V As Single = Dunst_Menge / 1000 'in Monate

                        '---------------------------------------------------------
                        Auswertung_Text_2.Text = My.Settings.Beschriftung_Tauperiode & vbCrLf _
                        & "Pi: " & FormatNumber(Berechnung_Druck_Pi, 1) & vbCrLf _
                        & "Pe: " & FormatNumber(Berechnung_Druck_Pe, 1) & vbCrLf _
                        & "Psw: " & FormatNumber(Berechnung_Druck_Psw_Dunst, 1) & vbCrLf _
                        & "Z_i: " & FormatNumber(dsd_Schicht_Sd_Hi_ges_2, -1) & vbCrLf _
                        & "Z_e: " & FormatNumber(dsd_Schicht_Sd_Ze_ges_2, -1) & vbCrLf _
                        & "g_i: " & FormatNumber(DG_Hi1_2, 5) & vbCrLf _
                        & "g_e: " & FormatNumber(DG_Ze1_2, 5) & vbCrLf _
                        & "m_W_T: " & FormatNumber(Tau_Frost_c_2_DauerM, 5) & vbCrLf _
                        & My.Settings.Beschriftung_Verdunstungsperiode & vbCrLf _
                        & "Pi: " & FormatNumber(Dunst_Uebergangswert_Pi, 1) & vbCrLf _
                        & "Pe: " & FormatNumber(Dunst_Uebergangswert_Pe, 1) & vbCrLf _
                        & "Psw: " & FormatNumber(Dampf_Dunst_2, 1) & vbCrLf _
                        & "Z_i: " & FormatNumber(dHi_int2, -1) & vbCrLf _
                        & "Z_e: " & FormatNumber(dHe_int2, -1) & vbCrLf _
                        & "g_i: " & FormatNumber(Dunst_gi, 5) & vbCrLf _
                        & "g_e: " & FormatNumber(Dunst_ge, 5) & vbCrLf _
                        & "m_W_V: " & FormatNumber(Dunst_m_W_V, 5)

                        ' Results are copied into the shared Ergebnis. The final line of the
                        ' routine shows its Fall and Ergebnis, and the two text boxes show the two
                        ' quantities.
                        Ergebnis.Fall = My.Settings.Beschriftung_Fall_b 'Fall b)
                        Ergebnis.Tauwasser_gi = DG_Hi1_2
                        Ergebnis.Tauwasser_ge = DG_Ze1_2
                        Ergebnis.Tauwasser_m_W_T = Tau_Frost_c_2_DauerM
                        Ergebnis.Verdunstung_gi = Dunst_gi
                        Ergebnis.Verdunstung_ge = Dunst_ge
                        Ergebnis.Verdunstung_m_W_V = Dunst_m_W_V

                        ' Not met when the condensate figure is above the fixed 0.5 or larger than
                        ' the evaporation figure. Equal values, or exactly 0.5, still count as
                        ' met.
                        If Ergebnis.Tauwasser_m_W_T > 0.5 Or Ergebnis.Tauwasser_m_W_T > Ergebnis.Verdunstung_m_W_V Then
                            Ergebnis.Ergebnis = My.Settings.Beschriftung_Nicht_Erfuellt 'nicht erfüllt
                        Else
                            Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt 'erfüllt

                        End If


                    Case Is > 1 'Zwei Wasserlinien vorhanden

                        'Dunstkondensierung; zwischen den Lambda 1 und 2

                        'Den Kondensationsbereich ergründen
                        'Kondensationswert zuweisen
                        For Zaehler = 0 To 15
                            ' The first loop exits at the first flagged index, and the second
                            ' keeps going to the last one. Together they give the innermost and
                            ' outermost flagged boundaries; for example, flags at 3, 4 and 5 give
                            ' 3 and 5.
                            If Dampf_Fehler(Zaehler) = 1 Then
                                Dunst_Kondensationswert_1 = Bauteil_X(Zaehler + 1)
                                Dunst_Kondensation_1 = Zaehler
                                Exit For
                            End If
                        Next

                        'Kondensationswert 2 zuweisen
                        For Zaehler = 0 To 15
                            If Dampf_Fehler(Zaehler) = 1 Then
                                Dunst_Kondensationswert_2 = Bauteil_X(Zaehler + 1)
                                Dunst_Kondensation_2 = Zaehler

                            End If
                        Next

                        ' Counts runs of flags by looking for a 0-to-1 step from index 1 on. A run
                        ' starting at index 0 is counted only when index 1 is also set. For
                        ' example, flags 3 to 5 count 1; flags 2 and 6 count 2; flags 0, 1 and 5
                        ' count 2.
                        Dim Anzahl_Kondensationsbereiche As Single = 0
                        'Anzahl der Kondensationen bestimmen
                        If Dampf_Fehler(0) = 1 And Dampf_Fehler(1) = 1 Then Anzahl_Kondensationsbereiche += 1
                        ' Each index whose predecessor is 0 and which is itself 1 starts a new
                        ' run, so adjacent flags add only one run.
                        For Zaehler = 1 To 15
                            If Dampf_Fehler(Zaehler) = 1 And Dampf_Fehler(Zaehler - 1) = 0 Then
                                Anzahl_Kondensationsbereiche += 1
                            End If
                        Next
                        ' One continuous run is evaluated as Fall d and several separate runs as
                        ' Fall c. A count of 0 matches neither case, and no result is written.
                        Select Case Anzahl_Kondensationsbereiche

                            Case Is = 1 '------------------------Nur eine zusammenhängende Dunst-Kondensation; Fall d

                                'Berechnung der Linie
                                Dim Kond_Wert As Single = Dunst_Kondensationswert_1 + ((Dunst_Kondensationswert_2 - Dunst_Kondensationswert_1) / 2)
                                ' The green line kinks at the horizontal middle of the run, at a
                                ' pressure halfway between the two end values. For example, ends
                                ' at x 200 and 260 with 600 and 500 Pa give x 230 and 550 Pa.
                                Dim Berechnung_Punkt_Dunst As Single = Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1) + ((Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_2 + 1) - Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1)) / 2)

                                ' Only two segments are drawn, so across the run the line stays
                                ' straight instead of following the red curve.
                                gr.DrawLine(Saettigung_TD_Dust, Bauteil_X(1), Y_Seite(2) - Dunst_Uebergangswert_Pi * Bewertungsbereichsanteil, Kond_Wert, Y_Seite(2) - Berechnung_Punkt_Dunst * Bewertungsbereichsanteil)
                                gr.DrawLine(Saettigung_TD_Dust, Kond_Wert, Y_Seite(2) - Berechnung_Punkt_Dunst * Bewertungsbereichsanteil, Bauteil_X(16), Y_Seite(2) - Dunst_Uebergangswert_Pe_Nord * Bewertungsbereichsanteil)

                                'Kondensationsbereich anzeigen
                                Dim Kondensation As New Rectangle(CInt(Dunst_Kondensationswert_1), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond As Brush = FunktionHatch(102) 'Dunkelblau
                                gr.FillRectangle(Dunst_Kond, Kondensation)

                                Dim Kondensation2 As New Rectangle(CInt(Dunst_Kondensationswert_1 - 20), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond2 As Brush = FunktionHatch(103) 'hellblau
                                gr.FillRectangle(Dunst_Kond2, Kondensation2)

                                Dim Kondensation3 As New Rectangle(CInt(Dunst_Kondensationswert_2), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond3 As Brush = FunktionHatch(102) 'Dunkelblau
                                gr.FillRectangle(Dunst_Kond3, Kondensation3)

                                Dim Kondensation4 As New Rectangle(CInt(Dunst_Kondensationswert_2 - 20), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond4 As Brush = FunktionHatch(103) 'hellblau
                                gr.FillRectangle(Dunst_Kond4, Kondensation4)


                                ' Both end planes get their own pressure from
                                ' Berechnung_Druck_Psw. The outward flow starts from the outer
                                ' end, while the evaporation plane pressure is taken only from the
                                ' inner end.
                                Dim Berechnung_Druck_Psw_Dunst As Single = Berechnung_Druck_Psw(Dunst_Kondensation_1)
                                Dim Berechnung_Druck_Psw_Dunst2 As Single = Berechnung_Druck_Psw(Dunst_Kondensation_2)
                                Dim Dampf_Dunst_2 As Single = Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1)
                                Dim dsd_Schicht_Sd_Hi_2 As Single = 0
                                Dim Schichtzaehler_Di_2 As Single
                                For Schichtzaehler_Di_2 = 1 To Dunst_Kondensation_1 Step 1
                                    dsd_Schicht_Sd_Hi_2 += Bauteil.Dicke(Schichtzaehler_Di_2) / 10000 * Bauteil.Mue_Min(Schichtzaehler_Di_2)
                                Next
                                Dim dsd_Sd_Zu_Tau_Winter_2 As Single = 0
                                Dim Schichtzaehler_2 As Single
                                ' The outside sum starts right after the inner end, so it also
                                ' covers the layers inside the run up to the outer end.
                                For Schichtzaehler_2 = Dunst_Kondensation_1 + 1 To 15 Step 1
                                    dsd_Sd_Zu_Tau_Winter_2 += Bauteil.Dicke(Schichtzaehler_2) / 10000 * Bauteil.Mue_Max(Schichtzaehler_2)
                                Next


                                Dim dsd_Schicht_Sd_Hi_ges_2 As Single = 1.5 * 10 ^ 6 * dsd_Schicht_Sd_Hi_2 'Sd-Wert [3] 
                                Dim dsd_Schicht_Sd_Ze_ges_2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2 'Sd-Wert [3] 
                                'Fall C
                                Dim DG_Hi1_2 As Single = (Berechnung_Druck_Pi - Berechnung_Druck_Psw_Dunst) / dsd_Schicht_Sd_Hi_ges_2 * 1000 ' Differenz-Dampfdruckstrom (innen) [1]
                                ' The inward flow ends at the inner plane and the outward flow
                                ' starts at the outer plane. The run in between is not modelled as
                                ' a separate resistance in this branch.
                                Dim DG_Ze1_2 As Single = (Berechnung_Druck_Psw_Dunst2 - Berechnung_Druck_Pe) / dsd_Schicht_Sd_Ze_ges_2 * 1000 ' Differenz-Dampfdruckstrom (außen) 
                                Dim Tau_Frost_c_2_Dauer As Single = Bauteil.Tau_Dauer * (DG_Hi1_2 - DG_Ze1_2) 'Periodendauer in Sekunden [s]**5
                                Dim Tau_Frost_c_2_DauerM As Single = Tau_Frost_c_2_Dauer / 1000 'in Monate

                                '--------------------Ausgabe der Verdunstungsperiodenberechnung
                                'U-Werte
                                Dim Dunst_gi, Dunst_ge As Single
                                Dim dHi_int2 As Single = 1.5 * 10 ^ 6 * dsd_Schicht_Sd_Hi_2 'Sd-Wert [3] 
                                Dim dHe_int2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2 'Sd-Wert [3] 
                                'Fall D


                                Dunst_gi = (Dampf_Dunst_2 - Dunst_Uebergangswert_Pi) / dHi_int2 * 1000
                                Dunst_ge = (Dampf_Dunst_2 - Dunst_Uebergangswert_Pe) / dHe_int2 * 1000
                                'Fall D ERGEBNIS: monatliche verdunstungsperiode
                                Dim Dunst_Menge As Single = Bauteil.Dunst_Dauer * (Dunst_gi + Dunst_ge)
                                Dim Dunst_m_W_V As Single = Dunst_Menge / 1000 'in Monate

                                '---------------------------------------------------------
                                Auswertung_Text_2.Text = My.Settings.Beschriftung_Tauperiode & vbCrLf _
                                & "Pi: " & FormatNumber(Berechnung_Druck_Pi, 1) & vbCrLf _
                                & "Pe: " & FormatNumber(Berechnung_Druck_Pe, 1) & vbCrLf _
                                & "Psw1: " & FormatNumber(Berechnung_Druck_Psw_Dunst, 1) & vbCrLf _
                                & "Psw2: " & FormatNumber(Berechnung_Druck_Psw_Dunst2, 1) & vbCrLf _
                                & "Z_i: " & FormatNumber(dsd_Schicht_Sd_Hi_ges_2, -1) & vbCrLf _
                                & "Z_e: " & FormatNumber(dsd_Schicht_Sd_Ze_ges_2, -1) & vbCrLf _
                                & "g_i: " & FormatNumber(DG_Hi1_2, 5) & vbCrLf _
                                & "g_e: " & FormatNumber(DG_Ze1_2, 5) & vbCrLf _
                                & "m_W_T: " & FormatNumber(Tau_Frost_c_2_DauerM, 5) & vbCrLf _
                                & My.Settings.Beschriftung_Verdunstungsperiode & vbCrLf _
                                & "Pi: " & FormatNumber(Dunst_Uebergangswert_Pi, 1) & vbCrLf _
                                & "Pe: " & FormatNumber(Dunst_Uebergangswert_Pe, 1) & vbCrLf _
                                & "Psw: " & FormatNumber(Dampf_Dunst_2, 1) & vbCrLf _
                                & "Z_i: " & FormatNumber(dHi_int2, -1) & vbCrLf _
                                & "Z_e: " & FormatNumber(dHe_int2, -1) & vbCrLf _
                                & "g_i: " & FormatNumber(Dunst_gi, 5) & vbCrLf _
                                & "g_e: " & FormatNumber(Dunst_ge, 5) & vbCrLf _
                                & "m_W_V: " & FormatNumber(Dunst_m_W_V, 5)

                                ' Same copy into Ergebnis and the same pass/fail test as the
                                ' single-flag case, marked with the Fall d caption.
                                Ergebnis.Fall = My.Settings.Beschriftung_Fall_d 'Fall d)
                                Ergebnis.Tauwasser_gi = DG_Hi1_2
                                Ergebnis.Tauwasser_ge = DG_Ze1_2
                                Ergebnis.Tauwasser_m_W_T = Tau_Frost_c_2_DauerM
                                Ergebnis.Verdunstung_gi = Dunst_gi
                                Ergebnis.Verdunstung_ge = Dunst_ge
                                Ergebnis.Verdunstung_m_W_V = Dunst_m_W_V

                                If Ergebnis.Tauwasser_m_W_T > 0.5 Or Ergebnis.Tauwasser_m_W_T > Ergebnis.Verdunstung_m_W_V Then
                                    Ergebnis.Ergebnis = My.Settings.Beschriftung_Nicht_Erfuellt 'nicht erfüllt
                                Else
                                    Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt 'erfüllt

                                End If

                            Case Is > 1 'Mehrere Kondensationsschichten; Fall c

                                ' From the inside to the first plane the line is straight. Between
                                ' the planes it follows each boundary's saturation value, and from
                                ' the second plane it runs straight to Pe_Nord, so across that
                                ' span it lies on the red curve.
                                gr.DrawLine(Saettigung_TD_Dust, Bauteil_X(1), Y_Seite(2) - Dunst_Uebergangswert_Pi * Bewertungsbereichsanteil, Dunst_Kondensationswert_1, Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1) * Bewertungsbereichsanteil)

                                ' Segments run from boundary Zaehler to Zaehler+1. For example,
                                ' planes at indices 2 and 6 give segments from Bauteil_X(3) to
                                ' Bauteil_X(7).
                                For Zaehler = Dunst_Kondensation_1 + 1 To Dunst_Kondensation_2
                                    gr.DrawLine(Saettigung_TD_Dust, Bauteil_X(Zaehler), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(Zaehler) * Bewertungsbereichsanteil, Bauteil_X(Zaehler + 1), Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(Zaehler + 1) * Bewertungsbereichsanteil)
                                Next
                                gr.DrawLine(Saettigung_TD_Dust, Dunst_Kondensationswert_2, Y_Seite(2) - Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_2 + 1) * Bewertungsbereichsanteil, Bauteil_X(16), Y_Seite(2) - Dunst_Uebergangswert_Pe_Nord * Bewertungsbereichsanteil)

                                'Kondensationsbereich anzeigen
                                Dim Kondensation As New Rectangle(CInt(Dunst_Kondensationswert_1), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond As Brush = FunktionHatch(102) 'Dunkelblau
                                gr.FillRectangle(Dunst_Kond, Kondensation)

                                Dim Kondensation2 As New Rectangle(CInt(Dunst_Kondensationswert_1 - 20), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond2 As Brush = FunktionHatch(103) 'hellblau
                                gr.FillRectangle(Dunst_Kond2, Kondensation2)

                                Dim Kondensation3 As New Rectangle(CInt(Dunst_Kondensationswert_2), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond3 As Brush = FunktionHatch(102) 'Dunkelblau
                                gr.FillRectangle(Dunst_Kond3, Kondensation3)

                                Dim Kondensation4 As New Rectangle(CInt(Dunst_Kondensationswert_2 - 20), CInt(Y_Seite(1)), 20, CInt(BT_Y_Hoehe))
                                Dim Dunst_Kond4 As Brush = FunktionHatch(103) 'hellblau
                                gr.FillRectangle(Dunst_Kond4, Kondensation4)


                                ' Both planes have their own flow pressure. Dampf_Dunst_3, the
                                ' saturation value at the outer plane, drives the outward
                                ' evaporation flow, while Dampf_Dunst_2 drives the inward one.
                                Dim Berechnung_Druck_Psw_Dunst As Single = Berechnung_Druck_Psw(Dunst_Kondensation_1)
                                Dim Berechnung_Druck_Psw_Dunst2 As Single = Berechnung_Druck_Psw(Dunst_Kondensation_2)
                                Dim Dampf_Dunst_2 As Single = Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_1 + 1)
                                Dim Dampf_Dunst_3 As Single = Bauteilauswertung.Dampf_Dunst(Dunst_Kondensation_2 + 1)
                                Dim dsd_Schicht_Sd_Hi_2 As Single = 0
                                Dim Schichtzaehler_Di_2 As Single
                                For Schichtzaehler_Di_2 = 1 To Dunst_Kondensation_1 Step 1
                                    dsd_Schicht_Sd_Hi_2 += Bauteil.Dicke(Schichtzaehler_Di_2) / 10000 * Bauteil.Mue_Min(Schichtzaehler_Di_2)
                                Next
                                Dim dsd_Sd_Zu_Tau_Winter_2 As Single = 0
                                Dim Schichtzaehler_2 As Single
                                ' Three separate sums: the inside part up to the first plane with
                                ' Mue_Min, the outside part after the second plane with Mue_Max,
                                ' and the part between the planes, also with Mue_Max.
                                For Schichtzaehler_2 = Dunst_Kondensation_2 + 1 To 15 Step 1
                                    dsd_Sd_Zu_Tau_Winter_2 += Bauteil.Dicke(Schichtzaehler_2) / 10000 * Bauteil.Mue_Max(Schichtzaehler_2)
                                Next

                                Dim dsd_Sd_Zu_Tau_Winter_2_ges As Single = 0
                                Dim Schichtzaehler_2_ges As Single
                                ' Covers only the layers strictly between the two planes, from the
                                ' first index plus one up to the second. This Z_z separates the
                                ' two planes.
                                For Schichtzaehler_2_ges = Dunst_Kondensation_1 + 1 To Dunst_Kondensation_2 Step 1
                                    dsd_Sd_Zu_Tau_Winter_2_ges += Bauteil.Dicke(Schichtzaehler_2_ges) / 10000 * Bauteil.Mue_Max(Schichtzaehler_2_ges)
                                Next


                                ' All three sums go through the same 1.5 × 10^6 factor so that the
                                ' flows below share one scale.
                                Dim dsd_Schicht_Sd_Hi_ges_2 As Single = 1.5 * 10 ^ 6 * dsd_Schicht_Sd_Hi_2 'Sd-Wert [3] 
                                Dim dsd_Schicht_Sd_Ze_ges_2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2 'Sd-Wert [3] 
                                Dim dsd_Schicht_Sd_Ze_ges_2_ges As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2_ges 'Sd-Wert [3] 
                                'Fall C
                                Dim DG_Hi1_2 As Single = (Berechnung_Druck_Pi - Berechnung_Druck_Psw_Dunst) / dsd_Schicht_Sd_Hi_ges_2 * 1000 ' Differenz-Dampfdruckstrom (innen) [1]
                                Dim DG_Ze1_2 As Single = (Berechnung_Druck_Psw_Dunst2 - Berechnung_Druck_Pe) / dsd_Schicht_Sd_Ze_ges_2 * 1000 ' Differenz-Dampfdruckstrom (außen) 
                                ' Flow between the two planes, driven by the difference of their
                                ' pressures. It is taken away from the inner plane's balance and
                                ' added to the outer plane's balance.
                                Dim DG_Zw1_2 As Single = (Berechnung_Druck_Psw_Dunst - Berechnung_Druck_Psw_Dunst2) / dsd_Schicht_Sd_Ze_ges_2_ges * 1000 ' Differenz-Dampfdruckstrom (zwischen) 

                                'Periodendauer in Sekunden [s]**5
                                Dim Tau_Frost_c_2_Dauer1 As Single = Bauteil.Tau_Dauer * (DG_Hi1_2 - DG_Zw1_2)
                                ' Condensate at the inner plane is inflow minus the flow between
                                ' the planes; at the outer plane it is the flow between the planes
                                ' minus outflow. Their sum, scaled by 1/1000, is the condensate
                                ' figure.
                                Dim Tau_Frost_c_2_Dauer2 As Single = Bauteil.Tau_Dauer * (DG_Zw1_2 - DG_Ze1_2)
                                ' Adding the two balances makes the flow between the planes
                                ' cancel. The total therefore equals Tau_Dauer times (g_i − g_e),
                                ' scaled by 1/1000.
                                Dim Tau_Frost_c_2_DauerM As Single = (Tau_Frost_c_2_Dauer1 + Tau_Frost_c_2_Dauer2) / 1000 'in Monate

                                '--------------------Ausgabe der Verdunstungsperiodenberechnung
                                'U-Werte
                                Dim Dunst_gi, Dunst_ge, Dunst_t_V_1, Dunst_t_V_2 As Single
                                Dim dHi_int2 As Single = 1.5 * 10 ^ 6 * dsd_Schicht_Sd_Hi_2 'Sd-Wert [3] 
                                Dim dHe_int2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2 'Sd-Wert [3] 
                                Dim dZw_int2 As Single = 1.5 * 10 ^ 6 * dsd_Sd_Zu_Tau_Winter_2_ges 'Sd-Wert [3] 
                                'Fall D

                                Dunst_gi = (Dampf_Dunst_2 - Dunst_Uebergangswert_Pi) / dHi_int2 * 1000
                                ' The inward flow uses the inner plane's pressure and the outward
                                ' flow the outer plane's, each over its own outer resistance.
                                Dunst_ge = (Dampf_Dunst_3 - Dunst_Uebergangswert_Pe) / dHe_int2 * 1000
                                ' Time for each plane to dry, its condensate divided by its own
                                ' evaporation flow. For example, 400 over 4 gives 100 and 200 over
                                ' 1 gives 200.
                                Dunst_t_V_1 = Tau_Frost_c_2_Dauer1 / Dunst_gi
                                Dunst_t_V_2 = Tau_Frost_c_2_Dauer2 / Dunst_ge
                                'Fall D ERGEBNIS: monatliche verdunstungsperiode
                                Dim Dunst_Menge As Single
                                ' Whichever plane dries first decides the second phase. Until then
                                ' both flows run. Afterwards the dried side's flow is replaced by
                                ' one over its Z plus Z_z, using Dampf_Dunst_2 as the driving
                                ' pressure in both branches.
                                If Dunst_t_V_1 < Dunst_t_V_2 Then
                                    ' For example, with drying times 100 and 200, g_i 4, g_e 1 and
                                    ' a Dunst_Dauer of 300: 100 × 5 + 200 × (reduced inner flow +
                                    ' 1).
                                    Dunst_Menge = Dunst_t_V_1 * (Dunst_gi + Dunst_ge) + (Bauteil.Dunst_Dauer - Dunst_t_V_1) * ((Dampf_Dunst_2 - Dunst_Uebergangswert_Pi) / (dHi_int2 + dZw_int2) * 1000 + Dunst_ge)
                                Else
                                    ' This is the mirror case: the outer plane dries first, so the
                                    ' outward flow is replaced by one over Z_e plus Z_z, and the
                                    ' inward flow continues unchanged.
                                    Dunst_Menge = Dunst_t_V_2 * (Dunst_gi + Dunst_ge) + (Bauteil.Dunst_Dauer - Dunst_t_V_2) * (Dunst_gi + (Dampf_Dunst_2 - Dunst_Uebergangswert_Pe) / (dHe_int2 + dZw_int2) * 1000)
                                End If
                                ' The evaporation figure gets the same 1/1000 scaling as the
                                ' single-plane branches, so the pass/fail test below compares like
                                ' with like.
                                Dim Dunst_m_W_V As Single = Dunst_Menge / 1000 'in Monate

                                '---------------------------------------------------------
                                Auswertung_Text_2.Text = "" 'Leeren
                                ' In this report, FormatNumber with −1 digits for the Z values
                                ' uses the regional default number of decimals, and every flow and
                                ' period uses five decimals.
                                Auswertung_Text_2.Text = My.Settings.Beschriftung_Tauperiode & vbCrLf _
                                & "Pi: " & FormatNumber(Berechnung_Druck_Pi, 1) & vbCrLf _
                                & "Pe: " & FormatNumber(Berechnung_Druck_Pe, 1) & vbCrLf _
                                & "Psw1: " & FormatNumber(Berechnung_Druck_Psw_Dunst, 1) & vbCrLf _
                                & "Psw2: " & FormatNumber(Berechnung_Druck_Psw_Dunst2, 1) & vbCrLf _
                                & "Z_i: " & FormatNumber(dsd_Schicht_Sd_Hi_ges_2, -1) & vbCrLf _
                                & "Z_e: " & FormatNumber(dsd_Schicht_Sd_Ze_ges_2, -1) & vbCrLf _
                                & "Z_z: " & FormatNumber(dsd_Schicht_Sd_Ze_ges_2_ges, -1) & vbCrLf _
                                & "g_i: " & FormatNumber(DG_Hi1_2, 5) & vbCrLf _
                                & "g_e: " & FormatNumber(DG_Ze1_2, 5) & vbCrLf _
                                & "g_z: " & FormatNumber(DG_Zw1_2, 5) & vbCrLf _
                                & "m_W_T: " & FormatNumber(Tau_Frost_c_2_DauerM, 5) & vbCrLf _
                                & My.Settings.Beschriftung_Verdunstungsperiode & vbCrLf _
                                & "Pi: " & FormatNumber(Dunst_Uebergangswert_Pi, 1) & vbCrLf _
                                & "Pe: " & FormatNumber(Dunst_Uebergangswert_Pe, 1) & vbCrLf _
                                & "Psw: " & FormatNumber(Dampf_Dunst_2, 1) & vbCrLf _
                                & "Z_i: " & FormatNumber(dHi_int2, -1) & vbCrLf _
                                & "Z_e: " & FormatNumber(dHe_int2, -1) & vbCrLf _
                                & "Z_z: " & FormatNumber(dZw_int2, -1) & vbCrLf _
                                & "g_i: " & FormatNumber(Dunst_gi, 5) & vbCrLf _
                                & "g_e: " & FormatNumber(Dunst_ge, 5) & vbCrLf _
                                & "t_V_1: " & FormatNumber(Dunst_t_V_1, 5) & vbCrLf _
                                & "t_V_2: " & FormatNumber(Dunst_t_V_2, 5) & vbCrLf _
                                & "m_W_V: " & FormatNumber(Dunst_m_W_V, 5)

                                ' Results go into Ergebnis under the Fall c caption. The same
                                ' fixed 0.5 limit and the same comparison with the evaporation
                                ' figure decide between met and not met.
                                Ergebnis.Fall = My.Settings.Beschriftung_Fall_c 'Fall c)
                                Ergebnis.Tauwasser_gi = DG_Hi1_2
                                Ergebnis.Tauwasser_ge = DG_Ze1_2
                                Ergebnis.Tauwasser_m_W_T = Tau_Frost_c_2_DauerM
                                Ergebnis.Verdunstung_gi = Dunst_gi
                                Ergebnis.Verdunstung_ge = Dunst_ge
                                Ergebnis.Verdunstung_m_W_V = Dunst_m_W_V

                                If Ergebnis.Tauwasser_m_W_T > 0.5 Or Ergebnis.Tauwasser_m_W_T > Ergebnis.Verdunstung_m_W_V Then
                                    Ergebnis.Ergebnis = My.Settings.Beschriftung_Nicht_Erfuellt 'nicht erfüllt
                                Else
                                    Ergebnis.Ergebnis = My.Settings.Beschriftung_Erfuellt 'erfüllt

                                End If

                        End Select

                End Select


                ' Shared output for every branch that was reached: the case caption and the
                ' verdict on two lines. The two text boxes show the condensate and evaporation
                ' figures with five decimals; in the no-flag case both are 0.
                Auswertung_Text.Text = Ergebnis.Fall & vbCrLf & Ergebnis.Ergebnis

                Text_Tau_m_W_T.Text = FormatNumber(Ergebnis.Tauwasser_m_W_T, 5)
                Text_Dunst_m_W_V.Text = FormatNumber(Ergebnis.Verdunstung_m_W_V, 5)

            End If ' Falls Bauteil-Gesamtdicke > 0

            ' Vorherige Bild aktualisieren.
            Grafik_Dunst.Image = bm
            ' Releases the Graphics object, fonts and pens created at the start. The bitmap is not
            ' disposed here, because the picture box still displays it and the next call disposes
            ' it after the swap.
            gr.Dispose() : TitelFont.Dispose() : SecTitelFont.Dispose() : GlaserbereichBeschriftungFont.Dispose() : SkalaFont.Dispose() : BauteilsBeschriftungsFont.Dispose()
            DunkelrotPLinie.Dispose() : Saettigung_TD.Dispose() : Saettigung_TD_Fein.Dispose() : Saettigung_TD_Dust.Dispose() : Saettigung_TD_Kritisch.Dispose() : Saettigung_TD_Dust_Kritisch.Dispose() : Begrenzugslinie.Dispose()


        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region

End Class
