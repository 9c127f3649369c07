Partial Public Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim ca1 As New dotnetCHARTING.WinForms.ChartArea
        Dim bg1 As New dotnetCHARTING.WinForms.Background
        Dim el1 As New dotnetCHARTING.WinForms.Element
        Dim sv1 As New dotnetCHARTING.WinForms.SubValue
        Dim l1 As New dotnetCHARTING.WinForms.Line
        Dim hs1 As New dotnetCHARTING.WinForms.Hotspot
        Dim le1 As New dotnetCHARTING.WinForms.LegendEntry
        Dim bg2 As New dotnetCHARTING.WinForms.Background
        Dim l2 As New dotnetCHARTING.WinForms.Line
        Dim hs2 As New dotnetCHARTING.WinForms.Hotspot
        Dim l3 As New dotnetCHARTING.WinForms.Line
        Dim l4 As New dotnetCHARTING.WinForms.Line
        Dim la1 As New dotnetCHARTING.WinForms.Label
        Dim hs3 As New dotnetCHARTING.WinForms.Hotspot
        Dim s1 As New dotnetCHARTING.WinForms.Shadow
        Dim t1 As New dotnetCHARTING.WinForms.Truncation
        Dim lb1 As New dotnetCHARTING.WinForms.LegendBox
        Dim bg3 As New dotnetCHARTING.WinForms.Background
        Dim le2 As New dotnetCHARTING.WinForms.LegendEntry
        Dim bg4 As New dotnetCHARTING.WinForms.Background
        Dim l5 As New dotnetCHARTING.WinForms.Line
        Dim hs4 As New dotnetCHARTING.WinForms.Hotspot
        Dim la2 As New dotnetCHARTING.WinForms.Label
        Dim hs5 As New dotnetCHARTING.WinForms.Hotspot
        Dim s2 As New dotnetCHARTING.WinForms.Shadow
        Dim t2 As New dotnetCHARTING.WinForms.Truncation
        Dim bg5 As New dotnetCHARTING.WinForms.Background
        Dim le3 As New dotnetCHARTING.WinForms.LegendEntry
        Dim bg6 As New dotnetCHARTING.WinForms.Background
        Dim l6 As New dotnetCHARTING.WinForms.Line
        Dim hs6 As New dotnetCHARTING.WinForms.Hotspot
        Dim la3 As New dotnetCHARTING.WinForms.Label
        Dim hs7 As New dotnetCHARTING.WinForms.Hotspot
        Dim s3 As New dotnetCHARTING.WinForms.Shadow
        Dim t3 As New dotnetCHARTING.WinForms.Truncation
        Dim l7 As New dotnetCHARTING.WinForms.Line
        Dim l8 As New dotnetCHARTING.WinForms.Line
        Dim s4 As New dotnetCHARTING.WinForms.Shadow
        Dim l9 As New dotnetCHARTING.WinForms.Line
        Dim s5 As New dotnetCHARTING.WinForms.Shadow
        Dim bo1 As New dotnetCHARTING.WinForms.Box
        Dim bg7 As New dotnetCHARTING.WinForms.Background
        Dim bg8 As New dotnetCHARTING.WinForms.Background
        Dim la4 As New dotnetCHARTING.WinForms.Label
        Dim hs8 As New dotnetCHARTING.WinForms.Hotspot
        Dim s6 As New dotnetCHARTING.WinForms.Shadow
        Dim t4 As New dotnetCHARTING.WinForms.Truncation
        Dim l10 As New dotnetCHARTING.WinForms.Line
        Dim la5 As New dotnetCHARTING.WinForms.Label
        Dim hs9 As New dotnetCHARTING.WinForms.Hotspot
        Dim s7 As New dotnetCHARTING.WinForms.Shadow
        Dim t5 As New dotnetCHARTING.WinForms.Truncation
        Dim l11 As New dotnetCHARTING.WinForms.Line
        Dim s8 As New dotnetCHARTING.WinForms.Shadow
        Dim a1 As New dotnetCHARTING.WinForms.Axis
        Dim at1 As New dotnetCHARTING.WinForms.AxisTick
        Dim l12 As New dotnetCHARTING.WinForms.Line
        Dim l13 As New dotnetCHARTING.WinForms.Line
        Dim ti1 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim sr1 As New dotnetCHARTING.WinForms.ScaleRange
        Dim l14 As New dotnetCHARTING.WinForms.Line
        Dim ti2 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim at2 As New dotnetCHARTING.WinForms.AxisTick
        Dim l15 As New dotnetCHARTING.WinForms.Line
        Dim l16 As New dotnetCHARTING.WinForms.Line
        Dim a2 As New dotnetCHARTING.WinForms.Axis
        Dim at3 As New dotnetCHARTING.WinForms.AxisTick
        Dim l17 As New dotnetCHARTING.WinForms.Line
        Dim l18 As New dotnetCHARTING.WinForms.Line
        Dim ti3 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim sr2 As New dotnetCHARTING.WinForms.ScaleRange
        Dim l19 As New dotnetCHARTING.WinForms.Line
        Dim ti4 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim at4 As New dotnetCHARTING.WinForms.AxisTick
        Dim l20 As New dotnetCHARTING.WinForms.Line
        Dim l21 As New dotnetCHARTING.WinForms.Line
        Dim a3 As New dotnetCHARTING.WinForms.Axis
        Dim at5 As New dotnetCHARTING.WinForms.AxisTick
        Dim l22 As New dotnetCHARTING.WinForms.Line
        Dim l23 As New dotnetCHARTING.WinForms.Line
        Dim ti5 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim sr3 As New dotnetCHARTING.WinForms.ScaleRange
        Dim l24 As New dotnetCHARTING.WinForms.Line
        Dim ti6 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim at6 As New dotnetCHARTING.WinForms.AxisTick
        Dim l25 As New dotnetCHARTING.WinForms.Line
        Dim l26 As New dotnetCHARTING.WinForms.Line
        Dim el2 As New dotnetCHARTING.WinForms.Element
        Dim sv2 As New dotnetCHARTING.WinForms.SubValue
        Dim l27 As New dotnetCHARTING.WinForms.Line
        Dim hs10 As New dotnetCHARTING.WinForms.Hotspot
        Dim le4 As New dotnetCHARTING.WinForms.LegendEntry
        Dim bg9 As New dotnetCHARTING.WinForms.Background
        Dim l28 As New dotnetCHARTING.WinForms.Line
        Dim hs11 As New dotnetCHARTING.WinForms.Hotspot
        Dim l29 As New dotnetCHARTING.WinForms.Line
        Dim sl1 As New dotnetCHARTING.WinForms.SmartLabel
        Dim hs12 As New dotnetCHARTING.WinForms.Hotspot
        Dim l30 As New dotnetCHARTING.WinForms.Line
        Dim s9 As New dotnetCHARTING.WinForms.Shadow
        Dim t6 As New dotnetCHARTING.WinForms.Truncation
        Dim s10 As New dotnetCHARTING.WinForms.Shadow
        Dim hs13 As New dotnetCHARTING.WinForms.Hotspot
        Dim s11 As New dotnetCHARTING.WinForms.Shadow
        Dim t7 As New dotnetCHARTING.WinForms.Truncation
        Dim ca2 As New dotnetCHARTING.WinForms.ChartArea
        Dim bg10 As New dotnetCHARTING.WinForms.Background
        Dim el3 As New dotnetCHARTING.WinForms.Element
        Dim sv3 As New dotnetCHARTING.WinForms.SubValue
        Dim l31 As New dotnetCHARTING.WinForms.Line
        Dim hs14 As New dotnetCHARTING.WinForms.Hotspot
        Dim le5 As New dotnetCHARTING.WinForms.LegendEntry
        Dim bg11 As New dotnetCHARTING.WinForms.Background
        Dim l32 As New dotnetCHARTING.WinForms.Line
        Dim hs15 As New dotnetCHARTING.WinForms.Hotspot
        Dim l33 As New dotnetCHARTING.WinForms.Line
        Dim l34 As New dotnetCHARTING.WinForms.Line
        Dim la6 As New dotnetCHARTING.WinForms.Label
        Dim hs16 As New dotnetCHARTING.WinForms.Hotspot
        Dim s12 As New dotnetCHARTING.WinForms.Shadow
        Dim t8 As New dotnetCHARTING.WinForms.Truncation
        Dim l35 As New dotnetCHARTING.WinForms.Line
        Dim s13 As New dotnetCHARTING.WinForms.Shadow
        Dim bo2 As New dotnetCHARTING.WinForms.Box
        Dim bg12 As New dotnetCHARTING.WinForms.Background
        Dim bg13 As New dotnetCHARTING.WinForms.Background
        Dim la7 As New dotnetCHARTING.WinForms.Label
        Dim hs17 As New dotnetCHARTING.WinForms.Hotspot
        Dim s14 As New dotnetCHARTING.WinForms.Shadow
        Dim t9 As New dotnetCHARTING.WinForms.Truncation
        Dim l36 As New dotnetCHARTING.WinForms.Line
        Dim la8 As New dotnetCHARTING.WinForms.Label
        Dim hs18 As New dotnetCHARTING.WinForms.Hotspot
        Dim s15 As New dotnetCHARTING.WinForms.Shadow
        Dim t10 As New dotnetCHARTING.WinForms.Truncation
        Dim l37 As New dotnetCHARTING.WinForms.Line
        Dim s16 As New dotnetCHARTING.WinForms.Shadow
        Dim a4 As New dotnetCHARTING.WinForms.Axis
        Dim at7 As New dotnetCHARTING.WinForms.AxisTick
        Dim l38 As New dotnetCHARTING.WinForms.Line
        Dim l39 As New dotnetCHARTING.WinForms.Line
        Dim ti7 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim sr4 As New dotnetCHARTING.WinForms.ScaleRange
        Dim l40 As New dotnetCHARTING.WinForms.Line
        Dim ti8 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim at8 As New dotnetCHARTING.WinForms.AxisTick
        Dim l41 As New dotnetCHARTING.WinForms.Line
        Dim l42 As New dotnetCHARTING.WinForms.Line
        ' 
        ' Chart_Ref_EE
        ' 
        bg1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        bg1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ca1.Background = bg1
        ca1.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        l1.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        sv1.Line = l1
        sv1.Name = ""
        el1.DefaultSubValue = sv1
        el1.Hotspot = hs1
        bg2.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        le1.Background = bg2
        l2.Color = System.Drawing.Color.Empty
        le1.DividerLine = l2
        le1.Hotspot = hs2
        le1.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        el1.LegendEntry = le1
        el1.Outline = l3
        el1.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        el1.XAxisTick = Nothing
        el1.YAxisTick = Nothing
        ca1.DefaultElement = el1
        l4.Color = System.Drawing.Color.LightGray
        ca1.InteriorLine = l4
        la1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        la1.GlowColor = System.Drawing.Color.Empty
        la1.Hotspot = hs3
        la1.Shadow = s1
        la1.Truncation = t1
        la1.Type = dotnetCHARTING.WinForms.LabelType.Normal
        ca1.Label = la1
        bg3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        bg3.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        lb1.Background = bg3
        lb1.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        bg4.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        le2.Background = bg4
        l5.Color = System.Drawing.Color.Empty
        le2.DividerLine = l5
        le2.Hotspot = hs4
        la2.GlowColor = System.Drawing.Color.Empty
        la2.Hotspot = hs5
        la2.Shadow = s2
        la2.Truncation = t2
        la2.Type = dotnetCHARTING.WinForms.LabelType.Normal
        le2.LabelStyle = la2
        le2.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        lb1.DefaultEntry = le2
        bg5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        lb1.HeaderBackground = bg5
        bg6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        le3.Background = bg6
        l6.Color = System.Drawing.Color.Gray
        le3.DividerLine = l6
        le3.Hotspot = hs6
        le3.Name = "Name"
        le3.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        le3.SortOrder = -1
        le3.Value = "Value"
        le3.Visible = False
        lb1.HeaderEntry = le3
        la3.GlowColor = System.Drawing.Color.Empty
        la3.Hotspot = hs7
        la3.Shadow = s3
        la3.Truncation = t3
        la3.Type = dotnetCHARTING.WinForms.LabelType.Normal
        lb1.HeaderLabel = la3
        l7.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        lb1.InteriorLine = l7
        lb1.LabelStyle = la2
        l8.Color = System.Drawing.Color.Gray
        lb1.Line = l8
        lb1.Padding = 4
        lb1.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
        lb1.Shadow = s4
        lb1.Visible = True
        ca1.LegendBox = lb1
        l9.Color = System.Drawing.Color.Gray
        ca1.Line = l9
        ca1.Shadow = s5
        ca1.StartDateOfYear = New Date(CType(0, Long))
        bg7.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        bg7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        bo1.Background = bg7
        bg8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        bo1.HeaderBackground = bg8
        la4.GlowColor = System.Drawing.Color.Empty
        la4.Hotspot = hs8
        la4.Shadow = s6
        la4.Truncation = t4
        la4.Type = dotnetCHARTING.WinForms.LabelType.Normal
        bo1.HeaderLabel = la4
        l10.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        bo1.InteriorLine = l10
        la5.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        la5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        la5.GlowColor = System.Drawing.Color.Empty
        la5.Hotspot = hs9
        la5.Shadow = s7
        la5.Truncation = t5
        la5.Type = dotnetCHARTING.WinForms.LabelType.Normal
        bo1.Label = la5
        l11.Color = System.Drawing.Color.Gray
        bo1.Line = l11
        bo1.Position = Nothing
        bo1.Shadow = s8
        bo1.Visible = True
        ca1.TitleBox = bo1
        l12.Color = System.Drawing.Color.LightGray
        at1.GridLine = l12
        l13.Length = 3
        at1.Line = l13
        a1.DefaultTick = at1
        a1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        a1.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        a1.LabelMarker = Nothing
        ti1.Start = New Date(CType(0, Long))
        ti1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a1.MinorTimeIntervalAdvanced = ti1
        a1.ScaleRange = sr1
        a1.SmartScaleBreakLimit = 2
        a1.TickLabelSeparatorLine = l14
        a1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        ti2.Start = New Date(CType(0, Long))
        ti2.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a1.TimeIntervalAdvanced = ti2
        l15.Color = System.Drawing.Color.Red
        at2.GridLine = l15
        l16.Length = 3
        at2.Line = l16
        a1.ZeroTick = at2
        ca1.XAxis = a1
        l17.Color = System.Drawing.Color.LightGray
        at3.GridLine = l17
        l18.Length = 3
        at3.Line = l18
        a2.DefaultTick = at3
        a2.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        a2.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        a2.LabelMarker = Nothing
        ti3.Start = New Date(CType(0, Long))
        ti3.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a2.MinorTimeIntervalAdvanced = ti3
        a2.ScaleRange = sr2
        a2.SmartScaleBreakLimit = 2
        a2.TickLabelSeparatorLine = l19
        a2.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        ti4.Start = New Date(CType(0, Long))
        ti4.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a2.TimeIntervalAdvanced = ti4
        l20.Color = System.Drawing.Color.Red
        at4.GridLine = l20
        l21.Length = 3
        at4.Line = l21
        a2.ZeroTick = at4
        ca1.YAxis = a2
        Me.Chart_Ref_EE.ChartArea = ca1
        Me.Chart_Ref_EE.DataGrid = Nothing
        l22.Color = System.Drawing.Color.LightGray
        at5.GridLine = l22
        l23.Length = 3
        at5.Line = l23
        a3.DefaultTick = at5
        a3.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        a3.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        a3.LabelMarker = Nothing
        ti5.Start = New Date(CType(0, Long))
        ti5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a3.MinorTimeIntervalAdvanced = ti5
        a3.ScaleRange = sr3
        a3.SmartScaleBreakLimit = 2
        a3.TickLabelSeparatorLine = l24
        a3.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        ti6.Start = New Date(CType(0, Long))
        ti6.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a3.TimeIntervalAdvanced = ti6
        l25.Color = System.Drawing.Color.Red
        at6.GridLine = l25
        l26.Length = 3
        at6.Line = l26
        a3.ZeroTick = at6
        Me.Chart_Ref_EE.DefaultAxis = a3
        Me.Chart_Ref_EE.DefaultCultureName = ""
        sv2.Line = l27
        sv2.Name = ""
        el2.DefaultSubValue = sv2
        el2.Hotspot = hs10
        bg9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        le4.Background = bg9
        l28.Color = System.Drawing.Color.Empty
        le4.DividerLine = l28
        le4.Hotspot = hs11
        le4.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        el2.LegendEntry = le4
        el2.Outline = l29
        el2.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        sl1.Color = System.Drawing.Color.Empty
        sl1.GlowColor = System.Drawing.Color.Empty
        sl1.Hotspot = hs12
        sl1.Line = l30
        sl1.Shadow = s9
        sl1.Truncation = t6
        sl1.Type = dotnetCHARTING.WinForms.LabelType.Normal
        el2.SmartLabel = sl1
        el2.XAxisTick = Nothing
        el2.YAxisTick = Nothing
        Me.Chart_Ref_EE.DefaultElement = el2
        Me.Chart_Ref_EE.DefaultShadow = s10
        Me.Chart_Ref_EE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Ref_EE.FunnelNozzleWidthPercentage = 35
        Me.Chart_Ref_EE.Location = New System.Drawing.Point(3, 21)
        Me.Chart_Ref_EE.Name = "Chart_Ref_EE"
        Me.Chart_Ref_EE.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_Ref_EE.NoDataLabel.Hotspot = hs13
        Me.Chart_Ref_EE.NoDataLabel.Shadow = s11
        Me.Chart_Ref_EE.NoDataLabel.Text = "No Data"
        Me.Chart_Ref_EE.NoDataLabel.Truncation = t7
        Me.Chart_Ref_EE.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Me.Chart_Ref_EE.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_Ref_EE.Size = New System.Drawing.Size(694, 121)
        Me.Chart_Ref_EE.SmartLabelLine = l30
        Me.Chart_Ref_EE.SpacingPercentageNested = 4
        Me.Chart_Ref_EE.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_Ref_EE.TabIndex = 0
        Me.Chart_Ref_EE.TempDirectory = "C:\Dokumente und Einstellungen\Anwender\Lokale Einstellungen\Temp\"
        Me.Chart_Ref_EE.ToolTipTemplate = ""
        bg10.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        bg10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ca2.Background = bg10
        ca2.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        sv3.Line = l31
        sv3.Name = ""
        el3.DefaultSubValue = sv3
        el3.Hotspot = hs14
        bg11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        le5.Background = bg11
        l32.Color = System.Drawing.Color.Empty
        le5.DividerLine = l32
        le5.Hotspot = hs15
        le5.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        el3.LegendEntry = le5
        el3.Outline = l33
        el3.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        el3.XAxisTick = Nothing
        el3.YAxisTick = Nothing
        ca2.DefaultElement = el3
        l34.Color = System.Drawing.Color.LightGray
        ca2.InteriorLine = l34
        la6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        la6.GlowColor = System.Drawing.Color.Empty
        la6.Hotspot = hs16
        la6.Shadow = s12
        la6.Truncation = t8
        la6.Type = dotnetCHARTING.WinForms.LabelType.Normal
        ca2.Label = la6
        ca2.LegendBox = Nothing
        l35.Color = System.Drawing.Color.Gray
        ca2.Line = l35
        ca2.Shadow = s13
        ca2.StartDateOfYear = New Date(CType(0, Long))
        bg12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        bg12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        bo2.Background = bg12
        bg13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        bo2.HeaderBackground = bg13
        la7.GlowColor = System.Drawing.Color.Empty
        la7.Hotspot = hs17
        la7.Shadow = s14
        la7.Truncation = t9
        la7.Type = dotnetCHARTING.WinForms.LabelType.Normal
        bo2.HeaderLabel = la7
        l36.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        bo2.InteriorLine = l36
        la8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        la8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        la8.GlowColor = System.Drawing.Color.Empty
        la8.Hotspot = hs18
        la8.Shadow = s15
        la8.Truncation = t10
        la8.Type = dotnetCHARTING.WinForms.LabelType.Normal
        bo2.Label = la8
        l37.Color = System.Drawing.Color.Gray
        bo2.Line = l37
        bo2.Position = Nothing
        bo2.Shadow = s16
        bo2.Visible = True
        ca2.TitleBox = bo2
        ca2.XAxis = a1
        l38.Color = System.Drawing.Color.LightGray
        at7.GridLine = l38
        l39.Length = 3
        at7.Line = l39
        a4.DefaultTick = at7
        a4.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        a4.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        a4.LabelMarker = Nothing
        ti7.Start = New Date(CType(0, Long))
        ti7.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a4.MinorTimeIntervalAdvanced = ti7
        a4.ScaleRange = sr4
        a4.SmartScaleBreakLimit = 2
        a4.TickLabelSeparatorLine = l40
        a4.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        ti8.Start = New Date(CType(0, Long))
        ti8.TimeSpan = System.TimeSpan.Parse("00:00:00")
        a4.TimeIntervalAdvanced = ti8
        l41.Color = System.Drawing.Color.Red
        at8.GridLine = l41
        l42.Length = 3
        at8.Line = l42
        a4.ZeroTick = at8
        ca2.YAxis = a4
        Me.Chart_Ref_EE.VolumeArea = ca2
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.ListView_ET_Ref)
        Me.UltraTabPageControl10.Controls.Add(Me.Group_Ref_ET)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(700, 291)
        '
        'ListView_ET_Ref
        '
        Me.ListView_ET_Ref.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_ET_Ref.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_ET_Ref.ForeColor = System.Drawing.Color.Black
        Me.ListView_ET_Ref.FullRowSelect = True
        Me.ListView_ET_Ref.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_ET_Ref.HideSelection = False
        Me.ListView_ET_Ref.Location = New System.Drawing.Point(0, 151)
        Me.ListView_ET_Ref.MultiSelect = False
        Me.ListView_ET_Ref.Name = "ListView_ET_Ref"
        Me.ListView_ET_Ref.Scrollable = False
        Me.ListView_ET_Ref.ShowGroups = False
        Me.ListView_ET_Ref.Size = New System.Drawing.Size(700, 140)
        Me.ListView_ET_Ref.TabIndex = 59
        Me.ListView_ET_Ref.UseCompatibleStateImageBehavior = False
        Me.ListView_ET_Ref.View = System.Windows.Forms.View.Details
        '
        'Group_Ref_ET
        '
        Me.Group_Ref_ET.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Ref_ET.Controls.Add(Me.Chart_Ref_ET)
        Me.Group_Ref_ET.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomOnBorder
        Me.Group_Ref_ET.Location = New System.Drawing.Point(0, 0)
        Me.Group_Ref_ET.Name = "Group_Ref_ET"
        Me.Group_Ref_ET.Size = New System.Drawing.Size(700, 145)
        Me.Group_Ref_ET.TabIndex = 1
        Me.Group_Ref_ET.Text = "Auswertung"
        Me.Group_Ref_ET.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Chart_Ref_ET
        '
        Me.Chart_Ref_ET.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_Ref_ET.ApplicationDNC = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_Ref_ET.Background.Color = System.Drawing.Color.White
        Me.Chart_Ref_ET.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None

    End Sub

End Class
