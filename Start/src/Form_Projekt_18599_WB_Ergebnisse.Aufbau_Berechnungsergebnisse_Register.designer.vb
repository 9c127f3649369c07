Partial Class Form_Projekt_18599_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim ChartArea20 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background45 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element39 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue39 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line118 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot39 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry39 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background46 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line119 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot40 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line120 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line121 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label39 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot41 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow39 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation39 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox17 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background47 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry40 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background48 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line122 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot42 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label40 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot43 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow40 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation40 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background49 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry41 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background50 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line123 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot44 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label41 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot45 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow41 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation41 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line124 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line125 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow42 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line126 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow43 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box21 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background51 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background52 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label42 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot46 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow44 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation42 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line127 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label43 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot47 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow45 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation43 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line128 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow46 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis27 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick27 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line129 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line130 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced27 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange27 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line131 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced28 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick28 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line132 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line133 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis28 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick29 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line134 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line135 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced29 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange28 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line136 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced30 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick30 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line137 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line138 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis29 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick31 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line139 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line140 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced31 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange29 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line141 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced32 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick32 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line142 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line143 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element40 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue40 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line144 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot48 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry42 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background53 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line145 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot49 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line146 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel13 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot50 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line147 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow47 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation44 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow48 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot51 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow49 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation45 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea21 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background54 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element41 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue41 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line148 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot52 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry43 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background55 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line149 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot53 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line150 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line151 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label44 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot54 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow50 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation46 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line152 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow51 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box22 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background56 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background57 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label45 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot55 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow52 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation47 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line153 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label46 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot56 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow53 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation48 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line154 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow54 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis30 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick33 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line155 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line156 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced33 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange30 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line157 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced34 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick34 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line158 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line159 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Background45.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background45.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea20.Background = Background45
        ChartArea20.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Line118.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue39.Line = Line118
        SubValue39.Name = ""
        Element39.DefaultSubValue = SubValue39
        Element39.Hotspot = Hotspot39
        Background46.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry39.Background = Background46
        Line119.Color = System.Drawing.Color.Empty
        LegendEntry39.DividerLine = Line119
        LegendEntry39.Hotspot = Hotspot40
        LegendEntry39.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element39.LegendEntry = LegendEntry39
        Element39.Outline = Line120
        Element39.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element39.XAxisTick = Nothing
        Element39.YAxisTick = Nothing
        ChartArea20.DefaultElement = Element39
        Line121.Color = System.Drawing.Color.LightGray
        ChartArea20.InteriorLine = Line121
        Label39.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label39.GlowColor = System.Drawing.Color.Empty
        Label39.Hotspot = Hotspot41
        Label39.Shadow = Shadow39
        Label39.Truncation = Truncation39
        Label39.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea20.Label = Label39
        Background47.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background47.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox17.Background = Background47
        LegendBox17.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Background48.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry40.Background = Background48
        Line122.Color = System.Drawing.Color.Empty
        LegendEntry40.DividerLine = Line122
        LegendEntry40.Hotspot = Hotspot42
        Label40.GlowColor = System.Drawing.Color.Empty
        Label40.Hotspot = Hotspot43
        Label40.Shadow = Shadow40
        Label40.Truncation = Truncation40
        Label40.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendEntry40.LabelStyle = Label40
        LegendEntry40.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendBox17.DefaultEntry = LegendEntry40
        Background49.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox17.HeaderBackground = Background49
        Background50.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry41.Background = Background50
        Line123.Color = System.Drawing.Color.Gray
        LegendEntry41.DividerLine = Line123
        LegendEntry41.Hotspot = Hotspot44
        LegendEntry41.Name = "Name"
        LegendEntry41.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendEntry41.SortOrder = -1
        LegendEntry41.Value = "Value"
        LegendEntry41.Visible = False
        LegendBox17.HeaderEntry = LegendEntry41
        Label41.GlowColor = System.Drawing.Color.Empty
        Label41.Hotspot = Hotspot45
        Label41.Shadow = Shadow41
        Label41.Truncation = Truncation41
        Label41.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendBox17.HeaderLabel = Label41
        Line124.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox17.InteriorLine = Line124
        LegendBox17.LabelStyle = Label40
        Line125.Color = System.Drawing.Color.Gray
        LegendBox17.Line = Line125
        LegendBox17.Padding = 4
        LegendBox17.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
        LegendBox17.Shadow = Shadow42
        LegendBox17.Visible = True
        ChartArea20.LegendBox = LegendBox17
        Line126.Color = System.Drawing.Color.Gray
        ChartArea20.Line = Line126
        ChartArea20.Shadow = Shadow43
        ChartArea20.StartDateOfYear = New Date(CType(0, Long))
        Background51.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background51.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box21.Background = Background51
        Background52.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box21.HeaderBackground = Background52
        Label42.GlowColor = System.Drawing.Color.Empty
        Label42.Hotspot = Hotspot46
        Label42.Shadow = Shadow44
        Label42.Truncation = Truncation42
        Label42.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box21.HeaderLabel = Label42
        Line127.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box21.InteriorLine = Line127
        Label43.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label43.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label43.GlowColor = System.Drawing.Color.Empty
        Label43.Hotspot = Hotspot47
        Label43.Shadow = Shadow45
        Label43.Truncation = Truncation43
        Label43.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box21.Label = Label43
        Line128.Color = System.Drawing.Color.Gray
        Box21.Line = Line128
        Box21.Position = Nothing
        Box21.Shadow = Shadow46
        Box21.Visible = True
        ChartArea20.TitleBox = Box21
        Line129.Color = System.Drawing.Color.LightGray
        AxisTick27.GridLine = Line129
        Line130.Length = 3
        AxisTick27.Line = Line130
        Axis27.DefaultTick = AxisTick27
        Axis27.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis27.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis27.LabelMarker = Nothing
        TimeIntervalAdvanced27.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced27.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis27.MinorTimeIntervalAdvanced = TimeIntervalAdvanced27
        Axis27.ScaleRange = ScaleRange27
        Axis27.SmartScaleBreakLimit = 2
        Axis27.TickLabelSeparatorLine = Line131
        Axis27.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced28.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced28.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis27.TimeIntervalAdvanced = TimeIntervalAdvanced28
        Line132.Color = System.Drawing.Color.Red
        AxisTick28.GridLine = Line132
        Line133.Length = 3
        AxisTick28.Line = Line133
        Axis27.ZeroTick = AxisTick28
        ChartArea20.XAxis = Axis27
        Line134.Color = System.Drawing.Color.LightGray
        AxisTick29.GridLine = Line134
        Line135.Length = 3
        AxisTick29.Line = Line135
        Axis28.DefaultTick = AxisTick29
        Axis28.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis28.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis28.LabelMarker = Nothing
        TimeIntervalAdvanced29.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced29.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis28.MinorTimeIntervalAdvanced = TimeIntervalAdvanced29
        Axis28.ScaleRange = ScaleRange28
        Axis28.SmartScaleBreakLimit = 2
        Axis28.TickLabelSeparatorLine = Line136
        Axis28.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced30.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced30.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis28.TimeIntervalAdvanced = TimeIntervalAdvanced30
        Line137.Color = System.Drawing.Color.Red
        AxisTick30.GridLine = Line137
        Line138.Length = 3
        AxisTick30.Line = Line138
        Axis28.ZeroTick = AxisTick30
        ChartArea20.YAxis = Axis28
        Me.Chart_Ref_ET.ChartArea = ChartArea20
        Me.Chart_Ref_ET.DataGrid = Nothing
        Line139.Color = System.Drawing.Color.LightGray
        AxisTick31.GridLine = Line139
        Line140.Length = 3
        AxisTick31.Line = Line140
        Axis29.DefaultTick = AxisTick31
        Axis29.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis29.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis29.LabelMarker = Nothing
        TimeIntervalAdvanced31.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced31.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis29.MinorTimeIntervalAdvanced = TimeIntervalAdvanced31
        Axis29.ScaleRange = ScaleRange29
        Axis29.SmartScaleBreakLimit = 2
        Axis29.TickLabelSeparatorLine = Line141
        Axis29.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced32.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced32.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis29.TimeIntervalAdvanced = TimeIntervalAdvanced32
        Line142.Color = System.Drawing.Color.Red
        AxisTick32.GridLine = Line142
        Line143.Length = 3
        AxisTick32.Line = Line143
        Axis29.ZeroTick = AxisTick32
        Me.Chart_Ref_ET.DefaultAxis = Axis29
        Me.Chart_Ref_ET.DefaultCultureName = ""
        SubValue40.Line = Line144
        SubValue40.Name = ""
        Element40.DefaultSubValue = SubValue40
        Element40.Hotspot = Hotspot48
        Background53.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry42.Background = Background53
        Line145.Color = System.Drawing.Color.Empty
        LegendEntry42.DividerLine = Line145
        LegendEntry42.Hotspot = Hotspot49
        LegendEntry42.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element40.LegendEntry = LegendEntry42
        Element40.Outline = Line146
        Element40.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        SmartLabel13.Color = System.Drawing.Color.Empty
        SmartLabel13.GlowColor = System.Drawing.Color.Empty
        SmartLabel13.Hotspot = Hotspot50
        SmartLabel13.Line = Line147
        SmartLabel13.Shadow = Shadow47
        SmartLabel13.Truncation = Truncation44
        SmartLabel13.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Element40.SmartLabel = SmartLabel13
        Element40.XAxisTick = Nothing
        Element40.YAxisTick = Nothing
        Me.Chart_Ref_ET.DefaultElement = Element40
        Me.Chart_Ref_ET.DefaultShadow = Shadow48
        Me.Chart_Ref_ET.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Ref_ET.FunnelNozzleWidthPercentage = CType(35, Short)
        Me.Chart_Ref_ET.Location = New System.Drawing.Point(3, 21)
        Me.Chart_Ref_ET.Name = "Chart_Ref_ET"
        Me.Chart_Ref_ET.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_Ref_ET.NoDataLabel.Hotspot = Hotspot51
        Me.Chart_Ref_ET.NoDataLabel.Shadow = Shadow49
        Me.Chart_Ref_ET.NoDataLabel.Text = "No Data"
        Me.Chart_Ref_ET.NoDataLabel.Truncation = Truncation45
        Me.Chart_Ref_ET.NoDataLabel.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart_Ref_ET.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_Ref_ET.Size = New System.Drawing.Size(768, 309)
        Me.Chart_Ref_ET.SmartLabelLine = Line147
        Me.Chart_Ref_ET.SpacingPercentageNested = CType(4, Short)
        Me.Chart_Ref_ET.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_Ref_ET.TabIndex = 0
        Me.Chart_Ref_ET.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
        Me.Chart_Ref_ET.ToolTipTemplate = ""
        Background54.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background54.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea21.Background = Background54
        ChartArea21.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue41.Line = Line148
        SubValue41.Name = ""
        Element41.DefaultSubValue = SubValue41
        Element41.Hotspot = Hotspot52
        Background55.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry43.Background = Background55
        Line149.Color = System.Drawing.Color.Empty
        LegendEntry43.DividerLine = Line149
        LegendEntry43.Hotspot = Hotspot53
        LegendEntry43.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element41.LegendEntry = LegendEntry43
        Element41.Outline = Line150
        Element41.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element41.XAxisTick = Nothing
        Element41.YAxisTick = Nothing
        ChartArea21.DefaultElement = Element41
        Line151.Color = System.Drawing.Color.LightGray
        ChartArea21.InteriorLine = Line151
        Label44.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label44.GlowColor = System.Drawing.Color.Empty
        Label44.Hotspot = Hotspot54
        Label44.Shadow = Shadow50
        Label44.Truncation = Truncation46
        Label44.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea21.Label = Label44
        ChartArea21.LegendBox = Nothing
        Line152.Color = System.Drawing.Color.Gray
        ChartArea21.Line = Line152
        ChartArea21.Shadow = Shadow51
        ChartArea21.StartDateOfYear = New Date(CType(0, Long))
        Background56.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background56.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box22.Background = Background56
        Background57.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box22.HeaderBackground = Background57
        Label45.GlowColor = System.Drawing.Color.Empty
        Label45.Hotspot = Hotspot55
        Label45.Shadow = Shadow52
        Label45.Truncation = Truncation47
        Label45.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box22.HeaderLabel = Label45
        Line153.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box22.InteriorLine = Line153
        Label46.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label46.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label46.GlowColor = System.Drawing.Color.Empty
        Label46.Hotspot = Hotspot56
        Label46.Shadow = Shadow53
        Label46.Truncation = Truncation48
        Label46.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box22.Label = Label46
        Line154.Color = System.Drawing.Color.Gray
        Box22.Line = Line154
        Box22.Position = Nothing
        Box22.Shadow = Shadow54
        Box22.Visible = True
        ChartArea21.TitleBox = Box22
        ChartArea21.XAxis = Axis27
        Line155.Color = System.Drawing.Color.LightGray
        AxisTick33.GridLine = Line155
        Line156.Length = 3
        AxisTick33.Line = Line156
        Axis30.DefaultTick = AxisTick33
        Axis30.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis30.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis30.LabelMarker = Nothing
        TimeIntervalAdvanced33.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced33.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis30.MinorTimeIntervalAdvanced = TimeIntervalAdvanced33
        Axis30.ScaleRange = ScaleRange30
        Axis30.SmartScaleBreakLimit = 2
        Axis30.TickLabelSeparatorLine = Line157
        Axis30.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced34.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced34.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis30.TimeIntervalAdvanced = TimeIntervalAdvanced34
        Line158.Color = System.Drawing.Color.Red
        AxisTick34.GridLine = Line158
        Line159.Length = 3
        AxisTick34.Line = Line159
        Axis30.ZeroTick = AxisTick34
        ChartArea21.YAxis = Axis30
        Me.Chart_Ref_ET.VolumeArea = ChartArea21
        Me.UltraTabPageControl6.Controls.Add(Me.ListView_Referenzgebaeude)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(774, 482)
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
        Me.ListView_Referenzgebaeude.Size = New System.Drawing.Size(774, 482)
        Me.ListView_Referenzgebaeude.TabIndex = 6
        Me.ListView_Referenzgebaeude.UseCompatibleStateImageBehavior = False
        Me.ListView_Referenzgebaeude.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Berechnungsergebnisse)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(796, 525)
        '
        'Group_Berechnungsergebnisse
        '
        Me.Group_Berechnungsergebnisse.Controls.Add(Me.ListView_Ergebnisse)
        Me.Group_Berechnungsergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Berechnungsergebnisse.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Berechnungsergebnisse.Location = New System.Drawing.Point(0, 0)
        Me.Group_Berechnungsergebnisse.Margin = New System.Windows.Forms.Padding(10)
        Me.Group_Berechnungsergebnisse.Name = "Group_Berechnungsergebnisse"
        Me.Group_Berechnungsergebnisse.Size = New System.Drawing.Size(796, 525)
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
        Me.ListView_Ergebnisse.Size = New System.Drawing.Size(790, 501)
        Me.ListView_Ergebnisse.TabIndex = 56
        Me.ListView_Ergebnisse.UseCompatibleStateImageBehavior = False
        Me.ListView_Ergebnisse.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraTabControl_Projekt)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(796, 525)
        '
        'UltraTabControl_Projekt
        '
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl_Projekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl_Projekt.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Projekt.Name = "UltraTabControl_Projekt"
        Me.UltraTabControl_Projekt.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl_Projekt.Size = New System.Drawing.Size(796, 525)
        Me.UltraTabControl_Projekt.TabIndex = 9
        Me.UltraTabControl_Projekt.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Projekt.TabPageMargins.Left = 10
        Me.UltraTabControl_Projekt.TabPageMargins.Right = 10
        Me.UltraTabControl_Projekt.TabPageMargins.Top = 10
        UltraTab6.Key = "PE"
        UltraTab6.TabPage = Me.UltraTabPageControl5
        UltraTab6.Text = "Primärenergie"
        UltraTab7.Key = "EE"
        UltraTab7.TabPage = Me.UltraTabPageControl8
        UltraTab7.Text = "Endenergie"
        UltraTab8.Key = "ET"
        UltraTab8.TabPage = Me.UltraTabPageControl9
        UltraTab8.Text = "Energieträger"
        UltraTab9.Key = "List"
        UltraTab9.TabPage = Me.UltraTabPageControl3
        UltraTab9.Text = "Übersicht"
        UltraTab10.Key = "KfW"
        UltraTab10.TabPage = Me.UltraTabPageControl12
        UltraTab10.Text = "KfW Effizienzhaus"
        Me.UltraTabControl_Projekt.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10})
        Me.UltraTabControl_Projekt.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(774, 482)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraTabControl_Referenzgebaeude)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(796, 525)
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
        Me.UltraTabControl_Referenzgebaeude.Size = New System.Drawing.Size(796, 525)
        Me.UltraTabControl_Referenzgebaeude.TabIndex = 11
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Left = 10
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Right = 10
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Top = 10
        UltraTab14.Key = "PE"
        UltraTab14.TabPage = Me.UltraTabPageControl7
        UltraTab14.Text = "Primärenergie"
        UltraTab15.Key = "EE"
        UltraTab15.TabPage = Me.UltraTabPageControl10
        UltraTab15.Text = "Endenergie"
        UltraTab16.Key = "ET"
        UltraTab16.TabPage = Me.UltraTabPageControl11
        UltraTab16.Text = "Energieträger"
        UltraTab17.Key = "List"
        UltraTab17.TabPage = Me.UltraTabPageControl6
        UltraTab17.Text = "Übersicht"
        Me.UltraTabControl_Referenzgebaeude.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab14, UltraTab15, UltraTab16, UltraTab17})
        Me.UltraTabControl_Referenzgebaeude.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(774, 482)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(720, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 12
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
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
        Me.UltraTabControl.Size = New System.Drawing.Size(818, 568)
        Me.UltraTabControl.TabIndex = 11
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab11.TabPage = Me.UltraTabPageControl1
        UltraTab11.Text = "Berechnungsergebnisse"
        UltraTab12.TabPage = Me.UltraTabPageControl2
        UltraTab12.Text = "Auswertung Projekt"
        UltraTab13.TabPage = Me.UltraTabPageControl4
        UltraTab13.Text = "Auswertung Referenzgebäude"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab11, UltraTab12, UltraTab13})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(796, 525)
        '
        'Form_Projekt_18599_WB_Ergebnisse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(842, 629)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Projekt_18599_WB_Ergebnisse"
        Me.Text = "Form_Projekt_18599_WB_Ergebnisse"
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
        Me.UltraTabPageControl12.ResumeLayout(False)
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
