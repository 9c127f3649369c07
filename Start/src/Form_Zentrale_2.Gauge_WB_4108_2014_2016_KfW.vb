' Builds a gauge panel on Chart1 for the residential KfW result view. It styles the chart and its
' title box, takes five series from getGaugeData4108KfW, and sets each one up as a digital
' read-out or a radial gauge. The title suffix comes from Energiegesetz. The tick interval on the
' two percentage dials comes from Q_p_Prozent and HT_Prozent, and their shaded bands come from
' Foerderbedingungen combined with Anlass_der_Berechnung. All of this is read from shared state in
' VB_Allgemein, so those values must be set before the method runs. The series get fixed pixel
' positions and are added to the chart only at the end.
Imports dotnetCHARTING.WinForms

Partial Public Class Form_Zentrale_2
    Inherits Form

#Region "3D Charts für Gebäude"

#Region "Wohnbau"

    ''' <summary>
    ''' Rebuilds the whole gauge panel on every call and depends on the returned collection holding
    ''' at least five series, because indices 0 to 4 are used directly. A shorter collection throws
    ''' as soon as a missing index is accessed. Series 0, 2 and 4 carry their own fixed formatting.
    ''' Series 1 and 3 also receive building-dependent intervals and bands.
    ''' </summary>
    Public Sub Aktion_Gauge_Ergebnisse_WB_4108_2014_2016_KFW()
        '--------------------------------------------------------
        ' Gauge
        '--------------------------------------------------------
        Chart1.TempDirectory = "temp"
        Chart1.Debug = True

        Chart1.LegendBox.Visible = False
        Chart1.Background.Color = System.Drawing.Color.AliceBlue
        ' With the Gauges chart type, every series in SeriesCollection is drawn as a gauge. The
        ' kind of gauge, Digital or Radial, is chosen per series further down.
        Chart1.Type = dotnetCHARTING.WinForms.ChartType.Gauges
        ' The canvas is fixed at 600 by 380 pixels. The GaugeBorderBox rectangles at the end are
        ' absolute coordinates inside it, so changing this size without adjusting them shifts the
        ' layout. The lowest box ends at 300 + 45 = 345, which is inside the 380-pixel height.
        Chart1.Size = New System.Drawing.Size(600, 380)
        Chart1.Use3D = True
        Chart1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.One
        Chart1.Margin = 2
        ' DefaultSeries values apply to every series that does not override them. Each series here
        ' keeps the white background and the 5-pixel padding inside its border box.
        Chart1.DefaultSeries.Background.Color = Color.White
        Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        ' These element defaults apply to all series. The label fonts are then overridden per
        ' series: 12 pt for read-outs and for the CO2 gauge, 8 pt for the two percentage dials.
        Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Auto
        Chart1.DefaultElement.SmartLabel.Color = System.Drawing.Color.Black
        Chart1.TitleBox.Visible = True

        Chart1.TitleBox.Position = TitleBoxPosition.Top

        Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Chart1.TitleBox.Label.Color = System.Drawing.Color.Black
        Chart1.TitleBox.Background.Color = System.Drawing.Color.LightYellow
        ' Only the top corners are rounded, which fits the title box sitting at the top edge of
        ' the chart.
        Chart1.TitleBox.CornerTopLeft = BoxCorner.Round
        Chart1.TitleBox.CornerTopRight = BoxCorner.Round
        Chart1.TitleBox.Background.ShadingEffectMode = ShadingEffectMode.Five
        ' Clearing here makes the method repeatable. Without it, gauges from an earlier call would
        ' stay in the chart next to the five added at the end.
        Chart1.SeriesCollection.Clear()
        '--------------------------------------------------------
        ' Daten aufbereiten
        '--------------------------------------------------------
        Dim myStr As String = ""
        ' Energiegesetz 2 or 5 selects the 2014 suffix, and 3 or 6 selects the 2016 suffix. Any
        ' other value leaves myStr empty, so the title shows no suffix. For example, Energiegesetz
        ' = 5 gives the translated label followed by " (EnEV 2014)".
        If (VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 2 Or
            VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 5) Then
            myStr = " (EnEV 2014)"
        ElseIf (VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 3 Or
            VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 6) Then
            myStr = " (EnEV 2016)"
        End If
        ' The title text is MySprache applied to the stored label setting, with the suffix chosen
        ' above appended.
        Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_4108_1) & myStr

        Dim collection As New SeriesCollection

        ' All the configuration below works on this returned collection. Chart1 does not see any
        ' of it until the collection is added near the end, so a failure part-way leaves the chart
        ' without series.
        collection = getGaugeData4108KfW()

        '---------------------------------------------------
        '--- Serie 0: Theoretischer Nutzwärmebedarf Q_h,th ---
        '---------------------------------------------------
        collection(0).YAxis = New Axis

        ' Each series gets its own Axis, so format, interval and markers set on one gauge do not
        ' leak into another. "0.0" shows one decimal, so 87.46 appears as 87.5.
        collection(0).YAxis.FormatString = "0.0"

        ' SmartLabel is cast to the WinForms Label to reach its Font. CType raises
        ' InvalidCastException if the object is of another type.
        CType(collection(0).DefaultElement.SmartLabel, dotnetCHARTING.WinForms.Label).Font = New System.Drawing.Font("Arial", 12)
        ' A digital gauge shows the value as a number rather than on a dial.
        collection(0).GaugeType = GaugeType.Digital

        '----------------------------------------------------------------------
        '--- Serie 1: Prozentuale Energiekennzahl auf bezogenen Jahres-Primärenergiebedarf "q_p"   (KfW)
        '----------------------------------------------------------------------
        collection(1).YAxis = New Axis
        collection(1).YAxis.FormatString = "0.0"

        ' ShowValue prints the numeric value on the radial dial as well as the pointer position.
        collection(1).DefaultElement.ShowValue = True

        ' Interval abhängig von dem berechneten Energiekennzahl
        Select Case VB_Allgemein.Bewertung.KfW.Q_p_Prozent

            ' Cases are tested top to bottom, so exactly 100 is caught here and never reaches the
            ' second case. The first two cases both give 50, so in effect the interval is 50 up to
            ' 200 and 100 above it. For example, 150 gives ticks every 50 and 240 gives ticks
            ' every 100.
            Case Is <= 100 ' 0-100 - > Interval 50
                collection(1).YAxis.Interval = 50

            Case 100 To 200  ' 100-200 - > Interval 50
                collection(1).YAxis.Interval = 50

            ' Above 200 the tick spacing doubles, which halves the number of tick labels compared
            ' with an interval of 50.
            Case Is > 200 ' > 200 - > Interval 100
                collection(1).YAxis.Interval = 100

        End Select

        '--------------------------------------------------------------
        '---  Anforderungen an den Jahres-Primärenergiebedarf "q_p"   (KfW)
        '--------------------------------------------------------------
        Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

            ' Foerderbedingungen 0, and any value not listed in this Select, adds no markers, so
            ' the dial keeps a plain scale. Inside each listed group, only Anlass_der_Berechnung 0
            ' or 1 adds bands. Any other value adds none.
            Case 0
            ' Groups 6 to 8 and 4 to 5 produce the same bands. For Anlass 0 these are 1–40 and
            ' 40–55. For Anlass 1 they are 1–55 followed by four bands of width 15 up to 115.
            Case 6, 7, 8
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau

                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker
                        ' Each AxisMarker here has no label text and shades the axis between its
                        ' two values. Adjacent ranges share an endpoint, and colours alternate so
                        ' neighbouring bands stay distinguishable.
                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 40)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 40, 55)

                        collection(1).YAxis.Markers.Add(marker_1)
                        collection(1).YAxis.Markers.Add(marker_2)

                    Case 1
                        ' Modernisierung

                        Dim marker_3 As AxisMarker
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker

                        ' The five bands cover 1–55, 55–70, 70–85, 85–100 and 100–115. A value of
                        ' 90 therefore falls in the light gray 85–100 band, and values above 115
                        ' lie outside every band.
                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_4 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)
                        marker_5 = New AxisMarker("", System.Drawing.Color.Gray, 70, 85)
                        marker_6 = New AxisMarker("", System.Drawing.Color.LightGray, 85, 100)
                        marker_7 = New AxisMarker("", System.Drawing.Color.Gray, 100, 115)

                        collection(1).YAxis.Markers.Add(marker_3)
                        collection(1).YAxis.Markers.Add(marker_4)
                        collection(1).YAxis.Markers.Add(marker_5)
                        collection(1).YAxis.Markers.Add(marker_6)
                        collection(1).YAxis.Markers.Add(marker_7)

                End Select
            ' This block repeats the 6 to 8 branch exactly. Changing the bands for one group
            ' without the other makes them diverge.
            Case 4, 5
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau

                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker
                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 40)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 40, 55)

                        collection(1).YAxis.Markers.Add(marker_1)
                        collection(1).YAxis.Markers.Add(marker_2)

                    Case 1
                        ' Modernisierung
                        Dim marker_3 As AxisMarker
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker

                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_4 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)
                        marker_5 = New AxisMarker("", System.Drawing.Color.Gray, 70, 85)
                        marker_6 = New AxisMarker("", System.Drawing.Color.LightGray, 85, 100)
                        marker_7 = New AxisMarker("", System.Drawing.Color.Gray, 100, 115)

                        collection(1).YAxis.Markers.Add(marker_3)
                        collection(1).YAxis.Markers.Add(marker_4)
                        collection(1).YAxis.Markers.Add(marker_5)
                        collection(1).YAxis.Markers.Add(marker_6)
                        collection(1).YAxis.Markers.Add(marker_7)
                End Select

            ' For Neubau, groups 2 and 3 add a third gray band 55–70 on top of the two bands used
            ' by groups 4 to 8. The Modernisierung bands are the same as in the other groups.
            Case 2, 3
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau

                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker
                        Dim marker_3 As AxisMarker
                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 40)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 40, 55)
                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 55, 70)

                        collection(1).YAxis.Markers.Add(marker_1)
                        collection(1).YAxis.Markers.Add(marker_2)
                        collection(1).YAxis.Markers.Add(marker_3)


                    Case 1
                        ' Modernisierung
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker
                        Dim marker_8 As AxisMarker

                        marker_4 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_5 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)
                        marker_6 = New AxisMarker("", System.Drawing.Color.Gray, 70, 85)
                        marker_7 = New AxisMarker("", System.Drawing.Color.LightGray, 85, 100)
                        marker_8 = New AxisMarker("", System.Drawing.Color.Gray, 100, 115)

                        collection(1).YAxis.Markers.Add(marker_4)
                        collection(1).YAxis.Markers.Add(marker_5)
                        collection(1).YAxis.Markers.Add(marker_6)
                        collection(1).YAxis.Markers.Add(marker_7)
                        collection(1).YAxis.Markers.Add(marker_8)
                End Select

            ' Group 1 draws the same bands as groups 2 and 3 for both Anlass values. Only the
            ' local variable names differ, and they have no effect on the chart.
            Case 1
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau


                        Dim marker_4 As AxisMarker
                        Dim marker_7 As AxisMarker
                        Dim marker_8 As AxisMarker
                        marker_4 = New AxisMarker("", System.Drawing.Color.Gray, 1, 40)
                        marker_7 = New AxisMarker("", System.Drawing.Color.LightGray, 40, 55)
                        marker_8 = New AxisMarker("", System.Drawing.Color.Gray, 55, 70)

                        collection(1).YAxis.Markers.Add(marker_4)
                        collection(1).YAxis.Markers.Add(marker_7)
                        collection(1).YAxis.Markers.Add(marker_8)


                    Case 1
                        ' Modernisierung
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker
                        Dim marker_8 As AxisMarker

                        marker_4 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_5 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)
                        marker_6 = New AxisMarker("", System.Drawing.Color.Gray, 70, 85)
                        marker_7 = New AxisMarker("", System.Drawing.Color.LightGray, 85, 100)
                        marker_8 = New AxisMarker("", System.Drawing.Color.Gray, 100, 115)

                        collection(1).YAxis.Markers.Add(marker_4)
                        collection(1).YAxis.Markers.Add(marker_5)
                        collection(1).YAxis.Markers.Add(marker_6)
                        collection(1).YAxis.Markers.Add(marker_7)
                        collection(1).YAxis.Markers.Add(marker_8)
                End Select


        End Select
        '----------------------------------------------------

        CType(collection(1).DefaultElement.SmartLabel, dotnetCHARTING.WinForms.Label).Font = New System.Drawing.Font("Arial", 8)
        ' The name is the translated primary-energy label with the unit kWh/m²a appended.
        collection(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) & " [kWh/m²a]"
        collection(1).GaugeType = GaugeType.Radial

        '---------------------------------------------------
        '--- Serie 2: Spezifischer Transmissionswärmegelust H'_T  (neu)
        '---------------------------------------------------
        collection(2).YAxis = New Axis
        ' Three decimals are used because this value is small. For example, 0.4567 is shown as
        ' 0.457.
        collection(2).YAxis.FormatString = "0.000"


        CType(collection(2).DefaultElement.SmartLabel, dotnetCHARTING.WinForms.Label).Font = New System.Drawing.Font("Arial", 12)
        ' This is a second digital read-out, formatted like series 0 apart from its decimal
        ' places.
        collection(2).GaugeType = GaugeType.Digital

        '--------------------------------------------------------------------------
        ' Serie 3: Prozentuale Energiekennzahl Transmissionswärmegelust ( H'_Txx,Max / H_T )
        '--------------------------------------------------------------------------
        collection(3).YAxis = New Axis
        collection(3).YAxis.FormatString = "0.0"

        ' Like series 1, this dial shows its numeric value alongside the pointer.
        collection(3).DefaultElement.ShowValue = True

        ' Interval abhängig von dem berechneten Energiekennzahl
        Select Case VB_Allgemein.Bewertung.KfW.HT_Prozent

            ' The interval rule is the same as for Q_p_Prozent, but it is driven by HT_Prozent.
            ' For example, 180 gives ticks every 50 and 210 gives ticks every 100.
            Case Is <= 100 ' 0-100 - > Interval 50
                collection(3).YAxis.Interval = 50

            Case 100 To 200  ' 100-200 - > Interval 50
                collection(3).YAxis.Interval = 50

            Case Is > 200 ' > 200 - > Interval 100
                collection(3).YAxis.Interval = 100

        End Select

        '--------------------------------------------------------------
        '--- Anforderungen an die Ein- Zweifamilienhäuser und Modernisierung
        '--------------------------------------------------------------
        Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

            ' The bands for this dial are those of series 1 shifted up by 15. Neubau in groups 4
            ' to 8 gets 1–55 and 55–70, and groups 1 to 3 add 70–85. Modernisierung in every
            ' listed group gets 1–70 and then 15-wide bands up to 130. Group 0, unlisted groups,
            ' and Anlass values other than 0 or 1 add no bands.
            Case 0

            Case 6, 7, 8
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau

                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker

                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)

                        collection(3).YAxis.Markers.Add(marker_1)
                        collection(3).YAxis.Markers.Add(marker_2)

                    Case 1
                        ' Modernisierung
                        Dim marker_3 As AxisMarker
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker

                        ' The first band here is wider, 1–70, and is followed by four 15-wide
                        ' bands. A value of 120 falls in the gray 115–130 band, and a value of 135
                        ' falls in none.
                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 1, 70)
                        marker_4 = New AxisMarker("", System.Drawing.Color.LightGray, 70, 85)
                        marker_5 = New AxisMarker("", System.Drawing.Color.Gray, 85, 100)
                        marker_6 = New AxisMarker("", System.Drawing.Color.LightGray, 100, 115)
                        marker_7 = New AxisMarker("", System.Drawing.Color.Gray, 115, 130)


                        collection(3).YAxis.Markers.Add(marker_3)
                        collection(3).YAxis.Markers.Add(marker_4)
                        collection(3).YAxis.Markers.Add(marker_5)
                        collection(3).YAxis.Markers.Add(marker_6)
                        collection(3).YAxis.Markers.Add(marker_7)


                End Select
            ' This block is identical to the 6 to 8 branch directly above and must be kept in step
            ' with it when bands change.
            Case 4, 5
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau

                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker

                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)

                        collection(3).YAxis.Markers.Add(marker_1)
                        collection(3).YAxis.Markers.Add(marker_2)

                    Case 1
                        ' Modernisierung
                        Dim marker_3 As AxisMarker
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker

                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 1, 70)
                        marker_4 = New AxisMarker("", System.Drawing.Color.LightGray, 70, 85)
                        marker_5 = New AxisMarker("", System.Drawing.Color.Gray, 85, 100)
                        marker_6 = New AxisMarker("", System.Drawing.Color.LightGray, 100, 115)
                        marker_7 = New AxisMarker("", System.Drawing.Color.Gray, 115, 130)


                        collection(3).YAxis.Markers.Add(marker_3)
                        collection(3).YAxis.Markers.Add(marker_4)
                        collection(3).YAxis.Markers.Add(marker_5)
                        collection(3).YAxis.Markers.Add(marker_6)
                        collection(3).YAxis.Markers.Add(marker_7)

                End Select
            ' For Neubau, groups 2 and 3 extend the 4 to 8 bands with a third gray range 70–85.
            Case 2, 3
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau
                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker
                        Dim marker_3 As AxisMarker

                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)
                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 70, 85)

                        collection(3).YAxis.Markers.Add(marker_1)
                        collection(3).YAxis.Markers.Add(marker_2)
                        collection(3).YAxis.Markers.Add(marker_3)


                    Case 1
                        ' Modernisierung
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker
                        Dim marker_8 As AxisMarker

                        marker_4 = New AxisMarker("", System.Drawing.Color.Gray, 1, 70)
                        marker_5 = New AxisMarker("", System.Drawing.Color.LightGray, 70, 85)
                        marker_6 = New AxisMarker("", System.Drawing.Color.Gray, 85, 100)
                        marker_7 = New AxisMarker("", System.Drawing.Color.LightGray, 100, 115)
                        marker_8 = New AxisMarker("", System.Drawing.Color.Gray, 115, 130)

                        collection(3).YAxis.Markers.Add(marker_4)
                        collection(3).YAxis.Markers.Add(marker_5)
                        collection(3).YAxis.Markers.Add(marker_6)
                        collection(3).YAxis.Markers.Add(marker_7)
                        collection(3).YAxis.Markers.Add(marker_8)
                End Select

            ' Group 1 mirrors groups 2 and 3 exactly for both Anlass values.
            Case 1
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        ' Neubau

                        Dim marker_1 As AxisMarker
                        Dim marker_2 As AxisMarker
                        Dim marker_3 As AxisMarker
                        marker_1 = New AxisMarker("", System.Drawing.Color.Gray, 1, 55)
                        marker_2 = New AxisMarker("", System.Drawing.Color.LightGray, 55, 70)
                        marker_3 = New AxisMarker("", System.Drawing.Color.Gray, 70, 85)

                        collection(3).YAxis.Markers.Add(marker_1)
                        collection(3).YAxis.Markers.Add(marker_2)
                        collection(3).YAxis.Markers.Add(marker_3)

                    Case 1
                        ' Modernisierung
                        Dim marker_4 As AxisMarker
                        Dim marker_5 As AxisMarker
                        Dim marker_6 As AxisMarker
                        Dim marker_7 As AxisMarker
                        Dim marker_8 As AxisMarker

                        marker_4 = New AxisMarker("", System.Drawing.Color.Gray, 1, 70)
                        marker_5 = New AxisMarker("", System.Drawing.Color.LightGray, 70, 85)
                        marker_6 = New AxisMarker("", System.Drawing.Color.Gray, 85, 100)
                        marker_7 = New AxisMarker("", System.Drawing.Color.LightGray, 100, 115)
                        marker_8 = New AxisMarker("", System.Drawing.Color.Gray, 115, 130)

                        collection(3).YAxis.Markers.Add(marker_4)
                        collection(3).YAxis.Markers.Add(marker_5)
                        collection(3).YAxis.Markers.Add(marker_6)
                        collection(3).YAxis.Markers.Add(marker_7)
                        collection(3).YAxis.Markers.Add(marker_8)

                End Select

        End Select
        '--------------------------------------------------------------
        CType(collection(3).DefaultElement.SmartLabel, dotnetCHARTING.WinForms.Label).Font = New System.Drawing.Font("Arial", 8)
        ' Unlike series 1, this name is a fixed literal and is not passed through MySprache, so it
        ' does not change with the selected language.
        collection(3).Name = "H`T [W/(m²K)] (KFW)"
        ' The gauge type is set after the markers, but that order does not matter because
        ' everything is applied before the collection reaches the chart.
        collection(3).GaugeType = GaugeType.Radial

        '---------------------------------------------------
        '--- Serie 4: CO2 [kg/(m²a)]
        '---------------------------------------------------
        collection(4).YAxis = New Axis
        ' "0" shows no decimals, so 18.6 appears as 19.
        collection(4).YAxis.FormatString = "0"

        ' This radial gauge keeps the 12 pt label font, unlike the 8 pt used on the two percentage
        ' dials.
        CType(collection(4).DefaultElement.SmartLabel, dotnetCHARTING.WinForms.Label).Font = New System.Drawing.Font("Arial", 12)
        collection(4).Name = "CO2 [kg/(m²a)]"
        collection(4).GaugeType = GaugeType.Radial

        Dim marker_CO2 As AxisMarker
        ' The CO2 gauge gets a single gray band from 0 to 12 regardless of Foerderbedingungen or
        ' Anlass_der_Berechnung. Its band starts at 0, whereas the percentage bands start at 1.
        marker_CO2 = New AxisMarker("", System.Drawing.Color.Gray, 0, 12)
        collection(4).YAxis.Markers.Add(marker_CO2)

        ' Position
        collection(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        ' Each rectangle is x, y, width, height in pixels. All gauges share x = 20 and width 190,
        ' read-outs are 50 high and radial gauges 45 high. Series 0 spans y 50–100, and series 1
        ' starts at 100, so each read-out sits directly above its dial. Series 2 and 3 repeat this
        ' pattern at 175 and 225, leaving a 30-pixel gap after 145, and series 4 stands alone at
        ' 300.
        collection(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 45)
        collection(2).GaugeBorderBox.Position = New Rectangle(20, 175, 190, 50)
        collection(3).GaugeBorderBox.Position = New Rectangle(20, 225, 190, 45)
        collection(4).GaugeBorderBox.Position = New Rectangle(20, 300, 190, 45)

        ' All five configured series are added in one step, which happens only after every axis,
        ' marker and position has been set.
        Chart1.SeriesCollection.Add(collection)

        ' The chart is made visible only now, so the panel is not shown while it is still being
        ' configured.
        Chart1.Visible = True

    End Sub
#End Region

#End Region
End Class
