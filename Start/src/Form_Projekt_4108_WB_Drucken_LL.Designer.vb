Partial Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Background1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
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
        Dim ScaleRange2 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced3 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick4 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis3 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim ScaleRange3 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced4 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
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
        Dim Element3 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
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
        Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange4 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Auswahl_Style = New System.Windows.Forms.ComboBox()
        Me.Button_Aktualisieren = New System.Windows.Forms.Button()
        Me.ListView_Auswahl = New System.Windows.Forms.ListView()
        Me.Grafik_KfW_WB_4108 = New Start.Grafik_KfW_WB_4108()
        Me.Steuerelement_Warmwasser_4701_Waerme1 = New Steuerelement_Grafik_Anlage.Steuerelement_Warmwasser_4701_Waerme()
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1 = New Steuerelement_Grafik_Anlage.Steuerelement_Warmwasser_4701_Hilfsenergie()
        Me.Steuerelement_Heizung_4701_Waerme1 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Waerme()
        Me.Steuerelement_Heizung_4701_Hilfsenergie1 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Hilfsenergie()
        Me.Chart_P5 = New Start.Chart_Spline_Jahr_3D()
        Me.Steuerelement_Lueftung_4701_Waerme1 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Waerme()
        Me.Steuerelement_Heizung_4701_Grafik1 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Grafik()
        Me.Chart_Balken_Bauteile1 = New Start.Chart_Balken_Bauteile_3D()
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart()
        Me.PreviewControl_Zwischenspeicher = New combit.Reporting.ListLabelPreviewControl(Me.components)
        Me.PreviewControl = New combit.Reporting.ListLabelPreviewControl(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Steuerelement_Grafik_Anlage_Lueftung = New Steuerelement_Grafik_Anlage.Steuerelement_Grafik_Anlage_Lueftung()
        Me.Steuerelement_Warmwasser_4701_Grafik1 = New Steuerelement_Grafik_Anlage.Steuerelement_Warmwasser_4701_Grafik()
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Hilfsenergie()
        Me.Steuerelement_Lueftung_4701_Grafik1 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Grafik()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Obermenu_Vorlage = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Vorlage_Deckblatt = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Deckblatt_Anbau = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Inhaltsverzeichnis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Vorbemerkung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Projektdaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Ergebnisse = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Ergebnisse_Anbau = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Auswertung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Strom_P5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteile_Uebersicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteile_Detail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Warmwasser = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Heizung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Lueftung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Klima = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_EEWärmG = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_SommerlicherWaermeschutz = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteilnachweis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Normen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Energieausweis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obermenu_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Deckblatt = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Vorbemerkung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Projektdaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Ergebnisse = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Auswertung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Strom_P5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_BauteileUebersicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_BauteileDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Bauteile_Mindestwaermeschutz = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Warmwasser = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Heizung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Lueftung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Klima = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_EEWaermG = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_SommerlicherWaermeschutz = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Normen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Energieausweis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Druckvorgang = New System.Windows.Forms.Panel()
        Me.Text_Druckvorgang = New System.Windows.Forms.TextBox()
        Me.Circular_Druckvorgang = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.ListLabel_SE = New combit.Reporting.ListLabel(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel_Druckvorgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.AliceBlue
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.SplitContainer1.Panel1.Controls.Add(Me.Auswahl_Style)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button_Aktualisieren)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView_Auswahl)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Panel1MinSize = 150
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Grafik_KfW_WB_4108)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Warmwasser_4701_Waerme1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Warmwasser_4701_Hilfsenergie1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Heizung_4701_Waerme1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Heizung_4701_Hilfsenergie1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart_P5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Lueftung_4701_Waerme1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Heizung_4701_Grafik1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart_Balken_Bauteile1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PreviewControl_Zwischenspeicher)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PreviewControl)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(758, 388)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 15
        '
        'Auswahl_Style
        '
        Me.Auswahl_Style.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Style.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Style.Location = New System.Drawing.Point(3, 41)
        Me.Auswahl_Style.Name = "Auswahl_Style"
        Me.Auswahl_Style.Size = New System.Drawing.Size(192, 21)
        Me.Auswahl_Style.TabIndex = 94
        '
        'Button_Aktualisieren
        '
        Me.Button_Aktualisieren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Aktualisieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Aktualisieren.ForeColor = System.Drawing.Color.Red
        Me.Button_Aktualisieren.Location = New System.Drawing.Point(3, 5)
        Me.Button_Aktualisieren.Name = "Button_Aktualisieren"
        Me.Button_Aktualisieren.Size = New System.Drawing.Size(192, 30)
        Me.Button_Aktualisieren.TabIndex = 93
        Me.Button_Aktualisieren.Text = "Aktualisieren"
        Me.Button_Aktualisieren.UseVisualStyleBackColor = True
        '
        'ListView_Auswahl
        '
        Me.ListView_Auswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Auswahl.CheckBoxes = True
        Me.ListView_Auswahl.FullRowSelect = True
        Me.ListView_Auswahl.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Auswahl.HideSelection = False
        Me.ListView_Auswahl.Location = New System.Drawing.Point(0, 68)
        Me.ListView_Auswahl.MultiSelect = False
        Me.ListView_Auswahl.Name = "ListView_Auswahl"
        Me.ListView_Auswahl.Size = New System.Drawing.Size(198, 318)
        Me.ListView_Auswahl.TabIndex = 92
        Me.ListView_Auswahl.UseCompatibleStateImageBehavior = False
        Me.ListView_Auswahl.View = System.Windows.Forms.View.Details
        '
        'Grafik_KfW_WB_4108
        '
        Me.Grafik_KfW_WB_4108.Art = 0
        Me.Grafik_KfW_WB_4108.Bildname = Nothing
        Me.Grafik_KfW_WB_4108.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\" & _
            "-srsxyy101"
        Me.Grafik_KfW_WB_4108.EnEV = 0
        Me.Grafik_KfW_WB_4108.Location = New System.Drawing.Point(234, 30)
        Me.Grafik_KfW_WB_4108.Name = "Grafik_KfW_WB_4108"
        Me.Grafik_KfW_WB_4108.Size = New System.Drawing.Size(1000, 1000)
        Me.Grafik_KfW_WB_4108.TabIndex = 208
        Me.Grafik_KfW_WB_4108.Visible = False
        Me.Grafik_KfW_WB_4108.Wert_HT_vorh = 0.0!
        Me.Grafik_KfW_WB_4108.Wert_HT_zul = 0.0!
        Me.Grafik_KfW_WB_4108.Wert_PE_vorh = 0.0!
        Me.Grafik_KfW_WB_4108.Wert_PE_zul = 0.0!
        '
        'Steuerelement_Warmwasser_4701_Waerme1
        '
        Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.ANutz = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.Bezeichnung = Nothing
        Me.Steuerelement_Warmwasser_4701_Waerme1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Warmwasser_4701_Waerme1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.Location = New System.Drawing.Point(393, 93)
        Me.Steuerelement_Warmwasser_4701_Waerme1.Name = "Steuerelement_Warmwasser_4701_Waerme1"
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_d = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_s = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.Q_tw = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_ce = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_d = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_1 = Nothing
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_2 = Nothing
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_3 = Nothing
        Me.Steuerelement_Warmwasser_4701_Waerme1.Q_tw_m2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_Outg = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_s = 0.0!
        Me.Steuerelement_Warmwasser_4701_Waerme1.Size = New System.Drawing.Size(1260, 870)
        Me.Steuerelement_Warmwasser_4701_Waerme1.TabIndex = 102
        Me.Steuerelement_Warmwasser_4701_Waerme1.Visible = False
        '
        'Steuerelement_Warmwasser_4701_Hilfsenergie1
        '
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Location = New System.Drawing.Point(393, 61)
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Name = "Steuerelement_Warmwasser_4701_Hilfsenergie1"
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_ce_HE = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_d_HE = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_fP_Name_HE = Nothing
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_E = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_fP = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_P = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_s_HE = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Size = New System.Drawing.Size(1260, 870)
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.TabIndex = 106
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Versatz = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Versatz_Hoehe = 0.0!
        Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Visible = False
        '
        'Steuerelement_Heizung_4701_Waerme1
        '
        Me.Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.ANutz = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Bezeichnung = Nothing
        Me.Steuerelement_Heizung_4701_Waerme1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Heizung_4701_Waerme1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Heizung_4701_Waerme1.e_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.e_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.e_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Location = New System.Drawing.Point(308, 18)
        Me.Steuerelement_Heizung_4701_Waerme1.Name = "Steuerelement_Heizung_4701_Waerme1"
        Me.Steuerelement_Heizung_4701_Waerme1.Q_h = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_ce = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_d = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_E = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_E_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_E_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_E_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_1 = Nothing
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_2 = Nothing
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_3 = Nothing
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_L = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Q_h_m2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_Outg = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_s = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_TW = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Size = New System.Drawing.Size(1260, 870)
        Me.Steuerelement_Heizung_4701_Waerme1.TabIndex = 107
        Me.Steuerelement_Heizung_4701_Waerme1.Visible = False
        '
        'Steuerelement_Heizung_4701_Hilfsenergie1
        '
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Location = New System.Drawing.Point(468, 248)
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Name = "Steuerelement_Heizung_4701_Hilfsenergie1"
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_ce_HE = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_d_HE = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_fP_Name_HE = Nothing
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_E = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_fP = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_P = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.q_H_s_HE = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Size = New System.Drawing.Size(1260, 870)
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.TabIndex = 104
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Versatz = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Versatz_Hoehe = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Visible = False
        '
        'Chart_P5
        '
        Me.Chart_P5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_P5.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\_lnim-" & _
            "ys01"
        Me.Chart_P5.Druckbreite = 900.0!
        Me.Chart_P5.Druckhoehe = 350.0!
        Me.Chart_P5.Drucknummer = 1
        Me.Chart_P5.Hintergrundfarbe = System.Drawing.Color.Empty
        Me.Chart_P5.Location = New System.Drawing.Point(297, 41)
        Me.Chart_P5.Name = "Chart_P5"
        Me.Chart_P5.Reihe_1_Aktiv = True
        Me.Chart_P5.Reihe_1_Name = "Gewinn"
        Me.Chart_P5.Reihe_2_Aktiv = True
        Me.Chart_P5.Reihe_2_Name = "Verlust"
        Me.Chart_P5.Reihe_3_Aktiv = False
        Me.Chart_P5.Reihe_3_Name = "Ergebnis"
        Me.Chart_P5.Size = New System.Drawing.Size(768, 300)
        Me.Chart_P5.SplineTension = 70
        Me.Chart_P5.TabIndex = 207
        Me.Chart_P5.Ueberschrift = "Jahresauswertung"
        Me.Chart_P5.Visible = False
        '
        'Steuerelement_Lueftung_4701_Waerme1
        '
        Me.Steuerelement_Lueftung_4701_Waerme1.ANutz = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Bezeichnung = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Lueftung_4701_Waerme1.e_L_g_HR = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.e_L_g_WP = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.e_L_g_WRG = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.fG = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.FGT = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Location = New System.Drawing.Point(297, 129)
        Me.Steuerelement_Lueftung_4701_Waerme1.nA = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Name = "Steuerelement_Lueftung_4701_Waerme1"
        Me.Steuerelement_Lueftung_4701_Waerme1.q_h_L = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_h_n = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_ce = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_d = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_E = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_E_HR = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_E_WP = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_HR = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_WP = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_HR = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_WP = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_HR = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_WP = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_WRG = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_P = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_P_HR = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_P_WP = 0.0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Size = New System.Drawing.Size(1260, 870)
        Me.Steuerelement_Lueftung_4701_Waerme1.TabIndex = 105
        Me.Steuerelement_Lueftung_4701_Waerme1.Visible = False
        '
        'Steuerelement_Heizung_4701_Grafik1
        '
        Me.Steuerelement_Heizung_4701_Grafik1.Aktiv = False
        Me.Steuerelement_Heizung_4701_Grafik1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Heizung_4701_Grafik1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Location = New System.Drawing.Point(331, 208)
        Me.Steuerelement_Heizung_4701_Grafik1.Name = "Steuerelement_Heizung_4701_Grafik1"
        Me.Steuerelement_Heizung_4701_Grafik1.Size = New System.Drawing.Size(700, 450)
        Me.Steuerelement_Heizung_4701_Grafik1.Speicherung_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Speicherung_vorhanden = False
        Me.Steuerelement_Heizung_4701_Grafik1.TabIndex = 101
        Me.Steuerelement_Heizung_4701_Grafik1.Uebergabe_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Uebergabe_Regelung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Uebergabe_System = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Verteilung_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Verteilung_Systemtemperatur = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Verteilung_Versorgung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Visible = False
        '
        'Chart_Balken_Bauteile1
        '
        Me.Chart_Balken_Bauteile1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_Balken_Bauteile1.Bauteil_1_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_1_Wert = 10.0!
        Me.Chart_Balken_Bauteile1.Bauteil_2_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_2_Wert = 20.0!
        Me.Chart_Balken_Bauteile1.Bauteil_3_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_3_Wert = 30.0!
        Me.Chart_Balken_Bauteile1.Bauteil_4_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_4_Wert = 40.0!
        Me.Chart_Balken_Bauteile1.Bauteil_5_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_5_Wert = 50.0!
        Me.Chart_Balken_Bauteile1.Bauteil_6_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_6_Wert = 60.0!
        Me.Chart_Balken_Bauteile1.Bauteil_7_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_7_Wert = 70.0!
        Me.Chart_Balken_Bauteile1.Bauteil_8_Aktiv = True
        Me.Chart_Balken_Bauteile1.Bauteil_8_Wert = 80.0!
        Me.Chart_Balken_Bauteile1.Bauteil_9_Aktiv = False
        Me.Chart_Balken_Bauteile1.Bauteil_9_Wert = 90.0!
        Me.Chart_Balken_Bauteile1.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\" & _
            "7ssiqn3z01"
        Me.Chart_Balken_Bauteile1.Druckbreite = 900.0!
        Me.Chart_Balken_Bauteile1.Druckhoehe = 350.0!
        Me.Chart_Balken_Bauteile1.Drucknummer = 1
        Me.Chart_Balken_Bauteile1.Location = New System.Drawing.Point(272, 93)
        Me.Chart_Balken_Bauteile1.Name = "Chart_Balken_Bauteile1"
        Me.Chart_Balken_Bauteile1.Size = New System.Drawing.Size(901, 385)
        Me.Chart_Balken_Bauteile1.TabIndex = 110
        Me.Chart_Balken_Bauteile1.Visible = False
        '
        'Chart1
        '
        Me.Chart1.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart1.ApplicationDNC = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Me.Chart1.Background.Color = System.Drawing.Color.White
        Me.Chart1.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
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
        LegendEntry1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        Element1.LegendEntry = LegendEntry1
        Element1.Outline = Line3
        Element1.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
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
        LegendEntry2.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        LegendBox1.DefaultEntry = LegendEntry2
        Background5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox1.HeaderBackground = Background5
        Background6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry3.Background = Background6
        Line6.Color = System.Drawing.Color.Gray
        LegendEntry3.DividerLine = Line6
        LegendEntry3.Hotspot = Hotspot6
        LegendEntry3.Name = "Name"
        LegendEntry3.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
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
        Axis1.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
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
        Axis2.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis2.ScaleRange = ScaleRange2
        Axis2.SmartScaleBreakLimit = 2
        Axis2.TickLabelSeparatorLine = Line19
        Axis2.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        TimeIntervalAdvanced3.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced3.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.TimeIntervalAdvanced = TimeIntervalAdvanced3
        Line20.Color = System.Drawing.Color.Red
        AxisTick4.GridLine = Line20
        Line21.Length = 3
        AxisTick4.Line = Line21
        Axis2.ZeroTick = AxisTick4
        ChartArea1.YAxis = Axis2
        Me.Chart1.ChartArea = ChartArea1
        Me.Chart1.DataGrid = Nothing
        Line22.Color = System.Drawing.Color.LightGray
        AxisTick5.GridLine = Line22
        Line23.Length = 3
        AxisTick5.Line = Line23
        Axis3.DefaultTick = AxisTick5
        Axis3.GaugeLabelMode = dotnetCHARTING.WinForms.GaugeLabelMode.Default
        Axis3.GaugeNeedleType = dotnetCHARTING.WinForms.GaugeNeedleType.One
        Axis3.LabelMarker = Nothing
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis3.ScaleRange = ScaleRange3
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line24
        Axis3.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        TimeIntervalAdvanced4.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced4.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.TimeIntervalAdvanced = TimeIntervalAdvanced4
        Line25.Color = System.Drawing.Color.Red
        AxisTick6.GridLine = Line25
        Line26.Length = 3
        AxisTick6.Line = Line26
        Axis3.ZeroTick = AxisTick6
        Me.Chart1.DefaultAxis = Axis3
        Me.Chart1.DefaultCultureName = ""
        SubValue2.Line = Line27
        SubValue2.Name = ""
        Element2.DefaultSubValue = SubValue2
        Element2.Hotspot = Hotspot10
        Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry4.Background = Background9
        Line28.Color = System.Drawing.Color.Empty
        LegendEntry4.DividerLine = Line28
        LegendEntry4.Hotspot = Hotspot11
        LegendEntry4.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        Element2.LegendEntry = LegendEntry4
        Element2.Outline = Line29
        Element2.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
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
        Me.Chart1.DefaultElement = Element2
        Me.Chart1.DefaultShadow = Shadow10
        Me.Chart1.FunnelNozzleWidthPercentage = 35
        Me.Chart1.ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Jpg
        Me.Chart1.Location = New System.Drawing.Point(48, 79)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart1.NoDataLabel.Hotspot = Hotspot13
        Me.Chart1.NoDataLabel.Shadow = Shadow11
        Me.Chart1.NoDataLabel.Text = "No Data"
        Me.Chart1.NoDataLabel.Truncation = Truncation7
        Me.Chart1.NoDataLabel.Type = dotnetCHARTING.WinForms.LabelType.Normal
        Me.Chart1.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart1.Size = New System.Drawing.Size(100, 100)
        Me.Chart1.SmartLabelLine = Line30
        Me.Chart1.SpacingPercentageNested = 4
        Me.Chart1.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart1.TabIndex = 4
        Me.Chart1.TempDirectory = "C:\Dokumente und Einstellungen\Benutzer\Lokale Einstellungen\Temp\"
        Me.Chart1.ToolTipTemplate = ""
        Me.Chart1.Visible = False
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
        LegendEntry5.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
        Element3.LegendEntry = LegendEntry5
        Element3.Outline = Line33
        Element3.ShapeType = dotnetCHARTING.WinForms.ShapeType.Rectangle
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
        TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
        Axis4.ScaleRange = ScaleRange4
        Axis4.SmartScaleBreakLimit = 2
        Axis4.TickLabelSeparatorLine = Line40
        Axis4.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Default
        TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.TimeIntervalAdvanced = TimeIntervalAdvanced6
        Line41.Color = System.Drawing.Color.Red
        AxisTick8.GridLine = Line41
        Line42.Length = 3
        AxisTick8.Line = Line42
        Axis4.ZeroTick = AxisTick8
        ChartArea2.YAxis = Axis4
        Me.Chart1.VolumeArea = ChartArea2
        '
        'PreviewControl_Zwischenspeicher
        '
        Me.PreviewControl_Zwischenspeicher.AllowRbuttonUsage = True
        Me.PreviewControl_Zwischenspeicher.BackColor = System.Drawing.Color.LightCoral
        Me.PreviewControl_Zwischenspeicher.CurrentPage = 0
        Me.PreviewControl_Zwischenspeicher.ForceReadOnly = False
        Me.PreviewControl_Zwischenspeicher.Location = New System.Drawing.Point(13, 61)
        Me.PreviewControl_Zwischenspeicher.Name = "PreviewControl_Zwischenspeicher"
        Me.PreviewControl_Zwischenspeicher.ShowThumbnails = False
        Me.PreviewControl_Zwischenspeicher.ShowToolbar = False
        Me.PreviewControl_Zwischenspeicher.Size = New System.Drawing.Size(243, 153)
        Me.PreviewControl_Zwischenspeicher.SlideshowMode = False
        Me.PreviewControl_Zwischenspeicher.TabIndex = 1
        Me.PreviewControl_Zwischenspeicher.Text = "ListLabelPreviewControl1"
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.Exit = combit.Reporting.LlButtonState.Default
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoFirst = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoLast = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoNext = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoPrev = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.MouseModeMove = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.MouseModeZoom = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.NextFile = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PageRange = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PreviousFile = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PrintAllPages = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PrintCurrentPage = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PrintToFax = combit.Reporting.LlButtonState.Default
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SaveAs = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchNext = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchOptions = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchStart = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchText = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SendTo = combit.Reporting.LlButtonState.Default
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SlideshowMode = combit.Reporting.LlButtonState.Default
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomCombo = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomReset = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomRevert = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomTimes2 = combit.Reporting.LlButtonState.Show
        Me.PreviewControl_Zwischenspeicher.Visible = False
        '
        'PreviewControl
        '
        Me.PreviewControl.AllowRbuttonUsage = True
        Me.PreviewControl.BackColor = System.Drawing.Color.AliceBlue
        Me.PreviewControl.CurrentPage = 0
        Me.PreviewControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl.ForceReadOnly = False
        Me.PreviewControl.Location = New System.Drawing.Point(0, 0)
        Me.PreviewControl.Name = "PreviewControl"
        Me.PreviewControl.Size = New System.Drawing.Size(552, 386)
        Me.PreviewControl.SlideshowMode = False
        Me.PreviewControl.TabIndex = 0
        Me.PreviewControl.Text = "PreviewControl"
        Me.PreviewControl.ToolbarButtons.Exit = combit.Reporting.LlButtonState.Default
        Me.PreviewControl.ToolbarButtons.GotoFirst = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.GotoLast = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.GotoNext = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.GotoPrev = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.MouseModeMove = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.MouseModeZoom = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.NextFile = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.PageRange = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.PreviousFile = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.PrintAllPages = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.PrintCurrentPage = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.PrintToFax = combit.Reporting.LlButtonState.Default
        Me.PreviewControl.ToolbarButtons.SaveAs = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.SearchNext = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.SearchOptions = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.SearchStart = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.SearchText = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.SendTo = combit.Reporting.LlButtonState.Default
        Me.PreviewControl.ToolbarButtons.SlideshowMode = combit.Reporting.LlButtonState.Default
        Me.PreviewControl.ToolbarButtons.ZoomCombo = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.ZoomReset = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.ZoomRevert = combit.Reporting.LlButtonState.Show
        Me.PreviewControl.ToolbarButtons.ZoomTimes2 = combit.Reporting.LlButtonState.Show
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Steuerelement_Grafik_Anlage_Lueftung
        '
        Me.Steuerelement_Grafik_Anlage_Lueftung.Abluftventilator_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Anlagennummer = 0.0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.BackColor = System.Drawing.Color.White
        Me.Steuerelement_Grafik_Anlage_Lueftung.Befeuchter_Typ = 0.0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Befeuchter_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Grafik_Anlage_Lueftung.Feuchteanforderung = 0.0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Heizregister_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Kuehlregister_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Location = New System.Drawing.Point(503, 154)
        Me.Steuerelement_Grafik_Anlage_Lueftung.MinimumSize = New System.Drawing.Size(600, 200)
        Me.Steuerelement_Grafik_Anlage_Lueftung.Name = "Steuerelement_Grafik_Anlage_Lueftung"
        Me.Steuerelement_Grafik_Anlage_Lueftung.RLT_Anlagentyp = 0.0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Size = New System.Drawing.Size(800, 200)
        Me.Steuerelement_Grafik_Anlage_Lueftung.TabIndex = 99
        Me.Steuerelement_Grafik_Anlage_Lueftung.Visible = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Waermerueckgewinnung_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.WRG_Typ = 0.0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Zuluftventilator_vorhanden = False
        '
        'Steuerelement_Warmwasser_4701_Grafik1
        '
        Me.Steuerelement_Warmwasser_4701_Grafik1.Aktiv = False
        Me.Steuerelement_Warmwasser_4701_Grafik1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Warmwasser_4701_Grafik1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_1 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_2 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_3 = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_Berechnung = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Location = New System.Drawing.Point(503, 154)
        Me.Steuerelement_Warmwasser_4701_Grafik1.Name = "Steuerelement_Warmwasser_4701_Grafik1"
        Me.Steuerelement_Warmwasser_4701_Grafik1.Size = New System.Drawing.Size(700, 450)
        Me.Steuerelement_Warmwasser_4701_Grafik1.Speicherung_Berechnung = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Speicherung_vorhanden = False
        Me.Steuerelement_Warmwasser_4701_Grafik1.TabIndex = 100
        Me.Steuerelement_Warmwasser_4701_Grafik1.Verteilung_Berechnung = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Verteilung_System = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Verteilung_Zirkulation = 0.0!
        Me.Steuerelement_Warmwasser_4701_Grafik1.Visible = False
        '
        'Steuerelement_Lueftung_4701_Hilfsenergie1
        '
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Location = New System.Drawing.Point(503, 154)
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Name = "Steuerelement_Lueftung_4701_Hilfsenergie1"
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_ce_HE = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_d_HE = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_fP_Name_HE = Nothing
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_HR = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WP = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WRG = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_E = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_fP = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_P = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Size = New System.Drawing.Size(1260, 870)
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.TabIndex = 108
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz_Hoehe = 0.0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Visible = False
        '
        'Steuerelement_Lueftung_4701_Grafik1
        '
        Me.Steuerelement_Lueftung_4701_Grafik1.Abluftanlage_vorhanden = False
        Me.Steuerelement_Lueftung_4701_Grafik1.Aktiv = False
        Me.Steuerelement_Lueftung_4701_Grafik1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Steuerelement_Lueftung_4701_Grafik1.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Lueftung_4701_Grafik1.Erzeuger_Berechnung = 0.0!
        Me.Steuerelement_Lueftung_4701_Grafik1.HR_vorhanden = False
        Me.Steuerelement_Lueftung_4701_Grafik1.Location = New System.Drawing.Point(503, 154)
        Me.Steuerelement_Lueftung_4701_Grafik1.Name = "Steuerelement_Lueftung_4701_Grafik1"
        Me.Steuerelement_Lueftung_4701_Grafik1.Size = New System.Drawing.Size(700, 450)
        Me.Steuerelement_Lueftung_4701_Grafik1.TabIndex = 103
        Me.Steuerelement_Lueftung_4701_Grafik1.Visible = False
        Me.Steuerelement_Lueftung_4701_Grafik1.WP_vorhanden = False
        Me.Steuerelement_Lueftung_4701_Grafik1.WRG_vorhanden = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obermenu_Vorlage, Me.Obermenu_Export})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(758, 24)
        Me.MenuStrip1.TabIndex = 109
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Obermenu_Vorlage
        '
        Me.Obermenu_Vorlage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Vorlage_Kopf_Fusszeile, Me.ToolStripMenuItem1, Me.Menu_Vorlage_Deckblatt, Me.Menu_Vorlage_Deckblatt_Anbau, Me.Menu_Vorlage_Deckblatt_Bauteilnachweis, Me.Menu_Vorlage_Inhaltsverzeichnis, Me.Menu_Vorlage_Vorbemerkung, Me.Menu_Vorlage_Projektdaten, Me.Menu_Vorlage_Ergebnisse, Me.Menu_Vorlage_Ergebnisse_Anbau, Me.Menu_Vorlage_Auswertung, Me.Menu_Vorlage_Strom_P5, Me.Menu_Vorlage_Bauteile_Uebersicht, Me.Menu_Vorlage_Bauteile_Detail, Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz, Me.Menu_Vorlage_Warmwasser, Me.Menu_Vorlage_Heizung, Me.Menu_Vorlage_Lueftung, Me.Menu_Vorlage_Klima, Me.Menu_Vorlage_EEWärmG, Me.Menu_Vorlage_SommerlicherWaermeschutz, Me.Menu_Vorlage_Bauteilnachweis, Me.Menu_Vorlage_Normen, Me.Menu_Vorlage_Energieausweis})
        Me.Obermenu_Vorlage.Name = "Obermenu_Vorlage"
        Me.Obermenu_Vorlage.Size = New System.Drawing.Size(105, 20)
        Me.Obermenu_Vorlage.Text = "Vorlagen ändern"
        '
        'Menu_Vorlage_Kopf_Fusszeile
        '
        Me.Menu_Vorlage_Kopf_Fusszeile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Vorlage_Kopf_Fusszeile_0, Me.Menu_Vorlage_Kopf_Fusszeile_1, Me.Menu_Vorlage_Kopf_Fusszeile_2})
        Me.Menu_Vorlage_Kopf_Fusszeile.Name = "Menu_Vorlage_Kopf_Fusszeile"
        Me.Menu_Vorlage_Kopf_Fusszeile.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Kopf_Fusszeile.Text = "Kopf und Fußzeile"
        '
        'Menu_Vorlage_Kopf_Fusszeile_0
        '
        Me.Menu_Vorlage_Kopf_Fusszeile_0.Name = "Menu_Vorlage_Kopf_Fusszeile_0"
        Me.Menu_Vorlage_Kopf_Fusszeile_0.Size = New System.Drawing.Size(108, 22)
        Me.Menu_Vorlage_Kopf_Fusszeile_0.Text = "Style 0"
        Me.Menu_Vorlage_Kopf_Fusszeile_0.Visible = False
        '
        'Menu_Vorlage_Kopf_Fusszeile_1
        '
        Me.Menu_Vorlage_Kopf_Fusszeile_1.Name = "Menu_Vorlage_Kopf_Fusszeile_1"
        Me.Menu_Vorlage_Kopf_Fusszeile_1.Size = New System.Drawing.Size(108, 22)
        Me.Menu_Vorlage_Kopf_Fusszeile_1.Text = "Style 1"
        '
        'Menu_Vorlage_Kopf_Fusszeile_2
        '
        Me.Menu_Vorlage_Kopf_Fusszeile_2.Name = "Menu_Vorlage_Kopf_Fusszeile_2"
        Me.Menu_Vorlage_Kopf_Fusszeile_2.Size = New System.Drawing.Size(108, 22)
        Me.Menu_Vorlage_Kopf_Fusszeile_2.Text = "Style 2"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(246, 6)
        '
        'Menu_Vorlage_Deckblatt
        '
        Me.Menu_Vorlage_Deckblatt.Name = "Menu_Vorlage_Deckblatt"
        Me.Menu_Vorlage_Deckblatt.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Deckblatt.Text = "Deckblatt"
        Me.Menu_Vorlage_Deckblatt.Visible = False
        '
        'Menu_Vorlage_Deckblatt_Anbau
        '
        Me.Menu_Vorlage_Deckblatt_Anbau.Name = "Menu_Vorlage_Deckblatt_Anbau"
        Me.Menu_Vorlage_Deckblatt_Anbau.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Deckblatt_Anbau.Text = "Deckblatt Anbau"
        Me.Menu_Vorlage_Deckblatt_Anbau.Visible = False
        '
        'Menu_Vorlage_Deckblatt_Bauteilnachweis
        '
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Name = "Menu_Vorlage_Deckblatt_Bauteilnachweis"
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Text = "Deckblatt BTN"
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Visible = False
        '
        'Menu_Vorlage_Inhaltsverzeichnis
        '
        Me.Menu_Vorlage_Inhaltsverzeichnis.Name = "Menu_Vorlage_Inhaltsverzeichnis"
        Me.Menu_Vorlage_Inhaltsverzeichnis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Inhaltsverzeichnis.Text = "Inhaltsverzeichnis"
        Me.Menu_Vorlage_Inhaltsverzeichnis.Visible = False
        '
        'Menu_Vorlage_Vorbemerkung
        '
        Me.Menu_Vorlage_Vorbemerkung.Name = "Menu_Vorlage_Vorbemerkung"
        Me.Menu_Vorlage_Vorbemerkung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Vorbemerkung.Text = "Vorbemerkung"
        Me.Menu_Vorlage_Vorbemerkung.Visible = False
        '
        'Menu_Vorlage_Projektdaten
        '
        Me.Menu_Vorlage_Projektdaten.Name = "Menu_Vorlage_Projektdaten"
        Me.Menu_Vorlage_Projektdaten.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Projektdaten.Text = "Projektdaten"
        Me.Menu_Vorlage_Projektdaten.Visible = False
        '
        'Menu_Vorlage_Ergebnisse
        '
        Me.Menu_Vorlage_Ergebnisse.Name = "Menu_Vorlage_Ergebnisse"
        Me.Menu_Vorlage_Ergebnisse.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Ergebnisse.Text = "Ergebnisse"
        Me.Menu_Vorlage_Ergebnisse.Visible = False
        '
        'Menu_Vorlage_Ergebnisse_Anbau
        '
        Me.Menu_Vorlage_Ergebnisse_Anbau.Name = "Menu_Vorlage_Ergebnisse_Anbau"
        Me.Menu_Vorlage_Ergebnisse_Anbau.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Ergebnisse_Anbau.Text = "Ergebnisse Anbau"
        Me.Menu_Vorlage_Ergebnisse_Anbau.Visible = False
        '
        'Menu_Vorlage_Auswertung
        '
        Me.Menu_Vorlage_Auswertung.Name = "Menu_Vorlage_Auswertung"
        Me.Menu_Vorlage_Auswertung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Auswertung.Text = "Auswertung"
        Me.Menu_Vorlage_Auswertung.Visible = False
        '
        'Menu_Vorlage_Strom_P5
        '
        Me.Menu_Vorlage_Strom_P5.Name = "Menu_Vorlage_Strom_P5"
        Me.Menu_Vorlage_Strom_P5.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Strom_P5.Text = "Strom aus erneuerbaren Energien"
        Me.Menu_Vorlage_Strom_P5.Visible = False
        '
        'Menu_Vorlage_Bauteile_Uebersicht
        '
        Me.Menu_Vorlage_Bauteile_Uebersicht.Name = "Menu_Vorlage_Bauteile_Uebersicht"
        Me.Menu_Vorlage_Bauteile_Uebersicht.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Bauteile_Uebersicht.Text = "Bauteile Übersicht"
        Me.Menu_Vorlage_Bauteile_Uebersicht.Visible = False
        '
        'Menu_Vorlage_Bauteile_Detail
        '
        Me.Menu_Vorlage_Bauteile_Detail.Name = "Menu_Vorlage_Bauteile_Detail"
        Me.Menu_Vorlage_Bauteile_Detail.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Bauteile_Detail.Text = "Bauteile Detail"
        Me.Menu_Vorlage_Bauteile_Detail.Visible = False
        '
        'Menu_Vorlage_Bauteile_Mindestwaermeschutz
        '
        Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz.Name = "Menu_Vorlage_Bauteile_Mindestwaermeschutz"
        Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz.Text = "Bauteile Mindestwärmeschutz"
        Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz.Visible = False
        '
        'Menu_Vorlage_Warmwasser
        '
        Me.Menu_Vorlage_Warmwasser.Name = "Menu_Vorlage_Warmwasser"
        Me.Menu_Vorlage_Warmwasser.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Warmwasser.Text = "Warmwasser"
        Me.Menu_Vorlage_Warmwasser.Visible = False
        '
        'Menu_Vorlage_Heizung
        '
        Me.Menu_Vorlage_Heizung.Name = "Menu_Vorlage_Heizung"
        Me.Menu_Vorlage_Heizung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Heizung.Text = "Heizung"
        Me.Menu_Vorlage_Heizung.Visible = False
        '
        'Menu_Vorlage_Lueftung
        '
        Me.Menu_Vorlage_Lueftung.Name = "Menu_Vorlage_Lueftung"
        Me.Menu_Vorlage_Lueftung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Lueftung.Text = "Lüftung"
        Me.Menu_Vorlage_Lueftung.Visible = False
        '
        'Menu_Vorlage_Klima
        '
        Me.Menu_Vorlage_Klima.Name = "Menu_Vorlage_Klima"
        Me.Menu_Vorlage_Klima.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Klima.Text = "Klima"
        Me.Menu_Vorlage_Klima.Visible = False
        '
        'Menu_Vorlage_EEWärmG
        '
        Me.Menu_Vorlage_EEWärmG.Name = "Menu_Vorlage_EEWärmG"
        Me.Menu_Vorlage_EEWärmG.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_EEWärmG.Text = "EEWärmG"
        Me.Menu_Vorlage_EEWärmG.Visible = False
        '
        'Menu_Vorlage_SommerlicherWaermeschutz
        '
        Me.Menu_Vorlage_SommerlicherWaermeschutz.Name = "Menu_Vorlage_SommerlicherWaermeschutz"
        Me.Menu_Vorlage_SommerlicherWaermeschutz.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_SommerlicherWaermeschutz.Text = "Sommerlicher Wärmeschutz"
        Me.Menu_Vorlage_SommerlicherWaermeschutz.Visible = False
        '
        'Menu_Vorlage_Bauteilnachweis
        '
        Me.Menu_Vorlage_Bauteilnachweis.Name = "Menu_Vorlage_Bauteilnachweis"
        Me.Menu_Vorlage_Bauteilnachweis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Bauteilnachweis.Text = "Bauteilnachweis"
        Me.Menu_Vorlage_Bauteilnachweis.Visible = False
        '
        'Menu_Vorlage_Normen
        '
        Me.Menu_Vorlage_Normen.Name = "Menu_Vorlage_Normen"
        Me.Menu_Vorlage_Normen.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Normen.Text = "Normen"
        Me.Menu_Vorlage_Normen.Visible = False
        '
        'Menu_Vorlage_Energieausweis
        '
        Me.Menu_Vorlage_Energieausweis.Name = "Menu_Vorlage_Energieausweis"
        Me.Menu_Vorlage_Energieausweis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Energieausweis.Text = "Energieausweis"
        Me.Menu_Vorlage_Energieausweis.Visible = False
        '
        'Obermenu_Export
        '
        Me.Obermenu_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Export_Deckblatt, Me.Menu_Export_Vorbemerkung, Me.Menu_Export_Projektdaten, Me.Menu_Export_Ergebnisse, Me.Menu_Export_Auswertung, Me.Menu_Export_Strom_P5, Me.Menu_Export_BauteileUebersicht, Me.Menu_Export_BauteileDetail, Me.Menu_Export_Bauteile_Mindestwaermeschutz, Me.Menu_Export_Warmwasser, Me.Menu_Export_Heizung, Me.Menu_Export_Lueftung, Me.Menu_Export_Klima, Me.Menu_Export_EEWaermG, Me.Menu_Export_SommerlicherWaermeschutz, Me.Menu_Export_Normen, Me.Menu_Export_Energieausweis})
        Me.Obermenu_Export.Name = "Obermenu_Export"
        Me.Obermenu_Export.Size = New System.Drawing.Size(79, 20)
        Me.Obermenu_Export.Text = "Exportieren"
        '
        'Menu_Export_Deckblatt
        '
        Me.Menu_Export_Deckblatt.Name = "Menu_Export_Deckblatt"
        Me.Menu_Export_Deckblatt.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Deckblatt.Text = "Deckblatt"
        '
        'Menu_Export_Vorbemerkung
        '
        Me.Menu_Export_Vorbemerkung.Name = "Menu_Export_Vorbemerkung"
        Me.Menu_Export_Vorbemerkung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Vorbemerkung.Text = "Vorbemerkung"
        '
        'Menu_Export_Projektdaten
        '
        Me.Menu_Export_Projektdaten.Name = "Menu_Export_Projektdaten"
        Me.Menu_Export_Projektdaten.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Projektdaten.Text = "Projektdaten"
        '
        'Menu_Export_Ergebnisse
        '
        Me.Menu_Export_Ergebnisse.Name = "Menu_Export_Ergebnisse"
        Me.Menu_Export_Ergebnisse.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Ergebnisse.Text = "Ergebnisse"
        '
        'Menu_Export_Auswertung
        '
        Me.Menu_Export_Auswertung.Name = "Menu_Export_Auswertung"
        Me.Menu_Export_Auswertung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Auswertung.Text = "Auswertung"
        '
        'Menu_Export_Strom_P5
        '
        Me.Menu_Export_Strom_P5.Name = "Menu_Export_Strom_P5"
        Me.Menu_Export_Strom_P5.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Strom_P5.Text = "Strom aus erneuerbaren Energien"
        '
        'Menu_Export_BauteileUebersicht
        '
        Me.Menu_Export_BauteileUebersicht.Name = "Menu_Export_BauteileUebersicht"
        Me.Menu_Export_BauteileUebersicht.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_BauteileUebersicht.Text = "Bauteile Übersicht"
        '
        'Menu_Export_BauteileDetail
        '
        Me.Menu_Export_BauteileDetail.Name = "Menu_Export_BauteileDetail"
        Me.Menu_Export_BauteileDetail.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_BauteileDetail.Text = "Bauteile Detail"
        '
        'Menu_Export_Bauteile_Mindestwaermeschutz
        '
        Me.Menu_Export_Bauteile_Mindestwaermeschutz.Name = "Menu_Export_Bauteile_Mindestwaermeschutz"
        Me.Menu_Export_Bauteile_Mindestwaermeschutz.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Bauteile_Mindestwaermeschutz.Text = "Bauteile Mindestwärmeschutz"
        '
        'Menu_Export_Warmwasser
        '
        Me.Menu_Export_Warmwasser.Name = "Menu_Export_Warmwasser"
        Me.Menu_Export_Warmwasser.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Warmwasser.Text = "Warmwasser"
        '
        'Menu_Export_Heizung
        '
        Me.Menu_Export_Heizung.Name = "Menu_Export_Heizung"
        Me.Menu_Export_Heizung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Heizung.Text = "Heizung"
        '
        'Menu_Export_Lueftung
        '
        Me.Menu_Export_Lueftung.Name = "Menu_Export_Lueftung"
        Me.Menu_Export_Lueftung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Lueftung.Text = "Lüftung"
        '
        'Menu_Export_Klima
        '
        Me.Menu_Export_Klima.Name = "Menu_Export_Klima"
        Me.Menu_Export_Klima.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Klima.Text = "Klima"
        Me.Menu_Export_Klima.Visible = False
        '
        'Menu_Export_EEWaermG
        '
        Me.Menu_Export_EEWaermG.Name = "Menu_Export_EEWaermG"
        Me.Menu_Export_EEWaermG.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_EEWaermG.Text = "EEWärmG"
        '
        'Menu_Export_SommerlicherWaermeschutz
        '
        Me.Menu_Export_SommerlicherWaermeschutz.Name = "Menu_Export_SommerlicherWaermeschutz"
        Me.Menu_Export_SommerlicherWaermeschutz.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_SommerlicherWaermeschutz.Text = "Sommerlicher Wärmeschutz"
        '
        'Menu_Export_Normen
        '
        Me.Menu_Export_Normen.Name = "Menu_Export_Normen"
        Me.Menu_Export_Normen.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Normen.Text = "Normen"
        '
        'Menu_Export_Energieausweis
        '
        Me.Menu_Export_Energieausweis.Name = "Menu_Export_Energieausweis"
        Me.Menu_Export_Energieausweis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Export_Energieausweis.Text = "Energieausweis"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'Panel_Druckvorgang
        '
        Me.Panel_Druckvorgang.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Druckvorgang.BackColor = System.Drawing.Color.White
        Me.Panel_Druckvorgang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Druckvorgang.Controls.Add(Me.Text_Druckvorgang)
        Me.Panel_Druckvorgang.Controls.Add(Me.Circular_Druckvorgang)
        Me.Panel_Druckvorgang.Location = New System.Drawing.Point(263, 169)
        Me.Panel_Druckvorgang.Name = "Panel_Druckvorgang"
        Me.Panel_Druckvorgang.Size = New System.Drawing.Size(233, 75)
        Me.Panel_Druckvorgang.TabIndex = 112
        Me.Panel_Druckvorgang.Visible = False
        '
        'Text_Druckvorgang
        '
        Me.Text_Druckvorgang.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_Druckvorgang.Location = New System.Drawing.Point(77, 13)
        Me.Text_Druckvorgang.Multiline = True
        Me.Text_Druckvorgang.Name = "Text_Druckvorgang"
        Me.Text_Druckvorgang.Size = New System.Drawing.Size(147, 54)
        Me.Text_Druckvorgang.TabIndex = 100
        '
        'Circular_Druckvorgang
        '
        Me.Circular_Druckvorgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Circular_Druckvorgang.BackColor = System.Drawing.Color.White
        Me.Circular_Druckvorgang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Circular_Druckvorgang.Location = New System.Drawing.Point(3, 1)
        Me.Circular_Druckvorgang.Name = "Circular_Druckvorgang"
        Me.Circular_Druckvorgang.ProgressBarType = DevComponents.DotNetBar.eCircularProgressType.Dot
        Me.Circular_Druckvorgang.ProgressColor = System.Drawing.Color.Gray
        Me.Circular_Druckvorgang.Size = New System.Drawing.Size(63, 69)
        Me.Circular_Druckvorgang.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.Circular_Druckvorgang.TabIndex = 98
        '
        'ListLabel_SE
        '
        Me.ListLabel_SE.AutoPrinterSettingsStream = Nothing
        Me.ListLabel_SE.AutoProjectStream = Nothing
        Me.ListLabel_SE.DataBindingMode = combit.Reporting.DataBindingMode.CommandObjectWithCommand
        Me.ListLabel_SE.DrilldownAvailable = True
        Me.ListLabel_SE.EMFResolution = 100
        Me.ListLabel_SE.FileRepository = Nothing
        Me.ListLabel_SE.LockNextChar = CType(8288, Short)
        Me.ListLabel_SE.MaxRTFVersion = 65280
        Me.ListLabel_SE.PhantomSpace = CType(8203, Short)
        Me.ListLabel_SE.PreviewControl = Nothing
        Me.ListLabel_SE.Unit = combit.Reporting.LlUnits.SysDefault
        Me.ListLabel_SE.UseHardwareCopiesForLabels = False
        Me.ListLabel_SE.UseTableSchemaForDesignMode = False
        '
        'Form_Projekt_4108_WB_Drucken_LL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 412)
        Me.Controls.Add(Me.Panel_Druckvorgang)
        Me.Controls.Add(Me.Steuerelement_Grafik_Anlage_Lueftung)
        Me.Controls.Add(Me.Steuerelement_Warmwasser_4701_Grafik1)
        Me.Controls.Add(Me.Steuerelement_Lueftung_4701_Hilfsenergie1)
        Me.Controls.Add(Me.Steuerelement_Lueftung_4701_Grafik1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form_Projekt_4108_WB_Drucken_LL"
        Me.Text = "Form_Projekt_4108_WB_Drucken_LL"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel_Druckvorgang.ResumeLayout(False)
        Me.Panel_Druckvorgang.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
