<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_TWD_Detail_WB_4108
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Absorptionskoeffizient = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Text_Temperaturdifferenz = New System.Windows.Forms.NumericUpDown
        Me.Label_Temperaturdifferenz = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Text_Abstralungskoeffizient = New System.Windows.Forms.NumericUpDown
        Me.Label_Abstralungskoeffizient = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Text_Absorptionskoeffizient = New System.Windows.Forms.NumericUpDown
        Me.Label_Absorptionskoeffizient = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Text_Energiedurchlassgrad = New System.Windows.Forms.NumericUpDown
        Me.Label_Energiedurchlassgrad = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Text_Formfaktor = New System.Windows.Forms.NumericUpDown
        Me.Label_Formfaktor = New System.Windows.Forms.Label
        Me.Text_Rahmenanteil = New System.Windows.Forms.NumericUpDown
        Me.Label_Rahmenanteil = New System.Windows.Forms.Label
        Me.Text_Emissionsgrad = New System.Windows.Forms.NumericUpDown
        Me.Label_Emissionsgrad = New System.Windows.Forms.Label
        Me.Text_Verschattung = New System.Windows.Forms.NumericUpDown
        Me.Label_Verschattung = New System.Windows.Forms.Label
        Me.Label_Abminderungsfaktor = New System.Windows.Forms.Label
        Me.Text_RSE = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label_RSE = New System.Windows.Forms.Label
        Me.Text_RSI = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label_RSI = New System.Windows.Forms.Label
        Me.Text_Faktor_Fx = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Faktor_Fx = New System.Windows.Forms.Label
        Me.Text_UeWert = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_UeWert = New System.Windows.Forms.Label
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Flaeche = New System.Windows.Forms.Label
        Me.Label_UWert = New System.Windows.Forms.Label
        Me.Label_Himmelsrichtung = New System.Windows.Forms.Label
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.CheckAktiv = New System.Windows.Forms.CheckBox
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Temperaturdifferenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Abstralungskoeffizient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Absorptionskoeffizient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Energiedurchlassgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Formfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Emissionsgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Verschattung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_RSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_RSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Faktor_Fx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UeWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(644, 449)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Absorptionskoeffizient)
        Me.Frame_Allgemeines.Controls.Add(Me.Label19)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Temperaturdifferenz)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Temperaturdifferenz)
        Me.Frame_Allgemeines.Controls.Add(Me.Label17)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Abstralungskoeffizient)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Abstralungskoeffizient)
        Me.Frame_Allgemeines.Controls.Add(Me.Label11)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Absorptionskoeffizient)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Absorptionskoeffizient)
        Me.Frame_Allgemeines.Controls.Add(Me.Label15)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Energiedurchlassgrad)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Energiedurchlassgrad)
        Me.Frame_Allgemeines.Controls.Add(Me.Label10)
        Me.Frame_Allgemeines.Controls.Add(Me.Label12)
        Me.Frame_Allgemeines.Controls.Add(Me.Label13)
        Me.Frame_Allgemeines.Controls.Add(Me.Label14)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Formfaktor)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Formfaktor)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Rahmenanteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Rahmenanteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Emissionsgrad)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Emissionsgrad)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Verschattung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Verschattung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Abminderungsfaktor)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_RSE)
        Me.Frame_Allgemeines.Controls.Add(Me.Label8)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_RSE)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_RSI)
        Me.Frame_Allgemeines.Controls.Add(Me.Label6)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_RSI)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Faktor_Fx)
        Me.Frame_Allgemeines.Controls.Add(Me.Label4)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Faktor_Fx)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UeWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label3)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UeWert)
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Himmelsrichtung)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(644, 449)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Absorptionskoeffizient
        '
        Me.Auswahl_Absorptionskoeffizient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Absorptionskoeffizient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Absorptionskoeffizient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Absorptionskoeffizient.Location = New System.Drawing.Point(315, 212)
        Me.Auswahl_Absorptionskoeffizient.Name = "Auswahl_Absorptionskoeffizient"
        Me.Auswahl_Absorptionskoeffizient.Size = New System.Drawing.Size(310, 21)
        Me.Auswahl_Absorptionskoeffizient.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(178, 345)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 195
        Me.Label19.Text = "[K]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Temperaturdifferenz
        '
        Me.Text_Temperaturdifferenz.DecimalPlaces = 2
        Me.Text_Temperaturdifferenz.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Temperaturdifferenz.Location = New System.Drawing.Point(231, 342)
        Me.Text_Temperaturdifferenz.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_Temperaturdifferenz.Name = "Text_Temperaturdifferenz"
        Me.Text_Temperaturdifferenz.Size = New System.Drawing.Size(78, 20)
        Me.Text_Temperaturdifferenz.TabIndex = 13
        Me.Text_Temperaturdifferenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Temperaturdifferenz
        '
        Me.Label_Temperaturdifferenz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Temperaturdifferenz.Location = New System.Drawing.Point(16, 342)
        Me.Label_Temperaturdifferenz.Name = "Label_Temperaturdifferenz"
        Me.Label_Temperaturdifferenz.Size = New System.Drawing.Size(209, 16)
        Me.Label_Temperaturdifferenz.TabIndex = 194
        Me.Label_Temperaturdifferenz.Text = "Temperaturdiff. (Bauteil/Himmel)"
        Me.Label_Temperaturdifferenz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(178, 319)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 13)
        Me.Label17.TabIndex = 192
        Me.Label17.Text = "[W/(m²K)]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Abstralungskoeffizient
        '
        Me.Text_Abstralungskoeffizient.DecimalPlaces = 2
        Me.Text_Abstralungskoeffizient.Enabled = False
        Me.Text_Abstralungskoeffizient.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Abstralungskoeffizient.Location = New System.Drawing.Point(231, 316)
        Me.Text_Abstralungskoeffizient.Name = "Text_Abstralungskoeffizient"
        Me.Text_Abstralungskoeffizient.Size = New System.Drawing.Size(78, 20)
        Me.Text_Abstralungskoeffizient.TabIndex = 12
        Me.Text_Abstralungskoeffizient.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Abstralungskoeffizient
        '
        Me.Label_Abstralungskoeffizient.BackColor = System.Drawing.Color.Transparent
        Me.Label_Abstralungskoeffizient.Location = New System.Drawing.Point(16, 316)
        Me.Label_Abstralungskoeffizient.Name = "Label_Abstralungskoeffizient"
        Me.Label_Abstralungskoeffizient.Size = New System.Drawing.Size(209, 16)
        Me.Label_Abstralungskoeffizient.TabIndex = 191
        Me.Label_Abstralungskoeffizient.Text = "Abstralungskoeffizient"
        Me.Label_Abstralungskoeffizient.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(178, 215)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 189
        Me.Label11.Text = "[-]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Absorptionskoeffizient
        '
        Me.Text_Absorptionskoeffizient.DecimalPlaces = 2
        Me.Text_Absorptionskoeffizient.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Absorptionskoeffizient.Location = New System.Drawing.Point(231, 212)
        Me.Text_Absorptionskoeffizient.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Absorptionskoeffizient.Name = "Text_Absorptionskoeffizient"
        Me.Text_Absorptionskoeffizient.Size = New System.Drawing.Size(78, 20)
        Me.Text_Absorptionskoeffizient.TabIndex = 7
        Me.Text_Absorptionskoeffizient.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Absorptionskoeffizient
        '
        Me.Label_Absorptionskoeffizient.BackColor = System.Drawing.Color.Transparent
        Me.Label_Absorptionskoeffizient.Location = New System.Drawing.Point(16, 213)
        Me.Label_Absorptionskoeffizient.Name = "Label_Absorptionskoeffizient"
        Me.Label_Absorptionskoeffizient.Size = New System.Drawing.Size(209, 16)
        Me.Label_Absorptionskoeffizient.TabIndex = 188
        Me.Label_Absorptionskoeffizient.Text = "Absorptionskoeffizient"
        Me.Label_Absorptionskoeffizient.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(178, 293)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 186
        Me.Label15.Text = "[-]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Energiedurchlassgrad
        '
        Me.Text_Energiedurchlassgrad.DecimalPlaces = 2
        Me.Text_Energiedurchlassgrad.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Energiedurchlassgrad.Location = New System.Drawing.Point(231, 290)
        Me.Text_Energiedurchlassgrad.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Energiedurchlassgrad.Name = "Text_Energiedurchlassgrad"
        Me.Text_Energiedurchlassgrad.Size = New System.Drawing.Size(78, 20)
        Me.Text_Energiedurchlassgrad.TabIndex = 11
        Me.Text_Energiedurchlassgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Energiedurchlassgrad
        '
        Me.Label_Energiedurchlassgrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energiedurchlassgrad.Location = New System.Drawing.Point(16, 290)
        Me.Label_Energiedurchlassgrad.Name = "Label_Energiedurchlassgrad"
        Me.Label_Energiedurchlassgrad.Size = New System.Drawing.Size(209, 16)
        Me.Label_Energiedurchlassgrad.TabIndex = 185
        Me.Label_Energiedurchlassgrad.Text = "Energiedurchlassgrad"
        Me.Label_Energiedurchlassgrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(178, 267)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 184
        Me.Label10.Text = "[-]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(178, 423)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 183
        Me.Label12.Text = "[-]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(178, 241)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 182
        Me.Label13.Text = "[-]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(178, 397)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 181
        Me.Label14.Text = "[-]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Formfaktor
        '
        Me.Text_Formfaktor.DecimalPlaces = 2
        Me.Text_Formfaktor.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Formfaktor.Location = New System.Drawing.Point(231, 264)
        Me.Text_Formfaktor.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Formfaktor.Name = "Text_Formfaktor"
        Me.Text_Formfaktor.Size = New System.Drawing.Size(78, 20)
        Me.Text_Formfaktor.TabIndex = 10
        Me.Text_Formfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Formfaktor
        '
        Me.Label_Formfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Formfaktor.Location = New System.Drawing.Point(16, 265)
        Me.Label_Formfaktor.Name = "Label_Formfaktor"
        Me.Label_Formfaktor.Size = New System.Drawing.Size(209, 16)
        Me.Label_Formfaktor.TabIndex = 180
        Me.Label_Formfaktor.Text = "Formfaktor (Bauteil/Himmel)"
        Me.Label_Formfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Rahmenanteil
        '
        Me.Text_Rahmenanteil.DecimalPlaces = 2
        Me.Text_Rahmenanteil.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Rahmenanteil.Location = New System.Drawing.Point(231, 420)
        Me.Text_Rahmenanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Rahmenanteil.Name = "Text_Rahmenanteil"
        Me.Text_Rahmenanteil.Size = New System.Drawing.Size(78, 20)
        Me.Text_Rahmenanteil.TabIndex = 15
        Me.Text_Rahmenanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Rahmenanteil
        '
        Me.Label_Rahmenanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmenanteil.Location = New System.Drawing.Point(16, 421)
        Me.Label_Rahmenanteil.Name = "Label_Rahmenanteil"
        Me.Label_Rahmenanteil.Size = New System.Drawing.Size(209, 16)
        Me.Label_Rahmenanteil.TabIndex = 179
        Me.Label_Rahmenanteil.Text = "Rahmenanteil"
        Me.Label_Rahmenanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Emissionsgrad
        '
        Me.Text_Emissionsgrad.DecimalPlaces = 2
        Me.Text_Emissionsgrad.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Emissionsgrad.Location = New System.Drawing.Point(231, 238)
        Me.Text_Emissionsgrad.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Emissionsgrad.Name = "Text_Emissionsgrad"
        Me.Text_Emissionsgrad.Size = New System.Drawing.Size(78, 20)
        Me.Text_Emissionsgrad.TabIndex = 9
        Me.Text_Emissionsgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Emissionsgrad
        '
        Me.Label_Emissionsgrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Emissionsgrad.Location = New System.Drawing.Point(16, 239)
        Me.Label_Emissionsgrad.Name = "Label_Emissionsgrad"
        Me.Label_Emissionsgrad.Size = New System.Drawing.Size(209, 16)
        Me.Label_Emissionsgrad.TabIndex = 178
        Me.Label_Emissionsgrad.Text = "Emissionsgrad"
        Me.Label_Emissionsgrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Verschattung
        '
        Me.Text_Verschattung.DecimalPlaces = 2
        Me.Text_Verschattung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Verschattung.Location = New System.Drawing.Point(231, 394)
        Me.Text_Verschattung.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Verschattung.Name = "Text_Verschattung"
        Me.Text_Verschattung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Verschattung.TabIndex = 14
        Me.Text_Verschattung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Verschattung
        '
        Me.Label_Verschattung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschattung.Location = New System.Drawing.Point(16, 395)
        Me.Label_Verschattung.Name = "Label_Verschattung"
        Me.Label_Verschattung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verschattung.TabIndex = 177
        Me.Label_Verschattung.Text = "Verschattung"
        Me.Label_Verschattung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Abminderungsfaktor
        '
        Me.Label_Abminderungsfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Abminderungsfaktor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Abminderungsfaktor.Location = New System.Drawing.Point(15, 369)
        Me.Label_Abminderungsfaktor.Name = "Label_Abminderungsfaktor"
        Me.Label_Abminderungsfaktor.Size = New System.Drawing.Size(209, 16)
        Me.Label_Abminderungsfaktor.TabIndex = 176
        Me.Label_Abminderungsfaktor.Text = "Abminderungsfaktoren:"
        Me.Label_Abminderungsfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_RSE
        '
        Me.Text_RSE.DecimalPlaces = 2
        Me.Text_RSE.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_RSE.Location = New System.Drawing.Point(231, 186)
        Me.Text_RSE.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_RSE.Name = "Text_RSE"
        Me.Text_RSE.Size = New System.Drawing.Size(78, 20)
        Me.Text_RSE.TabIndex = 6
        Me.Text_RSE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(178, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "[m²K/W]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_RSE
        '
        Me.Label_RSE.BackColor = System.Drawing.Color.Transparent
        Me.Label_RSE.Location = New System.Drawing.Point(15, 187)
        Me.Label_RSE.Name = "Label_RSE"
        Me.Label_RSE.Size = New System.Drawing.Size(216, 16)
        Me.Label_RSE.TabIndex = 102
        Me.Label_RSE.Text = "Rse"
        Me.Label_RSE.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_RSI
        '
        Me.Text_RSI.DecimalPlaces = 2
        Me.Text_RSI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_RSI.Location = New System.Drawing.Point(231, 160)
        Me.Text_RSI.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_RSI.Name = "Text_RSI"
        Me.Text_RSI.Size = New System.Drawing.Size(78, 20)
        Me.Text_RSI.TabIndex = 5
        Me.Text_RSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(178, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 100
        Me.Label6.Text = "[m²K/W]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_RSI
        '
        Me.Label_RSI.BackColor = System.Drawing.Color.Transparent
        Me.Label_RSI.Location = New System.Drawing.Point(15, 161)
        Me.Label_RSI.Name = "Label_RSI"
        Me.Label_RSI.Size = New System.Drawing.Size(216, 16)
        Me.Label_RSI.TabIndex = 99
        Me.Label_RSI.Text = "Rsi"
        Me.Label_RSI.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Faktor_Fx
        '
        Me.Text_Faktor_Fx.DecimalPlaces = 1
        Me.Text_Faktor_Fx.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Faktor_Fx.Location = New System.Drawing.Point(231, 134)
        Me.Text_Faktor_Fx.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Faktor_Fx.Name = "Text_Faktor_Fx"
        Me.Text_Faktor_Fx.Size = New System.Drawing.Size(78, 20)
        Me.Text_Faktor_Fx.TabIndex = 4
        Me.Text_Faktor_Fx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(178, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "[-]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Faktor_Fx
        '
        Me.Label_Faktor_Fx.BackColor = System.Drawing.Color.Transparent
        Me.Label_Faktor_Fx.Location = New System.Drawing.Point(15, 135)
        Me.Label_Faktor_Fx.Name = "Label_Faktor_Fx"
        Me.Label_Faktor_Fx.Size = New System.Drawing.Size(216, 16)
        Me.Label_Faktor_Fx.TabIndex = 96
        Me.Label_Faktor_Fx.Text = "Faktor Fx"
        Me.Label_Faktor_Fx.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_UeWert
        '
        Me.Text_UeWert.DecimalPlaces = 4
        Me.Text_UeWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_UeWert.Location = New System.Drawing.Point(231, 81)
        Me.Text_UeWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UeWert.Name = "Text_UeWert"
        Me.Text_UeWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_UeWert.TabIndex = 2
        Me.Text_UeWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(178, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "[W/(m²K)]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UeWert
        '
        Me.Label_UeWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UeWert.Location = New System.Drawing.Point(15, 82)
        Me.Label_UeWert.Name = "Label_UeWert"
        Me.Label_UeWert.Size = New System.Drawing.Size(216, 16)
        Me.Label_UeWert.TabIndex = 93
        Me.Label_UeWert.Text = "Ue-Wert"
        Me.Label_UeWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(394, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0.0!
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 4
        Me.Text_UWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(231, 55)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Himmelsrichtung
        '
        Me.Auswahl_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(231, 107)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(395, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(178, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(178, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(15, 30)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.TabIndex = 80
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(15, 56)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(216, 16)
        Me.Label_UWert.TabIndex = 82
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Himmelsrichtung
        '
        Me.Label_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Himmelsrichtung.Location = New System.Drawing.Point(15, 107)
        Me.Label_Himmelsrichtung.Name = "Label_Himmelsrichtung"
        Me.Label_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Himmelsrichtung.TabIndex = 87
        Me.Label_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 547)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 11
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl.Size = New System.Drawing.Size(668, 492)
        Me.UltraTabControl.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance2
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(644, 449)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(564, 268)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(644, 166)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(570, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 13
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(454, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 12
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(339, 20)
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(338, 20)
        Me.Text_Bezeichnung.TabIndex = 0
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
        'Form_Bauteil_TWD_Detail_WB_4108
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(692, 590)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_TWD_Detail_4108"
        Me.Text = "Form_Bauteil_TWD_Detail_4108"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Temperaturdifferenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Abstralungskoeffizient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Absorptionskoeffizient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Energiedurchlassgrad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Formfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Emissionsgrad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Verschattung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_RSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_RSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Faktor_Fx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UeWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Auswahl_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents Label_Himmelsrichtung As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_UeWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_UeWert As System.Windows.Forms.Label
    Friend WithEvents Text_RSE As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_RSE As System.Windows.Forms.Label
    Friend WithEvents Text_RSI As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_RSI As System.Windows.Forms.Label
    Friend WithEvents Text_Faktor_Fx As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Faktor_Fx As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Text_Energiedurchlassgrad As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Energiedurchlassgrad As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text_Formfaktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Formfaktor As System.Windows.Forms.Label
    Friend WithEvents Text_Rahmenanteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Rahmenanteil As System.Windows.Forms.Label
    Friend WithEvents Text_Emissionsgrad As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Emissionsgrad As System.Windows.Forms.Label
    Friend WithEvents Text_Verschattung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Verschattung As System.Windows.Forms.Label
    Friend WithEvents Label_Abminderungsfaktor As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text_Absorptionskoeffizient As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Absorptionskoeffizient As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Absorptionskoeffizient As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Text_Temperaturdifferenz As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Temperaturdifferenz As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Text_Abstralungskoeffizient As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Abstralungskoeffizient As System.Windows.Forms.Label
End Class
