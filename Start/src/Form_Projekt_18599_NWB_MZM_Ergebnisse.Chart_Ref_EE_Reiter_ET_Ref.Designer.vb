Partial Public Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim ChartArea1 As New dotnetCHARTING.WinForms.ChartArea
        Dim Background1 As New dotnetCHARTING.WinForms.Background
        Dim Element1 As New dotnetCHARTING.WinForms.Element
        Dim SubValue1 As New dotnetCHARTING.WinForms.SubValue
        Dim Line1 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot1 As New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry1 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background2 As New dotnetCHARTING.WinForms.Background
        Dim Line2 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot2 As New dotnetCHARTING.WinForms.Hotspot
        Dim Line3 As New dotnetCHARTING.WinForms.Line
        Dim Line4 As New dotnetCHARTING.WinForms.Line
        Dim Label1 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot3 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow1 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation1 As New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox1 As New dotnetCHARTING.WinForms.LegendBox
        Dim Background3 As New dotnetCHARTING.WinForms.Background
        Dim LegendEntry2 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background4 As New dotnetCHARTING.WinForms.Background
        Dim Line5 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot4 As New dotnetCHARTING.WinForms.Hotspot
        Dim Label2 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot5 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow2 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation2 As New dotnetCHARTING.WinForms.Truncation
        Dim Background5 As New dotnetCHARTING.WinForms.Background
        Dim LegendEntry3 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background6 As New dotnetCHARTING.WinForms.Background
        Dim Line6 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot6 As New dotnetCHARTING.WinForms.Hotspot
        Dim Label3 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot7 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow3 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation3 As New dotnetCHARTING.WinForms.Truncation
        Dim Line7 As New dotnetCHARTING.WinForms.Line
        Dim Line8 As New dotnetCHARTING.WinForms.Line
        Dim Shadow4 As New dotnetCHARTING.WinForms.Shadow
        Dim Line9 As New dotnetCHARTING.WinForms.Line
        Dim Shadow5 As New dotnetCHARTING.WinForms.Shadow
        Dim Box1 As New dotnetCHARTING.WinForms.Box
        Dim Background7 As New dotnetCHARTING.WinForms.Background
        Dim Background8 As New dotnetCHARTING.WinForms.Background
        Dim Label4 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot8 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow6 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation4 As New dotnetCHARTING.WinForms.Truncation
        Dim Line10 As New dotnetCHARTING.WinForms.Line
        Dim Label5 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot9 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow7 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation5 As New dotnetCHARTING.WinForms.Truncation
        Dim Line11 As New dotnetCHARTING.WinForms.Line
        Dim Shadow8 As New dotnetCHARTING.WinForms.Shadow
        Dim Axis1 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick1 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line12 As New dotnetCHARTING.WinForms.Line
        Dim Line13 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced1 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange1 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line14 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced2 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick2 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line15 As New dotnetCHARTING.WinForms.Line
        Dim Line16 As New dotnetCHARTING.WinForms.Line
        Dim Axis2 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick3 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line17 As New dotnetCHARTING.WinForms.Line
        Dim Line18 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced3 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange2 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line19 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced4 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick4 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line20 As New dotnetCHARTING.WinForms.Line
        Dim Line21 As New dotnetCHARTING.WinForms.Line
        Dim Axis3 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick5 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line22 As New dotnetCHARTING.WinForms.Line
        Dim Line23 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced5 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange3 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line24 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced6 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick6 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line25 As New dotnetCHARTING.WinForms.Line
        Dim Line26 As New dotnetCHARTING.WinForms.Line
        Dim Element2 As New dotnetCHARTING.WinForms.Element
        Dim SubValue2 As New dotnetCHARTING.WinForms.SubValue
        Dim Line27 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot10 As New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry4 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background9 As New dotnetCHARTING.WinForms.Background
        Dim Line28 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot11 As New dotnetCHARTING.WinForms.Hotspot
        Dim Line29 As New dotnetCHARTING.WinForms.Line
        Dim SmartLabel1 As New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot12 As New dotnetCHARTING.WinForms.Hotspot
        Dim Line30 As New dotnetCHARTING.WinForms.Line
        Dim Shadow9 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation6 As New dotnetCHARTING.WinForms.Truncation
        Dim Shadow10 As New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot13 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow11 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation7 As New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea2 As New dotnetCHARTING.WinForms.ChartArea
        Dim Background10 As New dotnetCHARTING.WinForms.Background
        Dim Element3 As New dotnetCHARTING.WinForms.Element
        Dim SubValue3 As New dotnetCHARTING.WinForms.SubValue
        Dim Line31 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot14 As New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry5 As New dotnetCHARTING.WinForms.LegendEntry
        Dim Background11 As New dotnetCHARTING.WinForms.Background
        Dim Line32 As New dotnetCHARTING.WinForms.Line
        Dim Hotspot15 As New dotnetCHARTING.WinForms.Hotspot
        Dim Line33 As New dotnetCHARTING.WinForms.Line
        Dim Line34 As New dotnetCHARTING.WinForms.Line
        Dim Label6 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot16 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow12 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation8 As New dotnetCHARTING.WinForms.Truncation
        Dim Line35 As New dotnetCHARTING.WinForms.Line
        Dim Shadow13 As New dotnetCHARTING.WinForms.Shadow
        Dim Box2 As New dotnetCHARTING.WinForms.Box
        Dim Background12 As New dotnetCHARTING.WinForms.Background
        Dim Background13 As New dotnetCHARTING.WinForms.Background
        Dim Label7 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot17 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow14 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation9 As New dotnetCHARTING.WinForms.Truncation
        Dim Line36 As New dotnetCHARTING.WinForms.Line
        Dim Label8 As New dotnetCHARTING.WinForms.Label
        Dim Hotspot18 As New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow15 As New dotnetCHARTING.WinForms.Shadow
        Dim Truncation10 As New dotnetCHARTING.WinForms.Truncation
        Dim Line37 As New dotnetCHARTING.WinForms.Line
        Dim Shadow16 As New dotnetCHARTING.WinForms.Shadow
        Dim Axis4 As New dotnetCHARTING.WinForms.Axis
        Dim AxisTick7 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line38 As New dotnetCHARTING.WinForms.Line
        Dim Line39 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced7 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange4 As New dotnetCHARTING.WinForms.ScaleRange
        Dim Line40 As New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced8 As New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick8 As New dotnetCHARTING.WinForms.AxisTick
        Dim Line41 As New dotnetCHARTING.WinForms.Line
        Dim Line42 As New dotnetCHARTING.WinForms.Line
        ' 
        ' Chart_Ref_EE
        ' 
        Background1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea1.Background = Background1
        ChartArea1.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Line1.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue1.Line = Line1
        SubValue1.Name = ""
        Element1.DefaultSubValue = SubValue1
        Element1.Hotspot = Hotspot1
        Background2.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry1.Background = Background2
        Line2.Color = System.Drawing.Color.Empty
        LegendEntry1.DividerLine = Line2
        LegendEntry1.Hotspot = Hotspot2
        LegendEntry1.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element1.LegendEntry = LegendEntry1
        Element1.Outline = Line3
        Element1.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element1.XAxisTick = Nothing
        Element1.YAxisTick = Nothing
        ChartArea1.DefaultElement = Element1
        Line4.Color = System.Drawing.Color.LightGray
        ChartArea1.InteriorLine = Line4
        Label1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label1.GlowColor = System.Drawing.Color.Empty
        Label1.Hotspot = Hotspot3
        Label1.Shadow = Shadow1
        Label1.Truncation = Truncation1
        Label1.Type = dotnetCHARTING.WinForms.LabelType.Normal
        ChartArea1.Label = Label1
        Background3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background3.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox1.Background = Background3
        LegendBox1.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Background4.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry2.Background = Background4
        Line5.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line5
        LegendEntry2.Hotspot = Hotspot4
        Label2.GlowColor = System.Drawing.Color.Empty
        Label2.Hotspot = Hotspot5
        Label2.Shadow = Shadow2
        Label2.Truncation = Truncation2
        Label2.Type = dotnetCHARTING.WinForms.LabelType.Normal
        LegendEntry2.LabelStyle = Label2
        LegendEntry2.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        LegendBox1.DefaultEntry = LegendEntry2
        Background5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox1.HeaderBackground = Background5
        Background6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry3.Background = Background6
        Line6.Color = System.Drawing.Color.Gray
        LegendEntry3.DividerLine = Line6
        LegendEntry3.Hotspot = Hotspot6
        LegendEntry3.Name = "Name"
        LegendEntry3.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        LegendEntry3.SortOrder = -1
        LegendEntry3.Value = "Value"
        LegendEntry3.Visible = False
        LegendBox1.HeaderEntry = LegendEntry3
        Label3.GlowColor = System.Drawing.Color.Empty
        Label3.Hotspot = Hotspot7
        Label3.Shadow = Shadow3
        Label3.Truncation = Truncation3
        Label3.Type = dotnetCHARTING.WinForms.LabelType.Normal
        LegendBox1.HeaderLabel = Label3
        Line7.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox1.InteriorLine = Line7
        LegendBox1.LabelStyle = Label2
        Line8.Color = System.Drawing.Color.Gray
        LegendBox1.Line = Line8
        LegendBox1.Padding = 4
        LegendBox1.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
        LegendBox1.Shadow = Shadow4
        LegendBox1.Visible = True
        ChartArea1.LegendBox = LegendBox1
        Line9.Color = System.Drawing.Color.Gray
        ChartArea1.Line = Line9
        ChartArea1.Shadow = Shadow5
        ChartArea1.StartDateOfYear = New Date(CType(0, Long))
        Background7.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box1.Background = Background7
        Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box1.HeaderBackground = Background8
        Label4.GlowColor = System.Drawing.Color.Empty
        Label4.Hotspot = Hotspot8
        Label4.Shadow = Shadow6
        Label4.Truncation = Truncation4
        Label4.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Box1.HeaderLabel = Label4
        Line10.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box1.InteriorLine = Line10
        Label5.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label5.GlowColor = System.Drawing.Color.Empty
        Label5.Hotspot = Hotspot9
        Label5.Shadow = Shadow7
        Label5.Truncation = Truncation5
        Label5.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Box1.Label = Label5
        Line11.Color = System.Drawing.Color.Gray
        Box1.Line = Line11
        Box1.Position = Nothing
        Box1.Shadow = Shadow8
        Box1.Visible = True
        ChartArea1.TitleBox = Box1
        Line12.Color = System.Drawing.Color.LightGray
        AxisTick1.GridLine = Line12
        Line13.Length = 3
        AxisTick1.Line = Line13
        Axis1.DefaultTick = AxisTick1
        Axis1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        Axis1.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        Axis1.LabelMarker = Nothing
        TimeIntervalAdvanced1.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis1.ScaleRange = ScaleRange1
        Axis1.SmartScaleBreakLimit = 2
        Axis1.TickLabelSeparatorLine = Line14
        Axis1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        TimeIntervalAdvanced2.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced2.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.TimeIntervalAdvanced = TimeIntervalAdvanced2
        Line15.Color = System.Drawing.Color.Red
        AxisTick2.GridLine = Line15
        Line16.Length = 3
        AxisTick2.Line = Line16
        Axis1.ZeroTick = AxisTick2
        ChartArea1.XAxis = Axis1
        Line17.Color = System.Drawing.Color.LightGray
        AxisTick3.GridLine = Line17
        Line18.Length = 3
        AxisTick3.Line = Line18
        Axis2.DefaultTick = AxisTick3
        Axis2.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        Axis2.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        Axis2.LabelMarker = Nothing
        TimeIntervalAdvanced3.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced3.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.MinorTimeIntervalAdvanced = TimeIntervalAdvanced3
        Axis2.ScaleRange = ScaleRange2
        Axis2.SmartScaleBreakLimit = 2
        Axis2.TickLabelSeparatorLine = Line19
        Axis2.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        TimeIntervalAdvanced4.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced4.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.TimeIntervalAdvanced = TimeIntervalAdvanced4
        Line20.Color = System.Drawing.Color.Red
        AxisTick4.GridLine = Line20
        Line21.Length = 3
        AxisTick4.Line = Line21
        Axis2.ZeroTick = AxisTick4
        ChartArea1.YAxis = Axis2
        Me.Chart_Ref_EE.ChartArea = ChartArea1
        Me.Chart_Ref_EE.DataGrid = Nothing
        Line22.Color = System.Drawing.Color.LightGray
        AxisTick5.GridLine = Line22
        Line23.Length = 3
        AxisTick5.Line = Line23
        Axis3.DefaultTick = AxisTick5
        Axis3.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        Axis3.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        Axis3.LabelMarker = Nothing
        TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
        Axis3.ScaleRange = ScaleRange3
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line24
        Axis3.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.TimeIntervalAdvanced = TimeIntervalAdvanced6
        Line25.Color = System.Drawing.Color.Red
        AxisTick6.GridLine = Line25
        Line26.Length = 3
        AxisTick6.Line = Line26
        Axis3.ZeroTick = AxisTick6
        Me.Chart_Ref_EE.DefaultAxis = Axis3
        Me.Chart_Ref_EE.DefaultCultureName = ""
        SubValue2.Line = Line27
        SubValue2.Name = ""
        Element2.DefaultSubValue = SubValue2
        Element2.Hotspot = Hotspot10
        Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry4.Background = Background9
        Line28.Color = System.Drawing.Color.Empty
        LegendEntry4.DividerLine = Line28
        LegendEntry4.Hotspot = Hotspot11
        LegendEntry4.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element2.LegendEntry = LegendEntry4
        Element2.Outline = Line29
        Element2.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot12
        SmartLabel1.Line = Line30
        SmartLabel1.Shadow = Shadow9
        SmartLabel1.Truncation = Truncation6
        SmartLabel1.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Element2.SmartLabel = SmartLabel1
        Element2.XAxisTick = Nothing
        Element2.YAxisTick = Nothing
        Me.Chart_Ref_EE.DefaultElement = Element2
        Me.Chart_Ref_EE.DefaultShadow = Shadow10
        Me.Chart_Ref_EE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Ref_EE.FunnelNozzleWidthPercentage = 35
        Me.Chart_Ref_EE.Location = New System.Drawing.Point(3, 21)
        Me.Chart_Ref_EE.Name = "Chart_Ref_EE"
        Me.Chart_Ref_EE.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_Ref_EE.NoDataLabel.Hotspot = Hotspot13
        Me.Chart_Ref_EE.NoDataLabel.Shadow = Shadow11
        Me.Chart_Ref_EE.NoDataLabel.Text = "No Data"
        Me.Chart_Ref_EE.NoDataLabel.Truncation = Truncation7
        Me.Chart_Ref_EE.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Me.Chart_Ref_EE.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_Ref_EE.Size = New System.Drawing.Size(694, 121)
        Me.Chart_Ref_EE.SmartLabelLine = Line30
        Me.Chart_Ref_EE.SpacingPercentageNested = 4
        Me.Chart_Ref_EE.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_Ref_EE.TabIndex = 0
        Me.Chart_Ref_EE.TempDirectory = "C:\Dokumente und Einstellungen\Anwender\Lokale Einstellungen\Temp\"
        Me.Chart_Ref_EE.ToolTipTemplate = ""
        Background10.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea2.Background = Background10
        ChartArea2.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue3.Line = Line31
        SubValue3.Name = ""
        Element3.DefaultSubValue = SubValue3
        Element3.Hotspot = Hotspot14
        Background11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry5.Background = Background11
        Line32.Color = System.Drawing.Color.Empty
        LegendEntry5.DividerLine = Line32
        LegendEntry5.Hotspot = Hotspot15
        LegendEntry5.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element3.LegendEntry = LegendEntry5
        Element3.Outline = Line33
        Element3.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element3.XAxisTick = Nothing
        Element3.YAxisTick = Nothing
        ChartArea2.DefaultElement = Element3
        Line34.Color = System.Drawing.Color.LightGray
        ChartArea2.InteriorLine = Line34
        Label6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label6.GlowColor = System.Drawing.Color.Empty
        Label6.Hotspot = Hotspot16
        Label6.Shadow = Shadow12
        Label6.Truncation = Truncation8
        Label6.Type = dotnetCHARTING.WinForms.LabelType.Normal
        ChartArea2.Label = Label6
        ChartArea2.LegendBox = Nothing
        Line35.Color = System.Drawing.Color.Gray
        ChartArea2.Line = Line35
        ChartArea2.Shadow = Shadow13
        ChartArea2.StartDateOfYear = New Date(CType(0, Long))
        Background12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box2.Background = Background12
        Background13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box2.HeaderBackground = Background13
        Label7.GlowColor = System.Drawing.Color.Empty
        Label7.Hotspot = Hotspot17
        Label7.Shadow = Shadow14
        Label7.Truncation = Truncation9
        Label7.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Box2.HeaderLabel = Label7
        Line36.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line36
        Label8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label8.GlowColor = System.Drawing.Color.Empty
        Label8.Hotspot = Hotspot18
        Label8.Shadow = Shadow15
        Label8.Truncation = Truncation10
        Label8.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Box2.Label = Label8
        Line37.Color = System.Drawing.Color.Gray
        Box2.Line = Line37
        Box2.Position = Nothing
        Box2.Shadow = Shadow16
        Box2.Visible = True
        ChartArea2.TitleBox = Box2
        ChartArea2.XAxis = Axis1
        Line38.Color = System.Drawing.Color.LightGray
        AxisTick7.GridLine = Line38
        Line39.Length = 3
        AxisTick7.Line = Line39
        Axis4.DefaultTick = AxisTick7
        Axis4.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        Axis4.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        Axis4.LabelMarker = Nothing
        TimeIntervalAdvanced7.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced7.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced7
        Axis4.ScaleRange = ScaleRange4
        Axis4.SmartScaleBreakLimit = 2
        Axis4.TickLabelSeparatorLine = Line40
        Axis4.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Minutes
        TimeIntervalAdvanced8.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.TimeIntervalAdvanced = TimeIntervalAdvanced8
        Line41.Color = System.Drawing.Color.Red
        AxisTick8.GridLine = Line41
        Line42.Length = 3
        AxisTick8.Line = Line42
        Axis4.ZeroTick = AxisTick8
        ChartArea2.YAxis = Axis4
        Me.Chart_Ref_EE.VolumeArea = ChartArea2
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
