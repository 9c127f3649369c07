Partial Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea()
        Dim Background1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Element1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element()
        Dim SubValue1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue()
        Dim Line1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim LegendEntry1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background2 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Line2 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot2 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Line3 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line4 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Label1 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot3 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim LegendBox1 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox()
        Dim Background3 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim LegendEntry2 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background4 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Line5 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot4 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Label2 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot5 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow2 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation2 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Background5 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim LegendEntry3 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background6 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Line6 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot6 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Label3 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow3 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation3 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Line7 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line8 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Shadow4 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Line9 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Box1 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box()
        Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Line10 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Line11 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Axis1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim AxisTick1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line12 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line13 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim TimeIntervalAdvanced1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim ScaleRange1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim Line14 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim TimeIntervalAdvanced2 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim AxisTick2 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line15 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line16 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Axis2 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim AxisTick3 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line17 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line18 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim ScaleRange2 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim TimeIntervalAdvanced3 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim AxisTick4 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Axis3 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim ScaleRange3 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim TimeIntervalAdvanced4 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Element2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element()
        Dim SubValue2 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue()
        Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim SmartLabel1 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel()
        Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim ChartArea2 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea()
        Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Element3 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element()
        Dim SubValue3 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue()
        Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background11 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Box2 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box()
        Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background()
        Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label()
        Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation()
        Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow()
        Dim Axis4 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis()
        Dim AxisTick7 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line38 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line39 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim ScaleRange4 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange()
        Dim Line40 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced()
        Dim AxisTick8 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick()
        Dim Line41 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Dim Line42 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Obermenu_Vorlage = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Kopf_Fusszeile_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Vorlage_Deckblatt = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Inhaltsverzeichnis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Vorbemerkung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Projektdaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Ergebnisse = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Auswertung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Zonen_Uebersicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Zonen_Detail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Strom_P5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Beleuchtung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Warmwasser = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Heizung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Lueftung = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Klima = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteile_Uebersicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteile_Detail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Bauteilnachweis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Nutzungsrandbedingungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_EEWärmG = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_SommerlicherWaermeschutz = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Normen = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Auswahl_Style = New System.Windows.Forms.ComboBox()
        Me.Button_Aktualisieren = New System.Windows.Forms.Button()
        Me.ListView_Auswahl = New System.Windows.Forms.ListView()
        Me.Grafik_KfW_WB_18599 = New Grafik_KfW_WB_4108()
        Me.Steuerelement_Grafik_Anlage_Lueftung = New Steuerelement_Grafik_Anlage.Steuerelement_Grafik_Anlage_Lueftung()
        Me.Chart_P5 = New Chart_Spline_Jahr_3D()
        Me.Chart_Balken_Bauteile1 = New Chart_Balken_Bauteile_3D()
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart()
        Me.PreviewControl_Zwischenspeicher = New combit.Reporting.ListLabelPreviewControl(Me.components)
        Me.PreviewControl = New combit.Reporting.ListLabelPreviewControl(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ListLabel = New combit.Reporting.ListLabel(Me.components)
        Me.Text_Druckvorgang = New System.Windows.Forms.TextBox()
        Me.Panel_Druckvorgang = New System.Windows.Forms.Panel()
        Me.Circular_Druckvorgang = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Druckvorgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obermenu_Vorlage, Me.Obermenu_Export})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(758, 24)
        Me.MenuStrip1.TabIndex = 110
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Obermenu_Vorlage
        '
        Me.Obermenu_Vorlage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Vorlage_Kopf_Fusszeile, Me.ToolStripMenuItem1, Me.Menu_Vorlage_Deckblatt, Me.Menu_Vorlage_Deckblatt_Bauteilnachweis, Me.Menu_Vorlage_Inhaltsverzeichnis, Me.Menu_Vorlage_Vorbemerkung, Me.Menu_Vorlage_Projektdaten, Me.Menu_Vorlage_Ergebnisse, Me.Menu_Vorlage_Auswertung, Me.Menu_Vorlage_Zonen_Uebersicht, Me.Menu_Vorlage_Zonen_Detail, Me.Menu_Vorlage_Strom_P5, Me.Menu_Vorlage_Beleuchtung, Me.Menu_Vorlage_Warmwasser, Me.Menu_Vorlage_Heizung, Me.Menu_Vorlage_Lueftung, Me.Menu_Vorlage_Klima, Me.Menu_Vorlage_Bauteile_Uebersicht, Me.Menu_Vorlage_Bauteile_Detail, Me.Menu_Vorlage_Bauteile_Mindestwaermeschutz, Me.Menu_Vorlage_Bauteilnachweis, Me.Menu_Vorlage_Nutzungsrandbedingungen, Me.Menu_Vorlage_EEWärmG, Me.Menu_Vorlage_SommerlicherWaermeschutz, Me.Menu_Vorlage_Normen})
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
        'Menu_Vorlage_Deckblatt_Bauteilnachweis
        '
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Name = "Menu_Vorlage_Deckblatt_Bauteilnachweis"
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Deckblatt_Bauteilnachweis.Text = "Deckblatt"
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
        'Menu_Vorlage_Auswertung
        '
        Me.Menu_Vorlage_Auswertung.Name = "Menu_Vorlage_Auswertung"
        Me.Menu_Vorlage_Auswertung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Auswertung.Text = "Auswertung"
        Me.Menu_Vorlage_Auswertung.Visible = False
        '
        'Menu_Vorlage_Zonen_Uebersicht
        '
        Me.Menu_Vorlage_Zonen_Uebersicht.Name = "Menu_Vorlage_Zonen_Uebersicht"
        Me.Menu_Vorlage_Zonen_Uebersicht.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Zonen_Uebersicht.Text = "Zonen Übersicht"
        Me.Menu_Vorlage_Zonen_Uebersicht.Visible = False
        '
        'Menu_Vorlage_Zonen_Detail
        '
        Me.Menu_Vorlage_Zonen_Detail.Name = "Menu_Vorlage_Zonen_Detail"
        Me.Menu_Vorlage_Zonen_Detail.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Zonen_Detail.Text = "Zonen Detail"
        Me.Menu_Vorlage_Zonen_Detail.Visible = False
        '
        'Menu_Vorlage_Strom_P5
        '
        Me.Menu_Vorlage_Strom_P5.Name = "Menu_Vorlage_Strom_P5"
        Me.Menu_Vorlage_Strom_P5.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Strom_P5.Text = "Strom aus erneuerbaren Energien"
        '
        'Menu_Vorlage_Beleuchtung
        '
        Me.Menu_Vorlage_Beleuchtung.Name = "Menu_Vorlage_Beleuchtung"
        Me.Menu_Vorlage_Beleuchtung.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Beleuchtung.Text = "Beleuchtung"
        Me.Menu_Vorlage_Beleuchtung.Visible = False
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
        Me.Menu_Vorlage_Lueftung.Text = "Luftaufbereitung"
        Me.Menu_Vorlage_Lueftung.Visible = False
        '
        'Menu_Vorlage_Klima
        '
        Me.Menu_Vorlage_Klima.Name = "Menu_Vorlage_Klima"
        Me.Menu_Vorlage_Klima.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Klima.Text = "Klima"
        Me.Menu_Vorlage_Klima.Visible = False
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
        'Menu_Vorlage_Bauteilnachweis
        '
        Me.Menu_Vorlage_Bauteilnachweis.Name = "Menu_Vorlage_Bauteilnachweis"
        Me.Menu_Vorlage_Bauteilnachweis.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Bauteilnachweis.Text = "Bauteilnachweis"
        '
        'Menu_Vorlage_Nutzungsrandbedingungen
        '
        Me.Menu_Vorlage_Nutzungsrandbedingungen.Name = "Menu_Vorlage_Nutzungsrandbedingungen"
        Me.Menu_Vorlage_Nutzungsrandbedingungen.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Nutzungsrandbedingungen.Text = "Nutzungsrandbedingungen"
        Me.Menu_Vorlage_Nutzungsrandbedingungen.Visible = False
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
        'Menu_Vorlage_Normen
        '
        Me.Menu_Vorlage_Normen.Name = "Menu_Vorlage_Normen"
        Me.Menu_Vorlage_Normen.Size = New System.Drawing.Size(249, 22)
        Me.Menu_Vorlage_Normen.Text = "Normen"
        Me.Menu_Vorlage_Normen.Visible = False
        '
        'Obermenu_Export
        '
        Me.Obermenu_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Export_Deckblatt, Me.Menu_Export_Vorbemerkung, Me.Menu_Export_Projektdaten, Me.Menu_Export_Ergebnisse, Me.Menu_Export_Auswertung, Me.Menu_Export_Strom_P5, Me.Menu_Export_BauteileUebersicht, Me.Menu_Export_BauteileDetail, Me.Menu_Export_Bauteile_Mindestwaermeschutz, Me.Menu_Export_Warmwasser, Me.Menu_Export_Heizung, Me.Menu_Export_Lueftung, Me.Menu_Export_Klima, Me.Menu_Export_EEWaermG, Me.Menu_Export_SommerlicherWaermeschutz, Me.Menu_Export_Normen})
        Me.Obermenu_Export.Name = "Obermenu_Export"
        Me.Obermenu_Export.Size = New System.Drawing.Size(79, 20)
        Me.Obermenu_Export.Text = "Exportieren"
        Me.Obermenu_Export.Visible = False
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.Grafik_KfW_WB_18599)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Steuerelement_Grafik_Anlage_Lueftung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart_P5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart_Balken_Bauteile1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PreviewControl_Zwischenspeicher)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PreviewControl)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(758, 388)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 111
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
        'Grafik_KfW_WB_18599
        '
        Me.Grafik_KfW_WB_18599.Art = Grafik_KfW_WB_4108.Arten.Vorbemerkung
        Me.Grafik_KfW_WB_18599.Bildname = Nothing
        Me.Grafik_KfW_WB_18599.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\-s" & _
            "rsxyy101"
        Me.Grafik_KfW_WB_18599.EnEV = Grafik_KfW_WB_4108.EnEV_Ausgabe.Ohne
        Me.Grafik_KfW_WB_18599.Location = New System.Drawing.Point(200, 31)
        Me.Grafik_KfW_WB_18599.Name = "Grafik_KfW_WB_18599"
        Me.Grafik_KfW_WB_18599.Size = New System.Drawing.Size(1000, 1000)
        Me.Grafik_KfW_WB_18599.TabIndex = 209
        Me.Grafik_KfW_WB_18599.Visible = False
        Me.Grafik_KfW_WB_18599.Wert_HT_vorh = 0!
        Me.Grafik_KfW_WB_18599.Wert_HT_zul = 0!
        Me.Grafik_KfW_WB_18599.Wert_PE_vorh = 0!
        Me.Grafik_KfW_WB_18599.Wert_PE_zul = 0!
        '
        'Steuerelement_Grafik_Anlage_Lueftung
        '
        Me.Steuerelement_Grafik_Anlage_Lueftung.Abluftventilator_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Anlagennummer = 0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.BackColor = System.Drawing.Color.White
        Me.Steuerelement_Grafik_Anlage_Lueftung.Befeuchter_Typ = 0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Befeuchter_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.DatenPfad = "C:\Dokumente und Einstellungen\ENTWICKLUNG\Lokale Einstellungen\Anwendungsdaten\Mi" & _
            "crosoft\VisualStudio\8.0\ProjectAssemblies\a039asm401"
        Me.Steuerelement_Grafik_Anlage_Lueftung.Feuchteanforderung = 0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Heizregister_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Kuehlregister_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Location = New System.Drawing.Point(323, 115)
        Me.Steuerelement_Grafik_Anlage_Lueftung.MinimumSize = New System.Drawing.Size(600, 200)
        Me.Steuerelement_Grafik_Anlage_Lueftung.Name = "Steuerelement_Grafik_Anlage_Lueftung"
        Me.Steuerelement_Grafik_Anlage_Lueftung.RLT_Anlagentyp = 0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Size = New System.Drawing.Size(800, 200)
        Me.Steuerelement_Grafik_Anlage_Lueftung.TabIndex = 208
        Me.Steuerelement_Grafik_Anlage_Lueftung.Visible = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.Waermerueckgewinnung_vorhanden = False
        Me.Steuerelement_Grafik_Anlage_Lueftung.WRG_Typ = 0!
        Me.Steuerelement_Grafik_Anlage_Lueftung.Zuluftventilator_vorhanden = False
        '
        'Chart_P5
        '
        Me.Chart_P5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_P5.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\_lnim-y" & _
            "s01"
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
        Me.Chart1.Background.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Background1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background1.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        ChartArea1.Background = Background1
        ChartArea1.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        Line1.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue1.Line = Line1
        SubValue1.Name = ""
        Element1.DefaultSubValue = SubValue1
        Element1.Hotspot = Hotspot1
        Background2.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry1.Background = Background2
        Line2.Color = System.Drawing.Color.Empty
        LegendEntry1.DividerLine = Line2
        LegendEntry1.Hotspot = Hotspot2
        LegendEntry1.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element1.LegendEntry = LegendEntry1
        Element1.Outline = Line3
        Element1.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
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
        Label1.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea1.Label = Label1
        Background3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background3.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox1.Background = Background3
        LegendBox1.CornerBottomRight = CType(1, dotnetCHARTING.WinForms.BoxCorner)
        Background4.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry2.Background = Background4
        Line5.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line5
        LegendEntry2.Hotspot = Hotspot4
        Label2.GlowColor = System.Drawing.Color.Empty
        Label2.Hotspot = Hotspot5
        Label2.Shadow = Shadow2
        Label2.Truncation = Truncation2
        Label2.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendEntry2.LabelStyle = Label2
        LegendEntry2.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendBox1.DefaultEntry = LegendEntry2
        Background5.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox1.HeaderBackground = Background5
        Background6.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry3.Background = Background6
        Line6.Color = System.Drawing.Color.Gray
        LegendEntry3.DividerLine = Line6
        LegendEntry3.Hotspot = Hotspot6
        LegendEntry3.Name = "Name"
        LegendEntry3.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendEntry3.SortOrder = -1
        LegendEntry3.Value = "Value"
        LegendEntry3.Visible = False
        LegendBox1.HeaderEntry = LegendEntry3
        Label3.GlowColor = System.Drawing.Color.Empty
        Label3.Hotspot = Hotspot7
        Label3.Shadow = Shadow3
        Label3.Truncation = Truncation3
        Label3.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendBox1.HeaderLabel = Label3
        Line7.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox1.InteriorLine = Line7
        LegendBox1.LabelStyle = Label2
        Line8.Color = System.Drawing.Color.Gray
        LegendBox1.Line = Line8
        LegendBox1.Padding = 4
        LegendBox1.Position = CType(0, dotnetCHARTING.WinForms.LegendBoxPosition)
        LegendBox1.Shadow = Shadow4
        LegendBox1.Visible = True
        ChartArea1.LegendBox = LegendBox1
        Line9.Color = System.Drawing.Color.Gray
        ChartArea1.Line = Line9
        ChartArea1.Shadow = Shadow5
        ChartArea1.StartDateOfYear = New Date(CType(0, Long))
        Background7.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background7.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box1.Background = Background7
        Background8.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box1.HeaderBackground = Background8
        Label4.GlowColor = System.Drawing.Color.Empty
        Label4.Hotspot = Hotspot8
        Label4.Shadow = Shadow6
        Label4.Truncation = Truncation4
        Label4.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box1.HeaderLabel = Label4
        Line10.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box1.InteriorLine = Line10
        Label5.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label5.GlowColor = System.Drawing.Color.Empty
        Label5.Hotspot = Hotspot9
        Label5.Shadow = Shadow7
        Label5.Truncation = Truncation5
        Label5.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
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
        Axis1.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis1.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis1.LabelMarker = Nothing
        TimeIntervalAdvanced1.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis1.ScaleRange = ScaleRange1
        Axis1.SmartScaleBreakLimit = 2
        Axis1.TickLabelSeparatorLine = Line14
        Axis1.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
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
        Axis2.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis2.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis2.LabelMarker = Nothing
        Axis2.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis2.ScaleRange = ScaleRange2
        Axis2.SmartScaleBreakLimit = 2
        Axis2.TickLabelSeparatorLine = Line19
        Axis2.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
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
        Axis3.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis3.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis3.LabelMarker = Nothing
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis3.ScaleRange = ScaleRange3
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line24
        Axis3.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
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
        Background9.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry4.Background = Background9
        Line28.Color = System.Drawing.Color.Empty
        LegendEntry4.DividerLine = Line28
        LegendEntry4.Hotspot = Hotspot11
        LegendEntry4.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element2.LegendEntry = LegendEntry4
        Element2.Outline = Line29
        Element2.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot12
        SmartLabel1.Line = Line30
        SmartLabel1.Shadow = Shadow9
        SmartLabel1.Truncation = Truncation6
        SmartLabel1.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Element2.SmartLabel = SmartLabel1
        Element2.XAxisTick = Nothing
        Element2.YAxisTick = Nothing
        Me.Chart1.DefaultElement = Element2
        Me.Chart1.DefaultShadow = Shadow10
        Me.Chart1.FunnelNozzleWidthPercentage = 35
        Me.Chart1.ImageFormat = CType(2, dotnetCHARTING.WinForms.ImageFormat)
        Me.Chart1.Location = New System.Drawing.Point(48, 79)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart1.NoDataLabel.Hotspot = Hotspot13
        Me.Chart1.NoDataLabel.Shadow = Shadow11
        Me.Chart1.NoDataLabel.Text = "No Data"
        Me.Chart1.NoDataLabel.Truncation = Truncation7
        Me.Chart1.NoDataLabel.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart1.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart1.Size = New System.Drawing.Size(100, 100)
        Me.Chart1.SmartLabelLine = Line30
        Me.Chart1.SpacingPercentageNested = 4
        Me.Chart1.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart1.TabIndex = 4
        Me.Chart1.TempDirectory = "C:\Dokumente und Einstellungen\Cyderel\Lokale Einstellungen\Temp\"
        Me.Chart1.ToolTipTemplate = ""
        Me.Chart1.Visible = False
        Background10.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background10.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        ChartArea2.Background = Background10
        ChartArea2.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        SubValue3.Line = Line31
        SubValue3.Name = ""
        Element3.DefaultSubValue = SubValue3
        Element3.Hotspot = Hotspot14
        Background11.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry5.Background = Background11
        Line32.Color = System.Drawing.Color.Empty
        LegendEntry5.DividerLine = Line32
        LegendEntry5.Hotspot = Hotspot15
        LegendEntry5.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element3.LegendEntry = LegendEntry5
        Element3.Outline = Line33
        Element3.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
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
        Label6.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea2.Label = Label6
        ChartArea2.LegendBox = Nothing
        Line35.Color = System.Drawing.Color.Gray
        ChartArea2.Line = Line35
        ChartArea2.Shadow = Shadow13
        ChartArea2.StartDateOfYear = New Date(CType(0, Long))
        Background12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background12.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box2.Background = Background12
        Background13.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box2.HeaderBackground = Background13
        Label7.GlowColor = System.Drawing.Color.Empty
        Label7.Hotspot = Hotspot17
        Label7.Shadow = Shadow14
        Label7.Truncation = Truncation9
        Label7.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box2.HeaderLabel = Label7
        Line36.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line36
        Label8.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label8.GlowColor = System.Drawing.Color.Empty
        Label8.Hotspot = Hotspot18
        Label8.Shadow = Shadow15
        Label8.Truncation = Truncation10
        Label8.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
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
        Axis4.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis4.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis4.LabelMarker = Nothing
        TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis4.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
        Axis4.ScaleRange = ScaleRange4
        Axis4.SmartScaleBreakLimit = 2
        Axis4.TickLabelSeparatorLine = Line40
        Axis4.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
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
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.Exit = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoFirst = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoLast = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoNext = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.GotoPrev = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.MouseModeMove = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.MouseModeZoom = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.NextFile = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PageRange = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PreviousFile = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PrintAllPages = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PrintCurrentPage = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.PrintToFax = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SaveAs = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchNext = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchOptions = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchStart = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SearchText = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SendTo = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.SlideshowMode = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomCombo = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomReset = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomRevert = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl_Zwischenspeicher.ToolbarButtons.ZoomTimes2 = CType(1, combit.Reporting.LlButtonState)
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
        Me.PreviewControl.ToolbarButtons.Exit = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoFirst = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoLast = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoNext = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoPrev = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.MouseModeMove = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.MouseModeZoom = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.NextFile = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PageRange = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PreviousFile = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PrintAllPages = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PrintCurrentPage = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PrintToFax = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SaveAs = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchNext = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchOptions = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchStart = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchText = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SendTo = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SlideshowMode = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomCombo = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomReset = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomRevert = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomTimes2 = CType(1, combit.Reporting.LlButtonState)
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'ListLabel
        '
        Me.ListLabel.AutoPrinterSettingsStream = Nothing
        Me.ListLabel.AutoProjectStream = Nothing
        Me.ListLabel.DataBindingMode = CType(3, combit.Reporting.DataBindingMode)
        Me.ListLabel.DrilldownAvailable = True
        Me.ListLabel.EMFResolution = 100
        Me.ListLabel.FileRepository = Nothing
        Me.ListLabel.GenericMaximumRecordCount = -1
        Me.ListLabel.LockNextChar = 8288
        Me.ListLabel.MaxRTFVersion = 65280
        Me.ListLabel.PhantomSpace = 8203
        Me.ListLabel.PreviewControl = Nothing
        Me.ListLabel.Printerless = False
        Me.ListLabel.Unit = CType(5, combit.Reporting.LlUnits)
        Me.ListLabel.UseHardwareCopiesForLabels = False
        Me.ListLabel.UseTableSchemaForDesignMode = False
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
        Me.Panel_Druckvorgang.TabIndex = 113
        Me.Panel_Druckvorgang.Visible = False
        '
        'Circular_Druckvorgang
        '
        Me.Circular_Druckvorgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Circular_Druckvorgang.BackColor = System.Drawing.Color.White
        Me.Circular_Druckvorgang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Circular_Druckvorgang.Location = New System.Drawing.Point(3, 1)
        Me.Circular_Druckvorgang.Name = "Circular_Druckvorgang"
        Me.Circular_Druckvorgang.ProgressBarType = CType(1, DevComponents.DotNetBar.eCircularProgressType)
        Me.Circular_Druckvorgang.ProgressColor = System.Drawing.Color.Gray
        Me.Circular_Druckvorgang.Size = New System.Drawing.Size(63, 69)
        Me.Circular_Druckvorgang.Style = CType(0, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Circular_Druckvorgang.TabIndex = 98
        '
        'Form_Projekt_18599_WB_Drucken_LL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 412)
        Me.Controls.Add(Me.Panel_Druckvorgang)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Form_Projekt_18599_WB_Drucken_LL"
        Me.Text = "Form_Projekt_18599_WB_Drucken_LL"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Druckvorgang.ResumeLayout(False)
        Me.Panel_Druckvorgang.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
