<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Baustoff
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Allgemeines_Baustoff))
        Me.Group_Detail_Baustoffe = New Infragistics.Win.Misc.UltraGroupBox
        Me.TextBox_Schicht_MueMax = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_C = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_Lambda = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_Dichte = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Schicht_Schraffur = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_Schicht_Bezeichnung = New System.Windows.Forms.Label
        Me.Combo_Schicht_Schraffur = New System.Windows.Forms.ComboBox
        Me.Label_Schicht_Dichte = New System.Windows.Forms.Label
        Me.Label_Schicht_C = New System.Windows.Forms.Label
        Me.Label_Schicht_Diffussionswiderstand = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label_Schicht_Lambda = New System.Windows.Forms.Label
        Me.TextBox_Schicht_MueMin = New System.Windows.Forms.NumericUpDown
        Me.Group_Uebersicht_Baustoffe = New Infragistics.Win.Misc.UltraGroupBox
        Me.ListView_Baustoffe = New System.Windows.Forms.ListView
        Me.Group_Auswahl_Bereich = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Bereich = New System.Windows.Forms.ComboBox
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Menu_Neu = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Loeschen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuHochschieben = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuRunterschieben = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Group_Detail_Baustoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Detail_Baustoffe.SuspendLayout()
        CType(Me.TextBox_Schicht_MueMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_Lambda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_Dichte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_MueMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Uebersicht_Baustoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Uebersicht_Baustoffe.SuspendLayout()
        CType(Me.Group_Auswahl_Bereich, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Auswahl_Bereich.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Detail_Baustoffe
        '
        Me.Group_Detail_Baustoffe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.TextBox_Schicht_MueMax)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.TextBox_Schicht_C)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.TextBox_Schicht_Lambda)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.TextBox_Schicht_Dichte)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.TextBox_Schicht_Bezeichnung)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label_Schicht_Schraffur)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label12)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label_Schicht_Bezeichnung)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Combo_Schicht_Schraffur)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label_Schicht_Dichte)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label_Schicht_C)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label_Schicht_Diffussionswiderstand)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label9)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label18)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label10)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label16)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.Label_Schicht_Lambda)
        Me.Group_Detail_Baustoffe.Controls.Add(Me.TextBox_Schicht_MueMin)
        Me.Group_Detail_Baustoffe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Detail_Baustoffe.Location = New System.Drawing.Point(341, 49)
        Me.Group_Detail_Baustoffe.Name = "Group_Detail_Baustoffe"
        Me.Group_Detail_Baustoffe.Size = New System.Drawing.Size(552, 195)
        Me.Group_Detail_Baustoffe.TabIndex = 2
        Me.Group_Detail_Baustoffe.Text = "Baustoffe Details"
        Me.Group_Detail_Baustoffe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'TextBox_Schicht_MueMax
        '
        Me.TextBox_Schicht_MueMax.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_MueMax.Location = New System.Drawing.Point(329, 135)
        Me.TextBox_Schicht_MueMax.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TextBox_Schicht_MueMax.Name = "TextBox_Schicht_MueMax"
        Me.TextBox_Schicht_MueMax.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_MueMax.TabIndex = 5
        Me.TextBox_Schicht_MueMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_C
        '
        Me.TextBox_Schicht_C.DecimalPlaces = 1
        Me.TextBox_Schicht_C.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.TextBox_Schicht_C.Location = New System.Drawing.Point(241, 109)
        Me.TextBox_Schicht_C.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_C.Name = "TextBox_Schicht_C"
        Me.TextBox_Schicht_C.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_C.TabIndex = 3
        Me.TextBox_Schicht_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_Lambda
        '
        Me.TextBox_Schicht_Lambda.DecimalPlaces = 4
        Me.TextBox_Schicht_Lambda.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.TextBox_Schicht_Lambda.Location = New System.Drawing.Point(241, 83)
        Me.TextBox_Schicht_Lambda.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.TextBox_Schicht_Lambda.Name = "TextBox_Schicht_Lambda"
        Me.TextBox_Schicht_Lambda.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_Lambda.TabIndex = 2
        Me.TextBox_Schicht_Lambda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_Dichte
        '
        Me.TextBox_Schicht_Dichte.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_Dichte.Location = New System.Drawing.Point(241, 57)
        Me.TextBox_Schicht_Dichte.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.TextBox_Schicht_Dichte.Name = "TextBox_Schicht_Dichte"
        Me.TextBox_Schicht_Dichte.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_Dichte.TabIndex = 1
        Me.TextBox_Schicht_Dichte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_Bezeichnung
        '
        Me.TextBox_Schicht_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schicht_Bezeichnung.Location = New System.Drawing.Point(240, 32)
        Me.TextBox_Schicht_Bezeichnung.Name = "TextBox_Schicht_Bezeichnung"
        Me.TextBox_Schicht_Bezeichnung.Size = New System.Drawing.Size(292, 20)
        Me.TextBox_Schicht_Bezeichnung.TabIndex = 0
        '
        'Label_Schicht_Schraffur
        '
        Me.Label_Schicht_Schraffur.AutoSize = True
        Me.Label_Schicht_Schraffur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Schraffur.Location = New System.Drawing.Point(23, 164)
        Me.Label_Schicht_Schraffur.Name = "Label_Schicht_Schraffur"
        Me.Label_Schicht_Schraffur.Size = New System.Drawing.Size(50, 13)
        Me.Label_Schicht_Schraffur.TabIndex = 151
        Me.Label_Schicht_Schraffur.Text = "Schraffur"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(178, 113)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 145
        Me.Label12.Text = "[kJ/kgK]"
        '
        'Label_Schicht_Bezeichnung
        '
        Me.Label_Schicht_Bezeichnung.AutoSize = True
        Me.Label_Schicht_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Bezeichnung.Location = New System.Drawing.Point(23, 35)
        Me.Label_Schicht_Bezeichnung.Name = "Label_Schicht_Bezeichnung"
        Me.Label_Schicht_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Schicht_Bezeichnung.TabIndex = 132
        Me.Label_Schicht_Bezeichnung.Text = "Bezeichnung"
        '
        'Combo_Schicht_Schraffur
        '
        Me.Combo_Schicht_Schraffur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Schicht_Schraffur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Schicht_Schraffur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Combo_Schicht_Schraffur.Location = New System.Drawing.Point(241, 161)
        Me.Combo_Schicht_Schraffur.Name = "Combo_Schicht_Schraffur"
        Me.Combo_Schicht_Schraffur.Size = New System.Drawing.Size(291, 21)
        Me.Combo_Schicht_Schraffur.TabIndex = 6
        '
        'Label_Schicht_Dichte
        '
        Me.Label_Schicht_Dichte.AutoSize = True
        Me.Label_Schicht_Dichte.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Dichte.Location = New System.Drawing.Point(23, 61)
        Me.Label_Schicht_Dichte.Name = "Label_Schicht_Dichte"
        Me.Label_Schicht_Dichte.Size = New System.Drawing.Size(38, 13)
        Me.Label_Schicht_Dichte.TabIndex = 134
        Me.Label_Schicht_Dichte.Text = "Dichte"
        '
        'Label_Schicht_C
        '
        Me.Label_Schicht_C.AutoSize = True
        Me.Label_Schicht_C.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_C.Location = New System.Drawing.Point(23, 113)
        Me.Label_Schicht_C.Name = "Label_Schicht_C"
        Me.Label_Schicht_C.Size = New System.Drawing.Size(14, 13)
        Me.Label_Schicht_C.TabIndex = 144
        Me.Label_Schicht_C.Text = "C"
        '
        'Label_Schicht_Diffussionswiderstand
        '
        Me.Label_Schicht_Diffussionswiderstand.AutoSize = True
        Me.Label_Schicht_Diffussionswiderstand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Diffussionswiderstand.Location = New System.Drawing.Point(23, 138)
        Me.Label_Schicht_Diffussionswiderstand.Name = "Label_Schicht_Diffussionswiderstand"
        Me.Label_Schicht_Diffussionswiderstand.Size = New System.Drawing.Size(109, 13)
        Me.Label_Schicht_Diffussionswiderstand.TabIndex = 148
        Me.Label_Schicht_Diffussionswiderstand.Text = "Diffussionswiderstand"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(178, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "[W/(mK)]"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(314, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 13)
        Me.Label18.TabIndex = 150
        Me.Label18.Text = "/"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(178, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 137
        Me.Label10.Text = "[kg/m³]"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(178, 138)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 13)
        Me.Label16.TabIndex = 149
        Me.Label16.Text = "[µ]"
        '
        'Label_Schicht_Lambda
        '
        Me.Label_Schicht_Lambda.AutoSize = True
        Me.Label_Schicht_Lambda.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Lambda.Location = New System.Drawing.Point(23, 87)
        Me.Label_Schicht_Lambda.Name = "Label_Schicht_Lambda"
        Me.Label_Schicht_Lambda.Size = New System.Drawing.Size(45, 13)
        Me.Label_Schicht_Lambda.TabIndex = 139
        Me.Label_Schicht_Lambda.Text = "Lambda"
        '
        'TextBox_Schicht_MueMin
        '
        Me.TextBox_Schicht_MueMin.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_MueMin.Location = New System.Drawing.Point(241, 135)
        Me.TextBox_Schicht_MueMin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TextBox_Schicht_MueMin.Name = "TextBox_Schicht_MueMin"
        Me.TextBox_Schicht_MueMin.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_MueMin.TabIndex = 4
        Me.TextBox_Schicht_MueMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Group_Uebersicht_Baustoffe
        '
        Me.Group_Uebersicht_Baustoffe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Uebersicht_Baustoffe.Controls.Add(Me.ListView_Baustoffe)
        Me.Group_Uebersicht_Baustoffe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Uebersicht_Baustoffe.Location = New System.Drawing.Point(12, 99)
        Me.Group_Uebersicht_Baustoffe.Name = "Group_Uebersicht_Baustoffe"
        Me.Group_Uebersicht_Baustoffe.Size = New System.Drawing.Size(323, 288)
        Me.Group_Uebersicht_Baustoffe.TabIndex = 1
        Me.Group_Uebersicht_Baustoffe.Text = "Übersicht Baustoffe"
        Me.Group_Uebersicht_Baustoffe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ListView_Baustoffe
        '
        Me.ListView_Baustoffe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Baustoffe.FullRowSelect = True
        Me.ListView_Baustoffe.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Baustoffe.HideSelection = False
        Me.ListView_Baustoffe.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Baustoffe.MultiSelect = False
        Me.ListView_Baustoffe.Name = "ListView_Baustoffe"
        Me.ListView_Baustoffe.Size = New System.Drawing.Size(311, 258)
        Me.ListView_Baustoffe.TabIndex = 0
        Me.ListView_Baustoffe.UseCompatibleStateImageBehavior = False
        Me.ListView_Baustoffe.View = System.Windows.Forms.View.Details
        '
        'Group_Auswahl_Bereich
        '
        Me.Group_Auswahl_Bereich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Auswahl_Bereich.Controls.Add(Me.Auswahl_Bereich)
        Me.Group_Auswahl_Bereich.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Auswahl_Bereich.Location = New System.Drawing.Point(12, 12)
        Me.Group_Auswahl_Bereich.Name = "Group_Auswahl_Bereich"
        Me.Group_Auswahl_Bereich.Size = New System.Drawing.Size(323, 55)
        Me.Group_Auswahl_Bereich.TabIndex = 0
        Me.Group_Auswahl_Bereich.Text = "Auswahl Bereich"
        Me.Group_Auswahl_Bereich.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_Bereich
        '
        Me.Auswahl_Bereich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Bereich.DropDownHeight = 500
        Me.Auswahl_Bereich.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Bereich.FormattingEnabled = True
        Me.Auswahl_Bereich.IntegralHeight = False
        Me.Auswahl_Bereich.Location = New System.Drawing.Point(8, 26)
        Me.Auswahl_Bereich.Name = "Auswahl_Bereich"
        Me.Auswahl_Bereich.Size = New System.Drawing.Size(309, 21)
        Me.Auswahl_Bereich.TabIndex = 0
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(783, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(667, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 3
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Neu, Me.ToolStripSeparator1, Me.Menu_Loeschen, Me.ToolStripSeparator2, Me.MenuHochschieben, Me.ToolStripSeparator3, Me.MenuRunterschieben, Me.ToolStripSeparator4})
        Me.ToolStrip1.Location = New System.Drawing.Point(12, 69)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(323, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Menu_Neu
        '
        Me.Menu_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Menu_Neu.Image = CType(resources.GetObject("Menu_Neu.Image"), System.Drawing.Image)
        Me.Menu_Neu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Menu_Neu.Name = "Menu_Neu"
        Me.Menu_Neu.Size = New System.Drawing.Size(33, 22)
        Me.Menu_Neu.Text = "Neu"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator1.Visible = False
        '
        'Menu_Loeschen
        '
        Me.Menu_Loeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Menu_Loeschen.Image = CType(resources.GetObject("Menu_Loeschen.Image"), System.Drawing.Image)
        Me.Menu_Loeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Menu_Loeschen.Name = "Menu_Loeschen"
        Me.Menu_Loeschen.Size = New System.Drawing.Size(55, 22)
        Me.Menu_Loeschen.Text = "Löschen"
        Me.Menu_Loeschen.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MenuHochschieben
        '
        Me.MenuHochschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuHochschieben.Image = My.Resources.Resources.btn_off_up
        Me.MenuHochschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuHochschieben.Name = "MenuHochschieben"
        Me.MenuHochschieben.Size = New System.Drawing.Size(23, 22)
        Me.MenuHochschieben.Text = "Hochschieben"
        Me.MenuHochschieben.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'MenuRunterschieben
        '
        Me.MenuRunterschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuRunterschieben.Image = My.Resources.Resources.btn_off_down
        Me.MenuRunterschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuRunterschieben.Name = "MenuRunterschieben"
        Me.MenuRunterschieben.Size = New System.Drawing.Size(23, 22)
        Me.MenuRunterschieben.Text = "Runterschieben"
        Me.MenuRunterschieben.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator4.Visible = False
        '
        'Form_Allgemeines_Baustoff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(905, 399)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Auswahl_Bereich)
        Me.Controls.Add(Me.Group_Detail_Baustoffe)
        Me.Controls.Add(Me.Group_Uebersicht_Baustoffe)
        Me.Name = "Form_Allgemeines_Baustoff"
        Me.Text = "Form_Allgemeines_Baustoff"
        CType(Me.Group_Detail_Baustoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Detail_Baustoffe.ResumeLayout(False)
        Me.Group_Detail_Baustoffe.PerformLayout()
        CType(Me.TextBox_Schicht_MueMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_Lambda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_Dichte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_MueMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Uebersicht_Baustoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Uebersicht_Baustoffe.ResumeLayout(False)
        CType(Me.Group_Auswahl_Bereich, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Auswahl_Bereich.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Detail_Baustoffe As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Group_Uebersicht_Baustoffe As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Baustoffe As System.Windows.Forms.ListView
    Friend WithEvents Group_Auswahl_Bereich As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Bereich As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Schicht_MueMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_Lambda As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_Dichte As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Schicht_Schraffur As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Combo_Schicht_Schraffur As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Schicht_Dichte As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_C As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Diffussionswiderstand As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Lambda As System.Windows.Forms.Label
    Friend WithEvents TextBox_Schicht_MueMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Menu_Neu As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Loeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuHochschieben As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRunterschieben As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
