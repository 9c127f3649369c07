Partial Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea2 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background2 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue2 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line60 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot2 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry2 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background3 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line61 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot3 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line62 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line63 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label3 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot4 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow2 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation2 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox2 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background4 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry3 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background5 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line64 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot5 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot6 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow3 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation3 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background6 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line65 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow4 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line66 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line67 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line68 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box2 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line69 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line70 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis2 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick2 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line71 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line72 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange2 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line73 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick3 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line74 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line75 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis3 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick4 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line76 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line77 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced7 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange3 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line78 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced8 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line79 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line80 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis5 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line97 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line98 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced11 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange5 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line99 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced12 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick9 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line100 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line101 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element3 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue3 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line81 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line82 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line83 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel1 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line84 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea3 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background11 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element4 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue4 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line85 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry6 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line86 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line87 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line88 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line89 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box3 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background14 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label9 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line90 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label10 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot19 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation11 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line91 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow17 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis4 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line92 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line93 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced9 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange4 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line94 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced10 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick7 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line95 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line96 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_PE = New System.Windows.Forms.ListView
        Me.Group_Projekt = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_PE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_EE = New System.Windows.Forms.ListView
        Me.Group_EE = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_EE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_ET = New System.Windows.Forms.ListView
        Me.Group_ET = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_ET = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_PE_Ref = New System.Windows.Forms.ListView
        Me.Group_Referenzgebaeude = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_Ref_PE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_EE_Ref = New System.Windows.Forms.ListView
        Me.Group_Ref_EE = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_Ref_EE = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ListView_ET_Ref = New System.Windows.Forms.ListView
        Me.Group_Ref_ET = New Infragistics.Win.Misc.UltraGroupBox
        Me.Chart_Ref_ET = New dotnetCHARTING.WinForms.Chart
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Berechnungsergebnisse = New Infragistics.Win.Misc.UltraGroupBox
        Me.ListView_Ergebnisse = New System.Windows.Forms.ListView
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControl_Projekt = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControl_Referenzgebaeude = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Aktualisieren = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Projekt.SuspendLayout()
        CType(Me.Chart_PE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_EE.SuspendLayout()
        CType(Me.Chart_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_ET.SuspendLayout()
        CType(Me.Chart_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_Referenzgebaeude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Referenzgebaeude.SuspendLayout()
        CType(Me.Chart_Ref_PE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Group_Ref_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Ref_EE.SuspendLayout()
        CType(Me.Chart_Ref_EE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Group_Ref_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Ref_ET.SuspendLayout()
        CType(Me.Chart_Ref_ET, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(700, 291)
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
        Me.ListView_PE.Location = New System.Drawing.Point(0, 151)
        Me.ListView_PE.MultiSelect = False
        Me.ListView_PE.Name = "ListView_PE"
        Me.ListView_PE.Scrollable = False
        Me.ListView_PE.ShowGroups = False
        Me.ListView_PE.Size = New System.Drawing.Size(700, 140)
        Me.ListView_PE.TabIndex = 57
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
        Me.Group_Projekt.Location = New System.Drawing.Point(0, 0)
        Me.Group_Projekt.Name = "Group_Projekt"
        Me.Group_Projekt.Size = New System.Drawing.Size(700, 145)
        Me.Group_Projekt.TabIndex = 0
        Me.Group_Projekt.Text = "Auswertung"
        Me.Group_Projekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Chart_PE
        '
        Me.Chart_PE.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_PE.ApplicationDNC = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_PE.Background.Color = System.Drawing.Color.White
        Me.Chart_PE.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Background2.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background2.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea2.Background = Background2
        ChartArea2.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Line60.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue2.Line = Line60
        SubValue2.Name = ""
        Element2.DefaultSubValue = SubValue2
        Element2.Hotspot = Hotspot2
        Background3.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry2.Background = Background3
        Line61.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line61
        LegendEntry2.Hotspot = Hotspot3
        LegendEntry2.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element2.LegendEntry = LegendEntry2
        Element2.Outline = Line62
        Element2.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element2.XAxisTick = Nothing
        Element2.YAxisTick = Nothing
        ChartArea2.DefaultElement = Element2
        Line63.Color = System.Drawing.Color.LightGray
        ChartArea2.InteriorLine = Line63
        Label3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label3.GlowColor = System.Drawing.Color.Empty
        Label3.Hotspot = Hotspot4
        Label3.Shadow = Shadow2
        Label3.Truncation = Truncation2
        Label3.Type = dotnetCHARTING.WinForms.LabelType.Pane
        ChartArea2.Label = Label3
        Background4.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background4.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox2.Background = Background4
        LegendBox2.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Background5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry3.Background = Background5
        Line64.Color = System.Drawing.Color.Empty
        LegendEntry3.DividerLine = Line64
        LegendEntry3.Hotspot = Hotspot5
        Label4.GlowColor = System.Drawing.Color.Empty
        Label4.Hotspot = Hotspot6
        Label4.Shadow = Shadow3
        Label4.Truncation = Truncation3
        Label4.Type = dotnetCHARTING.WinForms.LabelType.Pane
        LegendEntry3.LabelStyle = Label4
        LegendEntry3.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        LegendBox2.DefaultEntry = LegendEntry3
        Background6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox2.HeaderBackground = Background6
        Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry4.Background = Background7
        Line65.Color = System.Drawing.Color.Gray
        LegendEntry4.DividerLine = Line65
        LegendEntry4.Hotspot = Hotspot7
        LegendEntry4.Name = "Name"
        LegendEntry4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        LegendEntry4.SortOrder = -1
        LegendEntry4.Value = "Value"
        LegendEntry4.Visible = False
        LegendBox2.HeaderEntry = LegendEntry4
        Label5.GlowColor = System.Drawing.Color.Empty
        Label5.Hotspot = Hotspot8
        Label5.Shadow = Shadow4
        Label5.Truncation = Truncation4
        Label5.Type = dotnetCHARTING.WinForms.LabelType.Pane
        LegendBox2.HeaderLabel = Label5
        Line66.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox2.InteriorLine = Line66
        LegendBox2.LabelStyle = Label4
        Line67.Color = System.Drawing.Color.Gray
        LegendBox2.Line = Line67
        LegendBox2.Padding = 4
        LegendBox2.Position = CType(dotnetCHARTING.WinForms.LegendBoxPosition.Top, Object)
        LegendBox2.Shadow = Shadow5
        LegendBox2.Visible = True
        ChartArea2.LegendBox = LegendBox2
        Line68.Color = System.Drawing.Color.Gray
        ChartArea2.Line = Line68
        ChartArea2.Shadow = Shadow6
        ChartArea2.StartDateOfYear = New Date(CType(0, Long))
        Background8.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box2.Background = Background8
        Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box2.HeaderBackground = Background9
        Label6.GlowColor = System.Drawing.Color.Empty
        Label6.Hotspot = Hotspot9
        Label6.Shadow = Shadow7
        Label6.Truncation = Truncation5
        Label6.Type = dotnetCHARTING.WinForms.LabelType.Pane
        Box2.HeaderLabel = Label6
        Line69.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line69
        Label7.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label7.GlowColor = System.Drawing.Color.Empty
        Label7.Hotspot = Hotspot10
        Label7.Shadow = Shadow8
        Label7.Truncation = Truncation6
        Label7.Type = dotnetCHARTING.WinForms.LabelType.Pane
        Box2.Label = Label7
        Line70.Color = System.Drawing.Color.Gray
        Box2.Line = Line70
        Box2.Position = Nothing
        Box2.Shadow = Shadow9
        Box2.Visible = True
        ChartArea2.TitleBox = Box2
        Line71.Color = System.Drawing.Color.LightGray
        AxisTick2.GridLine = Line71
        Line72.Length = 3
        AxisTick2.Line = Line72
        Axis2.DefaultTick = AxisTick2
        Axis2.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Tick
        Axis2.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.ReverseArrow
        Axis2.LabelMarker = Nothing
        TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
        Axis2.ScaleRange = ScaleRange2
        Axis2.SmartScaleBreakLimit = 2
        Axis2.TickLabelSeparatorLine = Line73
        Axis2.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.TimeIntervalAdvanced = TimeIntervalAdvanced6
        Line74.Color = System.Drawing.Color.Red
        AxisTick3.GridLine = Line74
        Line75.Length = 3
        AxisTick3.Line = Line75
        Axis2.ZeroTick = AxisTick3
        ChartArea2.XAxis = Axis2
        Line76.Color = System.Drawing.Color.LightGray
        AxisTick4.GridLine = Line76
        Line77.Length = 3
        AxisTick4.Line = Line77
        Axis3.DefaultTick = AxisTick4
        Axis3.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Tick
        Axis3.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.ReverseArrow
        Axis3.LabelMarker = Nothing
        TimeIntervalAdvanced7.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced7.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced7
        Axis3.ScaleRange = ScaleRange3
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line78
        Axis3.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced8.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.TimeIntervalAdvanced = TimeIntervalAdvanced8
        Line79.Color = System.Drawing.Color.Red
        AxisTick5.GridLine = Line79
        Line80.Length = 3
        AxisTick5.Line = Line80
        Axis3.ZeroTick = AxisTick5
        ChartArea2.YAxis = Axis3
        Me.Chart_PE.ChartArea = ChartArea2
        Me.Chart_PE.DataGrid = Nothing
        Line97.Color = System.Drawing.Color.LightGray
        AxisTick8.GridLine = Line97
        Line98.Length = 3
        AxisTick8.Line = Line98
        Axis5.DefaultTick = AxisTick8
        Axis5.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Tick
        Axis5.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.ReverseArrow
        Axis5.LabelMarker = Nothing
        TimeIntervalAdvanced11.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced11.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis5.MinorTimeIntervalAdvanced = TimeIntervalAdvanced11
        Axis5.ScaleRange = ScaleRange5
        Axis5.SmartScaleBreakLimit = 2
        Axis5.TickLabelSeparatorLine = Line99
        Axis5.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced12.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced12.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis5.TimeIntervalAdvanced = TimeIntervalAdvanced12
        Line100.Color = System.Drawing.Color.Red
        AxisTick9.GridLine = Line100
        Line101.Length = 3
        AxisTick9.Line = Line101
        Axis5.ZeroTick = AxisTick9
        Me.Chart_PE.DefaultAxis = Axis5
        Me.Chart_PE.DefaultCultureName = ""
        SubValue3.Line = Line81
        SubValue3.Name = ""
        Element3.DefaultSubValue = SubValue3
        Element3.Hotspot = Hotspot11
        Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry5.Background = Background10
        Line82.Color = System.Drawing.Color.Empty
        LegendEntry5.DividerLine = Line82
        LegendEntry5.Hotspot = Hotspot12
        LegendEntry5.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element3.LegendEntry = LegendEntry5
        Element3.Outline = Line83
        Element3.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot13
        SmartLabel1.Line = Line84
        SmartLabel1.Shadow = Shadow10
        SmartLabel1.Truncation = Truncation7
        SmartLabel1.Type = dotnetCHARTING.WinForms.LabelType.Pane
        Element3.SmartLabel = SmartLabel1
        Element3.XAxisTick = Nothing
        Element3.YAxisTick = Nothing
        Me.Chart_PE.DefaultElement = Element3
        Me.Chart_PE.DefaultShadow = Shadow11
        Me.Chart_PE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_PE.FunnelNozzleWidthPercentage = CType(35, Short)
        Me.Chart_PE.Location = New System.Drawing.Point(3, 21)
        Me.Chart_PE.Name = "Chart_PE"
        Me.Chart_PE.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_PE.NoDataLabel.Hotspot = Hotspot14
        Me.Chart_PE.NoDataLabel.Shadow = Shadow12
        Me.Chart_PE.NoDataLabel.Text = "No Data"
        Me.Chart_PE.NoDataLabel.Truncation = Truncation8
        Me.Chart_PE.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Pane
        Me.Chart_PE.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_PE.Size = New System.Drawing.Size(694, 121)
        Me.Chart_PE.SmartLabelLine = Line84
        Me.Chart_PE.SpacingPercentageNested = CType(4, Short)
        Me.Chart_PE.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_PE.TabIndex = 0
        Me.Chart_PE.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
        Me.Chart_PE.ToolTipTemplate = ""
        Background11.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea3.Background = Background11
        ChartArea3.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue4.Line = Line85
        SubValue4.Name = ""
        Element4.DefaultSubValue = SubValue4
        Element4.Hotspot = Hotspot15
        Background12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry6.Background = Background12
        Line86.Color = System.Drawing.Color.Empty
        LegendEntry6.DividerLine = Line86
        LegendEntry6.Hotspot = Hotspot16
        LegendEntry6.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element4.LegendEntry = LegendEntry6
        Element4.Outline = Line87
        Element4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Default
        Element4.XAxisTick = Nothing
        Element4.YAxisTick = Nothing
        ChartArea3.DefaultElement = Element4
        Line88.Color = System.Drawing.Color.LightGray
        ChartArea3.InteriorLine = Line88
        Label8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label8.GlowColor = System.Drawing.Color.Empty
        Label8.Hotspot = Hotspot17
        Label8.Shadow = Shadow13
        Label8.Truncation = Truncation9
        Label8.Type = dotnetCHARTING.WinForms.LabelType.Pane
        ChartArea3.Label = Label8
        ChartArea3.LegendBox = Nothing
        Line89.Color = System.Drawing.Color.Gray
        ChartArea3.Line = Line89
        ChartArea3.Shadow = Shadow14
        ChartArea3.StartDateOfYear = New Date(CType(0, Long))
        Background13.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box3.Background = Background13
        Background14.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box3.HeaderBackground = Background14
        Label9.GlowColor = System.Drawing.Color.Empty
        Label9.Hotspot = Hotspot18
        Label9.Shadow = Shadow15
        Label9.Truncation = Truncation10
        Label9.Type = dotnetCHARTING.WinForms.LabelType.Pane
        Box3.HeaderLabel = Label9
        Line90.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box3.InteriorLine = Line90
        Label10.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label10.GlowColor = System.Drawing.Color.Empty
        Label10.Hotspot = Hotspot19
        Label10.Shadow = Shadow16
        Label10.Truncation = Truncation11
        Label10.Type = dotnetCHARTING.WinForms.LabelType.Pane
        Box3.Label = Label10
        Line91.Color = System.Drawing.Color.Gray
        Box3.Line = Line91
        Box3.Position = Nothing
        Box3.Shadow = Shadow17
        Box3.Visible = True
        ChartArea3.TitleBox = Box3
        ChartArea3.XAxis = Axis2
        Line92.Color = System.Drawing.Color.LightGray
        AxisTick6.GridLine = Line92
        Line93.Length = 3
        AxisTick6.Line = Line93
        Axis4.DefaultTick = AxisTick6
        Axis4.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Tick
        Axis4.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.ReverseArrow
        Axis4.LabelMarker = Nothing
        TimeIntervalAdvanced9.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced9.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced9
        Axis4.ScaleRange = ScaleRange4
        Axis4.SmartScaleBreakLimit = 2
        Axis4.TickLabelSeparatorLine = Line94
        Axis4.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced10.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced10.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.TimeIntervalAdvanced = TimeIntervalAdvanced10
        Line95.Color = System.Drawing.Color.Red
        AxisTick7.GridLine = Line95
        Line96.Length = 3
        AxisTick7.Line = Line96
        Axis4.ZeroTick = AxisTick7
        ChartArea3.YAxis = Axis4
        Me.Chart_PE.VolumeArea = ChartArea3
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.ListView_EE)
        Me.UltraTabPageControl6.Controls.Add(Me.Group_EE)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(700, 291)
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
        Me.ListView_EE.Location = New System.Drawing.Point(0, 151)
        Me.ListView_EE.MultiSelect = False
        Me.ListView_EE.Name = "ListView_EE"
        Me.ListView_EE.Scrollable = False
        Me.ListView_EE.ShowGroups = False
        Me.ListView_EE.Size = New System.Drawing.Size(700, 140)
        Me.ListView_EE.TabIndex = 59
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
        Me.Group_EE.Location = New System.Drawing.Point(0, 0)
        Me.Group_EE.Name = "Group_EE"
        Me.Group_EE.Size = New System.Drawing.Size(700, 145)
        Me.Group_EE.TabIndex = 1
        Me.Group_EE.Text = "Auswertung"
        Me.Group_EE.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Chart_EE
        '
        Me.Chart_EE.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_EE.ApplicationDNC = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart_EE.Background.Color = System.Drawing.Color.White
        Me.Chart_EE.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
