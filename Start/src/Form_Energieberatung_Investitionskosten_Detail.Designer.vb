<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Energieberatung_Investitionskosten_Detail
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("", 1, 1)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Datenbank = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.TreeView_Datenbank_Bereich = New System.Windows.Forms.TreeView()
        Me.TreeView_Datenbank_Detail = New System.Windows.Forms.TreeView()
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen = New System.Windows.Forms.Button()
        Me.Frame_Menge = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Menge_Gesamt = New System.Windows.Forms.NumericUpDown()
        Me.Label_Menge_Bauteil = New System.Windows.Forms.Label()
        Me.Label_Menge_Gesamt = New System.Windows.Forms.Label()
        Me.Label_Menge_Zusatz = New System.Windows.Forms.Label()
        Me.FormelControl_Menge = New Steuerelement_Formelberechnung.FormelControl()
        Me.Text_Menge_Bauteil = New System.Windows.Forms.NumericUpDown()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Datenbank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Datenbank.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.Frame_Menge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Menge.SuspendLayout()
        CType(Me.Text_Menge_Gesamt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Menge_Bauteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Datenbank)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Menge)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(741, 418)
        '
        'Frame_Datenbank
        '
        Me.Frame_Datenbank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Datenbank.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.Frame_Datenbank.Expanded = False
        Me.Frame_Datenbank.ExpandedSize = New System.Drawing.Size(572, 418)
        Me.Frame_Datenbank.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame_Datenbank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_Datenbank.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Appearance1.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.Frame_Datenbank.HeaderCollapsedAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.Frame_Datenbank.HeaderExpandedAppearance = Appearance2
        Me.Frame_Datenbank.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.RightOutsideBorder
        Me.Frame_Datenbank.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Datenbank.Name = "Frame_Datenbank"
        Me.Frame_Datenbank.Size = New System.Drawing.Size(28, 418)
        Me.Frame_Datenbank.TabIndex = 5
        Me.Frame_Datenbank.Text = "Datenbank"
        Me.Frame_Datenbank.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.SplitContainer)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Button_Erzeuger_Herstellerdaten_Uebernehmen)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(538, 412)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'SplitContainer
        '
        Me.SplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer.Location = New System.Drawing.Point(4, 3)
        Me.SplitContainer.Name = "SplitContainer"
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.TreeView_Datenbank_Bereich)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.TreeView_Datenbank_Detail)
        Me.SplitContainer.Size = New System.Drawing.Size(531, 366)
        Me.SplitContainer.SplitterDistance = 221
        Me.SplitContainer.TabIndex = 135
        '
        'TreeView_Datenbank_Bereich
        '
        Me.TreeView_Datenbank_Bereich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_Datenbank_Bereich.ItemHeight = 30
        Me.TreeView_Datenbank_Bereich.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_Datenbank_Bereich.Name = "TreeView_Datenbank_Bereich"
        TreeNode1.ImageIndex = 1
        TreeNode1.Name = "Knoten0"
        TreeNode1.SelectedImageIndex = 1
        TreeNode1.Tag = "1"
        TreeNode1.Text = ""
        TreeNode2.Name = "Knoten0"
        TreeNode2.Tag = "2"
        TreeNode2.Text = ""
        Me.TreeView_Datenbank_Bereich.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Me.TreeView_Datenbank_Bereich.ShowRootLines = False
        Me.TreeView_Datenbank_Bereich.Size = New System.Drawing.Size(221, 366)
        Me.TreeView_Datenbank_Bereich.TabIndex = 2
        '
        'TreeView_Datenbank_Detail
        '
        Me.TreeView_Datenbank_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_Datenbank_Detail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView_Datenbank_Detail.ItemHeight = 30
        Me.TreeView_Datenbank_Detail.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_Datenbank_Detail.Name = "TreeView_Datenbank_Detail"
        Me.TreeView_Datenbank_Detail.Size = New System.Drawing.Size(306, 366)
        Me.TreeView_Datenbank_Detail.TabIndex = 134
        '
        'Button_Erzeuger_Herstellerdaten_Uebernehmen
        '
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Enabled = False
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Location = New System.Drawing.Point(420, 375)
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Name = "Button_Erzeuger_Herstellerdaten_Uebernehmen"
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.TabIndex = 133
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.Text = "Übernehmen"
        Me.Button_Erzeuger_Herstellerdaten_Uebernehmen.UseVisualStyleBackColor = True
        '
        'Frame_Menge
        '
        Me.Frame_Menge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Menge.Controls.Add(Me.Text_Menge_Gesamt)
        Me.Frame_Menge.Controls.Add(Me.Label_Menge_Bauteil)
        Me.Frame_Menge.Controls.Add(Me.Label_Menge_Gesamt)
        Me.Frame_Menge.Controls.Add(Me.Label_Menge_Zusatz)
        Me.Frame_Menge.Controls.Add(Me.FormelControl_Menge)
        Me.Frame_Menge.Controls.Add(Me.Text_Menge_Bauteil)
        Me.Frame_Menge.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Menge.Location = New System.Drawing.Point(35, 0)
        Me.Frame_Menge.Name = "Frame_Menge"
        Me.Frame_Menge.Size = New System.Drawing.Size(706, 113)
        Me.Frame_Menge.TabIndex = 0
        Me.Frame_Menge.Text = "Menge"
        Me.Frame_Menge.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Menge_Gesamt
        '
        Me.Text_Menge_Gesamt.DecimalPlaces = 2
        Me.Text_Menge_Gesamt.Enabled = False
        Me.Text_Menge_Gesamt.Location = New System.Drawing.Point(230, 81)
        Me.Text_Menge_Gesamt.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Menge_Gesamt.Name = "Text_Menge_Gesamt"
        Me.Text_Menge_Gesamt.Size = New System.Drawing.Size(78, 20)
        Me.Text_Menge_Gesamt.TabIndex = 2
        Me.Text_Menge_Gesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Menge_Bauteil
        '
        Me.Label_Menge_Bauteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Menge_Bauteil.Location = New System.Drawing.Point(15, 30)
        Me.Label_Menge_Bauteil.Name = "Label_Menge_Bauteil"
        Me.Label_Menge_Bauteil.Size = New System.Drawing.Size(209, 16)
        Me.Label_Menge_Bauteil.TabIndex = 82
        Me.Label_Menge_Bauteil.Text = "Menge - Bauteile "
        Me.Label_Menge_Bauteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Menge_Gesamt
        '
        Me.Label_Menge_Gesamt.BackColor = System.Drawing.Color.Transparent
        Me.Label_Menge_Gesamt.Location = New System.Drawing.Point(15, 82)
        Me.Label_Menge_Gesamt.Name = "Label_Menge_Gesamt"
        Me.Label_Menge_Gesamt.Size = New System.Drawing.Size(209, 16)
        Me.Label_Menge_Gesamt.TabIndex = 110
        Me.Label_Menge_Gesamt.Text = "Menge - Gesamt"
        Me.Label_Menge_Gesamt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Menge_Zusatz
        '
        Me.Label_Menge_Zusatz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Menge_Zusatz.Location = New System.Drawing.Point(15, 56)
        Me.Label_Menge_Zusatz.Name = "Label_Menge_Zusatz"
        Me.Label_Menge_Zusatz.Size = New System.Drawing.Size(209, 16)
        Me.Label_Menge_Zusatz.TabIndex = 80
        Me.Label_Menge_Zusatz.Text = "Menge - Zusatz"
        Me.Label_Menge_Zusatz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Menge
        '
        Me.FormelControl_Menge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Menge.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Menge.Formel = ""
        Me.FormelControl_Menge.Location = New System.Drawing.Point(230, 55)
        Me.FormelControl_Menge.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Menge.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Menge.Nachkommastellen = 2.0!
        Me.FormelControl_Menge.Name = "FormelControl_Menge"
        Me.FormelControl_Menge.Size = New System.Drawing.Size(459, 20)
        Me.FormelControl_Menge.TabIndex = 1
        Me.FormelControl_Menge.Wert = 0.0!
        '
        'Text_Menge_Bauteil
        '
        Me.Text_Menge_Bauteil.DecimalPlaces = 2
        Me.Text_Menge_Bauteil.Enabled = False
        Me.Text_Menge_Bauteil.Location = New System.Drawing.Point(230, 29)
        Me.Text_Menge_Bauteil.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Menge_Bauteil.Name = "Text_Menge_Bauteil"
        Me.Text_Menge_Bauteil.Size = New System.Drawing.Size(78, 20)
        Me.Text_Menge_Bauteil.TabIndex = 0
        Me.Text_Menge_Bauteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(765, 461)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(741, 418)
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
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(667, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(551, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(455, 16)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 103
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(435, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 108
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Form_Energieberatung_Investitionskosten_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(789, 526)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Energieberatung_Investitionskosten_Detail"
        Me.Text = "Form_Energieberatung_Investitionskosten_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Datenbank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Datenbank.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.Frame_Menge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Menge.ResumeLayout(False)
        CType(Me.Text_Menge_Gesamt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Menge_Bauteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Menge As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents FormelControl_Menge As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Text_Menge_Bauteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Menge_Zusatz As System.Windows.Forms.Label
    Friend WithEvents Label_Menge_Bauteil As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_Menge_Gesamt As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Menge_Gesamt As System.Windows.Forms.Label
    Friend WithEvents Frame_Datenbank As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents TreeView_Datenbank_Detail As System.Windows.Forms.TreeView
    Friend WithEvents Button_Erzeuger_Herstellerdaten_Uebernehmen As System.Windows.Forms.Button
    Friend WithEvents TreeView_Datenbank_Bereich As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
End Class
