' Draws the component table into a bitmap, handles the shared behaviour of the climate and
' surface-resistance input boxes, and provides helper functions for hatch brushes, interpolation
' and vapour pressure. Grafik_Tabelle_Aktualisieren reads the layer arrays of Bauteil up to
' Schichten_max, together with RSI, RSE and VB_Grafik_Qualitaet. It lays out rows and columns from
' the picture box size, prints each layer's values and accumulates the total thermal resistance.
' The input boxes share three handlers: a click toggles the selection, a key press filters the
' input and normalises the decimal separator to a comma, and losing focus calls Aktualisieren.
' FunktionHatch maps a hatch code to a brush, and Wert_DampfDruck_2010 and Wert_DampfTemp_2010
' convert between temperature and saturation vapour pressure in both directions.
Partial Public Class GlaserControl
	Inherits System.Windows.Forms.UserControl
#Region "Deklarationen"
	'Settings-Werte für Grafikerzeugung

#End Region

#Region "Darstellung"
	' Bauteiltabelle erzeugen
    Private Sub Grafik_Tabelle_Aktualisieren()

        ' The empty Catch ends drawing silently on any exception. One example is the
        ' ArgumentException from New Bitmap when the control is 20 px wide or less. In that case
        ' the previous image stays visible.
        Try
            ' Größe und Schriftarten angeben
            Grafik_Tabelle.Width = Me.Width - 20
            ' The picture box follows the control size. For example, a 600 x 400 control gives a
            ' 580 x 362 drawing area.
            Grafik_Tabelle.Height = Me.Height - 38


            ' Bitmap mit Format Format32bppArgb erzeugen - Hintergrund ist transparent
            Dim MyBitmap As New Bitmap(Grafik_Tabelle.Width, Grafik_Tabelle.Height, Imaging.PixelFormat.Format32bppArgb)

            ' Crea graphic object and set properties for drawing
            Dim DrawArea As Graphics = Graphics.FromImage(MyBitmap)
            ' The ARGB bitmap starts fully transparent, and this Clear makes the whole table
            ' background opaque white.
            DrawArea.Clear(Color.White)

            ' The new bitmap is assigned before the old image is disposed, so the picture box
            ' never references a disposed image.
            Dim Altes_Bild As Image = Grafik_Tabelle.Image
            Grafik_Tabelle.Image = MyBitmap
            If Altes_Bild IsNot Nothing Then Altes_Bild.Dispose()

            ' Grafikqualität/Performance festlegen
            Select Case VB_Grafik_Qualitaet
                ' Any VB_Grafik_Qualitaet other than 0 or 1 leaves the Graphics defaults
                ' unchanged.
                Case 0 'Performance
                    DrawArea.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                    DrawArea.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixel
                    DrawArea.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                Case 1 'Qualität
                    DrawArea.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    DrawArea.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
                    DrawArea.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            End Select


            ' Variablen deklarieren
            Dim Bauteil_Text As String
            Dim Font_Titel As Font
            Dim Font_Ueberschrift As Font
            Dim Font_Normal As Font
            Dim Linienstift As Pen

            ' Zaehler is a Single but is used as an array index. VB converts it to an integer, and
            ' because the loops step by whole numbers the indices are always whole.
            Dim Zaehler As Single
            Dim Gesamtdicke As Single
            Dim Left() As Single
            Dim Top() As Single
            Dim Summe_Widerstand As Single


            ' Initialisieren
            Bauteil_Text = "Bauteiltabelle"
            Font_Titel = New Font("Arial", 12, FontStyle.Bold)
            Font_Ueberschrift = New Font("Arial", 12)
            Font_Normal = New Font("Arial", 12)
            Linienstift = New Pen(Color.Gray, 1)


            ' Left is used from index 1 to 7 and Top from 0 to 23. Left(0), Top(24) and Top(25)
            ' are never set.
            ReDim Left(7)
            ReDim Top(25)

            Summe_Widerstand = 0
            Gesamtdicke = 0
            'Differenzen zwischen bestimmten Tabellenelementen
            Dim Zeile_Differenz As Single = 10
            Dim Spalte_Differenz As Single = 10

            ' Left-Werte der Spalten setzen
            Left(1) = 0 + Zeile_Differenz
            ' The value columns are anchored to the right edge, 90 px apart, and each number is
            ' centred on its x position. With a width of 580, Left(2) to Left(7) are 165, 255,
            ' 345, 435, 525 and 570. Zeile_Differenz serves as the horizontal margin here.
            Left(2) = Grafik_Tabelle.Width - Zeile_Differenz - 405
            Left(3) = Grafik_Tabelle.Width - Zeile_Differenz - 315
            Left(4) = Grafik_Tabelle.Width - Zeile_Differenz - 225
            Left(5) = Grafik_Tabelle.Width - Zeile_Differenz - 135
            Left(6) = Grafik_Tabelle.Width - Zeile_Differenz - 45
            Left(7) = Grafik_Tabelle.Width - Zeile_Differenz

            'Werte berechnen
            Top(0) = 0 + Spalte_Differenz
            ' The header rows are fixed. Top(0) to Top(5) are 10, 32, 37, 59, 81 and 86; the 5 px
            ' steps leave room for the separator lines.
            Top(1) = Top(0) + 22
            Top(2) = Top(1) + 5
            Top(3) = Top(2) + 22
            Top(4) = Top(3) + 22
            Top(5) = Top(4) + 5

            ' A named layer gets a 20 px row, while an empty name gives its row zero height so
            ' later rows move up. With layers 1 and 2 named and layer 3 empty, Top(6)=106,
            ' Top(7)=126 and Top(8)=126.
            For Zaehler = 1 To Schichten_max
                If Not (Bauteil.Bezeichnung(Zaehler) = "") Then
                    Top(5 + Zaehler) = Top(4 + Zaehler) + 20
                Else
                    Top(5 + Zaehler) = Top(4 + Zaehler)
                End If
            Next

            ' The outer-surface row is placed after Top(20), the row slot of layer 15. It is
            ' followed by the sum separator line and the sum row.
            Top(21) = Top(20) + 20
            Top(22) = Top(21) + 20
            Top(23) = Top(22) + 5


            ' Gesamtdicke berechnen
            For Zaehler = 1 To Schichten_max
                ' Gesamtdicke only decides whether anything is drawn. If all layer thicknesses are
                ' 0, the table stays blank white.
                Gesamtdicke = Gesamtdicke + Bauteil.Dicke(Zaehler)
            Next


            ' Nur zeichnen, wenn Gesamtdicke größer 0
            If Gesamtdicke > 0 Then
                '''''''''''''''''''''''  Elemente zeichnen  '''''''''''''''''''''

                ' Titel in Zeile 0 zeichnen
                DrawArea.DrawString(Bauteil_Text.ToString, Font_Titel, Brushes.Black, Left(1), Top(0))

                ' Grenzlinie unter Titel zeichnen
                DrawArea.DrawLine(Linienstift, Left(1), Top(1), Left(7), Top(1))

                ' Bezeichnungsspalten bzw. Zeilen-Überschriften setzen
                DrawArea.DrawString("Bezeichnung", Font_Ueberschrift, Brushes.Black, Left(1), Top(2))

                ' Each column text is centred by subtracting half its measured width from the
                ' column x. For example, a text 50 px wide at Left(2)=165 starts at x=140.
                Dim Textgroesse As SizeF
                Textgroesse = DrawArea.MeasureString("Dicke", Font_Ueberschrift)
                DrawArea.DrawString("Dicke", Font_Ueberschrift, Brushes.Black, Left(2) - (Textgroesse.Width / 2), Top(2))

                Textgroesse = DrawArea.MeasureString("Lambda", Font_Ueberschrift)
                DrawArea.DrawString("Lambda", Font_Ueberschrift, Brushes.Black, Left(3) - (Textgroesse.Width / 2), Top(2))

                Textgroesse = DrawArea.MeasureString("Dichte", Font_Ueberschrift)
                DrawArea.DrawString("Dichte", Font_Ueberschrift, Brushes.Black, Left(4) - (Textgroesse.Width / 2), Top(2))

                Textgroesse = DrawArea.MeasureString("µ", Font_Ueberschrift)
                DrawArea.DrawString("µ", Font_Ueberschrift, Brushes.Black, Left(5) - (Textgroesse.Width / 2), Top(2))

                Textgroesse = DrawArea.MeasureString("R", Font_Ueberschrift)
                DrawArea.DrawString("R", Font_Ueberschrift, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(2))

                ' The unit row has no entry under the µ column.
                Textgroesse = DrawArea.MeasureString("[m]", Font_Ueberschrift)
                DrawArea.DrawString("[m]", Font_Ueberschrift, Brushes.Black, Left(2) - (Textgroesse.Width / 2), Top(3))

                Textgroesse = DrawArea.MeasureString("[W/(mK)]", Font_Ueberschrift)
                DrawArea.DrawString("[W/(mK)]", Font_Ueberschrift, Brushes.Black, Left(3) - (Textgroesse.Width / 2), Top(3))

                Textgroesse = DrawArea.MeasureString("[kg/m³]", Font_Ueberschrift)
                DrawArea.DrawString("[kg/m³]", Font_Ueberschrift, Brushes.Black, Left(4) - (Textgroesse.Width / 2), Top(3))

                Textgroesse = DrawArea.MeasureString("[m²K/W]", Font_Ueberschrift)
                DrawArea.DrawString("[m²K/W]", Font_Ueberschrift, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(3))


                ' Innenseite
                DrawArea.DrawLine(Linienstift, Left(1), Top(4), Left(7), Top(4))
                DrawArea.DrawString("Innenseite", Font_Normal, Brushes.Black, Left(1) + 30, Top(5))
                ' The text is measured with Font_Ueberschrift but drawn with Font_Normal. Both are
                ' Arial 12 regular, so the centring still fits.
                Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.RSI, 3), Font_Ueberschrift)
                DrawArea.DrawString(FormatNumber(Bauteil.RSI, 3), Font_Normal, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(5))
                ' The resistance total starts with the inner surface resistance.
                Summe_Widerstand = Summe_Widerstand + Bauteil.RSI


                ' Bauteilschichten einbinden
                For Zaehler = 1 To Schichten_max
                    If Not (Bauteil.Bezeichnung(Zaehler) = "") Then
                        ' The number prefix keeps the layer's position in the array, so gaps left
                        ' by empty layers stay visible in the numbering, for example 1.) followed
                        ' by 3.).
                        DrawArea.DrawString(Zaehler & ".) ", Font_Normal, Brushes.Black, Left(1), Top(5 + Zaehler))
                        DrawArea.DrawString(Bauteil.Bezeichnung(Zaehler), Font_Normal, Brushes.Black, Left(1) + 30, Top(5 + Zaehler))

                        ' Dicke is shown under [m] after division by 10000, so a stored value of
                        ' 2400 appears as 0,24000.
                        Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.Dicke(Zaehler) / 10000, 5), Font_Ueberschrift)
                        DrawArea.DrawString(FormatNumber(Bauteil.Dicke(Zaehler) / 10000, 5), Font_Ueberschrift, Brushes.Black, Left(2) - (Textgroesse.Width / 2), Top(5 + Zaehler))

                        Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.Lambda(Zaehler), 4), Font_Ueberschrift)
                        DrawArea.DrawString(FormatNumber(Bauteil.Lambda(Zaehler), 4), Font_Ueberschrift, Brushes.Black, Left(3) - (Textgroesse.Width / 2), Top(5 + Zaehler))

                        Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.Dichte(Zaehler), 0), Font_Ueberschrift)
                        DrawArea.DrawString(FormatNumber(Bauteil.Dichte(Zaehler), 0), Font_Ueberschrift, Brushes.Black, Left(4) - (Textgroesse.Width / 2), Top(5 + Zaehler))

                        ' µ is printed as a min/max pair, for example 20/50, centred as one
                        ' string.
                        Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.Mue_Min(Zaehler), 0) & "/" & FormatNumber(Bauteil.Mue_Max(Zaehler), 0), Font_Ueberschrift)
                        DrawArea.DrawString(FormatNumber(Bauteil.Mue_Min(Zaehler), 0) & "/" & FormatNumber(Bauteil.Mue_Max(Zaehler), 0), Font_Ueberschrift, Brushes.Black, Left(5) - (Textgroesse.Width / 2), Top(5 + Zaehler))

                        ' A Lambda of 0 would divide by zero. Such a layer shows 0,000 and adds
                        ' nothing to the total.
                        If Not (Bauteil.Lambda(Zaehler) = 0) Then

                            ' The layer resistance is R = d/λ. For example, Dicke 2400 and Lambda
                            ' 0,04 give 2400 / 0,04 / 10000 = 6,000.
                            Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.Dicke(Zaehler) / Bauteil.Lambda(Zaehler) / 10000, 3), Font_Ueberschrift)
                            DrawArea.DrawString(FormatNumber(Bauteil.Dicke(Zaehler) / Bauteil.Lambda(Zaehler) / 10000, 3), Font_Ueberschrift, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(5 + Zaehler))
                            Summe_Widerstand = Summe_Widerstand + ((Bauteil.Dicke(Zaehler) / Bauteil.Lambda(Zaehler)) / 10000)
                        Else

                            Textgroesse = DrawArea.MeasureString(FormatNumber(0, 3), Font_Ueberschrift)
                            DrawArea.DrawString(FormatNumber(0, 3), Font_Ueberschrift, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(5 + Zaehler))
                        End If
                    End If
                Next Zaehler


                ' Außenseite
                DrawArea.DrawString("Außenseite", Font_Normal, Brushes.Black, Left(1) + 30, Top(21))
                Textgroesse = DrawArea.MeasureString(FormatNumber(Bauteil.RSE, 3), Font_Ueberschrift)
                DrawArea.DrawString(FormatNumber(Bauteil.RSE, 3), Font_Normal, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(21))

                ' The total is RSI plus all layer R plus RSE. For example, 0,13 + 6,000 + 0,04
                ' gives 6,170.
                Summe_Widerstand = Summe_Widerstand + Bauteil.RSE


                ' Grenzlinie unter Wärmedurchlaßwiderstand zeichnen
                DrawArea.DrawLine(Linienstift, Left(1), Top(22), Left(7), Top(22))


                ' Summe
                Textgroesse = DrawArea.MeasureString(FormatNumber(Summe_Widerstand, 3), Font_Ueberschrift)
                DrawArea.DrawString(FormatNumber(Summe_Widerstand, 3), Font_Normal, Brushes.Black, Left(6) - (Textgroesse.Width / 2), Top(23))
            End If

            ' Grafikobjekt zeichnen
            Grafik_Tabelle.Image = MyBitmap
            ' The fonts, pen and Graphics are released here. MyBitmap stays alive because the
            ' picture box shows it until the next refresh replaces and disposes it.
            DrawArea.Dispose() : Font_Titel.Dispose() : Font_Ueberschrift.Dispose() : Font_Normal.Dispose() : Linienstift.Dispose()

        Catch ex As Exception

        End Try

    End Sub


	''' <summary>
	''' sender is typed Object, so SelectedText, SelectAll and Select are resolved late-bound at run
	''' time. The first click selects everything, and a click while text is selected collapses the
	''' caret to the end.
	''' </summary>
	Private Sub Textfelder_Markieren(sender As Object, e As System.EventArgs) _
		Handles Text_Tau_Stunden.Click, Text_Tau_Feucht_Aussen.Click, _
				Text_Tau_Feucht_Innen.Click, Text_Tau_Temp_Aussen.Click, _
				Text_Tau_Temp_Innen.Click, Text_Dunst_Stunden.Click, _
				Text_Dunst_Feucht_Aussen.Click, Text_Dunst_Feucht_Innen.Click, _
				Text_Dunst_Temp_Aussen.Click, Text_Dunst_Temp_Innen.Click,
				Text_RSI.Click, Text_RSE.Click, _
				Text_Dunst_Wasserdampfteildruck_Innen.Click, _
				Text_Dunst_Wasserdampfteildruck_Aussen.Click, _
				Text_Tau_Wasserdampfteildruck_Innen.Click, _
				Text_Tau_Wasserdampfteildruck_Aussen.Click, _
				Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Click, _
				Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Click
		' Text in Textbox markieren
		With sender
			If .SelectedText.Length = 0 Then
				.SelectAll()
			Else
				.Select(.Text.Length, 0)
			End If
		End With

	End Sub


	Private Sub Textfelder_pruefen(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
		Handles Text_Tau_Stunden.KeyPress, Text_Tau_Feucht_Aussen.KeyPress, _
				Text_Tau_Feucht_Innen.KeyPress, Text_Tau_Temp_Aussen.KeyPress, _
				Text_Tau_Temp_Innen.KeyPress, Text_Dunst_Stunden.KeyPress, _
				Text_Dunst_Feucht_Aussen.KeyPress, Text_Dunst_Feucht_Innen.KeyPress, _
				Text_Dunst_Temp_Aussen.KeyPress, Text_Dunst_Temp_Innen.KeyPress,
				Text_RSI.KeyPress, Text_RSE.KeyPress, _
				Text_Dunst_Wasserdampfteildruck_Innen.KeyPress, _
				Text_Dunst_Wasserdampfteildruck_Aussen.KeyPress, _
				Text_Tau_Wasserdampfteildruck_Innen.KeyPress, _
				Text_Tau_Wasserdampfteildruck_Aussen.KeyPress, _
				Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.KeyPress, _
				Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.KeyPress

		' Prüfen ob nur ganze Zahlen und Kommazahlen eingegeben werden
		With sender
			' The key is classified by its character code.
			Select Case Asc(e.KeyChar)
				' Kommazahlen
				Case 44, 46 ' 44: Komma und 46: Punkt
					' Both comma and point are treated as the decimal separator. Only one comma is
					' allowed, and the check looks only for a comma in the existing text.
					If InStr(.Text, ",") < 1 Then
						' If the box is empty or fully selected, the text becomes "0,". For
						' example, typing "." into an empty box yields "0,". The original
						' keystroke is then suppressed so that no second separator is inserted.
						If .textLength = 0 Or .Selectionlength = .TextLength Then
							If .Selectionlength > 0 Then
								.Text = ""
							End If
							' If the box has text and only part of it is selected, the key is
							' turned into a comma and replaces the selection in the normal way.
							.Appendtext("0,")
							e.Handled = True
						Else
							' Rewriting KeyChar makes a typed point arrive as a comma, so the text
							' box always holds the comma form.
							e.KeyChar = ","c
						End If
					Else
						' A second separator is dropped.
						e.Handled = True
					End If

					' Nur ganze Zahlen
				Case 48 To 57, 8, 45
					' Ausnahmen erlauben

				Case Else
					' Every other key is swallowed, including control characters such as Ctrl+C
					' (3) and Ctrl+V (22).
					e.Handled = True

			End Select

		End With

	End Sub

	'Signal, dass die Eingabe beendet ist: bearbeitete Daten in Variablen übernehmen
	Private Sub Textfelder_LostFocus(sender As Object, e As System.EventArgs) _
		Handles Text_Tau_Stunden.LostFocus, Text_Tau_Feucht_Aussen.LostFocus, _
				Text_Tau_Feucht_Innen.LostFocus, Text_Tau_Temp_Aussen.LostFocus, _
				Text_Tau_Temp_Innen.LostFocus, Text_Dunst_Stunden.LostFocus, _
				Text_Dunst_Feucht_Aussen.LostFocus, Text_Dunst_Feucht_Innen.LostFocus, _
				Text_Dunst_Temp_Aussen.LostFocus, Text_Dunst_Temp_Innen.LostFocus,
				Text_RSI.LostFocus, Text_RSE.LostFocus, _
				Text_Dunst_Wasserdampfteildruck_Innen.LostFocus, _
				Text_Dunst_Wasserdampfteildruck_Aussen.LostFocus, _
				Text_Tau_Wasserdampfteildruck_Innen.LostFocus, _
				Text_Tau_Wasserdampfteildruck_Aussen.LostFocus, _
				Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.LostFocus, _
				Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.LostFocus
		' Leaving any of the listed boxes triggers Aktualisieren, even if the text is unchanged.
		Aktualisieren()

	End Sub
#End Region

#Region "Funktionen"
	''''''''''''''''''''''''''''
	' Hatch-Codes
	' 0:			Weiß (leer)
	' 1:			Leer
	' 10:		Gittermauerwerk
	' 11:		Wärmedämmstein
	' 12:		Beton, Leichtbeton
	' 13:		Stahlbeton
	' 14:		Mauerwerk > 2000 kg/m³
	' 15:		Mauerwerk 500 - 2000 kg/m³
	' 16:		Glas-, Leichtmetallfassade
	' 17:		Holz-Bauteil
	' 18:		Gussasphalt
	' 19:		Beton
	' 20 - 29:	Dämmvarianten: Kork, Polystyrol, Polyurethan, Glaswolle, Steinwolle,...
	' 30 - 39:	Dämmvarianten: Weichfaserplatten, Holzfaser, Holzwolle,...
	' 40 - 49:	Dämmvarianten: Perlite, Blähglimmer, Blähton,...
	' 50 - 59:	Dämmvarianten: Glaswolle, Mineralwolle, Stein-, Glaswolle
	' 60 - 69:	Dämmvarianten: Styropor
	' 70 - 79:	Dämmvarianten: Vakuum Hochdämmung
	'
	' 101:		WDVS
	' 102:		Luft Ebene 1
	' 103:		Luft Ebene 2
	Public Function FunktionHatch(Schraffur As Single) As Brush
		' Codes 0, 1, 101 and unmatched codes return shared Brushes instances, which the caller
		' must not dispose. The hatched codes return a new HatchBrush on every call.
		Dim Pinsel As Brush = Brushes.Transparent

		' Schraffur is a Single, so a range such as 20 To 29 also matches fractional values like
		' 25,5. Codes 2 to 9 and 80 to 100 fall through to Transparent.
		Select Case Schraffur
			Case 0, 1
				Pinsel = Brushes.White
			Case 10, 12, 13, 14, 17, 18, 19
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Gray, Color.WhiteSmoke)
			Case 11
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Gray, Color.LightGoldenrodYellow)
			Case 15, 16
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Gray, Color.LightPink)
			Case 20 To 29
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Divot, Color.Gray, Color.LightGray)
			Case 30 To 39
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DiagonalCross, Color.Gray, Color.LightGreen)
			Case 40 To 49
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, Color.Gray, Color.LightGray)
			Case 50 To 59
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Wave, Color.White, Color.LightGray)
			Case 60 To 69
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.ZigZag, Color.Gray, Color.LightGoldenrodYellow)
			Case 70 To 79
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.ZigZag, Color.White, Color.Khaki)
			Case 101
				Pinsel = Brushes.WhiteSmoke
			Case 102
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent70, Color.Transparent, Color.LightSkyBlue)
			Case 103
				Pinsel = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent70, Color.Transparent, Color.LightPink)
			Case Else
				Pinsel = Brushes.Transparent
		End Select

		Return Pinsel
	End Function

	Public Function Druck_Korr(Startwert As Object, Endwert As Object, Restbreite As Object, Breite As Object) As Single
		' This is linear interpolation: the result moves from Startwert to Endwert as Breite goes
		' from 0 to Restbreite. For example, 1000, 600, 0,4 and 0,1 give 1000 - 400 × 0,25 = 900.
		' The Object parameters are combined by late-bound arithmetic.
		Return Startwert - (Startwert - Endwert) * (Breite / Restbreite)
	End Function

	Public Function Wert_DampfDruck_2010(Wert_Temp As Single) As Single
		Dim Druck As Single = 0

		' Temperatures at or above 0 °C use the constants over water, and temperatures below 0 °C
		' use the constants over ice. Both branches give 610,5 Pa at exactly 0 °C.
		Select Case Wert_Temp
			Case Is >= 0
				' This is the Magnus formula for saturation pressure in Pa, with temperature in
				' °C. For example, 20 °C gives 610,5 × exp(17,269 × 20 / 257,3) ≈ 610,5 × 3,828 ≈
				' 2337 Pa.
				Druck = 610.5 * Math.Exp(17.269 * Wert_Temp / (237.3 + Wert_Temp))
			Case Is < 0
				' For example, -10 °C gives 610,5 × exp(21,875 × -10 / 255,5) ≈ 610,5 × 0,4248 ≈
				' 259 Pa.
				Druck = 610.5 * Math.Exp(21.875 * Wert_Temp / (265.5 + Wert_Temp))
		End Select

		Return Druck
	End Function

	Public Function Wert_DampfTemp_2010(Wert_Druck As Single) As Single
		Dim Temperatur As Single = 0

		' The 610,5 Pa threshold is the pressure at 0 °C, so each branch inverts the matching
		' branch of Wert_DampfDruck_2010.
		Select Case Wert_Druck
			Case Is >= 610.5
				' This solves the water formula for temperature. For example, 2337 Pa gives
				' ln(3,828) = 1,3423, and 237,3 × 1,3423 / (17,269 - 1,3423) ≈ 20,0 °C.
				Temperatur = 237.3 * Math.Log(Wert_Druck / 610.5) / (17.269 - Math.Log(Wert_Druck / 610.5))
			Case Is < 610.5
				' For example, 259 Pa gives ln ≈ -0,857, which returns about -10 °C. For a
				' pressure of 0 or below, Math.Log yields -Infinity or NaN, and the result is NaN.
				Temperatur = 265.5 * Math.Log(Wert_Druck / 610.5) / (21.875 - Math.Log(Wert_Druck / 610.5))
		End Select

		Return Temperatur
	End Function
#End Region
End Class
