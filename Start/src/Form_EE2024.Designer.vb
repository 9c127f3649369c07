<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EE2024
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
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_EEWaermeG_ab_2024_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Art_der_Erfuellung = New System.Windows.Forms.Label()
        Me.Auswahl_Art_der_Erfuellung = New System.Windows.Forms.ComboBox()
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Erfuellung_Berechnung = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Erfuellung_pauschal = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Solarthermie_Hybrid = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Solarthermische_Anlage = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Stromdirektheizung = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Waermepumpe = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_fuer_Warmwasser = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_fuer_Heizung = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Hausuebergabestation = New System.Windows.Forms.CheckBox()
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Regeln = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Liste_erneuerbare_Energien = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Waermepumpen_Hybridheizung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zusatz_Waermepumpen_Hybridheizung = New System.Windows.Forms.CheckBox()
        Me.Group_Solarthermie_Hybridheizung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zusatz_Solarthermie_Hybridheizung = New System.Windows.Forms.CheckBox()
        Me.Group_Stromdirektheizung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zusatz_Stromdirektheizung = New System.Windows.Forms.CheckBox()
        Me.Group_Solarthermische_Anlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zusatz_Solaranlage = New System.Windows.Forms.CheckBox()
        Me.Group_Elektrische_Waermepumpe = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zusatz_Waermepumpe = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl12.SuspendLayout()
        CType(Me.Group_EEWaermeG_ab_2024_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_EEWaermeG_ab_2024_1.SuspendLayout()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.Group_Regeln, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Regeln.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Waermepumpen_Hybridheizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Waermepumpen_Hybridheizung.SuspendLayout()
        CType(Me.Group_Solarthermie_Hybridheizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Solarthermie_Hybridheizung.SuspendLayout()
        CType(Me.Group_Stromdirektheizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Stromdirektheizung.SuspendLayout()
        CType(Me.Group_Solarthermische_Anlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Solarthermische_Anlage.SuspendLayout()
        CType(Me.Group_Elektrische_Waermepumpe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Elektrische_Waermepumpe.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.Group_EEWaermeG_ab_2024_1)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(1069, 582)
        '
        'Group_EEWaermeG_ab_2024_1
        '
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Label_Art_der_Erfuellung)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Auswahl_Art_der_Erfuellung)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Label13)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Erfuellung_Berechnung)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Erfuellung_pauschal)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Solarthermie_Hybrid)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Waermepumpe_Hybrid)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Heizungsanlage_Biomasse)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Solarthermische_Anlage)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Stromdirektheizung)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Waermepumpe)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_fuer_Warmwasser)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_fuer_Heizung)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Hausuebergabestation)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel)
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Label27)
        Me.Group_EEWaermeG_ab_2024_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_EEWaermeG_ab_2024_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_EEWaermeG_ab_2024_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_EEWaermeG_ab_2024_1.Name = "Group_EEWaermeG_ab_2024_1"
        Me.Group_EEWaermeG_ab_2024_1.Size = New System.Drawing.Size(1069, 582)
        Me.Group_EEWaermeG_ab_2024_1.TabIndex = 5
        Me.Group_EEWaermeG_ab_2024_1.Text = "Maßnahmen zur Erfüllung"
        Me.Group_EEWaermeG_ab_2024_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Art_der_Erfuellung
        '
        Me.Label_Art_der_Erfuellung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_der_Erfuellung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Art_der_Erfuellung.Location = New System.Drawing.Point(22, 32)
        Me.Label_Art_der_Erfuellung.Name = "Label_Art_der_Erfuellung"
        Me.Label_Art_der_Erfuellung.Size = New System.Drawing.Size(111, 16)
        Me.Label_Art_der_Erfuellung.TabIndex = 208
        Me.Label_Art_der_Erfuellung.Text = "Art der Erfüllung"
        Me.Label_Art_der_Erfuellung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_der_Erfuellung
        '
        Me.Auswahl_Art_der_Erfuellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_der_Erfuellung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_der_Erfuellung.FormattingEnabled = True
        Me.Auswahl_Art_der_Erfuellung.Location = New System.Drawing.Point(155, 29)
        Me.Auswahl_Art_der_Erfuellung.Name = "Auswahl_Art_der_Erfuellung"
        Me.Auswahl_Art_der_Erfuellung.Size = New System.Drawing.Size(878, 21)
        Me.Auswahl_Art_der_Erfuellung.TabIndex = 0
        '
        'Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE
        '
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Location = New System.Drawing.Point(155, 413)
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.MaxLength = 2500
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Multiline = True
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Name = "Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE"
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Size = New System.Drawing.Size(878, 132)
        Me.Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(24, 413)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 16)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Ergänzende Erläuterung"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage
        '
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.AutoSize = True
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.Location = New System.Drawing.Point(26, 388)
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.Name = "Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage"
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.Size = New System.Drawing.Size(371, 17)
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.TabIndex = 15
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.Text = "Weitere Einträge und Erläuterungen in der Anlage des Energieausweises."
        Me.Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel
        '
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.AutoSize = True
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Enabled = False
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Location = New System.Drawing.Point(25, 353)
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Name = "Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel"
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Size = New System.Drawing.Size(293, 17)
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.TabIndex = 14
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Text = "Nutzung bei Anlagen, für die die 65%-EE-Regel nicht gilt."
        Me.Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Erfuellung_Berechnung
        '
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.AutoSize = True
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.Enabled = False
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.Location = New System.Drawing.Point(41, 329)
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.Name = "Check_EE_ab_2024_Erfuellung_Berechnung"
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.Size = New System.Drawing.Size(494, 17)
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.TabIndex = 13
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.Text = "Erfüllung der 65%-EE-Regel auf Grundlager einer Berechnung im Einzelfall nach § 7" &
    "1 Absatz 2 GEG"
        Me.Check_EE_ab_2024_Erfuellung_Berechnung.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Erfuellung_pauschal
        '
        Me.Check_EE_ab_2024_Erfuellung_pauschal.AutoSize = True
        Me.Check_EE_ab_2024_Erfuellung_pauschal.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Erfuellung_pauschal.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Erfuellung_pauschal.Enabled = False
        Me.Check_EE_ab_2024_Erfuellung_pauschal.Location = New System.Drawing.Point(41, 306)
        Me.Check_EE_ab_2024_Erfuellung_pauschal.Name = "Check_EE_ab_2024_Erfuellung_pauschal"
        Me.Check_EE_ab_2024_Erfuellung_pauschal.Size = New System.Drawing.Size(636, 17)
        Me.Check_EE_ab_2024_Erfuellung_pauschal.TabIndex = 12
        Me.Check_EE_ab_2024_Erfuellung_pauschal.Text = "Erfüllung der 65%-EE-Regel durch pauschale Erfüllungsoptionen nach § 71 Absatz 1," &
    "3,4 und 5 in Verbindung mit § 71b bis h GEG"
        Me.Check_EE_ab_2024_Erfuellung_pauschal.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_dezentrale_elektr_Warmwasser
        '
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.AutoSize = True
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Location = New System.Drawing.Point(200, 250)
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Name = "Check_EE_ab_2024_dezentrale_elektr_Warmwasser"
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Size = New System.Drawing.Size(316, 17)
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.TabIndex = 10
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Text = "Dezentrale, elektrische Warmwasserbereitung (§ 71 Absatz 5)"
        Me.Check_EE_ab_2024_dezentrale_elektr_Warmwasser.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Solarthermie_Hybrid
        '
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.AutoSize = True
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.Location = New System.Drawing.Point(200, 227)
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.Name = "Check_EE_ab_2024_Solarthermie_Hybrid"
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.Size = New System.Drawing.Size(202, 17)
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.TabIndex = 9
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.Text = "Solarthermie-Hybridheizungen (§ 71h)"
        Me.Check_EE_ab_2024_Solarthermie_Hybrid.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Waermepumpe_Hybrid
        '
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.AutoSize = True
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.Location = New System.Drawing.Point(200, 204)
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.Name = "Check_EE_ab_2024_Waermepumpe_Hybrid"
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.Size = New System.Drawing.Size(216, 17)
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.TabIndex = 8
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.Text = "Wärmepumpen-Hybridheizungen (§ 71h)"
        Me.Check_EE_ab_2024_Waermepumpe_Hybrid.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Heizungsanlage_Biomasse
        '
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.AutoSize = True
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.Location = New System.Drawing.Point(200, 181)
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.Name = "Check_EE_ab_2024_Heizungsanlage_Biomasse"
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.Size = New System.Drawing.Size(339, 17)
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.TabIndex = 7
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.Text = "Heizungsanlage für Biomasse- oder Wasserstoff/-derivate (§ 71f,g)"
        Me.Check_EE_ab_2024_Heizungsanlage_Biomasse.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Solarthermische_Anlage
        '
        Me.Check_EE_ab_2024_Solarthermische_Anlage.AutoSize = True
        Me.Check_EE_ab_2024_Solarthermische_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Solarthermische_Anlage.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Solarthermische_Anlage.Location = New System.Drawing.Point(200, 158)
        Me.Check_EE_ab_2024_Solarthermische_Anlage.Name = "Check_EE_ab_2024_Solarthermische_Anlage"
        Me.Check_EE_ab_2024_Solarthermische_Anlage.Size = New System.Drawing.Size(173, 17)
        Me.Check_EE_ab_2024_Solarthermische_Anlage.TabIndex = 6
        Me.Check_EE_ab_2024_Solarthermische_Anlage.Text = "Solarthermische Anlage (§ 71e)"
        Me.Check_EE_ab_2024_Solarthermische_Anlage.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Stromdirektheizung
        '
        Me.Check_EE_ab_2024_Stromdirektheizung.AutoSize = True
        Me.Check_EE_ab_2024_Stromdirektheizung.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Stromdirektheizung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Stromdirektheizung.Location = New System.Drawing.Point(200, 135)
        Me.Check_EE_ab_2024_Stromdirektheizung.Name = "Check_EE_ab_2024_Stromdirektheizung"
        Me.Check_EE_ab_2024_Stromdirektheizung.Size = New System.Drawing.Size(152, 17)
        Me.Check_EE_ab_2024_Stromdirektheizung.TabIndex = 5
        Me.Check_EE_ab_2024_Stromdirektheizung.Text = "Stromdirektheizung (§ 71d)"
        Me.Check_EE_ab_2024_Stromdirektheizung.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Waermepumpe
        '
        Me.Check_EE_ab_2024_Waermepumpe.AutoSize = True
        Me.Check_EE_ab_2024_Waermepumpe.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Waermepumpe.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Waermepumpe.Location = New System.Drawing.Point(200, 113)
        Me.Check_EE_ab_2024_Waermepumpe.Name = "Check_EE_ab_2024_Waermepumpe"
        Me.Check_EE_ab_2024_Waermepumpe.Size = New System.Drawing.Size(128, 17)
        Me.Check_EE_ab_2024_Waermepumpe.TabIndex = 4
        Me.Check_EE_ab_2024_Waermepumpe.Text = "Wärmepumpe (§ 71c)"
        Me.Check_EE_ab_2024_Waermepumpe.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_fuer_Warmwasser
        '
        Me.Check_EE_ab_2024_fuer_Warmwasser.AutoSize = True
        Me.Check_EE_ab_2024_fuer_Warmwasser.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_fuer_Warmwasser.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_fuer_Warmwasser.Location = New System.Drawing.Point(299, 59)
        Me.Check_EE_ab_2024_fuer_Warmwasser.Name = "Check_EE_ab_2024_fuer_Warmwasser"
        Me.Check_EE_ab_2024_fuer_Warmwasser.Size = New System.Drawing.Size(102, 17)
        Me.Check_EE_ab_2024_fuer_Warmwasser.TabIndex = 2
        Me.Check_EE_ab_2024_fuer_Warmwasser.Text = "für Warmwasser"
        Me.Check_EE_ab_2024_fuer_Warmwasser.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_fuer_Heizung
        '
        Me.Check_EE_ab_2024_fuer_Heizung.AutoSize = True
        Me.Check_EE_ab_2024_fuer_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_fuer_Heizung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_fuer_Heizung.Location = New System.Drawing.Point(200, 59)
        Me.Check_EE_ab_2024_fuer_Heizung.Name = "Check_EE_ab_2024_fuer_Heizung"
        Me.Check_EE_ab_2024_fuer_Heizung.Size = New System.Drawing.Size(80, 17)
        Me.Check_EE_ab_2024_fuer_Heizung.TabIndex = 1
        Me.Check_EE_ab_2024_fuer_Heizung.Text = "für Heizung"
        Me.Check_EE_ab_2024_fuer_Heizung.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Hausuebergabestation
        '
        Me.Check_EE_ab_2024_Hausuebergabestation.AutoSize = True
        Me.Check_EE_ab_2024_Hausuebergabestation.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Hausuebergabestation.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Hausuebergabestation.Location = New System.Drawing.Point(200, 89)
        Me.Check_EE_ab_2024_Hausuebergabestation.Name = "Check_EE_ab_2024_Hausuebergabestation"
        Me.Check_EE_ab_2024_Hausuebergabestation.Size = New System.Drawing.Size(226, 17)
        Me.Check_EE_ab_2024_Hausuebergabestation.TabIndex = 3
        Me.Check_EE_ab_2024_Hausuebergabestation.Text = "Hausübergabestation (Wärmenetz) (§ 71b)"
        Me.Check_EE_ab_2024_Hausuebergabestation.UseVisualStyleBackColor = False
        '
        'Check_EE_ab_2024_Erfuellung_65_EE_Regel
        '
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.AutoSize = True
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.Enabled = False
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.Location = New System.Drawing.Point(26, 282)
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.Name = "Check_EE_ab_2024_Erfuellung_65_EE_Regel"
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.Size = New System.Drawing.Size(506, 17)
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.TabIndex = 11
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.Text = "Nutzung zur Erfüllung der 65%-EE-Regel gemäß §71 Absatz 1 in Verbindung mit Absat" &
    "z 2 oder 3 GEG."
        Me.Check_EE_ab_2024_Erfuellung_65_EE_Regel.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(22, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(146, 16)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Nutzung erneuerbarer Energien:"
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.Group_Regeln)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(1069, 582)
        '
        'Group_Regeln
        '
        Me.Group_Regeln.Controls.Add(Me.ListView_Liste_erneuerbare_Energien)
        Me.Group_Regeln.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Regeln.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Regeln.Location = New System.Drawing.Point(0, 0)
        Me.Group_Regeln.Name = "Group_Regeln"
        Me.Group_Regeln.Size = New System.Drawing.Size(1069, 582)
        Me.Group_Regeln.TabIndex = 14
        Me.Group_Regeln.Text = "Übersicht der Erzeuger"
        Me.Group_Regeln.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ListView_Liste_erneuerbare_Energien
        '
        Me.ListView_Liste_erneuerbare_Energien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Liste_erneuerbare_Energien.FullRowSelect = True
        Me.ListView_Liste_erneuerbare_Energien.HideSelection = False
        Me.ListView_Liste_erneuerbare_Energien.Location = New System.Drawing.Point(3, 21)
        Me.ListView_Liste_erneuerbare_Energien.MultiSelect = False
        Me.ListView_Liste_erneuerbare_Energien.Name = "ListView_Liste_erneuerbare_Energien"
        Me.ListView_Liste_erneuerbare_Energien.Size = New System.Drawing.Size(1063, 558)
        Me.ListView_Liste_erneuerbare_Energien.TabIndex = 1
        Me.ListView_Liste_erneuerbare_Energien.UseCompatibleStateImageBehavior = False
        Me.ListView_Liste_erneuerbare_Energien.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Waermepumpen_Hybridheizung)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Solarthermie_Hybridheizung)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Stromdirektheizung)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Solarthermische_Anlage)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Elektrische_Waermepumpe)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1069, 582)
        '
        'Group_Waermepumpen_Hybridheizung
        '
        Me.Group_Waermepumpen_Hybridheizung.Controls.Add(Me.Check_Zusatz_Waermepumpen_Hybridheizung)
        Me.Group_Waermepumpen_Hybridheizung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Waermepumpen_Hybridheizung.Enabled = False
        Me.Group_Waermepumpen_Hybridheizung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Waermepumpen_Hybridheizung.Location = New System.Drawing.Point(0, 292)
        Me.Group_Waermepumpen_Hybridheizung.Name = "Group_Waermepumpen_Hybridheizung"
        Me.Group_Waermepumpen_Hybridheizung.Size = New System.Drawing.Size(1069, 73)
        Me.Group_Waermepumpen_Hybridheizung.TabIndex = 19
        Me.Group_Waermepumpen_Hybridheizung.Text = "Zusatzanforderung Wärmepumpen-Hybridheizung (§71h)"
        Me.Group_Waermepumpen_Hybridheizung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Zusatz_Waermepumpen_Hybridheizung
        '
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.AutoSize = True
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.Enabled = False
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.Location = New System.Drawing.Point(26, 37)
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.Name = "Check_Zusatz_Waermepumpen_Hybridheizung"
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.Size = New System.Drawing.Size(394, 17)
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.TabIndex = 12
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.Text = "Zusatzanforderung an eine Wärmepumpen-Hybridheizung gemäß § 71h erfüllt."
        Me.Check_Zusatz_Waermepumpen_Hybridheizung.UseVisualStyleBackColor = False
        '
        'Group_Solarthermie_Hybridheizung
        '
        Me.Group_Solarthermie_Hybridheizung.Controls.Add(Me.Check_Zusatz_Solarthermie_Hybridheizung)
        Me.Group_Solarthermie_Hybridheizung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Solarthermie_Hybridheizung.Enabled = False
        Me.Group_Solarthermie_Hybridheizung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Solarthermie_Hybridheizung.Location = New System.Drawing.Point(0, 219)
        Me.Group_Solarthermie_Hybridheizung.Name = "Group_Solarthermie_Hybridheizung"
        Me.Group_Solarthermie_Hybridheizung.Size = New System.Drawing.Size(1069, 73)
        Me.Group_Solarthermie_Hybridheizung.TabIndex = 16
        Me.Group_Solarthermie_Hybridheizung.Text = "Zusatzanforderung Solarthermie-Hybridheizung (§71h)"
        Me.Group_Solarthermie_Hybridheizung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Zusatz_Solarthermie_Hybridheizung
        '
        Me.Check_Zusatz_Solarthermie_Hybridheizung.AutoSize = True
        Me.Check_Zusatz_Solarthermie_Hybridheizung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zusatz_Solarthermie_Hybridheizung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Zusatz_Solarthermie_Hybridheizung.Enabled = False
        Me.Check_Zusatz_Solarthermie_Hybridheizung.Location = New System.Drawing.Point(26, 37)
        Me.Check_Zusatz_Solarthermie_Hybridheizung.Name = "Check_Zusatz_Solarthermie_Hybridheizung"
        Me.Check_Zusatz_Solarthermie_Hybridheizung.Size = New System.Drawing.Size(380, 17)
        Me.Check_Zusatz_Solarthermie_Hybridheizung.TabIndex = 12
        Me.Check_Zusatz_Solarthermie_Hybridheizung.Text = "Zusatzanforderung an eine Solarthermie-Hybridheizung gemäß § 71h erfüllt."
        Me.Check_Zusatz_Solarthermie_Hybridheizung.UseVisualStyleBackColor = False
        '
        'Group_Stromdirektheizung
        '
        Me.Group_Stromdirektheizung.Controls.Add(Me.Check_Zusatz_Stromdirektheizung)
        Me.Group_Stromdirektheizung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Stromdirektheizung.Enabled = False
        Me.Group_Stromdirektheizung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Stromdirektheizung.Location = New System.Drawing.Point(0, 146)
        Me.Group_Stromdirektheizung.Name = "Group_Stromdirektheizung"
        Me.Group_Stromdirektheizung.Size = New System.Drawing.Size(1069, 73)
        Me.Group_Stromdirektheizung.TabIndex = 17
        Me.Group_Stromdirektheizung.Text = "Zusatzanforderung Stromdirektheizung (§ 71d)"
        Me.Group_Stromdirektheizung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Zusatz_Stromdirektheizung
        '
        Me.Check_Zusatz_Stromdirektheizung.AutoSize = True
        Me.Check_Zusatz_Stromdirektheizung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zusatz_Stromdirektheizung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Zusatz_Stromdirektheizung.Enabled = False
        Me.Check_Zusatz_Stromdirektheizung.Location = New System.Drawing.Point(26, 37)
        Me.Check_Zusatz_Stromdirektheizung.Name = "Check_Zusatz_Stromdirektheizung"
        Me.Check_Zusatz_Stromdirektheizung.Size = New System.Drawing.Size(342, 17)
        Me.Check_Zusatz_Stromdirektheizung.TabIndex = 12
        Me.Check_Zusatz_Stromdirektheizung.Text = "Zusatzanforderung an eine Stromdirektheizung gemäß § 71d erfüllt."
        Me.Check_Zusatz_Stromdirektheizung.UseVisualStyleBackColor = False
        '
        'Group_Solarthermische_Anlage
        '
        Me.Group_Solarthermische_Anlage.Controls.Add(Me.Check_Zusatz_Solaranlage)
        Me.Group_Solarthermische_Anlage.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Solarthermische_Anlage.Enabled = False
        Me.Group_Solarthermische_Anlage.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Solarthermische_Anlage.Location = New System.Drawing.Point(0, 73)
        Me.Group_Solarthermische_Anlage.Name = "Group_Solarthermische_Anlage"
        Me.Group_Solarthermische_Anlage.Size = New System.Drawing.Size(1069, 73)
        Me.Group_Solarthermische_Anlage.TabIndex = 15
        Me.Group_Solarthermische_Anlage.Text = "Zusatzanforderung Solarthermische Anlage (§71c)"
        Me.Group_Solarthermische_Anlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Zusatz_Solaranlage
        '
        Me.Check_Zusatz_Solaranlage.AutoSize = True
        Me.Check_Zusatz_Solaranlage.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zusatz_Solaranlage.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Zusatz_Solaranlage.Enabled = False
        Me.Check_Zusatz_Solaranlage.Location = New System.Drawing.Point(26, 37)
        Me.Check_Zusatz_Solaranlage.Name = "Check_Zusatz_Solaranlage"
        Me.Check_Zusatz_Solaranlage.Size = New System.Drawing.Size(363, 17)
        Me.Check_Zusatz_Solaranlage.TabIndex = 12
        Me.Check_Zusatz_Solaranlage.Text = "Zusatzanforderung an eine Solarthermische Anlage gemäß § 71c erfüllt."
        Me.Check_Zusatz_Solaranlage.UseVisualStyleBackColor = False
        '
        'Group_Elektrische_Waermepumpe
        '
        Me.Group_Elektrische_Waermepumpe.Controls.Add(Me.Check_Zusatz_Waermepumpe)
        Me.Group_Elektrische_Waermepumpe.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Elektrische_Waermepumpe.Enabled = False
        Me.Group_Elektrische_Waermepumpe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Elektrische_Waermepumpe.Location = New System.Drawing.Point(0, 0)
        Me.Group_Elektrische_Waermepumpe.Name = "Group_Elektrische_Waermepumpe"
        Me.Group_Elektrische_Waermepumpe.Size = New System.Drawing.Size(1069, 73)
        Me.Group_Elektrische_Waermepumpe.TabIndex = 18
        Me.Group_Elektrische_Waermepumpe.Text = "Zusatzanforderung Elektrisch angetriebene Wärmepumpe (§71c)"
        Me.Group_Elektrische_Waermepumpe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Zusatz_Waermepumpe
        '
        Me.Check_Zusatz_Waermepumpe.AutoSize = True
        Me.Check_Zusatz_Waermepumpe.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zusatz_Waermepumpe.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Zusatz_Waermepumpe.Enabled = False
        Me.Check_Zusatz_Waermepumpe.Location = New System.Drawing.Point(26, 37)
        Me.Check_Zusatz_Waermepumpe.Name = "Check_Zusatz_Waermepumpe"
        Me.Check_Zusatz_Waermepumpe.Size = New System.Drawing.Size(432, 17)
        Me.Check_Zusatz_Waermepumpe.TabIndex = 12
        Me.Check_Zusatz_Waermepumpe.Text = "Zusatzanforderung an eine Elektrisch angetriebene Wärmepumpe gemäß § 71c erfüllt." &
    ""
        Me.Check_Zusatz_Waermepumpe.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(2)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1069, 582)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox3.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.UltraGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(1069, 582)
        Me.UltraGroupBox3.TabIndex = 16
        Me.UltraGroupBox3.Text = "Einzelfeuerstätte"
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(991, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 13
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(874, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 12
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Location = New System.Drawing.Point(10, 50)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(1091, 625)
        Me.UltraTabControl1.TabIndex = 15
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab3.Key = "EE2024"
        UltraTab3.TabPage = Me.UltraTabPageControl12
        UltraTab3.Text = "Erneuerbare Energien"
        UltraTab1.Key = "Liste"
        UltraTab1.TabPage = Me.UltraTabPageControl11
        UltraTab1.Text = "Übersicht der Erzeuger"
        UltraTab1.Visible = False
        UltraTab2.Key = "Zusatzanforderung"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Zusatzanforderung"
        UltraTab4.Key = "Kamin"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "Einzelfeuerstätte"
        UltraTab4.Visible = False
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab1, UltraTab2, UltraTab4})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(1069, 582)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(693, 276)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(693, 276)
        '
        'Form_EE2024
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1112, 686)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_EE2024"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Erneuerbare Energien"
        Me.UltraTabPageControl12.ResumeLayout(False)
        CType(Me.Group_EEWaermeG_ab_2024_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_EEWaermeG_ab_2024_1.ResumeLayout(False)
        Me.Group_EEWaermeG_ab_2024_1.PerformLayout()
        Me.UltraTabPageControl11.ResumeLayout(False)
        CType(Me.Group_Regeln, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Regeln.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Waermepumpen_Hybridheizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Waermepumpen_Hybridheizung.ResumeLayout(False)
        Me.Group_Waermepumpen_Hybridheizung.PerformLayout()
        CType(Me.Group_Solarthermie_Hybridheizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Solarthermie_Hybridheizung.ResumeLayout(False)
        Me.Group_Solarthermie_Hybridheizung.PerformLayout()
        CType(Me.Group_Stromdirektheizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Stromdirektheizung.ResumeLayout(False)
        Me.Group_Stromdirektheizung.PerformLayout()
        CType(Me.Group_Solarthermische_Anlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Solarthermische_Anlage.ResumeLayout(False)
        Me.Group_Solarthermische_Anlage.PerformLayout()
        CType(Me.Group_Elektrische_Waermepumpe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Elektrische_Waermepumpe.ResumeLayout(False)
        Me.Group_Elektrische_Waermepumpe.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Group_Regeln As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_OK As Button
    Friend WithEvents ListView_Liste_erneuerbare_Energien As ListView
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button_Abbrechen As Button
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_EEWaermeG_ab_2024_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Art_der_Erfuellung As Label
    Friend WithEvents Auswahl_Art_der_Erfuellung As ComboBox
    Friend WithEvents Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage As CheckBox
    Friend WithEvents Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel As CheckBox
    Friend WithEvents Check_EE_ab_2024_Erfuellung_Berechnung As CheckBox
    Friend WithEvents Check_EE_ab_2024_Erfuellung_pauschal As CheckBox
    Friend WithEvents Check_EE_ab_2024_dezentrale_elektr_Warmwasser As CheckBox
    Friend WithEvents Check_EE_ab_2024_Solarthermie_Hybrid As CheckBox
    Friend WithEvents Check_EE_ab_2024_Waermepumpe_Hybrid As CheckBox
    Friend WithEvents Check_EE_ab_2024_Heizungsanlage_Biomasse As CheckBox
    Friend WithEvents Check_EE_ab_2024_Solarthermische_Anlage As CheckBox
    Friend WithEvents Check_EE_ab_2024_Stromdirektheizung As CheckBox
    Friend WithEvents Check_EE_ab_2024_Waermepumpe As CheckBox
    Friend WithEvents Check_EE_ab_2024_fuer_Warmwasser As CheckBox
    Friend WithEvents Check_EE_ab_2024_fuer_Heizung As CheckBox
    Friend WithEvents Check_EE_ab_2024_Hausuebergabestation As CheckBox
    Friend WithEvents Check_EE_ab_2024_Erfuellung_65_EE_Regel As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Group_Solarthermische_Anlage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Zusatz_Solaranlage As CheckBox
    Friend WithEvents Group_Stromdirektheizung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Zusatz_Stromdirektheizung As CheckBox
    Friend WithEvents Group_Solarthermie_Hybridheizung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Zusatz_Solarthermie_Hybridheizung As CheckBox
    Friend WithEvents Group_Waermepumpen_Hybridheizung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Zusatz_Waermepumpen_Hybridheizung As CheckBox
    Friend WithEvents Group_Elektrische_Waermepumpe As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Zusatz_Waermepumpe As CheckBox
End Class
