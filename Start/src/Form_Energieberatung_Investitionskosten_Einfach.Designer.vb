<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Energieberatung_Investitionskosten_Einfach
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Investitionskosten_Bauteile = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Umlagekosten = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Umlagekosten = New System.Windows.Forms.NumericUpDown()
        Me.Label_Umlagekosten_1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Keller = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Keller = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Abseite = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Abseite = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Dachfenster = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Dachfenster = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Dach = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Dach = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Decke = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Decke = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Sohle = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Sohle = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Fenster = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Fenster = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Bauteil_Wand = New System.Windows.Forms.Label()
        Me.Text_Bauteil_Wand = New System.Windows.Forms.NumericUpDown()
        Me.Label_Bauteil = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Investitionskosten_Anlagentechnik = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_Anlage_Umlagekosten = New System.Windows.Forms.Label()
        Me.Text_Anlage_Umlagekosten = New System.Windows.Forms.NumericUpDown()
        Me.Label_Umlagekosten_2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label_Anlage_Beleuchtung = New System.Windows.Forms.Label()
        Me.Text_Anlage_Beleuchtung = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label_Anlage_Klima = New System.Windows.Forms.Label()
        Me.Text_Anlage_Klima = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label_Anlage_Lueftung = New System.Windows.Forms.Label()
        Me.Text_Anlage_Lueftung = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label_Anlage_Heizung = New System.Windows.Forms.Label()
        Me.Text_Anlage_Heizung = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label_Anlage_Warmwasser = New System.Windows.Forms.Label()
        Me.Text_Anlage_Warmwasser = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagentechnik = New System.Windows.Forms.Label()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Investitionskosten_Bauteile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Investitionskosten_Bauteile.SuspendLayout()
        CType(Me.Text_Bauteil_Umlagekosten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Keller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Abseite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Dachfenster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Dach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Decke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Sohle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Fenster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bauteil_Wand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Investitionskosten_Anlagentechnik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Investitionskosten_Anlagentechnik.SuspendLayout()
        CType(Me.Text_Anlage_Umlagekosten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlage_Beleuchtung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlage_Klima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlage_Lueftung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlage_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlage_Warmwasser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Investitionskosten_Bauteile)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(646, 334)
        '
        'Group_Investitionskosten_Bauteile
        '
        Me.Group_Investitionskosten_Bauteile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label17)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Umlagekosten)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Umlagekosten)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Umlagekosten_1)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label15)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Keller)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Keller)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label2)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Abseite)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Abseite)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label12)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Dachfenster)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Dachfenster)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label10)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Dach)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Dach)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label8)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Decke)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Decke)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label6)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Sohle)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Sohle)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label4)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Fenster)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Fenster)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label1)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil_Wand)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Text_Bauteil_Wand)
        Me.Group_Investitionskosten_Bauteile.Controls.Add(Me.Label_Bauteil)
        Me.Group_Investitionskosten_Bauteile.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Investitionskosten_Bauteile.Location = New System.Drawing.Point(0, 0)
        Me.Group_Investitionskosten_Bauteile.Name = "Group_Investitionskosten_Bauteile"
        Me.Group_Investitionskosten_Bauteile.Size = New System.Drawing.Size(646, 334)
        Me.Group_Investitionskosten_Bauteile.TabIndex = 0
        Me.Group_Investitionskosten_Bauteile.Text = "Investitionskosten Bauteile"
        Me.Group_Investitionskosten_Bauteile.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(192, 297)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 228
        Me.Label17.Text = "[Euro]"
        '
        'Label_Bauteil_Umlagekosten
        '
        Me.Label_Bauteil_Umlagekosten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Umlagekosten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Umlagekosten.Location = New System.Drawing.Point(23, 295)
        Me.Label_Bauteil_Umlagekosten.Name = "Label_Bauteil_Umlagekosten"
        Me.Label_Bauteil_Umlagekosten.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Umlagekosten.TabIndex = 227
        Me.Label_Bauteil_Umlagekosten.Text = "Bauteile"
        Me.Label_Bauteil_Umlagekosten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Umlagekosten
        '
        Me.Text_Bauteil_Umlagekosten.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Umlagekosten.Location = New System.Drawing.Point(240, 295)
        Me.Text_Bauteil_Umlagekosten.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Umlagekosten.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Umlagekosten.Name = "Text_Bauteil_Umlagekosten"
        Me.Text_Bauteil_Umlagekosten.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Umlagekosten.TabIndex = 8
        Me.Text_Bauteil_Umlagekosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Umlagekosten_1
        '
        Me.Label_Umlagekosten_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Umlagekosten_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Umlagekosten_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Umlagekosten_1.Location = New System.Drawing.Point(23, 269)
        Me.Label_Umlagekosten_1.Name = "Label_Umlagekosten_1"
        Me.Label_Umlagekosten_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_Umlagekosten_1.TabIndex = 225
        Me.Label_Umlagekosten_1.Text = "Umlagekosten:"
        Me.Label_Umlagekosten_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(192, 245)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 224
        Me.Label15.Text = "[Euro]"
        '
        'Label_Bauteil_Keller
        '
        Me.Label_Bauteil_Keller.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Keller.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Keller.Location = New System.Drawing.Point(23, 243)
        Me.Label_Bauteil_Keller.Name = "Label_Bauteil_Keller"
        Me.Label_Bauteil_Keller.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Keller.TabIndex = 223
        Me.Label_Bauteil_Keller.Text = "Kellerbauteil"
        Me.Label_Bauteil_Keller.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Keller
        '
        Me.Text_Bauteil_Keller.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Keller.Location = New System.Drawing.Point(240, 243)
        Me.Text_Bauteil_Keller.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Keller.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Keller.Name = "Text_Bauteil_Keller"
        Me.Text_Bauteil_Keller.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Keller.TabIndex = 7
        Me.Text_Bauteil_Keller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(192, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "[Euro]"
        '
        'Label_Bauteil_Abseite
        '
        Me.Label_Bauteil_Abseite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Abseite.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Abseite.Location = New System.Drawing.Point(23, 217)
        Me.Label_Bauteil_Abseite.Name = "Label_Bauteil_Abseite"
        Me.Label_Bauteil_Abseite.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Abseite.TabIndex = 220
        Me.Label_Bauteil_Abseite.Text = "Abseite"
        Me.Label_Bauteil_Abseite.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Abseite
        '
        Me.Text_Bauteil_Abseite.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Abseite.Location = New System.Drawing.Point(240, 217)
        Me.Text_Bauteil_Abseite.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Abseite.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Abseite.Name = "Text_Bauteil_Abseite"
        Me.Text_Bauteil_Abseite.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Abseite.TabIndex = 6
        Me.Text_Bauteil_Abseite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(192, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 218
        Me.Label12.Text = "[Euro]"
        '
        'Label_Bauteil_Dachfenster
        '
        Me.Label_Bauteil_Dachfenster.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Dachfenster.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Dachfenster.Location = New System.Drawing.Point(23, 191)
        Me.Label_Bauteil_Dachfenster.Name = "Label_Bauteil_Dachfenster"
        Me.Label_Bauteil_Dachfenster.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Dachfenster.TabIndex = 217
        Me.Label_Bauteil_Dachfenster.Text = "Dachfenster"
        Me.Label_Bauteil_Dachfenster.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Dachfenster
        '
        Me.Text_Bauteil_Dachfenster.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Dachfenster.Location = New System.Drawing.Point(240, 191)
        Me.Text_Bauteil_Dachfenster.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Dachfenster.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Dachfenster.Name = "Text_Bauteil_Dachfenster"
        Me.Text_Bauteil_Dachfenster.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Dachfenster.TabIndex = 5
        Me.Text_Bauteil_Dachfenster.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(192, 167)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 215
        Me.Label10.Text = "[Euro]"
        '
        'Label_Bauteil_Dach
        '
        Me.Label_Bauteil_Dach.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Dach.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Dach.Location = New System.Drawing.Point(23, 165)
        Me.Label_Bauteil_Dach.Name = "Label_Bauteil_Dach"
        Me.Label_Bauteil_Dach.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Dach.TabIndex = 214
        Me.Label_Bauteil_Dach.Text = "Dach"
        Me.Label_Bauteil_Dach.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Dach
        '
        Me.Text_Bauteil_Dach.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Dach.Location = New System.Drawing.Point(240, 165)
        Me.Text_Bauteil_Dach.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Dach.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Dach.Name = "Text_Bauteil_Dach"
        Me.Text_Bauteil_Dach.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Dach.TabIndex = 4
        Me.Text_Bauteil_Dach.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(192, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 212
        Me.Label8.Text = "[Euro]"
        '
        'Label_Bauteil_Decke
        '
        Me.Label_Bauteil_Decke.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Decke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Decke.Location = New System.Drawing.Point(23, 139)
        Me.Label_Bauteil_Decke.Name = "Label_Bauteil_Decke"
        Me.Label_Bauteil_Decke.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Decke.TabIndex = 211
        Me.Label_Bauteil_Decke.Text = "Decke"
        Me.Label_Bauteil_Decke.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Decke
        '
        Me.Text_Bauteil_Decke.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Decke.Location = New System.Drawing.Point(240, 139)
        Me.Text_Bauteil_Decke.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Decke.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Decke.Name = "Text_Bauteil_Decke"
        Me.Text_Bauteil_Decke.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Decke.TabIndex = 3
        Me.Text_Bauteil_Decke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(192, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "[Euro]"
        '
        'Label_Bauteil_Sohle
        '
        Me.Label_Bauteil_Sohle.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Sohle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Sohle.Location = New System.Drawing.Point(23, 113)
        Me.Label_Bauteil_Sohle.Name = "Label_Bauteil_Sohle"
        Me.Label_Bauteil_Sohle.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Sohle.TabIndex = 208
        Me.Label_Bauteil_Sohle.Text = "Sohle"
        Me.Label_Bauteil_Sohle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Sohle
        '
        Me.Text_Bauteil_Sohle.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Sohle.Location = New System.Drawing.Point(240, 113)
        Me.Text_Bauteil_Sohle.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Sohle.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Sohle.Name = "Text_Bauteil_Sohle"
        Me.Text_Bauteil_Sohle.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Sohle.TabIndex = 2
        Me.Text_Bauteil_Sohle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(192, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 206
        Me.Label4.Text = "[Euro]"
        '
        'Label_Bauteil_Fenster
        '
        Me.Label_Bauteil_Fenster.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Fenster.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Fenster.Location = New System.Drawing.Point(23, 87)
        Me.Label_Bauteil_Fenster.Name = "Label_Bauteil_Fenster"
        Me.Label_Bauteil_Fenster.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Fenster.TabIndex = 205
        Me.Label_Bauteil_Fenster.Text = "Fenster"
        Me.Label_Bauteil_Fenster.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Fenster
        '
        Me.Text_Bauteil_Fenster.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Fenster.Location = New System.Drawing.Point(240, 87)
        Me.Text_Bauteil_Fenster.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Fenster.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Fenster.Name = "Text_Bauteil_Fenster"
        Me.Text_Bauteil_Fenster.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Fenster.TabIndex = 1
        Me.Text_Bauteil_Fenster.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(192, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "[Euro]"
        '
        'Label_Bauteil_Wand
        '
        Me.Label_Bauteil_Wand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil_Wand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil_Wand.Location = New System.Drawing.Point(23, 61)
        Me.Label_Bauteil_Wand.Name = "Label_Bauteil_Wand"
        Me.Label_Bauteil_Wand.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil_Wand.TabIndex = 202
        Me.Label_Bauteil_Wand.Text = "Wand"
        Me.Label_Bauteil_Wand.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteil_Wand
        '
        Me.Text_Bauteil_Wand.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Bauteil_Wand.Location = New System.Drawing.Point(240, 61)
        Me.Text_Bauteil_Wand.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bauteil_Wand.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Bauteil_Wand.Name = "Text_Bauteil_Wand"
        Me.Text_Bauteil_Wand.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauteil_Wand.TabIndex = 0
        Me.Text_Bauteil_Wand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Bauteil
        '
        Me.Label_Bauteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Bauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteil.Location = New System.Drawing.Point(23, 35)
        Me.Label_Bauteil.Name = "Label_Bauteil"
        Me.Label_Bauteil.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauteil.TabIndex = 123
        Me.Label_Bauteil.Text = "Bauteil:"
        Me.Label_Bauteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Investitionskosten_Anlagentechnik)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(646, 334)
        '
        'Group_Investitionskosten_Anlagentechnik
        '
        Me.Group_Investitionskosten_Anlagentechnik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label20)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlage_Umlagekosten)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Text_Anlage_Umlagekosten)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Umlagekosten_2)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label26)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlage_Beleuchtung)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Text_Anlage_Beleuchtung)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label24)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlage_Klima)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Text_Anlage_Klima)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label23)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlage_Lueftung)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Text_Anlage_Lueftung)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label29)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlage_Heizung)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Text_Anlage_Heizung)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label31)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlage_Warmwasser)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Text_Anlage_Warmwasser)
        Me.Group_Investitionskosten_Anlagentechnik.Controls.Add(Me.Label_Anlagentechnik)
        Me.Group_Investitionskosten_Anlagentechnik.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Investitionskosten_Anlagentechnik.Location = New System.Drawing.Point(0, 0)
        Me.Group_Investitionskosten_Anlagentechnik.Name = "Group_Investitionskosten_Anlagentechnik"
        Me.Group_Investitionskosten_Anlagentechnik.Size = New System.Drawing.Size(646, 334)
        Me.Group_Investitionskosten_Anlagentechnik.TabIndex = 115
        Me.Group_Investitionskosten_Anlagentechnik.Text = "Investitionskosten Anlagentechnik"
        Me.Group_Investitionskosten_Anlagentechnik.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(192, 220)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 244
        Me.Label20.Text = "[Euro]"
        '
        'Label_Anlage_Umlagekosten
        '
        Me.Label_Anlage_Umlagekosten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlage_Umlagekosten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlage_Umlagekosten.Location = New System.Drawing.Point(23, 218)
        Me.Label_Anlage_Umlagekosten.Name = "Label_Anlage_Umlagekosten"
        Me.Label_Anlage_Umlagekosten.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlage_Umlagekosten.TabIndex = 243
        Me.Label_Anlage_Umlagekosten.Text = "Anlagentechnik"
        Me.Label_Anlage_Umlagekosten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlage_Umlagekosten
        '
        Me.Text_Anlage_Umlagekosten.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Anlage_Umlagekosten.Location = New System.Drawing.Point(240, 217)
        Me.Text_Anlage_Umlagekosten.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anlage_Umlagekosten.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Anlage_Umlagekosten.Name = "Text_Anlage_Umlagekosten"
        Me.Text_Anlage_Umlagekosten.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlage_Umlagekosten.TabIndex = 5
        Me.Text_Anlage_Umlagekosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Umlagekosten_2
        '
        Me.Label_Umlagekosten_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Umlagekosten_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Umlagekosten_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Umlagekosten_2.Location = New System.Drawing.Point(23, 192)
        Me.Label_Umlagekosten_2.Name = "Label_Umlagekosten_2"
        Me.Label_Umlagekosten_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_Umlagekosten_2.TabIndex = 241
        Me.Label_Umlagekosten_2.Text = "Umlagekosten:"
        Me.Label_Umlagekosten_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(192, 167)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 13)
        Me.Label26.TabIndex = 240
        Me.Label26.Text = "[Euro]"
        '
        'Label_Anlage_Beleuchtung
        '
        Me.Label_Anlage_Beleuchtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlage_Beleuchtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlage_Beleuchtung.Location = New System.Drawing.Point(23, 165)
        Me.Label_Anlage_Beleuchtung.Name = "Label_Anlage_Beleuchtung"
        Me.Label_Anlage_Beleuchtung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlage_Beleuchtung.TabIndex = 239
        Me.Label_Anlage_Beleuchtung.Text = "Beleuchtung"
        Me.Label_Anlage_Beleuchtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlage_Beleuchtung
        '
        Me.Text_Anlage_Beleuchtung.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Anlage_Beleuchtung.Location = New System.Drawing.Point(240, 165)
        Me.Text_Anlage_Beleuchtung.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anlage_Beleuchtung.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Anlage_Beleuchtung.Name = "Text_Anlage_Beleuchtung"
        Me.Text_Anlage_Beleuchtung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlage_Beleuchtung.TabIndex = 4
        Me.Text_Anlage_Beleuchtung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(192, 141)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 237
        Me.Label24.Text = "[Euro]"
        '
        'Label_Anlage_Klima
        '
        Me.Label_Anlage_Klima.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlage_Klima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlage_Klima.Location = New System.Drawing.Point(23, 139)
        Me.Label_Anlage_Klima.Name = "Label_Anlage_Klima"
        Me.Label_Anlage_Klima.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlage_Klima.TabIndex = 236
        Me.Label_Anlage_Klima.Text = "Klima"
        Me.Label_Anlage_Klima.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlage_Klima
        '
        Me.Text_Anlage_Klima.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Anlage_Klima.Location = New System.Drawing.Point(240, 139)
        Me.Text_Anlage_Klima.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anlage_Klima.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Anlage_Klima.Name = "Text_Anlage_Klima"
        Me.Text_Anlage_Klima.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlage_Klima.TabIndex = 3
        Me.Text_Anlage_Klima.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(192, 115)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 234
        Me.Label23.Text = "[Euro]"
        '
        'Label_Anlage_Lueftung
        '
        Me.Label_Anlage_Lueftung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlage_Lueftung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlage_Lueftung.Location = New System.Drawing.Point(23, 113)
        Me.Label_Anlage_Lueftung.Name = "Label_Anlage_Lueftung"
        Me.Label_Anlage_Lueftung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlage_Lueftung.TabIndex = 233
        Me.Label_Anlage_Lueftung.Text = "Lüftung"
        Me.Label_Anlage_Lueftung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlage_Lueftung
        '
        Me.Text_Anlage_Lueftung.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Anlage_Lueftung.Location = New System.Drawing.Point(240, 113)
        Me.Text_Anlage_Lueftung.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anlage_Lueftung.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Anlage_Lueftung.Name = "Text_Anlage_Lueftung"
        Me.Text_Anlage_Lueftung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlage_Lueftung.TabIndex = 2
        Me.Text_Anlage_Lueftung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(192, 89)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 13)
        Me.Label29.TabIndex = 231
        Me.Label29.Text = "[Euro]"
        '
        'Label_Anlage_Heizung
        '
        Me.Label_Anlage_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlage_Heizung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlage_Heizung.Location = New System.Drawing.Point(23, 87)
        Me.Label_Anlage_Heizung.Name = "Label_Anlage_Heizung"
        Me.Label_Anlage_Heizung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlage_Heizung.TabIndex = 230
        Me.Label_Anlage_Heizung.Text = "Heizung"
        Me.Label_Anlage_Heizung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlage_Heizung
        '
        Me.Text_Anlage_Heizung.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Anlage_Heizung.Location = New System.Drawing.Point(240, 87)
        Me.Text_Anlage_Heizung.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anlage_Heizung.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Anlage_Heizung.Name = "Text_Anlage_Heizung"
        Me.Text_Anlage_Heizung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlage_Heizung.TabIndex = 1
        Me.Text_Anlage_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(192, 63)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 13)
        Me.Label31.TabIndex = 228
        Me.Label31.Text = "[Euro]"
        '
        'Label_Anlage_Warmwasser
        '
        Me.Label_Anlage_Warmwasser.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlage_Warmwasser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlage_Warmwasser.Location = New System.Drawing.Point(23, 61)
        Me.Label_Anlage_Warmwasser.Name = "Label_Anlage_Warmwasser"
        Me.Label_Anlage_Warmwasser.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlage_Warmwasser.TabIndex = 227
        Me.Label_Anlage_Warmwasser.Text = "Warmwasser"
        Me.Label_Anlage_Warmwasser.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlage_Warmwasser
        '
        Me.Text_Anlage_Warmwasser.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Anlage_Warmwasser.Location = New System.Drawing.Point(240, 61)
        Me.Text_Anlage_Warmwasser.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anlage_Warmwasser.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Text_Anlage_Warmwasser.Name = "Text_Anlage_Warmwasser"
        Me.Text_Anlage_Warmwasser.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlage_Warmwasser.TabIndex = 0
        Me.Text_Anlage_Warmwasser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagentechnik
        '
        Me.Label_Anlagentechnik.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagentechnik.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagentechnik.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagentechnik.Location = New System.Drawing.Point(23, 35)
        Me.Label_Anlagentechnik.Name = "Label_Anlagentechnik"
        Me.Label_Anlagentechnik.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagentechnik.TabIndex = 225
        Me.Label_Anlagentechnik.Text = "Anlagentechnik:"
        Me.Label_Anlagentechnik.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Location = New System.Drawing.Point(12, 49)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(668, 377)
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "IK_Bauteile"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Investitionskosten Bauteile"
        UltraTab2.Key = "IK_Anlagentechnik"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "Investitionskosten Anlagentechnik"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2010
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(646, 334)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(646, 369)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(646, 369)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(570, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(454, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_Energieberatung_Investitionskosten_Einfach
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(692, 560)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.TabControl)
        Me.Name = "Form_Energieberatung_Investitionskosten_Einfach"
        Me.Text = "Form_Energieberatung_Investitionskosten"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Investitionskosten_Bauteile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Investitionskosten_Bauteile.ResumeLayout(False)
        Me.Group_Investitionskosten_Bauteile.PerformLayout()
        CType(Me.Text_Bauteil_Umlagekosten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Keller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Abseite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Dachfenster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Dach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Decke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Sohle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Fenster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bauteil_Wand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Investitionskosten_Anlagentechnik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Investitionskosten_Anlagentechnik.ResumeLayout(False)
        Me.Group_Investitionskosten_Anlagentechnik.PerformLayout()
        CType(Me.Text_Anlage_Umlagekosten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlage_Beleuchtung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlage_Klima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlage_Lueftung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlage_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlage_Warmwasser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Investitionskosten_Bauteile As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Bauteil As Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Button_OK As Button
    Friend WithEvents Button_Abbrechen As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents Label_Bauteil_Dachfenster As Label
    Friend WithEvents Text_Bauteil_Dachfenster As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents Label_Bauteil_Dach As Label
    Friend WithEvents Text_Bauteil_Dach As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents Label_Bauteil_Decke As Label
    Friend WithEvents Text_Bauteil_Decke As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Label_Bauteil_Sohle As Label
    Friend WithEvents Text_Bauteil_Sohle As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents Label_Bauteil_Fenster As Label
    Friend WithEvents Text_Bauteil_Fenster As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_Bauteil_Wand As Label
    Friend WithEvents Text_Bauteil_Wand As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents Label_Bauteil_Keller As Label
    Friend WithEvents Text_Bauteil_Keller As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label_Bauteil_Abseite As Label
    Friend WithEvents Text_Bauteil_Abseite As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents Label_Bauteil_Umlagekosten As Label
    Friend WithEvents Text_Bauteil_Umlagekosten As NumericUpDown
    Friend WithEvents Label_Umlagekosten_1 As Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Investitionskosten_Anlagentechnik As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label_Anlage_Umlagekosten As Label
    Friend WithEvents Text_Anlage_Umlagekosten As NumericUpDown
    Friend WithEvents Label_Umlagekosten_2 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label_Anlage_Beleuchtung As Label
    Friend WithEvents Text_Anlage_Beleuchtung As NumericUpDown
    Friend WithEvents Label24 As Label
    Friend WithEvents Label_Anlage_Klima As Label
    Friend WithEvents Text_Anlage_Klima As NumericUpDown
    Friend WithEvents Label23 As Label
    Friend WithEvents Label_Anlage_Lueftung As Label
    Friend WithEvents Text_Anlage_Lueftung As NumericUpDown
    Friend WithEvents Label29 As Label
    Friend WithEvents Label_Anlage_Heizung As Label
    Friend WithEvents Text_Anlage_Heizung As NumericUpDown
    Friend WithEvents Label31 As Label
    Friend WithEvents Label_Anlage_Warmwasser As Label
    Friend WithEvents Text_Anlage_Warmwasser As NumericUpDown
    Friend WithEvents Label_Anlagentechnik As Label
End Class
