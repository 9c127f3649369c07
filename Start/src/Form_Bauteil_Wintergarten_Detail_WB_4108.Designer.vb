<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Wintergarten_Detail_WB_4108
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
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Strahlungseinfall = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Strahlungseinfall_2 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Fx = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Fx = New System.Windows.Forms.Label()
        Me.Label_Abminderungsfaktor_Sohle = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Rahmenanteil = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Rahmenanteil = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Sonnenschutz = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Sonnenschutz = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Verschattung = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Verschattung = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Energiedurchlassgrad = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Abminderungsfaktor_Fenster = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Energiedurchlassgrad = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListView_Bauteile = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListView_Ergebnisse = New System.Windows.Forms.ListView()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Wintergarten_Strahlungseinfall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Fx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Rahmenanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Sonnenschutz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Verschattung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Energiedurchlassgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(574, 245)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Wintergarten_Strahlungseinfall)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Wintergarten_Strahlungseinfall_2)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Wintergarten_Fx)
        Me.Frame_Allgemeines.Controls.Add(Me.Label10)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Wintergarten_Fx)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Abminderungsfaktor_Sohle)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Wintergarten_Rahmenanteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Label7)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Wintergarten_Rahmenanteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Wintergarten_Sonnenschutz)
        Me.Frame_Allgemeines.Controls.Add(Me.Label5)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Wintergarten_Sonnenschutz)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Wintergarten_Verschattung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label3)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Wintergarten_Verschattung)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Wintergarten_Energiedurchlassgrad)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Abminderungsfaktor_Fenster)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Wintergarten_Energiedurchlassgrad)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(574, 245)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(189, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 170
        Me.Label1.Text = "[-]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Strahlungseinfall
        '
        Me.Text_Wintergarten_Strahlungseinfall.DecimalPlaces = 2
        Me.Text_Wintergarten_Strahlungseinfall.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Strahlungseinfall.Location = New System.Drawing.Point(231, 159)
        Me.Text_Wintergarten_Strahlungseinfall.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Strahlungseinfall.Name = "Text_Wintergarten_Strahlungseinfall"
        Me.Text_Wintergarten_Strahlungseinfall.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wintergarten_Strahlungseinfall.TabIndex = 4
        Me.Text_Wintergarten_Strahlungseinfall.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Strahlungseinfall_2
        '
        Me.Label_Wintergarten_Strahlungseinfall_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Strahlungseinfall_2.Location = New System.Drawing.Point(15, 160)
        Me.Label_Wintergarten_Strahlungseinfall_2.Name = "Label_Wintergarten_Strahlungseinfall_2"
        Me.Label_Wintergarten_Strahlungseinfall_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Strahlungseinfall_2.TabIndex = 169
        Me.Label_Wintergarten_Strahlungseinfall_2.Text = "Strahlungseinfall"
        Me.Label_Wintergarten_Strahlungseinfall_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Fx
        '
        Me.Text_Wintergarten_Fx.DecimalPlaces = 2
        Me.Text_Wintergarten_Fx.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Fx.Location = New System.Drawing.Point(231, 211)
        Me.Text_Wintergarten_Fx.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Fx.Name = "Text_Wintergarten_Fx"
        Me.Text_Wintergarten_Fx.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wintergarten_Fx.TabIndex = 5
        Me.Text_Wintergarten_Fx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(189, 214)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "[-]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Fx
        '
        Me.Label_Wintergarten_Fx.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Fx.Location = New System.Drawing.Point(15, 212)
        Me.Label_Wintergarten_Fx.Name = "Label_Wintergarten_Fx"
        Me.Label_Wintergarten_Fx.Size = New System.Drawing.Size(216, 16)
        Me.Label_Wintergarten_Fx.TabIndex = 108
        Me.Label_Wintergarten_Fx.Text = "Faktor Fx"
        Me.Label_Wintergarten_Fx.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Abminderungsfaktor_Sohle
        '
        Me.Label_Abminderungsfaktor_Sohle.BackColor = System.Drawing.Color.Transparent
        Me.Label_Abminderungsfaktor_Sohle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abminderungsfaktor_Sohle.Location = New System.Drawing.Point(15, 186)
        Me.Label_Abminderungsfaktor_Sohle.Name = "Label_Abminderungsfaktor_Sohle"
        Me.Label_Abminderungsfaktor_Sohle.Size = New System.Drawing.Size(216, 16)
        Me.Label_Abminderungsfaktor_Sohle.TabIndex = 105
        Me.Label_Abminderungsfaktor_Sohle.Text = "Abminderungsfaktoren Sohle"
        Me.Label_Abminderungsfaktor_Sohle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Rahmenanteil
        '
        Me.Text_Wintergarten_Rahmenanteil.DecimalPlaces = 2
        Me.Text_Wintergarten_Rahmenanteil.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Rahmenanteil.Location = New System.Drawing.Point(231, 133)
        Me.Text_Wintergarten_Rahmenanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Rahmenanteil.Name = "Text_Wintergarten_Rahmenanteil"
        Me.Text_Wintergarten_Rahmenanteil.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wintergarten_Rahmenanteil.TabIndex = 3
        Me.Text_Wintergarten_Rahmenanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(189, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 103
        Me.Label7.Text = "[-]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Rahmenanteil
        '
        Me.Label_Wintergarten_Rahmenanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Rahmenanteil.Location = New System.Drawing.Point(15, 134)
        Me.Label_Wintergarten_Rahmenanteil.Name = "Label_Wintergarten_Rahmenanteil"
        Me.Label_Wintergarten_Rahmenanteil.Size = New System.Drawing.Size(216, 16)
        Me.Label_Wintergarten_Rahmenanteil.TabIndex = 102
        Me.Label_Wintergarten_Rahmenanteil.Text = "Rahmenanteil"
        Me.Label_Wintergarten_Rahmenanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Sonnenschutz
        '
        Me.Text_Wintergarten_Sonnenschutz.DecimalPlaces = 2
        Me.Text_Wintergarten_Sonnenschutz.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Sonnenschutz.Location = New System.Drawing.Point(231, 107)
        Me.Text_Wintergarten_Sonnenschutz.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Sonnenschutz.Name = "Text_Wintergarten_Sonnenschutz"
        Me.Text_Wintergarten_Sonnenschutz.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wintergarten_Sonnenschutz.TabIndex = 2
        Me.Text_Wintergarten_Sonnenschutz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(189, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "[-]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Sonnenschutz
        '
        Me.Label_Wintergarten_Sonnenschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Sonnenschutz.Location = New System.Drawing.Point(15, 108)
        Me.Label_Wintergarten_Sonnenschutz.Name = "Label_Wintergarten_Sonnenschutz"
        Me.Label_Wintergarten_Sonnenschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Wintergarten_Sonnenschutz.TabIndex = 99
        Me.Label_Wintergarten_Sonnenschutz.Text = "Sonnenschutz"
        Me.Label_Wintergarten_Sonnenschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Verschattung
        '
        Me.Text_Wintergarten_Verschattung.DecimalPlaces = 2
        Me.Text_Wintergarten_Verschattung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Verschattung.Location = New System.Drawing.Point(231, 81)
        Me.Text_Wintergarten_Verschattung.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Verschattung.Name = "Text_Wintergarten_Verschattung"
        Me.Text_Wintergarten_Verschattung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wintergarten_Verschattung.TabIndex = 1
        Me.Text_Wintergarten_Verschattung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(189, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "[-]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Verschattung
        '
        Me.Label_Wintergarten_Verschattung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Verschattung.Location = New System.Drawing.Point(15, 82)
        Me.Label_Wintergarten_Verschattung.Name = "Label_Wintergarten_Verschattung"
        Me.Label_Wintergarten_Verschattung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Wintergarten_Verschattung.TabIndex = 96
        Me.Label_Wintergarten_Verschattung.Text = "Verschattung"
        Me.Label_Wintergarten_Verschattung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Energiedurchlassgrad
        '
        Me.Text_Wintergarten_Energiedurchlassgrad.DecimalPlaces = 2
        Me.Text_Wintergarten_Energiedurchlassgrad.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Energiedurchlassgrad.Location = New System.Drawing.Point(231, 29)
        Me.Text_Wintergarten_Energiedurchlassgrad.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Energiedurchlassgrad.Name = "Text_Wintergarten_Energiedurchlassgrad"
        Me.Text_Wintergarten_Energiedurchlassgrad.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wintergarten_Energiedurchlassgrad.TabIndex = 0
        Me.Text_Wintergarten_Energiedurchlassgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(189, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "[-]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Abminderungsfaktor_Fenster
        '
        Me.Label_Abminderungsfaktor_Fenster.BackColor = System.Drawing.Color.Transparent
        Me.Label_Abminderungsfaktor_Fenster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abminderungsfaktor_Fenster.Location = New System.Drawing.Point(15, 56)
        Me.Label_Abminderungsfaktor_Fenster.Name = "Label_Abminderungsfaktor_Fenster"
        Me.Label_Abminderungsfaktor_Fenster.Size = New System.Drawing.Size(216, 16)
        Me.Label_Abminderungsfaktor_Fenster.TabIndex = 82
        Me.Label_Abminderungsfaktor_Fenster.Text = "Abminderungsfaktoren Fenster"
        Me.Label_Abminderungsfaktor_Fenster.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Energiedurchlassgrad
        '
        Me.Label_Wintergarten_Energiedurchlassgrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Energiedurchlassgrad.Location = New System.Drawing.Point(15, 30)
        Me.Label_Wintergarten_Energiedurchlassgrad.Name = "Label_Wintergarten_Energiedurchlassgrad"
        Me.Label_Wintergarten_Energiedurchlassgrad.Size = New System.Drawing.Size(216, 16)
        Me.Label_Wintergarten_Energiedurchlassgrad.TabIndex = 80
        Me.Label_Wintergarten_Energiedurchlassgrad.Text = "Energiedurchlassgrad"
        Me.Label_Wintergarten_Energiedurchlassgrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.ListView_Bauteile)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(574, 399)
        '
        'ListView_Bauteile
        '
        Me.ListView_Bauteile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Bauteile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Bauteile.FullRowSelect = True
        Me.ListView_Bauteile.HideSelection = False
        Me.ListView_Bauteile.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Bauteile.MultiSelect = False
        Me.ListView_Bauteile.Name = "ListView_Bauteile"
        Me.ListView_Bauteile.Size = New System.Drawing.Size(574, 399)
        Me.ListView_Bauteile.TabIndex = 9
        Me.ListView_Bauteile.UseCompatibleStateImageBehavior = False
        Me.ListView_Bauteile.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.ListView_Ergebnisse)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(574, 399)
        '
        'ListView_Ergebnisse
        '
        Me.ListView_Ergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Ergebnisse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Ergebnisse.FullRowSelect = True
        Me.ListView_Ergebnisse.HideSelection = False
        Me.ListView_Ergebnisse.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Ergebnisse.MultiSelect = False
        Me.ListView_Ergebnisse.Name = "ListView_Ergebnisse"
        Me.ListView_Ergebnisse.Size = New System.Drawing.Size(574, 399)
        Me.ListView_Ergebnisse.TabIndex = 10
        Me.ListView_Ergebnisse.UseCompatibleStateImageBehavior = False
        Me.ListView_Ergebnisse.View = System.Windows.Forms.View.Details
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(384, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 11
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl.Size = New System.Drawing.Size(598, 288)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Flat
        Me.UltraTabControl.TabIndex = 10
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Bauteile"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Ergebnisse"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(574, 245)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(564, 268)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(500, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 12
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(283, 15)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 9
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(268, 20)
        Me.Text_Bezeichnung.TabIndex = 8
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 7
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Timer1
        '
        '
        'Form_Bauteil_Wintergarten_Detail_4108
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(622, 523)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Wintergarten_Detail_4108"
        Me.Text = "Form_Bauteil_Wintergarten_Detail_4108"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Wintergarten_Strahlungseinfall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Fx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Rahmenanteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Sonnenschutz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Verschattung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Energiedurchlassgrad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Abminderungsfaktor_Fenster As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Energiedurchlassgrad As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Energiedurchlassgrad As System.Windows.Forms.NumericUpDown
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Text_Wintergarten_Rahmenanteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Rahmenanteil As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Sonnenschutz As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Sonnenschutz As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Verschattung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Verschattung As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Fx As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Fx As System.Windows.Forms.Label
    Friend WithEvents Label_Abminderungsfaktor_Sohle As System.Windows.Forms.Label
    Friend WithEvents ListView_Bauteile As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ListView_Ergebnisse As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Strahlungseinfall As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Strahlungseinfall_2 As System.Windows.Forms.Label
End Class
