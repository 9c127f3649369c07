Partial Class Form_Projekt_18599_NWB_EZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim DefaultElement1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background2 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line2 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot2 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line3 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line4 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot3 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox1 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background3 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry2 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background4 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line5 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot4 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label2 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot5 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow2 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation2 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background5 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry3 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background6 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line6 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot6 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label3 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow3 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation3 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line7 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line8 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow4 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line9 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box1 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line10 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line11 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line12 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line13 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line14 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced2 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick2 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line15 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line16 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis2 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick3 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line17 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line18 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced3 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange2 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced4 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick4 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis3 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange3 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim DefaultElement2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue2 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel1 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea2 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim DefaultElement3 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue3 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background11 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box2 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis4 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick7 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line38 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line39 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced7 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange4 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced8 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_PE = New System.Windows.Forms.ListView
        Me.Group_Projekt = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_PE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_EE = New System.Windows.Forms.ListView
        Me.Group_EE = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_EE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_ET = New System.Windows.Forms.ListView
        Me.Group_ET = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_ET = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_Projekt = New System.Windows.Forms.ListView
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_PE_Ref = New System.Windows.Forms.ListView
        Me.Group_Referenzgebaeude = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_Ref_PE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_EE_Ref = New System.Windows.Forms.ListView
        Me.Group_Ref_EE = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_Ref_EE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_ET_Ref = New System.Windows.Forms.ListView
        Me.Group_Ref_ET = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_Ref_ET = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_Referenzgebaeude = New System.Windows.Forms.ListView
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Berechnungsergebnisse = New Infragistics.Win.Misc.UltraGroupBox
        Me.ListView_Ergebnisse = New System.Windows.Forms.ListView
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControl_Projekt = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControl_Referenzgebaeude = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Projekt.SuspendLayout()
        CType(Me.Chart_PE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_EE.SuspendLayout()
        CType(Me.Chart_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Group_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_ET.SuspendLayout()
        CType(Me.Chart_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_Referenzgebaeude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Referenzgebaeude.SuspendLayout()
        CType(Me.Chart_Ref_PE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Group_Ref_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Ref_EE.SuspendLayout()
        CType(Me.Chart_Ref_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.Group_Ref_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Ref_ET.SuspendLayout()
        CType(Me.Chart_Ref_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Berechnungsergebnisse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Berechnungsergebnisse.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraTabControl_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Projekt.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.UltraTabControl_Referenzgebaeude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Referenzgebaeude.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.ListView_PE)
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Projekt)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(687, 301)
        '
        'ListView_PE
        '
        Me.ListView_PE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_PE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_PE.ForeColor = System.Drawing.Color.Black
        Me.ListView_PE.FullRowSelect = True
        Me.ListView_PE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_PE.HideSelection = False
        Me.ListView_PE.Location = New System.Drawing.Point(0, 179)
        Me.ListView_PE.MultiSelect = False
        Me.ListView_PE.Name = "ListView_PE"
        Me.ListView_PE.Scrollable = False
        Me.ListView_PE.ShowGroups = False
        Me.ListView_PE.Size = New System.Drawing.Size(687, 122)
        Me.ListView_PE.TabIndex = 58
        Me.ListView_PE.UseCompatibleStateImageBehavior = False
        Me.ListView_PE.View = System.Windows.Forms.View.Details
        '
        'Group_Projekt
        '
        Me.Group_Projekt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Projekt.Controls.Add(Me.Chart_PE)
        Me.Group_Projekt.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Projekt.Location = New System.Drawing.Point(0, 3)
        Me.Group_Projekt.Name = "Group_Projekt"
        Me.Group_Projekt.Size = New System.Drawing.Size(687, 170)
        Me.Group_Projekt.TabIndex = 1
        Me.Group_Projekt.Text = "Auswertung"
        Me.Group_Projekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'Chart_PE
        '
        Me.Chart_PE.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_PE.ApplicationDNC = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_PE.Background.Color = System.Drawing.Color.White
        Me.Chart_PE.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        Background1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        ChartArea1.Background = Background1
        ChartArea1.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Line1.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue1.Line = Line1
        SubValue1.Name = ""
        DefaultElement1.DefaultSubValue = SubValue1
        DefaultElement1.Hotspot = Hotspot1
        Background2.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendEntry1.Background = Background2
        Line2.Color = System.Drawing.Color.Empty
        LegendEntry1.DividerLine = Line2
        LegendEntry1.Hotspot = Hotspot2
        LegendEntry1.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        DefaultElement1.LegendEntry = LegendEntry1
        DefaultElement1.Outline = Line3
        DefaultElement1.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        DefaultElement1.XAxisTick = Nothing
        DefaultElement1.YAxisTick = Nothing
        ChartArea1.DefaultElement = DefaultElement1
        Line4.Color = System.Drawing.Color.LightGray
        ChartArea1.InteriorLine = Line4
        Label1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label1.GlowColor = System.Drawing.Color.Empty
        Label1.Hotspot = Hotspot3
        Label1.Shadow = Shadow1
        Label1.Truncation = Truncation1
        Label1.Type = dotnetCHARTING.WinForms.LabelType.Text
        ChartArea1.Label = Label1
        Background3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background3.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendBox1.Background = Background3
        LegendBox1.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Background4.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendEntry2.Background = Background4
        Line5.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line5
        LegendEntry2.Hotspot = Hotspot4
        Label2.GlowColor = System.Drawing.Color.Empty
        Label2.Hotspot = Hotspot5
        Label2.Shadow = Shadow2
        Label2.Truncation = Truncation2
        Label2.Type = dotnetCHARTING.WinForms.LabelType.Text
        LegendEntry2.LabelStyle = Label2
        LegendEntry2.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        LegendBox1.DefaultEntry = LegendEntry2
        Background5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendBox1.HeaderBackground = Background5
        Background6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendEntry3.Background = Background6
        Line6.Color = System.Drawing.Color.Gray
        LegendEntry3.DividerLine = Line6
        LegendEntry3.Hotspot = Hotspot6
        LegendEntry3.Name = "Name"
        LegendEntry3.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        LegendEntry3.SortOrder = -1
        LegendEntry3.Value = "Value"
        LegendEntry3.Visible = False
        LegendBox1.HeaderEntry = LegendEntry3
        Label3.GlowColor = System.Drawing.Color.Empty
        Label3.Hotspot = Hotspot7
        Label3.Shadow = Shadow3
        Label3.Truncation = Truncation3
        Label3.Type = dotnetCHARTING.WinForms.LabelType.Text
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
        Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        Box1.Background = Background7
        Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        Box1.HeaderBackground = Background8
        Label4.GlowColor = System.Drawing.Color.Empty
        Label4.Hotspot = Hotspot8
        Label4.Shadow = Shadow6
        Label4.Truncation = Truncation4
        Label4.Type = dotnetCHARTING.WinForms.LabelType.Text
        Box1.HeaderLabel = Label4
        Line10.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box1.InteriorLine = Line10
        Label5.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label5.GlowColor = System.Drawing.Color.Empty
        Label5.Hotspot = Hotspot9
        Label5.Shadow = Shadow7
        Label5.Truncation = Truncation5
        Label5.Type = dotnetCHARTING.WinForms.LabelType.Text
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
        Axis1.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.[Default]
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
        Axis2.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.[Default]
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
        Me.Chart_PE.ChartArea = ChartArea1
        Me.Chart_PE.DataGrid = Nothing
        Line22.Color = System.Drawing.Color.LightGray
        AxisTick5.GridLine = Line22
        Line23.Length = 3
        AxisTick5.Line = Line23
        Axis3.DefaultTick = AxisTick5
        Axis3.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.[Default]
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
        Me.Chart_PE.DefaultAxis = Axis3
        Me.Chart_PE.DefaultCultureName = ""
        SubValue2.Line = Line27
        SubValue2.Name = ""
        DefaultElement2.DefaultSubValue = SubValue2
        DefaultElement2.Hotspot = Hotspot10
        Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendEntry4.Background = Background9
        Line28.Color = System.Drawing.Color.Empty
        LegendEntry4.DividerLine = Line28
        LegendEntry4.Hotspot = Hotspot11
        LegendEntry4.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        DefaultElement2.LegendEntry = LegendEntry4
        DefaultElement2.Outline = Line29
        DefaultElement2.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot12
        SmartLabel1.Line = Line30
        SmartLabel1.Shadow = Shadow9
        SmartLabel1.Truncation = Truncation6
        SmartLabel1.Type = dotnetCHARTING.WinForms.LabelType.Text
        DefaultElement2.SmartLabel = SmartLabel1
        DefaultElement2.XAxisTick = Nothing
        DefaultElement2.YAxisTick = Nothing
        Me.Chart_PE.DefaultElement = DefaultElement2
        Me.Chart_PE.DefaultShadow = Shadow10
        Me.Chart_PE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_PE.FunnelNozzleWidthPercentage = 35
        Me.Chart_PE.Location = New System.Drawing.Point(3, 21)
        Me.Chart_PE.Name = "Chart_PE"
        Me.Chart_PE.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_PE.NoDataLabel.Hotspot = Hotspot13
        Me.Chart_PE.NoDataLabel.Shadow = Shadow11
        Me.Chart_PE.NoDataLabel.Text = "No Data"
        Me.Chart_PE.NoDataLabel.Truncation = Truncation7
        Me.Chart_PE.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Text
        Me.Chart_PE.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_PE.Size = New System.Drawing.Size(681, 146)
        Me.Chart_PE.SmartLabelLine = Line30
        Me.Chart_PE.SpacingPercentageNested = 4
        Me.Chart_PE.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_PE.TabIndex = 0
        Me.Chart_PE.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
        Me.Chart_PE.ToolTipTemplate = ""
        Background10.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        ChartArea2.Background = Background10
        ChartArea2.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue3.Line = Line31
        SubValue3.Name = ""
        DefaultElement3.DefaultSubValue = SubValue3
        DefaultElement3.Hotspot = Hotspot14
        Background11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        LegendEntry5.Background = Background11
        Line32.Color = System.Drawing.Color.Empty
        LegendEntry5.DividerLine = Line32
        LegendEntry5.Hotspot = Hotspot15
        LegendEntry5.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        DefaultElement3.LegendEntry = LegendEntry5
        DefaultElement3.Outline = Line33
        DefaultElement3.ShapeType = dotnetCHARTING.WinForms.ShapeType.[Default]
        DefaultElement3.XAxisTick = Nothing
        DefaultElement3.YAxisTick = Nothing
        ChartArea2.DefaultElement = DefaultElement3
        Line34.Color = System.Drawing.Color.LightGray
        ChartArea2.InteriorLine = Line34
        Label6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label6.GlowColor = System.Drawing.Color.Empty
        Label6.Hotspot = Hotspot16
        Label6.Shadow = Shadow12
        Label6.Truncation = Truncation8
        Label6.Type = dotnetCHARTING.WinForms.LabelType.Text
        ChartArea2.Label = Label6
        ChartArea2.LegendBox = Nothing
        Line35.Color = System.Drawing.Color.Gray
        ChartArea2.Line = Line35
        ChartArea2.Shadow = Shadow13
        ChartArea2.StartDateOfYear = New Date(CType(0, Long))
        Background12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        Box2.Background = Background12
        Background13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        Box2.HeaderBackground = Background13
        Label7.GlowColor = System.Drawing.Color.Empty
        Label7.Hotspot = Hotspot17
        Label7.Shadow = Shadow14
        Label7.Truncation = Truncation9
        Label7.Type = dotnetCHARTING.WinForms.LabelType.Text
        Box2.HeaderLabel = Label7
        Line36.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line36
        Label8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label8.GlowColor = System.Drawing.Color.Empty
        Label8.Hotspot = Hotspot18
        Label8.Shadow = Shadow15
        Label8.Truncation = Truncation10
        Label8.Type = dotnetCHARTING.WinForms.LabelType.Text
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
        Axis4.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.[Default]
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
        Me.Chart_PE.VolumeArea = ChartArea2
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.ListView_EE)
        Me.UltraTabPageControl8.Controls.Add(Me.Group_EE)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(774, 344)
        '
        'ListView_EE
        '
        Me.ListView_EE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_EE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_EE.ForeColor = System.Drawing.Color.Black
        Me.ListView_EE.FullRowSelect = True
        Me.ListView_EE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_EE.HideSelection = False
        Me.ListView_EE.Location = New System.Drawing.Point(0, 222)
        Me.ListView_EE.MultiSelect = False
        Me.ListView_EE.Name = "ListView_EE"
        Me.ListView_EE.Scrollable = False
        Me.ListView_EE.ShowGroups = False
        Me.ListView_EE.Size = New System.Drawing.Size(774, 122)
        Me.ListView_EE.TabIndex = 61
        Me.ListView_EE.UseCompatibleStateImageBehavior = False
        Me.ListView_EE.View = System.Windows.Forms.View.Details
        '
        'Group_EE
        '
        Me.Group_EE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_EE.Controls.Add(Me.Chart_EE)
        Me.Group_EE.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_EE.Location = New System.Drawing.Point(0, 3)
        Me.Group_EE.Name = "Group_EE"
        Me.Group_EE.Size = New System.Drawing.Size(774, 213)
        Me.Group_EE.TabIndex = 60
        Me.Group_EE.Text = "Auswertung"
        Me.Group_EE.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'Chart_EE
        '
        Me.Chart_EE.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_EE.ApplicationDNC = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_EE.Background.Color = System.Drawing.Color.White
        Me.Chart_EE.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.[Default]
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
