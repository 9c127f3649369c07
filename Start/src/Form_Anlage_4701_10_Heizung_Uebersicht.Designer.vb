<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_4701_10_Heizung_Uebersicht
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Anlage_4701_10_Heizung_Uebersicht))
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Heizung_4701_Grafik1 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Grafik()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Heizung_4701_Waerme1 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Waerme()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Heizung_4701_Hilfsenergie1 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Hilfsenergie()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Heizung_4701_Waerme2 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Waerme()
        Me.Steuerelement_Heizung_4701_Hilfsenergie2 = New Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Hilfsenergie()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Steuerelement_Heizung_4701_Grafik1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(646, 411)
        '
        'Steuerelement_Heizung_4701_Grafik1
        '
        Me.Steuerelement_Heizung_4701_Grafik1.Aktiv = False
        Me.Steuerelement_Heizung_4701_Grafik1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Steuerelement_Heizung_4701_Grafik1.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\2tgt" & _
            "6tkj01"
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_2 = 1000.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Erzeuger_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Location = New System.Drawing.Point(3, 3)
        Me.Steuerelement_Heizung_4701_Grafik1.Name = "Steuerelement_Heizung_4701_Grafik1"
        Me.Steuerelement_Heizung_4701_Grafik1.Size = New System.Drawing.Size(640, 405)
        Me.Steuerelement_Heizung_4701_Grafik1.Speicherung_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Speicherung_vorhanden = False
        Me.Steuerelement_Heizung_4701_Grafik1.TabIndex = 0
        Me.Steuerelement_Heizung_4701_Grafik1.Uebergabe_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Uebergabe_Regelung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Uebergabe_System = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Verteilung_Berechnung = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Verteilung_Systemtemperatur = 0.0!
        Me.Steuerelement_Heizung_4701_Grafik1.Verteilung_Versorgung = 0.0!
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Steuerelement_Heizung_4701_Waerme1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(646, 411)
        '
        'Steuerelement_Heizung_4701_Waerme1
        '
        Me.Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.ANutz = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\2tgt" & _
            "6tkj01"
        Me.Steuerelement_Heizung_4701_Waerme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Heizung_4701_Waerme1.e_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.e_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.e_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Location = New System.Drawing.Point(0, 0)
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
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_1 = ""
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_2 = ""
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_3 = ""
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_L = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Q_h_m2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_Outg = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_P_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_s = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.q_H_TW = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme1.Size = New System.Drawing.Size(646, 411)
        Me.Steuerelement_Heizung_4701_Waerme1.TabIndex = 4
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Steuerelement_Heizung_4701_Hilfsenergie1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(646, 411)
        '
        'Steuerelement_Heizung_4701_Hilfsenergie1
        '
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\2tgt" & _
            "6tkj01"
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Location = New System.Drawing.Point(0, 0)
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
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Size = New System.Drawing.Size(646, 411)
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.TabIndex = 0
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Versatz = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie1.Versatz_Hoehe = 0.0!
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 36)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(670, 454)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.RoundedButton
        Me.UltraTabControl.TabIndex = 114
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Anlagengrafik"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Anlagengrafik"
        UltraTab2.Key = "Waerme"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Wärme (Projekt)"
        UltraTab3.Key = "Hilfsenergie"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Hilfsenergie (Projekt)"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Wärme (Referenzgebäude)"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Hilfsenergie (Referenzgebäude)"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(646, 411)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(564, 268)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(694, 25)
        Me.ToolStrip1.TabIndex = 115
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'MenuBearbeiten
        '
        Me.MenuBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuBearbeiten.Image = CType(resources.GetObject("MenuBearbeiten.Image"), System.Drawing.Image)
        Me.MenuBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuBearbeiten.Name = "MenuBearbeiten"
        Me.MenuBearbeiten.Size = New System.Drawing.Size(67, 22)
        Me.MenuBearbeiten.Text = "Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Steuerelement_Heizung_4701_Waerme2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(646, 411)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Steuerelement_Heizung_4701_Hilfsenergie2)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(646, 411)
        '
        'Steuerelement_Heizung_4701_Waerme2
        '
        Me.Steuerelement_Heizung_4701_Waerme2.Anteil_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.Anteil_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.Anteil_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.ANutz = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\2tgt" & _
            "6tkj01"
        Me.Steuerelement_Heizung_4701_Waerme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Heizung_4701_Waerme2.e_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.e_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.e_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Heizung_4701_Waerme2.Name = "Steuerelement_Heizung_4701_Waerme2"
        Me.Steuerelement_Heizung_4701_Waerme2.Q_h = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_ce = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_d = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_E = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_E_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_E_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_E_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_fP_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_fP_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_fP_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_fP_Name_1 = ""
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_fP_Name_2 = ""
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_fP_Name_3 = ""
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_L = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.Q_h_m2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_Outg = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_P = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_P_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_P_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_P_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_s = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.q_H_TW = 0.0!
        Me.Steuerelement_Heizung_4701_Waerme2.Size = New System.Drawing.Size(646, 411)
        Me.Steuerelement_Heizung_4701_Waerme2.TabIndex = 5
        '
        'Steuerelement_Heizung_4701_Hilfsenergie2
        '
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Anteil_H_g_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Anteil_H_g_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Anteil_H_g_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\2tgt" & _
            "6tkj01"
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Name = "Steuerelement_Heizung_4701_Hilfsenergie2"
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_ce_HE = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_d_HE = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_fP_Name_HE = Nothing
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_g_HE_1 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_g_HE_2 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_g_HE_3 = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_HE_E = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_HE_fP = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_HE_P = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.q_H_s_HE = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Size = New System.Drawing.Size(646, 411)
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.TabIndex = 1
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Versatz = 0.0!
        Me.Steuerelement_Heizung_4701_Hilfsenergie2.Versatz_Hoehe = 0.0!
        '
        'Form_Anlage_4701_10_Heizung_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(694, 502)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_4701_10_Heizung_Uebersicht"
        Me.Text = "Form_Anlage_4701_10_Heizung_Uebersicht"
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Steuerelement_Heizung_4701_Waerme1 As Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Waerme
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Steuerelement_Heizung_4701_Hilfsenergie1 As Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Hilfsenergie
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Steuerelement_Heizung_4701_Grafik1 As Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Grafik
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Steuerelement_Heizung_4701_Waerme2 As Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Waerme
    Friend WithEvents Steuerelement_Heizung_4701_Hilfsenergie2 As Steuerelement_Grafik_Anlage.Steuerelement_Heizung_4701_Hilfsenergie
End Class
