' Builds and shows gauge charts that compare a building's existing energy and U-value results with
' their allowed limits. The getGaugeData functions read values from VB_Allgemein.Bewertung and
' turn each check into one or two chart series, in a fixed order. Each element is coloured
' orange-red when the existing value or percentage is above its limit and green otherwise. The
' Aktion subs clear and style Chart1, set the title, and fetch a collection from a builder. They
' then style each series by its index, give every gauge box a fixed position and add the
' collection to Chart1. Because the styling uses fixed indices, each builder must return its
' series in the order that its sub expects.
Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

#Region "DIN 18599 NWB"
    ''' <summary>
    ''' Returns seven series in this order: primary energy existing/allowed, its percentage, opaque
    ''' U-value existing/allowed, its percentage, transparent U-value existing/allowed, its
    ''' percentage, and CO2.
    ''' </summary>
    Function getGaugeData18599() As dotnetCHARTING.WinForms.SeriesCollection
        Dim col As New dotnetCHARTING.WinForms.SeriesCollection

        Try

            Dim s6 As New dotnetCHARTING.WinForms.Series
            ' The first element of each value series is the existing value, and the second is the
            ' allowed value, which is always green.
            Dim e6 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            e6.YValue = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
            ' The check is strictly greater than, so a value equal to its limit is still green.
            ' For example, existing 120 with allowed 120 is green, and 120.1 is orange-red.
            If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then
                e6.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e6.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s6.Elements.Add(e6)

            Dim e7 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            e7.YValue = VB_Allgemein.Bewertung.Q_p_zul_Jahr
            e7.Color = Drawing.Color.FromArgb(49, 255, 49)
            s6.Elements.Add(e7)
            col.Add(s6)

            Dim s7 As New dotnetCHARTING.WinForms.Series
            Dim e8 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))
            ' The percentage is copied into a Single once and then used for the gauge value, the
            ' tooltip and the colour test, so all three show the same number.
            Dim Q_p_Prozent As Single = VB_Allgemein.Bewertung.Q_p_Prozent
            e8.YValue = Q_p_Prozent
            ' FormatNumber rounds to one decimal using the current culture. For example, 104.37
            ' becomes "104.4 %", with the culture's decimal separator.
            e8.ToolTip = FormatNumber(Q_p_Prozent, 1) & " %"
            ' The limit is 100 percent: 100.0 stays green and anything above it turns orange-red.
            If Q_p_Prozent > 100 Then
                e8.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e8.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s7.Elements.Add(e8)
            col.Add(s7)

            Dim s8 As New dotnetCHARTING.WinForms.Series
            Dim e9 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            ' Giving the series its own new Axis scales this gauge on its own. The U-values (often
            ' below 1) are then not forced onto the primary energy scale.
            s8.YAxis = New dotnetCHARTING.WinForms.Axis
            e9.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul Then
                e9.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e9.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s8.Elements.Add(e9)

            Dim e10 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            e10.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul
            e10.Color = Drawing.Color.FromArgb(49, 255, 49)
            s8.Elements.Add(e10)
            col.Add(s8)

            Dim s9 As New dotnetCHARTING.WinForms.Series
            Dim e11 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))
            Dim Opak_Prozent As Single = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent
            e11.YValue = Opak_Prozent
            e11.ToolTip = FormatNumber(Opak_Prozent, 1) & " %"
            If Opak_Prozent > 100 Then
                e11.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e11.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s9.Elements.Add(e11)
            col.Add(s9)

            Dim s10 As New dotnetCHARTING.WinForms.Series
            Dim e12 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            s10.YAxis = New dotnetCHARTING.WinForms.Axis
            e12.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul Then
                e12.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e12.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s10.Elements.Add(e12)

            Dim e13 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            e13.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul
            e13.Color = Drawing.Color.FromArgb(49, 255, 49)
            s10.Elements.Add(e13)
            col.Add(s10)

            Dim s11 As New dotnetCHARTING.WinForms.Series
            Dim e14 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))
            Dim Transparent_Prozent As Single = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent
            e14.YValue = Transparent_Prozent
            e14.ToolTip = FormatNumber(Transparent_Prozent, 1) & " %"
            If Transparent_Prozent > 100 Then
                e14.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e14.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s11.Elements.Add(e14)
            col.Add(s11)


            ' CO2
            Dim s21 As New dotnetCHARTING.WinForms.Series
            ' The CO2 element has no allowed value to compare against, so it is always green. Its
            ' label is a fixed text and is not passed through MySprache.
            Dim e16 As New dotnetCHARTING.WinForms.Element("CO2")
            s21.YAxis = New dotnetCHARTING.WinForms.Axis
            e16.YValue = VB_Allgemein.Bewertung.CO2_vorh_Jahr
            e16.Color = Drawing.Color.FromArgb(49, 255, 49)
            s21.Elements.Add(e16)
            col.Add(s21)

        Catch ex As Exception
            Throw
        End Try
        ' Any exception while building is passed on to the caller, so it never gets a partial
        ' collection.
        getGaugeData18599 = col
    End Function

    ''' <summary>
    ''' Shows six gauges for an extension calculation: opaque, transparent and light-strip U-values,
    ''' each as a value gauge followed by a percentage range gauge. It depends on
    ''' getGaugeData18599Anbau returning exactly that order.
    ''' </summary>
    Sub Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_Anbau()
        Chart1.Height = 600
        Chart1.TempDirectory = "temp"
        Chart1.Debug = True
        Chart1.LegendBox.Visible = False
        Chart1.Background.Color = Drawing.Color.AliceBlue
        Chart1.Type = dotnetCHARTING.WinForms.ChartType.Gauges
        ' Size is set after Height, so the chart ends up 600 by 510. This leaves room for the
        ' lowest gauge box, which ends at y = 460.
        Chart1.Size = New Size(600, 510)
        Chart1.Use3D = True
        Chart1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        Chart1.Margin = "2"
        Chart1.DefaultSeries.Background.Color = Drawing.Color.White
        Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Chart1.DefaultElement.SmartLabel.Alignment = dotnetCHARTING.WinForms.LabelAlignment.Far
        Chart1.DefaultElement.SmartLabel.Color = Drawing.Color.Black
        Chart1.TitleBox.Visible = True
        Chart1.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullTop
        Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Chart1.TitleBox.Label.Color = Drawing.Color.Black
        Chart1.TitleBox.Background.Color = Drawing.Color.AliceBlue
        Chart1.TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Round
        Chart1.TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Round
        Chart1.TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Seven
        ' Old series are removed first, so a repeated call replaces the gauges instead of adding
        ' more to them.
        Chart1.SeriesCollection.Clear()
        '--------------------------------------
        Dim GEG_Jahr As String = ""

        ' Only the codes 8, 10, 12 and 14 produce a year suffix. Any other code leaves the suffix
        ' empty, and the title then has no law year.
        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 8
                GEG_Jahr = " (GEG 2020)"
            Case 10
                GEG_Jahr = " (GEG 2023)"
            Case 12
                GEG_Jahr = " (GEG 2024)"
            Case 14
                GEG_Jahr = " (GEG 2025)"
        End Select

        ' The title is set only when the calculation type is 3. For any other type, Chart1 keeps
        ' whatever title it already had.
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 3
                Chart1.Title = MySprache(My.Settings.Beschriftung_Erweiterung_Ausbau) & GEG_Jahr
        End Select

        Dim col As dotnetCHARTING.WinForms.SeriesCollection
        col = New dotnetCHARTING.WinForms.SeriesCollection
        ' The new collection from the line above is replaced at once by the builder's result,
        ' which is the collection that is actually styled.
        col = getGaugeData18599Anbau()
        Dim Serie As Integer = 0
        ' Even indices (0, 2, 4) hold the existing/allowed pairs. They are shown as value gauges
        ' with two decimals, to match the U-values that the builder rounds to two places.
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.00"
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        col(Serie).Name = "mittl. U-Wert Opak"
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Value
        ' Odd indices (1, 3, 5) hold a single percentage. They are shown as range gauges with one
        ' decimal and a tick interval chosen from the size of that percentage.
        Serie = 1
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.0"
        col(Serie).DefaultElement.ShowValue = True
        ' Select Case takes the first matching branch, so exactly 100 falls into the first case.
        ' The second case therefore only catches values above 100 up to 200. For example, 150
        ' gives ticks every 50, and 250 gives ticks every 100.
        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent
            Case Is <= 100
                col(Serie).YAxis.Interval = 50
            Case 100 To 200
                col(Serie).YAxis.Interval = 50
            Case Is > 200
                col(Serie).YAxis.Interval = 100
        End Select
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        ' The range gauge names are fixed German text and are not translated through MySprache.
        ' All three percentage gauges share this same name.
        col(Serie).Name = "Raumsolltemperatur >19°C"
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Range
        Serie = 2
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.00"
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        col(Serie).Name = "mittl. U-Wert Transp."
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Value
        Serie = 3
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.0"
        col(Serie).DefaultElement.ShowValue = True
        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent
            Case Is <= 100
                col(Serie).YAxis.Interval = 50
            Case 100 To 200
                col(Serie).YAxis.Interval = 50
            Case Is > 200
                col(Serie).YAxis.Interval = 100
        End Select
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        col(Serie).Name = "Raumsolltemperatur >19°C"
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Range
        Serie = 4
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.00"
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        col(Serie).Name = "mittl. U-Wert Lichtband"
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Value
        Serie = 5
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.0"
        col(Serie).DefaultElement.ShowValue = True
        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Prozent
            Case Is <= 100
                col(Serie).YAxis.Interval = 50
            Case 100 To 200
                col(Serie).YAxis.Interval = 50
            Case Is > 200
                col(Serie).YAxis.Interval = 100
        End Select
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        col(Serie).Name = "Raumsolltemperatur >19°C"
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Range

        ' Das muss sein. Sonst geht es nicht.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        col(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        ' Each gauge is 190 wide at x = 20, with value boxes 50 high and range boxes 40 high. They
        ' are stacked as 50–100, 120–160, 200–250, 270–310, 350–400 and 420–460, so each pair sits
        ' together with a gap before the next pair.
        col(1).GaugeBorderBox.Position = New Rectangle(20, 120, 190, 40)
        col(2).GaugeBorderBox.Position = New Rectangle(20, 200, 190, 50)
        col(3).GaugeBorderBox.Position = New Rectangle(20, 270, 190, 40)
        col(4).GaugeBorderBox.Position = New Rectangle(20, 350, 190, 50)
        col(5).GaugeBorderBox.Position = New Rectangle(20, 420, 190, 40)

        ' The collection is added only after every series has been styled and positioned, so the
        ' chart draws it with its final settings.
        Chart1.SeriesCollection.Add(col)

        Chart1.Visible = True
    End Sub

    ''' <summary>
    ''' Returns six series in this order: opaque existing/allowed, opaque percentage, transparent
    ''' existing/allowed, transparent percentage, light-strip existing/allowed, light-strip
    ''' percentage. Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_Anbau styles them by these indices.
    ''' </summary>
    Function getGaugeData18599Anbau() As dotnetCHARTING.WinForms.SeriesCollection
        Dim col As New dotnetCHARTING.WinForms.SeriesCollection

        Try
            ' Fenster Opak
            ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''    
            Dim s0 As New dotnetCHARTING.WinForms.Series
            Dim e1W As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            s0.YAxis = New dotnetCHARTING.WinForms.Axis
            ' Only the value shown is rounded to two places, using Math.Round's default
            ' round-half-to-even. The colour test below uses the unrounded value. For example,
            ' existing 0.354 against allowed 0.35 is shown as 0.35 but coloured orange-red.
            e1W.YValue = Math.Round(VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh, 2)
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul Then
                e1W.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e1W.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s0.Elements.Add(e1W)

            Dim e1WA As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            e1WA.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul
            e1WA.Color = Drawing.Color.FromArgb(49, 255, 49)
            s0.Elements.Add(e1WA)
            col.Add(s0)

            Dim s1 As New dotnetCHARTING.WinForms.Series
            Dim e1G As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))
            ' The percentage gauges follow the same rule as the other builder: up to 100 is green
            ' and above 100 is orange-red. The tooltip shows the value to one decimal.
            Dim Opak_Prozent As Single = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent
            e1G.YValue = Opak_Prozent
            e1G.ToolTip = FormatNumber(Opak_Prozent, 1) & " %"
            If Opak_Prozent > 100 Then
                e1G.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e1G.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s1.Elements.Add(e1G)
            col.Add(s1)

            Dim s00 As New dotnetCHARTING.WinForms.Series
            Dim e100 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            s00.YAxis = New dotnetCHARTING.WinForms.Axis
            e100.YValue = Math.Round(VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh, 2)
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul Then
                e100.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e100.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s00.Elements.Add(e100)

            Dim e101 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            e101.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul
            e101.Color = Drawing.Color.FromArgb(49, 255, 49)
            s00.Elements.Add(e101)
            col.Add(s00)

            Dim s000 As New dotnetCHARTING.WinForms.Series
            Dim e199 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))
            Dim Transparent_Prozent As Single = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent
            e199.YValue = Transparent_Prozent
            e199.ToolTip = FormatNumber(Transparent_Prozent, 1) & " %"
            If Transparent_Prozent > 100 Then
                e199.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e199.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s000.Elements.Add(e199)
            col.Add(s000)


            ' Fenster Lichbänder
            ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''    
            Dim s60 As New dotnetCHARTING.WinForms.Series
            Dim e62 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_vorhanden))
            s60.YAxis = New dotnetCHARTING.WinForms.Axis
            ' The light-strip pair works the same way as the opaque and transparent pairs, with
            ' the display rounded and the comparison made on the full value.
            e62.YValue = Math.Round(VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh, 2)
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul Then
                e62.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e62.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s60.Elements.Add(e62)

            Dim e63 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Zulaessig))
            e63.YValue = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul
            e63.Color = Drawing.Color.FromArgb(49, 255, 49)
            s60.Elements.Add(e63)
            col.Add(s60)

            ' The local name s21 only holds the light-strip percentage series, which becomes index
            ' 5 in the returned collection.
            Dim s21 As New dotnetCHARTING.WinForms.Series
            Dim e64 As New dotnetCHARTING.WinForms.Element(MySprache(My.Settings.Beschriftung_Anforderung))
            Dim Lichtband_Prozent As Single = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Prozent
            e64.YValue = Lichtband_Prozent
            e64.ToolTip = FormatNumber(Lichtband_Prozent, 1) & " %"
            If Lichtband_Prozent > 100 Then
                e64.Color = Drawing.Color.FromArgb(255, 99, 49)
            Else
                e64.Color = Drawing.Color.FromArgb(49, 255, 49)
            End If
            s21.Elements.Add(e64)
            col.Add(s21)

        Catch ex As Exception
            Throw
        End Try
        ' Any exception while building is passed on to the caller, so it never gets a partial
        ' collection.
        getGaugeData18599Anbau = col
    End Function
#End Region

#Region "DIN_18599 2014-2016 KFW"
    ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Sub Aktion_Gauge_Ergebnisse_NWB_18599_2014_2016_KFW()

        Chart1.TempDirectory = "temp"
        Chart1.Debug = True
        Chart1.LegendBox.Visible = False
        Chart1.Background.Color = Drawing.Color.AliceBlue
        Chart1.Type = dotnetCHARTING.WinForms.ChartType.Gauges
        ' The chart here is only 180 high, enough for the two gauge boxes, which end at y = 140.
        Chart1.Size = New Size(600, 180)
        Chart1.Use3D = True
        Chart1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        Chart1.Margin = "2"
        Chart1.DefaultSeries.Background.Color = Drawing.Color.White
        Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Chart1.DefaultElement.SmartLabel.Alignment = dotnetCHARTING.WinForms.LabelAlignment.Far
        Chart1.DefaultElement.SmartLabel.Color = Drawing.Color.Black
        Chart1.TitleBox.Visible = True
        Chart1.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullTop
        Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Chart1.TitleBox.Label.Color = Drawing.Color.Black
        Chart1.TitleBox.Background.Color = Drawing.Color.LightYellow
        Chart1.TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Round
        Chart1.TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Round
        Chart1.TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Seven
        Chart1.SeriesCollection.Clear()

        ' A calculation type of 1 gives the single-zone title, and every other value gives the
        ' multi-zone title. Both end with "(KfW)".
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            Chart1.Title = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell) & " " & "(KfW)"
        Else
            Chart1.Title = MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & " " & "(KfW)"
        End If

        Dim col As dotnetCHARTING.WinForms.SeriesCollection
        col = New dotnetCHARTING.WinForms.SeriesCollection
        ' Only indices 0 and 1 are styled below, so the collection returned here must hold at
        ' least two series. Index 0 is the value gauge and index 1 is the percentage gauge.
        col = getGaugeData18599_KfW()
        Dim Serie As Integer = 0
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.0"
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Value
        Serie = 1
        col(Serie).YAxis = New dotnetCHARTING.WinForms.Axis()
        col(Serie).YAxis.FormatString = "0.0"
        col(Serie).DefaultElement.ShowValue = True
        ' The interval rule is the same as in the extension view: ticks every 50 up to 200 percent
        ' and every 100 above that. This time it is driven by the KfW primary energy percentage.
        Select Case VB_Allgemein.Bewertung.KfW.Q_p_Prozent
            Case Is <= 100
                col(Serie).YAxis.Interval = 50
            Case 100 To 200
                col(Serie).YAxis.Interval = 50
            Case Is > 200
                col(Serie).YAxis.Interval = 100
        End Select
        col(Serie).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        ' Unlike the extension view, this range gauge name is translated through MySprache and
        ' given a unit suffix, while series 0 keeps the name it came with.
        col(Serie).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) & " " & "[kWh/m²a]"
        col(Serie).GaugeType = dotnetCHARTING.WinForms.GaugeType.Range

        ' Das muss sein. Sonst geht es nicht.
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        col(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        ' The range box starts right where the value box ends (y = 100), so the two gauges touch
        ' with no gap between them.
        col(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)

        ' As in the extension view, the collection is added to Chart1 only after both series are
        ' fully styled and positioned.
        Chart1.SeriesCollection.Add(col)

        Chart1.Visible = True
    End Sub
#End Region


End Class
