<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Sohle_Detail_NWB_18599
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Beleuchtung = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Text_Korrektur_UWert = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Korrektur_UWert = New System.Windows.Forms.Label
        Me.Label_Korrekturflaeche_Hinweis = New System.Windows.Forms.Label
        Me.Text_Korrekturflaeche = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_Korrekturflaeche = New System.Windows.Forms.Label
        Me.Label_Werte_anwenden = New System.Windows.Forms.Label
        Me.Check_Korrekturwerte_anwenden = New System.Windows.Forms.CheckBox
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_UWert = New System.Windows.Forms.Label
        Me.Label_Nutzungsart = New System.Windows.Forms.Label
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox
        Me.Label_Flaeche = New System.Windows.Forms.Label
        Me.Frame_Zone = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Auswahl_Zone2 = New System.Windows.Forms.Label
        Me.Button_Zone_Bauteillage1 = New System.Windows.Forms.RadioButton
        Me.Auswahl_Zone2 = New System.Windows.Forms.ComboBox
        Me.Button_Zone_Bauteillage2 = New System.Windows.Forms.RadioButton
        Me.Label_Auswahl_Zone1 = New System.Windows.Forms.Label
        Me.Auswahl_Zone1 = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Waermedurchlasswiderstand = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende = New System.Windows.Forms.ComboBox
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende = New System.Windows.Forms.Label
        Me.Label_Waermedurchlasswiderstand = New System.Windows.Forms.Label
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung = New System.Windows.Forms.ComboBox
        Me.Label_Waermedurchlasswiderstand_Randdaemmung = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Bodenplattenmass = New Infragistics.Win.Misc.UltraGroupBox
        Me.FormelControl_Umfang_Bodenplattenmass = New Steuerelement_Formelberechnung.FormelControl
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label_Umfang_Bodenplattenmass = New System.Windows.Forms.Label
        Me.FormelControl_Flaeche_Bodenplattenmass = New Steuerelement_Formelberechnung.FormelControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label_Flaeche_Bodenplattenmass = New System.Windows.Forms.Label
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.CheckAktiv = New System.Windows.Forms.CheckBox
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Label8 = New System.Windows.Forms.Label
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Beleuchtung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Beleuchtung.SuspendLayout()
        CType(Me.Text_Korrektur_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Korrekturflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Zone.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Waermedurchlasswiderstand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Waermedurchlasswiderstand.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Bodenplattenmass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Bodenplattenmass.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Beleuchtung)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Zone)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(749, 345)
        '
        'Group_Beleuchtung
        '
        Me.Group_Beleuchtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Beleuchtung.Controls.Add(Me.Label5)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Korrektur_UWert)
        Me.Group_Beleuchtung.Controls.Add(Me.Label4)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Korrektur_UWert)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Korrekturflaeche_Hinweis)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Korrekturflaeche)
        Me.Group_Beleuchtung.Controls.Add(Me.Label3)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Korrekturflaeche)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Werte_anwenden)
        Me.Group_Beleuchtung.Controls.Add(Me.Check_Korrekturwerte_anwenden)
        Me.Group_Beleuchtung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.Group_Beleuchtung.Location = New System.Drawing.Point(0, 118)
        Me.Group_Beleuchtung.Name = "Group_Beleuchtung"
        Me.Group_Beleuchtung.Size = New System.Drawing.Size(729, 110)
        Me.Group_Beleuchtung.TabIndex = 1
        Me.Group_Beleuchtung.Text = "Mittelwert des Wärmedurchgangskoeffizienten"
        Me.Group_Beleuchtung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(315, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(398, 16)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "(Korrekturfläche wird von der Bauteilfläche abgezogen)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Korrektur_UWert
        '
        Me.Text_Korrektur_UWert.DecimalPlaces = 2
        Me.Text_Korrektur_UWert.Enabled = False
        Me.Text_Korrektur_UWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Korrektur_UWert.Location = New System.Drawing.Point(231, 55)
        Me.Text_Korrektur_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Korrektur_UWert.Name = "Text_Korrektur_UWert"
        Me.Text_Korrektur_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Korrektur_UWert.TabIndex = 1
        Me.Text_Korrektur_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(169, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "[W/(m²K)]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Korrektur_UWert
        '
        Me.Label_Korrektur_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Korrektur_UWert.Location = New System.Drawing.Point(15, 56)
        Me.Label_Korrektur_UWert.Name = "Label_Korrektur_UWert"
        Me.Label_Korrektur_UWert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Korrektur_UWert.TabIndex = 99
        Me.Label_Korrektur_UWert.Text = "U-Wert"
        Me.Label_Korrektur_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Korrekturflaeche_Hinweis
        '
        Me.Label_Korrekturflaeche_Hinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Korrekturflaeche_Hinweis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Korrekturflaeche_Hinweis.Location = New System.Drawing.Point(252, 30)
        Me.Label_Korrekturflaeche_Hinweis.Name = "Label_Korrekturflaeche_Hinweis"
        Me.Label_Korrekturflaeche_Hinweis.Size = New System.Drawing.Size(398, 16)
        Me.Label_Korrekturflaeche_Hinweis.TabIndex = 97
        Me.Label_Korrekturflaeche_Hinweis.Text = "(nur für Mittelwert des Wärmedurchgangskoeffizienten)"
        Me.Label_Korrekturflaeche_Hinweis.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Korrekturflaeche
        '
        Me.Text_Korrekturflaeche.DecimalPlaces = 2
        Me.Text_Korrekturflaeche.Enabled = False
        Me.Text_Korrekturflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Korrekturflaeche.Location = New System.Drawing.Point(231, 81)
        Me.Text_Korrekturflaeche.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Korrekturflaeche.Name = "Text_Korrekturflaeche"
        Me.Text_Korrekturflaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Korrekturflaeche.TabIndex = 2
        Me.Text_Korrekturflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(169, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "[m²]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Korrekturflaeche
        '
        Me.Label_Korrekturflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Korrekturflaeche.Location = New System.Drawing.Point(15, 82)
        Me.Label_Korrekturflaeche.Name = "Label_Korrekturflaeche"
        Me.Label_Korrekturflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Korrekturflaeche.TabIndex = 95
        Me.Label_Korrekturflaeche.Text = "Korrekturfläche"
        Me.Label_Korrekturflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Werte_anwenden
        '
        Me.Label_Werte_anwenden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Werte_anwenden.Location = New System.Drawing.Point(15, 30)
        Me.Label_Werte_anwenden.Name = "Label_Werte_anwenden"
        Me.Label_Werte_anwenden.Size = New System.Drawing.Size(209, 16)
        Me.Label_Werte_anwenden.TabIndex = 133
        Me.Label_Werte_anwenden.Text = "Werte anwenden"
        Me.Label_Werte_anwenden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Korrekturwerte_anwenden
        '
        Me.Check_Korrekturwerte_anwenden.AutoSize = True
        Me.Check_Korrekturwerte_anwenden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Korrekturwerte_anwenden.Location = New System.Drawing.Point(231, 33)
        Me.Check_Korrekturwerte_anwenden.Name = "Check_Korrekturwerte_anwenden"
        Me.Check_Korrekturwerte_anwenden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Korrekturwerte_anwenden.TabIndex = 0
        Me.Check_Korrekturwerte_anwenden.UseVisualStyleBackColor = False
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(749, 112)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Flaeche.Margin = New System.Windows.Forms.Padding(4)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(482, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0.0!
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 2
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(231, 55)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(169, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(169, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(15, 81)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(216, 17)
        Me.Label_Nutzungsart.TabIndex = 91
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(231, 81)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(482, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 3
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(315, 55)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(398, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 2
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
        'Frame_Zone
        '
        Me.Frame_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage2)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone1)
        Me.Frame_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.Frame_Zone.Location = New System.Drawing.Point(0, 234)
        Me.Frame_Zone.Name = "Frame_Zone"
        Me.Frame_Zone.Size = New System.Drawing.Size(729, 110)
        Me.Frame_Zone.TabIndex = 2
        Me.Frame_Zone.Text = "Zonenzuordnung"
        Me.Frame_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Auswahl_Zone2
        '
        Me.Label_Auswahl_Zone2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone2.Enabled = False
        Me.Label_Auswahl_Zone2.Location = New System.Drawing.Point(22, 76)
        Me.Label_Auswahl_Zone2.Name = "Label_Auswahl_Zone2"
        Me.Label_Auswahl_Zone2.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone2.TabIndex = 68
        Me.Label_Auswahl_Zone2.Text = "Zone 2"
        Me.Label_Auswahl_Zone2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Zone_Bauteillage1
        '
        Me.Button_Zone_Bauteillage1.AutoSize = True
        Me.Button_Zone_Bauteillage1.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage1.Location = New System.Drawing.Point(25, 30)
        Me.Button_Zone_Bauteillage1.Name = "Button_Zone_Bauteillage1"
        Me.Button_Zone_Bauteillage1.Size = New System.Drawing.Size(174, 17)
        Me.Button_Zone_Bauteillage1.TabIndex = 0
        Me.Button_Zone_Bauteillage1.Text = "Außenbauteil (gegen Außenluft)"
        Me.Button_Zone_Bauteillage1.UseVisualStyleBackColor = False
        '
        'Auswahl_Zone2
        '
        Me.Auswahl_Zone2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone2.Enabled = False
        Me.Auswahl_Zone2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone2.Location = New System.Drawing.Point(112, 80)
        Me.Auswahl_Zone2.Name = "Auswahl_Zone2"
        Me.Auswahl_Zone2.Size = New System.Drawing.Size(584, 21)
        Me.Auswahl_Zone2.TabIndex = 3
        '
        'Button_Zone_Bauteillage2
        '
        Me.Button_Zone_Bauteillage2.AutoSize = True
        Me.Button_Zone_Bauteillage2.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage2.Checked = True
        Me.Button_Zone_Bauteillage2.Location = New System.Drawing.Point(255, 30)
        Me.Button_Zone_Bauteillage2.Name = "Button_Zone_Bauteillage2"
        Me.Button_Zone_Bauteillage2.Size = New System.Drawing.Size(179, 17)
        Me.Button_Zone_Bauteillage2.TabIndex = 1
        Me.Button_Zone_Bauteillage2.TabStop = True
        Me.Button_Zone_Bauteillage2.Text = "Innenbauteil (zwischen 2 Zonen)"
        Me.Button_Zone_Bauteillage2.UseVisualStyleBackColor = False
        '
        'Label_Auswahl_Zone1
        '
        Me.Label_Auswahl_Zone1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone1.Location = New System.Drawing.Point(22, 49)
        Me.Label_Auswahl_Zone1.Name = "Label_Auswahl_Zone1"
        Me.Label_Auswahl_Zone1.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone1.TabIndex = 66
        Me.Label_Auswahl_Zone1.Text = "Zone 1"
        Me.Label_Auswahl_Zone1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zone1
        '
        Me.Auswahl_Zone1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone1.Location = New System.Drawing.Point(112, 53)
        Me.Auswahl_Zone1.Name = "Auswahl_Zone1"
        Me.Auswahl_Zone1.Size = New System.Drawing.Size(585, 21)
        Me.Auswahl_Zone1.TabIndex = 2
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Waermedurchlasswiderstand)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(749, 345)
        '
        'Frame_Waermedurchlasswiderstand
        '
        Me.Frame_Waermedurchlasswiderstand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Label_Waermedurchlasswiderstand)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Label_Waermedurchlasswiderstand_Randdaemmung)
        Me.Frame_Waermedurchlasswiderstand.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.Frame_Waermedurchlasswiderstand.Location = New System.Drawing.Point(0, 3)
        Me.Frame_Waermedurchlasswiderstand.Name = "Frame_Waermedurchlasswiderstand"
        Me.Frame_Waermedurchlasswiderstand.Size = New System.Drawing.Size(749, 342)
        Me.Frame_Waermedurchlasswiderstand.TabIndex = 2
        Me.Frame_Waermedurchlasswiderstand.Text = "Wärmedurchlasswiderstand"
        Me.Frame_Waermedurchlasswiderstand.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende
        '
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.DropDownHeight = 250
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.IntegralHeight = False
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Location = New System.Drawing.Point(261, 83)
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Name = "Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende"
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Size = New System.Drawing.Size(200, 21)
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.TabIndex = 1
        '
        'Label_Waermedurchlasswiderstand_erdberuehrter_Waende
        '
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Location = New System.Drawing.Point(23, 85)
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Name = "Label_Waermedurchlasswiderstand_erdberuehrter_Waende"
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Size = New System.Drawing.Size(232, 16)
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.TabIndex = 120
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Text = "der erdberührten Wände"
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermedurchlasswiderstand
        '
        Me.Label_Waermedurchlasswiderstand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermedurchlasswiderstand.Location = New System.Drawing.Point(23, 31)
        Me.Label_Waermedurchlasswiderstand.Name = "Label_Waermedurchlasswiderstand"
        Me.Label_Waermedurchlasswiderstand.Size = New System.Drawing.Size(533, 16)
        Me.Label_Waermedurchlasswiderstand.TabIndex = 118
        Me.Label_Waermedurchlasswiderstand.Text = "Wärmedurchlasswiderstand"
        Me.Label_Waermedurchlasswiderstand.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermedurchlasswiderstand_Randdaemmung
        '
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.DropDownHeight = 250
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.IntegralHeight = False
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Location = New System.Drawing.Point(261, 56)
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Name = "Auswahl_Waermedurchlasswiderstand_Randdaemmung"
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Size = New System.Drawing.Size(200, 21)
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.TabIndex = 0
        '
        'Label_Waermedurchlasswiderstand_Randdaemmung
        '
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Location = New System.Drawing.Point(23, 58)
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Name = "Label_Waermedurchlasswiderstand_Randdaemmung"
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Size = New System.Drawing.Size(232, 16)
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.TabIndex = 116
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Text = "der zusätzlichen Randdämmung"
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Bodenplattenmass)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(749, 345)
        '
        'Frame_Bodenplattenmass
        '
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label8)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.FormelControl_Umfang_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label6)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label_Umfang_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.FormelControl_Flaeche_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label7)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label_Flaeche_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Bodenplattenmass.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.Frame_Bodenplattenmass.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Bodenplattenmass.Name = "Frame_Bodenplattenmass"
        Me.Frame_Bodenplattenmass.Size = New System.Drawing.Size(749, 345)
        Me.Frame_Bodenplattenmass.TabIndex = 2
        Me.Frame_Bodenplattenmass.Text = "Bodenplattenmaß"
        Me.Frame_Bodenplattenmass.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'FormelControl_Umfang_Bodenplattenmass
        '
        Me.FormelControl_Umfang_Bodenplattenmass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Umfang_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Umfang_Bodenplattenmass.Formel = ""
        Me.FormelControl_Umfang_Bodenplattenmass.Location = New System.Drawing.Point(231, 55)
        Me.FormelControl_Umfang_Bodenplattenmass.Margin = New System.Windows.Forms.Padding(4)
        Me.FormelControl_Umfang_Bodenplattenmass.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Umfang_Bodenplattenmass.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Umfang_Bodenplattenmass.Nachkommastellen = 2.0!
        Me.FormelControl_Umfang_Bodenplattenmass.Name = "FormelControl_Umfang_Bodenplattenmass"
        Me.FormelControl_Umfang_Bodenplattenmass.Size = New System.Drawing.Size(442, 20)
        Me.FormelControl_Umfang_Bodenplattenmass.TabIndex = 1
        Me.FormelControl_Umfang_Bodenplattenmass.Wert = 0.0!
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(169, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "[m]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Umfang_Bodenplattenmass
        '
        Me.Label_Umfang_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Umfang_Bodenplattenmass.Location = New System.Drawing.Point(15, 56)
        Me.Label_Umfang_Bodenplattenmass.Name = "Label_Umfang_Bodenplattenmass"
        Me.Label_Umfang_Bodenplattenmass.Size = New System.Drawing.Size(216, 16)
        Me.Label_Umfang_Bodenplattenmass.TabIndex = 94
        Me.Label_Umfang_Bodenplattenmass.Text = "Umfang"
        Me.Label_Umfang_Bodenplattenmass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Flaeche_Bodenplattenmass
        '
        Me.FormelControl_Flaeche_Bodenplattenmass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_Bodenplattenmass.Formel = ""
        Me.FormelControl_Flaeche_Bodenplattenmass.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Flaeche_Bodenplattenmass.Margin = New System.Windows.Forms.Padding(4)
        Me.FormelControl_Flaeche_Bodenplattenmass.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_Bodenplattenmass.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_Bodenplattenmass.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_Bodenplattenmass.Name = "FormelControl_Flaeche_Bodenplattenmass"
        Me.FormelControl_Flaeche_Bodenplattenmass.Size = New System.Drawing.Size(442, 20)
        Me.FormelControl_Flaeche_Bodenplattenmass.TabIndex = 0
        Me.FormelControl_Flaeche_Bodenplattenmass.Wert = 0.0!
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(169, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "[m²]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche_Bodenplattenmass
        '
        Me.Label_Flaeche_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche_Bodenplattenmass.Location = New System.Drawing.Point(15, 30)
        Me.Label_Flaeche_Bodenplattenmass.Name = "Label_Flaeche_Bodenplattenmass"
        Me.Label_Flaeche_Bodenplattenmass.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche_Bodenplattenmass.TabIndex = 80
        Me.Label_Flaeche_Bodenplattenmass.Text = "Fläche"
        Me.Label_Flaeche_Bodenplattenmass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(675, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(559, 12)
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
        Me.CheckAktiv.Location = New System.Drawing.Point(471, 19)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 1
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(443, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 78
        Me.Label_Bezeichnung.Text = "Bezeichnung"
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
        Me.UltraTabControl.Size = New System.Drawing.Size(773, 388)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.UltraTabControl.TabIndex = 0
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab15.Key = "Allg"
        UltraTab15.TabPage = Me.UltraTabPageControl1
        UltraTab15.Text = "Allgemeines"
        UltraTab18.Key = "RWD"
        UltraTab18.TabPage = Me.UltraTabPageControl2
        UltraTab18.Text = "Wärmedurchlasswiderstand"
        UltraTab18.Visible = False
        UltraTab3.Key = "BP"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Bodeplattenmaß"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab15, UltraTab18, UltraTab3})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(749, 345)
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
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Enabled = False
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(12, 443)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 1
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Borland2005
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(237, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(340, 13)
        Me.Label8.TabIndex = 96
        Me.Label8.Text = "Hinweis: Hier ist nur der exponierten Umfang gegen Außenluft gemeint."
        '
        'Form_Bauteil_Sohle_Detail_NWB_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(797, 510)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Sohle_Detail_NWB_18599"
        Me.Text = "Form_Sohle_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Beleuchtung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Beleuchtung.ResumeLayout(False)
        Me.Group_Beleuchtung.PerformLayout()
        CType(Me.Text_Korrektur_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Korrekturflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Zone.ResumeLayout(False)
        Me.Frame_Zone.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Waermedurchlasswiderstand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Waermedurchlasswiderstand.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Bodenplattenmass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Bodenplattenmass.ResumeLayout(False)
        Me.Frame_Bodenplattenmass.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzungsart As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Nutzungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Referenzbauteil As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Auswahl_Zone2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zone2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Auswahl_Zone1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zone1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Zone_Bauteillage2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Zone_Bauteillage1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Frame_Zone As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Korrekturflaeche_Hinweis As System.Windows.Forms.Label
    Friend WithEvents Text_Korrekturflaeche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Korrekturflaeche As System.Windows.Forms.Label
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Group_Beleuchtung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Korrektur_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Korrektur_UWert As System.Windows.Forms.Label
    Friend WithEvents Label_Werte_anwenden As System.Windows.Forms.Label
    Friend WithEvents Check_Korrekturwerte_anwenden As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Waermedurchlasswiderstand As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Waermedurchlasswiderstand_erdberuehrter_Waende As System.Windows.Forms.Label
    Friend WithEvents Label_Waermedurchlasswiderstand As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Waermedurchlasswiderstand_Randdaemmung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Waermedurchlasswiderstand_Randdaemmung As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Bodenplattenmass As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents FormelControl_Umfang_Bodenplattenmass As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_Umfang_Bodenplattenmass As System.Windows.Forms.Label
    Friend WithEvents FormelControl_Flaeche_Bodenplattenmass As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche_Bodenplattenmass As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
