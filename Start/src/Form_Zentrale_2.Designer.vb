Partial Class Form_Zentrale_2
	Inherits System.Windows.Forms.Form

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim ChartArea4 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
		Dim Background4 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Element4 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
		Dim SubValue4 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
		Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot4 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background5 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot5 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot6 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim LegendBox4 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
		Dim Background6 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim LegendEntry6 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Box4 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
		Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Background11 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Axis6 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick18 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim ScaleRange6 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced7 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick19 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Axis7 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick20 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim ScaleRange7 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced8 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick21 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line38 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line39 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Axis9 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick24 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line56 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line57 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim ScaleRange9 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line58 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced11 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick25 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line59 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line60 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Element5 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
		Dim SubValue5 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
		Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim LegendEntry7 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim SmartLabel4 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
		Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line43 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim ChartArea5 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
		Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Element6 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
		Dim SubValue6 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
		Dim Line44 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim LegendEntry8 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
		Dim Background14 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Line45 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Line46 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line47 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label9 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot19 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation11 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line48 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow17 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Box5 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
		Dim Background15 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Background16 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
		Dim Label10 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot20 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow18 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation12 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line49 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Label11 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
		Dim Hotspot21 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
		Dim Shadow19 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Truncation13 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
		Dim Line50 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Shadow20 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
		Dim Axis8 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
		Dim AxisTick22 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line51 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line52 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced9 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim ScaleRange8 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
		Dim Line53 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim TimeIntervalAdvanced10 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
		Dim AxisTick23 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
		Dim Line54 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim Line55 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
		Dim AppearanceBase1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plausibilitätsprüfung")
		Me.Panel_Chart = New Infragistics.Win.Misc.UltraPanel
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Button_Energieklassen_WB = New System.Windows.Forms.Button
		Me.Steuerelement_WB_Label = New Steuerelement_Grafik_EPass.Steuerelement_WB_Label
		Me.SwitchButton_Onlineberechnung = New DevComponents.DotNetBar.Controls.SwitchButton
		Me.SwitchButton_Iteration = New DevComponents.DotNetBar.Controls.SwitchButton
		Me.Label_Anzeige = New System.Windows.Forms.Label
		Me.Label_Onlineberechnung = New System.Windows.Forms.Label
		Me.SwitchButton_EnEV_KfW = New DevComponents.DotNetBar.Controls.SwitchButton
		Me.Label_Iteration = New System.Windows.Forms.Label
		Me.Chart1 = New dotnetCHARTING.WinForms.Chart
		Me.Panel_Reserve = New Infragistics.Win.Misc.UltraPanel
		Me.Button_Wiki_einzel = New System.Windows.Forms.Button
		Me.Combo_INI_Typ_schreiben = New System.Windows.Forms.ComboBox
		Me.Combo_INI_Aufbau_schreiben = New System.Windows.Forms.ComboBox
		Me.Combo_INI_Gebaeude_schreiben = New System.Windows.Forms.ComboBox
		Me.Check_Debug = New System.Windows.Forms.CheckBox
		Me.Button_Wiki_alle = New System.Windows.Forms.Button
		Me.Button_Beiblatt_3 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.Combo_INI_Jahr_schreiben = New System.Windows.Forms.ComboBox
		Me.Panel_Plausibilitaetspruefung = New Infragistics.Win.Misc.UltraPanel
		Me.TreeView_Plausibilitaetspruefung = New System.Windows.Forms.TreeView
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.UltraTabbedMdiManager1 = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
		Me.PanelDemoversion = New System.Windows.Forms.Panel
		Me.TextBox_Hardware_ID = New System.Windows.Forms.TextBox
		Me.Label_Hinweis_Starts = New System.Windows.Forms.Label
		Me.Label_max_Starts = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Button_Lizenzdatei_laden = New System.Windows.Forms.Button
		Me.Button_Demo_starten = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.ProgressBar = New System.Windows.Forms.ProgressBar
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
		Me._Form_Zentrale_2_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
		Me._Form_Zentrale_2_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._Form_Zentrale_2_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
		Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
		Me._Form_Zentrale_2UnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
		Me._Form_Zentrale_2UnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
		Me._Form_Zentrale_2UnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
		Me._Form_Zentrale_2UnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
		Me._Form_Zentrale_2AutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
		Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
		Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
		Me.DockableWindow3 = New Infragistics.Win.UltraWinDock.DockableWindow
		Me.UltraStatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
		Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.PanelPBSDemoversion = New System.Windows.Forms.Panel
		Me.Button_Demoversion = New System.Windows.Forms.Button
		Me.listBox1 = New System.Windows.Forms.ListBox
		Me.Button_PBS_Lizenz_einlesen = New System.Windows.Forms.Button
		Me.Button_PBS_pruefen = New System.Windows.Forms.Button
		Me.RichTextBoxDongleStatus = New System.Windows.Forms.RichTextBox
		Me.WindowDockingArea4 = New Infragistics.Win.UltraWinDock.WindowDockingArea
		Me.WindowDockingArea3 = New Infragistics.Win.UltraWinDock.WindowDockingArea
		Me.Panel_Chart.ClientArea.SuspendLayout()
		Me.Panel_Chart.SuspendLayout()
		Me.Panel1.SuspendLayout()
		CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel_Reserve.ClientArea.SuspendLayout()
		Me.Panel_Reserve.SuspendLayout()
		Me.Panel_Plausibilitaetspruefung.ClientArea.SuspendLayout()
		Me.Panel_Plausibilitaetspruefung.SuspendLayout()
		CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelDemoversion.SuspendLayout()
		CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.DockableWindow2.SuspendLayout()
		Me.DockableWindow1.SuspendLayout()
		Me.DockableWindow3.SuspendLayout()
		CType(Me.UltraStatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.WindowDockingArea2.SuspendLayout()
		Me.PanelPBSDemoversion.SuspendLayout()
		Me.WindowDockingArea4.SuspendLayout()
		Me.SuspendLayout()
		'Panel_Chart
		Me.Panel_Chart.ClientArea.Controls.Add(Me.Panel1)
		Me.Panel_Chart.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel_Chart.Location = New System.Drawing.Point(0, 20)
		Me.Panel_Chart.Name = "Panel_Chart"
		Me.Panel_Chart.Size = New System.Drawing.Size(232, 532)
		Me.Panel_Chart.TabIndex = 97
		'Panel1
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Controls.Add(Me.Button_Energieklassen_WB)
		Me.Panel1.Controls.Add(Me.Steuerelement_WB_Label)
		Me.Panel1.Controls.Add(Me.SwitchButton_Onlineberechnung)
		Me.Panel1.Controls.Add(Me.SwitchButton_Iteration)
		Me.Panel1.Controls.Add(Me.Label_Anzeige)
		Me.Panel1.Controls.Add(Me.Label_Onlineberechnung)
		Me.Panel1.Controls.Add(Me.SwitchButton_EnEV_KfW)
		Me.Panel1.Controls.Add(Me.Label_Iteration)
		Me.Panel1.Controls.Add(Me.Chart1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(232, 532)
		Me.Panel1.TabIndex = 11
		'Button_Energieklassen_WB
		Me.Button_Energieklassen_WB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_Energieklassen_WB.Location = New System.Drawing.Point(206, 338)
		Me.Button_Energieklassen_WB.Name = "Button_Energieklassen_WB"
		Me.Button_Energieklassen_WB.Size = New System.Drawing.Size(17, 18)
		Me.Button_Energieklassen_WB.TabIndex = 13
		Me.Button_Energieklassen_WB.Text = "^"
		Me.Button_Energieklassen_WB.UseVisualStyleBackColor = True
		'Steuerelement_WB_Label
		Me.Steuerelement_WB_Label.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Steuerelement_WB_Label.BackColor = System.Drawing.Color.Silver
		Me.Steuerelement_WB_Label.Bildname = Nothing
		Me.Steuerelement_WB_Label.DatenPfad = "C:\Users\Anwender\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\g4" & _
				"eun2ny01"
		Me.Steuerelement_WB_Label.EnEV = 1
		Me.Steuerelement_WB_Label.Location = New System.Drawing.Point(3, 272)
		Me.Steuerelement_WB_Label.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Steuerelement_WB_Label.Name = "Steuerelement_WB_Label"
		Me.Steuerelement_WB_Label.Size = New System.Drawing.Size(225, 87)
		Me.Steuerelement_WB_Label.Skala = 0
		Me.Steuerelement_WB_Label.TabIndex = 12
		Me.Steuerelement_WB_Label.Visible = False
		Me.Steuerelement_WB_Label.Wert_EE = 0.0!
		Me.Steuerelement_WB_Label.Wert_PE = 0.0!
		Me.Steuerelement_WB_Label.Wert_vorh = 0.0!
		Me.Steuerelement_WB_Label.Wert_zul_Altbau = 0.0!
		Me.Steuerelement_WB_Label.Wert_zul_Neubau = 0.0!
		'SwitchButton_Onlineberechnung
		Me.SwitchButton_Onlineberechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.SwitchButton_Onlineberechnung.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.SwitchButton_Onlineberechnung.Location = New System.Drawing.Point(125, 368)
		Me.SwitchButton_Onlineberechnung.Name = "SwitchButton_Onlineberechnung"
		Me.SwitchButton_Onlineberechnung.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.SwitchButton_Onlineberechnung.OffText = "Aus"
		Me.SwitchButton_Onlineberechnung.OnText = "An"
		Me.SwitchButton_Onlineberechnung.Size = New System.Drawing.Size(94, 22)
		Me.SwitchButton_Onlineberechnung.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.SwitchButton_Onlineberechnung.SwitchWidth = 30
		Me.SwitchButton_Onlineberechnung.TabIndex = 7
		Me.SwitchButton_Onlineberechnung.Value = True
		Me.SwitchButton_Onlineberechnung.ValueObject = "Y"
		'SwitchButton_Iteration
		Me.SwitchButton_Iteration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.SwitchButton_Iteration.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.SwitchButton_Iteration.Location = New System.Drawing.Point(125, 398)
		Me.SwitchButton_Iteration.Name = "SwitchButton_Iteration"
		Me.SwitchButton_Iteration.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.SwitchButton_Iteration.OffText = "Aus"
		Me.SwitchButton_Iteration.OnText = "An"
		Me.SwitchButton_Iteration.Size = New System.Drawing.Size(94, 22)
		Me.SwitchButton_Iteration.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.SwitchButton_Iteration.SwitchWidth = 30
		Me.SwitchButton_Iteration.TabIndex = 6
		Me.SwitchButton_Iteration.Value = True
		Me.SwitchButton_Iteration.ValueObject = "Y"
		'Label_Anzeige
		Me.Label_Anzeige.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label_Anzeige.AutoSize = True
		Me.Label_Anzeige.BackColor = System.Drawing.Color.Transparent
		Me.Label_Anzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Anzeige.Location = New System.Drawing.Point(6, 428)
		Me.Label_Anzeige.Name = "Label_Anzeige"
		Me.Label_Anzeige.Size = New System.Drawing.Size(57, 16)
		Me.Label_Anzeige.TabIndex = 10
		Me.Label_Anzeige.Text = "Anzeige"
		'Label_Onlineberechnung
		Me.Label_Onlineberechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label_Onlineberechnung.AutoSize = True
		Me.Label_Onlineberechnung.BackColor = System.Drawing.Color.Transparent
		Me.Label_Onlineberechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Onlineberechnung.Location = New System.Drawing.Point(6, 372)
		Me.Label_Onlineberechnung.Name = "Label_Onlineberechnung"
		Me.Label_Onlineberechnung.Size = New System.Drawing.Size(117, 16)
		Me.Label_Onlineberechnung.TabIndex = 8
		Me.Label_Onlineberechnung.Text = "Onlineberechnung"
		'SwitchButton_EnEV_KfW
		Me.SwitchButton_EnEV_KfW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.SwitchButton_EnEV_KfW.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.SwitchButton_EnEV_KfW.Location = New System.Drawing.Point(125, 424)
		Me.SwitchButton_EnEV_KfW.Name = "SwitchButton_EnEV_KfW"
		Me.SwitchButton_EnEV_KfW.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.SwitchButton_EnEV_KfW.OffText = "KfW"
		Me.SwitchButton_EnEV_KfW.OnText = "EnEV"
		Me.SwitchButton_EnEV_KfW.Size = New System.Drawing.Size(94, 22)
		Me.SwitchButton_EnEV_KfW.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.SwitchButton_EnEV_KfW.SwitchWidth = 30
		Me.SwitchButton_EnEV_KfW.TabIndex = 5
		Me.SwitchButton_EnEV_KfW.Value = True
		Me.SwitchButton_EnEV_KfW.ValueObject = "Y"
		'Label_Iteration
		Me.Label_Iteration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label_Iteration.AutoSize = True
		Me.Label_Iteration.BackColor = System.Drawing.Color.Transparent
		Me.Label_Iteration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Iteration.Location = New System.Drawing.Point(6, 399)
		Me.Label_Iteration.Name = "Label_Iteration"
		Me.Label_Iteration.Size = New System.Drawing.Size(70, 16)
		Me.Label_Iteration.TabIndex = 9
		Me.Label_Iteration.Text = "Iterationen"
		'Chart1
		Me.Chart1.Application = "YOUR_DOTNETCHARTING_APPLICATION_KEY"
		Me.Chart1.ApplicationDNC = "YOUR_DOTNETCHARTING_APPLICATION_KEY"
		Me.Chart1.BackColor = System.Drawing.SystemColors.MenuHighlight
		Me.Chart1.Background.Color = System.Drawing.Color.AliceBlue
		Me.Chart1.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Background4.Color = System.Drawing.Color.AliceBlue
		Background4.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		ChartArea4.Background = Background4
		ChartArea4.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
		Line19.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
		SubValue4.Line = Line19
		SubValue4.Name = ""
		Element4.DefaultSubValue = SubValue4
		Element4.Hotspot = Hotspot4
		Background5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry4.Background = Background5
		Line20.Color = System.Drawing.Color.Empty
		LegendEntry4.DividerLine = Line20
		LegendEntry4.Hotspot = Hotspot5
		LegendEntry4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		Element4.LegendEntry = LegendEntry4
		Element4.Outline = Line21
		Element4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		Element4.XAxisTick = Nothing
		Element4.YAxisTick = Nothing
		ChartArea4.DefaultElement = Element4
		Line22.Color = System.Drawing.Color.LightGray
		ChartArea4.InteriorLine = Line22
		Label4.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Label4.GlowColor = System.Drawing.Color.Empty
		Label4.Hotspot = Hotspot6
		Label4.Shadow = Shadow5
		Label4.Truncation = Truncation4
		Label4.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		ChartArea4.Label = Label4
		Background6.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
		Background6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendBox4.Background = Background6
		LegendBox4.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Round
		Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry5.Background = Background7
		Line23.Color = System.Drawing.Color.Empty
		LegendEntry5.DividerLine = Line23
		LegendEntry5.Hotspot = Hotspot7
		Label5.GlowColor = System.Drawing.Color.Empty
		Label5.Hotspot = Hotspot8
		Label5.Shadow = Shadow6
		Label5.Truncation = Truncation5
		Label5.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		LegendEntry5.LabelStyle = Label5
		LegendEntry5.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		LegendBox4.DefaultEntry = LegendEntry5
		Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendBox4.HeaderBackground = Background8
		Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry6.Background = Background9
		Line24.Color = System.Drawing.Color.Gray
		LegendEntry6.DividerLine = Line24
		LegendEntry6.Hotspot = Hotspot9
		LegendEntry6.Name = "Name"
		LegendEntry6.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		LegendEntry6.SortOrder = -1
		LegendEntry6.Value = "Value"
		LegendEntry6.Visible = False
		LegendBox4.HeaderEntry = LegendEntry6
		Label6.GlowColor = System.Drawing.Color.Empty
		Label6.Hotspot = Hotspot10
		Label6.Shadow = Shadow7
		Label6.Truncation = Truncation6
		Label6.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		LegendBox4.HeaderLabel = Label6
		Line25.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		LegendBox4.InteriorLine = Line25
		LegendBox4.LabelStyle = Label5
		Line26.Color = System.Drawing.Color.Gray
		LegendBox4.Line = Line26
		LegendBox4.Padding = 4
		LegendBox4.Position = dotnetCHARTING.WinForms.LegendBoxPosition.Top
		LegendBox4.Shadow = Shadow8
		LegendBox4.Visible = True
		ChartArea4.LegendBox = LegendBox4
		Line27.Color = System.Drawing.Color.Gray
		ChartArea4.Line = Line27
		Shadow9.Color = System.Drawing.Color.AliceBlue
		ChartArea4.Shadow = Shadow9
		ChartArea4.StartDateOfYear = New Date(CType(0, Long))
		Background10.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
		Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box4.Background = Background10
		Background11.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box4.HeaderBackground = Background11
		Label7.GlowColor = System.Drawing.Color.Empty
		Label7.Hotspot = Hotspot11
		Label7.Shadow = Shadow10
		Label7.Truncation = Truncation7
		Label7.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		Box4.HeaderLabel = Label7
		Line28.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Box4.InteriorLine = Line28
		Label8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
		Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Label8.GlowColor = System.Drawing.Color.Empty
		Label8.Hotspot = Hotspot12
		Label8.Shadow = Shadow11
		Label8.Truncation = Truncation8
		Label8.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		Box4.Label = Label8
		Line29.Color = System.Drawing.Color.Gray
		Box4.Line = Line29
		Box4.Position = Nothing
		Box4.Shadow = Shadow12
		Box4.Visible = True
		ChartArea4.TitleBox = Box4
		Line30.Color = System.Drawing.Color.LightGray
		AxisTick18.GridLine = Line30
		Line31.Length = 3
		AxisTick18.Line = Line31
		Axis6.DefaultTick = AxisTick18
		Axis6.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.LabelMarker
		Axis6.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
		Axis6.LabelMarker = Nothing
		TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis6.MinorTimeIntervalAdvanced = TimeIntervalAdvanced6
		Axis6.ScaleRange = ScaleRange6
		Axis6.SmartScaleBreakLimit = 2
		Axis6.TickLabelSeparatorLine = Line32
		Axis6.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced7.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced7.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis6.TimeIntervalAdvanced = TimeIntervalAdvanced7
		Line33.Color = System.Drawing.Color.Red
		AxisTick19.GridLine = Line33
		Line34.Length = 3
		AxisTick19.Line = Line34
		Axis6.ZeroTick = AxisTick19
		ChartArea4.XAxis = Axis6
		Line35.Color = System.Drawing.Color.LightGray
		AxisTick20.GridLine = Line35
		Line36.Length = 3
		AxisTick20.Line = Line36
		Axis7.DefaultTick = AxisTick20
		Axis7.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.LabelMarker
		Axis7.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
		Axis7.LabelMarker = Nothing
		Axis7.MinorTimeIntervalAdvanced = TimeIntervalAdvanced6
		Axis7.ScaleRange = ScaleRange7
		Axis7.SmartScaleBreakLimit = 2
		Axis7.TickLabelSeparatorLine = Line37
		Axis7.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced8.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced8.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis7.TimeIntervalAdvanced = TimeIntervalAdvanced8
		Line38.Color = System.Drawing.Color.Red
		AxisTick21.GridLine = Line38
		Line39.Length = 3
		AxisTick21.Line = Line39
		Axis7.ZeroTick = AxisTick21
		ChartArea4.YAxis = Axis7
		Me.Chart1.ChartArea = ChartArea4
		Me.Chart1.DataGrid = Nothing
		Line56.Color = System.Drawing.Color.LightGray
		AxisTick24.GridLine = Line56
		Line57.Length = 3
		AxisTick24.Line = Line57
		Axis9.DefaultTick = AxisTick24
		Axis9.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.LabelMarker
		Axis9.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
		Axis9.LabelMarker = Nothing
		Axis9.MinorTimeIntervalAdvanced = TimeIntervalAdvanced6
		Axis9.ScaleRange = ScaleRange9
		Axis9.SmartScaleBreakLimit = 2
		Axis9.TickLabelSeparatorLine = Line58
		Axis9.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced11.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced11.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis9.TimeIntervalAdvanced = TimeIntervalAdvanced11
		Line59.Color = System.Drawing.Color.Red
		AxisTick25.GridLine = Line59
		Line60.Length = 3
		AxisTick25.Line = Line60
		Axis9.ZeroTick = AxisTick25
		Me.Chart1.DefaultAxis = Axis9
		Me.Chart1.DefaultCultureName = ""
		Line40.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
		SubValue5.Line = Line40
		SubValue5.Name = ""
		Element5.DefaultSubValue = SubValue5
		Element5.Hotspot = Hotspot13
		Background12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry7.Background = Background12
		Line41.Color = System.Drawing.Color.Empty
		LegendEntry7.DividerLine = Line41
		LegendEntry7.Hotspot = Hotspot14
		LegendEntry7.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		Element5.LegendEntry = LegendEntry7
		Element5.Outline = Line42
		Element5.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		SmartLabel4.Color = System.Drawing.Color.Empty
		SmartLabel4.GlowColor = System.Drawing.Color.Empty
		SmartLabel4.Hotspot = Hotspot15
		SmartLabel4.Line = Line43
		SmartLabel4.Shadow = Shadow13
		SmartLabel4.Truncation = Truncation9
		SmartLabel4.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		Element5.SmartLabel = SmartLabel4
		Element5.XAxisTick = Nothing
		Element5.YAxisTick = Nothing
		Me.Chart1.DefaultElement = Element5
		Shadow14.Color = System.Drawing.Color.AliceBlue
		Me.Chart1.DefaultShadow = Shadow14
		Me.Chart1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Chart1.FunnelNozzleWidthPercentage = 35
		Me.Chart1.ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Bitmap
		Me.Chart1.Location = New System.Drawing.Point(0, 0)
		Me.Chart1.Name = "Chart1"
		Me.Chart1.NoDataLabel.GlowColor = System.Drawing.Color.Empty
		Me.Chart1.NoDataLabel.Hotspot = Hotspot16
		Me.Chart1.NoDataLabel.Shadow = Shadow15
		Me.Chart1.NoDataLabel.Text = "No Data"
		Me.Chart1.NoDataLabel.Truncation = Truncation10
		Me.Chart1.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		Me.Chart1.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
		Me.Chart1.Size = New System.Drawing.Size(232, 202)
		Me.Chart1.SmartLabelLine = Line43
		Me.Chart1.SpacingPercentageNested = 4
		Me.Chart1.StartDateOfYear = New Date(CType(0, Long))
		Me.Chart1.TabIndex = 4
		Me.Chart1.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
		Me.Chart1.ToolTipTemplate = ""
		Me.Chart1.Type = dotnetCHARTING.WinForms.ChartType.Combo
		Me.Chart1.Visible = False
		Background13.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
		Background13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		ChartArea5.Background = Background13
		ChartArea5.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
		SubValue6.Line = Line44
		SubValue6.Name = ""
		Element6.DefaultSubValue = SubValue6
		Element6.Hotspot = Hotspot17
		Background14.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		LegendEntry8.Background = Background14
		Line45.Color = System.Drawing.Color.Empty
		LegendEntry8.DividerLine = Line45
		LegendEntry8.Hotspot = Hotspot18
		LegendEntry8.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		Element6.LegendEntry = LegendEntry8
		Element6.Outline = Line46
		Element6.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
		Element6.XAxisTick = Nothing
		Element6.YAxisTick = Nothing
		ChartArea5.DefaultElement = Element6
		Line47.Color = System.Drawing.Color.LightGray
		ChartArea5.InteriorLine = Line47
		Label9.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Label9.GlowColor = System.Drawing.Color.Empty
		Label9.Hotspot = Hotspot19
		Label9.Shadow = Shadow16
		Label9.Truncation = Truncation11
		Label9.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		ChartArea5.Label = Label9
		ChartArea5.LegendBox = Nothing
		Line48.Color = System.Drawing.Color.Gray
		ChartArea5.Line = Line48
		ChartArea5.Shadow = Shadow17
		ChartArea5.StartDateOfYear = New Date(CType(0, Long))
		Background15.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
		Background15.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box5.Background = Background15
		Background16.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
		Box5.HeaderBackground = Background16
		Label10.GlowColor = System.Drawing.Color.Empty
		Label10.Hotspot = Hotspot20
		Label10.Shadow = Shadow18
		Label10.Truncation = Truncation12
		Label10.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		Box5.HeaderLabel = Label10
		Line49.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Box5.InteriorLine = Line49
		Label11.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
		Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Label11.GlowColor = System.Drawing.Color.Empty
		Label11.Hotspot = Hotspot21
		Label11.Shadow = Shadow19
		Label11.Truncation = Truncation13
		Label11.Type = dotnetCHARTING.WinForms.LabelType.FreeForm
		Box5.Label = Label11
		Line50.Color = System.Drawing.Color.Gray
		Box5.Line = Line50
		Box5.Position = Nothing
		Box5.Shadow = Shadow20
		Box5.Visible = True
		ChartArea5.TitleBox = Box5
		ChartArea5.XAxis = Axis6
		Line51.Color = System.Drawing.Color.LightGray
		AxisTick22.GridLine = Line51
		Line52.Length = 3
		AxisTick22.Line = Line52
		Axis8.DefaultTick = AxisTick22
		Axis8.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.LabelMarker
		Axis8.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.Needle
		Axis8.LabelMarker = Nothing
		TimeIntervalAdvanced9.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced9.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis8.MinorTimeIntervalAdvanced = TimeIntervalAdvanced9
		Axis8.ScaleRange = ScaleRange8
		Axis8.SmartScaleBreakLimit = 2
		Axis8.TickLabelSeparatorLine = Line53
		Axis8.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Automatic
		TimeIntervalAdvanced10.Start = New Date(CType(0, Long))
		TimeIntervalAdvanced10.TimeSpan = System.TimeSpan.Parse("00:00:00")
		Axis8.TimeIntervalAdvanced = TimeIntervalAdvanced10
		Line54.Color = System.Drawing.Color.Red
		AxisTick23.GridLine = Line54
		Line55.Length = 3
		AxisTick23.Line = Line55
		Axis8.ZeroTick = AxisTick23
		ChartArea5.YAxis = Axis8
		Me.Chart1.VolumeArea = ChartArea5
		'Panel_Reserve
		AppearanceBase1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Panel_Reserve.Appearance = AppearanceBase1
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Button_Wiki_einzel)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Combo_INI_Typ_schreiben)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Combo_INI_Aufbau_schreiben)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Combo_INI_Gebaeude_schreiben)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Check_Debug)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Button_Wiki_alle)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Button_Beiblatt_3)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Button2)
		Me.Panel_Reserve.ClientArea.Controls.Add(Me.Combo_INI_Jahr_schreiben)
		Me.Panel_Reserve.Location = New System.Drawing.Point(0, 20)
		Me.Panel_Reserve.Name = "Panel_Reserve"
		Me.Panel_Reserve.Size = New System.Drawing.Size(232, 532)
		Me.Panel_Reserve.TabIndex = 96
		'Button_Wiki_einzel
		Me.Button_Wiki_einzel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_Wiki_einzel.Location = New System.Drawing.Point(12, 276)
		Me.Button_Wiki_einzel.Name = "Button_Wiki_einzel"
		Me.Button_Wiki_einzel.Size = New System.Drawing.Size(213, 28)
		Me.Button_Wiki_einzel.TabIndex = 23
		Me.Button_Wiki_einzel.Text = "INI ERSTELLEN (EINZEL)"
		Me.Button_Wiki_einzel.UseVisualStyleBackColor = True
		'Combo_INI_Typ_schreiben
		Me.Combo_INI_Typ_schreiben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Combo_INI_Typ_schreiben.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_INI_Typ_schreiben.FormattingEnabled = True
		Me.Combo_INI_Typ_schreiben.Items.AddRange(New Object() {"Typ1", "Typ2", "Typ3", "Typ4", "Typ5", "Typ6", "Typ7", "Typ8", "Typ9", "Typ10", "Typ11", "Typ12", "Typ13", "Typ14", "Typ15", "Typ16", "Typ17", "Typ18", "Typ19", "Typ20", "Typ21", "Typ22", "Typ23"})
		Me.Combo_INI_Typ_schreiben.Location = New System.Drawing.Point(12, 249)
		Me.Combo_INI_Typ_schreiben.Name = "Combo_INI_Typ_schreiben"
		Me.Combo_INI_Typ_schreiben.Size = New System.Drawing.Size(214, 21)
		Me.Combo_INI_Typ_schreiben.TabIndex = 22
		'Combo_INI_Aufbau_schreiben
		Me.Combo_INI_Aufbau_schreiben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Combo_INI_Aufbau_schreiben.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_INI_Aufbau_schreiben.FormattingEnabled = True
		Me.Combo_INI_Aufbau_schreiben.Items.AddRange(New Object() {"REF", "NB", "BB"})
		Me.Combo_INI_Aufbau_schreiben.Location = New System.Drawing.Point(12, 222)
		Me.Combo_INI_Aufbau_schreiben.Name = "Combo_INI_Aufbau_schreiben"
		Me.Combo_INI_Aufbau_schreiben.Size = New System.Drawing.Size(214, 21)
		Me.Combo_INI_Aufbau_schreiben.TabIndex = 21
		'Combo_INI_Gebaeude_schreiben
		Me.Combo_INI_Gebaeude_schreiben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Combo_INI_Gebaeude_schreiben.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_INI_Gebaeude_schreiben.FormattingEnabled = True
		Me.Combo_INI_Gebaeude_schreiben.Items.AddRange(New Object() {"EFH", "MFH"})
		Me.Combo_INI_Gebaeude_schreiben.Location = New System.Drawing.Point(12, 195)
		Me.Combo_INI_Gebaeude_schreiben.Name = "Combo_INI_Gebaeude_schreiben"
		Me.Combo_INI_Gebaeude_schreiben.Size = New System.Drawing.Size(214, 21)
		Me.Combo_INI_Gebaeude_schreiben.TabIndex = 20
		'Check_Debug
		Me.Check_Debug.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Check_Debug.AutoSize = True
		Me.Check_Debug.Location = New System.Drawing.Point(18, 14)
		Me.Check_Debug.Name = "Check_Debug"
		Me.Check_Debug.Size = New System.Drawing.Size(58, 17)
		Me.Check_Debug.TabIndex = 16
		Me.Check_Debug.Text = "Debug"
		Me.Check_Debug.UseVisualStyleBackColor = True
		'Button_Wiki_alle
		Me.Button_Wiki_alle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_Wiki_alle.Location = New System.Drawing.Point(12, 350)
		Me.Button_Wiki_alle.Name = "Button_Wiki_alle"
		Me.Button_Wiki_alle.Size = New System.Drawing.Size(213, 28)
		Me.Button_Wiki_alle.TabIndex = 19
		Me.Button_Wiki_alle.Text = "INI ERSTELLEN (ALLE)"
		Me.Button_Wiki_alle.UseVisualStyleBackColor = True
		'Button_Beiblatt_3
		Me.Button_Beiblatt_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_Beiblatt_3.Location = New System.Drawing.Point(12, 45)
		Me.Button_Beiblatt_3.Name = "Button_Beiblatt_3"
		Me.Button_Beiblatt_3.Size = New System.Drawing.Size(214, 32)
		Me.Button_Beiblatt_3.TabIndex = 17
		Me.Button_Beiblatt_3.Text = "Beiblatt 3"
		Me.Button_Beiblatt_3.UseVisualStyleBackColor = True
		'Button2
		Me.Button2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button2.Location = New System.Drawing.Point(12, 83)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(213, 32)
		Me.Button2.TabIndex = 15
		Me.Button2.Text = "Bild als XML speichern"
		Me.Button2.UseVisualStyleBackColor = True
		'Combo_INI_Jahr_schreiben
		Me.Combo_INI_Jahr_schreiben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
								Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Combo_INI_Jahr_schreiben.DisplayMember = "2026"
		Me.Combo_INI_Jahr_schreiben.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_INI_Jahr_schreiben.FormattingEnabled = True
		Me.Combo_INI_Jahr_schreiben.Items.AddRange(New Object() {"2018", "2026"})
		Me.Combo_INI_Jahr_schreiben.Location = New System.Drawing.Point(12, 168)
		Me.Combo_INI_Jahr_schreiben.Name = "Combo_INI_Jahr_schreiben"
		Me.Combo_INI_Jahr_schreiben.Size = New System.Drawing.Size(214, 21)
		Me.Combo_INI_Jahr_schreiben.TabIndex = 14
		Me.Combo_INI_Jahr_schreiben.ValueMember = "2026"
		'Panel_Plausibilitaetspruefung
		Me.Panel_Plausibilitaetspruefung.ClientArea.Controls.Add(Me.TreeView_Plausibilitaetspruefung)
		Me.Panel_Plausibilitaetspruefung.Location = New System.Drawing.Point(0, 20)
		Me.Panel_Plausibilitaetspruefung.Name = "Panel_Plausibilitaetspruefung"
		Me.Panel_Plausibilitaetspruefung.Size = New System.Drawing.Size(804, 57)
		Me.Panel_Plausibilitaetspruefung.TabIndex = 110
		'TreeView_Plausibilitaetspruefung
		Me.TreeView_Plausibilitaetspruefung.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
		Me.TreeView_Plausibilitaetspruefung.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TreeView_Plausibilitaetspruefung.ForeColor = System.Drawing.Color.DarkRed
		Me.TreeView_Plausibilitaetspruefung.FullRowSelect = True
		Me.TreeView_Plausibilitaetspruefung.Location = New System.Drawing.Point(0, 0)
		Me.TreeView_Plausibilitaetspruefung.Name = "TreeView_Plausibilitaetspruefung"
		TreeNode1.Name = "Knoten1"
		TreeNode1.Text = "Plausibilitätsprüfung"
		Me.TreeView_Plausibilitaetspruefung.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
		Me.TreeView_Plausibilitaetspruefung.ShowLines = False
		Me.TreeView_Plausibilitaetspruefung.Size = New System.Drawing.Size(804, 57)
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
	End Sub

End Class
