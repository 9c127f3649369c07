' Redraws the temperature profile of a layered building element into Grafik_Temp and, in the same
' pass, computes the U-value and the temperature at every layer face. A new bitmap sized from the
' control is attached first. The layer bar, millimetre scale, legend and temperature axis are
' painted before the temperature curve. Inputs come from shared fields: Dicke, Schraffur,
' Bezeichnung, Bauteil.Lambda, RSI, RSE and the two air temperatures. Results go back to UWert,
' Temp, Temperatur, Bauteilauswertung.Lambda and column 0 of Tabelle_Berechnung_rechts. UWert must
' be rebuilt before the face temperatures, because each of them uses it.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class GlaserControl
    Inherits UserControl


    ''' <summary>
    ''' Takes no arguments and returns nothing; all inputs and outputs are fields of the class.
    ''' Drawing and calculation run only when the summed thickness is positive. With no thick layer
    ''' the control shows a blank white picture, and UWert, Temp, Temperatur and the table keep
    ''' their previous values.
    ''' </summary>
    Private Sub Grafik_Temp_2010_Aktualisieren()
        ' Collects every GDI+ object created below so the Finally block can release it, even when
        ' drawing stops early. The bitmap is not added, because the control keeps showing it after
        ' the method returns.
        Dim Grafikressourcen As New List(Of IDisposable)
        ' Wraps the whole redraw. The empty Catch swallows any exception, so a failure shows only
        ' as a partly drawn or unchanged picture.
        Try

            '#Schritt_1a: Hilfsvariablen und Grafikgrösse/Grafikfläche definieren #################################################################################
            '############################################################################################
            '############################################################################################

            Grafik_Temp.Width = Me.Width - 20
            ' Leaves 20 px of the control's width and 38 px of its height outside the picture.
            ' Every size computed below is derived from these two values.
            Grafik_Temp.Height = Me.Height - 38

            ' A 32-bit ARGB surface exactly as large as Grafik_Temp. Every coordinate used below
            ' is measured from its top-left corner.
            Dim grafikfläche_temp As New Bitmap(Grafik_Temp.Width, Grafik_Temp.Height, Imaging.PixelFormat.Format32bppArgb) 'Gesamte Grafikfläche aufziehen
            Dim grafikobjekt_temp As Graphics = Graphics.FromImage(grafikfläche_temp)                                       'Grafikfunktion mit Grafikfläche verknüpfen
            ' Registered for disposal at once, so the Graphics is released even if a later step
            ' throws.
            Grafikressourcen.Add(grafikobjekt_temp)
            grafikobjekt_temp.Clear(Color.White)                                'Grafikhintergrund auf weiss setzen
            ' The old image is captured before the new bitmap is attached and disposed only
            ' afterwards. This way the control never refers to a disposed image.
            Dim grafikfläche_alt As Image = Grafik_Temp.Image
            Grafik_Temp.Image = grafikfläche_temp                               'Grafikfläche zuweisen
            If grafikfläche_alt IsNot Nothing Then grafikfläche_alt.Dispose()

            ' Only the values 0 and 1 change the rendering settings. Any other value leaves the
            ' Graphics defaults in place.
            Select Case VB_Grafik_Qualitaet                                     'Einstellung 0 = Aus, 1 = Ein

                Case 0                                                          'Schlechte Qualität
                    grafikobjekt_temp.CompositingQuality = CompositingQuality.HighSpeed
                    grafikobjekt_temp.TextRenderingHint = TextRenderingHint.SingleBitPerPixel
                    grafikobjekt_temp.SmoothingMode = SmoothingMode.HighSpeed

                Case 1                                                          'Gute Qualität
                    grafikobjekt_temp.CompositingQuality = CompositingQuality.HighQuality
                    grafikobjekt_temp.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                    grafikobjekt_temp.SmoothingMode = SmoothingMode.HighQuality

            End Select

            'Grafiktexte lesen
            Dim text_temperaturverlauf_im_schichtaufbau As String = My.Settings.Beschriftung_Temperaturverlauf_im_Schichtaufbau
            ' The label prefixes get ": " appended here, so the number can follow directly when
            ' the U-value and thickness rows are drawn.
            Dim text_dicke As String = My.Settings.Beschriftung_Dicke & ": "
            Dim text_u_wert As String = My.Settings.Beschriftung_U_Wert & ": "
            ' The unit suffix of the U-value row is fixed text and is not read from the settings.
            Dim text_u_wert_end As String = " [W/(m²*K)]"
            Dim text_temperaturverlauf As String = My.Settings.Beschriftung_Temperaturverlauf
            Dim text_tauperiode As String = My.Settings.Beschriftung_Tauperiode
            Dim text_verdunstungsperiode As String = My.Settings.Beschriftung_Verdunstungsperiode
            ' Header of the right-hand text column: words from the settings combined with the
            ' Schichtbereich field, followed on the same row by the Prozent share.
            Dim Text_Bauteilbeschriftung_1_oben As String = My.Settings.Beschriftung_Schichtbereich & " " & My.Settings.Beschriftung_Nr & ". " & Schichtbereich
            Dim Text_Bauteilbeschriftung_1_unten As String = "[" & My.Settings.Beschriftung_Anteil & " " & Prozent & " %]"
            ' Second header row: Typ followed by RSI and RSE, each formatted with two decimals in
            ' the current culture, e.g. "(0.13/0.04)".
            Dim Text_Bauteilbeschriftung_2_unten As String = Typ & " (" & FormatNumber(RSI, 2) & "/" & FormatNumber(RSE, 2) & ")"

            'Grafikfonts nach Vorgabewerten bennenen
            Dim Font_Temp1 As New Font("Arial", 12, FontStyle.Bold)                 'Schriftart Arial (Bold)
            Dim Font_Temp2 As New Font("Arial", 9, FontStyle.Bold)                 'Schriftart Arial (Bold)
            Dim FONT_Legende As New Font("Arial Narrow", 8)                         'Schriftart für Werte
            Dim FONT_Skala As New Font("Arial", 7)                          'Schriftart für Skala
            Dim FONT_Nummer As New Font("Arial", 7, FontStyle.Bold)           'Schriftart für Schichtenanzahl
            Dim Font_Temp_Werte As New Font("Arial", 6)                  'Schriftart für Temperaturwerte
            ' Bold narrow font, used only for the two header rows in the right-hand column.
            Dim Font_Temp_Beschriftung_unten_Bauteil_Beschriftung_unten As New Font("Arial Narrow", 10, FontStyle.Bold)

            'Farben und Linienarten der verschiedenen Linien/Balken usw. nach Vorgabewerten bestimmen
            Dim StiftGrau_schmal As New Pen(Color.Gray, 1)                   'Farbe und Linienstärke für Schichenbezeichnungsbalken
            ' The wide blue pen draws both the temperature curve and the drop at the inside
            ' surface. The narrow blue pen draws the temperature axis and its ticks.
            Dim StiftBlau_breit As New Pen(Color.Blue, 2)                           'Farbe und Linienstärke für Temperaturlinie
            Dim StiftBlau_schmal As New Pen(Color.Blue, 1)
            Dim StiftSchwarz_breit As New Pen(Color.Black, 2)                       'Stiftfarbe und -stärke für Rahmenaussenlinie
            ' Green appears here only as the legend sample of the evaporation-period entry.
            Dim StiftGrün_breit As New Pen(Color.Green, 2)                          'Farbe und Linienstärke für Verdunstungsperiodelinien
            ' All fonts and pens join the disposal list. The Brushes.* objects used below are
            ' shared system brushes and are not added.
            Grafikressourcen.AddRange(New IDisposable() {Font_Temp1, Font_Temp2, FONT_Legende, FONT_Skala, FONT_Nummer, Font_Temp_Werte, Font_Temp_Beschriftung_unten_Bauteil_Beschriftung_unten, StiftGrau_schmal, StiftBlau_breit, StiftBlau_schmal, StiftSchwarz_breit, StiftGrün_breit})


            'Hilfsvariablen leeren/deklarieren/
            Dim Temp_Kordinate_x1(16) As Single
            Dim Nummer_Mitte(16) As Single
            ' Elements 1 and 2 hold the top and bottom of the layer bar; element 0 is not used.
            Dim Balken_Kordinate_y(2) As Single
            ' Declared Integer, so the vertical middle of the bar is rounded when it is assigned.
            Dim Y_Balken As Integer
            ' Rectangles 1..15 are the individual layers. Rectangle 16 spans the whole element and
            ' is used for the thick black outline.
            Dim rechteck1_temp, rechteck2_temp, rechteck3_temp, rechteck4_temp, rechteck5_temp, rechteck6_temp, rechteck7_temp, rechteck8_temp, rechteck9_temp, rechteck10_temp, rechteck11_temp, rechteck12_temp, rechteck13_temp, rechteck14_temp, rechteck15_temp, rechteck16_temp As Rectangle

            '#Schritt_1b: Hilfsvariablen berechnen #################################################################################
            '############################################################################################
            '############################################################################################
            Dim I As Single

            Dim faktor As Single                                                    'Hilfsvariable
            Dim Gesamtbreite_Bauteil As Single                                      'Hilfsvariable
            Dim Bezeichnung_Länge_Max As Single                                     'Hilfsvariable

            Dim startpunkt_oben_x As Single
            Dim Skalenabstand_oben As Single
            Dim skalenabstand_links As Single

            Dim Temp_Skalennullpunkt As Single

            faktor = 0
            Gesamtbreite_Bauteil = 0
            startpunkt_oben_x = 0
            Skalenabstand_oben = 0

            'Gesamtbreite des Bauteils berechnen
            For I = 1 To Schichten_max
                ' Sums layer thicknesses 1..Schichten_max. The labels drawn later show the total /
                ' 10 as mm and the total / 100 as cm, so one Dicke unit is a tenth of a millimetre
                ' (2000 = 200 mm).
                Gesamtbreite_Bauteil = Gesamtbreite_Bauteil + Dicke(I)
            Next

            'Hilfsvariablen mit x fuer Grafiken und cm fuer Bauteilauswertung ffüllen
            Bezeichnung_Länge_Max = Grafik_Temp.Height - 80                                              'Maximale Bezeichnungshöhe eintragen
            ' Top margin of the bar. The same 35 is also subtracted from the width when the
            ' horizontal scale factor is computed.
            Skalenabstand_oben = 35

            ' Width kept free on the right for the headers, the legend and the U-value text.
            skalenabstand_links = 300

            'Massstab der Schichtdicken in der Grafik bestimmen
            faktor = (Grafik_Temp.Width - Skalenabstand_oben - skalenabstand_links) / Gesamtbreite_Bauteil

            '#######################################################################################################
            '#######################################################################################################
            '#######################################################################################################

            'x-Kordinate des Anfangspunktes der Temperaturgrafik bestimmen

            startpunkt_oben_x = 60

            '#######################################################################################################

            'Startpunkt der Beschriftung rechts neben der Grafik bestimmen
            Temp_Skalennullpunkt = Grafik_Temp.Width - (skalenabstand_links - 45)

            ' Each edge is the previous edge plus that layer's scaled thickness. A layer with
            ' Dicke 0 collapses to zero width, so x1(k+1) equals x1(k). Example with faktor 0.155:
            ' layers of 2000 and 1000 give edges 60, 370 and 525.
            Temp_Kordinate_x1(1) = 0 + startpunkt_oben_x
            Temp_Kordinate_x1(2) = (Temp_Kordinate_x1(1) + Dicke(1) * faktor)                                  'oberer Rand Schicht 1
            Temp_Kordinate_x1(3) = (Temp_Kordinate_x1(2) + Dicke(2) * faktor)
            Temp_Kordinate_x1(4) = (Temp_Kordinate_x1(3) + Dicke(3) * faktor)
            Temp_Kordinate_x1(5) = (Temp_Kordinate_x1(4) + Dicke(4) * faktor)
            Temp_Kordinate_x1(6) = (Temp_Kordinate_x1(5) + Dicke(5) * faktor)
            Temp_Kordinate_x1(7) = (Temp_Kordinate_x1(6) + Dicke(6) * faktor)
            Temp_Kordinate_x1(8) = (Temp_Kordinate_x1(7) + Dicke(7) * faktor)
            Temp_Kordinate_x1(9) = (Temp_Kordinate_x1(8) + Dicke(8) * faktor)
            Temp_Kordinate_x1(10) = (Temp_Kordinate_x1(9) + Dicke(9) * faktor)
            Temp_Kordinate_x1(11) = (Temp_Kordinate_x1(10) + Dicke(10) * faktor)
            Temp_Kordinate_x1(12) = (Temp_Kordinate_x1(11) + Dicke(11) * faktor)
            Temp_Kordinate_x1(13) = (Temp_Kordinate_x1(12) + Dicke(12) * faktor)
            Temp_Kordinate_x1(14) = (Temp_Kordinate_x1(13) + Dicke(13) * faktor)
            Temp_Kordinate_x1(15) = (Temp_Kordinate_x1(14) + Dicke(14) * faktor)
            ' x1(16) is the right edge used for the outline, the scale end, the outside label and
            ' the last curve segment.
            Temp_Kordinate_x1(16) = (Temp_Kordinate_x1(15) + Dicke(15) * faktor)

            ' Each centre is the mean of a layer's two edges: edges 60 and 370 give 215, where the
            ' number "1" is drawn.
            Nummer_Mitte(1) = ((Temp_Kordinate_x1(1) + Temp_Kordinate_x1(2)) / 2)
            Nummer_Mitte(2) = ((Temp_Kordinate_x1(2) + Temp_Kordinate_x1(3)) / 2)
            Nummer_Mitte(3) = ((Temp_Kordinate_x1(3) + Temp_Kordinate_x1(4)) / 2)
            Nummer_Mitte(4) = ((Temp_Kordinate_x1(4) + Temp_Kordinate_x1(5)) / 2)
            Nummer_Mitte(5) = ((Temp_Kordinate_x1(5) + Temp_Kordinate_x1(6)) / 2)
            Nummer_Mitte(6) = ((Temp_Kordinate_x1(6) + Temp_Kordinate_x1(7)) / 2)
            Nummer_Mitte(7) = ((Temp_Kordinate_x1(7) + Temp_Kordinate_x1(8)) / 2)
            Nummer_Mitte(8) = ((Temp_Kordinate_x1(8) + Temp_Kordinate_x1(9)) / 2)
            Nummer_Mitte(9) = ((Temp_Kordinate_x1(9) + Temp_Kordinate_x1(10)) / 2)
            Nummer_Mitte(10) = ((Temp_Kordinate_x1(10) + Temp_Kordinate_x1(11)) / 2)
            Nummer_Mitte(11) = ((Temp_Kordinate_x1(11) + Temp_Kordinate_x1(12)) / 2)
            Nummer_Mitte(12) = ((Temp_Kordinate_x1(12) + Temp_Kordinate_x1(13)) / 2)
            Nummer_Mitte(13) = ((Temp_Kordinate_x1(13) + Temp_Kordinate_x1(14)) / 2)
            Nummer_Mitte(14) = ((Temp_Kordinate_x1(14) + Temp_Kordinate_x1(15)) / 2)
            Nummer_Mitte(15) = ((Temp_Kordinate_x1(15) + Temp_Kordinate_x1(16)) / 2)

            ' The top of the bar equals the top margin, 35 px.
            Balken_Kordinate_y(1) = (0 + Skalenabstand_oben)
            ' Bottom of the bar: 35 + 382 = 417 in the running example.
            Balken_Kordinate_y(2) = (0 + Skalenabstand_oben + Bezeichnung_Länge_Max)

            ' Vertical middle of the bar, (35 + 417) / 2 = 226. It is used for the layer numbers
            ' and for the rotated side labels.
            Y_Balken = ((Balken_Kordinate_y(1) + Balken_Kordinate_y(2)) / 2)

            ' Rectangle takes Integer values, so the Single coordinates and widths are rounded on
            ' conversion. Neighbouring layers can therefore differ by a pixel from their exact
            ' scaled edges.
            rechteck1_temp = New Rectangle(Temp_Kordinate_x1(1), Balken_Kordinate_y(1), Dicke(1) * faktor, Bezeichnung_Länge_Max)
            rechteck2_temp = New Rectangle(Temp_Kordinate_x1(2), Balken_Kordinate_y(1), Dicke(2) * faktor, Bezeichnung_Länge_Max)
            rechteck3_temp = New Rectangle(Temp_Kordinate_x1(3), Balken_Kordinate_y(1), Dicke(3) * faktor, Bezeichnung_Länge_Max)
            rechteck4_temp = New Rectangle(Temp_Kordinate_x1(4), Balken_Kordinate_y(1), Dicke(4) * faktor, Bezeichnung_Länge_Max)
            rechteck5_temp = New Rectangle(Temp_Kordinate_x1(5), Balken_Kordinate_y(1), Dicke(5) * faktor, Bezeichnung_Länge_Max)
            rechteck6_temp = New Rectangle(Temp_Kordinate_x1(6), Balken_Kordinate_y(1), Dicke(6) * faktor, Bezeichnung_Länge_Max)
            rechteck7_temp = New Rectangle(Temp_Kordinate_x1(7), Balken_Kordinate_y(1), Dicke(7) * faktor, Bezeichnung_Länge_Max)
            rechteck8_temp = New Rectangle(Temp_Kordinate_x1(8), Balken_Kordinate_y(1), Dicke(8) * faktor, Bezeichnung_Länge_Max)
            rechteck9_temp = New Rectangle(Temp_Kordinate_x1(9), Balken_Kordinate_y(1), Dicke(9) * faktor, Bezeichnung_Länge_Max)
            rechteck10_temp = New Rectangle(Temp_Kordinate_x1(10), Balken_Kordinate_y(1), Dicke(10) * faktor, Bezeichnung_Länge_Max)
            rechteck11_temp = New Rectangle(Temp_Kordinate_x1(11), Balken_Kordinate_y(1), Dicke(11) * faktor, Bezeichnung_Länge_Max)
            rechteck12_temp = New Rectangle(Temp_Kordinate_x1(12), Balken_Kordinate_y(1), Dicke(12) * faktor, Bezeichnung_Länge_Max)
            rechteck13_temp = New Rectangle(Temp_Kordinate_x1(13), Balken_Kordinate_y(1), Dicke(13) * faktor, Bezeichnung_Länge_Max)
            rechteck14_temp = New Rectangle(Temp_Kordinate_x1(14), Balken_Kordinate_y(1), Dicke(14) * faktor, Bezeichnung_Länge_Max)
            rechteck15_temp = New Rectangle(Temp_Kordinate_x1(15), Balken_Kordinate_y(1), Dicke(15) * faktor, Bezeichnung_Länge_Max)
            ' Outline of the whole element, from the left edge across the total scaled width.
            rechteck16_temp = New Rectangle(Temp_Kordinate_x1(1), Balken_Kordinate_y(1), Gesamtbreite_Bauteil * faktor, Bezeichnung_Länge_Max)

            '#Schritt_2: #################################################################################
            '############################################################################################

            If Gesamtbreite_Bauteil > 0 Then

                'Beschriftung in Grafik_temp erstellen
                grafikobjekt_temp.DrawString(text_temperaturverlauf_im_schichtaufbau.ToString, Font_Temp1, Brushes.Black, Temp_Kordinate_x1(1), 10)
                ' Two header rows in the right-hand column, placed 30 and 15.6 px above the bar
                ' top. This keeps them clear of the legend entries, which start at the bar top.
                grafikobjekt_temp.DrawString(Text_Bauteilbeschriftung_1_oben & " " & Text_Bauteilbeschriftung_1_unten, Font_Temp_Beschriftung_unten_Bauteil_Beschriftung_unten, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + -30)
                grafikobjekt_temp.DrawString(Text_Bauteilbeschriftung_2_unten, Font_Temp_Beschriftung_unten_Bauteil_Beschriftung_unten, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + -15.6)


                'Grundraster zeichnen: Linien fuer Dicke:
                grafikobjekt_temp.DrawString("[mm] 0", FONT_Skala, Brushes.Black, Temp_Kordinate_x1(1) - 30, Balken_Kordinate_y(2) + 15)
                grafikobjekt_temp.DrawLine(StiftGrau_schmal, Temp_Kordinate_x1(1), Balken_Kordinate_y(2) + 10, Temp_Kordinate_x1(16), Balken_Kordinate_y(2) + 10)

                grafikobjekt_temp.DrawLine(StiftGrau_schmal, Temp_Kordinate_x1(1), Balken_Kordinate_y(2) + 5, Temp_Kordinate_x1(1), Balken_Kordinate_y(2) + 15)
                grafikobjekt_temp.DrawLine(StiftGrau_schmal, Temp_Kordinate_x1(16), Balken_Kordinate_y(2) + 5, Temp_Kordinate_x1(16), Balken_Kordinate_y(2) + 15)

                ' The end label shows the total in millimetres (Dicke / 10). The Single becomes
                ' text by implicit conversion, so 3000 prints "300".
                grafikobjekt_temp.DrawString(Gesamtbreite_Bauteil / 10, FONT_Skala, Brushes.Black, Temp_Kordinate_x1(16), Balken_Kordinate_y(2) + 15)

                ' Intermediate ticks every 500 units (50 mm), labelled I × 50. The GoTo leaves as
                ' soon as a tick would reach or pass the right end, so the end tick is not drawn
                ' twice. Example: a total of 3000 gives ticks at 50, 100, 150, 200 and 250 mm and
                ' stops at I = 6.
                For I = 1 To 500
                    If I * 500 >= Gesamtbreite_Bauteil Then GoTo Skalenende
                    grafikobjekt_temp.DrawLine(StiftGrau_schmal, Temp_Kordinate_x1(1) + I * 500 * faktor, Balken_Kordinate_y(2) + 5, Temp_Kordinate_x1(1) + I * 500 * faktor, Balken_Kordinate_y(2) + 15)
                    ' The tick label shares the tick's x. For I = 1 with faktor 0.155, both are at
                    ' 60 + 77.5.
                    grafikobjekt_temp.DrawString(I * 50, FONT_Skala, Brushes.Black, Temp_Kordinate_x1(1) + I * 500 * faktor, Balken_Kordinate_y(2) + 15)
                Next

' Jump target that ends the tick loop early.
Skalenende:

                ' Holds the hatch brush for the current layer, as returned by FunktionHatch for
                ' that layer's Schraffur value.
                Dim Pinselart_Schichtsymbolik As Brush

                ' Each of the 15 blocks follows the same pattern and runs only for a layer with
                ' positive thickness: fill with its hatch, draw a grey border and put its number
                ' in the bar. When VB_Legende = 1 it also adds a legend entry. Single-digit
                ' numbers are shifted 3 px left to centre them on Nummer_Mitte.
                If Dicke(1) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(1))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck1_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck1_temp)
                    grafikobjekt_temp.DrawString("1", FONT_Nummer, Brushes.Black, Nummer_Mitte(1) - 3, Y_Balken)
                    ' Legend entries sit 12 px apart in fixed slots by layer number: layer k goes
                    ' to bar top + 12 × (k − 1). An empty layer leaves a gap instead of moving
                    ' later entries up.
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("1) " & Bezeichnung(1), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 0)
                End If
                If Dicke(2) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(2))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck2_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck2_temp)
                    grafikobjekt_temp.DrawString("2", FONT_Nummer, Brushes.Black, Nummer_Mitte(2) - 3, Y_Balken)
                    ' Layer 2 takes the second slot, 12 px below the first, whether or not layer 1
                    ' is present.
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("2) " & Bezeichnung(2), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 12)
                End If
                If Dicke(3) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(3))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck3_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck3_temp)
                    grafikobjekt_temp.DrawString("3", FONT_Nummer, Brushes.Black, Nummer_Mitte(3) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("3) " & Bezeichnung(3), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 24)
                End If
                If Dicke(4) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(4))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck4_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck4_temp)
                    grafikobjekt_temp.DrawString("4", FONT_Nummer, Brushes.Black, Nummer_Mitte(4) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("4) " & Bezeichnung(4), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 36)
                End If
                If Dicke(5) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(5))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck5_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck5_temp)
                    grafikobjekt_temp.DrawString("5", FONT_Nummer, Brushes.Black, Nummer_Mitte(5) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("5) " & Bezeichnung(5), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 48)
                End If
                If Dicke(6) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(6))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck6_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck6_temp)
                    grafikobjekt_temp.DrawString("6", FONT_Nummer, Brushes.Black, Nummer_Mitte(6) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("6) " & Bezeichnung(6), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 60)
                End If
                If Dicke(7) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(7))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck7_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck7_temp)
                    grafikobjekt_temp.DrawString("7", FONT_Nummer, Brushes.Black, Nummer_Mitte(7) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("7) " & Bezeichnung(7), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 72)
                End If
                If Dicke(8) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(8))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck8_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck8_temp)
                    grafikobjekt_temp.DrawString("8", FONT_Nummer, Brushes.Black, Nummer_Mitte(8) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("8) " & Bezeichnung(8), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 84)
                End If
                If Dicke(9) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(9))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck9_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck9_temp)
                    grafikobjekt_temp.DrawString("9", FONT_Nummer, Brushes.Black, Nummer_Mitte(9) - 3, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("9) " & Bezeichnung(9), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 96)
                End If
                If Dicke(10) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(10))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck10_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck10_temp)
                    ' From layer 10 on the number has two digits, so it is shifted 7 px left
                    ' instead of 3 to stay centred.
                    grafikobjekt_temp.DrawString("10", FONT_Nummer, Brushes.Black, Nummer_Mitte(10) - 7, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("10) " & Bezeichnung(10), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 108)
                End If
                If Dicke(11) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(11))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck11_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck11_temp)
                    grafikobjekt_temp.DrawString("11", FONT_Nummer, Brushes.Black, Nummer_Mitte(11) - 7, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("11) " & Bezeichnung(11), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 120)
                End If
                If Dicke(12) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(12))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck12_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck12_temp)
                    grafikobjekt_temp.DrawString("12", FONT_Nummer, Brushes.Black, Nummer_Mitte(12) - 7, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("12) " & Bezeichnung(12), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 132)
                End If
                If Dicke(13) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(13))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck13_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck13_temp)
                    grafikobjekt_temp.DrawString("13", FONT_Nummer, Brushes.Black, Nummer_Mitte(13) - 7, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("13) " & Bezeichnung(13), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 144)
                End If
                If Dicke(14) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(14))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck14_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck14_temp)
                    grafikobjekt_temp.DrawString("14", FONT_Nummer, Brushes.Black, Nummer_Mitte(14) - 7, Y_Balken)
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("14) " & Bezeichnung(14), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 156)
                End If
                If Dicke(15) > 0 Then
                    Pinselart_Schichtsymbolik = FunktionHatch(Schraffur(15))
                    grafikobjekt_temp.FillRectangle(Pinselart_Schichtsymbolik, rechteck15_temp)
                    grafikobjekt_temp.DrawRectangle(StiftGrau_schmal, rechteck15_temp)
                    grafikobjekt_temp.DrawString("15", FONT_Nummer, Brushes.Black, Nummer_Mitte(15) - 7, Y_Balken)
                    ' The slot of layer 15, at bar top + 168, is the last legend entry. The
                    ' U-value row follows at + 192.
                    If VB_Legende = 1 Then grafikobjekt_temp.DrawString("15) " & Bezeichnung(15), FONT_Legende, Brushes.Black, Temp_Skalennullpunkt, Balken_Kordinate_y(1) + 168)
                End If

                'Gesamtbreitenrechteck mit schwarzen Augenwinkel zeichnen
                grafikobjekt_temp.DrawRectangle(StiftSchwarz_breit, rechteck16_temp)

                'Innen- und Aussenseite beschriften
                Dim Inhalt_Beschriftung_oben As String, Inhalt_Beschriftung_unten As String

                'Innenseite
                Inhalt_Beschriftung_oben = My.Settings.Beschriftung_Innenseite
                ' The inside label is drawn 7 px left of the bar at mid-height, with angle 270 and
                ' a CenterMiddle anchor passed to DrawRotatedString. The outside label mirrors it
                ' 7 px right of x1(16) in DarkGray.
                DrawRotatedString(Inhalt_Beschriftung_oben, grafikobjekt_temp, FONT_Nummer, Brushes.DarkGray, Temp_Kordinate_x1(1) - 7, Y_Balken, 270, GlaserControl.XYPosition.CenterMiddle)
                'Aussenseite
                Inhalt_Beschriftung_unten = My.Settings.Beschriftung_Aussenseite
                DrawRotatedString(Inhalt_Beschriftung_unten, grafikobjekt_temp, FONT_Nummer, Brushes.DarkGray, Temp_Kordinate_x1(16) + 7, Y_Balken, 270, GlaserControl.XYPosition.CenterMiddle)

                'U-Wert berechnen und einsetzen:
                Dim Widerstand_Schicht As Single
                ' UWert is a shared field. It is rebuilt here from the resistances and read again
                ' below for the temperature profile, and it starts as the sum of the two surface
                ' resistances.
                UWert = 0
                UWert = RSI + RSE
                For I = 1 To Schichten_max
                    ' Layers with Lambda ≤ 0 add no resistance. Dicke / 10000 converts tenths of a
                    ' millimetre to metres, so each term is thickness over conductivity.
                    If Bauteil.Lambda(I) > 0 Then
                        Widerstand_Schicht = Dicke(I) / 10000 / Bauteil.Lambda(I)
                        UWert = UWert + Widerstand_Schicht
                    End If
                Next
                ' Inverse of the total resistance. Example: RSI 0.13, RSE 0.04 and one 2000-unit
                ' layer with Lambda 0.04 give 0.2 / 0.04 = 5, a total of 5.17 and U ≈ 0.193.
                UWert = 1 / UWert

                ' The U-value is shown with three decimals. The thickness follows in cm (total /
                ' 100, one decimal), so 3000 prints 30.0.
                grafikobjekt_temp.DrawString(text_u_wert & FormatNumber(UWert, 3) & text_u_wert_end, Font_Temp2, Brushes.Black, Temp_Skalennullpunkt + 10, Balken_Kordinate_y(1) + 192)
                grafikobjekt_temp.DrawString(text_dicke & FormatNumber(Gesamtbreite_Bauteil / 100, 1) & " [cm]", Font_Temp2, Brushes.Black, Temp_Skalennullpunkt + 10, Balken_Kordinate_y(1) + 207.6)

                'Temperaturverlaufslegende beschriften
                grafikobjekt_temp.DrawString(text_temperaturverlauf, FONT_Legende, Brushes.Black, Temp_Skalennullpunkt + 20, Balken_Kordinate_y(1) + 228)
                'Tauperiodelinie und Text zeichnen
                grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Skalennullpunkt + 10, Balken_Kordinate_y(1) + 6 + 240, Temp_Skalennullpunkt + 18, Balken_Kordinate_y(1) + 6 + 240)
                ' The sample stroke drawn just before this sits 6 px below the text top, so it
                ' lines up with the middle of the text. The green evaporation sample repeats this
                ' layout 12 px lower.
                grafikobjekt_temp.DrawString(text_tauperiode, FONT_Legende, Brushes.Black, Temp_Skalennullpunkt + 21, Balken_Kordinate_y(1) + 240)
                'verdunstungsperiodelinie und Text zeichnen
                grafikobjekt_temp.DrawLine(StiftGrün_breit, Temp_Skalennullpunkt + 10, Balken_Kordinate_y(1) + 6 + 252, Temp_Skalennullpunkt + 18, Balken_Kordinate_y(1) + 6 + 252)
                grafikobjekt_temp.DrawString(text_verdunstungsperiode, FONT_Legende, Brushes.Black, Temp_Skalennullpunkt + 22, Balken_Kordinate_y(1) + 252)

                'Temperaturskala zeichnen
                'Anzahl der Textteile und Abstände zwischen Grafikteilen bestimmen
                Dim Balkennullpunkt, Abstand_Balkenoben_Beschriftung, Temperaturspreizung_Gesamt, Beschriftung_Einheit_Gesamtkoordinaten, Balkenabstand_Gesamt As Single
                ' The scale type sets the axis range in °C: Balkennullpunkt is the top value and
                ' Abstand_Balkenoben_Beschriftung is the bottom value. Only types 0, 1 and 2
                ' assign them.
                Select Case VB_Skalentyp
                    Case 0                                                          '+20 bis -10
                        Balkennullpunkt = 20
                        Abstand_Balkenoben_Beschriftung = -10

                    Case 1                                                          '+30 bis -10
                        Balkennullpunkt = 30
                        Abstand_Balkenoben_Beschriftung = -10

                    Case 2                                                          '+30 bis -20
                        Balkennullpunkt = 30
                        Abstand_Balkenoben_Beschriftung = -20

                End Select

                Beschriftung_Einheit_Gesamtkoordinaten = Bezeichnung_Länge_Max
                ' Spread in degrees, top minus bottom: 20 − (−10) = 30, 30 − (−10) = 40 or 30 −
                ' (−20) = 50.
                Temperaturspreizung_Gesamt = Balkennullpunkt + Abstand_Balkenoben_Beschriftung * -1
                ' Pixels per degree on the axis. A 382 px bar over 30 °C gives about 12.7 px.
                Balkenabstand_Gesamt = Beschriftung_Einheit_Gesamtkoordinaten / Temperaturspreizung_Gesamt

                'sichtbaren Skallenstrich zeichnen (verbindet alle Punkte)
                grafikobjekt_temp.DrawLine(StiftBlau_schmal, Temp_Kordinate_x1(1) - 20, Balken_Kordinate_y(1), Temp_Kordinate_x1(1) - 20, Balken_Kordinate_y(2))

                'Teilstrich oberhalb der Textteile und Abstände zeichnen
                Dim b As Single
                ' One tick per whole degree, from the top (b = 0) to the bottom (b = spread), so
                ' scale 0 draws 31 ticks. Each tick is 4 px wide, centred on the axis 20 px left
                ' of the bar.
                For b = 0 To Temperaturspreizung_Gesamt
                    grafikobjekt_temp.DrawLine(StiftBlau_schmal, Temp_Kordinate_x1(1) - 22, Balken_Kordinate_y(1) + Balkenabstand_Gesamt * b, Temp_Kordinate_x1(1) - 18, Balken_Kordinate_y(1) + Balkenabstand_Gesamt * b)
                Next

                'Temperaturverlaufgrafik beschriften
                Dim Temperatureinheit, String_Temperatur As String
                ' Measured sizes let each label be right-aligned, so it ends 25 px left of the bar
                ' whatever its width.
                Dim Sf_Einheit, Sf_String, Sf_String2, Sf_String3, Sf_String4 As SizeF

                'Beschriftung oben einfügen
                Select Case VB_Skalentyp
                    ' Labels every 5 °C. A label n degrees below the top goes Balkenabstand_Gesamt
                    ' × n px down and is raised 6 px so the text centres on its tick. The unit
                    ' "[°C]" sits 20 px above the top.
                    Case 0                                                          '+20 bis -10
                        Temperatureinheit = "[°C]"
                        Sf_Einheit = grafikobjekt_temp.MeasureString(Temperatureinheit, FONT_Nummer)
                        grafikobjekt_temp.DrawString(Temperatureinheit, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_Einheit.Width, (Balken_Kordinate_y(1) + -20))

                        String_Temperatur = "20.0"
                        Sf_String = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        ' The top value also gets the 6 px lift, so its text is centred on the b =
                        ' 0 tick at the bar top.
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String.Width, (Balken_Kordinate_y(1) + -6))

                        String_Temperatur = "15.0"
                        Sf_String2 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String2.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 5)))

                        String_Temperatur = "10.0"
                        Sf_String3 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String3.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 10)))

                        String_Temperatur = "5.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 15)))

                        String_Temperatur = "0.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 20)))

                        String_Temperatur = "-5.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 25)))

                        String_Temperatur = "-10.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 30)))

                    ' Same layout for a 40-degree spread: nine labels from 30 down to −10.
                    Case 1                                                          '+30 bis -10
                        Temperatureinheit = "[°C]"
                        Sf_Einheit = grafikobjekt_temp.MeasureString(Temperatureinheit, FONT_Nummer)
                        grafikobjekt_temp.DrawString(Temperatureinheit, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_Einheit.Width, (Balken_Kordinate_y(1) + -20))

                        String_Temperatur = "30.0"
                        Sf_String = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String.Width, (Balken_Kordinate_y(1) + -6))

                        String_Temperatur = "25.0"
                        Sf_String2 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String2.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 5)))

                        String_Temperatur = "20.0"
                        Sf_String3 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String3.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 10)))

                        String_Temperatur = "15.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 15)))

                        String_Temperatur = "10.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 20)))

                        String_Temperatur = "5.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 25)))

                        String_Temperatur = "0.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 30)))

                        String_Temperatur = "-5.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 35)))

                        String_Temperatur = "-10.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 40)))

                    ' Same layout for a 50-degree spread: eleven labels from 30 down to −20.
                    Case 2                                                          '+30 bis -20
                        Temperatureinheit = "[°C]"
                        Sf_Einheit = grafikobjekt_temp.MeasureString(Temperatureinheit, FONT_Nummer)
                        grafikobjekt_temp.DrawString(Temperatureinheit, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_Einheit.Width, (Balken_Kordinate_y(1) + -20))

                        String_Temperatur = "30.0"
                        Sf_String = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String.Width, (Balken_Kordinate_y(1) + -6))

                        String_Temperatur = "25.0"
                        Sf_String2 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String2.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 5)))

                        String_Temperatur = "20.0"
                        Sf_String3 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String3.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 10)))

                        String_Temperatur = "15.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 15)))

                        String_Temperatur = "10.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 20)))

                        String_Temperatur = "5.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 25)))

                        String_Temperatur = "0.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 30)))

                        String_Temperatur = "-5.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 35)))

                        String_Temperatur = "-10.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 40)))

                        String_Temperatur = "-15.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 45)))

                        String_Temperatur = "-20.0"
                        Sf_String4 = grafikobjekt_temp.MeasureString(String_Temperatur, FONT_Nummer)
                        grafikobjekt_temp.DrawString(String_Temperatur, FONT_Nummer, Brushes.Blue, Temp_Kordinate_x1(1) - 25 - Sf_String4.Width, (Balken_Kordinate_y(1) + -6 + (Balkenabstand_Gesamt * 50)))

                End Select

                'Temperaturmultiplikator definieren
                Dim Temp_Faktor, yfaktor_pro_grad As Single
                ' Vertical mapping used for every temperature point: y = bar top + Temp_Faktor − T
                ' × yfaktor_pro_grad, with T in hundredths of a degree. Temp_Faktor is the pixel
                ' offset of 0 °C (top value / spread of the bar height). yfaktor_pro_grad is bar
                ' height / (spread × 100).
                Select Case VB_Skalentyp
                    Case 0                                                          '+20 bis -10
                        ' Scale 0 with a 382 px bar gives Temp_Faktor 254.7 and yfaktor 0.1273. T
                        ' = 2000 (20 °C) lands on the bar top, T = 0 at about 289.7, and T = −1000
                        ' (−10 °C) on the bar bottom at 417.
                        Temp_Faktor = (Beschriftung_Einheit_Gesamtkoordinaten) / 3 * 2
                        yfaktor_pro_grad = (Beschriftung_Einheit_Gesamtkoordinaten) / 3000

                    Case 1                                                           '+30 bis -10
                        ' 30 of the 40 degrees lie above zero, so 0 °C sits three quarters of the
                        ' way down the bar.
                        Temp_Faktor = (Beschriftung_Einheit_Gesamtkoordinaten) / 4 * 3
                        yfaktor_pro_grad = (Beschriftung_Einheit_Gesamtkoordinaten) / 4000

                    Case 2                                                          '+30 bis -20
                        ' 30 of the 50 degrees lie above zero, so 0 °C sits three fifths of the
                        ' way down the bar.
                        Temp_Faktor = (Beschriftung_Einheit_Gesamtkoordinaten) / 5 * 3
                        yfaktor_pro_grad = (Beschriftung_Einheit_Gesamtkoordinaten) / 5000

                End Select

                'Temperaturverläufe zeichnen und auswerten
                Dim Temp_Delta_Aussen_Innen, Temp_Delta_U_Wert_und_Delta_aussen_innen As Single
                ' Single counter that ends holding the number of the highest layer with positive
                ' thickness.
                Dim Anzahl_tauwasserschichten As Single

                ' Difference between inside and outside air. Together with the U-value it gives
                ' the heat flow through the element.
                Temp_Delta_Aussen_Innen = Tau_Temp_Innen - Tau_Temp_Aussen
                ' Heat flow density q = U × ΔT. Every face temperature is the inside air
                ' temperature minus q times the resistance crossed so far. Example: U 0.193 with
                ' 20 °C inside and −10 °C outside gives q ≈ 5.80.
                Temp_Delta_U_Wert_und_Delta_aussen_innen = UWert * Temp_Delta_Aussen_Innen

                ' Inside surface temperature, stored × 100: 20 − 5.80 × 0.13 ≈ 19.25 is stored as
                ' 1925. All Temp values use hundredths and are divided by 100 for display.
                Temp(0) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * RSI) * 100

                ' Row 2 holds the inside air temperature in plain degrees. Rows from 3 on receive
                ' face temperatures.
                Tabelle_Berechnung_rechts.TextMatrix(2, 0) = FormatNumber(Tau_Temp_Innen, 1)
                ' Temperatur(0) gets the inside surface value in hundredths, not the air
                ' temperature.
                Temperatur(0) = Temp(0)

                '#### 1.Schicht:

                If Dicke(1) > 0 Then
                    ' Bauteilauswertung.Lambda(k) receives the layer's resistance: thickness in
                    ' metres over Bauteil.Lambda(k), or 0 when that conductivity is not positive.
                    ' This matches how the U-value loop skipped such layers.
                    If Bauteil.Lambda(1) > 0 Then Bauteilauswertung.Lambda(1) = (Dicke(1) / 10000) / Bauteil.Lambda(1) Else Bauteilauswertung.Lambda(1) = 0

                    ' Temperature at the outer face of layer 1: inside air minus q × (RSI + R1).
                    ' In the example, 20 − 5.80 × 5.13 ≈ −9.77, stored as −977.
                    Temp(1) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1))) * 100

                    ' Blue segment across layer 1, from the inside surface temperature at x1(1) to
                    ' the next face at x1(2). Both ends use the vertical mapping above.
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(1), Balken_Kordinate_y(1) + Temp_Faktor - Temp(0) * yfaktor_pro_grad, Temp_Kordinate_x1(2), Balken_Kordinate_y(1) + Temp_Faktor - Temp(1) * yfaktor_pro_grad)
                    ' When VB_Schrift_Temp = 0, the value at the layer's inner face is printed 2
                    ' px right of it and 10 px above the curve. The outer face is labelled by the
                    ' next present layer or by the final outside label.
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(0) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(1) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(0) * yfaktor_pro_grad - 10)

                    ' Table row k + 2 receives the temperature at layer k's inner face. For layer
                    ' 1 that is row 3, with the inside surface value.
                    Tabelle_Berechnung_rechts.TextMatrix(3, 0) = FormatNumber(Temp(0) / 100, 1)

                    ' Temperatur(k) mirrors the inner-face value of layer k, so Temperatur(0) and
                    ' Temperatur(1) both hold the inside surface temperature.
                    Temperatur(1) = Temp(0)

                    ' Tracks the highest-numbered present layer. After the last block, it picks
                    ' the table row for the outside surface temperature.
                    Anzahl_tauwasserschichten = 1

                    'Tauwasserlinien zeichnen

                    Dim Tauhöhen() As Single
                    ' Elements 1..4 are used: the height of the inside air, two intermediate
                    ' heights and the height of the inside surface.
                    ReDim Tauhöhen(4)
                    ' Height of the inside air temperature on the axis, multiplied by 100 to match
                    ' the hundredths scale.
                    Tauhöhen(1) = Balken_Kordinate_y(1) + Temp_Faktor - (Tau_Temp_Innen * 100 * yfaktor_pro_grad)
                    Tauhöhen(4) = Balken_Kordinate_y(1) + Temp_Faktor - Temp(0) * yfaktor_pro_grad
                    ' Intermediate points lie at 3/6 and 5/6 of the drop, at x offsets −14 and −8
                    ' px. The three segments from the axis (−20) to the wall (0) therefore bend:
                    ' half the drop falls in the first 6 px and the last sixth over the final 8
                    ' px.
                    Tauhöhen(2) = Tauhöhen(1) + ((Tauhöhen(4) - Tauhöhen(1)) / 6) * 3
                    Tauhöhen(3) = Tauhöhen(1) + ((Tauhöhen(4) - Tauhöhen(1)) / 6) * 5
                    ' The three blue segments show the drop across the inside surface resistance,
                    ' between the axis and the wall. They are drawn only when layer 1 has
                    ' thickness.
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(1) - 20, Tauhöhen(1), Temp_Kordinate_x1(1) - 14, Tauhöhen(2))
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(1) - 14, Tauhöhen(2), Temp_Kordinate_x1(1) - 8, Tauhöhen(3))
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(1) - 8, Tauhöhen(3), Temp_Kordinate_x1(1), Tauhöhen(4))

                Else
                    ' An absent layer passes the previous face temperature on unchanged and adds
                    ' zero resistance, so the cumulative sums of later layers stay correct.
                    Temp(1) = Temp(0)
                    Bauteilauswertung.Lambda(1) = 0
                End If

                '#### 2.Schicht:

                If Dicke(2) > 0 Then
                    ' Layer 2 repeats the pattern: first its own resistance, then the cumulative
                    ' sum RSI + R1 + R2 for its outer face.
                    If Bauteil.Lambda(2) > 0 Then Bauteilauswertung.Lambda(2) = (Dicke(2) / 10000) / Bauteil.Lambda(2) Else Bauteilauswertung.Lambda(2) = 0

                    ' Each later block writes the resistance sum out in full. R values of absent
                    ' layers are 0 there, so the sum is the resistance from the inside air to this
                    ' face.
                    Temp(2) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2))) * 100

                    ' Starts at the height of the face between layers 1 and 2 and ends at x1(3),
                    ' so the curve stays continuous from one layer to the next.
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(2), Balken_Kordinate_y(1) + Temp_Faktor - Temp(1) * yfaktor_pro_grad, Temp_Kordinate_x1(3), Balken_Kordinate_y(1) + Temp_Faktor - Temp(2) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(1) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(2) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(1) * yfaktor_pro_grad - 10)

                    ' Row 4 holds the face between layers 1 and 2, whose temperature was computed
                    ' in the previous block.
                    Tabelle_Berechnung_rechts.TextMatrix(4, 0) = FormatNumber(Temp(1) / 100, 1)
                    Temperatur(2) = Temp(1)

                    ' Raised only if layer 2 has thickness. If layer 2 is empty and layer 1
                    ' present, the counter stays at 1 for now.
                    Anzahl_tauwasserschichten = 2

                Else
                    Temp(2) = Temp(1)
                    Bauteilauswertung.Lambda(2) = 0
                End If

                '#### 3.Schicht:

                If Dicke(3) > 0 Then
                    ' Layer 3 follows the same pattern, adding R3 to the sum for its outer face.
                    If Bauteil.Lambda(3) > 0 Then Bauteilauswertung.Lambda(3) = (Dicke(3) / 10000) / Bauteil.Lambda(3) Else Bauteilauswertung.Lambda(3) = 0

                    Temp(3) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3))) * 100

                    ' If layer 2 was empty, Temp(2) equals Temp(1), so this segment still starts
                    ' where the previous drawn segment ended.
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(3), Balken_Kordinate_y(1) + Temp_Faktor - Temp(2) * yfaktor_pro_grad, Temp_Kordinate_x1(4), Balken_Kordinate_y(1) + Temp_Faktor - Temp(3) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(2) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(3) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(2) * yfaktor_pro_grad - 10)

                    ' Row 5 holds layer 3's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(5, 0) = FormatNumber(Temp(2) / 100, 1)
                    Temperatur(3) = Temp(2)

                    Anzahl_tauwasserschichten = 3

                Else
                    ' Example: with layer 3 empty, Temp(3) = Temp(2) and R3 = 0, so layer 4's sum
                    ' RSI + R1 + R2 + 0 + R4 is unaffected.
                    Temp(3) = Temp(2)

                    Bauteilauswertung.Lambda(3) = 0

                End If

                '#### 4.Schicht:

                If Dicke(4) > 0 Then
                    If Bauteil.Lambda(4) > 0 Then Bauteilauswertung.Lambda(4) = (Dicke(4) / 10000) / Bauteil.Lambda(4) Else Bauteilauswertung.Lambda(4) = 0

                    ' Outer face of layer 4, using the running resistance up to R4.
                    Temp(4) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(4), Balken_Kordinate_y(1) + Temp_Faktor - Temp(3) * yfaktor_pro_grad, Temp_Kordinate_x1(5), Balken_Kordinate_y(1) + Temp_Faktor - Temp(4) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(3) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(4) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(3) * yfaktor_pro_grad - 10)

                    ' Row 6 holds layer 4's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(6, 0) = FormatNumber(Temp(3) / 100, 1)
                    Temperatur(4) = Temp(3)

                    Anzahl_tauwasserschichten = 4

                Else
                    Temp(4) = Temp(3)

                    Bauteilauswertung.Lambda(4) = 0

                End If

                '#### 5.Schicht:

                If Dicke(5) > 0 Then
                    If Bauteil.Lambda(5) > 0 Then Bauteilauswertung.Lambda(5) = (Dicke(5) / 10000) / Bauteil.Lambda(5) Else Bauteilauswertung.Lambda(5) = 0

                    ' Outer face of layer 5. The sum grows by one term per layer, ending with R15
                    ' in the last block.
                    Temp(5) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(5), Balken_Kordinate_y(1) + Temp_Faktor - Temp(4) * yfaktor_pro_grad, Temp_Kordinate_x1(6), Balken_Kordinate_y(1) + Temp_Faktor - Temp(5) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(4) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(5) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(4) * yfaktor_pro_grad - 10)

                    ' Row 7 holds layer 5's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(7, 0) = FormatNumber(Temp(4) / 100, 1)
                    Temperatur(5) = Temp(4)

                    Anzahl_tauwasserschichten = 5

                Else
                    Temp(5) = Temp(4)

                    Bauteilauswertung.Lambda(5) = 0

                End If

                '#### 6.Schicht:

                If Dicke(6) > 0 Then
                    If Bauteil.Lambda(6) > 0 Then Bauteilauswertung.Lambda(6) = (Dicke(6) / 10000) / Bauteil.Lambda(6) Else Bauteilauswertung.Lambda(6) = 0

                    ' Outer face of layer 6.
                    Temp(6) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(6), Balken_Kordinate_y(1) + Temp_Faktor - Temp(5) * yfaktor_pro_grad, Temp_Kordinate_x1(7), Balken_Kordinate_y(1) + Temp_Faktor - Temp(6) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(5) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(6) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(5) * yfaktor_pro_grad - 10)

                    ' Row 8 holds layer 6's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(8, 0) = FormatNumber(Temp(5) / 100, 1)
                    Temperatur(6) = Temp(5)

                    Anzahl_tauwasserschichten = 6

                Else
                    Temp(6) = Temp(5)

                    Bauteilauswertung.Lambda(6) = 0

                End If

                '#### 7.Schicht:

                If Dicke(7) > 0 Then
                    If Bauteil.Lambda(7) > 0 Then Bauteilauswertung.Lambda(7) = (Dicke(7) / 10000) / Bauteil.Lambda(7) Else Bauteilauswertung.Lambda(7) = 0

                    ' Outer face of layer 7.
                    Temp(7) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(7), Balken_Kordinate_y(1) + Temp_Faktor - Temp(6) * yfaktor_pro_grad, Temp_Kordinate_x1(8), Balken_Kordinate_y(1) + Temp_Faktor - Temp(7) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(6) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(7) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(6) * yfaktor_pro_grad - 10)

                    ' Row 9 holds layer 7's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(9, 0) = FormatNumber(Temp(6) / 100, 1)
                    Temperatur(7) = Temp(6)

                    Anzahl_tauwasserschichten = 7

                Else
                    Temp(7) = Temp(6)

                    Bauteilauswertung.Lambda(7) = 0

                End If

                '#### 8.Schicht:

                If Dicke(8) > 0 Then
                    If Bauteil.Lambda(8) > 0 Then Bauteilauswertung.Lambda(8) = (Dicke(8) / 10000) / Bauteil.Lambda(8) Else Bauteilauswertung.Lambda(8) = 0

                    ' Outer face of layer 8.
                    Temp(8) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(8), Balken_Kordinate_y(1) + Temp_Faktor - Temp(7) * yfaktor_pro_grad, Temp_Kordinate_x1(9), Balken_Kordinate_y(1) + Temp_Faktor - Temp(8) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(7) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(8) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(7) * yfaktor_pro_grad - 10)

                    ' Row 10 holds layer 8's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(10, 0) = FormatNumber(Temp(7) / 100, 1)
                    Temperatur(8) = Temp(7)

                    Anzahl_tauwasserschichten = 8

                Else
                    Temp(8) = Temp(7)

                    Bauteilauswertung.Lambda(8) = 0

                End If

                '#### 9.Schicht:

                If Dicke(9) > 0 Then
                    If Bauteil.Lambda(9) > 0 Then Bauteilauswertung.Lambda(9) = (Dicke(9) / 10000) / Bauteil.Lambda(9) Else Bauteilauswertung.Lambda(9) = 0

                    ' Outer face of layer 9.
                    Temp(9) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(9), Balken_Kordinate_y(1) + Temp_Faktor - Temp(8) * yfaktor_pro_grad, Temp_Kordinate_x1(10), Balken_Kordinate_y(1) + Temp_Faktor - Temp(9) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(8) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(9) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(8) * yfaktor_pro_grad - 10)

                    ' Row 11 holds layer 9's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(11, 0) = FormatNumber(Temp(8) / 100, 1)
                    Temperatur(9) = Temp(8)

                    Anzahl_tauwasserschichten = 9

                Else
                    Temp(9) = Temp(8)

                    Bauteilauswertung.Lambda(9) = 0

                End If

                '#### 10.Schicht:

                If Dicke(10) > 0 Then
                    If Bauteil.Lambda(10) > 0 Then Bauteilauswertung.Lambda(10) = (Dicke(10) / 10000) / Bauteil.Lambda(10) Else Bauteilauswertung.Lambda(10) = 0

                    ' Outer face of layer 10.
                    Temp(10) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(10), Balken_Kordinate_y(1) + Temp_Faktor - Temp(9) * yfaktor_pro_grad, Temp_Kordinate_x1(11), Balken_Kordinate_y(1) + Temp_Faktor - Temp(10) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(9) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(10) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(9) * yfaktor_pro_grad - 10)

                    ' Row 12 holds layer 10's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(12, 0) = FormatNumber(Temp(9) / 100, 1)
                    Temperatur(10) = Temp(9)

                    Anzahl_tauwasserschichten = 10

                Else
                    Temp(10) = Temp(9)

                    Bauteilauswertung.Lambda(10) = 0

                End If

                '#### 11.Schicht:

                If Dicke(11) > 0 Then
                    If Bauteil.Lambda(11) > 0 Then Bauteilauswertung.Lambda(11) = (Dicke(11) / 10000) / Bauteil.Lambda(11) Else Bauteilauswertung.Lambda(11) = 0

                    ' Outer face of layer 11.
                    Temp(11) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(11), Balken_Kordinate_y(1) + Temp_Faktor - Temp(10) * yfaktor_pro_grad, Temp_Kordinate_x1(12), Balken_Kordinate_y(1) + Temp_Faktor - Temp(11) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(10) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(11) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(10) * yfaktor_pro_grad - 10)

                    ' Row 13 holds layer 11's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(13, 0) = FormatNumber(Temp(10) / 100, 1)
                    Temperatur(11) = Temp(10)

                    Anzahl_tauwasserschichten = 11

                Else
                    Temp(11) = Temp(10)

                    Bauteilauswertung.Lambda(11) = 0

                End If

                '#### 12.Schicht:

                If Dicke(12) > 0 Then
                    If Bauteil.Lambda(12) > 0 Then Bauteilauswertung.Lambda(12) = (Dicke(12) / 10000) / Bauteil.Lambda(12) Else Bauteilauswertung.Lambda(12) = 0

                    ' Outer face of layer 12. Its segment in the next statement ends at x1(13).
                    Temp(12) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12))) * 100
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(12), Balken_Kordinate_y(1) + Temp_Faktor - Temp(11) * yfaktor_pro_grad, Temp_Kordinate_x1(13), Balken_Kordinate_y(1) + Temp_Faktor - Temp(12) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(11) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(12) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(11) * yfaktor_pro_grad - 10)

                    ' Row 14 holds layer 12's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(14, 0) = FormatNumber(Temp(11) / 100, 1)
                    Temperatur(12) = Temp(11)

                    Anzahl_tauwasserschichten = 12

                Else
                    Temp(12) = Temp(11)

                    Bauteilauswertung.Lambda(12) = 0

                End If

                '#### 13.Schicht:

                If Dicke(13) > 0 Then
                    If Bauteil.Lambda(13) > 0 Then Bauteilauswertung.Lambda(13) = (Dicke(13) / 10000) / Bauteil.Lambda(13) Else Bauteilauswertung.Lambda(13) = 0

                    ' Outer face of layer 13.
                    Temp(13) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13))) * 100
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(13), Balken_Kordinate_y(1) + Temp_Faktor - Temp(12) * yfaktor_pro_grad, Temp_Kordinate_x1(14), Balken_Kordinate_y(1) + Temp_Faktor - Temp(13) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(12) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(13) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(12) * yfaktor_pro_grad - 10)

                    ' Row 15 holds layer 13's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(15, 0) = FormatNumber(Temp(12) / 100, 1)
                    Temperatur(13) = Temp(12)

                    Anzahl_tauwasserschichten = 13

                Else
                    Temp(13) = Temp(12)

                    Bauteilauswertung.Lambda(13) = 0

                End If

                '#### 14.Schicht:

                If Dicke(14) > 0 Then
                    If Bauteil.Lambda(14) > 0 Then Bauteilauswertung.Lambda(14) = (Dicke(14) / 10000) / Bauteil.Lambda(14) Else Bauteilauswertung.Lambda(14) = 0

                    ' Outer face of layer 14.
                    Temp(14) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14))) * 100

                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(14), Balken_Kordinate_y(1) + Temp_Faktor - Temp(13) * yfaktor_pro_grad, Temp_Kordinate_x1(15), Balken_Kordinate_y(1) + Temp_Faktor - Temp(14) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(13) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(14) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(13) * yfaktor_pro_grad - 10)

                    ' Row 16 holds layer 14's inner face.
                    Tabelle_Berechnung_rechts.TextMatrix(16, 0) = FormatNumber(Temp(13) / 100, 1)
                    Temperatur(14) = Temp(13)

                    Anzahl_tauwasserschichten = 14

                Else
                    Temp(14) = Temp(13)

                    Bauteilauswertung.Lambda(14) = 0

                End If

                '#### 15.Schicht:

                If Dicke(15) > 0 Then
                    If Bauteil.Lambda(15) > 0 Then Bauteilauswertung.Lambda(15) = (Dicke(15) / 10000) / Bauteil.Lambda(15) Else Bauteilauswertung.Lambda(15) = 0

                    ' Temp(15) ends as the outside surface temperature. If layer 15 is empty, it
                    ' is carried down unchanged from the last present layer's outer face.
                    Temp(15) = (Tau_Temp_Innen - Temp_Delta_U_Wert_und_Delta_aussen_innen * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14) + Bauteilauswertung.Lambda(15))) * 100

                    ' The final segment ends at x1(16), the right edge of the element.
                    grafikobjekt_temp.DrawLine(StiftBlau_breit, Temp_Kordinate_x1(15), Balken_Kordinate_y(1) + Temp_Faktor - Temp(14) * yfaktor_pro_grad, Temp_Kordinate_x1(16), Balken_Kordinate_y(1) + Temp_Faktor - Temp(15) * yfaktor_pro_grad)
                    If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(14) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(15) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(14) * yfaktor_pro_grad - 10)

                    ' Row 17 holds layer 15's inner face. The outside surface then lands in row
                    ' 18, since the counter becomes 15.
                    Tabelle_Berechnung_rechts.TextMatrix(17, 0) = FormatNumber(Temp(14) / 100, 1)
                    Temperatur(15) = Temp(14)

                    Anzahl_tauwasserschichten = 15

                Else
                    Temp(15) = Temp(14)

                    Bauteilauswertung.Lambda(15) = 0

                End If

                '#### Aussen:

                If VB_Schrift_Temp = 0 Then grafikobjekt_temp.DrawString(FormatNumber(Temp(15) / 100, 1), Font_Temp_Werte, Brushes.Black, Temp_Kordinate_x1(16) + 2, Balken_Kordinate_y(1) + Temp_Faktor - Temp(15) * yfaktor_pro_grad - 10)

                ' The outside surface value goes to the row just after the last present layer:
                ' Anzahl_tauwasserschichten + 3. Example: with only layers 1 and 2 present, rows 3
                ' and 4 hold their inner faces and row 5 the outside surface.
                Tabelle_Berechnung_rechts.TextMatrix(Anzahl_tauwasserschichten + 3, 0) = FormatNumber(Temp(15) / 100, 1)
                ' Temperatur(16) keeps the outside surface temperature in hundredths.
                Temperatur(16) = Temp(15)

                'Aussenraumtemperatur eintragen

                Tabelle_Berechnung_rechts.TextMatrix(19, 0) = FormatNumber(Tau_Temp_Aussen, 1)
                ' Temperatur(17) holds the outside air temperature in plain degrees, unlike the
                ' hundredths above. Row 19 of the table shows the same value.
                Temperatur(17) = Tau_Temp_Aussen

            End If

            ' Attaches the finished bitmap again. It is the same object assigned at the start, so
            ' the control ends up holding the drawn picture.
            Grafik_Temp.Image = grafikfläche_temp                               'Grafikfläche zuweisen
            '#Schritt_Ende:   #########################################


        Catch ex As Exception

        Finally
            ' Disposes the Graphics, fonts and pens in the order they were added. The attached
            ' bitmap is not in the list and stays usable by the control.
            For Each Ressource As IDisposable In Grafikressourcen
                Ressource.Dispose()
            Next
        End Try

    End Sub

End Class
