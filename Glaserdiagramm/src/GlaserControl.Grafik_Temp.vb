' Draws the temperature profile through a layered build-up into a new bitmap shown by Grafik_Temp.
' While drawing, it computes the U-value and the temperature at every layer boundary, and stores
' them in the Bauteilauswertung arrays and in column 0 of Tabelle_Berechnung_rechts.
' Grafik_Temp_Aktualisieren reads class state: the thicknesses Dicke, conductivities
' Bauteil.Lambda, surface resistances RSI/RSE and air temperatures Tau_Temp_Innen/Tau_Temp_Aussen.
' It maps the total thickness to the control width and the temperature range chosen by
' VB_Skalentyp to its height. Layers are processed strictly from 1 to 15, because each boundary
' temperature sums the resistances already stored for all earlier layers in the same pass.
' Freigeben is the shared helper the Finally block uses to dispose the Graphics, fonts and pens,
' whether or not drawing finished.
Imports System.Drawing.Drawing2D

Partial Public Class GlaserControl
    Inherits System.Windows.Forms.UserControl

#Region "Benutzer Code"

#Region "Grafik Temperatur"

    ''' <summary>
    ''' Rebuilds the whole temperature picture on every call and refreshes the computed values as a
    ''' side effect, so callers that need UWert, Bauteilauswertung.Temp or the table values must run
    ''' it after changing layers, resistances or temperatures. Every GDI+ variable starts as Nothing
    ''' so the Finally block can hand all of them to Freigeben even when an exception stopped the
    ''' code before some were created.
    ''' </summary>
    Private Sub Grafik_Temp_Aktualisieren()
        Dim GrafikFlaeche As Graphics = Nothing
        Dim Schrift12 As Font = Nothing, Schrift9B As Font = Nothing, Schrift8 As Font = Nothing, Schrift7 As Font = Nothing, Schrift7b As Font = Nothing, Schrift6 As Font = Nothing, Schrift10b As Font = Nothing
        Dim Stift1 As Pen = Nothing, Stift2b As Pen = Nothing, Stift1b As Pen = Nothing, Stift2s As Pen = Nothing, Stift2g As Pen = Nothing
        Try
            ' The picture area follows the size of the user control, leaving 20 px of width and 38
            ' px of height for the surrounding layout. Because it is resized on every call, all
            ' later coordinates derive from these two values.
            Grafik_Temp.Width = Me.Width - 20
            Grafik_Temp.Height = Me.Height - 38

            ' A fresh 32-bit ARGB bitmap of exactly the control size is drawn into. A zero or
            ' negative size makes the Bitmap constructor throw, and the Catch below absorbs that,
            ' so nothing is drawn.
            Dim myPicture As Bitmap = New Bitmap(Grafik_Temp.Width, Grafik_Temp.Height, Imaging.PixelFormat.Format32bppArgb)
            GrafikFlaeche = Graphics.FromImage(myPicture)

            GrafikFlaeche.Clear(Color.White)

            ' The new bitmap is installed before the old one is disposed. This way the control
            ' never holds a reference to a disposed image. The identity check stops the bitmap
            ' that was just installed from being disposed.
            Dim AltesBild As Image = Grafik_Temp.Image
            Grafik_Temp.Image = myPicture
            If AltesBild IsNot Nothing AndAlso AltesBild IsNot myPicture Then AltesBild.Dispose()

            ' Setting 0 chooses speed and 1 chooses anti-aliasing and ClearType text. Any other
            ' value matches no case and leaves the Graphics defaults unchanged.
            Select Case VB_Grafik_Qualitaet
                Case 0
                    GrafikFlaeche.CompositingQuality = CompositingQuality.HighSpeed
                    GrafikFlaeche.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixel
                    GrafikFlaeche.SmoothingMode = SmoothingMode.HighSpeed
                Case 1
                    GrafikFlaeche.CompositingQuality = CompositingQuality.HighQuality
                    GrafikFlaeche.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    GrafikFlaeche.SmoothingMode = SmoothingMode.HighQuality
                Case Else
                    'Standard VB
            End Select

            ' All visible captions come from My.Settings, so the language of the picture is set
            ' there and not in code. The unit suffix in Beschriftung5 is the only fixed text among
            ' them.
            Dim Beschriftung1 As String = My.Settings.Beschriftung_Temperaturverlauf_im_Schichtaufbau
            Dim Beschriftung2 As String = My.Settings.Beschriftung_Dicke & ": "
            Dim Beschriftung4 As String = My.Settings.Beschriftung_U_Wert & ": "
            Dim Beschriftung5 As String = " [W/(m²*K)]"
            Dim Beschriftung6 As String = My.Settings.Beschriftung_Temperaturverlauf
            Dim Beschriftung7 As String = My.Settings.Beschriftung_Tauperiode
            Dim Beschriftung8 As String = My.Settings.Beschriftung_Verdunstungsperiode

            ' Header text for the legend column. Schichtbereich and Prozent are class members
            ' shown as they are, with CStr giving the current culture's number format.
            Dim Beschriftung9 As String = My.Settings.Beschriftung_Schichtbereich & " " & My.Settings.Beschriftung_Nr & ". " & Schichtbereich
            Dim Beschriftung10 As String = "[" & My.Settings.Beschriftung_Anteil & " " & CStr(Prozent) & " %]"
            ' Shows the type together with the two surface resistances rounded to two decimals.
            ' For example, RSI 0.13 and RSE 0.04 appear as "(0.13/0.04)" in a culture that uses a
            ' decimal point.
            Dim Beschriftung11 As String = Typ & " (" & FormatNumber(RSI, 2) & "/" & FormatNumber(RSE, 2) & ")"

            ' Fonts and pens are created once for each call and released in Finally. Any new
            ' disposable drawing object added here must also be passed to Freigeben.
            Schrift12 = New Font("Arial", 12.0!, FontStyle.Bold)
            Schrift9B = New Font("Arial", 9.0!, FontStyle.Bold)
            Schrift8 = New Font("Arial Narrow", 8.0!)
            Schrift7 = New Font("Arial", 7.0!)
            Schrift7b = New Font("Arial", 7.0!, FontStyle.Bold)
            Schrift6 = New Font("Arial", 6.0!)
            Schrift10b = New Font("Arial Narrow", 10.0!, FontStyle.Bold)

            Stift1 = New Pen(Color.Gray, 1)
            Stift2b = New Pen(Color.Blue, 2)
            Stift1b = New Pen(Color.Blue, 1)
            Stift2s = New Pen(Color.Black, 2)
            Stift2g = New Pen(Color.Green, 2)

            ' Schicht(i, 0) holds the left pixel edge of layer i and Schicht(16, 0) the right edge
            ' of layer 15. Schicht(i, 1) holds the horizontal centre of layer i. Row 0 is not
            ' used.
            Dim Schicht(16, 1) As Single
            ' Only Flaeche(1, 0) (top of the build-up) and Flaeche(2, 0) (bottom) are used. The
            ' other cells stay zero.
            Dim Flaeche(3, 1) As Single

            ' A Single is used as the loop counter for every For loop in the method, so the tick
            ' and label arithmetic below runs in floating point.
            Dim x As Single = 0

            Dim SGradient1 As Single = 0
            Dim LaengeInnenRechteck As Single = 0
            Dim LaengeGradient2 As Single = 0


            Dim AussenRand As Single = 0
            Dim InnenRand As Single = 0
            Dim BreiteGradient4 As Single = 300

            Dim PosX7 As Single = 500

            Dim MaxUWert As Single
            Dim PuffereinheitenH As Single
            Dim MinusUWert As Single
            Dim PlusUWert As Single
            Dim PuffereinheitenTab As Single
            Dim DeltaTempForUWert As Single
            Dim DeltaQZaehler As Single
            Dim EinGradKelvin As Single
            Dim NullGradHoehe As Single
            Dim Zeile As Single

            ' The total thickness in Dicke units covers indices 1 to Schichten_max, while the
            ' drawing below lays out the fixed slots 1 to 15. The axis labels divide Dicke by 10
            ' to get mm, and the resistance formula divides it by 10000 to get m.
            For x = 1 To Schichten_max
                SGradient1 = SGradient1 + Dicke(x)
            Next

            'Schichtdicke einbeziehen
            LaengeInnenRechteck = Grafik_Temp.Height - 80
            InnenRand = 35
            BreiteGradient4 = 300

            ' Pixels per Dicke unit: the width minus a 35 px margin and a 300 px legend column,
            ' spread over the total thickness. Example: width 800 and SGradient1 3000 give 465 /
            ' 3000 = 0.155 px per unit, so the build-up spans 465 px. A total of zero only gives
            ' finite positions later because the drawing block is guarded by SGradient1 > 0.
            LaengeGradient2 = (Grafik_Temp.Width - InnenRand - BreiteGradient4) / SGradient1
            ' Left edge of the legend column. With width 800 it is 800 - 255 = 545. The build-up
            ' then ends at 60 + 465 = 525, which leaves a 20 px gap before the legend text.
            PosX7 = Grafik_Temp.Width - (BreiteGradient4 - 45)


            '*****************************************************************************
            AussenRand = 60

            ' Each edge is the previous edge plus that layer's scaled thickness. A layer with
            ' Dicke 0 therefore has zero width and shares its edge with the next layer, and the
            ' empty slots after the last used layer all collapse onto Schicht(16, 0).
            Schicht(1, 0) = 0 + AussenRand
            Schicht(2, 0) = Schicht(1, 0) + Dicke(1) * LaengeGradient2
            Schicht(3, 0) = Schicht(2, 0) + Dicke(2) * LaengeGradient2
            Schicht(4, 0) = Schicht(3, 0) + Dicke(3) * LaengeGradient2
            Schicht(5, 0) = Schicht(4, 0) + Dicke(4) * LaengeGradient2
            Schicht(6, 0) = Schicht(5, 0) + Dicke(5) * LaengeGradient2
            Schicht(7, 0) = Schicht(6, 0) + Dicke(6) * LaengeGradient2
            Schicht(8, 0) = Schicht(7, 0) + Dicke(7) * LaengeGradient2
            Schicht(9, 0) = Schicht(8, 0) + Dicke(8) * LaengeGradient2
            Schicht(10, 0) = Schicht(9, 0) + Dicke(9) * LaengeGradient2
            Schicht(11, 0) = Schicht(10, 0) + Dicke(10) * LaengeGradient2
            Schicht(12, 0) = Schicht(11, 0) + Dicke(11) * LaengeGradient2
            Schicht(13, 0) = Schicht(12, 0) + Dicke(12) * LaengeGradient2
            Schicht(14, 0) = Schicht(13, 0) + Dicke(13) * LaengeGradient2
            Schicht(15, 0) = Schicht(14, 0) + Dicke(14) * LaengeGradient2
            Schicht(16, 0) = Schicht(15, 0) + Dicke(15) * LaengeGradient2

            '*****************************************************************************
            ' neue Zentrierung Schichten
            Schicht(1, 1) = (Schicht(1, 0) + Schicht(2, 0)) / 2
            Schicht(2, 1) = (Schicht(2, 0) + Schicht(3, 0)) / 2
            Schicht(3, 1) = (Schicht(3, 0) + Schicht(4, 0)) / 2
            Schicht(4, 1) = (Schicht(4, 0) + Schicht(5, 0)) / 2
            Schicht(5, 1) = (Schicht(5, 0) + Schicht(6, 0)) / 2
            Schicht(6, 1) = (Schicht(6, 0) + Schicht(7, 0)) / 2
            Schicht(7, 1) = (Schicht(7, 0) + Schicht(8, 0)) / 2
            Schicht(8, 1) = (Schicht(8, 0) + Schicht(9, 0)) / 2
            Schicht(9, 1) = (Schicht(9, 0) + Schicht(10, 0)) / 2
            Schicht(10, 1) = (Schicht(10, 0) + Schicht(11, 0)) / 2
            Schicht(11, 1) = (Schicht(11, 0) + Schicht(12, 0)) / 2
            Schicht(12, 1) = (Schicht(12, 0) + Schicht(13, 0)) / 2
            Schicht(13, 1) = (Schicht(13, 0) + Schicht(14, 0)) / 2
            Schicht(14, 1) = (Schicht(14, 0) + Schicht(15, 0)) / 2
            Schicht(15, 1) = (Schicht(15, 0) + Schicht(16, 0)) / 2

            '*****************************************************************************
            Flaeche(1, 0) = 0 + InnenRand
            Flaeche(2, 0) = 0 + InnenRand + LaengeInnenRechteck

            ' The vertical centre is stored as an Integer, so (35 + 455) / 2 gives 245. The layer
            ' numbers and the rotated side captions use this value.
            Dim Zentrierung As Integer = (Flaeche(1, 0) + Flaeche(2, 0)) / 2

            ' The Single coordinates are converted implicitly to Integer by the Rectangle
            ' constructor, so the fills may be up to a pixel off from the exact Schicht edges,
            ' which the temperature lines use.
            Dim Flaeche1 As New Rectangle(Schicht(1, 0), Flaeche(1, 0), Dicke(1) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche2 As New Rectangle(Schicht(2, 0), Flaeche(1, 0), Dicke(2) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche3 As New Rectangle(Schicht(3, 0), Flaeche(1, 0), Dicke(3) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche4 As New Rectangle(Schicht(4, 0), Flaeche(1, 0), Dicke(4) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche5 As New Rectangle(Schicht(5, 0), Flaeche(1, 0), Dicke(5) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche6 As New Rectangle(Schicht(6, 0), Flaeche(1, 0), Dicke(6) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche7 As New Rectangle(Schicht(7, 0), Flaeche(1, 0), Dicke(7) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche8 As New Rectangle(Schicht(8, 0), Flaeche(1, 0), Dicke(8) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche9 As New Rectangle(Schicht(9, 0), Flaeche(1, 0), Dicke(9) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche10 As New Rectangle(Schicht(10, 0), Flaeche(1, 0), Dicke(10) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche11 As New Rectangle(Schicht(11, 0), Flaeche(1, 0), Dicke(11) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche12 As New Rectangle(Schicht(12, 0), Flaeche(1, 0), Dicke(12) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche13 As New Rectangle(Schicht(13, 0), Flaeche(1, 0), Dicke(13) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche14 As New Rectangle(Schicht(14, 0), Flaeche(1, 0), Dicke(14) * LaengeGradient2, LaengeInnenRechteck)
            Dim Flaeche15 As New Rectangle(Schicht(15, 0), Flaeche(1, 0), Dicke(15) * LaengeGradient2, LaengeInnenRechteck)

            ' A frame around the whole build-up. Its width SGradient1 * LaengeGradient2 equals the
            ' full width given to the layers (465 px in the example above).
            Dim Flaeche20 As New Rectangle(Schicht(1, 0), Flaeche(1, 0), SGradient1 * LaengeGradient2, LaengeInnenRechteck)

            ' Nothing but the white background is drawn, and no values are computed, unless the
            ' layers have some total thickness. This also keeps the scale from ever being applied
            ' to a total of zero.
            If SGradient1 > 0 Then
                '*****************************************************************************
                ' Achsenbeschriftung, Einheit
                GrafikFlaeche.DrawString((Beschriftung1.ToString), Schrift12, Brushes.Black, Schicht(1, 0), 10)

                ' The two header lines sit 30 px and 15.6 px above the top of the build-up in the
                ' legend column. The layer legend starts level with the top edge.
                GrafikFlaeche.DrawString((Beschriftung9 & " " & Beschriftung10), Schrift10b, Brushes.Black, PosX7, (Flaeche(1, 0) - 30))
                GrafikFlaeche.DrawString(Beschriftung11, Schrift10b, Brushes.Black, PosX7, (Flaeche(1, 0) - 15.6))

                ' Mapeinteilung
                GrafikFlaeche.DrawString(("[mm] 0"), Schrift7, Brushes.Black, Schicht(1, 0) - 30, Flaeche(2, 0) + 15)
                GrafikFlaeche.DrawLine(Stift1, Schicht(1, 0), Flaeche(2, 0) + 10, Schicht(16, 0), Flaeche(2, 0) + 10)
                GrafikFlaeche.DrawLine(Stift1, Schicht(1, 0), Flaeche(2, 0) + 5, Schicht(1, 0), Flaeche(2, 0) + 15)
                GrafikFlaeche.DrawLine(Stift1, Schicht(16, 0), Flaeche(2, 0) + 5, Schicht(16, 0), Flaeche(2, 0) + 15)
                ' SGradient1 / 10 turns Dicke units into mm. A total of 3000 is labelled 300 at
                ' the right end.
                GrafikFlaeche.DrawString(CStr(SGradient1 / 10), Schrift7, Brushes.Black, Schicht(16, 0), Flaeche(2, 0) + 15)

                ' Inner ticks are drawn every 500 Dicke units, which is 50 mm, and stop before
                ' reaching the total. Example: with 3000, ticks are drawn at x = 1 to 5 and
                ' labelled 50 to 250, and x = 6 exits because 3000 >= 3000. The end label comes
                ' from the line above. The upper limit of 500 only caps the loop.
                For x = 1 To 500
                    If x * 500 >= SGradient1 Then Exit For
                    GrafikFlaeche.DrawLine(Stift1, Schicht(1, 0) + x * 500 * LaengeGradient2, Flaeche(2, 0) + 5, Schicht(1, 0) + x * 500 * LaengeGradient2, Flaeche(2, 0) + 15)
                    GrafikFlaeche.DrawString(CStr(x * 50), Schrift7, Brushes.Black, Schicht(1, 0) + x * 500 * LaengeGradient2, Flaeche(2, 0) + 15)
                Next

                'Zusammengerückt um abgleichen mit Bauteilauswertung (Randbedingungen)
                '*****************************************************************************
                ' Schicht 1
                If Dicke(1) > 0 Then
                    Dim Hatch1 As Brush = FunktionHatch(Schraffur(1))
                    GrafikFlaeche.FillRectangle(Hatch1, Flaeche1)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche1)
                    ' The offset of 3 px roughly centres a one-digit number on the layer midpoint.
                    ' From layer 10 on, the offset becomes 7 px for two digits.
                    GrafikFlaeche.DrawString(("1"), Schrift7b, Brushes.Black, Schicht(1, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        ' Legend rows are placed at Flaeche(1, 0) + 12 * (i - 1): row 1 at the top
                        ' edge and row 15 at +168. This leaves room for the U-value lines that
                        ' start at +192.
                        GrafikFlaeche.DrawString(("1) " & Bezeichnung(1)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 0)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 2
                If Dicke(2) > 0 Then
                    Dim Hatch2 As Brush = FunktionHatch(Schraffur(2))
                    GrafikFlaeche.FillRectangle(Hatch2, Flaeche2)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche2)
                    GrafikFlaeche.DrawString(("2"), Schrift7b, Brushes.Black, Schicht(2, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("2) " & Bezeichnung(2)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 12)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 3
                If Dicke(3) > 0 Then
                    Dim Hatch3 As Brush = FunktionHatch(Schraffur(3))
                    GrafikFlaeche.FillRectangle(Hatch3, Flaeche3)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche3)
                    GrafikFlaeche.DrawString(("3"), Schrift7b, Brushes.Black, Schicht(3, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("3) " & Bezeichnung(3)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 24)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 4
                If Dicke(4) > 0 Then
                    Dim Hatch4 As Brush = FunktionHatch(Schraffur(4))
                    GrafikFlaeche.FillRectangle(Hatch4, Flaeche4)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche4)
                    GrafikFlaeche.DrawString(("4"), Schrift7b, Brushes.Black, Schicht(4, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("4) " & Bezeichnung(4)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 36)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 5
                If Dicke(5) > 0 Then
                    Dim Hatch5 As Brush = FunktionHatch(Schraffur(5))
                    GrafikFlaeche.FillRectangle(Hatch5, Flaeche5)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche5)
                    GrafikFlaeche.DrawString(("5"), Schrift7b, Brushes.Black, Schicht(5, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("5) " & Bezeichnung(5)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 48)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 6
                If Dicke(6) > 0 Then
                    Dim Hatch6 As Brush = FunktionHatch(Schraffur(6))
                    GrafikFlaeche.FillRectangle(Hatch6, Flaeche6)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche6)
                    GrafikFlaeche.DrawString(("6"), Schrift7b, Brushes.Black, Schicht(6, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("6) " & Bezeichnung(6)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 60)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 7
                If Dicke(7) > 0 Then
                    Dim Hatch7 As Brush = FunktionHatch(Schraffur(7))
                    GrafikFlaeche.FillRectangle(Hatch7, Flaeche7)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche7)
                    GrafikFlaeche.DrawString(("7"), Schrift7b, Brushes.Black, Schicht(7, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("7) " & Bezeichnung(7)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 72)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 8
                If Dicke(8) > 0 Then
                    Dim Hatch8 As Brush = FunktionHatch(Schraffur(8))
                    GrafikFlaeche.FillRectangle(Hatch8, Flaeche8)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche8)
                    GrafikFlaeche.DrawString(("8"), Schrift7b, Brushes.Black, Schicht(8, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("8) " & Bezeichnung(8)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 84)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 9
                If Dicke(9) > 0 Then
                    Dim Hatch9 As Brush = FunktionHatch(Schraffur(9))
                    GrafikFlaeche.FillRectangle(Hatch9, Flaeche9)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche9)
                    GrafikFlaeche.DrawString(("9"), Schrift7b, Brushes.Black, Schicht(9, 1) - 3, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("9) " & Bezeichnung(9)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 96)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 10
                If Dicke(10) > 0 Then
                    Dim Hatch10 As Brush = FunktionHatch(Schraffur(10))
                    GrafikFlaeche.FillRectangle(Hatch10, Flaeche10)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche10)
                    ' Two-digit numbers are moved 7 px left instead of 3 px so they stay centred
                    ' on the narrower layer midpoint.
                    GrafikFlaeche.DrawString(("10"), Schrift7b, Brushes.Black, Schicht(10, 1) - 7, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("10) " & Bezeichnung(10)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 108)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 11
                If Dicke(11) > 0 Then
                    Dim Hatch11 As Brush = FunktionHatch(Schraffur(11))
                    GrafikFlaeche.FillRectangle(Hatch11, Flaeche11)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche11)
                    GrafikFlaeche.DrawString(("11"), Schrift7b, Brushes.Black, Schicht(11, 1) - 7, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("11) " & Bezeichnung(11)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 120)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 12
                If Dicke(12) > 0 Then
                    Dim Hatch12 As Brush = FunktionHatch(Schraffur(12))
                    GrafikFlaeche.FillRectangle(Hatch12, Flaeche12)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche12)
                    GrafikFlaeche.DrawString(("12"), Schrift7b, Brushes.Black, Schicht(12, 1) - 7, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("12) " & Bezeichnung(12)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 132)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 13
                If Dicke(13) > 0 Then
                    Dim Hatch13 As Brush = FunktionHatch(Schraffur(13))
                    GrafikFlaeche.FillRectangle(Hatch13, Flaeche13)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche13)
                    GrafikFlaeche.DrawString(("13"), Schrift7b, Brushes.Black, Schicht(13, 1) - 7, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("13) " & Bezeichnung(13)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 144)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 14
                If Dicke(14) > 0 Then
                    Dim Hatch14 As Brush = FunktionHatch(Schraffur(14))
                    GrafikFlaeche.FillRectangle(Hatch14, Flaeche14)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche14)
                    GrafikFlaeche.DrawString(("14"), Schrift7b, Brushes.Black, Schicht(14, 1) - 7, Zentrierung)
                    If VB_Legende = 1 Then
                        GrafikFlaeche.DrawString(("14) " & Bezeichnung(14)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 156)
                    End If
                End If
                '*****************************************************************************
                ' Schicht 15
                If Dicke(15) > 0 Then
                    Dim Hatch15 As Brush = FunktionHatch(Schraffur(15))
                    GrafikFlaeche.FillRectangle(Hatch15, Flaeche15)
                    GrafikFlaeche.DrawRectangle(Stift1, Flaeche15)
                    GrafikFlaeche.DrawString(("15"), Schrift7b, Brushes.Black, Schicht(15, 1) - 7, Zentrierung)
                    If VB_Legende = 1 Then
                        ' The last legend row at +168 is the lowest slot before the U-value block.
                        GrafikFlaeche.DrawString(("15) " & Bezeichnung(15)), Schrift8, Brushes.Black, PosX7, Flaeche(1, 0) + 168)
                    End If
                End If


                ' The black 2 px frame is drawn after all fills so that it lies on top of the
                ' hatched layers and their grey outlines.
                GrafikFlaeche.DrawRectangle(Stift2s, Flaeche20)
                Dim Beschriftung20 As String = My.Settings.Beschriftung_Innenseite
                ' The side captions are rotated by 270 degrees and centred 7 px outside the left
                ' and right edges of the build-up, at mid-height.
                DrawRotatedString(Beschriftung20, GrafikFlaeche, Schrift7b, Brushes.DarkGray, Schicht(1, 0) - 7, Zentrierung, 270, XYPosition.CenterMiddle)
                Dim Beschriftung21 As String = My.Settings.Beschriftung_Aussenseite
                DrawRotatedString(Beschriftung21, GrafikFlaeche, Schrift7b, Brushes.DarkGray, Schicht(16, 0) + 7, Zentrierung, 270, XYPosition.CenterMiddle)
                ' The U-value is computed here, independent of what has been drawn: 1 / (RSI + RSE
                ' + sum of Dicke/10000 divided by Lambda) over slots 1 to Schichten_max. Layers
                ' with Lambda 0 or less add no resistance. Example: RSI 0.13, RSE 0.04 and one
                ' layer with Dicke 2400 (0.24 m) and Lambda 0.8 give 0.24 / 0.8 = 0.3, a total of
                ' 0.47, and U ≈ 2.128. UWert is a class member and is overwritten on every call.
                UWert = 0
                UWert = RSI + RSE

                For x = 1 To Schichten_max
                    If Bauteil.Lambda(x) > 0 Then
                        Dim TempDw As Single = (Dicke(x) / 10000) / Bauteil.Lambda(x)
                        UWert = UWert + TempDw
                    End If
                Next
                UWert = 1 / UWert

                ' The U-value is shown with three decimals. The total thickness is shown with one
                ' decimal in cm, via SGradient1 / 100; for example 3000 is shown as 30.0 cm.
                GrafikFlaeche.DrawString((Beschriftung4 & FormatNumber(UWert, 3) & Beschriftung5), Schrift9B, Brushes.Black, PosX7 + 10, Flaeche(1, 0) + 192)
                GrafikFlaeche.DrawString((Beschriftung2 & FormatNumber(SGradient1 / 100, 1) & " [cm]"), Schrift9B, Brushes.Black, PosX7 + 10, Flaeche(1, 0) + 207.6)

                ' Beschriftung6 is a caption only. The blue and green strokes below are the keys
                ' for the two periods. The blue key line at +246 matches the colour of the
                ' temperature curve drawn later.
                GrafikFlaeche.DrawString((Beschriftung6), Schrift8, Brushes.Black, PosX7 + 20, Flaeche(1, 0) + 228)
                ' 15 * 16 = 240 and 15 * 16.8 = 252 put the two key rows 12 px apart. Each short 8
                ' px stroke is 6 px lower than its text so it lines up with the text centre.
                GrafikFlaeche.DrawLine(Stift2b, PosX7 + 10, Flaeche(1, 0) + 6 + 15 * 16, PosX7 + 18, Flaeche(1, 0) + 6 + 15 * 16)
                GrafikFlaeche.DrawString((Beschriftung7), Schrift8, Brushes.Black, PosX7 + 21, Flaeche(1, 0) + 15 * 16)
                GrafikFlaeche.DrawLine(Stift2g, PosX7 + 10, Flaeche(1, 0) + 6 + 15 * 16.8!, PosX7 + 18, Flaeche(1, 0) + 6 + 15 * 16.8!)
                GrafikFlaeche.DrawString((Beschriftung8), Schrift8, Brushes.Black, PosX7 + 22, Flaeche(1, 0) + 15 * 16.8!)
                ' Sets the top and bottom of the temperature axis in °C: 0 gives +20 to -10, 1
                ' gives +30 to -10, and 2 gives +30 to -20. Any other value leaves both at 0.
                Select Case VB_Skalentyp
                    Case 0
                        MinusUWert = 20
                        PlusUWert = -10
                    Case 1
                        MinusUWert = 30
                        PlusUWert = -10
                    Case 2
                        MinusUWert = 30
                        PlusUWert = -20
                End Select

                ' PuffereinheitenTab is the span in whole degrees (30, 40 or 50). PuffereinheitenH
                ' is the number of pixels per degree. Example: a height of 420 px with setting 0
                ' gives 420 / 30 = 14 px per degree.
                MaxUWert = LaengeInnenRechteck
                PuffereinheitenTab = MinusUWert + (PlusUWert * -1)
                PuffereinheitenH = MaxUWert / PuffereinheitenTab

                GrafikFlaeche.DrawLine(Stift1b, Schicht(1, 0) - 20, Flaeche(1, 0), Schicht(1, 0) - 20, Flaeche(2, 0))
                For x = 0 To PuffereinheitenTab
                    GrafikFlaeche.DrawLine(Stift1b, Schicht(1, 0) - 20 - 2, Flaeche(1, 0) + PuffereinheitenH * x, Schicht(1, 0) - 20 + 2, Flaeche(1, 0) + PuffereinheitenH * x)
                Next

                ' The labels are fixed strings that must match the ranges set above. Each one is
                ' right-aligned by its measured width, so it ends 25 px left of the build-up, and
                ' lifted 6 px so it centres on its tick. They are placed every 5 degrees, counting
                ' down from the top value. The "[°C]" unit sits 20 px above the top.
                Select Case VB_Skalentyp
                    Case 0
                        Dim T1 = "[°C]"
                        Dim MeasureString1 As SizeF = GrafikFlaeche.MeasureString(T1, Schrift7b)
                        GrafikFlaeche.DrawString(T1, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString1.Width, Flaeche(1, 0) - 20)

                        Dim T2 = "20.0"
                        Dim MeasureString2 As SizeF = GrafikFlaeche.MeasureString(T2, Schrift7b)
                        GrafikFlaeche.DrawString(T2, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString2.Width, Flaeche(1, 0) - 6)

                        Dim T3 = "15.0"
                        Dim MeasureString3 As SizeF = GrafikFlaeche.MeasureString(T3, Schrift7b)
                        GrafikFlaeche.DrawString(T3, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString3.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 5)

                        Dim T4 = "10.0"
                        Dim MeasureString4 As SizeF = GrafikFlaeche.MeasureString(T4, Schrift7b)
                        GrafikFlaeche.DrawString(T4, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString4.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 10)

                        Dim T5 = "5.0"
                        Dim MeasureString5 As SizeF = GrafikFlaeche.MeasureString(T5, Schrift7b)
                        GrafikFlaeche.DrawString(T5, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString5.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 15)

                        Dim T6 = "0.0"
                        Dim MeasureString6 As SizeF = GrafikFlaeche.MeasureString(T6, Schrift7b)
                        GrafikFlaeche.DrawString(T6, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString6.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 20)

                        Dim T7 = "-5.0"
                        Dim MeasureString7 As SizeF = GrafikFlaeche.MeasureString(T7, Schrift7b)
                        GrafikFlaeche.DrawString(T7, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString7.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 25)

                        Dim T8 = "-10.0"
                        Dim MeasureString8 As SizeF = GrafikFlaeche.MeasureString(T8, Schrift7b)
                        GrafikFlaeche.DrawString(T8, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString8.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 30)

                    Case 1
                        Dim T1 = "[°C]"
                        Dim MeasureString1 As SizeF = GrafikFlaeche.MeasureString(T1, Schrift7b)
                        GrafikFlaeche.DrawString(T1, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString1.Width, Flaeche(1, 0) - 20)

                        Dim T8 = "30.0"
                        Dim MeasureString8 As SizeF = GrafikFlaeche.MeasureString(T8, Schrift7b)
                        GrafikFlaeche.DrawString(T8, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString8.Width, (Flaeche(1, 0) - 6))

                        Dim T7 = "25.0"
                        Dim MeasureString7 As SizeF = GrafikFlaeche.MeasureString(T7, Schrift7b)
                        GrafikFlaeche.DrawString(T7, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString7.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 5)

                        Dim T2 = "20.0"
                        Dim MeasureString2 As SizeF = GrafikFlaeche.MeasureString(T2, Schrift7b)
                        GrafikFlaeche.DrawString(T2, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString2.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 10)

                        Dim T3 = "15.0"
                        Dim MeasureString3 As SizeF = GrafikFlaeche.MeasureString(T3, Schrift7b)
                        GrafikFlaeche.DrawString(T3, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString3.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 15)

                        Dim T4 = "10.0"
                        Dim MeasureString4 As SizeF = GrafikFlaeche.MeasureString(T4, Schrift7b)
                        GrafikFlaeche.DrawString(T4, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString4.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 20)

                        Dim T5 = "5.0"
                        Dim MeasureString5 As SizeF = GrafikFlaeche.MeasureString(T5, Schrift7b)
                        GrafikFlaeche.DrawString(T5, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString5.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 25)

                        Dim T6 = "0.0"
                        Dim MeasureString6 As SizeF = GrafikFlaeche.MeasureString(T6, Schrift7b)
                        GrafikFlaeche.DrawString(T6, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString6.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 30)

                        Dim T7a = "-5.0"
                        Dim MeasureString7a As SizeF = GrafikFlaeche.MeasureString(T7a, Schrift7b)
                        GrafikFlaeche.DrawString(T7a, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString7a.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 35)

                        Dim T8a = "-10.0"
                        Dim MeasureString8a As SizeF = GrafikFlaeche.MeasureString(T8a, Schrift7b)
                        GrafikFlaeche.DrawString(T8a, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString8a.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 40)
                    Case 2
                        Dim T1 = "[°C]"
                        Dim MeasureString1 As SizeF = GrafikFlaeche.MeasureString(T1, Schrift7b)
                        GrafikFlaeche.DrawString(T1, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString1.Width, Flaeche(1, 0) - 20)

                        Dim T8 = "30.0"
                        Dim MeasureString8 As SizeF = GrafikFlaeche.MeasureString(T8, Schrift7b)
                        GrafikFlaeche.DrawString(T8, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString8.Width, (Flaeche(1, 0) - 6))

                        Dim T7 = "25.0"
                        Dim MeasureString7 As SizeF = GrafikFlaeche.MeasureString(T7, Schrift7b)
                        GrafikFlaeche.DrawString(T7, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString7.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 5)

                        Dim T2 = "20.0"
                        Dim MeasureString2 As SizeF = GrafikFlaeche.MeasureString(T2, Schrift7b)
                        GrafikFlaeche.DrawString(T2, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString2.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 10)

                        Dim T3 = "15.0"
                        Dim MeasureString3 As SizeF = GrafikFlaeche.MeasureString(T3, Schrift7b)
                        GrafikFlaeche.DrawString(T3, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString3.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 15)

                        Dim T4 = "10.0"
                        Dim MeasureString4 As SizeF = GrafikFlaeche.MeasureString(T4, Schrift7b)
                        GrafikFlaeche.DrawString(T4, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString4.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 20)

                        Dim T5 = "5.0"
                        Dim MeasureString5 As SizeF = GrafikFlaeche.MeasureString(T5, Schrift7b)
                        GrafikFlaeche.DrawString(T5, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString5.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 25)

                        Dim T6 = "0.0"
                        Dim MeasureString6 As SizeF = GrafikFlaeche.MeasureString(T6, Schrift7b)
                        GrafikFlaeche.DrawString(T6, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString6.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 30)

                        Dim T7a = "-5.0"
                        Dim MeasureString7a As SizeF = GrafikFlaeche.MeasureString(T7a, Schrift7b)
                        GrafikFlaeche.DrawString(T7a, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString7a.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 35)

                        Dim T8a = "-10.0"
                        Dim MeasureString8a As SizeF = GrafikFlaeche.MeasureString(T8a, Schrift7b)
                        GrafikFlaeche.DrawString(T8a, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString8a.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 40)

                        Dim T9a = "-15.0"
                        Dim MeasureString9a As SizeF = GrafikFlaeche.MeasureString(T9a, Schrift7b)
                        GrafikFlaeche.DrawString(T9a, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString9a.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 45)

                        Dim T10a = "-20.0"
                        Dim MeasureString10a As SizeF = GrafikFlaeche.MeasureString(T10a, Schrift7b)
                        GrafikFlaeche.DrawString(T10a, Schrift7b, Brushes.Blue, Schicht(1, 0) - 25 - MeasureString10a.Width, (Flaeche(1, 0) - 6) + PuffereinheitenH * 50)
                End Select

                ' NullGradHoehe is the distance of 0 °C below the top edge: 20/30, 30/40 or 30/50
                ' of the height. EinGradKelvin is pixels per hundredth of a degree, because the
                ' Temp values are stored multiplied by 100. Example: height 420 and setting 0 give
                ' 280 and 0.14, so 20 °C (2000) lands at 35 + 280 - 280 = 35 and -10 °C (-1000)
                ' lands at 35 + 280 + 140 = 455, exactly the two ends of the axis.
                Select Case VB_Skalentyp
                    Case 0
                        NullGradHoehe = MaxUWert / 3 * 2
                        EinGradKelvin = MaxUWert / 3000
                    Case 1
                        NullGradHoehe = MaxUWert / 4 * 3
                        EinGradKelvin = MaxUWert / 4000
                    Case 2
                        NullGradHoehe = MaxUWert / 5 * 3
                        EinGradKelvin = MaxUWert / 5000
                End Select

                ' DeltaQZaehler is the heat flux density U * (θi - θe). Each boundary temperature
                ' is θi minus this flux times the resistance summed from the inside up to that
                ' boundary. Example: U 2.128 and 20 − (−10) = 30 K give about 63.8 W/m².
                DeltaTempForUWert = Tau_Temp_Innen - Tau_Temp_Aussen
                DeltaQZaehler = UWert * DeltaTempForUWert

                '#####################################################################################
                ' Gleiche wie unten
                Bauteilauswertung.Temp(0) = (Tau_Temp_Innen - (DeltaQZaehler * RSI)) * 100

                ' Row 2 of the table column holds the inside air temperature. Rows 3 onwards hold
                ' the boundary temperatures, and row 19 holds the outside air temperature.
                Tabelle_Berechnung_rechts.TextMatrix(2, 0) = FormatNumber(Tau_Temp_Innen, 1)

                Bauteilauswertung.Temperatur(0) = Bauteilauswertung.Temp(0)

                '#####################################################################################
                If Dicke(1) > 0 Then
                    ' Bauteilauswertung.Lambda(i) receives the layer's resistance d/λ in m²K/W,
                    ' not a conductivity. It is 0 when no Lambda is given, and then the layer adds
                    ' nothing to the temperature drop.
                    If Bauteil.Lambda(1) > 0 Then
                        Bauteilauswertung.Lambda(1) = (Dicke(1) / 10000) / Bauteil.Lambda(1)
                    Else
                        Bauteilauswertung.Lambda(1) = 0
                    End If

                    ' Temperature at the outer face of layer 1, multiplied by 100. In the example:
                    ' 20 - 63.8 * (0.13 + 0.3) ≈ -7.4 °C.
                    Bauteilauswertung.Temp(1) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1)))) * 100


                    ' The profile inside layer 1 is a straight line from its inner boundary
                    ' temperature at the left edge to its outer one at the right edge. This is the
                    ' linear drop across a homogeneous layer.
                    GrafikFlaeche.DrawLine(Stift2b, Schicht(1, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(0) * EinGradKelvin), Schicht(2, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(1) * EinGradKelvin))
                    ' When VB_Schrift_Temp is 0, each layer writes only the temperature at its
                    ' left edge, 10 px above the curve. The value at the far right edge is written
                    ' once after layer 15.
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(0) / 100, 1), Schrift6, Brushes.Black, Schicht(1, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(0) * EinGradKelvin) - 10)
                    ' Row 3 receives the inner surface temperature. In general, layer i writes its
                    ' left-edge temperature Temp(i - 1) to row i + 2.
                    Tabelle_Berechnung_rechts.TextMatrix(3, 0) = FormatNumber(Bauteilauswertung.Temp(0) / 100, 1)

                    ' Temperatur(i) stores the temperature at the left edge of layer i, so
                    ' Temperatur(0) and Temperatur(1) both hold the inner surface value.
                    Bauteilauswertung.Temperatur(1) = Bauteilauswertung.Temp(0)
                    '#####################################################################################

                    Zeile = 1
                    ' Indices 1 to 4 are the four vertices of the curve. Index 0 is not used.
                    Dim Pos_Grenzschicht_y(4) As Single

                    ' The short curve in the 20 px between the temperature axis and the build-up
                    ' stands for the inner surface resistance. It falls from the air temperature
                    ' θi to the surface value Temp(0). Pos_Grenzschicht_y(1) and
                    ' Pos_Grenzschicht_y(4) are its end heights.
                    Pos_Grenzschicht_y(1) = Flaeche(1, 0) + NullGradHoehe - (Tau_Temp_Innen * 100 * EinGradKelvin)
                    ' Example with 14 px per degree (0.14 per stored unit) and NullGradHoehe 280:
                    ' θi 20 gives y1 = 35; θsi 17 (1700) gives y4 = 35 + 280 - 238 = 77. The 42 px
                    ' drop puts y2 at 35 + 21 = 56 (3/6) and y3 at 35 + 35 = 70 (5/6), so the
                    ' curve falls steeply first and then flattens.
                    Pos_Grenzschicht_y(4) = Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(0) * EinGradKelvin)
                    Pos_Grenzschicht_y(2) = Pos_Grenzschicht_y(1) + (((Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6) * 3)
                    Pos_Grenzschicht_y(3) = Pos_Grenzschicht_y(1) + ((Pos_Grenzschicht_y(4) - Pos_Grenzschicht_y(1)) / 6) * 5

                    ' The vertices sit at x = axis, axis + 6, axis + 12 and the build-up edge.
                    ' With the build-up at 60 these are 40, 46, 52 and 60, so the curve joins the
                    ' layer-1 line exactly at its starting point. The curve is drawn only when
                    ' layer 1 exists.
                    GrafikFlaeche.DrawLine(Stift2b, Schicht(1, 0) - 20, Pos_Grenzschicht_y(1), Schicht(1, 0) - 20 + 6, Pos_Grenzschicht_y(2))
                    GrafikFlaeche.DrawLine(Stift2b, Schicht(1, 0) - 20 + 6, Pos_Grenzschicht_y(2), Schicht(1, 0) - 20 + 12, Pos_Grenzschicht_y(3))
                    GrafikFlaeche.DrawLine(Stift2b, Schicht(1, 0) - 20 + 12, Pos_Grenzschicht_y(3), Schicht(1, 0), Pos_Grenzschicht_y(4))

                Else
                    ' An absent layer passes its inner temperature through unchanged and records
                    ' zero resistance. Later layers then start from the correct value and their
                    ' resistance sums stay right. The table row and Temperatur(1) are not written
                    ' here and keep whatever they held before.
                    Bauteilauswertung.Temp(1) = Bauteilauswertung.Temp(0)
                    Bauteilauswertung.Lambda(1) = 0
                End If

                '#####################################################################################
                ' Gleiche wie oben

                If Dicke(2) > 0 Then
                    If Bauteil.Lambda(2) > 0 Then
                        Bauteilauswertung.Lambda(2) = (Dicke(2) / 10000) / Bauteil.Lambda(2)
                    Else
                        Bauteilauswertung.Lambda(2) = 0
                    End If

                    ' Each Temp(i) is recomputed from θi and the full resistance sum, not from
                    ' Temp(i - 1). Rounding therefore does not build up from layer to layer.
                    Bauteilauswertung.Temp(2) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(2, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(1) * EinGradKelvin), Schicht(3, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(2) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(1) / 100, 1), Schrift6, Brushes.Black, Schicht(2, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(1) * EinGradKelvin) - 10)
                    ' Row 4 receives the temperature between layers 1 and 2 (the left edge of
                    ' layer 2).
                    Tabelle_Berechnung_rechts.TextMatrix(4, 0) = FormatNumber(Bauteilauswertung.Temp(1) / 100, 1)

                    Bauteilauswertung.Temperatur(2) = Bauteilauswertung.Temp(1)

                    Zeile = 2

                Else
                    Bauteilauswertung.Temp(2) = Bauteilauswertung.Temp(1)
                    Bauteilauswertung.Lambda(2) = 0
                End If

                '#####################################################################################
                ' Gleiche wie oben

                If Dicke(3) > 0 Then
                    If Bauteil.Lambda(3) > 0 Then
                        Bauteilauswertung.Lambda(3) = (Dicke(3) / 10000) / Bauteil.Lambda(3)
                    Else
                        Bauteilauswertung.Lambda(3) = 0
                    End If

                    Bauteilauswertung.Temp(3) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(3, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(2) * EinGradKelvin), Schicht(4, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(3) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(2) / 100, 1), Schrift6, Brushes.Black, Schicht(3, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(2) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(5, 0) = FormatNumber(Bauteilauswertung.Temp(2) / 100, 1)

                    Bauteilauswertung.Temperatur(3) = Bauteilauswertung.Temp(2)

                    Zeile = 3

                Else
                    Bauteilauswertung.Temp(3) = Bauteilauswertung.Temp(2)
                    Bauteilauswertung.Lambda(3) = 0
                End If

                '#####################################################################################
                ' Gleiche wie oben

                If Dicke(4) > 0 Then
                    If Bauteil.Lambda(4) > 0 Then
                        Bauteilauswertung.Lambda(4) = (Dicke(4) / 10000) / Bauteil.Lambda(4)
                    Else
                        Bauteilauswertung.Lambda(4) = 0
                    End If

                    Bauteilauswertung.Temp(4) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(4, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(3) * EinGradKelvin), Schicht(5, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(4) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(3) / 100, 1), Schrift6, Brushes.Black, Schicht(4, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(3) * EinGradKelvin) - 10)
                    ' Row 6 receives the left-edge temperature of layer 4. The table row is always
                    ' the layer number plus 2.
                    Tabelle_Berechnung_rechts.TextMatrix(6, 0) = FormatNumber(Bauteilauswertung.Temp(3) / 100, 1)
                    Bauteilauswertung.Temperatur(4) = Bauteilauswertung.Temp(3)

                    Zeile = 4

                Else
                    Bauteilauswertung.Temp(4) = Bauteilauswertung.Temp(3)
                    Bauteilauswertung.Lambda(4) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(5) > 0 Then
                    If Bauteil.Lambda(5) > 0 Then
                        Bauteilauswertung.Lambda(5) = (Dicke(5) / 10000) / Bauteil.Lambda(5)
                    Else
                        Bauteilauswertung.Lambda(5) = 0
                    End If

                    Bauteilauswertung.Temp(5) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(5, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(4) * EinGradKelvin), Schicht(6, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(5) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(4) / 100, 1), Schrift6, Brushes.Black, Schicht(5, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(4) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(7, 0) = FormatNumber(Bauteilauswertung.Temp(4) / 100, 1)
                    Bauteilauswertung.Temperatur(5) = Bauteilauswertung.Temp(4)

                    ' A layer that is present sets Zeile to its number even after gaps. With only
                    ' layers 1 and 5 present, Zeile ends as 5.
                    Zeile = 5

                Else
                    Bauteilauswertung.Temp(5) = Bauteilauswertung.Temp(4)
                    Bauteilauswertung.Lambda(5) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(6) > 0 Then
                    If Bauteil.Lambda(6) > 0 Then
                        Bauteilauswertung.Lambda(6) = (Dicke(6) / 10000) / Bauteil.Lambda(6)
                    Else
                        Bauteilauswertung.Lambda(6) = 0
                    End If

                    Bauteilauswertung.Temp(6) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(6, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(5) * EinGradKelvin), Schicht(7, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(6) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(5) / 100, 1), Schrift6, Brushes.Black, Schicht(6, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(5) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(8, 0) = FormatNumber(Bauteilauswertung.Temp(5) / 100, 1)
                    Bauteilauswertung.Temperatur(6) = Bauteilauswertung.Temp(5)

                    Zeile = 6

                Else
                    Bauteilauswertung.Temp(6) = Bauteilauswertung.Temp(5)
                    Bauteilauswertung.Lambda(6) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(7) > 0 Then
                    If Bauteil.Lambda(7) > 0 Then
                        Bauteilauswertung.Lambda(7) = (Dicke(7) / 10000) / Bauteil.Lambda(7)
                    Else
                        Bauteilauswertung.Lambda(7) = 0
                    End If

                    Bauteilauswertung.Temp(7) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(7, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(6) * EinGradKelvin), Schicht(8, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(7) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(6) / 100, 1), Schrift6, Brushes.Black, Schicht(7, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(6) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(9, 0) = FormatNumber(Bauteilauswertung.Temp(6) / 100, 1)
                    Bauteilauswertung.Temperatur(7) = Bauteilauswertung.Temp(6)


                    Zeile = 7

                Else
                    Bauteilauswertung.Temp(7) = Bauteilauswertung.Temp(6)
                    Bauteilauswertung.Lambda(7) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(8) > 0 Then
                    If Bauteil.Lambda(8) > 0 Then
                        Bauteilauswertung.Lambda(8) = (Dicke(8) / 10000) / Bauteil.Lambda(8)
                    Else
                        Bauteilauswertung.Lambda(8) = 0
                    End If

                    Bauteilauswertung.Temp(8) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(8, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(7) * EinGradKelvin), Schicht(9, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(8) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(7) / 100, 1), Schrift6, Brushes.Black, Schicht(8, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(7) * EinGradKelvin) - 10)
                    ' Row 10 receives the left-edge temperature of layer 8.
                    Tabelle_Berechnung_rechts.TextMatrix(10, 0) = FormatNumber(Bauteilauswertung.Temp(7) / 100, 1)
                    Bauteilauswertung.Temperatur(8) = Bauteilauswertung.Temp(7)

                    Zeile = 8

                Else
                    Bauteilauswertung.Temp(8) = Bauteilauswertung.Temp(7)
                    Bauteilauswertung.Lambda(8) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(9) > 0 Then
                    If Bauteil.Lambda(9) > 0 Then
                        Bauteilauswertung.Lambda(9) = (Dicke(9) / 10000) / Bauteil.Lambda(9)
                    Else
                        Bauteilauswertung.Lambda(9) = 0
                    End If

                    Bauteilauswertung.Temp(9) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(9, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(8) * EinGradKelvin), Schicht(10, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(9) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(8) / 100, 1), Schrift6, Brushes.Black, Schicht(9, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(8) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(11, 0) = FormatNumber(Bauteilauswertung.Temp(8) / 100, 1)
                    Bauteilauswertung.Temperatur(9) = Bauteilauswertung.Temp(8)

                    Zeile = 9

                Else
                    Bauteilauswertung.Temp(9) = Bauteilauswertung.Temp(8)
                    Bauteilauswertung.Lambda(9) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(10) > 0 Then
                    If Bauteil.Lambda(10) > 0 Then
                        Bauteilauswertung.Lambda(10) = (Dicke(10) / 10000) / Bauteil.Lambda(10)
                    Else
                        Bauteilauswertung.Lambda(10) = 0
                    End If

                    Bauteilauswertung.Temp(10) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(10, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(9) * EinGradKelvin), Schicht(11, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(10) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(9) / 100, 1), Schrift6, Brushes.Black, Schicht(10, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(9) * EinGradKelvin) - 10)
                    ' Row 12 receives the left-edge temperature of layer 10.
                    Tabelle_Berechnung_rechts.TextMatrix(12, 0) = FormatNumber(Bauteilauswertung.Temp(9) / 100, 1)
                    Bauteilauswertung.Temperatur(10) = Bauteilauswertung.Temp(9)

                    Zeile = 10

                Else
                    Bauteilauswertung.Temp(10) = Bauteilauswertung.Temp(9)
                    Bauteilauswertung.Lambda(10) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(11) > 0 Then
                    If Bauteil.Lambda(11) > 0 Then
                        Bauteilauswertung.Lambda(11) = (Dicke(11) / 10000) / Bauteil.Lambda(11)
                    Else
                        Bauteilauswertung.Lambda(11) = 0
                    End If

                    Bauteilauswertung.Temp(11) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(11, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(10) * EinGradKelvin), Schicht(12, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(11) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(10) / 100, 1), Schrift6, Brushes.Black, Schicht(11, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(10) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(13, 0) = FormatNumber(Bauteilauswertung.Temp(10) / 100, 1)
                    Bauteilauswertung.Temperatur(11) = Bauteilauswertung.Temp(10)

                    Zeile = 11

                Else
                    Bauteilauswertung.Temp(11) = Bauteilauswertung.Temp(10)
                    Bauteilauswertung.Lambda(11) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(12) > 0 Then
                    If Bauteil.Lambda(12) > 0 Then
                        Bauteilauswertung.Lambda(12) = (Dicke(12) / 10000) / Bauteil.Lambda(12)
                    Else
                        Bauteilauswertung.Lambda(12) = 0
                    End If

                    Bauteilauswertung.Temp(12) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(12, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(11) * EinGradKelvin), Schicht(13, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(12) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(11) / 100, 1), Schrift6, Brushes.Black, Schicht(12, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(11) * EinGradKelvin) - 10)
                    ' Row 14 receives the left-edge temperature of layer 12.
                    Tabelle_Berechnung_rechts.TextMatrix(14, 0) = FormatNumber(Bauteilauswertung.Temp(11) / 100, 1)
                    Bauteilauswertung.Temperatur(12) = Bauteilauswertung.Temp(11)

                    Zeile = 12

                Else
                    Bauteilauswertung.Temp(12) = Bauteilauswertung.Temp(11)
                    Bauteilauswertung.Lambda(12) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(13) > 0 Then
                    If Bauteil.Lambda(13) > 0 Then
                        Bauteilauswertung.Lambda(13) = (Dicke(13) / 10000) / Bauteil.Lambda(13)
                    Else
                        Bauteilauswertung.Lambda(13) = 0
                    End If

                    Bauteilauswertung.Temp(13) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(13, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(12) * EinGradKelvin), Schicht(14, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(13) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(12) / 100, 1), Schrift6, Brushes.Black, Schicht(13, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(12) * EinGradKelvin) - 10)
                    Tabelle_Berechnung_rechts.TextMatrix(15, 0) = FormatNumber(Bauteilauswertung.Temp(12) / 100, 1)
                    Bauteilauswertung.Temperatur(13) = Bauteilauswertung.Temp(12)

                    Zeile = 13

                Else
                    Bauteilauswertung.Temp(13) = Bauteilauswertung.Temp(12)
                    Bauteilauswertung.Lambda(13) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(14) > 0 Then
                    If Bauteil.Lambda(14) > 0 Then
                        Bauteilauswertung.Lambda(14) = (Dicke(14) / 10000) / Bauteil.Lambda(14)
                    Else
                        Bauteilauswertung.Lambda(14) = 0
                    End If

                    Bauteilauswertung.Temp(14) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(14, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(13) * EinGradKelvin), Schicht(15, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(14) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(13) / 100, 1), Schrift6, Brushes.Black, Schicht(14, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(13) * EinGradKelvin) - 10)
                    ' Row 16 receives the left-edge temperature of layer 14.
                    Tabelle_Berechnung_rechts.TextMatrix(16, 0) = FormatNumber(Bauteilauswertung.Temp(13) / 100, 1)
                    Bauteilauswertung.Temperatur(14) = Bauteilauswertung.Temp(13)

                    Zeile = 14

                Else
                    Bauteilauswertung.Temp(14) = Bauteilauswertung.Temp(13)
                    Bauteilauswertung.Lambda(14) = 0
                End If

                '*****************************************************************************
                ' Gleiche wie oben
                If Dicke(15) > 0 Then
                    If Bauteil.Lambda(15) > 0 Then
                        Bauteilauswertung.Lambda(15) = (Dicke(15) / 10000) / Bauteil.Lambda(15)
                    Else
                        Bauteilauswertung.Lambda(15) = 0
                    End If

                    ' Temp(15) is the outer surface temperature after all 15 slots, because absent
                    ' slots pass their value through. In the one-layer example it equals θi - q *
                    ' (RSI + 0.3) ≈ -7.4 °C, which is θe + q * RSE.
                    Bauteilauswertung.Temp(15) = (Tau_Temp_Innen - (DeltaQZaehler * (RSI + Bauteilauswertung.Lambda(1) + Bauteilauswertung.Lambda(2) + Bauteilauswertung.Lambda(3) + Bauteilauswertung.Lambda(4) + Bauteilauswertung.Lambda(5) + Bauteilauswertung.Lambda(6) + Bauteilauswertung.Lambda(7) + Bauteilauswertung.Lambda(8) + Bauteilauswertung.Lambda(9) + Bauteilauswertung.Lambda(10) + Bauteilauswertung.Lambda(11) + Bauteilauswertung.Lambda(12) + Bauteilauswertung.Lambda(13) + Bauteilauswertung.Lambda(14) + Bauteilauswertung.Lambda(15)))) * 100

                    GrafikFlaeche.DrawLine(Stift2b, Schicht(15, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(14) * EinGradKelvin), Schicht(16, 0), Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(15) * EinGradKelvin))
                    If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(14) / 100, 1), Schrift6, Brushes.Black, Schicht(15, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(14) * EinGradKelvin) - 10)
                    ' Row 17 is the last row that layer blocks write. It receives the left-edge
                    ' temperature of layer 15.
                    Tabelle_Berechnung_rechts.TextMatrix(17, 0) = FormatNumber(Bauteilauswertung.Temp(14) / 100, 1)
                    Bauteilauswertung.Temperatur(15) = Bauteilauswertung.Temp(14)

                    Zeile = 15

                Else
                    Bauteilauswertung.Temp(15) = Bauteilauswertung.Temp(14)
                    Bauteilauswertung.Lambda(15) = 0
                End If

                '*****************************************************************************
                If VB_Schrift_Temp = 0 Then GrafikFlaeche.DrawString(FormatNumber(Bauteilauswertung.Temp(15) / 100, 1), Schrift6, Brushes.Black, Schicht(16, 0) + 2, Flaeche(1, 0) + NullGradHoehe - (Bauteilauswertung.Temp(15) * EinGradKelvin) - 10)
                ' The outer surface value goes to the row directly after the last present layer's
                ' entry. Example: with layers 1 to 3, rows 3 to 5 hold the left edges, and row 6
                ' (Zeile 3 + 3) receives Temp(15), which equals Temp(3) carried forward.
                Tabelle_Berechnung_rechts.TextMatrix(Zeile + 3, 0) = FormatNumber(Bauteilauswertung.Temp(15) / 100, 1)
                ' Temperatur(16) is the outer surface and Temperatur(17) is the outside air, so
                ' Temperatur(0) to Temperatur(17) run from the inside surface to the outside air.
                Bauteilauswertung.Temperatur(16) = Bauteilauswertung.Temp(15)

                ' Row 19 always holds the outside air temperature with one decimal, whatever
                ' number of layers is present.
                Tabelle_Berechnung_rechts.TextMatrix(19, 0) = FormatNumber(Tau_Temp_Aussen, 1)
                Bauteilauswertung.Temperatur(17) = Tau_Temp_Aussen
            End If

            ' Hands the control the same bitmap again once drawing is finished. The bitmap was
            ' already installed before drawing started, so this line changes no reference.
            Grafik_Temp.Image = myPicture

        Catch ex As Exception

        Finally
            ' Runs on success and after any exception the Catch absorbed. Every Graphics, Font and
            ' Pen created above is released here, including those still Nothing, because Freigeben
            ' skips Nothing.
            Freigeben(GrafikFlaeche, Schrift12, Schrift9B, Schrift8, Schrift7, Schrift7b, Schrift6, Schrift10b, Stift1, Stift2b, Stift1b, Stift2s, Stift2g)
        End Try
    End Sub

    ''' <summary>
    ''' Disposes each object passed in, in order, and ignores Nothing entries. This lets the caller
    ''' list variables that may never have been assigned. Taking IDisposable lets Graphics, Font and
    ''' Pen be passed together in one ParamArray.
    ''' </summary>
    Private Shared Sub Freigeben(ParamArray Objekte() As IDisposable)
        For Each Objekt As IDisposable In Objekte
            ' The Nothing check is required: the Finally block passes variables that keep their
            ' initial Nothing when an exception happens before they are created.
            If Objekt IsNot Nothing Then Objekt.Dispose()
        Next
    End Sub

#End Region

#End Region

End Class
