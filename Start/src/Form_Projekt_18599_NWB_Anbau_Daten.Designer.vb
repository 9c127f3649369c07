<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt_18599_NWB_Anbau_Daten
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Raum_Solltemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_Raum_Solltemperatur = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_Nutzflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_Nutzflaeche = New System.Windows.Forms.Label()
        Me.Text_Nettoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Nettogrundflaeche = New System.Windows.Forms.Label()
        Me.Button_Berechnen_Nettovolumen = New System.Windows.Forms.Button()
        Me.Button_Berechnen_Bruttovolumen = New System.Windows.Forms.Button()
        Me.Text_Lueftungsvolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruttovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Sohlenumfang = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruttoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Sohlenumfang = New System.Windows.Forms.Label()
        Me.Check_Flaeche_Volumen = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Lueftungsvolumen = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Volumen = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Nutzflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nettoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftungsvolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Sohlenumfang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruttoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(750, 215)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Label5)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Raum_Solltemperatur)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Raum_Solltemperatur)
        Me.Frame_Allgemeines.Controls.Add(Me.Label3)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label13)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nettoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nettogrundflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Button_Berechnen_Nettovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Button_Berechnen_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Sohlenumfang)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruttoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Sohlenumfang)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Flaeche_Volumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label4)
        Me.Frame_Allgemeines.Controls.Add(Me.Label8)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Volumen)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(750, 215)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_Raum_Solltemperatur
        '
        Me.Auswahl_Raum_Solltemperatur.DropDownHeight = 250
        Me.Auswahl_Raum_Solltemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Raum_Solltemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Raum_Solltemperatur.IntegralHeight = False
        Me.Auswahl_Raum_Solltemperatur.Location = New System.Drawing.Point(239, 181)
        Me.Auswahl_Raum_Solltemperatur.Name = "Auswahl_Raum_Solltemperatur"
        Me.Auswahl_Raum_Solltemperatur.Size = New System.Drawing.Size(434, 21)
        Me.Auswahl_Raum_Solltemperatur.TabIndex = 203
        '
        'Label_Raum_Solltemperatur
        '
        Me.Label_Raum_Solltemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Solltemperatur.Location = New System.Drawing.Point(23, 182)
        Me.Label_Raum_Solltemperatur.Name = "Label_Raum_Solltemperatur"
        Me.Label_Raum_Solltemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Raum_Solltemperatur.TabIndex = 204
        Me.Label_Raum_Solltemperatur.Text = "Raum Solltemperatur"
        Me.Label_Raum_Solltemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(180, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "[m]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nutzflaeche
        '
        Me.Text_Nutzflaeche.DecimalPlaces = 2
        Me.Text_Nutzflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nutzflaeche.Location = New System.Drawing.Point(239, 77)
        Me.Text_Nutzflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nutzflaeche.Name = "Text_Nutzflaeche"
        Me.Text_Nutzflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nutzflaeche.TabIndex = 2
        Me.Text_Nutzflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(180, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 200
        Me.Label13.Text = "[m²]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzflaeche
        '
        Me.Label_Nutzflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzflaeche.Location = New System.Drawing.Point(23, 77)
        Me.Label_Nutzflaeche.Name = "Label_Nutzflaeche"
        Me.Label_Nutzflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzflaeche.TabIndex = 201
        Me.Label_Nutzflaeche.Text = "Nutzfläche"
        Me.Label_Nutzflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nettoflaeche
        '
        Me.Text_Nettoflaeche.DecimalPlaces = 2
        Me.Text_Nettoflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nettoflaeche.Location = New System.Drawing.Point(239, 51)
        Me.Text_Nettoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nettoflaeche.Name = "Text_Nettoflaeche"
        Me.Text_Nettoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nettoflaeche.TabIndex = 1
        Me.Text_Nettoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(180, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nettogrundflaeche
        '
        Me.Label_Nettogrundflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nettogrundflaeche.Location = New System.Drawing.Point(23, 51)
        Me.Label_Nettogrundflaeche.Name = "Label_Nettogrundflaeche"
        Me.Label_Nettogrundflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nettogrundflaeche.TabIndex = 128
        Me.Label_Nettogrundflaeche.Text = "Nettogrundfläche"
        Me.Label_Nettogrundflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Berechnen_Nettovolumen
        '
        Me.Button_Berechnen_Nettovolumen.Location = New System.Drawing.Point(333, 129)
        Me.Button_Berechnen_Nettovolumen.Name = "Button_Berechnen_Nettovolumen"
        Me.Button_Berechnen_Nettovolumen.Size = New System.Drawing.Size(24, 20)
        Me.Button_Berechnen_Nettovolumen.TabIndex = 6
        Me.Button_Berechnen_Nettovolumen.Text = "..."
        Me.Button_Berechnen_Nettovolumen.UseVisualStyleBackColor = True
        '
        'Button_Berechnen_Bruttovolumen
        '
        Me.Button_Berechnen_Bruttovolumen.Location = New System.Drawing.Point(333, 103)
        Me.Button_Berechnen_Bruttovolumen.Name = "Button_Berechnen_Bruttovolumen"
        Me.Button_Berechnen_Bruttovolumen.Size = New System.Drawing.Size(24, 20)
        Me.Button_Berechnen_Bruttovolumen.TabIndex = 5
        Me.Button_Berechnen_Bruttovolumen.Text = "..."
        Me.Button_Berechnen_Bruttovolumen.UseVisualStyleBackColor = True
        '
        'Text_Lueftungsvolumen
        '
        Me.Text_Lueftungsvolumen.DecimalPlaces = 2
        Me.Text_Lueftungsvolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Location = New System.Drawing.Point(239, 129)
        Me.Text_Lueftungsvolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Name = "Text_Lueftungsvolumen"
        Me.Text_Lueftungsvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftungsvolumen.TabIndex = 4
        Me.Text_Lueftungsvolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Bruttovolumen
        '
        Me.Text_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Bruttovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Bruttovolumen.Location = New System.Drawing.Point(239, 103)
        Me.Text_Bruttovolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttovolumen.Name = "Text_Bruttovolumen"
        Me.Text_Bruttovolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttovolumen.TabIndex = 3
        Me.Text_Bruttovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Sohlenumfang
        '
        Me.Text_Sohlenumfang.DecimalPlaces = 2
        Me.Text_Sohlenumfang.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Sohlenumfang.Location = New System.Drawing.Point(239, 155)
        Me.Text_Sohlenumfang.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Sohlenumfang.Name = "Text_Sohlenumfang"
        Me.Text_Sohlenumfang.Size = New System.Drawing.Size(88, 20)
        Me.Text_Sohlenumfang.TabIndex = 17
        Me.Text_Sohlenumfang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Bruttoflaeche
        '
        Me.Text_Bruttoflaeche.DecimalPlaces = 2
        Me.Text_Bruttoflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Bruttoflaeche.Location = New System.Drawing.Point(239, 25)
        Me.Text_Bruttoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttoflaeche.Name = "Text_Bruttoflaeche"
        Me.Text_Bruttoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttoflaeche.TabIndex = 0
        Me.Text_Bruttoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Sohlenumfang
        '
        Me.Label_Sohlenumfang.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sohlenumfang.Location = New System.Drawing.Point(23, 156)
        Me.Label_Sohlenumfang.Name = "Label_Sohlenumfang"
        Me.Label_Sohlenumfang.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sohlenumfang.TabIndex = 115
        Me.Label_Sohlenumfang.Text = "Sohlenumfang"
        Me.Label_Sohlenumfang.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Flaeche_Volumen
        '
        Me.Check_Flaeche_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.Check_Flaeche_Volumen.Location = New System.Drawing.Point(375, 35)
        Me.Check_Flaeche_Volumen.Name = "Check_Flaeche_Volumen"
        Me.Check_Flaeche_Volumen.Size = New System.Drawing.Size(140, 99)
        Me.Check_Flaeche_Volumen.TabIndex = 7
        Me.Check_Flaeche_Volumen.Text = "Fläche und Volumen durch Raumdaten ermitteln."
        Me.Check_Flaeche_Volumen.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(180, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "[m³]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftungsvolumen
        '
        Me.Label_Lueftungsvolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftungsvolumen.Location = New System.Drawing.Point(23, 129)
        Me.Label_Lueftungsvolumen.Name = "Label_Lueftungsvolumen"
        Me.Label_Lueftungsvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftungsvolumen.TabIndex = 93
        Me.Label_Lueftungsvolumen.Text = "Lüftungsvolumen"
        Me.Label_Lueftungsvolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(180, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(180, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "[m³]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(23, 25)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.TabIndex = 87
        Me.Label_Flaeche.Text = "Bruttofläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Volumen
        '
        Me.Label_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Volumen.Location = New System.Drawing.Point(23, 103)
        Me.Label_Volumen.Name = "Label_Volumen"
        Me.Label_Volumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Volumen.TabIndex = 88
        Me.Label_Volumen.Text = "Bruttovolumen"
        Me.Label_Volumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(676, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 20
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(560, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 19
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 21
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(418, 15)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 18
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Enabled = False
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(441, 20)
        Me.Text_Bezeichnung.TabIndex = 17
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(774, 258)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Flat
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl1.TabHeaderAreaAppearance = Appearance1
        Me.UltraTabControl1.TabIndex = 22
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(750, 215)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(333, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(340, 13)
        Me.Label5.TabIndex = 205
        Me.Label5.Text = "Hinweis: Hier ist nur der exponierten Umfang gegen Außenluft gemeint."
        '
        'Form_Projekt_18599_NWB_Anbau_Daten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(798, 561)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Name = "Form_Projekt_18599_NWB_Anbau_Daten"
        Me.Text = "Form_Projekt_18599_NWB_Anbau_Daten"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Nutzflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nettoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftungsvolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Sohlenumfang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruttoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_Nutzflaeche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzflaeche As System.Windows.Forms.Label
    Friend WithEvents Text_Nettoflaeche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Nettogrundflaeche As System.Windows.Forms.Label
    Friend WithEvents Button_Berechnen_Nettovolumen As System.Windows.Forms.Button
    Friend WithEvents Button_Berechnen_Bruttovolumen As System.Windows.Forms.Button
    Friend WithEvents Text_Lueftungsvolumen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Bruttovolumen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Sohlenumfang As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Bruttoflaeche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Sohlenumfang As System.Windows.Forms.Label
    Friend WithEvents Check_Flaeche_Volumen As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Lueftungsvolumen As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Volumen As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Raum_Solltemperatur As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Raum_Solltemperatur As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
