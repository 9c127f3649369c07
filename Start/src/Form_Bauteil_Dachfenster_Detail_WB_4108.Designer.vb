<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Dachfenster_Detail_WB_4108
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Berechnungsart = New System.Windows.Forms.ComboBox
        Me.Label_Berechnungsart = New System.Windows.Forms.Label
        Me.Text_Neigung = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label_Neigung = New System.Windows.Forms.Label
        Me.Label_Zuordnung = New System.Windows.Forms.Label
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox
        Me.Label_Nutzungsart = New System.Windows.Forms.Label
        Me.Frame_DIN10077 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Geometrie = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Text_UWert_Abstandshalter = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text_UWert_Rahmen = New System.Windows.Forms.NumericUpDown
        Me.Label_Breite = New System.Windows.Forms.Label
        Me.Text_GWert = New System.Windows.Forms.NumericUpDown
        Me.Label_Hoehe = New System.Windows.Forms.Label
        Me.Text_UWert_Verglasung = New System.Windows.Forms.NumericUpDown
        Me.Text_Rahmendicke = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Text_Anzahl = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown
        Me.Label_Verglasung = New System.Windows.Forms.Label
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown
        Me.Auswahl_Verglasung = New System.Windows.Forms.ComboBox
        Me.Label_Anzahl = New System.Windows.Forms.Label
        Me.Label_Rahmen = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Auswahl_Rahmen = New System.Windows.Forms.ComboBox
        Me.Label_Rahmenbreite = New System.Windows.Forms.Label
        Me.Label_Abstandshalter = New System.Windows.Forms.Label
        Me.Auswahl_Abstandshalter = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label_UWert_Abstandshalter = New System.Windows.Forms.Label
        Me.Label_GWert = New System.Windows.Forms.Label
        Me.Label_UWert_Verglasung = New System.Windows.Forms.Label
        Me.Label_UWert_Rahmen = New System.Windows.Forms.Label
        Me.Frame_Herstellerwerte = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Herstellerwerte_Flaeche = New System.Windows.Forms.Label
        Me.Label_Herstellerwerte_GWert = New System.Windows.Forms.Label
        Me.Label_Herstellerwerte_UWert = New System.Windows.Forms.Label
        Me.Text_Herstellerwerte_GWert = New System.Windows.Forms.NumericUpDown
        Me.Text_Herstellerwerte_UWert = New System.Windows.Forms.NumericUpDown
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Abminderungsfaktor = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Rahmenanteil = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label_Rahmenanteil = New System.Windows.Forms.Label
        Me.Label_Verschattung_Standard = New System.Windows.Forms.Label
        Me.Check_Verschattung_Standard = New System.Windows.Forms.CheckBox
        Me.Auswahl_Sonnenschutz_Art = New System.Windows.Forms.ComboBox
        Me.Label_Seitenwinkel = New System.Windows.Forms.Label
        Me.Label_Horizontwinkel = New System.Windows.Forms.Label
        Me.Label_Seitenwinkel_2 = New System.Windows.Forms.Label
        Me.Label_Ueberhangwinkel = New System.Windows.Forms.Label
        Me.Label_Sonnenschutz_Art = New System.Windows.Forms.Label
        Me.Auswahl_Seitenwinkel = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Auswahl_Horizontwinkel = New System.Windows.Forms.ComboBox
        Me.Label_Ueberhangwinkel_2 = New System.Windows.Forms.Label
        Me.Label_Horizontwinkel_2 = New System.Windows.Forms.Label
        Me.Auswahl_Ueberhangwinkel = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Bauteilnachweis = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Bauteilnachweis = New System.Windows.Forms.ListBox
        Me.Label_Bauteilnachweis = New System.Windows.Forms.Label
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.CheckAktiv = New System.Windows.Forms.CheckBox
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox
        Me.Button_Berechnen = New System.Windows.Forms.Button
        Me.Label_UWert = New System.Windows.Forms.Label
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Label_Flaeche = New System.Windows.Forms.Label
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_DIN10077, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_DIN10077.SuspendLayout()
        CType(Me.Text_UWert_Abstandshalter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Rahmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Verglasung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Rahmendicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Herstellerwerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte.SuspendLayout()
        CType(Me.Text_Herstellerwerte_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Herstellerwerte_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Abminderungsfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Abminderungsfaktor.SuspendLayout()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Bauteilnachweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Bauteilnachweis.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_DIN10077)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Herstellerwerte)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(672, 428)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Berechnungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Berechnungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label21)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Zuordnung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(672, 140)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Berechnungsart
        '
        Me.Auswahl_Berechnungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Berechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Berechnungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Berechnungsart.Location = New System.Drawing.Point(231, 29)
        Me.Auswahl_Berechnungsart.Name = "Auswahl_Berechnungsart"
        Me.Auswahl_Berechnungsart.Size = New System.Drawing.Size(422, 21)
        Me.Auswahl_Berechnungsart.TabIndex = 0
        '
        'Label_Berechnungsart
        '
        Me.Label_Berechnungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechnungsart.Location = New System.Drawing.Point(15, 30)
        Me.Label_Berechnungsart.Name = "Label_Berechnungsart"
        Me.Label_Berechnungsart.Size = New System.Drawing.Size(209, 16)
        Me.Label_Berechnungsart.TabIndex = 155
        Me.Label_Berechnungsart.Text = "Berechnungsart"
        Me.Label_Berechnungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Neigung
        '
        Me.Text_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung.Location = New System.Drawing.Point(231, 110)
        Me.Text_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung.Name = "Text_Neigung"
        Me.Text_Neigung.Size = New System.Drawing.Size(100, 20)
        Me.Text_Neigung.TabIndex = 3
        Me.Text_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(172, 113)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 13)
        Me.Label21.TabIndex = 153
        Me.Label21.Text = "[°]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Neigung
        '
        Me.Label_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung.Location = New System.Drawing.Point(15, 111)
        Me.Label_Neigung.Name = "Label_Neigung"
        Me.Label_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Neigung.TabIndex = 152
        Me.Label_Neigung.Text = "Neigung"
        Me.Label_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Zuordnung
        '
        Me.Label_Zuordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zuordnung.Location = New System.Drawing.Point(16, 84)
        Me.Label_Zuordnung.Name = "Label_Zuordnung"
        Me.Label_Zuordnung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Zuordnung.TabIndex = 101
        Me.Label_Zuordnung.Text = "Zuordnung/Himmelsrichtung"
        Me.Label_Zuordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung
        '
        Me.Auswahl_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung.DropDownHeight = 200
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Himmelsrichtung.IntegralHeight = False
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(231, 83)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(422, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 2
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(231, 56)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(422, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 1
        '
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(15, 57)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(209, 16)
        Me.Label_Nutzungsart.TabIndex = 100
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_DIN10077
        '
        Me.Frame_DIN10077.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Geometrie)
        Me.Frame_DIN10077.Controls.Add(Me.Label20)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label1)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Breite)
        Me.Frame_DIN10077.Controls.Add(Me.Text_GWert)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Hoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Rahmendicke)
        Me.Frame_DIN10077.Controls.Add(Me.Label9)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Anzahl)
        Me.Frame_DIN10077.Controls.Add(Me.Label11)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Hoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Breite)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Anzahl)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label22)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Rahmenbreite)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label18)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label_GWert)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Rahmen)
        Me.Frame_DIN10077.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_DIN10077.Location = New System.Drawing.Point(5, 147)
        Me.Frame_DIN10077.Name = "Frame_DIN10077"
        Me.Frame_DIN10077.Size = New System.Drawing.Size(666, 279)
        Me.Frame_DIN10077.TabIndex = 1
        Me.Frame_DIN10077.Text = "Berechnungsart DIN 10077-1"
        Me.Frame_DIN10077.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label_Geometrie
        '
        Me.Label_Geometrie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Geometrie.Location = New System.Drawing.Point(16, 42)
        Me.Label_Geometrie.Name = "Label_Geometrie"
        Me.Label_Geometrie.Size = New System.Drawing.Size(210, 16)
        Me.Label_Geometrie.TabIndex = 123
        Me.Label_Geometrie.Text = "Geometrie"
        Me.Label_Geometrie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 245)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 20)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "y"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_UWert_Abstandshalter
        '
        Me.Text_UWert_Abstandshalter.DecimalPlaces = 2
        Me.Text_UWert_Abstandshalter.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert_Abstandshalter.Location = New System.Drawing.Point(231, 249)
        Me.Text_UWert_Abstandshalter.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Abstandshalter.Name = "Text_UWert_Abstandshalter"
        Me.Text_UWert_Abstandshalter.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Abstandshalter.TabIndex = 10
        Me.Text_UWert_Abstandshalter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(169, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_UWert_Rahmen
        '
        Me.Text_UWert_Rahmen.DecimalPlaces = 2
        Me.Text_UWert_Rahmen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Rahmen.Location = New System.Drawing.Point(231, 196)
        Me.Text_UWert_Rahmen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Rahmen.Name = "Text_UWert_Rahmen"
        Me.Text_UWert_Rahmen.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Rahmen.TabIndex = 8
        Me.Text_UWert_Rahmen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Breite
        '
        Me.Label_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Breite.Location = New System.Drawing.Point(231, 22)
        Me.Label_Breite.Name = "Label_Breite"
        Me.Label_Breite.Size = New System.Drawing.Size(100, 16)
        Me.Label_Breite.TabIndex = 108
        Me.Label_Breite.Text = "Fensterbreite [m]"
        Me.Label_Breite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_GWert
        '
        Me.Text_GWert.DecimalPlaces = 2
        Me.Text_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_GWert.Location = New System.Drawing.Point(231, 144)
        Me.Text_GWert.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_GWert.Name = "Text_GWert"
        Me.Text_GWert.Size = New System.Drawing.Size(100, 20)
        Me.Text_GWert.TabIndex = 6
        Me.Text_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Hoehe
        '
        Me.Label_Hoehe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hoehe.Location = New System.Drawing.Point(337, 22)
        Me.Label_Hoehe.Name = "Label_Hoehe"
        Me.Label_Hoehe.Size = New System.Drawing.Size(100, 16)
        Me.Label_Hoehe.TabIndex = 111
        Me.Label_Hoehe.Text = "Fensterhöhe [m]"
        Me.Label_Hoehe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_UWert_Verglasung
        '
        Me.Text_UWert_Verglasung.DecimalPlaces = 2
        Me.Text_UWert_Verglasung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Verglasung.Location = New System.Drawing.Point(231, 118)
        Me.Text_UWert_Verglasung.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Verglasung.Name = "Text_UWert_Verglasung"
        Me.Text_UWert_Verglasung.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Verglasung.TabIndex = 5
        Me.Text_UWert_Verglasung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Rahmendicke
        '
        Me.Text_Rahmendicke.DecimalPlaces = 2
        Me.Text_Rahmendicke.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Rahmendicke.Location = New System.Drawing.Point(231, 67)
        Me.Text_Rahmendicke.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Rahmendicke.Name = "Text_Rahmendicke"
        Me.Text_Rahmendicke.Size = New System.Drawing.Size(100, 20)
        Me.Text_Rahmendicke.TabIndex = 3
        Me.Text_Rahmendicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(169, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "[W/(m²K)]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl
        '
        Me.Text_Anzahl.Location = New System.Drawing.Point(443, 42)
        Me.Text_Anzahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl.Name = "Text_Anzahl"
        Me.Text_Anzahl.Size = New System.Drawing.Size(100, 20)
        Me.Text_Anzahl.TabIndex = 2
        Me.Text_Anzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(169, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 119
        Me.Label11.Text = "[-]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Hoehe
        '
        Me.Text_Hoehe.DecimalPlaces = 2
        Me.Text_Hoehe.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Hoehe.Location = New System.Drawing.Point(337, 42)
        Me.Text_Hoehe.Name = "Text_Hoehe"
        Me.Text_Hoehe.Size = New System.Drawing.Size(100, 20)
        Me.Text_Hoehe.TabIndex = 1
        Me.Text_Hoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Verglasung
        '
        Me.Label_Verglasung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verglasung.Location = New System.Drawing.Point(15, 93)
        Me.Label_Verglasung.Name = "Label_Verglasung"
        Me.Label_Verglasung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verglasung.TabIndex = 131
        Me.Label_Verglasung.Text = "Verglasung"
        Me.Label_Verglasung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Breite
        '
        Me.Text_Breite.DecimalPlaces = 2
        Me.Text_Breite.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Breite.Location = New System.Drawing.Point(231, 42)
        Me.Text_Breite.Name = "Text_Breite"
        Me.Text_Breite.Size = New System.Drawing.Size(100, 20)
        Me.Text_Breite.TabIndex = 0
        Me.Text_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Verglasung
        '
        Me.Auswahl_Verglasung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Verglasung.DropDownHeight = 200
        Me.Auswahl_Verglasung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verglasung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verglasung.IntegralHeight = False
        Me.Auswahl_Verglasung.Location = New System.Drawing.Point(231, 92)
        Me.Auswahl_Verglasung.Name = "Auswahl_Verglasung"
        Me.Auswahl_Verglasung.Size = New System.Drawing.Size(416, 21)
        Me.Auswahl_Verglasung.TabIndex = 4
        '
        'Label_Anzahl
        '
        Me.Label_Anzahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl.Location = New System.Drawing.Point(443, 22)
        Me.Label_Anzahl.Name = "Label_Anzahl"
        Me.Label_Anzahl.Size = New System.Drawing.Size(100, 16)
        Me.Label_Anzahl.TabIndex = 144
        Me.Label_Anzahl.Text = "Anzahl  [m]"
        Me.Label_Anzahl.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Rahmen
        '
        Me.Label_Rahmen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmen.Location = New System.Drawing.Point(15, 170)
        Me.Label_Rahmen.Name = "Label_Rahmen"
        Me.Label_Rahmen.Size = New System.Drawing.Size(209, 16)
        Me.Label_Rahmen.TabIndex = 133
        Me.Label_Rahmen.Text = "Rahmen"
        Me.Label_Rahmen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(169, 70)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 142
        Me.Label22.Text = "[m]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Rahmen
        '
        Me.Auswahl_Rahmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Rahmen.DropDownHeight = 200
        Me.Auswahl_Rahmen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Rahmen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Rahmen.IntegralHeight = False
        Me.Auswahl_Rahmen.Location = New System.Drawing.Point(231, 169)
        Me.Auswahl_Rahmen.Name = "Auswahl_Rahmen"
        Me.Auswahl_Rahmen.Size = New System.Drawing.Size(416, 21)
        Me.Auswahl_Rahmen.TabIndex = 7
        '
        'Label_Rahmenbreite
        '
        Me.Label_Rahmenbreite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmenbreite.Location = New System.Drawing.Point(16, 68)
        Me.Label_Rahmenbreite.Name = "Label_Rahmenbreite"
        Me.Label_Rahmenbreite.Size = New System.Drawing.Size(210, 16)
        Me.Label_Rahmenbreite.TabIndex = 141
        Me.Label_Rahmenbreite.Text = "Rahmenbreite"
        Me.Label_Rahmenbreite.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Abstandshalter
        '
        Me.Label_Abstandshalter.BackColor = System.Drawing.Color.Transparent
        Me.Label_Abstandshalter.Location = New System.Drawing.Point(15, 223)
        Me.Label_Abstandshalter.Name = "Label_Abstandshalter"
        Me.Label_Abstandshalter.Size = New System.Drawing.Size(209, 16)
        Me.Label_Abstandshalter.TabIndex = 135
        Me.Label_Abstandshalter.Text = "Abstandshalter (Verglasung-Rahmen)"
        Me.Label_Abstandshalter.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Abstandshalter
        '
        Me.Auswahl_Abstandshalter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Abstandshalter.DropDownHeight = 200
        Me.Auswahl_Abstandshalter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Abstandshalter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Abstandshalter.IntegralHeight = False
        Me.Auswahl_Abstandshalter.Location = New System.Drawing.Point(231, 222)
        Me.Auswahl_Abstandshalter.Name = "Auswahl_Abstandshalter"
        Me.Auswahl_Abstandshalter.Size = New System.Drawing.Size(416, 21)
        Me.Auswahl_Abstandshalter.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(169, 252)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 13)
        Me.Label18.TabIndex = 138
        Me.Label18.Text = "[W/(mK)]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert_Abstandshalter
        '
        Me.Label_UWert_Abstandshalter.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Abstandshalter.Location = New System.Drawing.Point(29, 250)
        Me.Label_UWert_Abstandshalter.Name = "Label_UWert_Abstandshalter"
        Me.Label_UWert_Abstandshalter.Size = New System.Drawing.Size(187, 16)
        Me.Label_UWert_Abstandshalter.TabIndex = 137
        Me.Label_UWert_Abstandshalter.Text = "-Wert Übergang"
        Me.Label_UWert_Abstandshalter.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_GWert
        '
        Me.Label_GWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_GWert.Location = New System.Drawing.Point(15, 144)
        Me.Label_GWert.Name = "Label_GWert"
        Me.Label_GWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_GWert.TabIndex = 102
        Me.Label_GWert.Text = "G-Wert"
        Me.Label_GWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert_Verglasung
        '
        Me.Label_UWert_Verglasung.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Verglasung.Location = New System.Drawing.Point(15, 118)
        Me.Label_UWert_Verglasung.Name = "Label_UWert_Verglasung"
        Me.Label_UWert_Verglasung.Size = New System.Drawing.Size(209, 16)
        Me.Label_UWert_Verglasung.TabIndex = 82
        Me.Label_UWert_Verglasung.Text = "U-Wert Verglasung"
        Me.Label_UWert_Verglasung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert_Rahmen
        '
        Me.Label_UWert_Rahmen.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Rahmen.Location = New System.Drawing.Point(15, 197)
        Me.Label_UWert_Rahmen.Name = "Label_UWert_Rahmen"
        Me.Label_UWert_Rahmen.Size = New System.Drawing.Size(209, 16)
        Me.Label_UWert_Rahmen.TabIndex = 117
        Me.Label_UWert_Rahmen.Text = "U-Wert Rahmen"
        Me.Label_UWert_Rahmen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Herstellerwerte
        '
        Me.Frame_Herstellerwerte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Herstellerwerte.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label2)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label3)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label4)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_Flaeche)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_GWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_UWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_GWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_UWert)
        Me.Frame_Herstellerwerte.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Herstellerwerte.Location = New System.Drawing.Point(0, 146)
        Me.Frame_Herstellerwerte.Name = "Frame_Herstellerwerte"
        Me.Frame_Herstellerwerte.Size = New System.Drawing.Size(672, 279)
        Me.Frame_Herstellerwerte.TabIndex = 0
        Me.Frame_Herstellerwerte.Text = "Herstellerwerte"
        Me.Frame_Herstellerwerte.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.Frame_Herstellerwerte.Visible = False
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(314, 56)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(338, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 2
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(230, 30)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(423, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0!
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(168, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(168, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "[-]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(168, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "[W/(m²K)]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Herstellerwerte_Flaeche
        '
        Me.Label_Herstellerwerte_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_Flaeche.Location = New System.Drawing.Point(15, 30)
        Me.Label_Herstellerwerte_Flaeche.Name = "Label_Herstellerwerte_Flaeche"
        Me.Label_Herstellerwerte_Flaeche.Size = New System.Drawing.Size(210, 16)
        Me.Label_Herstellerwerte_Flaeche.TabIndex = 123
        Me.Label_Herstellerwerte_Flaeche.Text = "Fläche"
        Me.Label_Herstellerwerte_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Herstellerwerte_GWert
        '
        Me.Label_Herstellerwerte_GWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_GWert.Location = New System.Drawing.Point(14, 82)
        Me.Label_Herstellerwerte_GWert.Name = "Label_Herstellerwerte_GWert"
        Me.Label_Herstellerwerte_GWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_Herstellerwerte_GWert.TabIndex = 102
        Me.Label_Herstellerwerte_GWert.Text = "G-Wert"
        Me.Label_Herstellerwerte_GWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Herstellerwerte_UWert
        '
        Me.Label_Herstellerwerte_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_UWert.Location = New System.Drawing.Point(14, 56)
        Me.Label_Herstellerwerte_UWert.Name = "Label_Herstellerwerte_UWert"
        Me.Label_Herstellerwerte_UWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_Herstellerwerte_UWert.TabIndex = 82
        Me.Label_Herstellerwerte_UWert.Text = "U-Wert Gesamt"
        Me.Label_Herstellerwerte_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Herstellerwerte_GWert
        '
        Me.Text_Herstellerwerte_GWert.DecimalPlaces = 2
        Me.Text_Herstellerwerte_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Herstellerwerte_GWert.Location = New System.Drawing.Point(230, 82)
        Me.Text_Herstellerwerte_GWert.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_Herstellerwerte_GWert.Name = "Text_Herstellerwerte_GWert"
        Me.Text_Herstellerwerte_GWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Herstellerwerte_GWert.TabIndex = 3
        Me.Text_Herstellerwerte_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Herstellerwerte_UWert
        '
        Me.Text_Herstellerwerte_UWert.DecimalPlaces = 4
        Me.Text_Herstellerwerte_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Herstellerwerte_UWert.Location = New System.Drawing.Point(230, 56)
        Me.Text_Herstellerwerte_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Herstellerwerte_UWert.Name = "Text_Herstellerwerte_UWert"
        Me.Text_Herstellerwerte_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Herstellerwerte_UWert.TabIndex = 1
        Me.Text_Herstellerwerte_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Abminderungsfaktor)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(672, 428)
        '
        'Frame_Abminderungsfaktor
        '
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Rahmenanteil)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label5)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Rahmenanteil)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Verschattung_Standard)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Check_Verschattung_Standard)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Sonnenschutz_Art)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Seitenwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Horizontwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Seitenwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Ueberhangwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Sonnenschutz_Art)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Seitenwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.PictureBox1)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Horizontwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Ueberhangwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Horizontwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Ueberhangwinkel)
        Me.Frame_Abminderungsfaktor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Abminderungsfaktor.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Abminderungsfaktor.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Abminderungsfaktor.Name = "Frame_Abminderungsfaktor"
        Me.Frame_Abminderungsfaktor.Size = New System.Drawing.Size(672, 428)
        Me.Frame_Abminderungsfaktor.TabIndex = 0
        Me.Frame_Abminderungsfaktor.Text = "Abminderungsfaktoren"
        Me.Frame_Abminderungsfaktor.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Rahmenanteil
        '
        Me.Text_Rahmenanteil.DecimalPlaces = 2
        Me.Text_Rahmenanteil.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Rahmenanteil.Location = New System.Drawing.Point(254, 294)
        Me.Text_Rahmenanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Rahmenanteil.Name = "Text_Rahmenanteil"
        Me.Text_Rahmenanteil.Size = New System.Drawing.Size(100, 20)
        Me.Text_Rahmenanteil.TabIndex = 5
        Me.Text_Rahmenanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Rahmenanteil.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(192, 297)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "[-]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label5.Visible = False
        '
        'Label_Rahmenanteil
        '
        Me.Label_Rahmenanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmenanteil.Location = New System.Drawing.Point(38, 295)
        Me.Label_Rahmenanteil.Name = "Label_Rahmenanteil"
        Me.Label_Rahmenanteil.Size = New System.Drawing.Size(209, 16)
        Me.Label_Rahmenanteil.TabIndex = 133
        Me.Label_Rahmenanteil.Text = "Rahmenanteil"
        Me.Label_Rahmenanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Rahmenanteil.Visible = False
        '
        'Label_Verschattung_Standard
        '
        Me.Label_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschattung_Standard.Location = New System.Drawing.Point(38, 187)
        Me.Label_Verschattung_Standard.Name = "Label_Verschattung_Standard"
        Me.Label_Verschattung_Standard.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verschattung_Standard.TabIndex = 131
        Me.Label_Verschattung_Standard.Text = "Verschattung (Standard)"
        Me.Label_Verschattung_Standard.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verschattung_Standard
        '
        Me.Check_Verschattung_Standard.AutoSize = True
        Me.Check_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verschattung_Standard.Location = New System.Drawing.Point(254, 190)
        Me.Check_Verschattung_Standard.Name = "Check_Verschattung_Standard"
        Me.Check_Verschattung_Standard.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verschattung_Standard.TabIndex = 1
        Me.Check_Verschattung_Standard.UseVisualStyleBackColor = False
        '
        'Auswahl_Sonnenschutz_Art
        '
        Me.Auswahl_Sonnenschutz_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sonnenschutz_Art.DropDownHeight = 250
        Me.Auswahl_Sonnenschutz_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sonnenschutz_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sonnenschutz_Art.IntegralHeight = False
        Me.Auswahl_Sonnenschutz_Art.Location = New System.Drawing.Point(254, 160)
        Me.Auswahl_Sonnenschutz_Art.Name = "Auswahl_Sonnenschutz_Art"
        Me.Auswahl_Sonnenschutz_Art.Size = New System.Drawing.Size(401, 21)
        Me.Auswahl_Sonnenschutz_Art.TabIndex = 0
        '
        'Label_Seitenwinkel
        '
        Me.Label_Seitenwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Seitenwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Seitenwinkel.Location = New System.Drawing.Point(429, 124)
        Me.Label_Seitenwinkel.Name = "Label_Seitenwinkel"
        Me.Label_Seitenwinkel.Size = New System.Drawing.Size(145, 14)
        Me.Label_Seitenwinkel.TabIndex = 106
        Me.Label_Seitenwinkel.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Horizontwinkel
        '
        Me.Label_Horizontwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Horizontwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Horizontwinkel.Location = New System.Drawing.Point(116, 124)
        Me.Label_Horizontwinkel.Name = "Label_Horizontwinkel"
        Me.Label_Horizontwinkel.Size = New System.Drawing.Size(134, 14)
        Me.Label_Horizontwinkel.TabIndex = 105
        Me.Label_Horizontwinkel.Text = "Horizontwinkel"
        Me.Label_Horizontwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Seitenwinkel_2
        '
        Me.Label_Seitenwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seitenwinkel_2.Location = New System.Drawing.Point(38, 268)
        Me.Label_Seitenwinkel_2.Name = "Label_Seitenwinkel_2"
        Me.Label_Seitenwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Seitenwinkel_2.TabIndex = 112
        Me.Label_Seitenwinkel_2.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Ueberhangwinkel
        '
        Me.Label_Ueberhangwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Ueberhangwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ueberhangwinkel.Location = New System.Drawing.Point(270, 124)
        Me.Label_Ueberhangwinkel.Name = "Label_Ueberhangwinkel"
        Me.Label_Ueberhangwinkel.Size = New System.Drawing.Size(146, 14)
        Me.Label_Ueberhangwinkel.TabIndex = 104
        Me.Label_Ueberhangwinkel.Text = "Überhangwinkel"
        Me.Label_Ueberhangwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Sonnenschutz_Art
        '
        Me.Label_Sonnenschutz_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sonnenschutz_Art.Location = New System.Drawing.Point(38, 161)
        Me.Label_Sonnenschutz_Art.Name = "Label_Sonnenschutz_Art"
        Me.Label_Sonnenschutz_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sonnenschutz_Art.TabIndex = 102
        Me.Label_Sonnenschutz_Art.Text = "Sonnenschutzvorrichtung (Art) "
        Me.Label_Sonnenschutz_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Seitenwinkel
        '
        Me.Auswahl_Seitenwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Seitenwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Seitenwinkel.Location = New System.Drawing.Point(254, 267)
        Me.Auswahl_Seitenwinkel.Name = "Auswahl_Seitenwinkel"
        Me.Auswahl_Seitenwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Seitenwinkel.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.Faktoren_Fenster
        Me.PictureBox1.Location = New System.Drawing.Point(17, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(638, 113)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'Auswahl_Horizontwinkel
        '
        Me.Auswahl_Horizontwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Horizontwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Horizontwinkel.Location = New System.Drawing.Point(254, 213)
        Me.Auswahl_Horizontwinkel.Name = "Auswahl_Horizontwinkel"
        Me.Auswahl_Horizontwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Horizontwinkel.TabIndex = 2
        '
        'Label_Ueberhangwinkel_2
        '
        Me.Label_Ueberhangwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ueberhangwinkel_2.Location = New System.Drawing.Point(38, 241)
        Me.Label_Ueberhangwinkel_2.Name = "Label_Ueberhangwinkel_2"
        Me.Label_Ueberhangwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Ueberhangwinkel_2.TabIndex = 110
        Me.Label_Ueberhangwinkel_2.Text = "Überhangwinkel"
        Me.Label_Ueberhangwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Horizontwinkel_2
        '
        Me.Label_Horizontwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Horizontwinkel_2.Location = New System.Drawing.Point(38, 214)
        Me.Label_Horizontwinkel_2.Name = "Label_Horizontwinkel_2"
        Me.Label_Horizontwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Horizontwinkel_2.TabIndex = 108
        Me.Label_Horizontwinkel_2.Text = "Horizontwinkel"
        Me.Label_Horizontwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Ueberhangwinkel
        '
        Me.Auswahl_Ueberhangwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Ueberhangwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Ueberhangwinkel.Location = New System.Drawing.Point(254, 240)
        Me.Auswahl_Ueberhangwinkel.Name = "Auswahl_Ueberhangwinkel"
        Me.Auswahl_Ueberhangwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Ueberhangwinkel.TabIndex = 3
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Bauteilnachweis)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(672, 428)
        '
        'Frame_Bauteilnachweis
        '
        Me.Frame_Bauteilnachweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Bauteilnachweis.Controls.Add(Me.Auswahl_Bauteilnachweis)
        Me.Frame_Bauteilnachweis.Controls.Add(Me.Label_Bauteilnachweis)
        Me.Frame_Bauteilnachweis.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Bauteilnachweis.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Bauteilnachweis.Name = "Frame_Bauteilnachweis"
        Me.Frame_Bauteilnachweis.Size = New System.Drawing.Size(672, 428)
        Me.Frame_Bauteilnachweis.TabIndex = 4
        Me.Frame_Bauteilnachweis.Text = "Bauteilnachweis"
        Me.Frame_Bauteilnachweis.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Bauteilnachweis
        '
        Me.Auswahl_Bauteilnachweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Bauteilnachweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_Bauteilnachweis.FormattingEnabled = True
        Me.Auswahl_Bauteilnachweis.HorizontalScrollbar = True
        Me.Auswahl_Bauteilnachweis.ItemHeight = 16
        Me.Auswahl_Bauteilnachweis.Location = New System.Drawing.Point(26, 47)
        Me.Auswahl_Bauteilnachweis.Name = "Auswahl_Bauteilnachweis"
        Me.Auswahl_Bauteilnachweis.Size = New System.Drawing.Size(621, 356)
        Me.Auswahl_Bauteilnachweis.TabIndex = 119
        '
        'Label_Bauteilnachweis
        '
        Me.Label_Bauteilnachweis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteilnachweis.Location = New System.Drawing.Point(27, 23)
        Me.Label_Bauteilnachweis.Name = "Label_Bauteilnachweis"
        Me.Label_Bauteilnachweis.Size = New System.Drawing.Size(191, 16)
        Me.Label_Bauteilnachweis.TabIndex = 118
        Me.Label_Bauteilnachweis.Text = "Änderung von Außenbauteilen"
        Me.Label_Bauteilnachweis.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(596, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(480, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 3
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(276, 15)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 94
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(364, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(693, 276)
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 100
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(693, 276)
        '
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 526)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 96
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'Button_Berechnen
        '
        Me.Button_Berechnen.Location = New System.Drawing.Point(12, 549)
        Me.Button_Berechnen.Name = "Button_Berechnen"
        Me.Button_Berechnen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Berechnen.TabIndex = 2
        Me.Button_Berechnen.Text = "Berechnen"
        Me.Button_Berechnen.UseVisualStyleBackColor = True
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(284, 556)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(150, 16)
        Me.Label_UWert.TabIndex = 102
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(694, 471)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Abminderungsfaktoren"
        UltraTab3.Key = "BTN"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Bauteilnachweis"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(672, 428)
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(128, 556)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(150, 16)
        Me.Label_Flaeche.TabIndex = 101
        Me.Label_Flaeche.Text = "Fläche [m²]"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Form_Bauteil_Dachfenster_Detail_WB_4108
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(718, 616)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.Button_Berechnen)
        Me.Controls.Add(Me.Label_UWert)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Name = "Form_Bauteil_Dachfenster_Detail_WB_4108"
        Me.Text = "Form_Bauteil_Dachfenster_Detail_4108"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_DIN10077, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_DIN10077.ResumeLayout(False)
        Me.Frame_DIN10077.PerformLayout()
        CType(Me.Text_UWert_Abstandshalter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Rahmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Verglasung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Rahmendicke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Herstellerwerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte.ResumeLayout(False)
        Me.Frame_Herstellerwerte.PerformLayout()
        CType(Me.Text_Herstellerwerte_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Herstellerwerte_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Abminderungsfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Abminderungsfaktor.ResumeLayout(False)
        Me.Frame_Abminderungsfaktor.PerformLayout()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Bauteilnachweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Bauteilnachweis.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Seitenwinkel_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Ueberhangwinkel As System.Windows.Forms.Label
    Friend WithEvents Label_Sonnenschutz_Art As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Berechnungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Berechnungsart As System.Windows.Forms.Label
    Friend WithEvents Text_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label_Neigung As System.Windows.Forms.Label
    Friend WithEvents Label_Zuordnung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Nutzungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Nutzungsart As System.Windows.Forms.Label
    Friend WithEvents Frame_Herstellerwerte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_GWert As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_UWert As System.Windows.Forms.Label
    Friend WithEvents Text_Herstellerwerte_GWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Herstellerwerte_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Frame_DIN10077 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Geometrie As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Text_UWert_Abstandshalter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_UWert_Rahmen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Breite As System.Windows.Forms.Label
    Friend WithEvents Text_GWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Hoehe As System.Windows.Forms.Label
    Friend WithEvents Text_UWert_Verglasung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Rahmendicke As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text_Anzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text_Hoehe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Text_Breite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Auswahl_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Anzahl As System.Windows.Forms.Label
    Friend WithEvents Label_Rahmen As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Rahmen As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Rahmenbreite As System.Windows.Forms.Label
    Friend WithEvents Label_Abstandshalter As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Abstandshalter As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Abstandshalter As System.Windows.Forms.Label
    Friend WithEvents Label_GWert As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Rahmen As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Seitenwinkel As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Auswahl_Horizontwinkel As System.Windows.Forms.ComboBox
    Friend WithEvents Frame_Abminderungsfaktor As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Verschattung_Standard As System.Windows.Forms.Label
    Friend WithEvents Check_Verschattung_Standard As System.Windows.Forms.CheckBox
    Friend WithEvents Auswahl_Sonnenschutz_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Seitenwinkel As System.Windows.Forms.Label
    Friend WithEvents Label_Horizontwinkel As System.Windows.Forms.Label
    Friend WithEvents Label_Ueberhangwinkel_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Horizontwinkel_2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Ueberhangwinkel As System.Windows.Forms.ComboBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Berechnen As System.Windows.Forms.Button
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Text_Rahmenanteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Rahmenanteil As System.Windows.Forms.Label
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Auswahl_Referenzbauteil As System.Windows.Forms.ComboBox
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Bauteilnachweis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Bauteilnachweis As System.Windows.Forms.ListBox
    Friend WithEvents Label_Bauteilnachweis As System.Windows.Forms.Label
End Class
