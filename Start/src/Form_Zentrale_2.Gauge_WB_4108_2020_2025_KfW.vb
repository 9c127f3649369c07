' Builds a five-gauge chart in Chart1 that compares the KfW assessment results for primary energy
' Q_p, transmission loss H'T and CO2 against their limits. getGaugeData4108KfW reads the computed
' values from VB_Allgemein.Bewertung and returns five series in a fixed order. Each series is
' coloured orange-red (255, 99, 49) when the actual value exceeds the allowed one or a percentage
' exceeds 100, and green (49, 255, 49) otherwise. Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_KFW
' styles the chart and sets the title, then formats each series by its index and adds target bands
' chosen by Foerderbedingungen and Anlass_der_Berechnung. It places each gauge at a fixed pixel
' rectangle and hands the collection to Chart1. The styling relies on the index order produced by
' the function, and the VB_Allgemein results must already be calculated before the Sub runs.
Imports dotnetCHARTING.WinForms

Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

#Region "Aktion Gauge KfW"
    Sub Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_KFW()
        '---------------------------------------------------------------------------
        '  DREIECKSDIAGRAMM AKTION ERGEBNISSE ZWEITE SEITE WOHNBAU 4108 Q_p H`T CO2
        '---------------------------------------------------------------------------

        Chart1.TempDirectory = "temp"
        Chart1.Debug = True

        Chart1.LegendBox.Visible = False
        Chart1.Background.Color = Color.AliceBlue
        ' With the gauge chart type each series becomes its own gauge instead of a set of bars on
        ' a shared axis. The gauges are laid out by the GaugeBorderBox positions assigned near the
        ' end of the Sub.
        Chart1.Type = dotnetCHARTING.WinForms.ChartType.Gauges
        Chart1.Size = New Size(600, 380)
        Chart1.Use3D = True
        Chart1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.One

        Chart1.Margin = 2
        Chart1.DefaultSeries.Background.Color = Color.White
        Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Chart1.DefaultElement.SmartLabel.Alignment = dotnetCHARTING.WinForms.LabelAlignment.Center
        Chart1.DefaultElement.SmartLabel.Color = Color.Black

        Chart1.TitleBox.Visible = True
        Chart1.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullWithoutAxes
        Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Chart1.TitleBox.Label.Color = Color.Black
        Chart1.TitleBox.Background.Color = Color.LightYellow
        Chart1.TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Round
        Chart1.TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Round
        Chart1.TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Five
        ' Removes the gauges from a previous call. Without this, repeated calls would stack the
        ' new series on top of the old ones. The clear happens before the data fetch, so if
        ' getGaugeData4108KfW throws, the chart is left empty.
        Chart1.SeriesCollection.Clear()

        '-----------------------------------------------------------------------------------------------------
        'neues berechnungsverfahren kfw 2025 mit nachweisschluessel für eplg
        Dim Zusatz As String = ""
        ' Energiegesetz codes are mapped in pairs to a title suffix. For example, 9 or 10 gives "
        ' (GEG 2023)". Any code outside 7 to 14 leaves Zusatz empty, so the title shows only the
        ' translated base label.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 7, 8
                Zusatz = " (GEG 2020)"
            Case 9, 10
                Zusatz = " (GEG 2023)"
            Case 11, 12
                Zusatz = " (GEG 2024)"
            Case 13, 14
                Zusatz = " (GModG 2026)"
        End Select
        Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_4108_1) & Zusatz


        Dim su As New dotnetCHARTING.WinForms.SeriesCollection
        Dim linie As dotnetCHARTING.WinForms.AxisMarker
        ' Holds the percentage being checked and is reused first for Q_p_Prozent and later for
        ' HT_Prozent. Its only job is to pick the scale interval of the percent gauges.
        Dim ToleranzAusschöpfung As Single

        ' The index meaning is fixed by getGaugeData4108KfW: 0 is Q_p actual/allowed, 1 is Q_p
        ' percent, 2 is H'T actual/allowed, 3 is H'T percent and 4 is CO2. Adding or reordering
        ' series there shifts every su(n) below.
        su = getGaugeData4108KfW()
        'Series 1-0
        su(0).YAxis = New Axis
        ' Q_p values are shown with one decimal place on this gauge.
        su(0).YAxis.FormatString = "0.0"
        su(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12) 'Schriftgröße der Value

        ' The actual/allowed gauges (indices 0 and 2) are Large. The percentage and CO2 gauges are
        ' Small, which matches the smaller rectangles and fonts assigned further down.
        su(0).GaugeType = GaugeType.Large
        '---------------------------------------------------------------------------------

        'Serie 1-1-Q_P
        su(1).YAxis = New Axis
        su(1).YAxis.FormatString = "0.0"
        su(1).DefaultElement.ShowValue = True

        ToleranzAusschöpfung = VB_Allgemein.Bewertung.KfW.Q_p_Prozent
        ' Sets the tick interval of the percent gauge from the percentage itself. A value of 100
        ' or less, or one up to 200, gets 50, and only values above 200 switch to 100. For
        ' example, 150 gives 50 and 250 gives 100. Exactly 100 matches the first case, because
        ' Select Case stops at the first matching branch.
        Select Case ToleranzAusschöpfung

            Case Is <= 100
                su(1).YAxis.Interval = 50
            Case 100 To 200
                su(1).YAxis.Interval = 50
            Case Is > 200
                su(1).YAxis.Interval = 100
        End Select


        '********************************************************************************************************
        '* Die Anzeige des Zielbereichs im Gauge je nach Anlass und Förderbedingungen erfolgt im Wohnbaumodul  *
        '* in Modul Grafik zu Beginn über sub   Sub Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_KFW()             *
        '* Wegen der teils sehr großen Unterschiede der zulässigen Ausschöpfung der Zielwerte  bei            *
        '* allgemeinem Berechungsverfahren zu KFW EE EM  in den Modulen wie z.B. Sanierungsmodul sollte         *
        '* nicht hier für Alle gemeinsame güotige Wert gewählt werden                                           *
        '********************************************************************************************************

        Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

            ' Foerderbedingungen 10 and 9, and also 0 and any value not listed, add no target
            ' bands, so the Q_p gauge shows only its value.
            Case 10
            Case 9


            ' For 6, 7 and 8, a Neubau (Anlass 0) gets two bands, gray 1–40 and light gray 40–55.
            ' A Bestand (Anlass 1) gets five alternating bands: 1–55, then 15-wide steps up to
            ' 115. Any other Anlass value adds no bands.
            Case 6, 7, 8
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim M = New AxisMarker("", Color.Gray, 1, 40)
                        Dim J = New AxisMarker("", Color.LightGray, 40, 55)

                        su(1).YAxis.Markers.Add(M)
                        su(1).YAxis.Markers.Add(J)

                    Case 1 'Bestand

                        Dim A1 = New AxisMarker("", Color.Gray, 1, 55)
                        Dim A2 = New AxisMarker("", Color.LightGray, 55, 70)
                        Dim B1 = New AxisMarker("", Color.Gray, 70, 85)
                        Dim B2 = New AxisMarker("", Color.LightGray, 85, 100)
                        Dim C = New AxisMarker("", Color.Gray, 100, 115)

                        su(1).YAxis.Markers.Add(A1)
                        su(1).YAxis.Markers.Add(A2)
                        su(1).YAxis.Markers.Add(B1)
                        su(1).YAxis.Markers.Add(B2)
                        su(1).YAxis.Markers.Add(C)

                End Select

            ' Identical bands to the 6, 7, 8 branch. The values are repeated per branch, so each
            ' branch can be changed on its own.
            Case 4, 5

                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim M = New AxisMarker("", Color.Gray, 1, 40)
                        Dim J = New AxisMarker("", Color.LightGray, 40, 55)

                        su(1).YAxis.Markers.Add(M)
                        su(1).YAxis.Markers.Add(J)

                    Case 1 'Bestand

                        Dim A1 = New AxisMarker("", Color.Gray, 1, 55)
                        Dim A2 = New AxisMarker("", Color.LightGray, 55, 70)
                        Dim B1 = New AxisMarker("", Color.Gray, 70, 85)
                        Dim B2 = New AxisMarker("", Color.LightGray, 85, 100)
                        Dim C = New AxisMarker("", Color.Gray, 100, 115)

                        su(1).YAxis.Markers.Add(A1)
                        su(1).YAxis.Markers.Add(A2)
                        su(1).YAxis.Markers.Add(B1)
                        su(1).YAxis.Markers.Add(B2)
                        su(1).YAxis.Markers.Add(C)
                End Select

            ' Unlike 4 to 8, a Neubau here gets a third gray band from 55 to 70. The Bestand bands
            ' are unchanged.
            Case 2, 3
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0 ' Neubau
                        Dim M = New AxisMarker("", Color.Gray, 1, 40)
                        Dim J = New AxisMarker("", Color.LightGray, 40, 55)
                        Dim S = New AxisMarker("", Color.Gray, 55, 70)

                        su(1).YAxis.Markers.Add(M)
                        su(1).YAxis.Markers.Add(J)
                        su(1).YAxis.Markers.Add(S)

                    Case 1 'Bestand

                        Dim A1 = New AxisMarker("", Color.Gray, 1, 55)
                        Dim A2 = New AxisMarker("", Color.LightGray, 55, 70)
                        Dim B1 = New AxisMarker("", Color.Gray, 70, 85)
                        Dim B2 = New AxisMarker("", Color.LightGray, 85, 100)
                        Dim C = New AxisMarker("", Color.Gray, 100, 115)

                        su(1).YAxis.Markers.Add(A1)
                        su(1).YAxis.Markers.Add(A2)
                        su(1).YAxis.Markers.Add(B1)
                        su(1).YAxis.Markers.Add(B2)
                        su(1).YAxis.Markers.Add(C)

                End Select

            ' Same bands as for 2 and 3, including the extra 55–70 Neubau band.
            Case 1
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim M = New AxisMarker("", Color.Gray, 1, 40)
                        Dim J = New AxisMarker("", Color.LightGray, 40, 55)
                        Dim S = New AxisMarker("", Color.Gray, 55, 70)

                        su(1).YAxis.Markers.Add(M)
                        su(1).YAxis.Markers.Add(J)
                        su(1).YAxis.Markers.Add(S)

                    Case 1 'Bestand

                        Dim A1 = New AxisMarker("", Color.Gray, 1, 55)
                        Dim A2 = New AxisMarker("", Color.LightGray, 55, 70)
                        Dim B1 = New AxisMarker("", Color.Gray, 70, 85)
                        Dim B2 = New AxisMarker("", Color.LightGray, 85, 100)
                        Dim C = New AxisMarker("", Color.Gray, 100, 115)

                        su(1).YAxis.Markers.Add(A1)
                        su(1).YAxis.Markers.Add(A2)
                        su(1).YAxis.Markers.Add(B1)
                        su(1).YAxis.Markers.Add(B2)
                        su(1).YAxis.Markers.Add(C)

                End Select

            Case 0
        End Select

        ' Small gauges use an 8-point value font, against 12 points on the large gauges.
        su(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        ' The gauge caption is the translated primary-energy label plus its unit.
        su(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) & " [kWh/m²a]"
        su(1).GaugeType = GaugeType.Small

        '-------------------------------------------------------------------------------------------------------------------
        'series 2-0
        su(2).YAxis = New Axis
        ' The H'T actual/allowed gauge shows three decimal places, whereas Q_p uses one.
        su(2).YAxis.FormatString = "0.000"
        su(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12) 'Schriftgröße der Value
        su(2).GaugeType = GaugeType.Large

        '  'series 2.1 Transmissionswärmeverlust
        su(3).YAxis = New Axis
        su(3).YAxis.FormatString = "0.0"
        su(3).DefaultElement.ShowValue = True

        ' Same interval rule as the Q_p percent gauge, now driven by HT_Prozent. For example, 180
        ' gives 50 and 210 gives 100.
        ToleranzAusschöpfung = VB_Allgemein.Bewertung.KfW.HT_Prozent
        Select Case ToleranzAusschöpfung

            Case Is <= 100
                su(3).YAxis.Interval = 50
            Case 100 To 200
                su(3).YAxis.Interval = 50
            Case Is > 200
                su(3).YAxis.Interval = 100
        End Select

        '********************************************************************************************************
        '* Die Anzeige des Zielbereichs im Gauge je nach Anlass und Förderbedingungen erfolgt im Wohnbaumodul  *
        '* in Modul Grafik zu Beginn über sub   Sub Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_KFW()             *
        '* Wegen der teils sehr großen Unterschiede der zulässigen Ausschöpfung der Zielwerte  bei            *
        '* allgemeinem Berechungsverfahren zu KFW EE EM  in den Modulen wie z.B. Sanierungsmodul sollte         *
        '* nicht hier für Alle gemeinsame güotige Wert gewählt werden                                           *
        '********************************************************************************************************

        Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

            ' As with Q_p, values 10, 9, 0 and any unlisted value leave the H'T percent gauge
            ' without bands.
            Case 10
            Case 9

            ' H'T bands are shifted upward compared to the Q_p bands. A Neubau gets 1–55 and
            ' 55–70. A Bestand starts with 1–70 and then steps by 15 up to 130. Code 8 has its own
            ' branch here, while Q_p grouped it with 6 and 7, but the bands are the same as for 6
            ' and 7.
            Case 8
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim J = New AxisMarker("", Color.Gray, 1, 55)
                        Dim V = New AxisMarker("", Color.LightGray, 55, 70)

                        su(3).YAxis.Markers.Add(J)
                        su(3).YAxis.Markers.Add(V)

                    Case 1 'Bestand
                        Dim A1 = New AxisMarker("", Color.Gray, 1, 70)
                        Dim A2 = New AxisMarker("", Color.LightGray, 70, 85)
                        Dim B1 = New AxisMarker("", Color.Gray, 85, 100)
                        Dim B2 = New AxisMarker("", Color.LightGray, 100, 115)
                        Dim C = New AxisMarker("", Color.Gray, 115, 130)

                        su(3).YAxis.Markers.Add(A1)
                        su(3).YAxis.Markers.Add(A2)
                        su(3).YAxis.Markers.Add(B1)
                        su(3).YAxis.Markers.Add(B2)
                        su(3).YAxis.Markers.Add(C)

                End Select

            ' Same H'T bands as code 8.
            Case 6, 7


                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim J = New AxisMarker("", Color.Gray, 1, 55)
                        Dim V = New AxisMarker("", Color.LightGray, 55, 70)

                        su(3).YAxis.Markers.Add(J)
                        su(3).YAxis.Markers.Add(V)

                    Case 1 'Bestand
                        Dim A1 = New AxisMarker("", Color.Gray, 1, 70)
                        Dim A2 = New AxisMarker("", Color.LightGray, 70, 85)
                        Dim B1 = New AxisMarker("", Color.Gray, 85, 100)
                        Dim B2 = New AxisMarker("", Color.LightGray, 100, 115)
                        Dim C = New AxisMarker("", Color.Gray, 115, 130)

                        su(3).YAxis.Markers.Add(A1)
                        su(3).YAxis.Markers.Add(A2)
                        su(3).YAxis.Markers.Add(B1)
                        su(3).YAxis.Markers.Add(B2)
                        su(3).YAxis.Markers.Add(C)

                End Select

            ' Same H'T bands as codes 6 to 8.
            Case 4, 5

                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim J = New AxisMarker("", Color.Gray, 1, 55)
                        Dim V = New AxisMarker("", Color.LightGray, 55, 70)

                        su(3).YAxis.Markers.Add(J)
                        su(3).YAxis.Markers.Add(V)

                    Case 1 'Bestand
                        Dim A1 = New AxisMarker("", Color.Gray, 1, 70)
                        Dim A2 = New AxisMarker("", Color.LightGray, 70, 85)
                        Dim B1 = New AxisMarker("", Color.Gray, 85, 100)
                        Dim B2 = New AxisMarker("", Color.LightGray, 100, 115)
                        Dim C = New AxisMarker("", Color.Gray, 115, 130)

                        su(3).YAxis.Markers.Add(A1)
                        su(3).YAxis.Markers.Add(A2)
                        su(3).YAxis.Markers.Add(B1)
                        su(3).YAxis.Markers.Add(B2)
                        su(3).YAxis.Markers.Add(C)

                End Select

            ' For 2 and 3, a Neubau gets an extra gray band from 70 to 85. This mirrors the third
            ' Q_p band, shifted by 15.
            Case 2, 3
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim J = New AxisMarker("", Color.Gray, 1, 55)
                        Dim V = New AxisMarker("", Color.LightGray, 55, 70)
                        Dim S = New AxisMarker("", Color.Gray, 70, 85)

                        su(3).YAxis.Markers.Add(J)
                        su(3).YAxis.Markers.Add(V)
                        su(3).YAxis.Markers.Add(S)

                    Case 1 'Bestand
                        Dim A1 = New AxisMarker("", Color.Gray, 1, 70)
                        Dim A2 = New AxisMarker("", Color.LightGray, 70, 85)
                        Dim B1 = New AxisMarker("", Color.Gray, 85, 100)
                        Dim B2 = New AxisMarker("", Color.LightGray, 100, 115)
                        Dim C = New AxisMarker("", Color.Gray, 115, 130)

                        su(3).YAxis.Markers.Add(A1)
                        su(3).YAxis.Markers.Add(A2)
                        su(3).YAxis.Markers.Add(B1)
                        su(3).YAxis.Markers.Add(B2)
                        su(3).YAxis.Markers.Add(C)

                End Select

            ' Same bands as for 2 and 3.
            Case 1
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                    Case 0 ' Neubau
                        Dim J = New AxisMarker("", Color.Gray, 1, 55)
                        Dim V = New AxisMarker("", Color.LightGray, 55, 70)
                        Dim S = New AxisMarker("", Color.Gray, 70, 85)

                        su(3).YAxis.Markers.Add(J)
                        su(3).YAxis.Markers.Add(V)
                        su(3).YAxis.Markers.Add(S)

                    Case 1 'Bestand
                        Dim A1 = New AxisMarker("", Color.Gray, 1, 70)
                        Dim A2 = New AxisMarker("", Color.LightGray, 70, 85)
                        Dim B1 = New AxisMarker("", Color.Gray, 85, 100)
                        Dim B2 = New AxisMarker("", Color.LightGray, 100, 115)
                        Dim C = New AxisMarker("", Color.Gray, 115, 130)

                        su(3).YAxis.Markers.Add(A1)
                        su(3).YAxis.Markers.Add(A2)
                        su(3).YAxis.Markers.Add(B1)
                        su(3).YAxis.Markers.Add(B2)
                        su(3).YAxis.Markers.Add(C)

                End Select

            Case 0
        End Select

        ' Font, caption and size for the H'T percent gauge. The caption is fixed text rather than
        ' a MySprache lookup.
        su(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        su(3).Name = "H`T [W/(m²K)] (KFW)"
        su(3).GaugeType = GaugeType.Small

        '-------------------------------------------------------------------------------------------------------------------
        'series 4-0
        su(4).YAxis = New Axis
        ' CO2 is shown without decimals. It gets a single gray band from 0 to 12, which does not
        ' depend on Foerderbedingungen or Anlass. It has no percent partner gauge.
        su(4).YAxis.FormatString = "0"
        su(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12) 'Schriftgröße der Value
        su(4).Name = "CO2 [kg/(m²a)]"
        su(4).GaugeType = GaugeType.Small
        linie = New AxisMarker("", Color.Gray, 0, 12)
        su(4).YAxis.Markers.Add(linie)

        '------------------------------------------------------------------------
        su(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)

        ' All gauges share x = 20 and width 190. Each large gauge (height 50) is followed directly
        ' by its small percent gauge: 50 + 50 = 100 and 175 + 50 = 225. CO2 ends at 300 + 45 =
        ' 345, which is inside the 380-pixel chart height set earlier.
        su(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 45)

        su(2).GaugeBorderBox.Position = New Rectangle(20, 175, 190, 50)
        su(3).GaugeBorderBox.Position = New Rectangle(20, 225, 190, 45)
        su(4).GaugeBorderBox.Position = New Rectangle(20, 300, 190, 45)

        ' The series are added only after every style, marker and position is set, and the chart
        ' is then made visible.
        Chart1.SeriesCollection.Add(su)
        Chart1.Visible = True

    End Sub
    ''' <summary>
    ''' Returns five series in fixed order: Q_p actual/allowed, Q_p percent, H'T actual/allowed, H'T
    ''' percent, CO2. If any step throws, the Catch passes the error on to the caller and no
    ''' collection is returned.
    ''' </summary>
    Function getGaugeData4108KfW() As dotnetCHARTING.WinForms.SeriesCollection
        ' Series are appended in a fixed order, and that order determines the su(n) indices used
        ' by the caller.
        Dim Fanswerlist As New dotnetCHARTING.WinForms.SeriesCollection

        '-----------------------------------------------------
        ' Weitere Werte aus Tabelle
        '------------------------------------------------------
        'Serie 0-0
        Try
            ' The first series pairs the actual and allowed annual Q_p, shown as two elements on
            ' the same large gauge.
            Dim Series0_0 As New dotnetCHARTING.WinForms.Series("")

            ' The element label is the translated "vorhanden" text. The colour is decided before
            ' the element is added.
            Dim Element0 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            Element0.YValue = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr

            'Farbe muss vorher bestimmt werden
            If VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr Then
                ' Orange-red is used only when the actual value is strictly greater than the
                ' allowed value.
                Element0.Color = Color.FromArgb(255, 99, 49)
            Else
                ' An actual value equal to the allowed one still counts as green.
                Element0.Color = Color.FromArgb(49, 255, 49)
            End If
            Series0_0.Elements.Add(Element0)

            'element1
            Dim Element1 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            Element1.YValue = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            ' The allowed value is always drawn green and serves as the reference needle.
            Element1.Color = Color.FromArgb(49, 255, 49)
            Series0_0.Elements.Add(Element1)
            Fanswerlist.Add(Series0_0)

            'Serie 0-1
            Dim Series0_1 As New dotnetCHARTING.WinForms.Series("")
            Dim Element0_1 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))

            ' The percentage is read into a Single and used for the value, the tooltip and the
            ' colour check. The tooltip rounds to one decimal, so for example 87.46 becomes "87.5
            ' %".
            Dim x As Single = VB_Allgemein.Bewertung.KfW.Q_p_Prozent
            Element0_1.YValue = x
            Element0_1.ToolTip = FormatNumber(x, 1) & " %"

            ' The threshold is strictly above 100. Exactly 100 percent shows green, the same as on
            ' the gauge interval boundary used by the caller.
            If (x > 100) Then
                Element0_1.Color = Color.FromArgb(255, 99, 49)
            Else
                Element0_1.Color = Color.FromArgb(49, 255, 49)
            End If
            Series0_1.Elements.Add(Element0_1)
            Fanswerlist.Add(Series0_1)

            'Serie 1-0
            Dim Series1_0 As New dotnetCHARTING.WinForms.Series("")
            Dim Element1_0 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            ' The H'T actual/allowed series follows the same pattern as Q_p: an actual element
            ' coloured by comparison, then a green allowed element.
            Series1_0.YAxis = New dotnetCHARTING.WinForms.Axis()

            ' The displayed value and the colour check both read KfW.HT_vorh, so the colour
            ' follows the bar value.
            Element1_0.YValue = VB_Allgemein.Bewertung.KfW.HT_vorh
            'Farbe bestimmen
            If (VB_Allgemein.Bewertung.KfW.HT_vorh > VB_Allgemein.Bewertung.KfW.HT_zul) Then
                Element1_0.Color = Color.FromArgb(255, 99, 49)
            Else
                Element1_0.Color = Color.FromArgb(49, 255, 49)
            End If
            Series1_0.Elements.Add(Element1_0)

            'element1
            Dim Element1_1 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            ' The allowed H'T is always green, just like the allowed Q_p.
            Element1_1.YValue = VB_Allgemein.Bewertung.KfW.HT_zul
            Element1_1.Color = Color.FromArgb(49, 255, 49)
            Series1_0.Elements.Add(Element1_1)
            Fanswerlist.Add(Series1_0)

            'Serie 1-1
            Dim Series1_1 As New dotnetCHARTING.WinForms.Series("")
            Dim Element1_2 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))

            ' Same percent handling as for Q_p, now using HT_Prozent: the tooltip has one decimal,
            ' and values above 100 are orange-red.
            Dim y As Single = VB_Allgemein.Bewertung.KfW.HT_Prozent
            Element1_2.YValue = y
            Element1_2.ToolTip = FormatNumber(y, 1) & " %"

            If (y > 100) Then
                Element1_2.Color = Color.FromArgb(255, 99, 49)
            Else
                Element1_2.Color = Color.FromArgb(49, 255, 49)
            End If
            Series1_1.Elements.Add(Element1_2)
            Fanswerlist.Add(Series1_1)
            '__________________________________________________________________
            'Serie 3-0
            Dim Series3_0 As New dotnetCHARTING.WinForms.Series("")
            ' CO2 has a single element labelled with the fixed text "CO2" and no allowed
            ' counterpart.
            Dim Element3_0 As New dotnetCHARTING.WinForms.Element("CO2")
            Series3_0.YAxis = New dotnetCHARTING.WinForms.Axis()

            ' The value comes from Bewertung.CO2_vorh_Jahr rather than the KfW group. It is always
            ' coloured green because there is no limit to compare it against.
            Element3_0.YValue = VB_Allgemein.Bewertung.CO2_vorh_Jahr
            Element3_0.Color = Color.FromArgb(49, 255, 49)
            Series3_0.Elements.Add(Element3_0)
            Fanswerlist.Add(Series3_0)

        Catch ex As Exception
            ' Throw with no argument rethrows the same exception with its stack trace intact, so
            ' the caller sees the original failure. Any series built so far are discarded.
            Throw
        End Try
        ' Reached only when all five series were built, so the caller can rely on indices 0 to 4
        ' being present.
        Return Fanswerlist

    End Function


#End Region

End Class
