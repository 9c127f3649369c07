' Draws result gauges on the form's shared Chart1: one routine for the KfW primary-energy check
' and three for the DIN V 4108 evaluations, one of them for an extension. Each Aktion_ routine
' follows the same order: reset the chart's type, size and styling, clear its series, and build a
' title from MySprache text plus a suffix picked from VB_Allgemein switches. It then fetches a
' SeriesCollection from a data function, styles each series by index, pins each one to a fixed
' rectangle, adds the collection and shows the chart. Series are mostly styled in pairs: a Value
' gauge with a 12-point font, followed by an AutomaticLabels bar with 8-point labels and a
' percentage-driven axis interval. All figures are read from VB_Allgemein at call time, so the
' calculation must have filled them first.
Imports dotNetCHARTING.WinForms

Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

#Region "V18599 KfW"
    ''' <summary>
    ''' Shows the KfW result as two stacked gauges on a 600x180 chart: series 0 with the actual and
    ''' allowed values, and series 1 with the percentage bar. The chart height leaves room below the
    ''' last box, which ends at y = 100 + 40 = 140.
    ''' </summary>
    Sub Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_KFW()

        '---------------------------------------------------
        'Berechnung nach KfW-Kriterien (abl. Quartierswärmeversorgung) 
        '   Energieberater -> BEG Wohngebäude,  KfW aktueller Energiestandard 
        '---------------------------------------------------

        Me.Chart1.TempDirectory = "temp"

        ' These chart-wide settings are reassigned on every call because Chart1 is shared with the
        ' other Aktion_ routines, which set their own size and title colours. Without them,
        ' whichever routine ran last would leave its values on the chart.
        Me.Chart1.Debug = True
        Me.Chart1.LegendBox.Visible = False

        Me.Chart1.Background.Color = Color.AliceBlue


        ' The chart type must be Gauges for the GaugeType and GaugeBorderBox settings on each
        ' series below to take effect.
        Me.Chart1.Type = dotNetCHARTING.WinForms.ChartType.Gauges
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Me.Chart1.Size = New System.Drawing.Size(600, 180)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Me.Chart1.Use3D = True
        ' The chart uses shading mode One, while the title box below uses mode Five.
        Me.Chart1.ShadingEffectMode = ShadingEffectMode.One
        Me.Chart1.Margin = 2

        ' DefaultSeries and DefaultElement settings apply to every series added later. That is why
        ' they are set before the collection is added at the end.
        Me.Chart1.DefaultSeries.Background.Color = Color.White
        Me.Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Me.Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Floating

        Me.Chart1.DefaultElement.SmartLabel.Color = Color.Black


        ' The title box spans the full width with rounded top corners. Only this KfW routine gives
        ' it a LightYellow background; the 4108 routines use AliceBlue.
        Me.Chart1.TitleBox.Visible = True
        Me.Chart1.TitleBox.Position = dotNetCHARTING.WinForms.TitleBoxPosition.FullWidth
        Me.Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Me.Chart1.TitleBox.Label.Color = Color.Black
        Me.Chart1.TitleBox.Background.Color = Color.LightYellow
        Me.Chart1.TitleBox.CornerTopLeft = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.CornerTopRight = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.Background.ShadingEffectMode = dotNetCHARTING.WinForms.ShadingEffectMode.Five

        ' Removes the series left by any earlier routine. Without this, the gauges from several
        ' calls would pile up on the same chart.
        Me.Chart1.SeriesCollection.Clear()

        ' A Randbedingung_Berechnungsart of exactly 1 selects the one-zone caption. Every other
        ' value, including 0, gets the multi-zone caption. Both are followed by " (KfW)".
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            '1-Zonen-Modell
            Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell) + " (KfW)"
        Else
            '2-Zonen-Modell
            Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) + " (KfW)"
        End If

        ' The new collection is immediately replaced by the one returned from
        ' getGaugeData18599_KfW.
        Dim Gauge As New dotNetCHARTING.WinForms.SeriesCollection

        ' Indexes 0 and 1 below rely on getGaugeData18599_KfW returning two series. If its Try
        ' block fails, its exception is passed on here.
        Gauge = getGaugeData18599_KfW()


        ' Each series gets a new Axis so that its number format and interval are kept apart from
        ' the other series. Series 0 shows its values with one decimal, for example 87.46 as 87.5.
        Gauge(0).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(0).YAxis.FormatString = "0.0"
        Gauge(0).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
        Gauge(0).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value

        ' Series 1 is the percentage bar, with its value shown on the element and labels placed
        ' automatically.
        Gauge(1).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(1).YAxis.FormatString = "0.0"
        Gauge(1).DefaultElement.ShowValue = True
        ' Sets the tick spacing from the percentage. Up to 200 % the spacing is 50; above 200 it
        ' is 100. For example, 150 gives 50 and 250 gives 100. Exactly 100 satisfies the first
        ' test and never reaches the second.
        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.KfW.Q_p_Prozent >= 100 And VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 200 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.KfW.Q_p_Prozent > 200 Then
            Gauge(1).YAxis.Interval = 100
        End If
        Gauge(1).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
        Gauge(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) + " [kWh/m²a]"
        Gauge(1).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

        ' Boxes are given as x, y, width, height. The value box covers y 50–100 and the bar sits
        ' directly below it at y 100–140, so the two read as one unit.
        Gauge(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        Gauge(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

        ' The collection is added only after every series is styled and placed, so the chart never
        ' holds a half-configured gauge.
        Me.Chart1.SeriesCollection.Add(Gauge)

        Me.Chart1.Visible = True

    End Sub


    ''' <summary>
    ''' Builds the two KfW series. Series 0 holds the actual and the allowed primary energy; series
    ''' 1 holds the actual value as a percentage of the requirement. Any exception inside is
    ''' passed on to the caller, so it never gets a partial collection.
    ''' </summary>
    Function getGaugeData18599_KfW() As dotNetCHARTING.WinForms.SeriesCollection

        ' The collection is returned only after both series are added. Callers index 0 and 1
        ' directly.
        Dim sC As New dotNetCHARTING.WinForms.SeriesCollection
        Try
            Dim s1 As New dotNetCHARTING.WinForms.Series("")
            Dim e1 As New dotNetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))

            ' The actual value is coloured red-orange (255, 99, 49) only when it is strictly
            ' greater than the allowed value. If the two are equal, the element stays green (49,
            ' 255, 49).
            e1.YValue = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
            If VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr Then
                e1.Color = Color.FromArgb(255, 99, 49)
            Else
                e1.Color = Color.FromArgb(49, 255, 49)
            End If
            s1.Elements.Add(e1)

            ' The allowed value is always drawn green and follows the actual value in the same
            ' series. Series 0 therefore holds two elements: actual first, then allowed.
            Dim e0 As New dotNetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))

            e0.YValue = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            e0.Color = Color.FromArgb(49, 255, 49)
            s1.Elements.Add(e0)
            sC.Add(s1)

            ' Series 2 holds a single element: the stored requirement percentage, Q_p_Prozent.
            Dim s2 As New dotNetCHARTING.WinForms.Series("")
            Dim e2 As New dotNetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))

            Dim X1 As Single

            ' The percentage is copied into a Single before use, so the value, tooltip and colour
            ' test below all work on that one narrowed number.
            X1 = VB_Allgemein.Bewertung.KfW.Q_p_Prozent
            e2.YValue = X1
            ' The tooltip uses one decimal in the current culture's number format. For example,
            ' 87.46 becomes "87.5 %", or "87,5 %" under a German culture.
            e2.ToolTip = FormatNumber(X1, 1) + " %"
            ' Strictly above 100 % is shown red-orange. Exactly 100 % still counts as meeting the
            ' requirement and stays green.
            If X1 > 100 Then
                e2.Color = Color.FromArgb(255, 99, 49)
            Else
                e2.Color = Color.FromArgb(49, 255, 49)
            End If
            s2.Elements.Add(e2)
            sC.Add(s2)

        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its stack trace intact,
            ' and the Return below is skipped.
            Throw
        End Try

        ' This line is reached only when both series were added without an exception.
        Return sC

    End Function

#End Region

#Region "Gauge Wohnbau"

#Region "V4108 -> EnEV 2014, EnEV 2016"
    ''' <summary>
    ''' Shows the DIN V 4108 result for the Energiegesetz codes 2, 5, 3 and 6. Codes 3 and 6 get
    ''' seven gauges; every other code gets five.
    ''' </summary>
    Sub Aktion_Gauge_Ergebnisse_WB_4108_2014_2016()

        '---------------------------------------------------
        'Art der Berechnung nach DIN V 4108_6
        '   Energieberater -> Wärmeschutz mit EnEV 
        '   Wichtig f. d. Wärmeschutz, aber nicht f. d. Nachweis gemäß EnEV 
        '---------------------------------------------------

        Me.Chart1.TempDirectory = "temp"

        Me.Chart1.Debug = True
        Me.Chart1.LegendBox.Visible = False

        Me.Chart1.Background.Color = Color.AliceBlue

        Me.Chart1.Type = dotNetCHARTING.WinForms.ChartType.Gauges

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            ' Height is chosen so the lowest box fits. With five gauges the last box ends at 290 +
            ' 40 = 330, inside 370. With seven gauges it ends at 410 + 40 = 450, inside 480. Any
            ' code not listed here keeps the size from the previous call.
            Case = 2, 5     'EnEV 2014
                Me.Chart1.Size = New System.Drawing.Size(600, 370)

            Case = 3, 6   '  EnEV 2016
                Me.Chart1.Size = New System.Drawing.Size(600, 480)

        End Select

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Me.Chart1.Use3D = True
        Me.Chart1.ShadingEffectMode = ShadingEffectMode.One
        Me.Chart1.Margin = 2


        ' These defaults reach every series added below, and they must be set before
        ' SeriesCollection.Add.
        Me.Chart1.DefaultSeries.Background.Color = Color.White
        Me.Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Me.Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Floating
        Me.Chart1.DefaultElement.SmartLabel.Color = Color.Black


        Me.Chart1.TitleBox.Visible = True
        Me.Chart1.TitleBox.Position = dotNetCHARTING.WinForms.TitleBoxPosition.FullWidth
        Me.Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Me.Chart1.TitleBox.Label.Color = Color.Black
        Me.Chart1.TitleBox.Background.Color = Color.AliceBlue
        Me.Chart1.TitleBox.CornerTopLeft = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.CornerTopRight = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.Background.ShadingEffectMode = dotNetCHARTING.WinForms.ShadingEffectMode.Five

        '------------------------------

        '----------------------
        Me.Chart1.SeriesCollection.Clear()

        '---------------------------
        Dim B_Art As String = ""
        ' This Select uses the same code groups as the size selection above. A code outside 2, 3,
        ' 5 and 6 keeps B_Art at its initial value, so the title shows only the base label.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case = 2, 5
                B_Art = " (EnEV 2014)"
            Case 3, 6
                B_Art = " (EnEV 2016)"
        End Select

        ' The base label comes from MySprache, and the code group adds its suffix.
        Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_4108_1) + B_Art

        Dim Gauge As New dotNetCHARTING.WinForms.SeriesCollection


        ' From here on, the collection is indexed up to 4, or up to 6 for codes 3 and 6. The data
        ' function must therefore return at least that many series.
        Gauge = getGaugeData4108()

        ' The first pair, 0 and 1, is the primary-energy value gauge with a one-decimal axis and
        ' its percentage bar, styled the same way as in the KfW routine.
        Gauge(0).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(0).YAxis.FormatString = "0.0"
        Gauge(0).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
        Gauge(0).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
        Gauge(1).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(1).YAxis.FormatString = "0.0"
        Gauge(1).DefaultElement.ShowValue = True
        ' Uses the same tick rule as the KfW routine, but reads Bewertung.Q_p_Prozent instead of
        ' the KfW figure: spacing is 50 up to 200 %, and 100 above that.
        If VB_Allgemein.Bewertung.Q_p_Prozent <= 100 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.Q_p_Prozent >= 100 And VB_Allgemein.Bewertung.Q_p_Prozent <= 200 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.Q_p_Prozent > 200 Then
            Gauge(1).YAxis.Interval = 100
        End If
        Gauge(1).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
        Gauge(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) + " [kWh/m²a]"
        Gauge(1).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

        ' The second pair, 2 and 3, covers H'T. The value gauge uses three decimals ("0.000"), for
        ' example 0.4567 shows as 0.457, while its percentage bar keeps one decimal.
        Gauge(2).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(2).YAxis.FormatString = "0.000"
        Gauge(2).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
        Gauge(2).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
        Gauge(3).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(3).YAxis.FormatString = "0.0"
        Gauge(3).DefaultElement.ShowValue = True
        ' H'T uses the same tick rule, driven by HT_Prozent: for example 180 gives 50 and 230
        ' gives 100.
        If VB_Allgemein.Bewertung.HT_Prozent <= 100 Then
            Gauge(3).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.HT_Prozent >= 100 And VB_Allgemein.Bewertung.HT_Prozent <= 200 Then
            Gauge(3).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.HT_Prozent > 200 Then
            Gauge(3).YAxis.Interval = 100
        End If
        Gauge(3).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
        Gauge(3).Name = "H`T [W/(m²K)]"
        Gauge(3).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels


        ' Codes 3 and 6 add a second H'T requirement. Series 3 is relabelled "(Anf. 1)", series 4
        ' and 5 become the "(Anf. 2)" pair, and CO2 moves from index 4 to index 6.
        If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 3 Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 6 Then

            Gauge(3).Name = "H`T [W/(m²K)] (Anf. 1)"

            Gauge(4).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(4).YAxis.FormatString = "0.000"
            Gauge(4).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
            Gauge(4).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
            Gauge(5).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(5).YAxis.FormatString = "0.0"
            Gauge(5).DefaultElement.ShowValue = True
            If VB_Allgemein.Bewertung.HT_Prozent_2 <= 100 Then
                Gauge(5).YAxis.Interval = 50
            ElseIf VB_Allgemein.Bewertung.HT_Prozent_2 >= 100 And VB_Allgemein.Bewertung.HT_Prozent_2 <= 200 Then
                Gauge(5).YAxis.Interval = 50
            ElseIf VB_Allgemein.Bewertung.HT_Prozent_2 > 200 Then
                Gauge(5).YAxis.Interval = 100
            End If
            Gauge(5).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
            Gauge(5).Name = "H`T [W/(m²K)] (Anf. 2)"
            Gauge(5).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

            ' CO2 is shown with whole numbers ("0") as an AutomaticLabels gauge, but with the
            ' 12-point font used by the value gauges.
            Gauge(6).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(6).YAxis.FormatString = "0"
            Gauge(6).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
            Gauge(6).Name = "CO2 [kg/(m²a)]"
            Gauge(6).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

            ' Each pair steps down 120 pixels. A value box of 50 and a bar of 40 are followed by a
            ' 30-pixel gap, giving starts at 50, 170 and 290. CO2 follows at 410.
            Gauge(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
            Gauge(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

            Gauge(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
            Gauge(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)

            Gauge(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 50)
            Gauge(5).GaugeBorderBox.Position = New Rectangle(20, 340, 190, 40)

            Gauge(6).GaugeBorderBox.Position = New Rectangle(20, 410, 190, 40)

        Else

            ' Without the second H'T requirement, CO2 takes index 4 and sits directly after the
            ' two pairs.
            Gauge(4).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(4).YAxis.FormatString = "0"
            Gauge(4).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
            Gauge(4).Name = "CO2 [kg/(m²a)]"
            Gauge(4).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

            Gauge(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
            Gauge(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

            Gauge(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
            Gauge(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)

            ' The CO2 box ends at y 330, which matches the 370 height chosen for codes 2 and 5.
            Gauge(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 40)

        End If

        ' The collection is added only after every index used has been styled and positioned.
        Me.Chart1.SeriesCollection.Add(Gauge)

        Me.Chart1.Visible = True

    End Sub

#End Region

#Region "V4108 -> GEG 2020 / GEG 2023"
    ''' <summary>
    ''' Shows the DIN V 4108 result with the same series layout as the routine above. The title
    ''' suffix is taken from codes 7, 9, 11 and 13.
    ''' </summary>
    Sub Aktion_Gauge_Ergebnisse_WB_4108_2020_2025()

        '---------------------------------------------------
        'Art der Berechnung nach DIN V 4108_6
        '   Energieberater -> Wärmeschutz mit EnEV 
        '   Wichtig f. d. Wärmeschutz, aber nicht f. d. Nachweis gemäß EnEV 
        '---------------------------------------------------

        Me.Chart1.TempDirectory = "temp"

        Me.Chart1.Debug = True
        Me.Chart1.LegendBox.Visible = False

        Me.Chart1.Background.Color = Color.AliceBlue

        Me.Chart1.Type = dotNetCHARTING.WinForms.ChartType.Gauges

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            ' Both branches set 600x370, so the height does not depend on the code. That fits the
            ' five-gauge layout, whose last box ends at y 330.
            Case = 7, 9     'GEG 2020 / 2023
                Me.Chart1.Size = New System.Drawing.Size(600, 370)

            Case Else
                Me.Chart1.Size = New System.Drawing.Size(600, 370)

        End Select


        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Me.Chart1.Use3D = True
        Me.Chart1.ShadingEffectMode = ShadingEffectMode.One
        Me.Chart1.Margin = 2


        Me.Chart1.DefaultSeries.Background.Color = Color.White
        Me.Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Me.Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Floating
        Me.Chart1.DefaultElement.SmartLabel.Color = Color.Black


        Me.Chart1.TitleBox.Visible = True
        Me.Chart1.TitleBox.Position = dotNetCHARTING.WinForms.TitleBoxPosition.FullWidth
        Me.Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Me.Chart1.TitleBox.Label.Color = Color.Black
        Me.Chart1.TitleBox.Background.Color = Color.AliceBlue
        Me.Chart1.TitleBox.CornerTopLeft = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.CornerTopRight = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.Background.ShadingEffectMode = dotNetCHARTING.WinForms.ShadingEffectMode.Five

        '------------------------------

        '----------------------
        Me.Chart1.SeriesCollection.Clear()

        '---------------------------
        Dim B_Art As String = ""


        ' Only codes 7, 9, 11 and 13 get a suffix. Any other code leaves B_Art at its initial
        ' value, and the title shows only the MySprache label.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case = 7
                B_Art = " (GEG 2020)"

            Case = 9
                B_Art = " (GEG 2023)"

            Case = 11
                B_Art = " (GEG 2024)"

            Case = 13
                B_Art = " (GModG 2026)"

        End Select

        Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_4108_1) + B_Art


        Dim Gauge As New dotNetCHARTING.WinForms.SeriesCollection


        ' The indexes used below are the same as in the routine above: up to 4, or up to 6 when
        ' the code is 3 or 6.
        Gauge = getGaugeData4108()

        ' This routine uses the same per-index styling as the routine above. Series 0 and 1 are
        ' primary energy, 2 and 3 are H'T, and the last one is CO2.
        Gauge(0).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(0).YAxis.FormatString = "0.0"
        Gauge(0).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
        Gauge(0).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
        Gauge(1).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(1).YAxis.FormatString = "0.0"
        Gauge(1).DefaultElement.ShowValue = True
        If VB_Allgemein.Bewertung.Q_p_Prozent <= 100 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.Q_p_Prozent >= 100 And VB_Allgemein.Bewertung.Q_p_Prozent <= 200 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.Q_p_Prozent > 200 Then
            Gauge(1).YAxis.Interval = 100
        End If
        Gauge(1).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
        Gauge(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) + " [kWh/m²a]"
        Gauge(1).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

        Gauge(2).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(2).YAxis.FormatString = "0.000"
        Gauge(2).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
        Gauge(2).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
        Gauge(3).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(3).YAxis.FormatString = "0.0"
        Gauge(3).DefaultElement.ShowValue = True
        ' HT_Prozent drives the tick spacing: 50 up to 200 %, and 100 above that.
        If VB_Allgemein.Bewertung.HT_Prozent <= 100 Then
            Gauge(3).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.HT_Prozent >= 100 And VB_Allgemein.Bewertung.HT_Prozent <= 200 Then
            Gauge(3).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.HT_Prozent > 200 Then
            Gauge(3).YAxis.Interval = 100
        End If
        Gauge(3).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
        Gauge(3).Name = "H`T [W/(m²K)]"
        Gauge(3).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels


        ' The seven-gauge layout, with a second H'T pair and CO2 at index 6, is chosen only for
        ' codes 3 and 6. Every other code falls to the five-gauge branch below.
        If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 3 Or VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 6 Then
            'EnEV 2016 -> 2 Zonenmodell

            Gauge(3).Name = "H`T [W/(m²K)] (Anf. 1)"

            Gauge(4).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(4).YAxis.FormatString = "0.000"
            Gauge(4).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
            Gauge(4).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
            Gauge(5).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(5).YAxis.FormatString = "0.0"
            Gauge(5).DefaultElement.ShowValue = True
            If VB_Allgemein.Bewertung.HT_Prozent_2 <= 100 Then
                Gauge(5).YAxis.Interval = 50
            ElseIf VB_Allgemein.Bewertung.HT_Prozent_2 >= 100 And VB_Allgemein.Bewertung.HT_Prozent_2 <= 200 Then
                Gauge(5).YAxis.Interval = 50
            ElseIf VB_Allgemein.Bewertung.HT_Prozent_2 > 200 Then
                Gauge(5).YAxis.Interval = 100
            End If
            Gauge(5).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
            Gauge(5).Name = "H`T [W/(m²K)] (Anf. 2)"
            Gauge(5).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

            Gauge(6).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(6).YAxis.FormatString = "0"
            Gauge(6).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
            Gauge(6).Name = "CO2 [kg/(m²a)]"
            Gauge(6).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

            Gauge(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
            Gauge(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

            Gauge(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
            Gauge(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)

            Gauge(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 50)
            Gauge(5).GaugeBorderBox.Position = New Rectangle(20, 340, 190, 40)

            Gauge(6).GaugeBorderBox.Position = New Rectangle(20, 410, 190, 40)

        Else

            ' CO2 at index 4 ends at y 330, inside the fixed 370 height.
            Gauge(4).YAxis = New dotNetCHARTING.WinForms.Axis
            Gauge(4).YAxis.FormatString = "0"
            Gauge(4).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
            Gauge(4).Name = "CO2 [kg/(m²a)]"
            Gauge(4).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

            Gauge(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
            Gauge(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

            Gauge(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
            Gauge(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)

            Gauge(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 40)

        End If

        ' The collection is added after styling, as in the other routines, so the chart only ever
        ' receives configured series.
        Me.Chart1.SeriesCollection.Add(Gauge)

        Me.Chart1.Visible = True

    End Sub

#End Region


#Region "V4108 -> GEG 2020 / GEG ANBAU"
    ''' <summary>
    ''' Shows only the H'T pair for an extension on a 600x200 chart. Its value box and bar end at y
    ''' 140.
    ''' </summary>
    Sub Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_Anbau()

        '---------------------------------------------------
        'Art der Berechnung nach DIN V 4108_6
        '   Energieberater -> Wärmeschutz mit EnEV 
        '   Wichtig f. d. Wärmeschutz, aber nicht f. d. Nachweis gemäß EnEV 
        '---------------------------------------------------

        Me.Chart1.TempDirectory = "temp"

        Me.Chart1.Debug = True
        Me.Chart1.LegendBox.Visible = False

        Me.Chart1.Background.Color = Color.AliceBlue

        Me.Chart1.Type = dotNetCHARTING.WinForms.ChartType.Gauges

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Me.Chart1.Size = New System.Drawing.Size(600, 200)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Me.Chart1.Use3D = True
        Me.Chart1.ShadingEffectMode = ShadingEffectMode.One
        Me.Chart1.Margin = 2


        Me.Chart1.DefaultSeries.Background.Color = Color.White
        Me.Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Me.Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Floating
        Me.Chart1.DefaultElement.SmartLabel.Color = Color.Black


        Me.Chart1.TitleBox.Visible = True
        Me.Chart1.TitleBox.Position = dotNetCHARTING.WinForms.TitleBoxPosition.FullWidth
        Me.Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Me.Chart1.TitleBox.Label.Color = Color.Black
        Me.Chart1.TitleBox.Background.Color = Color.AliceBlue
        Me.Chart1.TitleBox.CornerTopLeft = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.CornerTopRight = dotNetCHARTING.WinForms.BoxCorner.Round
        Me.Chart1.TitleBox.Background.ShadingEffectMode = dotNetCHARTING.WinForms.ShadingEffectMode.Five

        '----------------------
        Me.Chart1.SeriesCollection.Clear()

        '---------------------------
        Dim B_Art As String = ""


        ' Codes are paired here, 7/8, 9/10, 11/12 and 13/14, so each pair shares one suffix. Any
        ' other code leaves the title without a suffix.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case = 7, 8
                B_Art = " (GEG 2020)"

            Case = 9, 10
                B_Art = " (GEG 2023)"

            Case = 11, 12
                B_Art = " (GEG 2024)"

            Case = 13, 14
                B_Art = " (GModG 2026)"

        End Select

        Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_4108_1) + B_Art


        Dim Gauge As New dotNetCHARTING.WinForms.SeriesCollection


        ' Only indexes 0 and 1 are used, so getGaugeData4108_Anbau must return at least two
        ' series.
        Gauge = getGaugeData4108_Anbau()

        ' Here index 0 is the H'T value gauge, with three decimals, rather than primary energy.
        ' Index 1 is its percentage bar, labelled "(Anbau)".
        Gauge(0).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(0).YAxis.FormatString = "0.000"
        Gauge(0).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 12)
        Gauge(0).GaugeType = dotNetCHARTING.WinForms.GaugeType.Value
        Gauge(1).YAxis = New dotNetCHARTING.WinForms.Axis
        Gauge(1).YAxis.FormatString = "0.0"
        Gauge(1).DefaultElement.ShowValue = True
        ' The tick spacing follows the same HT_Prozent rule as in the other routines: 50 up to 200
        ' %, and 100 above.
        If VB_Allgemein.Bewertung.HT_Prozent <= 100 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.HT_Prozent >= 100 And VB_Allgemein.Bewertung.HT_Prozent <= 200 Then
            Gauge(1).YAxis.Interval = 50
        ElseIf VB_Allgemein.Bewertung.HT_Prozent > 200 Then
            Gauge(1).YAxis.Interval = 100
        End If
        Gauge(1).DefaultElement.SmartLabel.Font = New System.Drawing.Font("Arial", 8)
        Gauge(1).Name = "H`T [W/(m²K)] (Anbau)"
        Gauge(1).GaugeType = dotNetCHARTING.WinForms.GaugeType.AutomaticLabels

        ' The pair uses the same rectangles as the first pair elsewhere, y 50–100 and 100–140,
        ' which leaves 60 pixels free at the bottom of the 200-pixel chart.
        Gauge(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        Gauge(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

        ' The series are added last, once both have an axis, a font, a gauge type and a position.
        Me.Chart1.SeriesCollection.Add(Gauge)

        Me.Chart1.Visible = True

    End Sub
#End Region

#End Region



End Class
