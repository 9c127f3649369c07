<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EEWaermeG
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
        Dim UltraTab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab30 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab31 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab32 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_I_Solar = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_1_2 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_1_1 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_1 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_II_Biomasse = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_2_3 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_2_2 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_2_1 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_2 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_III_Geothermie = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_3_3 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_3_2 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_3_1_3 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_3_1_2 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_3_1_1 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_3_1 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_3 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_IV_Abwaerme = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_4_1 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_4 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_V_KWK = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_5 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_VI_Ersatz = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_6_1 = New System.Windows.Forms.CheckBox()
        Me.Check_Anforderung_erfuellt_6 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_VII_Netze = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anforderung_erfuellt_7 = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Tab_Einfach = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Dachfenster = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Keller = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Abseite = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Art = New System.Windows.Forms.ComboBox()
        Me.Panel_Detailliert = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_I_Solar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_I_Solar.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_II_Biomasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_II_Biomasse.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_III_Geothermie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_III_Geothermie.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_IV_Abwaerme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_IV_Abwaerme.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_V_KWK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_V_KWK.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_VI_Ersatz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_VI_Ersatz.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_VII_Netze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_VII_Netze.SuspendLayout()
        CType(Me.Tab_Einfach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Einfach.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_Dachfenster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Group_Keller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Group_Abseite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Detailliert.ClientArea.SuspendLayout()
        Me.Panel_Detailliert.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_I_Solar)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 33)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(858, 227)
        '
        'Group_I_Solar
        '
        Me.Group_I_Solar.Controls.Add(Me.Check_Anforderung_erfuellt_1_2)
        Me.Group_I_Solar.Controls.Add(Me.Check_Anforderung_erfuellt_1_1)
        Me.Group_I_Solar.Controls.Add(Me.Check_Anforderung_erfuellt_1)
        Me.Group_I_Solar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_I_Solar.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_I_Solar.Location = New System.Drawing.Point(0, 0)
        Me.Group_I_Solar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_I_Solar.Name = "Group_I_Solar"
        Me.Group_I_Solar.Size = New System.Drawing.Size(858, 227)
        Me.Group_I_Solar.TabIndex = 0
        Me.Group_I_Solar.Text = "I. Solare Strahlungsenergie"
        Me.Group_I_Solar.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_1_2
        '
        Me.Check_Anforderung_erfuellt_1_2.AutoSize = True
        Me.Check_Anforderung_erfuellt_1_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_1_2.Enabled = False
        Me.Check_Anforderung_erfuellt_1_2.Location = New System.Drawing.Point(93, 112)
        Me.Check_Anforderung_erfuellt_1_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_1_2.Name = "Check_Anforderung_erfuellt_1_2"
        Me.Check_Anforderung_erfuellt_1_2.Size = New System.Drawing.Size(211, 21)
        Me.Check_Anforderung_erfuellt_1_2.TabIndex = 2
        Me.Check_Anforderung_erfuellt_1_2.Text = "Prüfzeichen ""Solar Keymark"""
        Me.Check_Anforderung_erfuellt_1_2.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_1_1
        '
        Me.Check_Anforderung_erfuellt_1_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_1_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_1_1.Enabled = False
        Me.Check_Anforderung_erfuellt_1_1.Location = New System.Drawing.Point(93, 78)
        Me.Check_Anforderung_erfuellt_1_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_1_1.Name = "Check_Anforderung_erfuellt_1_1"
        Me.Check_Anforderung_erfuellt_1_1.Size = New System.Drawing.Size(298, 21)
        Me.Check_Anforderung_erfuellt_1_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_1_1.Text = "der Mindestanteil nach §5 Abs. 1 ist erfüllt."
        Me.Check_Anforderung_erfuellt_1_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_1
        '
        Me.Check_Anforderung_erfuellt_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_1.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_1.Name = "Check_Anforderung_erfuellt_1"
        Me.Check_Anforderung_erfuellt_1.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_1.TabIndex = 0
        Me.Check_Anforderung_erfuellt_1.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_1.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_II_Biomasse)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(858, 227)
        '
        'Group_II_Biomasse
        '
        Me.Group_II_Biomasse.Controls.Add(Me.Check_Anforderung_erfuellt_2_3)
        Me.Group_II_Biomasse.Controls.Add(Me.Check_Anforderung_erfuellt_2_2)
        Me.Group_II_Biomasse.Controls.Add(Me.Check_Anforderung_erfuellt_2_1)
        Me.Group_II_Biomasse.Controls.Add(Me.Check_Anforderung_erfuellt_2)
        Me.Group_II_Biomasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_II_Biomasse.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_II_Biomasse.Location = New System.Drawing.Point(0, 0)
        Me.Group_II_Biomasse.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_II_Biomasse.Name = "Group_II_Biomasse"
        Me.Group_II_Biomasse.Size = New System.Drawing.Size(858, 227)
        Me.Group_II_Biomasse.TabIndex = 0
        Me.Group_II_Biomasse.Text = "II. Biomasse"
        Me.Group_II_Biomasse.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_2_3
        '
        Me.Check_Anforderung_erfuellt_2_3.AutoSize = True
        Me.Check_Anforderung_erfuellt_2_3.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_2_3.Enabled = False
        Me.Check_Anforderung_erfuellt_2_3.Location = New System.Drawing.Point(93, 146)
        Me.Check_Anforderung_erfuellt_2_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_2_3.Name = "Check_Anforderung_erfuellt_2_3"
        Me.Check_Anforderung_erfuellt_2_3.Size = New System.Drawing.Size(130, 21)
        Me.Check_Anforderung_erfuellt_2_3.TabIndex = 3
        Me.Check_Anforderung_erfuellt_2_3.Text = "Feste Biomasse"
        Me.Check_Anforderung_erfuellt_2_3.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_2_2
        '
        Me.Check_Anforderung_erfuellt_2_2.AutoSize = True
        Me.Check_Anforderung_erfuellt_2_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_2_2.Enabled = False
        Me.Check_Anforderung_erfuellt_2_2.Location = New System.Drawing.Point(93, 112)
        Me.Check_Anforderung_erfuellt_2_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_2_2.Name = "Check_Anforderung_erfuellt_2_2"
        Me.Check_Anforderung_erfuellt_2_2.Size = New System.Drawing.Size(147, 21)
        Me.Check_Anforderung_erfuellt_2_2.TabIndex = 2
        Me.Check_Anforderung_erfuellt_2_2.Text = "Flüssige Biomasse"
        Me.Check_Anforderung_erfuellt_2_2.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_2_1
        '
        Me.Check_Anforderung_erfuellt_2_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_2_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_2_1.Enabled = False
        Me.Check_Anforderung_erfuellt_2_1.Location = New System.Drawing.Point(93, 78)
        Me.Check_Anforderung_erfuellt_2_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_2_1.Name = "Check_Anforderung_erfuellt_2_1"
        Me.Check_Anforderung_erfuellt_2_1.Size = New System.Drawing.Size(168, 21)
        Me.Check_Anforderung_erfuellt_2_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_2_1.Text = "Gasförmige Biomasse"
        Me.Check_Anforderung_erfuellt_2_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_2
        '
        Me.Check_Anforderung_erfuellt_2.AutoSize = True
        Me.Check_Anforderung_erfuellt_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_2.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_2.Name = "Check_Anforderung_erfuellt_2"
        Me.Check_Anforderung_erfuellt_2.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_2.TabIndex = 0
        Me.Check_Anforderung_erfuellt_2.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_2.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_III_Geothermie)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(858, 227)
        '
        'Group_III_Geothermie
        '
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3_3)
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3_2)
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3_1_3)
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3_1_2)
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3_1_1)
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3_1)
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_3)
        Me.Group_III_Geothermie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_III_Geothermie.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_III_Geothermie.Location = New System.Drawing.Point(0, 0)
        Me.Group_III_Geothermie.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_III_Geothermie.Name = "Group_III_Geothermie"
        Me.Group_III_Geothermie.Size = New System.Drawing.Size(858, 227)
        Me.Group_III_Geothermie.TabIndex = 0
        Me.Group_III_Geothermie.Text = "III. Geothermie und Umweltwärme"
        Me.Group_III_Geothermie.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_3_3
        '
        Me.Check_Anforderung_erfuellt_3_3.AutoSize = True
        Me.Check_Anforderung_erfuellt_3_3.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3_3.Enabled = False
        Me.Check_Anforderung_erfuellt_3_3.Location = New System.Drawing.Point(93, 178)
        Me.Check_Anforderung_erfuellt_3_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3_3.Name = "Check_Anforderung_erfuellt_3_3"
        Me.Check_Anforderung_erfuellt_3_3.Size = New System.Drawing.Size(237, 21)
        Me.Check_Anforderung_erfuellt_3_3.TabIndex = 6
        Me.Check_Anforderung_erfuellt_3_3.Text = "Wärmemengenzähler vorhanden"
        Me.Check_Anforderung_erfuellt_3_3.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_3_2
        '
        Me.Check_Anforderung_erfuellt_3_2.AutoSize = True
        Me.Check_Anforderung_erfuellt_3_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3_2.Enabled = False
        Me.Check_Anforderung_erfuellt_3_2.Location = New System.Drawing.Point(93, 144)
        Me.Check_Anforderung_erfuellt_3_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3_2.Name = "Check_Anforderung_erfuellt_3_2"
        Me.Check_Anforderung_erfuellt_3_2.Size = New System.Drawing.Size(222, 21)
        Me.Check_Anforderung_erfuellt_3_2.TabIndex = 5
        Me.Check_Anforderung_erfuellt_3_2.Text = "Geothermie und Umweltwärme"
        Me.Check_Anforderung_erfuellt_3_2.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_3_1_3
        '
        Me.Check_Anforderung_erfuellt_3_1_3.AutoSize = True
        Me.Check_Anforderung_erfuellt_3_1_3.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3_1_3.Enabled = False
        Me.Check_Anforderung_erfuellt_3_1_3.Location = New System.Drawing.Point(509, 112)
        Me.Check_Anforderung_erfuellt_3_1_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3_1_3.Name = "Check_Anforderung_erfuellt_3_1_3"
        Me.Check_Anforderung_erfuellt_3_1_3.Size = New System.Drawing.Size(167, 21)
        Me.Check_Anforderung_erfuellt_3_1_3.TabIndex = 4
        Me.Check_Anforderung_erfuellt_3_1_3.Text = "andere Wärmepumpe"
        Me.Check_Anforderung_erfuellt_3_1_3.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_3_1_2
        '
        Me.Check_Anforderung_erfuellt_3_1_2.AutoSize = True
        Me.Check_Anforderung_erfuellt_3_1_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3_1_2.Enabled = False
        Me.Check_Anforderung_erfuellt_3_1_2.Location = New System.Drawing.Point(320, 112)
        Me.Check_Anforderung_erfuellt_3_1_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3_1_2.Name = "Check_Anforderung_erfuellt_3_1_2"
        Me.Check_Anforderung_erfuellt_3_1_2.Size = New System.Drawing.Size(174, 21)
        Me.Check_Anforderung_erfuellt_3_1_2.TabIndex = 3
        Me.Check_Anforderung_erfuellt_3_1_2.Text = "Luft/Luft Wärmepumpe"
        Me.Check_Anforderung_erfuellt_3_1_2.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_3_1_1
        '
        Me.Check_Anforderung_erfuellt_3_1_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_3_1_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3_1_1.Enabled = False
        Me.Check_Anforderung_erfuellt_3_1_1.Location = New System.Drawing.Point(107, 112)
        Me.Check_Anforderung_erfuellt_3_1_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3_1_1.Name = "Check_Anforderung_erfuellt_3_1_1"
        Me.Check_Anforderung_erfuellt_3_1_1.Size = New System.Drawing.Size(198, 21)
        Me.Check_Anforderung_erfuellt_3_1_1.TabIndex = 2
        Me.Check_Anforderung_erfuellt_3_1_1.Text = "Luft/Wasser Wärmepumpe"
        Me.Check_Anforderung_erfuellt_3_1_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_3_1
        '
        Me.Check_Anforderung_erfuellt_3_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_3_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3_1.Enabled = False
        Me.Check_Anforderung_erfuellt_3_1.Location = New System.Drawing.Point(93, 78)
        Me.Check_Anforderung_erfuellt_3_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3_1.Name = "Check_Anforderung_erfuellt_3_1"
        Me.Check_Anforderung_erfuellt_3_1.Size = New System.Drawing.Size(118, 21)
        Me.Check_Anforderung_erfuellt_3_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_3_1.Text = "Wärmepumpe"
        Me.Check_Anforderung_erfuellt_3_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_3
        '
        Me.Check_Anforderung_erfuellt_3.AutoSize = True
        Me.Check_Anforderung_erfuellt_3.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_3.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_3.Name = "Check_Anforderung_erfuellt_3"
        Me.Check_Anforderung_erfuellt_3.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_3.TabIndex = 0
        Me.Check_Anforderung_erfuellt_3.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_3.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_IV_Abwaerme)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(858, 227)
        '
        'Group_IV_Abwaerme
        '
        Me.Group_IV_Abwaerme.Controls.Add(Me.Check_Anforderung_erfuellt_4_1)
        Me.Group_IV_Abwaerme.Controls.Add(Me.Check_Anforderung_erfuellt_4)
        Me.Group_IV_Abwaerme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_IV_Abwaerme.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_IV_Abwaerme.Location = New System.Drawing.Point(0, 0)
        Me.Group_IV_Abwaerme.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_IV_Abwaerme.Name = "Group_IV_Abwaerme"
        Me.Group_IV_Abwaerme.Size = New System.Drawing.Size(858, 227)
        Me.Group_IV_Abwaerme.TabIndex = 0
        Me.Group_IV_Abwaerme.Text = "IV. Abwärme"
        Me.Group_IV_Abwaerme.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_4_1
        '
        Me.Check_Anforderung_erfuellt_4_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_4_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_4_1.Enabled = False
        Me.Check_Anforderung_erfuellt_4_1.Location = New System.Drawing.Point(93, 78)
        Me.Check_Anforderung_erfuellt_4_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_4_1.Name = "Check_Anforderung_erfuellt_4_1"
        Me.Check_Anforderung_erfuellt_4_1.Size = New System.Drawing.Size(268, 21)
        Me.Check_Anforderung_erfuellt_4_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_4_1.Text = "Wärmerückgewinnungsgrad min. 70%"
        Me.Check_Anforderung_erfuellt_4_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_4
        '
        Me.Check_Anforderung_erfuellt_4.AutoSize = True
        Me.Check_Anforderung_erfuellt_4.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_4.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_4.Name = "Check_Anforderung_erfuellt_4"
        Me.Check_Anforderung_erfuellt_4.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_4.TabIndex = 0
        Me.Check_Anforderung_erfuellt_4.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_4.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Group_V_KWK)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(858, 227)
        '
        'Group_V_KWK
        '
        Me.Group_V_KWK.Controls.Add(Me.Check_Anforderung_erfuellt_5)
        Me.Group_V_KWK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_V_KWK.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_V_KWK.Location = New System.Drawing.Point(0, 0)
        Me.Group_V_KWK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_V_KWK.Name = "Group_V_KWK"
        Me.Group_V_KWK.Size = New System.Drawing.Size(858, 227)
        Me.Group_V_KWK.TabIndex = 0
        Me.Group_V_KWK.Text = "V. Kraft-Wärme-Kopplung"
        Me.Group_V_KWK.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_5
        '
        Me.Check_Anforderung_erfuellt_5.AutoSize = True
        Me.Check_Anforderung_erfuellt_5.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_5.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_5.Name = "Check_Anforderung_erfuellt_5"
        Me.Check_Anforderung_erfuellt_5.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_5.TabIndex = 0
        Me.Check_Anforderung_erfuellt_5.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_5.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_VI_Ersatz)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(858, 227)
        '
        'Group_VI_Ersatz
        '
        Me.Group_VI_Ersatz.Controls.Add(Me.Check_Anforderung_erfuellt_6_1)
        Me.Group_VI_Ersatz.Controls.Add(Me.Check_Anforderung_erfuellt_6)
        Me.Group_VI_Ersatz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_VI_Ersatz.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_VI_Ersatz.Location = New System.Drawing.Point(0, 0)
        Me.Group_VI_Ersatz.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_VI_Ersatz.Name = "Group_VI_Ersatz"
        Me.Group_VI_Ersatz.Size = New System.Drawing.Size(858, 227)
        Me.Group_VI_Ersatz.TabIndex = 0
        Me.Group_VI_Ersatz.Text = "VI. Ersatzmaßnahmen"
        Me.Group_VI_Ersatz.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_6_1
        '
        Me.Check_Anforderung_erfuellt_6_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_6_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_6_1.Enabled = False
        Me.Check_Anforderung_erfuellt_6_1.Location = New System.Drawing.Point(93, 78)
        Me.Check_Anforderung_erfuellt_6_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_6_1.Name = "Check_Anforderung_erfuellt_6_1"
        Me.Check_Anforderung_erfuellt_6_1.Size = New System.Drawing.Size(589, 21)
        Me.Check_Anforderung_erfuellt_6_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_6_1.Text = "der Höchstwert des Primärenergiebedarfs wird um mindestens 15 Prozent unterschrit" & _
    "ten."
        Me.Check_Anforderung_erfuellt_6_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_6
        '
        Me.Check_Anforderung_erfuellt_6.AutoSize = True
        Me.Check_Anforderung_erfuellt_6.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_6.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_6.Name = "Check_Anforderung_erfuellt_6"
        Me.Check_Anforderung_erfuellt_6.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_6.TabIndex = 0
        Me.Check_Anforderung_erfuellt_6.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_6.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_VII_Netze)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(858, 227)
        '
        'Group_VII_Netze
        '
        Me.Group_VII_Netze.Controls.Add(Me.Check_Anforderung_erfuellt_7)
        Me.Group_VII_Netze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_VII_Netze.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_VII_Netze.Location = New System.Drawing.Point(0, 0)
        Me.Group_VII_Netze.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Group_VII_Netze.Name = "Group_VII_Netze"
        Me.Group_VII_Netze.Size = New System.Drawing.Size(858, 227)
        Me.Group_VII_Netze.TabIndex = 0
        Me.Group_VII_Netze.Text = "VII. Wärmenetze"
        Me.Group_VII_Netze.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_7
        '
        Me.Check_Anforderung_erfuellt_7.AutoSize = True
        Me.Check_Anforderung_erfuellt_7.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_7.Location = New System.Drawing.Point(80, 43)
        Me.Check_Anforderung_erfuellt_7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Anforderung_erfuellt_7.Name = "Check_Anforderung_erfuellt_7"
        Me.Check_Anforderung_erfuellt_7.Size = New System.Drawing.Size(148, 21)
        Me.Check_Anforderung_erfuellt_7.TabIndex = 0
        Me.Check_Anforderung_erfuellt_7.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_7.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(11, 33)
        Me.UltraTabPageControl11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(858, 217)
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(858, 217)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(749, 15)
        Me.Button_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(147, 38)
        Me.Button_OK.TabIndex = 8
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(595, 15)
        Me.Button_Abbrechen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(147, 38)
        Me.Button_Abbrechen.TabIndex = 7
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Tab_Einfach
        '
        Me.Tab_Einfach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl4)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl5)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl6)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl7)
        Me.Tab_Einfach.Location = New System.Drawing.Point(16, 60)
        Me.Tab_Einfach.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Tab_Einfach.Name = "Tab_Einfach"
        Me.Tab_Einfach.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab_Einfach.Size = New System.Drawing.Size(880, 271)
        Me.Tab_Einfach.TabIndex = 6
        Me.Tab_Einfach.TabPageMargins.Bottom = 10
        Me.Tab_Einfach.TabPageMargins.Left = 10
        Me.Tab_Einfach.TabPageMargins.Right = 10
        Me.Tab_Einfach.TabPageMargins.Top = 10
        UltraTab26.TabPage = Me.UltraTabPageControl1
        UltraTab26.Text = "I. Solare Strahlungsenergie"
        UltraTab27.TabPage = Me.UltraTabPageControl4
        UltraTab27.Text = "II. Biomasse"
        UltraTab28.TabPage = Me.UltraTabPageControl2
        UltraTab28.Text = "III. Geothermie/Umweltwärme"
        UltraTab29.TabPage = Me.UltraTabPageControl3
        UltraTab29.Text = "IV. Abwärme"
        UltraTab30.TabPage = Me.UltraTabPageControl5
        UltraTab30.Text = "V. Kraft-Wärme-Kopplung"
        UltraTab31.TabPage = Me.UltraTabPageControl6
        UltraTab31.Text = "VI. Ersatzmaßnahmen"
        UltraTab32.TabPage = Me.UltraTabPageControl7
        UltraTab32.Text = "VII. Wärmenetze"
        Me.Tab_Einfach.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab26, UltraTab27, UltraTab28, UltraTab29, UltraTab30, UltraTab31, UltraTab32})
        Me.Tab_Einfach.TabStop = False
        Me.Tab_Einfach.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(858, 227)
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Dachfenster)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(646, 334)
        '
        'Group_Dachfenster
        '
        Me.Group_Dachfenster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Dachfenster.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Dachfenster.Location = New System.Drawing.Point(0, 0)
        Me.Group_Dachfenster.Name = "Group_Dachfenster"
        Me.Group_Dachfenster.Size = New System.Drawing.Size(646, 334)
        Me.Group_Dachfenster.TabIndex = 117
        Me.Group_Dachfenster.Text = "Dachfenster"
        Me.Group_Dachfenster.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Group_Keller)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(646, 334)
        '
        'Group_Keller
        '
        Me.Group_Keller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Keller.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Keller.Location = New System.Drawing.Point(0, 0)
        Me.Group_Keller.Name = "Group_Keller"
        Me.Group_Keller.Size = New System.Drawing.Size(646, 334)
        Me.Group_Keller.TabIndex = 117
        Me.Group_Keller.Text = "Kellerbauteil"
        Me.Group_Keller.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Group_Abseite)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(646, 334)
        '
        'Group_Abseite
        '
        Me.Group_Abseite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Abseite.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Abseite.Location = New System.Drawing.Point(0, 0)
        Me.Group_Abseite.Name = "Group_Abseite"
        Me.Group_Abseite.Size = New System.Drawing.Size(646, 334)
        Me.Group_Abseite.TabIndex = 117
        Me.Group_Abseite.Text = "Abseite"
        Me.Group_Abseite.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_Art
        '
        Me.Auswahl_Art.DropDownHeight = 250
        Me.Auswahl_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art.IntegralHeight = False
        Me.Auswahl_Art.Location = New System.Drawing.Point(16, 22)
        Me.Auswahl_Art.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Art.Name = "Auswahl_Art"
        Me.Auswahl_Art.Size = New System.Drawing.Size(361, 24)
        Me.Auswahl_Art.TabIndex = 109
        Me.Auswahl_Art.Visible = False
        '
        'Panel_Detailliert
        '
        Me.Panel_Detailliert.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Detailliert.AutoScroll = True
        Me.Panel_Detailliert.AutoScrollMargin = New System.Drawing.Size(0, 10)
        '
        'Panel_Detailliert.ClientArea
        '
        Me.Panel_Detailliert.ClientArea.Controls.Add(Me.UltraTabControl1)
        Me.Panel_Detailliert.Location = New System.Drawing.Point(0, 338)
        Me.Panel_Detailliert.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel_Detailliert.Name = "Panel_Detailliert"
        Me.Panel_Detailliert.Size = New System.Drawing.Size(911, 475)
        Me.Panel_Detailliert.TabIndex = 110
        Me.Panel_Detailliert.Visible = False
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl1.Location = New System.Drawing.Point(16, 15)
        Me.UltraTabControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(880, 261)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl11
        UltraTab1.Text = "Detaillierte Eingabewerte"
        UltraTab2.TabPage = Me.UltraTabPageControl12
        UltraTab2.Text = "Abminderungsfaktoren"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(858, 217)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabSharedControlsPage3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(924, 340)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabSharedControlsPage4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(924, 340)
        '
        'Form_EEWaermeG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(912, 814)
        Me.Controls.Add(Me.Panel_Detailliert)
        Me.Controls.Add(Me.Auswahl_Art)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Tab_Einfach)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form_EEWaermeG"
        Me.Text = "Form_EEWaermeG"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_I_Solar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_I_Solar.ResumeLayout(False)
        Me.Group_I_Solar.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_II_Biomasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_II_Biomasse.ResumeLayout(False)
        Me.Group_II_Biomasse.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_III_Geothermie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_III_Geothermie.ResumeLayout(False)
        Me.Group_III_Geothermie.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_IV_Abwaerme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_IV_Abwaerme.ResumeLayout(False)
        Me.Group_IV_Abwaerme.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_V_KWK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_V_KWK.ResumeLayout(False)
        Me.Group_V_KWK.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_VI_Ersatz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_VI_Ersatz.ResumeLayout(False)
        Me.Group_VI_Ersatz.PerformLayout()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_VII_Netze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_VII_Netze.ResumeLayout(False)
        Me.Group_VII_Netze.PerformLayout()
        CType(Me.Tab_Einfach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Einfach.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Group_Dachfenster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Group_Keller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.Group_Abseite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Detailliert.ClientArea.ResumeLayout(False)
        Me.Panel_Detailliert.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Tab_Einfach As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_I_Solar As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_II_Biomasse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_III_Geothermie As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_IV_Abwaerme As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_V_KWK As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_VI_Ersatz As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_VII_Netze As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Dachfenster As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Keller As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Abseite As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_5 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_7 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_2_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3_1_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3_1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_3_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_4_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_6_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Auswahl_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_Detailliert As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
End Class
