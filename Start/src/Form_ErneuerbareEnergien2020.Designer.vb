<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ErneuerbareEnergien2020
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_I_Solar = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_35_2 = New System.Windows.Forms.CheckBox
        Me.Check_Anforderung_erfuellt_Para_35_1 = New System.Windows.Forms.CheckBox
        Me.Check_Anforderung_erfuellt_Para_35 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_36 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_III_Geothermie = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_37 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_II_Biomasse = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_38 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_39 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_40 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_41 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_IV_Abwaerme = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_42 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_V_KWK = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_43 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_VII_Netze = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_44 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_VI_Ersatz = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Anforderung_erfuellt_Para_45_1 = New System.Windows.Forms.CheckBox
        Me.Check_Anforderung_erfuellt_Para_45 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Auswahl_Art = New System.Windows.Forms.ComboBox
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.Tab_Einfach = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel_Detailliert = New Infragistics.Win.Misc.UltraPanel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Button_GEG_2020 = New System.Windows.Forms.Button
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_I_Solar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_I_Solar.SuspendLayout()
        Me.UltraTabPageControl13.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_III_Geothermie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_III_Geothermie.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_II_Biomasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_II_Biomasse.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_IV_Abwaerme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_IV_Abwaerme.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_V_KWK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_V_KWK.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_VII_Netze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_VII_Netze.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_VI_Ersatz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_VI_Ersatz.SuspendLayout()
        CType(Me.Tab_Einfach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Einfach.SuspendLayout()
        Me.Panel_Detailliert.ClientArea.SuspendLayout()
        Me.Panel_Detailliert.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_I_Solar)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 55)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(914, 418)
        '
        'Group_I_Solar
        '
        Me.Group_I_Solar.Controls.Add(Me.Check_Anforderung_erfuellt_Para_35_2)
        Me.Group_I_Solar.Controls.Add(Me.Check_Anforderung_erfuellt_Para_35_1)
        Me.Group_I_Solar.Controls.Add(Me.Check_Anforderung_erfuellt_Para_35)
        Me.Group_I_Solar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_I_Solar.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_I_Solar.Location = New System.Drawing.Point(0, 0)
        Me.Group_I_Solar.Name = "Group_I_Solar"
        Me.Group_I_Solar.Size = New System.Drawing.Size(914, 418)
        Me.Group_I_Solar.TabIndex = 0
        Me.Group_I_Solar.Text = "Nutzung solarthermischer Anlagen (GEG §35)"
        Me.Group_I_Solar.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_35_2
        '
        Me.Check_Anforderung_erfuellt_Para_35_2.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_35_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_35_2.Enabled = False
        Me.Check_Anforderung_erfuellt_Para_35_2.Location = New System.Drawing.Point(70, 91)
        Me.Check_Anforderung_erfuellt_Para_35_2.Name = "Check_Anforderung_erfuellt_Para_35_2"
        Me.Check_Anforderung_erfuellt_Para_35_2.Size = New System.Drawing.Size(339, 20)
        Me.Check_Anforderung_erfuellt_Para_35_2.TabIndex = 2
        Me.Check_Anforderung_erfuellt_Para_35_2.Text = "Prüfzeichen ""Solar Keymark"" gemäß GEG §35 Abs. 3"
        Me.Check_Anforderung_erfuellt_Para_35_2.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_Para_35_1
        '
        Me.Check_Anforderung_erfuellt_Para_35_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_35_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_35_1.Enabled = False
        Me.Check_Anforderung_erfuellt_Para_35_1.Location = New System.Drawing.Point(70, 63)
        Me.Check_Anforderung_erfuellt_Para_35_1.Name = "Check_Anforderung_erfuellt_Para_35_1"
        Me.Check_Anforderung_erfuellt_Para_35_1.Size = New System.Drawing.Size(310, 20)
        Me.Check_Anforderung_erfuellt_Para_35_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_Para_35_1.Text = "der Mindestanteil nach GEG §35 Abs. 1 ist erfüllt."
        Me.Check_Anforderung_erfuellt_Para_35_1.UseVisualStyleBackColor = False
        '
        'Check_Anforderung_erfuellt_Para_35
        '
        Me.Check_Anforderung_erfuellt_Para_35.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_35.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_35.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_35.Name = "Check_Anforderung_erfuellt_Para_35"
        Me.Check_Anforderung_erfuellt_Para_35.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_35.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_35.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_35.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(914, 418)
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.Check_Anforderung_erfuellt_Para_36)
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox4.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(914, 418)
        Me.UltraGroupBox4.TabIndex = 1
        Me.UltraGroupBox4.Text = "Nutzung von Strom aus erneuerbaren Energien (GEG §36)"
        Me.UltraGroupBox4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_36
        '
        Me.Check_Anforderung_erfuellt_Para_36.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_36.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_36.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_36.Name = "Check_Anforderung_erfuellt_Para_36"
        Me.Check_Anforderung_erfuellt_Para_36.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_36.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_36.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_36.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_III_Geothermie)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(914, 418)
        '
        'Group_III_Geothermie
        '
        Me.Group_III_Geothermie.Controls.Add(Me.Check_Anforderung_erfuellt_Para_37)
        Me.Group_III_Geothermie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_III_Geothermie.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_III_Geothermie.Location = New System.Drawing.Point(0, 0)
        Me.Group_III_Geothermie.Name = "Group_III_Geothermie"
        Me.Group_III_Geothermie.Size = New System.Drawing.Size(914, 418)
        Me.Group_III_Geothermie.TabIndex = 0
        Me.Group_III_Geothermie.Text = "Nutzung von Geothermie und Umweltwärme (GEG §37)"
        Me.Group_III_Geothermie.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_37
        '
        Me.Check_Anforderung_erfuellt_Para_37.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_37.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_37.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_37.Name = "Check_Anforderung_erfuellt_Para_37"
        Me.Check_Anforderung_erfuellt_Para_37.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_37.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_37.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_37.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_II_Biomasse)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(914, 418)
        '
        'Group_II_Biomasse
        '
        Me.Group_II_Biomasse.Controls.Add(Me.Check_Anforderung_erfuellt_Para_38)
        Me.Group_II_Biomasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_II_Biomasse.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_II_Biomasse.Location = New System.Drawing.Point(0, 0)
        Me.Group_II_Biomasse.Name = "Group_II_Biomasse"
        Me.Group_II_Biomasse.Size = New System.Drawing.Size(914, 418)
        Me.Group_II_Biomasse.TabIndex = 0
        Me.Group_II_Biomasse.Text = "Nutzung von fester Biomasse (GEG §38)"
        Me.Group_II_Biomasse.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_38
        '
        Me.Check_Anforderung_erfuellt_Para_38.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_38.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_38.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_38.Name = "Check_Anforderung_erfuellt_Para_38"
        Me.Check_Anforderung_erfuellt_Para_38.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_38.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_38.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_38.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(914, 418)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.Check_Anforderung_erfuellt_Para_39)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(914, 418)
        Me.UltraGroupBox1.TabIndex = 1
        Me.UltraGroupBox1.Text = "Nutzung von flüssiger Biomasse (GEG §39)"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_39
        '
        Me.Check_Anforderung_erfuellt_Para_39.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_39.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_39.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_39.Name = "Check_Anforderung_erfuellt_Para_39"
        Me.Check_Anforderung_erfuellt_Para_39.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_39.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_39.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_39.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(914, 418)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.Check_Anforderung_erfuellt_Para_40)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox2.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(914, 418)
        Me.UltraGroupBox2.TabIndex = 1
        Me.UltraGroupBox2.Text = "Nutzung von gasförmiger Biomasse (GEG §40)"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_40
        '
        Me.Check_Anforderung_erfuellt_Para_40.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_40.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_40.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_40.Name = "Check_Anforderung_erfuellt_Para_40"
        Me.Check_Anforderung_erfuellt_Para_40.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_40.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_40.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_40.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(914, 418)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.Check_Anforderung_erfuellt_Para_41)
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox3.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(914, 418)
        Me.UltraGroupBox3.TabIndex = 1
        Me.UltraGroupBox3.Text = "Nutzung von Kälte aus erneuerbaren Energien (GEG §41)"
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_41
        '
        Me.Check_Anforderung_erfuellt_Para_41.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_41.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_41.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_41.Name = "Check_Anforderung_erfuellt_Para_41"
        Me.Check_Anforderung_erfuellt_Para_41.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_41.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_41.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_41.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_IV_Abwaerme)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(914, 418)
        '
        'Group_IV_Abwaerme
        '
        Me.Group_IV_Abwaerme.Controls.Add(Me.Check_Anforderung_erfuellt_Para_42)
        Me.Group_IV_Abwaerme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_IV_Abwaerme.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_IV_Abwaerme.Location = New System.Drawing.Point(0, 0)
        Me.Group_IV_Abwaerme.Name = "Group_IV_Abwaerme"
        Me.Group_IV_Abwaerme.Size = New System.Drawing.Size(914, 418)
        Me.Group_IV_Abwaerme.TabIndex = 0
        Me.Group_IV_Abwaerme.Text = "Nutzung von Abwärme (GEG §42)"
        Me.Group_IV_Abwaerme.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_42
        '
        Me.Check_Anforderung_erfuellt_Para_42.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_42.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_42.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_42.Name = "Check_Anforderung_erfuellt_Para_42"
        Me.Check_Anforderung_erfuellt_Para_42.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_42.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_42.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_42.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Group_V_KWK)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(914, 418)
        '
        'Group_V_KWK
        '
        Me.Group_V_KWK.Controls.Add(Me.Check_Anforderung_erfuellt_Para_43)
        Me.Group_V_KWK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_V_KWK.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_V_KWK.Location = New System.Drawing.Point(0, 0)
        Me.Group_V_KWK.Name = "Group_V_KWK"
        Me.Group_V_KWK.Size = New System.Drawing.Size(914, 418)
        Me.Group_V_KWK.TabIndex = 0
        Me.Group_V_KWK.Text = "Nutzung von Kraft-Wärme-Kopplung (GEG §43)"
        Me.Group_V_KWK.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_43
        '
        Me.Check_Anforderung_erfuellt_Para_43.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_43.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_43.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_43.Name = "Check_Anforderung_erfuellt_Para_43"
        Me.Check_Anforderung_erfuellt_Para_43.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_43.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_43.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_43.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_VII_Netze)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(914, 418)
        '
        'Group_VII_Netze
        '
        Me.Group_VII_Netze.Controls.Add(Me.Check_Anforderung_erfuellt_Para_44)
        Me.Group_VII_Netze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_VII_Netze.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_VII_Netze.Location = New System.Drawing.Point(0, 0)
        Me.Group_VII_Netze.Name = "Group_VII_Netze"
        Me.Group_VII_Netze.Size = New System.Drawing.Size(914, 418)
        Me.Group_VII_Netze.TabIndex = 0
        Me.Group_VII_Netze.Text = "Nutzung von Fernwärme oder Fernkälte (GEG §44)"
        Me.Group_VII_Netze.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_44
        '
        Me.Check_Anforderung_erfuellt_Para_44.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_44.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_44.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_44.Name = "Check_Anforderung_erfuellt_Para_44"
        Me.Check_Anforderung_erfuellt_Para_44.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_44.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_44.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_44.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_VI_Ersatz)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(914, 418)
        '
        'Group_VI_Ersatz
        '
        Me.Group_VI_Ersatz.Controls.Add(Me.Check_Anforderung_erfuellt_Para_45_1)
        Me.Group_VI_Ersatz.Controls.Add(Me.Check_Anforderung_erfuellt_Para_45)
        Me.Group_VI_Ersatz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_VI_Ersatz.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_VI_Ersatz.Location = New System.Drawing.Point(0, 0)
        Me.Group_VI_Ersatz.Name = "Group_VI_Ersatz"
        Me.Group_VI_Ersatz.Size = New System.Drawing.Size(914, 418)
        Me.Group_VI_Ersatz.TabIndex = 0
        Me.Group_VI_Ersatz.Text = "Maßnahmen zur Einsparung von Energie (GEG §45)"
        Me.Group_VI_Ersatz.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Anforderung_erfuellt_Para_45_1
        '
        Me.Check_Anforderung_erfuellt_Para_45_1.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_45_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_45_1.Enabled = False
        Me.Check_Anforderung_erfuellt_Para_45_1.Location = New System.Drawing.Point(70, 63)
        Me.Check_Anforderung_erfuellt_Para_45_1.Name = "Check_Anforderung_erfuellt_Para_45_1"
        Me.Check_Anforderung_erfuellt_Para_45_1.Size = New System.Drawing.Size(545, 20)
        Me.Check_Anforderung_erfuellt_Para_45_1.TabIndex = 1
        Me.Check_Anforderung_erfuellt_Para_45_1.Text = "der Höchstwert des Primärenergiebedarfs wird um mindestens 15 Prozent unterschrit" & _
            "ten."
        Me.Check_Anforderung_erfuellt_Para_45_1.UseVisualStyleBackColor = False
        Me.Check_Anforderung_erfuellt_Para_45_1.Visible = False
        '
        'Check_Anforderung_erfuellt_Para_45
        '
        Me.Check_Anforderung_erfuellt_Para_45.AutoSize = True
        Me.Check_Anforderung_erfuellt_Para_45.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anforderung_erfuellt_Para_45.Location = New System.Drawing.Point(60, 35)
        Me.Check_Anforderung_erfuellt_Para_45.Name = "Check_Anforderung_erfuellt_Para_45"
        Me.Check_Anforderung_erfuellt_Para_45.Size = New System.Drawing.Size(134, 20)
        Me.Check_Anforderung_erfuellt_Para_45.TabIndex = 0
        Me.Check_Anforderung_erfuellt_Para_45.Text = "Anforderung erfüllt"
        Me.Check_Anforderung_erfuellt_Para_45.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(863, 169)
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(880, 169)
        '
        'Auswahl_Art
        '
        Me.Auswahl_Art.DropDownHeight = 250
        Me.Auswahl_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art.IntegralHeight = False
        Me.Auswahl_Art.Location = New System.Drawing.Point(12, 18)
        Me.Auswahl_Art.Name = "Auswahl_Art"
        Me.Auswahl_Art.Size = New System.Drawing.Size(272, 21)
        Me.Auswahl_Art.TabIndex = 112
        Me.Auswahl_Art.Visible = False
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(838, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 111
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(722, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 110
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
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl8)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl9)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl10)
        Me.Tab_Einfach.Controls.Add(Me.UltraTabPageControl13)
        Me.Tab_Einfach.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Einfach.Location = New System.Drawing.Point(12, 49)
        Me.Tab_Einfach.Name = "Tab_Einfach"
        Me.Tab_Einfach.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab_Einfach.Size = New System.Drawing.Size(936, 484)
        Me.Tab_Einfach.TabIndex = 113
        Me.Tab_Einfach.TabLayoutStyle = CType(8, Infragistics.Win.UltraWinTabs.TabLayoutStyle)
        Me.Tab_Einfach.TabPageMargins.Bottom = 10
        Me.Tab_Einfach.TabPageMargins.Left = 10
        Me.Tab_Einfach.TabPageMargins.Right = 10
        Me.Tab_Einfach.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "§35-Solare Strahlungsenergie"
        UltraTab9.TabPage = Me.UltraTabPageControl13
        UltraTab9.Text = "§36-Strom"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "§37-Geothermie/Umweltwärme"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "§38-feste Biomasse"
        UltraTab4.TabPage = Me.UltraTabPageControl8
        UltraTab4.Text = "§39-flüssige Biomasse"
        UltraTab5.TabPage = Me.UltraTabPageControl9
        UltraTab5.Text = "§40-gasförmige Biomasse"
        UltraTab6.TabPage = Me.UltraTabPageControl10
        UltraTab6.Text = "§41-Kälte"
        UltraTab7.TabPage = Me.UltraTabPageControl3
        UltraTab7.Text = "§42-Abwärme"
        UltraTab8.TabPage = Me.UltraTabPageControl5
        UltraTab8.Text = "§43-Kraft-Wärme-Kopplung"
        UltraTab10.TabPage = Me.UltraTabPageControl7
        UltraTab10.Text = "§44-Fernwärme/-kälte"
        UltraTab11.TabPage = Me.UltraTabPageControl6
        UltraTab11.Text = "§45-Maßnahmen zur Einsparung"
        Me.Tab_Einfach.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab9, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab10, UltraTab11})
        Me.Tab_Einfach.TabStop = False
        Me.Tab_Einfach.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(914, 418)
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
        Me.Panel_Detailliert.Location = New System.Drawing.Point(0, 555)
        Me.Panel_Detailliert.Name = "Panel_Detailliert"
        Me.Panel_Detailliert.Size = New System.Drawing.Size(959, 106)
        Me.Panel_Detailliert.TabIndex = 114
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
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(885, 212)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab12.TabPage = Me.UltraTabPageControl11
        UltraTab12.Text = "Detaillierte Eingabewerte"
        UltraTab13.TabPage = Me.UltraTabPageControl12
        UltraTab13.Text = "Abminderungsfaktoren"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab12, UltraTab13})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(863, 169)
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
        'Button_GEG_2020
        '
        Me.Button_GEG_2020.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_GEG_2020.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_GEG_2020.Location = New System.Drawing.Point(606, 12)
        Me.Button_GEG_2020.Name = "Button_GEG_2020"
        Me.Button_GEG_2020.Size = New System.Drawing.Size(110, 31)
        Me.Button_GEG_2020.TabIndex = 115
        Me.Button_GEG_2020.Text = "GEG 2020 (PDF)"
        Me.Button_GEG_2020.UseVisualStyleBackColor = True
        '
        'Form_ErneuerbareEnergien2020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(960, 661)
        Me.Controls.Add(Me.Button_GEG_2020)
        Me.Controls.Add(Me.Panel_Detailliert)
        Me.Controls.Add(Me.Tab_Einfach)
        Me.Controls.Add(Me.Auswahl_Art)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_ErneuerbareEnergien2020"
        Me.Text = "Form_ErneuerbareEnergien2020"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_I_Solar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_I_Solar.ResumeLayout(False)
        Me.Group_I_Solar.PerformLayout()
        Me.UltraTabPageControl13.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_III_Geothermie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_III_Geothermie.ResumeLayout(False)
        Me.Group_III_Geothermie.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_II_Biomasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_II_Biomasse.ResumeLayout(False)
        Me.Group_II_Biomasse.PerformLayout()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_IV_Abwaerme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_IV_Abwaerme.ResumeLayout(False)
        Me.Group_IV_Abwaerme.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_V_KWK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_V_KWK.ResumeLayout(False)
        Me.Group_V_KWK.PerformLayout()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_VII_Netze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_VII_Netze.ResumeLayout(False)
        Me.Group_VII_Netze.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_VI_Ersatz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_VI_Ersatz.ResumeLayout(False)
        Me.Group_VI_Ersatz.PerformLayout()
        CType(Me.Tab_Einfach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Einfach.ResumeLayout(False)
        Me.Panel_Detailliert.ClientArea.ResumeLayout(False)
        Me.Panel_Detailliert.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Auswahl_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Tab_Einfach As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_I_Solar As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_35_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_35_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_35 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_II_Biomasse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_38 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_III_Geothermie As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_37 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_IV_Abwaerme As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_42 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_V_KWK As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_43 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_VI_Ersatz As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_45_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_45 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_VII_Netze As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_44 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Detailliert As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_39 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_40 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_41 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl13 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Anforderung_erfuellt_Para_36 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_GEG_2020 As System.Windows.Forms.Button
End Class
