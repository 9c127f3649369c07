<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_4701_10_Lueftung_Uebersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Anlage_4701_10_Lueftung_Uebersicht))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Lueftung_4701_Grafik1 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Grafik()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Lueftung_4701_Waerme1 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Waerme()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Hilfsenergie()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Steuerelement_Lueftung_4701_Waerme2 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Waerme()
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2 = New Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Hilfsenergie()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Steuerelement_Lueftung_4701_Grafik1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(693, 371)
        '
        'Steuerelement_Lueftung_4701_Grafik1
        '
        Me.Steuerelement_Lueftung_4701_Grafik1.Abluftanlage_vorhanden = False
        Me.Steuerelement_Lueftung_4701_Grafik1.Aktiv = False
        Me.Steuerelement_Lueftung_4701_Grafik1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Steuerelement_Lueftung_4701_Grafik1.DatenPfad = "C:\Users\Benutzer\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\xtt" & _
            "zkglo01"
        Me.Steuerelement_Lueftung_4701_Grafik1.Erzeuger_Berechnung = 0!
        Me.Steuerelement_Lueftung_4701_Grafik1.HR_vorhanden = False
        Me.Steuerelement_Lueftung_4701_Grafik1.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Lueftung_4701_Grafik1.Name = "Steuerelement_Lueftung_4701_Grafik1"
        Me.Steuerelement_Lueftung_4701_Grafik1.Size = New System.Drawing.Size(693, 371)
        Me.Steuerelement_Lueftung_4701_Grafik1.TabIndex = 0
        Me.Steuerelement_Lueftung_4701_Grafik1.WP_vorhanden = False
        Me.Steuerelement_Lueftung_4701_Grafik1.WRG_vorhanden = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Steuerelement_Lueftung_4701_Waerme1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(693, 371)
        '
        'Steuerelement_Lueftung_4701_Waerme1
        '
        Me.Steuerelement_Lueftung_4701_Waerme1.ANutz = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.DatenPfad = "C:\Users\Benutzer\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\xtt" & _
            "zkglo01"
        Me.Steuerelement_Lueftung_4701_Waerme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Lueftung_4701_Waerme1.e_L_g_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.e_L_g_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.e_L_g_WRG = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.fG = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.FGT = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Lueftung_4701_Waerme1.nA = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Name = "Steuerelement_Lueftung_4701_Waerme1"
        Me.Steuerelement_Lueftung_4701_Waerme1.q_h_L = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_h_n = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_ce = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_d = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_E = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_E_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_E_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_HR = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_WP = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_g_WRG = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_P = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_P_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.q_L_P_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme1.Size = New System.Drawing.Size(693, 371)
        Me.Steuerelement_Lueftung_4701_Waerme1.TabIndex = 0
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Steuerelement_Lueftung_4701_Hilfsenergie1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(693, 371)
        '
        'Steuerelement_Lueftung_4701_Hilfsenergie1
        '
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.DatenPfad = "C:\Users\Benutzer\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\xtt" & _
            "zkglo01"
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Name = "Steuerelement_Lueftung_4701_Hilfsenergie1"
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_ce_HE = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_d_HE = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_fP_Name_HE = Nothing
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_HR = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WP = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WRG = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_E = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_fP = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_P = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Size = New System.Drawing.Size(693, 371)
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.TabIndex = 0
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz_Hoehe = 0!
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(741, 25)
        Me.ToolStrip1.TabIndex = 117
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
        Me.UltraTabControl.Size = New System.Drawing.Size(717, 414)
        Me.UltraTabControl.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl.TabIndex = 116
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
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(693, 371)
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
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Steuerelement_Lueftung_4701_Waerme2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(693, 371)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Steuerelement_Lueftung_4701_Hilfsenergie2)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(693, 371)
        '
        'Steuerelement_Lueftung_4701_Waerme2
        '
        Me.Steuerelement_Lueftung_4701_Waerme2.ANutz = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.DatenPfad = "C:\Users\Benutzer\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\xtt" & _
            "zkglo01"
        Me.Steuerelement_Lueftung_4701_Waerme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Lueftung_4701_Waerme2.e_L_g_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.e_L_g_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.e_L_g_WRG = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.fG = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.FGT = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Lueftung_4701_Waerme2.nA = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.Name = "Steuerelement_Lueftung_4701_Waerme2"
        Me.Steuerelement_Lueftung_4701_Waerme2.q_h_L = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_h_n = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_ce = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_d = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_E = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_E_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_E_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_fP_Name_HR = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_fP_Name_WP = Nothing
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_g_fP_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_g_fP_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_g_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_g_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_g_WRG = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_P = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_P_HR = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.q_L_P_WP = 0!
        Me.Steuerelement_Lueftung_4701_Waerme2.Size = New System.Drawing.Size(693, 371)
        Me.Steuerelement_Lueftung_4701_Waerme2.TabIndex = 1
        '
        'Steuerelement_Lueftung_4701_Hilfsenergie2
        '
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.DatenPfad = "C:\Users\Benutzer\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\xtt" & _
            "zkglo01"
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.Name = "Steuerelement_Lueftung_4701_Hilfsenergie2"
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_ce_HE = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_d_HE = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_fP_Name_HE = Nothing
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_g_HE_HR = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_g_HE_WP = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_g_HE_WRG = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_HE_E = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_HE_fP = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_HE_P = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.Size = New System.Drawing.Size(693, 371)
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.TabIndex = 1
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.Versatz = 0!
        Me.Steuerelement_Lueftung_4701_Hilfsenergie2.Versatz_Hoehe = 0!
        '
        'Form_Anlage_4701_10_Lueftung_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(741, 462)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_4701_10_Lueftung_Uebersicht"
        Me.Text = "Form_Anlage_4701_10_Lueftung_Uebersicht"
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Steuerelement_Lueftung_4701_Waerme1 As Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Waerme
    Friend WithEvents Steuerelement_Lueftung_4701_Hilfsenergie1 As Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Hilfsenergie
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Steuerelement_Lueftung_4701_Grafik1 As Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Grafik
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Steuerelement_Lueftung_4701_Waerme2 As Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Waerme
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Steuerelement_Lueftung_4701_Hilfsenergie2 As Steuerelement_Grafik_Anlage.Steuerelement_Lueftung_4701_Hilfsenergie
End Class
