Partial Class Form_Projekt_18599_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    'REMARK: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea6 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background18 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element6 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue6 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line18 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry9 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background19 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label15 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot19 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation11 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox4 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background20 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry10 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background21 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot20 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label16 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot21 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow17 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation12 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background22 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry11 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background23 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot22 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label17 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot23 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow18 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation13 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow19 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow20 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box6 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background24 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background25 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label18 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot24 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow21 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation14 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label19 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot25 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow22 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation15 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow23 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis6 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced8 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange7 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced9 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick7 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis7 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced10 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange8 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced11 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick9 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line38 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis8 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick10 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line39 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced12 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange9 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced13 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick11 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line43 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element7 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue7 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line44 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot26 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry12 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background26 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line45 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot27 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line46 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel4 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot28 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line47 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow24 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation16 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow25 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot29 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow26 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation17 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea7 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background27 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element8 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue8 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line48 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot30 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry13 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background28 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line49 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot31 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line50 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line51 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label20 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot32 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow27 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation18 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line52 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow28 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box7 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background29 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background30 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label21 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot33 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow29 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation19 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line53 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label22 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot34 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow30 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation20 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line54 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow31 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis9 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick12 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line55 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line56 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced14 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange10 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line57 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced15 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick13 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line58 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line59 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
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
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Grafik_KfW_WB_4108 = New Grafik_KfW_WB_4108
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
        Me.Button_OK = New System.Windows.Forms.Button
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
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
        Me.UltraTabPageControl12.SuspendLayout()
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
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(774, 482)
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
        Me.ListView_PE.Location = New System.Drawing.Point(0, 342)
        Me.ListView_PE.MultiSelect = False
        Me.ListView_PE.Name = "ListView_PE"
        Me.ListView_PE.Scrollable = False
        Me.ListView_PE.ShowGroups = False
        Me.ListView_PE.Size = New System.Drawing.Size(774, 140)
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
        Me.Group_Projekt.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomOnBorder
        Me.Group_Projekt.Location = New System.Drawing.Point(0, 3)
        Me.Group_Projekt.Name = "Group_Projekt"
        Me.Group_Projekt.Size = New System.Drawing.Size(774, 333)
        Me.Group_Projekt.TabIndex = 1
        Me.Group_Projekt.Text = "Auswertung"
        Me.Group_Projekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Chart_PE
        '
        Me.Chart_PE.Application = "<DOTNETCHARTING_APPLICATION_KEY>"
        Me.Chart_PE.ApplicationDNC = "<DOTNETCHARTING_APPLICATION_KEY>"
        Me.Chart_PE.Background.Color = System.Drawing.Color.White
        Me.Chart_PE.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Background18.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background18.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea6.Background = Background18
        ChartArea6.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Line18.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue6.Line = Line18
        SubValue6.Name = ""
        Element6.DefaultSubValue = SubValue6
        Element6.Hotspot = Hotspot17
        Background19.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry9.Background = Background19
        Line19.Color = System.Drawing.Color.Empty
        LegendEntry9.DividerLine = Line19
        LegendEntry9.Hotspot = Hotspot18
        LegendEntry9.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element6.LegendEntry = LegendEntry9
        Element6.Outline = Line20
        Element6.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element6.XAxisTick = Nothing
        Element6.YAxisTick = Nothing
        ChartArea6.DefaultElement = Element6
        Line21.Color = System.Drawing.Color.LightGray
        ChartArea6.InteriorLine = Line21
        Label15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label15.GlowColor = System.Drawing.Color.Empty
        Label15.Hotspot = Hotspot19
        Label15.Shadow = Shadow16
        Label15.Truncation = Truncation11
        Label15.Type = dotnetCHARTING.WinForms.LabelType.Text
        ChartArea6.Label = Label15
        Background20.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background20.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox4.Background = Background20
        LegendBox4.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Background21.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry10.Background = Background21
        Line22.Color = System.Drawing.Color.Empty
        LegendEntry10.DividerLine = Line22
        LegendEntry10.Hotspot = Hotspot20
        Label16.GlowColor = System.Drawing.Color.Empty
        Label16.Hotspot = Hotspot21
        Label16.Shadow = Shadow17
        Label16.Truncation = Truncation12
        Label16.Type = dotnetCHARTING.WinForms.LabelType.Text
        LegendEntry10.LabelStyle = Label16
        LegendEntry10.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        LegendBox4.DefaultEntry = LegendEntry10
        Background22.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox4.HeaderBackground = Background22
        Background23.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry11.Background = Background23
        Line23.Color = System.Drawing.Color.Gray
        LegendEntry11.DividerLine = Line23
        LegendEntry11.Hotspot = Hotspot22
        LegendEntry11.Name = "Name"
        LegendEntry11.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        LegendEntry11.SortOrder = -1
        LegendEntry11.Value = "Value"
        LegendEntry11.Visible = False
        LegendBox4.HeaderEntry = LegendEntry11
        Label17.GlowColor = System.Drawing.Color.Empty
        Label17.Hotspot = Hotspot23
        Label17.Shadow = Shadow18
        Label17.Truncation = Truncation13
        Label17.Type = dotnetCHARTING.WinForms.LabelType.Text
        LegendBox4.HeaderLabel = Label17
        Line24.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox4.InteriorLine = Line24
        LegendBox4.LabelStyle = Label16
        Line25.Color = System.Drawing.Color.Gray
        LegendBox4.Line = Line25
        LegendBox4.Padding = 4
        LegendBox4.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
        LegendBox4.Shadow = Shadow19
        LegendBox4.Visible = True
        ChartArea6.LegendBox = LegendBox4
        Line26.Color = System.Drawing.Color.Gray
        ChartArea6.Line = Line26
        ChartArea6.Shadow = Shadow20
        ChartArea6.StartDateOfYear = New Date(CType(0, Long))
        Background24.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background24.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box6.Background = Background24
        Background25.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box6.HeaderBackground = Background25
        Label18.GlowColor = System.Drawing.Color.Empty
        Label18.Hotspot = Hotspot24
        Label18.Shadow = Shadow21
        Label18.Truncation = Truncation14
        Label18.Type = dotnetCHARTING.WinForms.LabelType.Text
        Box6.HeaderLabel = Label18
        Line27.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box6.InteriorLine = Line27
        Label19.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label19.GlowColor = System.Drawing.Color.Empty
        Label19.Hotspot = Hotspot25
        Label19.Shadow = Shadow22
        Label19.Truncation = Truncation15
        Label19.Type = dotnetCHARTING.WinForms.LabelType.Text
        Box6.Label = Label19
        Line28.Color = System.Drawing.Color.Gray
        Box6.Line = Line28
        Box6.Position = Nothing
        Box6.Shadow = Shadow23
        Box6.Visible = True
        ChartArea6.TitleBox = Box6
        Line29.Color = System.Drawing.Color.LightGray
        AxisTick6.GridLine = Line29
        Line30.Length = 3
        AxisTick6.Line = Line30
        Axis6.DefaultTick = AxisTick6
        Axis6.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Inside
        Axis6.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
        Axis6.LabelMarker = Nothing
        TimeIntervalAdvanced8.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis6.MinorTimeIntervalAdvanced = TimeIntervalAdvanced8
        Axis6.ScaleRange = ScaleRange7
        Axis6.SmartScaleBreakLimit = 2
        Axis6.TickLabelSeparatorLine = Line31
        Axis6.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced9.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced9.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis6.TimeIntervalAdvanced = TimeIntervalAdvanced9
        Line32.Color = System.Drawing.Color.Red
        AxisTick7.GridLine = Line32
        Line33.Length = 3
        AxisTick7.Line = Line33
        Axis6.ZeroTick = AxisTick7
        ChartArea6.XAxis = Axis6
        Line34.Color = System.Drawing.Color.LightGray
        AxisTick8.GridLine = Line34
        Line35.Length = 3
        AxisTick8.Line = Line35
        Axis7.DefaultTick = AxisTick8
        Axis7.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Inside
        Axis7.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
        Axis7.LabelMarker = Nothing
        TimeIntervalAdvanced10.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced10.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis7.MinorTimeIntervalAdvanced = TimeIntervalAdvanced10
        Axis7.ScaleRange = ScaleRange8
        Axis7.SmartScaleBreakLimit = 2
        Axis7.TickLabelSeparatorLine = Line36
        Axis7.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced11.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced11.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis7.TimeIntervalAdvanced = TimeIntervalAdvanced11
        Line37.Color = System.Drawing.Color.Red
        AxisTick9.GridLine = Line37
        Line38.Length = 3
        AxisTick9.Line = Line38
        Axis7.ZeroTick = AxisTick9
        ChartArea6.YAxis = Axis7
        Me.Chart_PE.ChartArea = ChartArea6
        Me.Chart_PE.DataGrid = Nothing
        Line39.Color = System.Drawing.Color.LightGray
        AxisTick10.GridLine = Line39
        Line40.Length = 3
        AxisTick10.Line = Line40
        Axis8.DefaultTick = AxisTick10
        Axis8.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Inside
        Axis8.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
        Axis8.LabelMarker = Nothing
        TimeIntervalAdvanced12.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced12.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis8.MinorTimeIntervalAdvanced = TimeIntervalAdvanced12
        Axis8.ScaleRange = ScaleRange9
        Axis8.SmartScaleBreakLimit = 2
        Axis8.TickLabelSeparatorLine = Line41
        Axis8.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced13.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced13.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis8.TimeIntervalAdvanced = TimeIntervalAdvanced13
        Line42.Color = System.Drawing.Color.Red
        AxisTick11.GridLine = Line42
        Line43.Length = 3
        AxisTick11.Line = Line43
        Axis8.ZeroTick = AxisTick11
        Me.Chart_PE.DefaultAxis = Axis8
        Me.Chart_PE.DefaultCultureName = ""
        SubValue7.Line = Line44
        SubValue7.Name = ""
        Element7.DefaultSubValue = SubValue7
        Element7.Hotspot = Hotspot26
        Background26.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry12.Background = Background26
        Line45.Color = System.Drawing.Color.Empty
        LegendEntry12.DividerLine = Line45
        LegendEntry12.Hotspot = Hotspot27
        LegendEntry12.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element7.LegendEntry = LegendEntry12
        Element7.Outline = Line46
        Element7.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        SmartLabel4.Color = System.Drawing.Color.Empty
        SmartLabel4.GlowColor = System.Drawing.Color.Empty
        SmartLabel4.Hotspot = Hotspot28
        SmartLabel4.Line = Line47
        SmartLabel4.Shadow = Shadow24
        SmartLabel4.Truncation = Truncation16
        SmartLabel4.Type = dotnetCHARTING.WinForms.LabelType.Text
        Element7.SmartLabel = SmartLabel4
        Element7.XAxisTick = Nothing
        Element7.YAxisTick = Nothing
        Me.Chart_PE.DefaultElement = Element7
        Me.Chart_PE.DefaultShadow = Shadow25
        Me.Chart_PE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_PE.FunnelNozzleWidthPercentage = 35
        Me.Chart_PE.Location = New System.Drawing.Point(3, 21)
        Me.Chart_PE.Name = "Chart_PE"
        Me.Chart_PE.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart_PE.NoDataLabel.Hotspot = Hotspot29
        Me.Chart_PE.NoDataLabel.Shadow = Shadow26
        Me.Chart_PE.NoDataLabel.Text = "No Data"
        Me.Chart_PE.NoDataLabel.Truncation = Truncation17
        Me.Chart_PE.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Text
        Me.Chart_PE.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart_PE.Size = New System.Drawing.Size(768, 309)
        Me.Chart_PE.SmartLabelLine = Line47
        Me.Chart_PE.SpacingPercentageNested = 4
        Me.Chart_PE.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart_PE.TabIndex = 0
        Me.Chart_PE.TempDirectory = "C:\Dokumente und Einstellungen\Anwender\Lokale Einstellungen\Temp\"
        Me.Chart_PE.ToolTipTemplate = ""
        Background27.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background27.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea7.Background = Background27
        ChartArea7.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        SubValue8.Line = Line48
        SubValue8.Name = ""
        Element8.DefaultSubValue = SubValue8
        Element8.Hotspot = Hotspot30
        Background28.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry13.Background = Background28
        Line49.Color = System.Drawing.Color.Empty
        LegendEntry13.DividerLine = Line49
        LegendEntry13.Hotspot = Hotspot31
        LegendEntry13.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element8.LegendEntry = LegendEntry13
        Element8.Outline = Line50
        Element8.ShapeType = dotnetCHARTING.WinForms.ShapeType.None
        Element8.XAxisTick = Nothing
        Element8.YAxisTick = Nothing
        ChartArea7.DefaultElement = Element8
        Line51.Color = System.Drawing.Color.LightGray
        ChartArea7.InteriorLine = Line51
        Label20.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label20.GlowColor = System.Drawing.Color.Empty
        Label20.Hotspot = Hotspot32
        Label20.Shadow = Shadow27
        Label20.Truncation = Truncation18
        Label20.Type = dotnetCHARTING.WinForms.LabelType.Text
        ChartArea7.Label = Label20
        ChartArea7.LegendBox = Nothing
        Line52.Color = System.Drawing.Color.Gray
        ChartArea7.Line = Line52
        ChartArea7.Shadow = Shadow28
        ChartArea7.StartDateOfYear = New Date(CType(0, Long))
        Background29.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background29.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box7.Background = Background29
        Background30.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box7.HeaderBackground = Background30
        Label21.GlowColor = System.Drawing.Color.Empty
        Label21.Hotspot = Hotspot33
        Label21.Shadow = Shadow29
        Label21.Truncation = Truncation19
        Label21.Type = dotnetCHARTING.WinForms.LabelType.Text
        Box7.HeaderLabel = Label21
        Line53.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box7.InteriorLine = Line53
        Label22.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label22.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label22.GlowColor = System.Drawing.Color.Empty
        Label22.Hotspot = Hotspot34
        Label22.Shadow = Shadow30
        Label22.Truncation = Truncation20
        Label22.Type = dotnetCHARTING.WinForms.LabelType.Text
        Box7.Label = Label22
        Line54.Color = System.Drawing.Color.Gray
        Box7.Line = Line54
        Box7.Position = Nothing
        Box7.Shadow = Shadow31
        Box7.Visible = True
        ChartArea7.TitleBox = Box7
        ChartArea7.XAxis = Axis6
        Line55.Color = System.Drawing.Color.LightGray
        AxisTick12.GridLine = Line55
        Line56.Length = 3
        AxisTick12.Line = Line56
        Axis9.DefaultTick = AxisTick12
        Axis9.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Inside
        Axis9.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
        Axis9.LabelMarker = Nothing
        TimeIntervalAdvanced14.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced14.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis9.MinorTimeIntervalAdvanced = TimeIntervalAdvanced14
        Axis9.ScaleRange = ScaleRange10
        Axis9.SmartScaleBreakLimit = 2
        Axis9.TickLabelSeparatorLine = Line57
        Axis9.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
        TimeIntervalAdvanced15.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced15.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis9.TimeIntervalAdvanced = TimeIntervalAdvanced15
        Line58.Color = System.Drawing.Color.Red
        AxisTick13.GridLine = Line58
        Line59.Length = 3
        AxisTick13.Line = Line59
        Axis9.ZeroTick = AxisTick13
        ChartArea7.YAxis = Axis9
        Me.Chart_PE.VolumeArea = ChartArea7
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.ListView_EE)
        Me.UltraTabPageControl8.Controls.Add(Me.Group_EE)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(774, 482)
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
        Me.ListView_EE.Location = New System.Drawing.Point(0, 342)
        Me.ListView_EE.MultiSelect = False
        Me.ListView_EE.Name = "ListView_EE"
        Me.ListView_EE.Scrollable = False
        Me.ListView_EE.ShowGroups = False
        Me.ListView_EE.Size = New System.Drawing.Size(774, 140)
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
        Me.Group_EE.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomOnBorder
        Me.Group_EE.Location = New System.Drawing.Point(0, 3)
        Me.Group_EE.Name = "Group_EE"
        Me.Group_EE.Size = New System.Drawing.Size(774, 333)
        Me.Group_EE.TabIndex = 60
        Me.Group_EE.Text = "Auswertung"
        Me.Group_EE.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Chart_EE
        '
        Me.Chart_EE.Application = "<DOTNETCHARTING_APPLICATION_KEY>"
        Me.Chart_EE.ApplicationDNC = "<DOTNETCHARTING_APPLICATION_KEY>"
        Me.Chart_EE.Background.Color = System.Drawing.Color.White
        Me.Chart_EE.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
