Partial Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim ChartArea140 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background155 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element147 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue110 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line161 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot144 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry123 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background156 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line162 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot145 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line163 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line164 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label105 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot146 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow86 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation87 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox15 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background157 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry124 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background158 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line165 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot147 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label106 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot148 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow87 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation88 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background159 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry125 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background160 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line166 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot149 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label107 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot150 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow88 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation89 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line167 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line168 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow89 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line169 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow90 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box77 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background161 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background162 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label108 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot151 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow91 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation90 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line170 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label109 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot152 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow92 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation91 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line171 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow93 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis105 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick105 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line172 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line173 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced105 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange105 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line174 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced106 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick106 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line175 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line176 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis106 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick107 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line177 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line178 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced107 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange106 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line179 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced108 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick108 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line180 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line181 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis107 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick109 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line182 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line183 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced109 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange107 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line184 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced110 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick110 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line185 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line186 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element148 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue111 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line187 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot153 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry126 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background163 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line188 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot154 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line189 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel22 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot155 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line190 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow94 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation92 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow95 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot156 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow96 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation93 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea141 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background164 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element149 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue112 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line191 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot157 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry127 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background165 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line192 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot158 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line193 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line194 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label110 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot159 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow97 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation94 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line195 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow98 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box78 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background166 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background167 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label111 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot160 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow99 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation95 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line196 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label112 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot161 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow100 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation96 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line197 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow101 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis108 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick111 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line198 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line199 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced111 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange108 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line200 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced112 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick112 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line201 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line202 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Background155.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background155.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea140.Background = Background155
        ChartArea140.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Line161.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue110.Line = Line161
        SubValue110.Name = ""
        Element147.DefaultSubValue = SubValue110
        Element147.Hotspot = Hotspot144
        Background156.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry123.Background = Background156
        Line162.Color = System.Drawing.Color.Empty
        LegendEntry123.DividerLine = Line162
        LegendEntry123.Hotspot = Hotspot145
        LegendEntry123.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        Element147.LegendEntry = LegendEntry123
        Element147.Outline = Line163
        Element147.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        Element147.XAxisTick = Nothing
        Element147.YAxisTick = Nothing
        ChartArea140.DefaultElement = Element147
        Line164.Color = System.Drawing.Color.LightGray
        ChartArea140.InteriorLine = Line164
        Label105.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label105.GlowColor = System.Drawing.Color.Empty
        Label105.Hotspot = Hotspot146
        Label105.Shadow = Shadow86
        Label105.Truncation = Truncation87
        Label105.Type = dotnetCHARTING.WinForms.LabelType.Major
        ChartArea140.Label = Label105
        Background157.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background157.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox15.Background = Background157
        LegendBox15.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Background158.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry124.Background = Background158
        Line165.Color = System.Drawing.Color.Empty
        LegendEntry124.DividerLine = Line165
        LegendEntry124.Hotspot = Hotspot147
        Label106.GlowColor = System.Drawing.Color.Empty
        Label106.Hotspot = Hotspot148
        Label106.Shadow = Shadow87
        Label106.Truncation = Truncation88
        Label106.Type = dotnetCHARTING.WinForms.LabelType.Major
        LegendEntry124.LabelStyle = Label106
        LegendEntry124.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        LegendBox15.DefaultEntry = LegendEntry124
        Background159.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox15.HeaderBackground = Background159
        Background160.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry125.Background = Background160
        Line166.Color = System.Drawing.Color.Gray
        LegendEntry125.DividerLine = Line166
        LegendEntry125.Hotspot = Hotspot149
        LegendEntry125.Name = "Name"
        LegendEntry125.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        LegendEntry125.SortOrder = -1
        LegendEntry125.Value = "Value"
        LegendEntry125.Visible = False
        LegendBox15.HeaderEntry = LegendEntry125
        Label107.GlowColor = System.Drawing.Color.Empty
        Label107.Hotspot = Hotspot150
        Label107.Shadow = Shadow88
        Label107.Truncation = Truncation89
        Label107.Type = dotnetCHARTING.WinForms.LabelType.Major
        LegendBox15.HeaderLabel = Label107
        Line167.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox15.InteriorLine = Line167
        LegendBox15.LabelStyle = Label106
        Line168.Color = System.Drawing.Color.Gray
        LegendBox15.Line = Line168
        LegendBox15.Padding = 4
        LegendBox15.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
        LegendBox15.Shadow = Shadow89
        LegendBox15.Visible = True
        ChartArea140.LegendBox = LegendBox15
        Line169.Color = System.Drawing.Color.Gray
        ChartArea140.Line = Line169
        ChartArea140.Shadow = Shadow90
        ChartArea140.StartDateOfYear = New Date(CType(0, Long))
        Background161.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background161.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box77.Background = Background161
        Background162.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box77.HeaderBackground = Background162
        Label108.GlowColor = System.Drawing.Color.Empty
        Label108.Hotspot = Hotspot151
        Label108.Shadow = Shadow91
        Label108.Truncation = Truncation90
        Label108.Type = dotnetCHARTING.WinForms.LabelType.Major
        Box77.HeaderLabel = Label108
        Line170.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box77.InteriorLine = Line170
        Label109.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label109.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label109.GlowColor = System.Drawing.Color.Empty
        Label109.Hotspot = Hotspot152
        Label109.Shadow = Shadow92
        Label109.Truncation = Truncation91
        Label109.Type = dotnetCHARTING.WinForms.LabelType.Major
        Box77.Label = Label109
        Line171.Color = System.Drawing.Color.Gray
        Box77.Line = Line171
        Box77.Position = Nothing
        Box77.Shadow = Shadow93
        Box77.Visible = True
        ChartArea140.TitleBox = Box77
        Line172.Color = System.Drawing.Color.LightGray
        AxisTick105.GridLine = Line172
        Line173.Length = 3
        AxisTick105.Line = Line173
        Axis105.DefaultTick = AxisTick105
        Axis105.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis105.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.[Default]
        Axis105.LabelMarker = Nothing
        TimeIntervalAdvanced105.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced105.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis105.MinorTimeIntervalAdvanced = TimeIntervalAdvanced105
        Axis105.ScaleRange = ScaleRange105
        Axis105.SmartScaleBreakLimit = 2
        Axis105.TickLabelSeparatorLine = Line174
        Axis105.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced106.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced106.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis105.TimeIntervalAdvanced = TimeIntervalAdvanced106
        Line175.Color = System.Drawing.Color.Red
        AxisTick106.GridLine = Line175
        Line176.Length = 3
        AxisTick106.Line = Line176
        Axis105.ZeroTick = AxisTick106
        ChartArea140.XAxis = Axis105
        Line177.Color = System.Drawing.Color.LightGray
        AxisTick107.GridLine = Line177
        Line178.Length = 3
        AxisTick107.Line = Line178
        Axis106.DefaultTick = AxisTick107
        Axis106.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis106.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.[Default]
        Axis106.LabelMarker = Nothing
        TimeIntervalAdvanced107.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced107.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis106.MinorTimeIntervalAdvanced = TimeIntervalAdvanced107
        Axis106.ScaleRange = ScaleRange106
        Axis106.SmartScaleBreakLimit = 2
        Axis106.TickLabelSeparatorLine = Line179
        Axis106.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced108.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced108.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis106.TimeIntervalAdvanced = TimeIntervalAdvanced108
        Line180.Color = System.Drawing.Color.Red
        AxisTick108.GridLine = Line180
        Line181.Length = 3
        AxisTick108.Line = Line181
        Axis106.ZeroTick = AxisTick108
        ChartArea140.YAxis = Axis106
        Me.Chart_Ref_ET.ChartArea = ChartArea140
        Me.Chart_Ref_ET.DataGrid = Nothing
        Line182.Color = System.Drawing.Color.LightGray
        AxisTick109.GridLine = Line182
        Line183.Length = 3
        AxisTick109.Line = Line183
        Axis107.DefaultTick = AxisTick109
        Axis107.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis107.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.[Default]
        Axis107.LabelMarker = Nothing
        TimeIntervalAdvanced109.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced109.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis107.MinorTimeIntervalAdvanced = TimeIntervalAdvanced109
        Axis107.ScaleRange = ScaleRange107
        Axis107.SmartScaleBreakLimit = 2
        Axis107.TickLabelSeparatorLine = Line184
        Axis107.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced110.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced110.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis107.TimeIntervalAdvanced = TimeIntervalAdvanced110
        Line185.Color = System.Drawing.Color.Red
        AxisTick110.GridLine = Line185
        Line186.Length = 3
        AxisTick110.Line = Line186
        Axis107.ZeroTick = AxisTick110
        Me.Chart_Ref_ET.DefaultAxis = Axis107
        Me.Chart_Ref_ET.DefaultCultureName = ""
        SubValue111.Line = Line187
        SubValue111.Name = ""
        Element148.DefaultSubValue = SubValue111
        Element148.Hotspot = Hotspot153
        Background163.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry126.Background = Background163
        Line188.Color = System.Drawing.Color.Empty
        LegendEntry126.DividerLine = Line188
        LegendEntry126.Hotspot = Hotspot154
        LegendEntry126.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        Element148.LegendEntry = LegendEntry126
        Element148.Outline = Line189
        Element148.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        SmartLabel22.Color = System.Drawing.Color.Empty
        SmartLabel22.GlowColor = System.Drawing.Color.Empty
        SmartLabel22.Hotspot = Hotspot155
        SmartLabel22.Line = Line190
        SmartLabel22.Shadow = Shadow94
        SmartLabel22.Truncation = Truncation92
        SmartLabel22.Type = dotnetCHARTING.WinForms.LabelType.Major
        Element148.SmartLabel = SmartLabel22
        Element148.XAxisTick = Nothing
        Element148.YAxisTick = Nothing
        Me.Chart_Ref_ET.DefaultElement = Element148
        Me.Chart_Ref_ET.DefaultShadow = Shadow95
        Me.Chart_Ref_ET.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Ref_ET.FunnelNozzleWidthPercentage = 35
        Me.Chart_Ref_ET.Location = New System.Drawing.Point(3, 21)
        Me.Chart_Ref_ET.Name = "Chart_Ref_ET"
        Me.Chart_Ref_ET.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_Ref_ET.NoDataLabel.Hotspot = Hotspot156
        Me.Chart_Ref_ET.NoDataLabel.Shadow = Shadow96
        Me.Chart_Ref_ET.NoDataLabel.Text = "No Data"
        Me.Chart_Ref_ET.NoDataLabel.Truncation = Truncation93
        Me.Chart_Ref_ET.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Major
        Me.Chart_Ref_ET.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_Ref_ET.Size = New System.Drawing.Size(694, 121)
        Me.Chart_Ref_ET.SmartLabelLine = Line190
        Me.Chart_Ref_ET.SpacingPercentageNested = 4
        Me.Chart_Ref_ET.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_Ref_ET.TabIndex = 0
        Me.Chart_Ref_ET.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
        Me.Chart_Ref_ET.ToolTipTemplate = ""
        Background164.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background164.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea141.Background = Background164
        ChartArea141.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue112.Line = Line191
        SubValue112.Name = ""
        Element149.DefaultSubValue = SubValue112
        Element149.Hotspot = Hotspot157
        Background165.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry127.Background = Background165
        Line192.Color = System.Drawing.Color.Empty
        LegendEntry127.DividerLine = Line192
        LegendEntry127.Hotspot = Hotspot158
        LegendEntry127.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        Element149.LegendEntry = LegendEntry127
        Element149.Outline = Line193
        Element149.ShapeType = dotnetCHARTING.WinForms.ShapeType.Auto
        Element149.XAxisTick = Nothing
        Element149.YAxisTick = Nothing
        ChartArea141.DefaultElement = Element149
        Line194.Color = System.Drawing.Color.LightGray
        ChartArea141.InteriorLine = Line194
        Label110.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label110.GlowColor = System.Drawing.Color.Empty
        Label110.Hotspot = Hotspot159
        Label110.Shadow = Shadow97
        Label110.Truncation = Truncation94
        Label110.Type = dotnetCHARTING.WinForms.LabelType.Major
        ChartArea141.Label = Label110
        ChartArea141.LegendBox = Nothing
        Line195.Color = System.Drawing.Color.Gray
        ChartArea141.Line = Line195
        ChartArea141.Shadow = Shadow98
        ChartArea141.StartDateOfYear = New Date(CType(0, Long))
        Background166.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background166.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box78.Background = Background166
        Background167.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box78.HeaderBackground = Background167
        Label111.GlowColor = System.Drawing.Color.Empty
        Label111.Hotspot = Hotspot160
        Label111.Shadow = Shadow99
        Label111.Truncation = Truncation95
        Label111.Type = dotnetCHARTING.WinForms.LabelType.Major
        Box78.HeaderLabel = Label111
        Line196.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box78.InteriorLine = Line196
        Label112.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label112.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label112.GlowColor = System.Drawing.Color.Empty
        Label112.Hotspot = Hotspot161
        Label112.Shadow = Shadow100
        Label112.Truncation = Truncation96
        Label112.Type = dotnetCHARTING.WinForms.LabelType.Major
        Box78.Label = Label112
        Line197.Color = System.Drawing.Color.Gray
        Box78.Line = Line197
        Box78.Position = Nothing
        Box78.Shadow = Shadow101
        Box78.Visible = True
        ChartArea141.TitleBox = Box78
        ChartArea141.XAxis = Axis105
        Line198.Color = System.Drawing.Color.LightGray
        AxisTick111.GridLine = Line198
        Line199.Length = 3
        AxisTick111.Line = Line199
        Axis108.DefaultTick = AxisTick111
        Axis108.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Auto
        Axis108.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.[Default]
        Axis108.LabelMarker = Nothing
        TimeIntervalAdvanced111.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced111.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis108.MinorTimeIntervalAdvanced = TimeIntervalAdvanced111
        Axis108.ScaleRange = ScaleRange108
        Axis108.SmartScaleBreakLimit = 2
        Axis108.TickLabelSeparatorLine = Line200
        Axis108.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        TimeIntervalAdvanced112.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced112.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis108.TimeIntervalAdvanced = TimeIntervalAdvanced112
        Line201.Color = System.Drawing.Color.Red
        AxisTick112.GridLine = Line201
        Line202.Length = 3
        AxisTick112.Line = Line202
        Axis108.ZeroTick = AxisTick112
        ChartArea141.YAxis = Axis108
        Me.Chart_Ref_ET.VolumeArea = ChartArea141
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Berechnungsergebnisse)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(722, 334)
        Me.Group_Berechnungsergebnisse.Controls.Add(Me.ListView_Ergebnisse)
        Me.Group_Berechnungsergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Berechnungsergebnisse.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Berechnungsergebnisse.Location = New System.Drawing.Point(0, 0)
        Me.Group_Berechnungsergebnisse.Margin = New System.Windows.Forms.Padding(10)
        Me.Group_Berechnungsergebnisse.Name = "Group_Berechnungsergebnisse"
        Me.Group_Berechnungsergebnisse.Size = New System.Drawing.Size(722, 334)
        Me.Group_Berechnungsergebnisse.TabIndex = 0
        Me.Group_Berechnungsergebnisse.Text = "Berechnungsergebnisse"
        Me.Group_Berechnungsergebnisse.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        Me.ListView_Ergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Ergebnisse.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Ergebnisse.ForeColor = System.Drawing.Color.Black
        Me.ListView_Ergebnisse.FullRowSelect = True
        Me.ListView_Ergebnisse.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Ergebnisse.HideSelection = False
        Me.ListView_Ergebnisse.Location = New System.Drawing.Point(3, 21)
        Me.ListView_Ergebnisse.MultiSelect = False
        Me.ListView_Ergebnisse.Name = "ListView_Ergebnisse"
        Me.ListView_Ergebnisse.Size = New System.Drawing.Size(716, 310)
        Me.ListView_Ergebnisse.TabIndex = 56
        Me.ListView_Ergebnisse.UseCompatibleStateImageBehavior = False
        Me.ListView_Ergebnisse.View = System.Windows.Forms.View.Details
        Me.UltraTabPageControl2.Controls.Add(Me.UltraTabControl_Projekt)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(722, 334)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl_Projekt.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl_Projekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl_Projekt.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Projekt.Name = "UltraTabControl_Projekt"
        Me.UltraTabControl_Projekt.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl_Projekt.Size = New System.Drawing.Size(722, 334)
        Me.UltraTabControl_Projekt.TabIndex = 6
        Me.UltraTabControl_Projekt.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Projekt.TabPageMargins.Left = 10
        Me.UltraTabControl_Projekt.TabPageMargins.Right = 10
        Me.UltraTabControl_Projekt.TabPageMargins.Top = 10
        UltraTab2.Key = "PE"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Primärenergie"
        UltraTab3.Key = "EE"
        UltraTab3.TabPage = Me.UltraTabPageControl6
        UltraTab3.Text = "Endenergie"
        UltraTab8.Key = "ET"
        UltraTab8.TabPage = Me.UltraTabPageControl7
        UltraTab8.Text = "Energieträger"
        Me.UltraTabControl_Projekt.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab3, UltraTab8})
        Me.UltraTabControl_Projekt.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(700, 291)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraTabControl_Referenzgebaeude)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(722, 334)
        Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl_Referenzgebaeude.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl_Referenzgebaeude.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl_Referenzgebaeude.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Referenzgebaeude.Name = "UltraTabControl_Referenzgebaeude"
        Me.UltraTabControl_Referenzgebaeude.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.UltraTabControl_Referenzgebaeude.Size = New System.Drawing.Size(722, 334)
        Me.UltraTabControl_Referenzgebaeude.TabIndex = 8
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Left = 10
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Right = 10
        Me.UltraTabControl_Referenzgebaeude.TabPageMargins.Top = 10
        UltraTab4.Key = "PE"
        UltraTab4.TabPage = Me.UltraTabPageControl8
        UltraTab4.Text = "Primärenergie"
        UltraTab5.Key = "EE"
        UltraTab5.TabPage = Me.UltraTabPageControl9
        UltraTab5.Text = "Endenergie"
        UltraTab6.Key = "ET"
        UltraTab6.TabPage = Me.UltraTabPageControl10
        UltraTab6.Text = "Energieträger"
        Me.UltraTabControl_Referenzgebaeude.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4, UltraTab5, UltraTab6})
        Me.UltraTabControl_Referenzgebaeude.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(700, 291)
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(744, 377)
        Me.UltraTabControl.TabIndex = 4
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab7.Key = "Wert"
        UltraTab7.TabPage = Me.UltraTabPageControl1
        UltraTab7.Text = "Berechnungsergebnisse"
        UltraTab1.Key = "Chart"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Auswertung Projekt"
        UltraTab9.Key = "Chart_Referenz"
        UltraTab9.TabPage = Me.UltraTabPageControl4
        UltraTab9.Text = "Auswertung Referenzgebäude"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab7, UltraTab1, UltraTab9})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(722, 334)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(647, 316)
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(646, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 7
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        Me.Button_Aktualisieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Aktualisieren.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Aktualisieren.Location = New System.Drawing.Point(530, 12)
        Me.Button_Aktualisieren.Name = "Button_Aktualisieren"
        Me.Button_Aktualisieren.Size = New System.Drawing.Size(110, 31)
        Me.Button_Aktualisieren.TabIndex = 6
        Me.Button_Aktualisieren.Text = "Aktualisieren"
        Me.Button_Aktualisieren.UseVisualStyleBackColor = True
        Me.Button_Aktualisieren.Visible = False
        Me.Timer1.Interval = 10
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(768, 438)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Aktualisieren)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Projekt_18599_NWB_MZM_Ergebnisse"
        Me.Text = "Form_Allgemeines_Ergebnisse"
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Projekt.ResumeLayout(False)
        CType(Me.Chart_PE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_EE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_EE.ResumeLayout(False)
        CType(Me.Chart_EE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_ET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_ET.ResumeLayout(False)
        CType(Me.Chart_ET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Group_Referenzgebaeude, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Referenzgebaeude.ResumeLayout(False)
        CType(Me.Chart_Ref_PE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Group_Ref_EE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Ref_EE.ResumeLayout(False)
        CType(Me.Chart_Ref_EE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.Group_Ref_ET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Ref_ET.ResumeLayout(False)
        CType(Me.Chart_Ref_ET, System.ComponentModel.ISupportInitialize).EndInit()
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
