' Shows the residential DIN 18599 results on Chart1 as a column of dotnetCHARTING meters and
' gauges. Each of the two public routines resets Chart1 and sets its size and title from
' VB_Allgemein.Wohnbau_Allgemein.Energiegesetz. It then takes its series from getGaugeDataWB18599,
' which reads actual and allowed values from VB_Allgemein.Bewertung and colours each element red
' or green. The routines then style the series purely by index, so the number and order of series
' built by the data function must match the layout branch the caller picks. Energiegesetz 3 or 6
' yields seven series; every other value yields five.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Energiegesetz 2 or 5 gives a 600x370 chart with five gauges, and 3 or 6 gives a 600x480
    ''' chart with seven gauges, each with its own title suffix. Any other value keeps the current
    ''' size, adds no suffix and still draws the five-gauge layout.
    ''' </summary>
    Public Sub Aktion_Gauge_Ergebnisse_WB_18599_2014_2016()
        'Ansicht Energieausweis Gauges Wohnbau DIN 18599
        Chart1.TempDirectory = "temp"
        Chart1.Debug = True

        '   Properties allgemein
        With Chart1
            .LegendBox.Visible = False
            .Background.Color = Color.AliceBlue
            ' Type Gauges makes every series render as its own gauge, placed by its
            ' GaugeBorderBox.Position further down.
            .Type = dotnetCHARTING.WinForms.ChartType.Gauges
        End With

        With Chart1
            ' For 3 or 6 the height grows from 370 to 480 because those values add a second H`T
            ' pair, which pushes the CO2 box down to y 410 to 450 instead of 290 to 330.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 2.0, 5.0
                    .Size = New Drawing.Size(600, 370)
                Case 3.0, 6.0
                    .Size = New Drawing.Size(600, 480)
            End Select

            .Use3D = True
            .ShadingEffectMode = 1
            .Margin = 2
            .DefaultSeries.Background.Color = Color.White
            .DefaultSeries.GaugeBorderBox.Padding = 5
            .DefaultElement.SmartLabel.Alignment = 0
            .DefaultElement.SmartLabel.Color = Color.Black
            .TitleBox.Visible = True
            .TitleBox.Position = CType(4, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Alignment = StringAlignment.Center
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.AliceBlue
            .TitleBox.CornerTopLeft = 2
            .TitleBox.CornerTopRight = 2
            .TitleBox.Background.ShadingEffectMode = 5
            ' Clearing first keeps a repeated call from adding a new set of gauges on top of the
            ' series left by an earlier call.
            .SeriesCollection.Clear()

            Dim s As String = ""
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 2.0, 5.0
                    s = " (EnEV 2014)"
                Case 3.0, 6.0
                    s = " (EnEV 2016)"
            End Select

            ' MySprache translates the stored caption. The suffix stays empty when Energiegesetz
            ' is none of 2, 3, 5 or 6.
            .Title = MySprache(My.MySettings.Default.Beschriftung_Berechnungsart_WB_18599) & s
            Dim meineSeriesKol As dotnetCHARTING.WinForms.SeriesCollection = New dotnetCHARTING.WinForms.SeriesCollection
            ' The returned series come in a fixed order. Index 0 is primary energy actual/allowed,
            ' 1 is the primary energy percent, 2 is H`T actual/allowed and 3 is the H`T percent.
            ' After that comes either CO2 at 4, or, for 3 and 6, the second H`T pair at 4 and 5
            ' and CO2 at 6.
            meineSeriesKol = getGaugeDataWB18599()

            'neue Parameterwerte in die Diagrammelemente übertragen
            meineSeriesKol(0).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(0).YAxis.FormatString = "0.0"
            meineSeriesKol(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
            ' The actual/allowed series become meters that show both elements side by side. The
            ' percent series below are gauges with their value printed.
            meineSeriesKol(0).GaugeType = dotnetCHARTING.WinForms.GaugeType.Meter

            meineSeriesKol(1).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(1).YAxis.FormatString = "0.0"
            meineSeriesKol(1).DefaultElement.ShowValue = True
            ' The scale step depends on the percentage, and the first matching Case wins. For
            ' example, 100 matches Is <= 100 and gets 50, 150 falls into 100 To 200 and also gets
            ' 50, and 250 gets 100.
            Select Case VB_Allgemein.Bewertung.Q_p_Prozent
                Case Is <= 100
                    meineSeriesKol(1).YAxis.Interval = 50
                Case 100 To 200
                    meineSeriesKol(1).YAxis.Interval = 50
                Case Is > 200
                    meineSeriesKol(1).YAxis.Interval = 100
            End Select

            meineSeriesKol(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
            meineSeriesKol(1).Name = MySprache(My.MySettings.Default.Beschriftung_Primaerenergie) & " [kWh/m²a]"
            meineSeriesKol(1).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

            meineSeriesKol(2).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(2).YAxis.FormatString = "0.000"
            meineSeriesKol(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
            meineSeriesKol(2).GaugeType = dotnetCHARTING.WinForms.GaugeType.Meter

            meineSeriesKol(3).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(3).YAxis.FormatString = "0.0"
            meineSeriesKol(3).DefaultElement.ShowValue = True
            ' The same interval rule applies to the H`T percentage: 180 gives steps of 50 and 320
            ' gives steps of 100.
            Select Case VB_Allgemein.Bewertung.HT_Prozent
                Case Is <= 100
                    meineSeriesKol(3).YAxis.Interval = 50
                Case 100 To 200
                    meineSeriesKol(3).YAxis.Interval = 50
                Case Is > 200
                    meineSeriesKol(3).YAxis.Interval = 100
            End Select
            meineSeriesKol(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
            ' The generic name is set first. The seven-gauge branch below overwrites it with the
            ' first-requirement label.
            meineSeriesKol(3).Name = "H`T [W/(m²K)]"
            meineSeriesKol(3).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

            ' This test must stay the same as the one in getGaugeDataWB18599. Indices 4 to 6 exist
            ' only when that function added the extra series, so if the two tests drift apart,
            ' meineSeriesKol(5) or (6) would be read past the end of the collection.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                Case 3.0, 6.0
                    meineSeriesKol(3).Name = "H`T [W/(m²K)] (Anf. 1)"

                    meineSeriesKol(4).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(4).YAxis.FormatString = "0.000"
                    meineSeriesKol(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
                    meineSeriesKol(4).GaugeType = dotnetCHARTING.WinForms.GaugeType.Meter

                    meineSeriesKol(5).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(5).YAxis.FormatString = "0.0"
                    meineSeriesKol(5).DefaultElement.ShowValue = True
                    ' The second-requirement percentage uses the same 50/100 interval rule as
                    ' series 1 and 3.
                    Select Case VB_Allgemein.Bewertung.HT_Prozent_2
                        Case Is <= 100
                            meineSeriesKol(5).YAxis.Interval = 50
                        Case 100 To 200
                            meineSeriesKol(5).YAxis.Interval = 50
                        Case Is > 200
                            meineSeriesKol(5).YAxis.Interval = 100
                    End Select
                    meineSeriesKol(5).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
                    meineSeriesKol(5).Name = "H`T [W/(m²K)] (Anf. 2)"
                    meineSeriesKol(5).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

                    meineSeriesKol(6).YAxis = New dotnetCHARTING.WinForms.Axis
                    ' CO2 is drawn as a Gauge with a whole-number format, unlike the meters above
                    ' it.
                    meineSeriesKol(6).YAxis.FormatString = "0"
                    meineSeriesKol(6).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
                    meineSeriesKol(6).Name = "CO2 [kg/(m²a)]"
                    meineSeriesKol(6).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

                    ' All boxes share one column at x 20 with width 190. Each meter is 50 high and
                    ' its percent gauge sits right below it (50+50=100). The next pair starts 30
                    ' pixels lower: 100+40+30=170, 220+40+30=290 and 340+40+30=410 for CO2.
                    meineSeriesKol(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)      'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 50)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(5).GaugeBorderBox.Position = New Rectangle(20, 340, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(6).GaugeBorderBox.Position = New Rectangle(20, 410, 190, 40)     'x-Position, y-Position, Breite, Höhe

                ' This is the five-gauge layout for every other Energiegesetz value; CO2 takes the
                ' slot that the second H`T meter uses in the branch above.
                Case Else

                    meineSeriesKol(4).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(4).YAxis.FormatString = "0"
                    meineSeriesKol(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
                    meineSeriesKol(4).Name = "CO2 [kg/(m²a)]"
                    meineSeriesKol(4).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

                    meineSeriesKol(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)      'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    ' The CO2 box ends at 290+40=330, which fits inside the 370-pixel height set
                    ' for 2 and 5.
                    meineSeriesKol(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 40)     'x-Position, y-Position, Breite, Höhe
            End Select

            ' All styled series are added in one step, and the chart is made visible only after
            ' that.
            Chart1.SeriesCollection.Add(meineSeriesKol)

            Chart1.Visible = True
        End With

    End Sub



    ''' <summary>
    ''' Same view for the values 8, 10, 12 and 14. The styling and layout code follows the routine
    ''' above line for line, apart from size and title.
    ''' </summary>
    Public Sub Aktion_Gauge_Ergebnisse_WB_18599_2020_2025()
        'Ansicht Energieausweis Gauges Wohnbau DIN 18599
        Chart1.TempDirectory = "temp"
        Chart1.Debug = True
        '   Properties allgemein
        With Chart1
            .LegendBox.Visible = False
            .Background.Color = Color.AliceBlue
            .Type = dotnetCHARTING.WinForms.ChartType.Gauges
        End With

        With Chart1
            ' The double negation comes down to "Energiegesetz is 8, 10, 12 or 14". For example,
            ' 10 makes the inner And chain False and Not turns it True. Only then is the size set
            ' to 600x370; any other value keeps the chart's current size.
            If Not (VB_Allgemein.Wohnbau_Allgemein.Energiegesetz <> 8 And VB_Allgemein.Wohnbau_Allgemein.Energiegesetz <> 10 And VB_Allgemein.Wohnbau_Allgemein.Energiegesetz <> 12) Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14 Then
                .Size = New Drawing.Size(600, 370)
            End If

            .Use3D = True
            .ShadingEffectMode = 1
            .Margin = 2
            .DefaultSeries.Background.Color = Color.White
            .DefaultSeries.GaugeBorderBox.Padding = 5
            .DefaultElement.SmartLabel.Alignment = 0
            .DefaultElement.SmartLabel.Color = Color.Black
            .TitleBox.Visible = True
            .TitleBox.Position = CType(4, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Alignment = StringAlignment.Center
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.AliceBlue
            .TitleBox.CornerTopLeft = 2
            .TitleBox.CornerTopRight = 2
            .TitleBox.Background.ShadingEffectMode = 5
            .SeriesCollection.Clear()

            Dim s As String = ""
            ' One suffix per law value. A value not listed leaves the title without a suffix.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 8
                    s = " (GEG 2020)"
                Case 10
                    s = " (GEG 2023)"
                Case 12
                    s = " (GEG 2024)"
                Case 14
                    s = " (GModG 2026)"
            End Select
            .Title = MySprache(My.MySettings.Default.Beschriftung_Berechnungsart_WB_18599) & s
            Dim meineSeriesKol As dotnetCHARTING.WinForms.SeriesCollection = New dotnetCHARTING.WinForms.SeriesCollection
            ' The fixed indices 0 to 4 below are read without checks, so the data function must
            ' return at least five series.
            meineSeriesKol = getGaugeDataWB18599()

            'neue Parameterwerte in die Diagrammelemente übertragen
            meineSeriesKol(0).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(0).YAxis.FormatString = "0.0"
            meineSeriesKol(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
            meineSeriesKol(0).GaugeType = dotnetCHARTING.WinForms.GaugeType.Meter

            meineSeriesKol(1).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(1).YAxis.FormatString = "0.0"
            meineSeriesKol(1).DefaultElement.ShowValue = True
            Select Case VB_Allgemein.Bewertung.Q_p_Prozent
                Case Is <= 100
                    meineSeriesKol(1).YAxis.Interval = 50
                Case 100 To 200
                    meineSeriesKol(1).YAxis.Interval = 50
                Case Is > 200
                    meineSeriesKol(1).YAxis.Interval = 100
            End Select

            meineSeriesKol(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
            ' Series 1 is the only name passed through MySprache; the H`T and CO2 names are fixed
            ' strings.
            meineSeriesKol(1).Name = MySprache(My.MySettings.Default.Beschriftung_Primaerenergie) & " [kWh/m²a]"
            meineSeriesKol(1).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

            meineSeriesKol(2).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(2).YAxis.FormatString = "0.000"
            meineSeriesKol(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
            meineSeriesKol(2).GaugeType = dotnetCHARTING.WinForms.GaugeType.Meter

            meineSeriesKol(3).YAxis = New dotnetCHARTING.WinForms.Axis
            meineSeriesKol(3).YAxis.FormatString = "0.0"
            meineSeriesKol(3).DefaultElement.ShowValue = True
            Select Case VB_Allgemein.Bewertung.HT_Prozent
                Case Is <= 100
                    meineSeriesKol(3).YAxis.Interval = 50
                Case 100 To 200
                    meineSeriesKol(3).YAxis.Interval = 50
                Case Is > 200
                    meineSeriesKol(3).YAxis.Interval = 100
            End Select
            meineSeriesKol(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
            meineSeriesKol(3).Name = "H`T [W/(m²K)]"
            meineSeriesKol(3).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

            ' Only 3 and 6 take the seven-gauge branch. For the values 8 to 14 this routine
            ' handles, Case Else applies, which matches the five series the data function builds
            ' for them.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                Case 3.0, 6.0
                    meineSeriesKol(3).Name = "H`T [W/(m²K)] (Anf. 1)"

                    meineSeriesKol(4).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(4).YAxis.FormatString = "0.000"
                    meineSeriesKol(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
                    meineSeriesKol(4).GaugeType = dotnetCHARTING.WinForms.GaugeType.Meter

                    meineSeriesKol(5).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(5).YAxis.FormatString = "0.0"
                    meineSeriesKol(5).DefaultElement.ShowValue = True
                    Select Case VB_Allgemein.Bewertung.HT_Prozent_2
                        Case Is <= 100
                            meineSeriesKol(5).YAxis.Interval = 50
                        Case 100 To 200
                            meineSeriesKol(5).YAxis.Interval = 50
                        Case Is > 200
                            meineSeriesKol(5).YAxis.Interval = 100
                    End Select
                    meineSeriesKol(5).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
                    meineSeriesKol(5).Name = "H`T [W/(m²K)] (Anf. 2)"
                    meineSeriesKol(5).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

                    meineSeriesKol(6).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(6).YAxis.FormatString = "0"
                    meineSeriesKol(6).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
                    meineSeriesKol(6).Name = "CO2 [kg/(m²a)]"
                    meineSeriesKol(6).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

                    meineSeriesKol(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)      'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 50)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(5).GaugeBorderBox.Position = New Rectangle(20, 340, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(6).GaugeBorderBox.Position = New Rectangle(20, 410, 190, 40)     'x-Position, y-Position, Breite, Höhe

                Case Else

                    meineSeriesKol(4).YAxis = New dotnetCHARTING.WinForms.Axis
                    meineSeriesKol(4).YAxis.FormatString = "0"
                    meineSeriesKol(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
                    meineSeriesKol(4).Name = "CO2 [kg/(m²a)]"
                    meineSeriesKol(4).GaugeType = dotnetCHARTING.WinForms.GaugeType.Gauge

                    meineSeriesKol(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)      'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)     'x-Position, y-Position, Breite, Höhe
                    meineSeriesKol(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)     'x-Position, y-Position, Breite, Höhe
                    ' Same column geometry as the earlier routine: CO2 ends at y 330, inside the
                    ' 370-pixel height.
                    meineSeriesKol(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 40)     'x-Position, y-Position, Breite, Höhe
            End Select

            Chart1.SeriesCollection.Add(meineSeriesKol)

            Chart1.Visible = True
        End With

    End Sub

    ''' <summary>
    ''' Builds the gauge series from the shared VB_Allgemein.Bewertung values at call time, so those
    ''' results must be calculated before either display routine runs. Series are appended in the
    ''' fixed index order the callers style.
    ''' </summary>
    Function getGaugeDataWB18599() As dotnetCHARTING.WinForms.SeriesCollection
        Dim meineCollection As dotnetCHARTING.WinForms.SeriesCollection = New dotnetCHARTING.WinForms.SeriesCollection
        Try 'wg. Nachkommastellen deutsch/englisch

            ' -->  Primärenergiebedarf Qp
            Dim mySeries As New dotnetCHARTING.WinForms.Series("")
            Dim myElement As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_vorhanden))
            myElement.YValue = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
            ' The comparison is strictly greater-than, so an actual value equal to the limit (80
            ' against 80) still shows green. The allowed element is always green.
            If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then
                myElement.Color = System.Drawing.Color.FromArgb(255, 99, 49) 'rot
            Else
                myElement.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
            End If
            mySeries.Elements.Add(myElement)

            Dim myElement1 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_Zulaessig))
            myElement1.YValue = VB_Allgemein.Bewertung.Q_p_zul_Jahr
            myElement1.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
            mySeries.Elements.Add(myElement1)

            ' Vordefinierte Serie einfügen.
            meineCollection.Add(mySeries)

            ' --> % Primärenergie               
            Dim mySeries2 As New dotnetCHARTING.WinForms.Series("")
            Dim myElement2 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_Anforderung))


            Dim Wert = VB_Allgemein.Bewertung.Q_p_Prozent
            myElement2.YValue = Wert
            ' FormatNumber rounds to one decimal using the current regional settings, so 104.26
            ' becomes "104.3 %", or "104,3 %" under German settings.
            myElement2.ToolTip = FormatNumber(Wert, 1) & " %"
            ' Above 100 turns red and exactly 100 stays green, the same boundary as the
            ' actual/allowed test of series 0.
            If Wert > 100 Then
                myElement2.Color = System.Drawing.Color.FromArgb(255, 99, 49) 'rot
            Else
                myElement2.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
            End If
            mySeries2.Elements.Add(myElement2)

            ' Vordefinierte Serie einfügen.
            meineCollection.Add(mySeries2)

            ' --> H"t
            Dim mySeries3 As New dotnetCHARTING.WinForms.Series("")
            Dim myElement3 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_vorhanden))
            ' This axis does not survive; each caller assigns a fresh axis to series 2 before
            ' setting its format.
            mySeries3.YAxis = New dotnetCHARTING.WinForms.Axis
            myElement3.YValue = VB_Allgemein.Bewertung.HT_vorh
            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                myElement3.Color = System.Drawing.Color.FromArgb(255, 99, 49) 'rot
            Else
                myElement3.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
            End If
            mySeries3.Elements.Add(myElement3)

            Dim myElement4 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_Zulaessig))
            myElement4.YValue = VB_Allgemein.Bewertung.HT_zul
            myElement4.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
            mySeries3.Elements.Add(myElement4)

            ' Vordefinierte Serie einfügen.
            meineCollection.Add(mySeries3)

            ' --> % H"t             
            Dim mySeries4 As New dotnetCHARTING.WinForms.Series("")
            Dim myElement5 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_Anforderung))
            Dim Wert2 = VB_Allgemein.Bewertung.HT_Prozent
            myElement5.YValue = Wert2
            myElement5.ToolTip = FormatNumber(Wert2, 1) & " %"

            If Wert2 > 100 Then
                myElement5.Color = System.Drawing.Color.FromArgb(255, 99, 49) 'rot
            Else
                myElement5.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
            End If
            mySeries4.Elements.Add(myElement5)

            ' Vordefinierte Serie einfügen.
            meineCollection.Add(mySeries4)

            ' This is the same 3/6 split the callers use to choose their layout. Keeping these
            ' extra series before CO2 puts CO2 at index 6 here and at index 4 otherwise.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 3.0, 6.0

                    ' --> H"t (Anf. 2)
                    Dim mySeries5 As New dotnetCHARTING.WinForms.Series("")
                    Dim myElement6_2 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_vorhanden))
                    mySeries5.YAxis = New dotnetCHARTING.WinForms.Axis
                    ' The second requirement reuses the same actual H`T value but compares it with
                    ' HT_zul_2 instead of HT_zul.
                    myElement6_2.YValue = VB_Allgemein.Bewertung.HT_vorh
                    If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul_2 Then
                        myElement6_2.Color = System.Drawing.Color.FromArgb(255, 99, 49) 'rot
                    Else
                        myElement6_2.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
                    End If
                    mySeries5.Elements.Add(myElement6_2)

                    Dim myElement6_3 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_Zulaessig))
                    myElement6_3.YValue = VB_Allgemein.Bewertung.HT_zul_2
                    myElement6_3.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
                    mySeries5.Elements.Add(myElement6_3)

                    ' Vordefinierte Serie einfügen.
                    meineCollection.Add(mySeries5)

                    ' --> % H"t (Anf. 2)
                    Dim mySeries6 As New dotnetCHARTING.WinForms.Series("")
                    Dim myElement7 As New dotnetCHARTING.WinForms.Element(MySprache(My.MySettings.Default.Beschriftung_Anforderung))
                    Dim Wert3 = VB_Allgemein.Bewertung.HT_Prozent_2
                    myElement7.YValue = Wert3
                    myElement7.ToolTip = FormatNumber(Wert3, 1) & " %"
                    If Wert3 > 100 Then
                        myElement7.Color = System.Drawing.Color.FromArgb(255, 99, 49) 'rot
                    Else
                        myElement7.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
                    End If
                    mySeries6.Elements.Add(myElement7)

                    ' Vordefinierte Serie einfügen.
                    meineCollection.Add(mySeries6)

                    ' --> CO2
                    Dim mySeries7 As New dotnetCHARTING.WinForms.Series("")
                    Dim myElement8 As New dotnetCHARTING.WinForms.Element("CO2")
                    mySeries7.YAxis = New dotnetCHARTING.WinForms.Axis
                    myElement8.YValue = VB_Allgemein.Bewertung.CO2_vorh_Jahr
                    ' CO2 has no allowed value to compare against, so its element is always green.
                    myElement8.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
                    mySeries7.Elements.Add(myElement8)

                    ' Vordefinierte Serie einfügen.
                    meineCollection.Add(mySeries7)

                Case Else

                    ' --> CO2
                    Dim mySeries5 As New dotnetCHARTING.WinForms.Series("")
                    Dim myElement6 As New dotnetCHARTING.WinForms.Element("CO2")
                    mySeries5.YAxis = New dotnetCHARTING.WinForms.Axis
                    ' Same CO2 series as above; it lands at index 4 because the second-requirement
                    ' H`T series are not built on this path.
                    myElement6.YValue = VB_Allgemein.Bewertung.CO2_vorh_Jahr
                    myElement6.Color = System.Drawing.Color.FromArgb(49, 255, 49) 'grün
                    mySeries5.Elements.Add(myElement6)

                    ' Vordefinierte Serie einfügen.
                    meineCollection.Add(mySeries5)

            End Select


        Catch ex As Exception
            ' Throw without an argument rethrows the caught exception with its original stack
            ' trace.
            Throw
        End Try

        ' If anything in the Try block throws, the exception is passed on to the caller and no
        ' collection is returned.
        getGaugeDataWB18599 = meineCollection
    End Function


End Class
