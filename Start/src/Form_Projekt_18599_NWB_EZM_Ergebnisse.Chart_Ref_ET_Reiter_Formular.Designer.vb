Partial Class Form_Projekt_18599_NWB_EZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart6()
		Dim ChartArea4 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
		Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Element4 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
		Dim SubValue4 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
		Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow4 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim LegendBox4 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
		Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Background11 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim LegendEntry6 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Box2 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
		Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Background14 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Axis4 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim ScaleRange5 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Axis5 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick7 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line38 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced7 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim ScaleRange6 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line39 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced8 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Axis7 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick11 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line58 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line59 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced11 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim ScaleRange8 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line60 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced12 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick12 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line61 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line62 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Element5 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
		Dim SubValue5 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
		Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim LegendEntry7 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background15 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line43 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line44 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim SmartLabel5 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
		Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line45 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Hotspot19 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim ChartArea5 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
		Dim Background16 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Element6 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
		Dim SubValue6 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
		Dim Line46 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot20 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim LegendEntry8 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background17 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line47 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot21 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line48 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line49 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label9 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot22 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation11 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line50 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Box3 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
		Dim Background18 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Background19 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Label10 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot23 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow17 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation12 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line51 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label11 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot24 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow18 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation13 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line52 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow19 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Axis6 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick9 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line53 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line54 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced9 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim ScaleRange7 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line55 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced10 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick10 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line56 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line57 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Background7.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
		Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		ChartArea4.Background = Background7
		ChartArea4.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
		Line21.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
		SubValue4.Line = Line21
		SubValue4.Name = ""
		Element4.DefaultSubValue = SubValue4
		Element4.Hotspot = Hotspot7
		Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry4.Background = Background8
		Line22.Color = System.Drawing.Color.Empty
		LegendEntry4.DividerLine = Line22
		LegendEntry4.Hotspot = Hotspot8
		LegendEntry4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		Element4.LegendEntry = LegendEntry4
		Element4.Outline = Line23
		Element4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		Element4.XAxisTick = Nothing
		Element4.YAxisTick = Nothing
		ChartArea4.DefaultElement = Element4
		Line24.Color = System.Drawing.Color.LightGray
		ChartArea4.InteriorLine = Line24
		Label4.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Label4.GlowColor = System.Drawing.Color.Empty
		Label4.Hotspot = Hotspot9
		Label4.Shadow = Shadow4
		Label4.Truncation = Truncation4
		Label4.Type = dotnetCHARTING.WinForms.LabelType.Regular
		ChartArea4.Label = Label4
		Background9.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
		Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendBox4.Background = Background9
		LegendBox4.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
		Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry5.Background = Background10
		Line25.Color = System.Drawing.Color.Empty
		LegendEntry5.DividerLine = Line25
		LegendEntry5.Hotspot = Hotspot10
		Label5.GlowColor = System.Drawing.Color.Empty
		Label5.Hotspot = Hotspot11
		Label5.Shadow = Shadow5
		Label5.Truncation = Truncation5
		Label5.Type = dotnetCHARTING.WinForms.LabelType.Regular
		LegendEntry5.LabelStyle = Label5
		LegendEntry5.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		LegendBox4.DefaultEntry = LegendEntry5
		Background11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendBox4.HeaderBackground = Background11
		Background12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry6.Background = Background12
		Line26.Color = System.Drawing.Color.Gray
		LegendEntry6.DividerLine = Line26
		LegendEntry6.Hotspot = Hotspot12
		LegendEntry6.Name = "Name"
		LegendEntry6.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		LegendEntry6.SortOrder = -1
		LegendEntry6.Value = "Value"
		LegendEntry6.Visible = False
		LegendBox4.HeaderEntry = LegendEntry6
		Label6.GlowColor = System.Drawing.Color.Empty
		Label6.Hotspot = Hotspot13
		Label6.Shadow = Shadow6
		Label6.Truncation = Truncation6
		Label6.Type = dotnetCHARTING.WinForms.LabelType.Regular
		LegendBox4.HeaderLabel = Label6
		Line27.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		LegendBox4.InteriorLine = Line27
		LegendBox4.LabelStyle = Label5
		Line28.Color = System.Drawing.Color.Gray
		LegendBox4.Line = Line28
		LegendBox4.Padding = 4
		LegendBox4.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
		LegendBox4.Shadow = Shadow7
		LegendBox4.Visible = True
		ChartArea4.LegendBox = LegendBox4
		Line29.Color = System.Drawing.Color.Gray
		ChartArea4.Line = Line29
		ChartArea4.Shadow = Shadow8
		ChartArea4.StartDateOfYear = New Date(CType(0, Long))
		Background13.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
		Background13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box2.Background = Background13
		Background14.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box2.HeaderBackground = Background14
		Label7.GlowColor = System.Drawing.Color.Empty
		Label7.Hotspot = Hotspot14
		Label7.Shadow = Shadow9
		Label7.Truncation = Truncation7
		Label7.Type = dotnetCHARTING.WinForms.LabelType.Regular
		Box2.HeaderLabel = Label7
		Line30.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Box2.InteriorLine = Line30
		Label8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
		Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Label8.GlowColor = System.Drawing.Color.Empty
		Label8.Hotspot = Hotspot15
		Label8.Shadow = Shadow10
		Label8.Truncation = Truncation8
		Label8.Type = dotnetCHARTING.WinForms.LabelType.Regular
		Box2.Label = Label8
		Line31.Color = System.Drawing.Color.Gray
		Box2.Line = Line31
		Box2.Position = Nothing
		Box2.Shadow = Shadow11
		Box2.Visible = True
		ChartArea4.TitleBox = Box2
		Line32.Color = System.Drawing.Color.LightGray
		AxisTick5.GridLine = Line32
		Line33.Length = 3
		AxisTick5.Line = Line33
		Axis4.DefaultTick = AxisTick5
		Axis4.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
		Axis4.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
		Axis4.LabelMarker = Nothing
		TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
		Axis4.ScaleRange = ScaleRange5
		Axis4.SmartScaleBreakLimit = 2
		Axis4.TickLabelSeparatorLine = Line34
		Axis4.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis4.TimeIntervalAdvanced = TimeIntervalAdvanced6
		Line35.Color = System.Drawing.Color.Red
		AxisTick6.GridLine = Line35
		Line36.Length = 3
		AxisTick6.Line = Line36
		Axis4.ZeroTick = AxisTick6
		ChartArea4.XAxis = Axis4
		Line37.Color = System.Drawing.Color.LightGray
		AxisTick7.GridLine = Line37
		Line38.Length = 3
		AxisTick7.Line = Line38
		Axis5.DefaultTick = AxisTick7
		Axis5.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
		Axis5.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
		Axis5.LabelMarker = Nothing
		TimeIntervalAdvanced7.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced7.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis5.MinorTimeIntervalAdvanced = TimeIntervalAdvanced7
		Axis5.ScaleRange = ScaleRange6
		Axis5.SmartScaleBreakLimit = 2
		Axis5.TickLabelSeparatorLine = Line39
		Axis5.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced8.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis5.TimeIntervalAdvanced = TimeIntervalAdvanced8
		Line40.Color = System.Drawing.Color.Red
		AxisTick8.GridLine = Line40
		Line41.Length = 3
		AxisTick8.Line = Line41
		Axis5.ZeroTick = AxisTick8
		ChartArea4.YAxis = Axis5
		Chart_Ref_ET.ChartArea = ChartArea4
		Chart_Ref_ET.DataGrid = Nothing
		Line58.Color = System.Drawing.Color.LightGray
		AxisTick11.GridLine = Line58
		Line59.Length = 3
		AxisTick11.Line = Line59
		Axis7.DefaultTick = AxisTick11
		Axis7.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
		Axis7.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
		Axis7.LabelMarker = Nothing
		TimeIntervalAdvanced11.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced11.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis7.MinorTimeIntervalAdvanced = TimeIntervalAdvanced11
		Axis7.ScaleRange = ScaleRange8
		Axis7.SmartScaleBreakLimit = 2
		Axis7.TickLabelSeparatorLine = Line60
		Axis7.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced12.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced12.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis7.TimeIntervalAdvanced = TimeIntervalAdvanced12
		Line61.Color = System.Drawing.Color.Red
		AxisTick12.GridLine = Line61
		Line62.Length = 3
		AxisTick12.Line = Line62
		Axis7.ZeroTick = AxisTick12
		Chart_Ref_ET.DefaultAxis = Axis7
		Chart_Ref_ET.DefaultCultureName = ""
		SubValue5.Line = Line42
		SubValue5.Name = ""
		Element5.DefaultSubValue = SubValue5
		Element5.Hotspot = Hotspot16
		Background15.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry7.Background = Background15
		Line43.Color = System.Drawing.Color.Empty
		LegendEntry7.DividerLine = Line43
		LegendEntry7.Hotspot = Hotspot17
		LegendEntry7.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		Element5.LegendEntry = LegendEntry7
		Element5.Outline = Line44
		Element5.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		SmartLabel5.Color = System.Drawing.Color.Empty
		SmartLabel5.GlowColor = System.Drawing.Color.Empty
		SmartLabel5.Hotspot = Hotspot18
		SmartLabel5.Line = Line45
		SmartLabel5.Shadow = Shadow12
		SmartLabel5.Truncation = Truncation9
		SmartLabel5.Type = dotnetCHARTING.WinForms.LabelType.Regular
		Element5.SmartLabel = SmartLabel5
		Element5.XAxisTick = Nothing
		Element5.YAxisTick = Nothing
		Chart_Ref_ET.DefaultElement = Element5
		Chart_Ref_ET.DefaultShadow = Shadow13
		Chart_Ref_ET.Dock = System.Windows.Forms.DockStyle.Fill
		Chart_Ref_ET.FunnelNozzleWidthPercentage = 35
		Chart_Ref_ET.Location = New System.Drawing.Point(3, 21)
		Chart_Ref_ET.Name = "Chart_Ref_ET"
		Chart_Ref_ET.NoDataLabel.GlowColor = System.Drawing.Color.Empty
		Chart_Ref_ET.NoDataLabel.Hotspot = Hotspot19
		Chart_Ref_ET.NoDataLabel.Shadow = Shadow14
		Chart_Ref_ET.NoDataLabel.Text = "No Data"
		Chart_Ref_ET.NoDataLabel.Truncation = Truncation10
		Chart_Ref_ET.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Regular
		Chart_Ref_ET.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
		Chart_Ref_ET.Size = New System.Drawing.Size(768, 189)
		Chart_Ref_ET.SmartLabelLine = Line45
		Chart_Ref_ET.SpacingPercentageNested = 4
		Chart_Ref_ET.StartDateOfYear = New Date(CType(0, Long))
		Chart_Ref_ET.TabIndex = 0
		Chart_Ref_ET.TempDirectory = "C:\Dokumente und Einstellungen\Anwender\Lokale Einstellungen\Temp\"
		Chart_Ref_ET.ToolTipTemplate = ""
		Background16.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
		Background16.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		ChartArea5.Background = Background16
		ChartArea5.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
		SubValue6.Line = Line46
		SubValue6.Name = ""
		Element6.DefaultSubValue = SubValue6
		Element6.Hotspot = Hotspot20
		Background17.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry8.Background = Background17
		Line47.Color = System.Drawing.Color.Empty
		LegendEntry8.DividerLine = Line47
		LegendEntry8.Hotspot = Hotspot21
		LegendEntry8.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		Element6.LegendEntry = LegendEntry8
		Element6.Outline = Line48
		Element6.ShapeType = dotnetCHARTING.WinForms.ShapeType.Box
		Element6.XAxisTick = Nothing
		Element6.YAxisTick = Nothing
		ChartArea5.DefaultElement = Element6
		Line49.Color = System.Drawing.Color.LightGray
		ChartArea5.InteriorLine = Line49
		Label9.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Label9.GlowColor = System.Drawing.Color.Empty
		Label9.Hotspot = Hotspot22
		Label9.Shadow = Shadow15
		Label9.Truncation = Truncation11
		Label9.Type = dotnetCHARTING.WinForms.LabelType.Regular
		ChartArea5.Label = Label9
		ChartArea5.LegendBox = Nothing
		Line50.Color = System.Drawing.Color.Gray
		ChartArea5.Line = Line50
		ChartArea5.Shadow = Shadow16
		ChartArea5.StartDateOfYear = New Date(CType(0, Long))
		Background18.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
		Background18.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box3.Background = Background18
		Background19.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box3.HeaderBackground = Background19
		Label10.GlowColor = System.Drawing.Color.Empty
		Label10.Hotspot = Hotspot23
		Label10.Shadow = Shadow17
		Label10.Truncation = Truncation12
		Label10.Type = dotnetCHARTING.WinForms.LabelType.Regular
		Box3.HeaderLabel = Label10
		Line51.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Box3.InteriorLine = Line51
		Label11.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
		Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Label11.GlowColor = System.Drawing.Color.Empty
		Label11.Hotspot = Hotspot24
		Label11.Shadow = Shadow18
		Label11.Truncation = Truncation13
		Label11.Type = dotnetCHARTING.WinForms.LabelType.Regular
		Box3.Label = Label11
		Line52.Color = System.Drawing.Color.Gray
		Box3.Line = Line52
		Box3.Position = Nothing
		Box3.Shadow = Shadow19
		Box3.Visible = True
		ChartArea5.TitleBox = Box3
		ChartArea5.XAxis = Axis4
		Line53.Color = System.Drawing.Color.LightGray
		AxisTick9.GridLine = Line53
		Line54.Length = 3
		AxisTick9.Line = Line54
		Axis6.DefaultTick = AxisTick9
		Axis6.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
		Axis6.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
		Axis6.LabelMarker = Nothing
		TimeIntervalAdvanced9.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced9.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis6.MinorTimeIntervalAdvanced = TimeIntervalAdvanced9
		Axis6.ScaleRange = ScaleRange7
		Axis6.SmartScaleBreakLimit = 2
		Axis6.TickLabelSeparatorLine = Line55
		Axis6.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced10.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced10.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis6.TimeIntervalAdvanced = TimeIntervalAdvanced10
		Line56.Color = System.Drawing.Color.Red
		AxisTick10.GridLine = Line56
		Line57.Length = 3
		AxisTick10.Line = Line57
		Axis6.ZeroTick = AxisTick10
		ChartArea5.YAxis = Axis6
		Chart_Ref_ET.VolumeArea = ChartArea5
		'
		'UltraTabPageControl6
		'
		Me.UltraTabPageControl6.Controls.Add(Me.ListView_Referenzgebaeude)
		Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
		Me.UltraTabPageControl6.Size = New System.Drawing.Size(774, 344)
		'
		'ListView_Referenzgebaeude
		'
		Me.ListView_Referenzgebaeude.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListView_Referenzgebaeude.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView_Referenzgebaeude.FullRowSelect = True
		Me.ListView_Referenzgebaeude.HideSelection = False
		Me.ListView_Referenzgebaeude.Location = New System.Drawing.Point(0, 0)
		Me.ListView_Referenzgebaeude.MultiSelect = False
		Me.ListView_Referenzgebaeude.Name = "ListView_Referenzgebaeude"
		Me.ListView_Referenzgebaeude.Size = New System.Drawing.Size(774, 344)
		Me.ListView_Referenzgebaeude.TabIndex = 6
		Me.ListView_Referenzgebaeude.UseCompatibleStateImageBehavior = False
		Me.ListView_Referenzgebaeude.View = System.Windows.Forms.View.Details
		'
		'UltraTabPageControl1
		'
		Me.UltraTabPageControl1.Controls.Add(Me.Group_Berechnungsergebnisse)
		Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
		Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
		Me.UltraTabPageControl1.Size = New System.Drawing.Size(638, 457)
		'
		'Group_Berechnungsergebnisse
		'
		Me.Group_Berechnungsergebnisse.Controls.Add(Me.ListView_Ergebnisse)
		Me.Group_Berechnungsergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Group_Berechnungsergebnisse.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
		Me.Group_Berechnungsergebnisse.Location = New System.Drawing.Point(0, 0)
		Me.Group_Berechnungsergebnisse.Margin = New System.Windows.Forms.Padding(10)
		Me.Group_Berechnungsergebnisse.Name = "Group_Berechnungsergebnisse"
		Me.Group_Berechnungsergebnisse.Size = New System.Drawing.Size(638, 457)
		Me.Group_Berechnungsergebnisse.TabIndex = 1
		Me.Group_Berechnungsergebnisse.Text = "Berechnungsergebnisse"
		Me.Group_Berechnungsergebnisse.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
		'
		'ListView_Ergebnisse
		'
		Me.ListView_Ergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListView_Ergebnisse.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView_Ergebnisse.ForeColor = System.Drawing.Color.Black
		Me.ListView_Ergebnisse.FullRowSelect = True
		Me.ListView_Ergebnisse.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListView_Ergebnisse.HideSelection = False
		Me.ListView_Ergebnisse.Location = New System.Drawing.Point(3, 21)
		Me.ListView_Ergebnisse.MultiSelect = False
		Me.ListView_Ergebnisse.Name = "ListView_Ergebnisse"
		Me.ListView_Ergebnisse.Size = New System.Drawing.Size(632, 433)
		Me.ListView_Ergebnisse.TabIndex = 56
		Me.ListView_Ergebnisse.UseCompatibleStateImageBehavior = False
		Me.ListView_Ergebnisse.View = System.Windows.Forms.View.Details
		'
		'UltraTabPageControl2
		'
		Me.UltraTabPageControl2.Controls.Add(Me.UltraTabControl_Projekt)
		Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
		Me.UltraTabPageControl2.Size = New System.Drawing.Size(709, 344)
		'
		'UltraTabControl_Projekt
		'
		Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabSharedControlsPage1)
		Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl3)
		Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl5)
		Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl8)
		Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl9)
		Me.UltraTabControl_Projekt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraTabControl_Projekt.Location = New System.Drawing.Point(0, 0)
		Me.UltraTabControl_Projekt.Name = "UltraTabControl_Projekt"
		Me.UltraTabControl_Projekt.SharedControlsPage = Me.UltraTabSharedControlsPage1
		Me.UltraTabControl_Projekt.Size = New System.Drawing.Size(709, 344)
		Me.UltraTabControl_Projekt.TabIndex = 9
		Me.UltraTabControl_Projekt.TabPageMargins.Bottom = 10
		Me.UltraTabControl_Projekt.TabPageMargins.Left = 10
		Me.UltraTabControl_Projekt.TabPageMargins.Right = 10
		Me.UltraTabControl_Projekt.TabPageMargins.Top = 10
		UltraTab8.Key = "PE"
		UltraTab8.TabPage = Me.UltraTabPageControl5
		UltraTab8.Text = "Primärenergie"
		UltraTab1.Key = "EE"
		UltraTab1.TabPage = Me.UltraTabPageControl8
		UltraTab1.Text = "Endenergie"
		UltraTab2.Key = "ET"
		UltraTab2.TabPage = Me.UltraTabPageControl9
		UltraTab2.Text = "Energieträger"
		UltraTab3.Key = "List"
		UltraTab3.TabPage = Me.UltraTabPageControl3
		UltraTab3.Text = "Übersicht"
		Me.UltraTabControl_Projekt.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab8, UltraTab1, UltraTab2, UltraTab3})
		Me.UltraTabControl_Projekt.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
		'
		'UltraTabSharedControlsPage1
		'
		Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
		Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(687, 301)
		'
		'UltraTabPageControl4
		'
		Me.UltraTabPageControl4.Controls.Add(Me.UltraTabControl_Referenzgebaeude)
		Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
		Me.UltraTabPageControl4.Size = New System.Drawing.Size(709, 344)
		'
		'UltraTabControl_Referenzgebaeude
		'
		Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabSharedControlsPage3)
		Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl6)
		Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl7)
		Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl10)
		Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl11)
		Me.UltraTabControl_Referenzgebaeude.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraTabControl_Referenzgebaeude.Location = New System.Drawing.Point(0, 0)
		Me.UltraTabControl_Referenzgebaeude.Name = "UltraTabControl_Referenzgebaeude"
		Me.UltraTabControl_Referenzgebaeude.SharedControlsPage = Me.UltraTabSharedControlsPage3
		Me.UltraTabControl_Referenzgebaeude.Size = New System.Drawing.Size(709, 344)
		Me.UltraTabControl_Referenzgebaeude.TabIndex = 11
		Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Bottom = 10
		Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Left = 10
		Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Right = 10
		Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Top = 10
		UltraTab11.Key = "PE"
		UltraTab11.TabPage = Me.UltraTabPageControl7
		UltraTab11.Text = "Primärenergie"
		UltraTab9.Key = "EE"
		UltraTab9.TabPage = Me.UltraTabPageControl10
		UltraTab9.Text = "Endenergie"
		UltraTab10.Key = "ET"
		UltraTab10.TabPage = Me.UltraTabPageControl11
		UltraTab10.Text = "Energieträger"
		UltraTab4.Key = "List"
		UltraTab4.TabPage = Me.UltraTabPageControl6
		UltraTab4.Text = "Übersicht"
		Me.UltraTabControl_Referenzgebaeude.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab11, UltraTab9, UltraTab10, UltraTab4})
		Me.UltraTabControl_Referenzgebaeude.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
		'
		'UltraTabSharedControlsPage3
		'
		Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
		Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(687, 301)
		'
		'UltraTabControl
		'
		Me.UltraTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
		Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
		Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
		Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
		Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
		Me.UltraTabControl.Name = "UltraTabControl"
		Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage2
		Me.UltraTabControl.Size = New System.Drawing.Size(660, 500)
		Me.UltraTabControl.TabIndex = 8
		Me.UltraTabControl.TabPageMargins.Bottom = 10
		Me.UltraTabControl.TabPageMargins.Left = 10
		Me.UltraTabControl.TabPageMargins.Right = 10
		Me.UltraTabControl.TabPageMargins.Top = 10
		UltraTab5.TabPage = Me.UltraTabPageControl1
		UltraTab5.Text = "Berechnungsergebnisse"
		UltraTab6.TabPage = Me.UltraTabPageControl2
		UltraTab6.Text = "Auswertung Projekt"
		UltraTab7.TabPage = Me.UltraTabPageControl4
		UltraTab7.Text = "Auswertung Referenzgebäude"
		Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5, UltraTab6, UltraTab7})
		Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
		'
		'UltraTabSharedControlsPage2
		'
		Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
		Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(638, 457)
		'
		'Button_OK
		'
		Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_OK.Location = New System.Drawing.Point(562, 12)
		Me.Button_OK.Name = "Button_OK"
		Me.Button_OK.Size = New System.Drawing.Size(110, 31)
		Me.Button_OK.TabIndex = 10
		Me.Button_OK.Text = "OK"
		Me.Button_OK.UseVisualStyleBackColor = True
		'
		'Form_Projekt_18599_NWB_EZM_Ergebnisse
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.AliceBlue
		Me.ClientSize = New System.Drawing.Size(684, 561)
		Me.Controls.Add(Me.Button_OK)
		Me.Controls.Add(Me.UltraTabControl)
		Me.Name = "Form_Projekt_18599_NWB_EZM_Ergebnisse"
		Me.Text = "Form_Allgemeines_Ein_Zonen_Modell_Ergebnisse"
		Me.UltraTabPageControl5.ResumeLayout(False)
		CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_Projekt.ResumeLayout(False)
		CType(Me.Chart_PE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl8.ResumeLayout(False)
		CType(Me.Group_EE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_EE.ResumeLayout(False)
		CType(Me.Chart_EE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl9.ResumeLayout(False)
		CType(Me.Group_ET, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_ET.ResumeLayout(False)
		CType(Me.Chart_ET, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl3.ResumeLayout(False)
		Me.UltraTabPageControl7.ResumeLayout(False)
		CType(Me.Group_Referenzgebaeude, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_Referenzgebaeude.ResumeLayout(False)
		CType(Me.Chart_Ref_PE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl10.ResumeLayout(False)
		CType(Me.Group_Ref_EE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_Ref_EE.ResumeLayout(False)
		CType(Me.Chart_Ref_EE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl11.ResumeLayout(False)
		CType(Me.Group_Ref_ET, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_Ref_ET.ResumeLayout(False)
		CType(Me.Chart_Ref_ET, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl6.ResumeLayout(False)
		Me.UltraTabPageControl1.ResumeLayout(False)
		CType(Me.Group_Berechnungsergebnisse, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_Berechnungsergebnisse.ResumeLayout(False)
		Me.UltraTabPageControl2.ResumeLayout(False)
		CType(Me.UltraTabControl_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabControl_Projekt.ResumeLayout(False)
		Me.UltraTabPageControl4.ResumeLayout(False)
		CType(Me.UltraTabControl_Referenzgebaeude, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabControl_Referenzgebaeude.ResumeLayout(False)
		CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabControl.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub


End Class
