Imports System.ComponentModel
Imports System.Resources

Partial Class Form_Projekt_18599_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim ChartArea1_1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea()
        Dim background1_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim element1_1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element()
        Dim subValue1_1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue()
        Dim line1_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot1_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim legendEntry1_1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim background2_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim line2_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot2_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim line3_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line4_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim label1_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot3_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow1_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation1_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim legendBox1_1 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox()
        Dim background3_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim legendEntry2_1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim background4_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim line5_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot4_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim label2_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot5_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow2_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation2_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim background5_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim legendEntry3_1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim background6_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim line6_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot6_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim label3_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot7_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow3_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation3_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim line7_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line8_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim shadow4_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim line9_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim shadow5_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim box1_1 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box()
        Dim background7_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim background8_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim label4_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot8_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow6_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation4_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim line10_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim label5_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot9_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow7_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation5_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim line11_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim shadow8_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim axis1_1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim axisTick1_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line12_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line13_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced1_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim scaleRange1_1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim line14_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced2_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim axisTick2_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line15_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line16_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim axis2_1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim axisTick3_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line17_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line18_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced3_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim scaleRange2_1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim line19_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced4_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim axisTick4_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line20_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line21_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim axis3_1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim axisTick5_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line22_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line23_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced5_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim scaleRange3_1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim line24_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced6_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim axisTick6_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line25_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line26_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim element2_1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element()
        Dim subValue2_1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue()
        Dim line27_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot10_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim legendEntry4_1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim background9_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim line28_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot11_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim line29_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim smartLabel1_1 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel()
        Dim hotspot12_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim line30_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim shadow9_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation6_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim shadow10_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim hotspot13_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow11_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation7_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim ChartArea2_1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea()
        Dim background10_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim element3_1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element()
        Dim subValue3_1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue()
        Dim line31_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot14_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim legendEntry5_1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim background11_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim line32_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim hotspot15_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim line33_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line34_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim label6_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot16_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow12_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation8_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim line35_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim shadow13_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim box2_1 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box()
        Dim background12_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim background13_1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim label7_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot17_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow14_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation9_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim line36_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim label8_1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim hotspot18_1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim shadow15_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim truncation10_1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim line37_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim shadow16_1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim axis4_1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim axisTick7_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line38_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line39_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced7_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim scaleRange4_1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim line40_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim timeIntervalAdvanced8_1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim axisTick8_1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim line41_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim line42_1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        '
        'Chart_EE
        '
        background1_1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        background1_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        ChartArea1_1.Background = background1_1
        ChartArea1_1.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        line1_1.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        subValue1_1.Line = line1_1
        subValue1_1.Name = ""
        element1_1.DefaultSubValue = subValue1_1
        element1_1.Hotspot = hotspot1_1
        background2_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        legendEntry1_1.Background = background2_1
        line2_1.Color = System.Drawing.Color.Empty
        legendEntry1_1.DividerLine = line2_1
        legendEntry1_1.Hotspot = hotspot2_1
        legendEntry1_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        element1_1.LegendEntry = legendEntry1_1
        element1_1.Outline = line3_1
        element1_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        element1_1.XAxisTick = Nothing
        element1_1.YAxisTick = Nothing
        ChartArea1_1.DefaultElement = element1_1
        line4_1.Color = System.Drawing.Color.LightGray
        ChartArea1_1.InteriorLine = line4_1
        label1_1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        label1_1.GlowColor = System.Drawing.Color.Empty
        label1_1.Hotspot = hotspot3_1
        label1_1.Shadow = shadow1_1
        label1_1.Truncation = truncation1_1
        label1_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        ChartArea1_1.Label = label1_1
        background3_1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        background3_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).Background = background3_1
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        background4_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        legendEntry2_1.Background = background4_1
        line5_1.Color = System.Drawing.Color.Empty
        legendEntry2_1.DividerLine = line5_1
        legendEntry2_1.Hotspot = hotspot4_1
        label2_1.GlowColor = System.Drawing.Color.Empty
        label2_1.Hotspot = hotspot5_1
        label2_1.Shadow = shadow2_1
        label2_1.Truncation = truncation2_1
        label2_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        legendEntry2_1.LabelStyle = label2_1
        legendEntry2_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        legendBox1_1.DefaultEntry = legendEntry2_1
        background5_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).HeaderBackground = background5_1
        background6_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        legendEntry3_1.Background = background6_1
        line6_1.Color = System.Drawing.Color.Gray
        legendEntry3_1.DividerLine = line6_1
        legendEntry3_1.Hotspot = hotspot6_1
        legendEntry3_1.Name = "Name"
        legendEntry3_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        legendEntry3_1.SortOrder = -1
        legendEntry3_1.Value = "Value"
        legendEntry3_1.Visible = False
        legendBox1_1.HeaderEntry = legendEntry3_1
        label3_1.GlowColor = System.Drawing.Color.Empty
        label3_1.Hotspot = hotspot7_1
        label3_1.Shadow = shadow3_1
        label3_1.Truncation = truncation3_1
        label3_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).HeaderLabel = label3_1
        line7_1.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).InteriorLine = line7_1
        legendBox1_1.LabelStyle = label2_1
        line8_1.Color = System.Drawing.Color.Gray
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).Line = line8_1
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).Padding = 4
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).Shadow = shadow4_1
        CType(legendBox1_1, dotnetCHARTING.WinForms.Box).Visible = True
        ChartArea1_1.LegendBox = legendBox1_1
        line9_1.Color = System.Drawing.Color.Gray
        ChartArea1_1.Line = line9_1
        ChartArea1_1.Shadow = shadow5_1
        ChartArea1_1.StartDateOfYear = New Date(CType(0, Long))
        background7_1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        background7_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        box1_1.Background = background7_1
        background8_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        box1_1.HeaderBackground = background8_1
        label4_1.GlowColor = System.Drawing.Color.Empty
        label4_1.Hotspot = hotspot8_1
        label4_1.Shadow = shadow6_1
        label4_1.Truncation = truncation4_1
        label4_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        box1_1.HeaderLabel = label4_1
        line10_1.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        box1_1.InteriorLine = line10_1
        label5_1.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        label5_1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        label5_1.GlowColor = System.Drawing.Color.Empty
        label5_1.Hotspot = hotspot9_1
        label5_1.Shadow = shadow7_1
        label5_1.Truncation = truncation5_1
        label5_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        box1_1.Label = label5_1
        line11_1.Color = System.Drawing.Color.Gray
        box1_1.Line = line11_1
        box1_1.Position = Nothing
        box1_1.Shadow = shadow8_1
        box1_1.Visible = True
        ChartArea1_1.TitleBox = box1_1
        line12_1.Color = System.Drawing.Color.LightGray
        axisTick1_1.GridLine = line12_1
        line13_1.Length = 3
        axisTick1_1.Line = line13_1
        axis1_1.DefaultTick = axisTick1_1
        axis1_1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        axis1_1.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        axis1_1.LabelMarker = Nothing
        timeIntervalAdvanced1_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced1_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis1_1.MinorTimeIntervalAdvanced = timeIntervalAdvanced1_1
        axis1_1.ScaleRange = scaleRange1_1
        axis1_1.SmartScaleBreakLimit = 2
        axis1_1.TickLabelSeparatorLine = line14_1
        axis1_1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        timeIntervalAdvanced2_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced2_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis1_1.TimeIntervalAdvanced = timeIntervalAdvanced2_1
        line15_1.Color = System.Drawing.Color.Red
        axisTick2_1.GridLine = line15_1
        line16_1.Length = 3
        axisTick2_1.Line = line16_1
        axis1_1.ZeroTick = axisTick2_1
        ChartArea1_1.XAxis = axis1_1
        line17_1.Color = System.Drawing.Color.LightGray
        axisTick3_1.GridLine = line17_1
        line18_1.Length = 3
        axisTick3_1.Line = line18_1
        axis2_1.DefaultTick = axisTick3_1
        axis2_1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        axis2_1.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        axis2_1.LabelMarker = Nothing
        timeIntervalAdvanced3_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced3_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis2_1.MinorTimeIntervalAdvanced = timeIntervalAdvanced3_1
        axis2_1.ScaleRange = scaleRange2_1
        axis2_1.SmartScaleBreakLimit = 2
        axis2_1.TickLabelSeparatorLine = line19_1
        axis2_1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        timeIntervalAdvanced4_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced4_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis2_1.TimeIntervalAdvanced = timeIntervalAdvanced4_1
        line20_1.Color = System.Drawing.Color.Red
        axisTick4_1.GridLine = line20_1
        line21_1.Length = 3
        axisTick4_1.Line = line21_1
        axis2_1.ZeroTick = axisTick4_1
        ChartArea1_1.YAxis = axis2_1
        Me.Chart_EE.ChartArea = ChartArea1_1
        Me.Chart_EE.DataGrid = Nothing
        line22_1.Color = System.Drawing.Color.LightGray
        axisTick5_1.GridLine = line22_1
        line23_1.Length = 3
        axisTick5_1.Line = line23_1
        axis3_1.DefaultTick = axisTick5_1
        axis3_1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        axis3_1.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        axis3_1.LabelMarker = Nothing
        timeIntervalAdvanced5_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced5_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis3_1.MinorTimeIntervalAdvanced = timeIntervalAdvanced5_1
        axis3_1.ScaleRange = scaleRange3_1
        axis3_1.SmartScaleBreakLimit = 2
        axis3_1.TickLabelSeparatorLine = line24_1
        axis3_1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        timeIntervalAdvanced6_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced6_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis3_1.TimeIntervalAdvanced = timeIntervalAdvanced6_1
        line25_1.Color = System.Drawing.Color.Red
        axisTick6_1.GridLine = line25_1
        line26_1.Length = 3
        axisTick6_1.Line = line26_1
        axis3_1.ZeroTick = axisTick6_1
        Me.Chart_EE.DefaultAxis = axis3_1
        Me.Chart_EE.DefaultCultureName = ""
        subValue2_1.Line = line27_1
        subValue2_1.Name = ""
        element2_1.DefaultSubValue = subValue2_1
        element2_1.Hotspot = hotspot10_1
        background9_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        legendEntry4_1.Background = background9_1
        line28_1.Color = System.Drawing.Color.Empty
        legendEntry4_1.DividerLine = line28_1
        legendEntry4_1.Hotspot = hotspot11_1
        legendEntry4_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        element2_1.LegendEntry = legendEntry4_1
        element2_1.Outline = line29_1
        element2_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        CType(smartLabel1_1, dotnetCHARTING.WinForms.Label).Color = System.Drawing.Color.Empty
        CType(smartLabel1_1, dotnetCHARTING.WinForms.Label).GlowColor = System.Drawing.Color.Empty
        CType(smartLabel1_1, dotnetCHARTING.WinForms.Label).Hotspot = hotspot12_1
        smartLabel1_1.Line = line30_1
        CType(smartLabel1_1, dotnetCHARTING.WinForms.Label).Shadow = shadow9_1
        CType(smartLabel1_1, dotnetCHARTING.WinForms.Label).Truncation = truncation6_1
        CType(smartLabel1_1, dotnetCHARTING.WinForms.Label).Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        element2_1.SmartLabel = smartLabel1_1
        element2_1.XAxisTick = Nothing
        element2_1.YAxisTick = Nothing
        Me.Chart_EE.DefaultElement = element2_1
        Me.Chart_EE.DefaultShadow = shadow10_1
        Me.Chart_EE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_EE.FunnelNozzleWidthPercentage = 35
        Me.Chart_EE.Location = New System.Drawing.Point(3, 21)
        Me.Chart_EE.Name = "Chart_EE"
        Me.Chart_EE.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_EE.NoDataLabel.Hotspot = hotspot13_1
        Me.Chart_EE.NoDataLabel.Shadow = shadow11_1
        Me.Chart_EE.NoDataLabel.Text = "No Data"
        Me.Chart_EE.NoDataLabel.Truncation = truncation7_1
        Me.Chart_EE.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        Me.Chart_EE.Palette = New System.Drawing.Color() {
            System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)),
            System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_EE.Size = New System.Drawing.Size(768, 309)
        Me.Chart_EE.SmartLabelLine = line30_1
        Me.Chart_EE.SpacingPercentageNested = 4
        Me.Chart_EE.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_EE.TabIndex = 0
        Me.Chart_EE.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
        Me.Chart_EE.ToolTipTemplate = ""
        background10_1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        background10_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        ChartArea2_1.Background = background10_1
        ChartArea2_1.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        subValue3_1.Line = line31_1
        subValue3_1.Name = ""
        element3_1.DefaultSubValue = subValue3_1
        element3_1.Hotspot = hotspot14_1
        background11_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        legendEntry5_1.Background = background11_1
        line32_1.Color = System.Drawing.Color.Empty
        legendEntry5_1.DividerLine = line32_1
        legendEntry5_1.Hotspot = hotspot15_1
        legendEntry5_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        element3_1.LegendEntry = legendEntry5_1
        element3_1.Outline = line33_1
        element3_1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        element3_1.XAxisTick = Nothing
        element3_1.YAxisTick = Nothing
        ChartArea2_1.DefaultElement = element3_1
        line34_1.Color = System.Drawing.Color.LightGray
        ChartArea2_1.InteriorLine = line34_1
        label6_1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        label6_1.GlowColor = System.Drawing.Color.Empty
        label6_1.Hotspot = hotspot16_1
        label6_1.Shadow = shadow12_1
        label6_1.Truncation = truncation8_1
        label6_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        ChartArea2_1.Label = label6_1
        ChartArea2_1.LegendBox = Nothing
        line35_1.Color = System.Drawing.Color.Gray
        ChartArea2_1.Line = line35_1
        ChartArea2_1.Shadow = shadow13_1
        ChartArea2_1.StartDateOfYear = New Date(CType(0, Long))
        background12_1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        background12_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        box2_1.Background = background12_1
        background13_1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two
        box2_1.HeaderBackground = background13_1
        label7_1.GlowColor = System.Drawing.Color.Empty
        label7_1.Hotspot = hotspot17_1
        label7_1.Shadow = shadow14_1
        label7_1.Truncation = truncation9_1
        label7_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        box2_1.HeaderLabel = label7_1
        line36_1.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        box2_1.InteriorLine = line36_1
        label8_1.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        label8_1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        label8_1.GlowColor = System.Drawing.Color.Empty
        label8_1.Hotspot = hotspot18_1
        label8_1.Shadow = shadow15_1
        label8_1.Truncation = truncation10_1
        label8_1.Type = dotnetCHARTING.WinForms.LabelType.Dynamic
        box2_1.Label = label8_1
        line37_1.Color = System.Drawing.Color.Gray
        box2_1.Line = line37_1
        box2_1.Position = Nothing
        box2_1.Shadow = shadow16_1
        box2_1.Visible = True
        ChartArea2_1.TitleBox = box2_1
        ChartArea2_1.XAxis = axis1_1
        line38_1.Color = System.Drawing.Color.LightGray
        axisTick7_1.GridLine = line38_1
        line39_1.Length = 3
        axisTick7_1.Line = line39_1
        axis4_1.DefaultTick = axisTick7_1
        axis4_1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        axis4_1.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        axis4_1.LabelMarker = Nothing
        timeIntervalAdvanced7_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced7_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis4_1.MinorTimeIntervalAdvanced = timeIntervalAdvanced7_1
        axis4_1.ScaleRange = scaleRange4_1
        axis4_1.SmartScaleBreakLimit = 2
        axis4_1.TickLabelSeparatorLine = line40_1
        axis4_1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        timeIntervalAdvanced8_1.Start = New Date(CType(0, Long))
        timeIntervalAdvanced8_1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        axis4_1.TimeIntervalAdvanced = timeIntervalAdvanced8_1
        line41_1.Color = System.Drawing.Color.Red
        axisTick8_1.GridLine = line41_1
        line42_1.Length = 3
        axisTick8_1.Line = line42_1
        axis4_1.ZeroTick = axisTick8_1
        ChartArea2_1.YAxis = axis4_1
        Me.Chart_EE.VolumeArea = ChartArea2_1
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.ListView_ET)
        Me.UltraTabPageControl9.Controls.Add(Me.Group_ET)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(774, 482)
        '
        'ListView_ET
        '
        Me.ListView_ET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_ET.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_ET.ForeColor = System.Drawing.Color.Black
        Me.ListView_ET.FullRowSelect = True
        Me.ListView_ET.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_ET.HideSelection = False
        Me.ListView_ET.Location = New System.Drawing.Point(0, 342)
        Me.ListView_ET.MultiSelect = False
        Me.ListView_ET.Name = "ListView_ET"
        Me.ListView_ET.Scrollable = False
        Me.ListView_ET.ShowGroups = False
        Me.ListView_ET.Size = New System.Drawing.Size(774, 140)
        Me.ListView_ET.TabIndex = 61
        Me.ListView_ET.UseCompatibleStateImageBehavior = False
        Me.ListView_ET.View = System.Windows.Forms.View.Details
        '
        'Group_ET
        '
        Me.Group_ET.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_ET.Controls.Add(Me.Chart_ET)
        Me.Group_ET.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopInsideBorder
        Me.Group_ET.Location = New System.Drawing.Point(0, 3)
        Me.Group_ET.Name = "Group_ET"
        Me.Group_ET.Size = New System.Drawing.Size(774, 333)
        Me.Group_ET.TabIndex = 60
        Me.Group_ET.Text = "Auswertung"
        Me.Group_ET.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Chart_ET
        '
        Me.Chart_ET.Application = "YOUR_DOTNETCHARTING_APPLICATION_KEY"
        Me.Chart_ET.ApplicationDNC = "YOUR_DOTNETCHARTING_APPLICATION_KEY"
        Me.Chart_ET.Background.Color = System.Drawing.Color.White
        Me.Chart_ET.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Two

    End Sub

End Class
