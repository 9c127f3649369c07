<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_Beleuchtung_Detailwerte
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
		Me.Button_OK = New System.Windows.Forms.Button()
		Me.Button_Abbrechen = New System.Windows.Forms.Button()
		Me.Group_Detailwerte_Beleuchtung = New Infragistics.Win.Misc.UltraGroupBox()
		Me.Label_Beleuchtungskontrollsystemfaktor = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Text_Beleuchtungskontrollsystemfaktor = New System.Windows.Forms.NumericUpDown()
		Me.Label_Tageslichtversorgungsfaktor = New System.Windows.Forms.Label()
		Me.Check_Tageslichtversorgungsfaktor = New System.Windows.Forms.CheckBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label_oben_Tageslichtversorgungsfaktor = New System.Windows.Forms.Label()
		Me.Text_Tageslichtversorgungsfaktor = New System.Windows.Forms.NumericUpDown()
		Me.Label_Tageslichtbereich_AKTL = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Text_Tageslichtbereich_AKTL = New System.Windows.Forms.NumericUpDown()
		Me.Label_Tageslichtbereich_ATL = New System.Windows.Forms.Label()
		Me.Check_Tageslichtbereich = New System.Windows.Forms.CheckBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label_Tageslichtbereich = New System.Windows.Forms.Label()
		Me.Text_Tageslichtbereich_ATL = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Dezember = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Dezember = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_November = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_November = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Oktober = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Oktober = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_September = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_September = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_August = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_August = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Juli = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Juli = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Juni = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Juni = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Mai = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Mai = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_April = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_April = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Maerz = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Maerz = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Februar = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Februar = New System.Windows.Forms.NumericUpDown()
		Me.Label_Nutzenergiebedarf_Januar = New System.Windows.Forms.Label()
		Me.Check_Nutzenergiebedarf = New System.Windows.Forms.CheckBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label_Nutzenergiebedarf = New System.Windows.Forms.Label()
		Me.Text_Nutzenergiebedarf_Januar = New System.Windows.Forms.NumericUpDown()
		CType(Me.Group_Detailwerte_Beleuchtung, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Group_Detailwerte_Beleuchtung.SuspendLayout()
		CType(Me.Text_Beleuchtungskontrollsystemfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Tageslichtversorgungsfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Tageslichtbereich_AKTL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Tageslichtbereich_ATL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Dezember, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_November, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Oktober, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_September, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_August, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Juli, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Juni, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Mai, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_April, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Maerz, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Februar, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text_Nutzenergiebedarf_Januar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Button_OK
		'
		Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_OK.Location = New System.Drawing.Point(468, 12)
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
		Me.Button_Abbrechen.Location = New System.Drawing.Point(352, 12)
		Me.Button_Abbrechen.Name = "Button_Abbrechen"
		Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
		Me.Button_Abbrechen.TabIndex = 1
		Me.Button_Abbrechen.Text = "Abbrechen"
		Me.Button_Abbrechen.UseVisualStyleBackColor = True
		'
		'Group_Detailwerte_Beleuchtung
		'
		Me.Group_Detailwerte_Beleuchtung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Beleuchtungskontrollsystemfaktor)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label6)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Beleuchtungskontrollsystemfaktor)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Tageslichtversorgungsfaktor)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Check_Tageslichtversorgungsfaktor)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label12)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_oben_Tageslichtversorgungsfaktor)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Tageslichtversorgungsfaktor)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Tageslichtbereich_AKTL)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label3)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Tageslichtbereich_AKTL)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Tageslichtbereich_ATL)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Check_Tageslichtbereich)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label8)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Tageslichtbereich)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Tageslichtbereich_ATL)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Dezember)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label23)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Dezember)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_November)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label21)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_November)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Oktober)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label19)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Oktober)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_September)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label17)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_September)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_August)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label15)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_August)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Juli)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label13)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Juli)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Juni)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label11)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Juni)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Mai)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label9)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Mai)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_April)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label7)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_April)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Maerz)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label5)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Maerz)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Februar)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label2)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Februar)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf_Januar)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Check_Nutzenergiebedarf)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label4)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Label_Nutzenergiebedarf)
		Me.Group_Detailwerte_Beleuchtung.Controls.Add(Me.Text_Nutzenergiebedarf_Januar)
		Me.Group_Detailwerte_Beleuchtung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
		Me.Group_Detailwerte_Beleuchtung.Location = New System.Drawing.Point(12, 49)
		Me.Group_Detailwerte_Beleuchtung.Name = "Group_Detailwerte_Beleuchtung"
		Me.Group_Detailwerte_Beleuchtung.Size = New System.Drawing.Size(566, 559)
		Me.Group_Detailwerte_Beleuchtung.TabIndex = 0
		Me.Group_Detailwerte_Beleuchtung.Text = "Detailwerte Beleuchtung"
		Me.Group_Detailwerte_Beleuchtung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'Label_Beleuchtungskontrollsystemfaktor
		'
		Me.Label_Beleuchtungskontrollsystemfaktor.BackColor = System.Drawing.Color.Transparent
		Me.Label_Beleuchtungskontrollsystemfaktor.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Beleuchtungskontrollsystemfaktor.Location = New System.Drawing.Point(23, 172)
		Me.Label_Beleuchtungskontrollsystemfaktor.Name = "Label_Beleuchtungskontrollsystemfaktor"
		Me.Label_Beleuchtungskontrollsystemfaktor.Size = New System.Drawing.Size(221, 16)
		Me.Label_Beleuchtungskontrollsystemfaktor.TabIndex = 172
		Me.Label_Beleuchtungskontrollsystemfaktor.Text = "Faktor Beleuchtungskontrollsystem"
		Me.Label_Beleuchtungskontrollsystemfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label6
		'
		Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label6.Location = New System.Drawing.Point(278, 172)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(56, 16)
		Me.Label6.TabIndex = 171
		Me.Label6.Text = "[-]"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Beleuchtungskontrollsystemfaktor
		'
		Me.Text_Beleuchtungskontrollsystemfaktor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Beleuchtungskontrollsystemfaktor.DecimalPlaces = 2
		Me.Text_Beleuchtungskontrollsystemfaktor.Enabled = False
		Me.Text_Beleuchtungskontrollsystemfaktor.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Beleuchtungskontrollsystemfaktor.Location = New System.Drawing.Point(340, 171)
		Me.Text_Beleuchtungskontrollsystemfaktor.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Beleuchtungskontrollsystemfaktor.Name = "Text_Beleuchtungskontrollsystemfaktor"
		Me.Text_Beleuchtungskontrollsystemfaktor.Size = New System.Drawing.Size(88, 20)
		Me.Text_Beleuchtungskontrollsystemfaktor.TabIndex = 5
		Me.Text_Beleuchtungskontrollsystemfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Beleuchtungskontrollsystemfaktor.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Tageslichtversorgungsfaktor
		'
		Me.Label_Tageslichtversorgungsfaktor.BackColor = System.Drawing.Color.Transparent
		Me.Label_Tageslichtversorgungsfaktor.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Tageslichtversorgungsfaktor.Location = New System.Drawing.Point(23, 146)
		Me.Label_Tageslichtversorgungsfaktor.Name = "Label_Tageslichtversorgungsfaktor"
		Me.Label_Tageslichtversorgungsfaktor.Size = New System.Drawing.Size(221, 16)
		Me.Label_Tageslichtversorgungsfaktor.TabIndex = 170
		Me.Label_Tageslichtversorgungsfaktor.Text = "Tageslichtversorgungsfaktor"
		Me.Label_Tageslichtversorgungsfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Check_Tageslichtversorgungsfaktor
		'
		Me.Check_Tageslichtversorgungsfaktor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Check_Tageslichtversorgungsfaktor.AutoSize = True
		Me.Check_Tageslichtversorgungsfaktor.BackColor = System.Drawing.Color.Transparent
		Me.Check_Tageslichtversorgungsfaktor.Location = New System.Drawing.Point(252, 122)
		Me.Check_Tageslichtversorgungsfaktor.Name = "Check_Tageslichtversorgungsfaktor"
		Me.Check_Tageslichtversorgungsfaktor.Size = New System.Drawing.Size(77, 17)
		Me.Check_Tageslichtversorgungsfaktor.TabIndex = 3
		Me.Check_Tageslichtversorgungsfaktor.Text = "Anwenden"
		Me.Check_Tageslichtversorgungsfaktor.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Check_Tageslichtversorgungsfaktor.UseVisualStyleBackColor = False
		'
		'Label12
		'
		Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label12.Location = New System.Drawing.Point(278, 146)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(56, 16)
		Me.Label12.TabIndex = 169
		Me.Label12.Text = "[-]"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label_oben_Tageslichtversorgungsfaktor
		'
		Me.Label_oben_Tageslichtversorgungsfaktor.BackColor = System.Drawing.Color.Transparent
		Me.Label_oben_Tageslichtversorgungsfaktor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_oben_Tageslichtversorgungsfaktor.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_oben_Tageslichtversorgungsfaktor.Location = New System.Drawing.Point(23, 120)
		Me.Label_oben_Tageslichtversorgungsfaktor.Name = "Label_oben_Tageslichtversorgungsfaktor"
		Me.Label_oben_Tageslichtversorgungsfaktor.Size = New System.Drawing.Size(211, 16)
		Me.Label_oben_Tageslichtversorgungsfaktor.TabIndex = 168
		Me.Label_oben_Tageslichtversorgungsfaktor.Text = "Tageslichtversorgungsfaktor"
		Me.Label_oben_Tageslichtversorgungsfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Tageslichtversorgungsfaktor
		'
		Me.Text_Tageslichtversorgungsfaktor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Tageslichtversorgungsfaktor.DecimalPlaces = 2
		Me.Text_Tageslichtversorgungsfaktor.Enabled = False
		Me.Text_Tageslichtversorgungsfaktor.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Tageslichtversorgungsfaktor.Location = New System.Drawing.Point(340, 145)
		Me.Text_Tageslichtversorgungsfaktor.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Tageslichtversorgungsfaktor.Name = "Text_Tageslichtversorgungsfaktor"
		Me.Text_Tageslichtversorgungsfaktor.Size = New System.Drawing.Size(88, 20)
		Me.Text_Tageslichtversorgungsfaktor.TabIndex = 4
		Me.Text_Tageslichtversorgungsfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Tageslichtversorgungsfaktor.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Tageslichtbereich_AKTL
		'
		Me.Label_Tageslichtbereich_AKTL.BackColor = System.Drawing.Color.Transparent
		Me.Label_Tageslichtbereich_AKTL.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Tageslichtbereich_AKTL.Location = New System.Drawing.Point(23, 82)
		Me.Label_Tageslichtbereich_AKTL.Name = "Label_Tageslichtbereich_AKTL"
		Me.Label_Tageslichtbereich_AKTL.Size = New System.Drawing.Size(221, 16)
		Me.Label_Tageslichtbereich_AKTL.TabIndex = 164
		Me.Label_Tageslichtbereich_AKTL.Text = "Nicht mit Tageslicht versorgter Bereich"
		Me.Label_Tageslichtbereich_AKTL.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label3
		'
		Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label3.Location = New System.Drawing.Point(278, 82)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(56, 16)
		Me.Label3.TabIndex = 163
		Me.Label3.Text = "[m²]"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Tageslichtbereich_AKTL
		'
		Me.Text_Tageslichtbereich_AKTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Tageslichtbereich_AKTL.DecimalPlaces = 2
		Me.Text_Tageslichtbereich_AKTL.Enabled = False
		Me.Text_Tageslichtbereich_AKTL.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Tageslichtbereich_AKTL.Location = New System.Drawing.Point(340, 81)
		Me.Text_Tageslichtbereich_AKTL.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Tageslichtbereich_AKTL.Name = "Text_Tageslichtbereich_AKTL"
		Me.Text_Tageslichtbereich_AKTL.Size = New System.Drawing.Size(88, 20)
		Me.Text_Tageslichtbereich_AKTL.TabIndex = 2
		Me.Text_Tageslichtbereich_AKTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Tageslichtbereich_AKTL.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Tageslichtbereich_ATL
		'
		Me.Label_Tageslichtbereich_ATL.BackColor = System.Drawing.Color.Transparent
		Me.Label_Tageslichtbereich_ATL.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Tageslichtbereich_ATL.Location = New System.Drawing.Point(23, 56)
		Me.Label_Tageslichtbereich_ATL.Name = "Label_Tageslichtbereich_ATL"
		Me.Label_Tageslichtbereich_ATL.Size = New System.Drawing.Size(221, 16)
		Me.Label_Tageslichtbereich_ATL.TabIndex = 162
		Me.Label_Tageslichtbereich_ATL.Text = "Tageslicht versorgter Bereich"
		Me.Label_Tageslichtbereich_ATL.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Check_Tageslichtbereich
		'
		Me.Check_Tageslichtbereich.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Check_Tageslichtbereich.AutoSize = True
		Me.Check_Tageslichtbereich.BackColor = System.Drawing.Color.Transparent
		Me.Check_Tageslichtbereich.Location = New System.Drawing.Point(252, 32)
		Me.Check_Tageslichtbereich.Name = "Check_Tageslichtbereich"
		Me.Check_Tageslichtbereich.Size = New System.Drawing.Size(77, 17)
		Me.Check_Tageslichtbereich.TabIndex = 0
		Me.Check_Tageslichtbereich.Text = "Anwenden"
		Me.Check_Tageslichtbereich.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Check_Tageslichtbereich.UseVisualStyleBackColor = False
		'
		'Label8
		'
		Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label8.Location = New System.Drawing.Point(278, 56)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(56, 16)
		Me.Label8.TabIndex = 161
		Me.Label8.Text = "[m²]"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label_Tageslichtbereich
		'
		Me.Label_Tageslichtbereich.BackColor = System.Drawing.Color.Transparent
		Me.Label_Tageslichtbereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Tageslichtbereich.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Tageslichtbereich.Location = New System.Drawing.Point(23, 30)
		Me.Label_Tageslichtbereich.Name = "Label_Tageslichtbereich"
		Me.Label_Tageslichtbereich.Size = New System.Drawing.Size(211, 16)
		Me.Label_Tageslichtbereich.TabIndex = 160
		Me.Label_Tageslichtbereich.Text = "Tageslichtbereich"
		Me.Label_Tageslichtbereich.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Tageslichtbereich_ATL
		'
		Me.Text_Tageslichtbereich_ATL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Tageslichtbereich_ATL.DecimalPlaces = 2
		Me.Text_Tageslichtbereich_ATL.Enabled = False
		Me.Text_Tageslichtbereich_ATL.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Tageslichtbereich_ATL.Location = New System.Drawing.Point(340, 55)
		Me.Text_Tageslichtbereich_ATL.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Tageslichtbereich_ATL.Name = "Text_Tageslichtbereich_ATL"
		Me.Text_Tageslichtbereich_ATL.Size = New System.Drawing.Size(88, 20)
		Me.Text_Tageslichtbereich_ATL.TabIndex = 1
		Me.Text_Tageslichtbereich_ATL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Tageslichtbereich_ATL.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Dezember
		'
		Me.Label_Nutzenergiebedarf_Dezember.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Dezember.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Dezember.Location = New System.Drawing.Point(23, 525)
		Me.Label_Nutzenergiebedarf_Dezember.Name = "Label_Nutzenergiebedarf_Dezember"
		Me.Label_Nutzenergiebedarf_Dezember.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Dezember.TabIndex = 156
		Me.Label_Nutzenergiebedarf_Dezember.Text = "Dezember"
		Me.Label_Nutzenergiebedarf_Dezember.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label23
		'
		Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label23.Location = New System.Drawing.Point(278, 525)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(56, 16)
		Me.Label23.TabIndex = 155
		Me.Label23.Text = "[kWh]"
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Dezember
		'
		Me.Text_Nutzenergiebedarf_Dezember.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Dezember.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Dezember.Enabled = False
		Me.Text_Nutzenergiebedarf_Dezember.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Dezember.Location = New System.Drawing.Point(340, 524)
		Me.Text_Nutzenergiebedarf_Dezember.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Dezember.Name = "Text_Nutzenergiebedarf_Dezember"
		Me.Text_Nutzenergiebedarf_Dezember.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Dezember.TabIndex = 18
		Me.Text_Nutzenergiebedarf_Dezember.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Dezember.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_November
		'
		Me.Label_Nutzenergiebedarf_November.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_November.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_November.Location = New System.Drawing.Point(23, 499)
		Me.Label_Nutzenergiebedarf_November.Name = "Label_Nutzenergiebedarf_November"
		Me.Label_Nutzenergiebedarf_November.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_November.TabIndex = 153
		Me.Label_Nutzenergiebedarf_November.Text = "November"
		Me.Label_Nutzenergiebedarf_November.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label21
		'
		Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label21.Location = New System.Drawing.Point(278, 499)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(56, 16)
		Me.Label21.TabIndex = 152
		Me.Label21.Text = "[kWh]"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_November
		'
		Me.Text_Nutzenergiebedarf_November.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_November.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_November.Enabled = False
		Me.Text_Nutzenergiebedarf_November.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_November.Location = New System.Drawing.Point(340, 498)
		Me.Text_Nutzenergiebedarf_November.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_November.Name = "Text_Nutzenergiebedarf_November"
		Me.Text_Nutzenergiebedarf_November.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_November.TabIndex = 17
		Me.Text_Nutzenergiebedarf_November.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_November.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Oktober
		'
		Me.Label_Nutzenergiebedarf_Oktober.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Oktober.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Oktober.Location = New System.Drawing.Point(23, 473)
		Me.Label_Nutzenergiebedarf_Oktober.Name = "Label_Nutzenergiebedarf_Oktober"
		Me.Label_Nutzenergiebedarf_Oktober.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Oktober.TabIndex = 150
		Me.Label_Nutzenergiebedarf_Oktober.Text = "Oktober"
		Me.Label_Nutzenergiebedarf_Oktober.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label19
		'
		Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label19.Location = New System.Drawing.Point(278, 473)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(56, 16)
		Me.Label19.TabIndex = 149
		Me.Label19.Text = "[kWh]"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Oktober
		'
		Me.Text_Nutzenergiebedarf_Oktober.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Oktober.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Oktober.Enabled = False
		Me.Text_Nutzenergiebedarf_Oktober.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Oktober.Location = New System.Drawing.Point(340, 472)
		Me.Text_Nutzenergiebedarf_Oktober.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Oktober.Name = "Text_Nutzenergiebedarf_Oktober"
		Me.Text_Nutzenergiebedarf_Oktober.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Oktober.TabIndex = 16
		Me.Text_Nutzenergiebedarf_Oktober.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Oktober.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_September
		'
		Me.Label_Nutzenergiebedarf_September.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_September.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_September.Location = New System.Drawing.Point(23, 447)
		Me.Label_Nutzenergiebedarf_September.Name = "Label_Nutzenergiebedarf_September"
		Me.Label_Nutzenergiebedarf_September.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_September.TabIndex = 147
		Me.Label_Nutzenergiebedarf_September.Text = "September"
		Me.Label_Nutzenergiebedarf_September.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label17
		'
		Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label17.Location = New System.Drawing.Point(278, 447)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(56, 16)
		Me.Label17.TabIndex = 146
		Me.Label17.Text = "[kWh]"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_September
		'
		Me.Text_Nutzenergiebedarf_September.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_September.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_September.Enabled = False
		Me.Text_Nutzenergiebedarf_September.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_September.Location = New System.Drawing.Point(340, 446)
		Me.Text_Nutzenergiebedarf_September.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_September.Name = "Text_Nutzenergiebedarf_September"
		Me.Text_Nutzenergiebedarf_September.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_September.TabIndex = 15
		Me.Text_Nutzenergiebedarf_September.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_September.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_August
		'
		Me.Label_Nutzenergiebedarf_August.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_August.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_August.Location = New System.Drawing.Point(23, 421)
		Me.Label_Nutzenergiebedarf_August.Name = "Label_Nutzenergiebedarf_August"
		Me.Label_Nutzenergiebedarf_August.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_August.TabIndex = 144
		Me.Label_Nutzenergiebedarf_August.Text = "August"
		Me.Label_Nutzenergiebedarf_August.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label15
		'
		Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label15.Location = New System.Drawing.Point(278, 421)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(56, 16)
		Me.Label15.TabIndex = 143
		Me.Label15.Text = "[kWh]"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_August
		'
		Me.Text_Nutzenergiebedarf_August.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_August.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_August.Enabled = False
		Me.Text_Nutzenergiebedarf_August.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_August.Location = New System.Drawing.Point(340, 420)
		Me.Text_Nutzenergiebedarf_August.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_August.Name = "Text_Nutzenergiebedarf_August"
		Me.Text_Nutzenergiebedarf_August.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_August.TabIndex = 14
		Me.Text_Nutzenergiebedarf_August.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_August.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Juli
		'
		Me.Label_Nutzenergiebedarf_Juli.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Juli.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Juli.Location = New System.Drawing.Point(23, 395)
		Me.Label_Nutzenergiebedarf_Juli.Name = "Label_Nutzenergiebedarf_Juli"
		Me.Label_Nutzenergiebedarf_Juli.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Juli.TabIndex = 141
		Me.Label_Nutzenergiebedarf_Juli.Text = "Juli"
		Me.Label_Nutzenergiebedarf_Juli.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label13
		'
		Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label13.Location = New System.Drawing.Point(278, 395)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(56, 16)
		Me.Label13.TabIndex = 140
		Me.Label13.Text = "[kWh]"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Juli
		'
		Me.Text_Nutzenergiebedarf_Juli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Juli.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Juli.Enabled = False
		Me.Text_Nutzenergiebedarf_Juli.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Juli.Location = New System.Drawing.Point(340, 394)
		Me.Text_Nutzenergiebedarf_Juli.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Juli.Name = "Text_Nutzenergiebedarf_Juli"
		Me.Text_Nutzenergiebedarf_Juli.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Juli.TabIndex = 13
		Me.Text_Nutzenergiebedarf_Juli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Juli.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Juni
		'
		Me.Label_Nutzenergiebedarf_Juni.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Juni.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Juni.Location = New System.Drawing.Point(23, 369)
		Me.Label_Nutzenergiebedarf_Juni.Name = "Label_Nutzenergiebedarf_Juni"
		Me.Label_Nutzenergiebedarf_Juni.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Juni.TabIndex = 138
		Me.Label_Nutzenergiebedarf_Juni.Text = "Juni"
		Me.Label_Nutzenergiebedarf_Juni.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label11
		'
		Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label11.Location = New System.Drawing.Point(278, 369)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(56, 16)
		Me.Label11.TabIndex = 137
		Me.Label11.Text = "[kWh]"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Juni
		'
		Me.Text_Nutzenergiebedarf_Juni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Juni.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Juni.Enabled = False
		Me.Text_Nutzenergiebedarf_Juni.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Juni.Location = New System.Drawing.Point(340, 368)
		Me.Text_Nutzenergiebedarf_Juni.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Juni.Name = "Text_Nutzenergiebedarf_Juni"
		Me.Text_Nutzenergiebedarf_Juni.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Juni.TabIndex = 12
		Me.Text_Nutzenergiebedarf_Juni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Juni.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Mai
		'
		Me.Label_Nutzenergiebedarf_Mai.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Mai.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Mai.Location = New System.Drawing.Point(23, 343)
		Me.Label_Nutzenergiebedarf_Mai.Name = "Label_Nutzenergiebedarf_Mai"
		Me.Label_Nutzenergiebedarf_Mai.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Mai.TabIndex = 135
		Me.Label_Nutzenergiebedarf_Mai.Text = "Mai"
		Me.Label_Nutzenergiebedarf_Mai.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label9
		'
		Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label9.Location = New System.Drawing.Point(278, 343)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(56, 16)
		Me.Label9.TabIndex = 134
		Me.Label9.Text = "[kWh]"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Mai
		'
		Me.Text_Nutzenergiebedarf_Mai.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Mai.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Mai.Enabled = False
		Me.Text_Nutzenergiebedarf_Mai.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Mai.Location = New System.Drawing.Point(340, 342)
		Me.Text_Nutzenergiebedarf_Mai.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Mai.Name = "Text_Nutzenergiebedarf_Mai"
		Me.Text_Nutzenergiebedarf_Mai.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Mai.TabIndex = 11
		Me.Text_Nutzenergiebedarf_Mai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Mai.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_April
		'
		Me.Label_Nutzenergiebedarf_April.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_April.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_April.Location = New System.Drawing.Point(23, 317)
		Me.Label_Nutzenergiebedarf_April.Name = "Label_Nutzenergiebedarf_April"
		Me.Label_Nutzenergiebedarf_April.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_April.TabIndex = 132
		Me.Label_Nutzenergiebedarf_April.Text = "April"
		Me.Label_Nutzenergiebedarf_April.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label7
		'
		Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label7.Location = New System.Drawing.Point(278, 317)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(56, 16)
		Me.Label7.TabIndex = 131
		Me.Label7.Text = "[kWh]"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_April
		'
		Me.Text_Nutzenergiebedarf_April.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_April.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_April.Enabled = False
		Me.Text_Nutzenergiebedarf_April.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_April.Location = New System.Drawing.Point(340, 316)
		Me.Text_Nutzenergiebedarf_April.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_April.Name = "Text_Nutzenergiebedarf_April"
		Me.Text_Nutzenergiebedarf_April.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_April.TabIndex = 10
		Me.Text_Nutzenergiebedarf_April.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_April.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Maerz
		'
		Me.Label_Nutzenergiebedarf_Maerz.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Maerz.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Maerz.Location = New System.Drawing.Point(23, 291)
		Me.Label_Nutzenergiebedarf_Maerz.Name = "Label_Nutzenergiebedarf_Maerz"
		Me.Label_Nutzenergiebedarf_Maerz.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Maerz.TabIndex = 129
		Me.Label_Nutzenergiebedarf_Maerz.Text = "März"
		Me.Label_Nutzenergiebedarf_Maerz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label5
		'
		Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label5.Location = New System.Drawing.Point(278, 291)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(56, 16)
		Me.Label5.TabIndex = 128
		Me.Label5.Text = "[kWh]"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Maerz
		'
		Me.Text_Nutzenergiebedarf_Maerz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Maerz.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Maerz.Enabled = False
		Me.Text_Nutzenergiebedarf_Maerz.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Maerz.Location = New System.Drawing.Point(340, 290)
		Me.Text_Nutzenergiebedarf_Maerz.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Maerz.Name = "Text_Nutzenergiebedarf_Maerz"
		Me.Text_Nutzenergiebedarf_Maerz.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Maerz.TabIndex = 9
		Me.Text_Nutzenergiebedarf_Maerz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Maerz.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Februar
		'
		Me.Label_Nutzenergiebedarf_Februar.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Februar.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Februar.Location = New System.Drawing.Point(23, 265)
		Me.Label_Nutzenergiebedarf_Februar.Name = "Label_Nutzenergiebedarf_Februar"
		Me.Label_Nutzenergiebedarf_Februar.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Februar.TabIndex = 126
		Me.Label_Nutzenergiebedarf_Februar.Text = "Februar"
		Me.Label_Nutzenergiebedarf_Februar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label2
		'
		Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label2.Location = New System.Drawing.Point(278, 265)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(56, 16)
		Me.Label2.TabIndex = 125
		Me.Label2.Text = "[kWh]"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Februar
		'
		Me.Text_Nutzenergiebedarf_Februar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Februar.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Februar.Enabled = False
		Me.Text_Nutzenergiebedarf_Februar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Februar.Location = New System.Drawing.Point(340, 264)
		Me.Text_Nutzenergiebedarf_Februar.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Februar.Name = "Text_Nutzenergiebedarf_Februar"
		Me.Text_Nutzenergiebedarf_Februar.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Februar.TabIndex = 8
		Me.Text_Nutzenergiebedarf_Februar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Februar.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label_Nutzenergiebedarf_Januar
		'
		Me.Label_Nutzenergiebedarf_Januar.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf_Januar.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf_Januar.Location = New System.Drawing.Point(23, 239)
		Me.Label_Nutzenergiebedarf_Januar.Name = "Label_Nutzenergiebedarf_Januar"
		Me.Label_Nutzenergiebedarf_Januar.Size = New System.Drawing.Size(137, 16)
		Me.Label_Nutzenergiebedarf_Januar.TabIndex = 123
		Me.Label_Nutzenergiebedarf_Januar.Text = "Januar"
		Me.Label_Nutzenergiebedarf_Januar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Check_Nutzenergiebedarf
		'
		Me.Check_Nutzenergiebedarf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Check_Nutzenergiebedarf.AutoSize = True
		Me.Check_Nutzenergiebedarf.BackColor = System.Drawing.Color.Transparent
		Me.Check_Nutzenergiebedarf.Location = New System.Drawing.Point(252, 215)
		Me.Check_Nutzenergiebedarf.Name = "Check_Nutzenergiebedarf"
		Me.Check_Nutzenergiebedarf.Size = New System.Drawing.Size(77, 17)
		Me.Check_Nutzenergiebedarf.TabIndex = 6
		Me.Check_Nutzenergiebedarf.Text = "Anwenden"
		Me.Check_Nutzenergiebedarf.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Check_Nutzenergiebedarf.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label4.Location = New System.Drawing.Point(278, 239)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(56, 16)
		Me.Label4.TabIndex = 119
		Me.Label4.Text = "[kWh]"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label_Nutzenergiebedarf
		'
		Me.Label_Nutzenergiebedarf.BackColor = System.Drawing.Color.Transparent
		Me.Label_Nutzenergiebedarf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Nutzenergiebedarf.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Nutzenergiebedarf.Location = New System.Drawing.Point(23, 213)
		Me.Label_Nutzenergiebedarf.Name = "Label_Nutzenergiebedarf"
		Me.Label_Nutzenergiebedarf.Size = New System.Drawing.Size(211, 16)
		Me.Label_Nutzenergiebedarf.TabIndex = 118
		Me.Label_Nutzenergiebedarf.Text = "Nutzenergiebedarf"
		Me.Label_Nutzenergiebedarf.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Text_Nutzenergiebedarf_Januar
		'
		Me.Text_Nutzenergiebedarf_Januar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Text_Nutzenergiebedarf_Januar.DecimalPlaces = 2
		Me.Text_Nutzenergiebedarf_Januar.Enabled = False
		Me.Text_Nutzenergiebedarf_Januar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Januar.Location = New System.Drawing.Point(340, 238)
		Me.Text_Nutzenergiebedarf_Januar.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
		Me.Text_Nutzenergiebedarf_Januar.Name = "Text_Nutzenergiebedarf_Januar"
		Me.Text_Nutzenergiebedarf_Januar.Size = New System.Drawing.Size(88, 20)
		Me.Text_Nutzenergiebedarf_Januar.TabIndex = 7
		Me.Text_Nutzenergiebedarf_Januar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text_Nutzenergiebedarf_Januar.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Form_Anlage_Beleuchtung_Detailwerte
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.AliceBlue
		Me.ClientSize = New System.Drawing.Size(588, 620)
		Me.Controls.Add(Me.Button_OK)
		Me.Controls.Add(Me.Button_Abbrechen)
		Me.Controls.Add(Me.Group_Detailwerte_Beleuchtung)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_Anlage_Beleuchtung_Detailwerte"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Form_Anlage_Beleuchtung_Detailwerte"
		CType(Me.Group_Detailwerte_Beleuchtung, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Group_Detailwerte_Beleuchtung.ResumeLayout(False)
		Me.Group_Detailwerte_Beleuchtung.PerformLayout()
		CType(Me.Text_Beleuchtungskontrollsystemfaktor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Tageslichtversorgungsfaktor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Tageslichtbereich_AKTL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Tageslichtbereich_ATL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Dezember, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_November, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Oktober, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_September, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_August, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Juli, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Juni, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Mai, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_April, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Maerz, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Februar, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text_Nutzenergiebedarf_Januar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

    End Sub
	Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
	Friend WithEvents Group_Detailwerte_Beleuchtung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Nutzenergiebedarf_Januar As System.Windows.Forms.Label
    Friend WithEvents Check_Nutzenergiebedarf As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzenergiebedarf As System.Windows.Forms.Label
    Friend WithEvents Text_Nutzenergiebedarf_Januar As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Dezember As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Dezember As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_November As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_November As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Oktober As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Oktober As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_September As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_September As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_August As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_August As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Juli As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Juli As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Juni As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Juni As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Mai As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Mai As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_April As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_April As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Maerz As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Maerz As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Nutzenergiebedarf_Februar As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Text_Nutzenergiebedarf_Februar As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Tageslichtbereich_AKTL As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_Tageslichtbereich_AKTL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Tageslichtbereich_ATL As System.Windows.Forms.Label
    Friend WithEvents Check_Tageslichtbereich As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_Tageslichtbereich As System.Windows.Forms.Label
    Friend WithEvents Text_Tageslichtbereich_ATL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Beleuchtungskontrollsystemfaktor As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text_Beleuchtungskontrollsystemfaktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Tageslichtversorgungsfaktor As System.Windows.Forms.Label
    Friend WithEvents Check_Tageslichtversorgungsfaktor As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label_oben_Tageslichtversorgungsfaktor As System.Windows.Forms.Label
    Friend WithEvents Text_Tageslichtversorgungsfaktor As System.Windows.Forms.NumericUpDown
End Class
