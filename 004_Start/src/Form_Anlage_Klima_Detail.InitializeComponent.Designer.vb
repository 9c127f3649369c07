Partial Class Form_Anlage_Klima_Detail
    Inherits System.Windows.Forms.Form

    'Erstellt die Steuerelemente, hängt sie in ihre Register und Gruppen und legt sie zeilenweise an
    '(Beschriftung links, Auswahl- oder Eingabefeld rechts, dahinter Einheit und Vorgabewert).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label_Erzeuger_Zone = Neu(New System.Windows.Forms.Label(), "Label_Erzeuger_Zone")
        Me.Auswahl_Baujahr = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Baujahr")
        Me.Label_Baujahr = Neu(New System.Windows.Forms.Label(), "Label_Baujahr")
        Me.Auswahl_Betriebsart_Pumpen = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Betriebsart_Pumpen")
        Me.Label_Betriebsart_Pumpen = Neu(New System.Windows.Forms.Label(), "Label_Betriebsart_Pumpen")
        Me.Auswahl_Betriebszeit_Pumpen = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Betriebszeit_Pumpen")
        Me.Label_Betriebszeit_Pumpen = Neu(New System.Windows.Forms.Label(), "Label_Betriebszeit_Pumpen")
        Me.Auswahl_Kreislauf_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kreislauf_Direkt")
        Me.Label_Kreislauf_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Kreislauf_Direkt")
        Me.Auswahl_Kreislauf_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kreislauf_Indirekt")
        Me.Label_Kreislauf_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Kreislauf_Indirekt")
        Me.Auswahl_Pumpe_Neu_Altbau = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Pumpe_Neu_Altbau")
        Me.Label_Pumpe_Neu_Altbau = Neu(New System.Windows.Forms.Label(), "Label_Pumpe_Neu_Altbau")
        Me.Auswahl_Hydraulische_Entkopplung = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Hydraulische_Entkopplung")
        Me.Label_Hydraulische_Entkopplung = Neu(New System.Windows.Forms.Label(), "Label_Hydraulische_Entkopplung")
        Me.Auswahl_Ueberstromeinrichtung = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Ueberstromeinrichtung")
        Me.Label_Ueberstromeinrichtung = Neu(New System.Windows.Forms.Label(), "Label_Ueberstromeinrichtung")
        Me.Auswahl_Hydraulischer_Abgleich = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Hydraulischer_Abgleich")
        Me.Label_Hydraulischer_Abgleich = Neu(New System.Windows.Forms.Label(), "Label_Hydraulischer_Abgleich")
        Me.Auswahl_Adaption_Pumpen = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Adaption_Pumpen")
        Me.Label_Adaption_Pumpen = Neu(New System.Windows.Forms.Label(), "Label_Adaption_Pumpen")
        Me.UltraTabPageControl6 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabPageControl(), "UltraTabPageControl6")
        Me.Frame_Druckverluste = Neu(New Infragistics.Win.Misc.UltraGroupBox(), "Frame_Druckverluste")
        Me.Auswahl_Druckverluste_Regelventile = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Regelventile")
        Me.Label_Druckverluste_Regelventile = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Regelventile")
        Me.Auswahl_Druckverluste_Ventile = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Ventile")
        Me.Label_Druckverluste_Ventile = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Ventile")
        Me.Auswahl_Druckverluste_Kuehlturm = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Kuehlturm")
        Me.Label_Druckverluste_Kuehlturm = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Kuehlturm")
        Me.Auswahl_Druckverluste_Uebergabeart = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Uebergabeart")
        Me.Label_Druckverluste_Uebergabeart = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Uebergabeart")
        Me.Auswahl_Druckverluste_Uebergabe = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Uebergabe")
        Me.Label_Druckverluste_Uebergabe = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Uebergabe")
        Me.Auswahl_Druckverluste_Verbraucher = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Verbraucher")
        Me.Label_Druckverluste_Verbraucher = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Verbraucher")
        Me.Auswahl_Druckverluste_Erzeuger = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Druckverluste_Erzeuger")
        Me.Label_Druckverluste_Erzeuger = Neu(New System.Windows.Forms.Label(), "Label_Druckverluste_Erzeuger")
        Me.Auswahl_Kaeltetraeger = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaeltetraeger")
        Me.Label_Kaeltetraeger = Neu(New System.Windows.Forms.Label(), "Label_Kaeltetraeger")
        Me.Text_Temperaturspreizung = Neu(New System.Windows.Forms.NumericUpDown(), "Text_Temperaturspreizung")
        Me.Label_Temperaturspreizung = Neu(New System.Windows.Forms.Label(), "Label_Temperaturspreizung")
        Me.CheckAktiv = Neu(New System.Windows.Forms.CheckBox(), "CheckAktiv")
        Me.Text_Bezeichnung = Neu(New System.Windows.Forms.TextBox(), "Text_Bezeichnung")
        Me.Label_Bezeichnung = Neu(New System.Windows.Forms.Label(), "Label_Bezeichnung")
        Me.Button_OK = Neu(New System.Windows.Forms.Button(), "Button_OK")
        Me.Button_Abbrechen = Neu(New System.Windows.Forms.Button(), "Button_Abbrechen")
        Me.UltraTabControl = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabControl(), "UltraTabControl")
        Me.UltraTabSharedControlsPage1 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage(), "UltraTabSharedControlsPage1")
        Me.UltraTabSharedControlsPage2 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage(), "UltraTabSharedControlsPage2")
        Me.UltraTabSharedControlsPage3 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage(), "UltraTabSharedControlsPage3")
        Me.UltraTabPageControl1 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabPageControl(), "UltraTabPageControl1")
        Me.Frame_Allgemeines = Neu(New Infragistics.Win.Misc.UltraGroupBox(), "Frame_Allgemeines")
        Me.Text_Flaeche = Neu(New System.Windows.Forms.TextBox(), "Text_Flaeche")
        Me.Label_Flaeche = Neu(New System.Windows.Forms.Label(), "Label_Flaeche")
        Me.Einheit_Flaeche = Neu(New System.Windows.Forms.Label(), "Einheit_Flaeche")
        Me.UltraTabPageControl2 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabPageControl(), "UltraTabPageControl2")
        Me.UltraTabPageControl3 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabPageControl(), "UltraTabPageControl3")
        Me.UltraTabPageControl4 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabPageControl(), "UltraTabPageControl4")
        Me.UltraTabPageControl5 = Neu(New Infragistics.Win.UltraWinTabControl.UltraTabPageControl(), "UltraTabPageControl5")
        Me.Auswahl_Kuehlsystem_Art = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kuehlsystem_Art")
        Me.Label_Kuehlsystem_Art = Neu(New System.Windows.Forms.Label(), "Label_Kuehlsystem_Art")
        Me.Frame_Uebergabe_Verteilung = Neu(New Infragistics.Win.Misc.UltraGroupBox(), "Frame_Uebergabe_Verteilung")
        Me.Auswahl_Uebergabe_Verteilung_Kaeltesystem = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Uebergabe_Verteilung_Kaeltesystem")
        Me.Label_Uebergabe_Verteilung_Kaeltesystem = Neu(New System.Windows.Forms.Label(), "Label_Uebergabe_Verteilung_Kaeltesystem")
        Me.Frame_Erzeuger_Indirekt = Neu(New Infragistics.Win.Misc.UltraGroupBox(), "Frame_Erzeuger_Indirekt")
        Me.Auswahl_Kaeltemaschine_Art_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaeltemaschine_Art_Indirekt")
        Me.Label_Kaeltemaschine_Art_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Kaeltemaschine_Art_Indirekt")
        Me.Frame_Erzeuger_Direkt = Neu(New Infragistics.Win.Misc.UltraGroupBox(), "Frame_Erzeuger_Direkt")
        Me.Auswahl_Kaeltemaschine_Art_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaeltemaschine_Art_Direkt")
        Me.Label_Kaeltemaschine_Art_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Kaeltemaschine_Art_Direkt")
        Me.Frame_Referenzanlage = Neu(New Infragistics.Win.Misc.UltraGroupBox(), "Frame_Referenzanlage")
        Me.Text_Referenzanlage_Beschreibung = Neu(New System.Windows.Forms.Label(), "Text_Referenzanlage_Beschreibung")
        Me.Label_Referenzanlage_Beschreibung = Neu(New System.Windows.Forms.Label(), "Label_Referenzanlage_Beschreibung")
        Me.Auswahl_Referenzanlage = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Referenzanlage")
        Me.Label_Referenzanlage = Neu(New System.Windows.Forms.Label(), "Label_Referenzanlage")
        Me.Auswahl_Uebergabe_Art = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Uebergabe_Art")
        Me.Label_Uebergabe_Art = Neu(New System.Windows.Forms.Label(), "Label_Uebergabe_Art")
        Me.Auswahl_Teillastregelung_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Teillastregelung_Indirekt")
        Me.Label_Teillastregelung_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Teillastregelung_Indirekt")
        Me.Auswahl_Teillastregelung_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Teillastregelung_Direkt")
        Me.Label_Teillastregelung_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Teillastregelung_Direkt")
        Me.Auswahl_Kuehlwassereintritt_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kuehlwassereintritt_Indirekt")
        Me.Label_Kuehlwassereintritt_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Kuehlwassereintritt_Indirekt")
        Me.Auswahl_Kuehlwassereintritt_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kuehlwassereintritt_Direkt")
        Me.Label_Kuehlwassereintritt_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Kuehlwassereintritt_Direkt")
        Me.Auswahl_Kuehlwasser_Ein_Austritt_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kuehlwasser_Ein_Austritt_Indirekt")
        Me.Label_Kuehlwasser_Ein_Austritt_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Kuehlwasser_Ein_Austritt_Indirekt")
        Me.Auswahl_Kaeltemittel_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaeltemittel_Indirekt")
        Me.Label_Kaeltemittel_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Kaeltemittel_Indirekt")
        Me.Auswahl_Kaeltemittel_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaeltemittel_Direkt")
        Me.Label_Kaeltemittel_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Kaeltemittel_Direkt")
        Me.Auswahl_Kaltwasseraustrittstemperatur_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaltwasseraustrittstemperatur_Indirekt")
        Me.Label_Kaltwasseraustrittstemperatur_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Kaltwasseraustrittstemperatur_Indirekt")
        Me.Auswahl_Heizmedientemperatur_Indirekt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Heizmedientemperatur_Indirekt")
        Me.Label_Heizmedientemperatur_Indirekt = Neu(New System.Windows.Forms.Label(), "Label_Heizmedientemperatur_Indirekt")
        Me.Auswahl_Kaltwasseraustrittstemperatur_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kaltwasseraustrittstemperatur_Direkt")
        Me.Label_Kaltwasseraustrittstemperatur_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Kaltwasseraustrittstemperatur_Direkt")
        Me.Auswahl_Kuehlwasser_Ein_Austritt_Direkt = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Kuehlwasser_Ein_Austritt_Direkt")
        Me.Label_Kuehlwasser_Ein_Austritt_Direkt = Neu(New System.Windows.Forms.Label(), "Label_Kuehlwasser_Ein_Austritt_Direkt")
        Me.Auswahl_Erzeuger_Zone = Neu(New System.Windows.Forms.ComboBox(), "Auswahl_Erzeuger_Zone")
        Me.SuspendLayout()

        Me.Label_Referenzanlage.Text = "Referenzanlage"
        Me.Label_Referenzanlage_Beschreibung.Text = "Beschreibung"
        Me.Einheit_Flaeche.Text = "[m²]"

        'Register und ihre Seiten; die Schlüssel sind die, unter denen der Code die Tabs anspricht
        Register(Me.UltraTabControl, {Me.UltraTabSharedControlsPage1, Me.UltraTabSharedControlsPage2, Me.UltraTabSharedControlsPage3}, "Allgemeines", Me.UltraTabPageControl1, "Uebergabe_Verteilung", Me.UltraTabPageControl2, "Druckverluste", Me.UltraTabPageControl6, "Erzeuger_Indirekt", Me.UltraTabPageControl3, "Erzeuger_Direkt", Me.UltraTabPageControl4, "Referenzanlage", Me.UltraTabPageControl5)

        'Inhalt der Seiten, von oben nach unten
        Stapeln(Me.UltraTabPageControl1, Me.Frame_Allgemeines)
        Stapeln(Me.UltraTabPageControl2, Me.Frame_Uebergabe_Verteilung)
        Stapeln(Me.UltraTabPageControl6, Me.Frame_Druckverluste)
        Stapeln(Me.UltraTabPageControl3, Me.Frame_Erzeuger_Indirekt)
        Stapeln(Me.UltraTabPageControl4, Me.Frame_Erzeuger_Direkt)
        Stapeln(Me.UltraTabPageControl5, Me.Frame_Referenzanlage)

        'Zeilen der Gruppen
        Zeile(Me.Frame_Allgemeines, Me.Label_Kuehlsystem_Art, Me.Auswahl_Kuehlsystem_Art)
        Zeile(Me.Frame_Allgemeines, Me.Label_Erzeuger_Zone, Me.Auswahl_Erzeuger_Zone)
        Zeile(Me.Frame_Allgemeines, Me.Label_Baujahr, Me.Auswahl_Baujahr)
        Zeile(Me.Frame_Allgemeines, Me.Label_Flaeche, Me.Text_Flaeche, Me.Einheit_Flaeche)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Uebergabe_Verteilung_Kaeltesystem, Me.Auswahl_Uebergabe_Verteilung_Kaeltesystem)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Uebergabe_Art, Me.Auswahl_Uebergabe_Art)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Betriebszeit_Pumpen, Me.Auswahl_Betriebszeit_Pumpen)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Betriebsart_Pumpen, Me.Auswahl_Betriebsart_Pumpen)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Adaption_Pumpen, Me.Auswahl_Adaption_Pumpen)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Hydraulischer_Abgleich, Me.Auswahl_Hydraulischer_Abgleich)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Ueberstromeinrichtung, Me.Auswahl_Ueberstromeinrichtung)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Hydraulische_Entkopplung, Me.Auswahl_Hydraulische_Entkopplung)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Pumpe_Neu_Altbau, Me.Auswahl_Pumpe_Neu_Altbau)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Temperaturspreizung, Me.Text_Temperaturspreizung)
        Zeile(Me.Frame_Uebergabe_Verteilung, Me.Label_Kaeltetraeger, Me.Auswahl_Kaeltetraeger)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Erzeuger, Me.Auswahl_Druckverluste_Erzeuger)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Verbraucher, Me.Auswahl_Druckverluste_Verbraucher)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Uebergabe, Me.Auswahl_Druckverluste_Uebergabe)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Uebergabeart, Me.Auswahl_Druckverluste_Uebergabeart)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Kuehlturm, Me.Auswahl_Druckverluste_Kuehlturm)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Ventile, Me.Auswahl_Druckverluste_Ventile)
        Zeile(Me.Frame_Druckverluste, Me.Label_Druckverluste_Regelventile, Me.Auswahl_Druckverluste_Regelventile)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Kaeltemaschine_Art_Indirekt, Me.Auswahl_Kaeltemaschine_Art_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Teillastregelung_Indirekt, Me.Auswahl_Teillastregelung_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Kuehlwassereintritt_Indirekt, Me.Auswahl_Kuehlwassereintritt_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Kaeltemittel_Indirekt, Me.Auswahl_Kaeltemittel_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Kuehlwasser_Ein_Austritt_Indirekt, Me.Auswahl_Kuehlwasser_Ein_Austritt_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Kaltwasseraustrittstemperatur_Indirekt, Me.Auswahl_Kaltwasseraustrittstemperatur_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Heizmedientemperatur_Indirekt, Me.Auswahl_Heizmedientemperatur_Indirekt)
        Zeile(Me.Frame_Erzeuger_Indirekt, Me.Label_Kreislauf_Indirekt, Me.Auswahl_Kreislauf_Indirekt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Kaeltemaschine_Art_Direkt, Me.Auswahl_Kaeltemaschine_Art_Direkt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Teillastregelung_Direkt, Me.Auswahl_Teillastregelung_Direkt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Kuehlwassereintritt_Direkt, Me.Auswahl_Kuehlwassereintritt_Direkt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Kaeltemittel_Direkt, Me.Auswahl_Kaeltemittel_Direkt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Kuehlwasser_Ein_Austritt_Direkt, Me.Auswahl_Kuehlwasser_Ein_Austritt_Direkt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Kaltwasseraustrittstemperatur_Direkt, Me.Auswahl_Kaltwasseraustrittstemperatur_Direkt)
        Zeile(Me.Frame_Erzeuger_Direkt, Me.Label_Kreislauf_Direkt, Me.Auswahl_Kreislauf_Direkt)
        Zeile(Me.Frame_Referenzanlage, Me.Label_Referenzanlage, Me.Auswahl_Referenzanlage)
        Zeile(Me.Frame_Referenzanlage, Me.Label_Referenzanlage_Beschreibung)
        Zeile(Me.Frame_Referenzanlage, Me.Text_Referenzanlage_Beschreibung)
        'Die Beschreibung der Referenzanlage ist ein mehrzeiliger Text.
        Me.Text_Referenzanlage_Beschreibung.Height = 120
        Me.Frame_Referenzanlage.Height += 84

        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 760)
        Me.Label_Bezeichnung.SetBounds(17, 17, 90, 22)
        Me.Text_Bezeichnung.SetBounds(110, 17, 222, 22)
        Me.Text_Bezeichnung.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.CheckAktiv.SetBounds(338, 17, 100, 22)
        Me.Button_OK.SetBounds(598, 12, 110, 31)
        Me.Button_OK.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.Button_Abbrechen.SetBounds(482, 12, 110, 31)
        Me.Button_Abbrechen.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.UltraTabControl.SetBounds(12, 49, 696, 699)
        Me.UltraTabControl.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.AddRange(New Control() {Me.Label_Bezeichnung, Me.Text_Bezeichnung, Me.CheckAktiv, Me.Button_OK, Me.Button_Abbrechen, Me.UltraTabControl})
        Me.Name = "Form_Anlage_Klima_Detail"
        Me.Text = "Klima"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Gibt dem neuen Steuerelement seinen Namen und die Grundeinstellung seiner Art.
    Private Shared Function Neu(Of T As Control)(ByVal Steuerelement As T, ByVal Name As String) As T
        Steuerelement.Name = Name
        If TypeOf Steuerelement Is Label Then
            CType(CObj(Steuerelement), Label).TextAlign = ContentAlignment.MiddleLeft
        ElseIf TypeOf Steuerelement Is ComboBox Then
            CType(CObj(Steuerelement), ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        ElseIf TypeOf Steuerelement Is NumericUpDown Then
            With CType(CObj(Steuerelement), NumericUpDown)
                .Maximum = 1000000
                .Minimum = If(Name.ToLower().Contains("temperatur"), -100, 0)
                .DecimalPlaces = If(Name.ToLower().Contains("koeffizient"), 3, 2)
            End With
        End If
        Return Steuerelement
    End Function

    'Verbindet jede Seite mit einem Tab; Schlüssel und Seite folgen paarweise aufeinander.
    Private Shared Sub Register(ByVal Reiter As Infragistics.Win.UltraWinTabControl.UltraTabControl, ByVal Gemeinsam() As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage, ByVal ParamArray SchluesselUndSeiten() As Object)
        Dim Tabs As New List(Of Infragistics.Win.UltraWinTabControl.UltraTab)
        Reiter.BeginInit()
        For Each Seite As Control In Gemeinsam
            Reiter.Controls.Add(Seite)
        Next
        Reiter.SharedControlsPage = Gemeinsam(0)
        Reiter.TabHeaderAreaAppearance = New Infragistics.Win.Appearance()
        For i As Integer = 0 To SchluesselUndSeiten.Length - 1 Step 2
            Dim Tab As New Infragistics.Win.UltraWinTabControl.UltraTab(CStr(SchluesselUndSeiten(i)))
            Tab.Text = Tab.Key
            Tab.TabPage = CType(SchluesselUndSeiten(i + 1), Infragistics.Win.UltraWinTabControl.UltraTabPageControl)
            Tab.TabPage.Padding = New Padding(6)
            Tabs.Add(Tab)
        Next
        Reiter.Tabs.AddRange(Tabs.ToArray())
        Reiter.EndInit()
    End Sub

    'Legt Gruppen von oben nach unten auf die Seite; ein Register füllt den Rest. Ausgeblendete Gruppen lassen keine Lücke.
    Private Shared Sub Stapeln(ByVal Seite As Control, ByVal ParamArray Inhalt() As Control)
        For i As Integer = Inhalt.Length - 1 To 0 Step -1
            Inhalt(i).Dock = If(TypeOf Inhalt(i) Is Infragistics.Win.UltraWinTabControl.UltraTabControl, DockStyle.Fill, DockStyle.Top)
            Seite.Controls.Add(Inhalt(i))
        Next
    End Sub

    'Hängt eine Zeile unter die bisherigen: Beschriftung, Häkchen für den eigenen Wert, Feld, Einheit, Vorgabewert.
    'Ein einzelnes Steuerelement (Überschrift, Meldung) nimmt die ganze Breite ein. Die Gruppe wächst mit.
    Private Shared Sub Zeile(ByVal Gruppe As Control, ByVal ParamArray Felder() As Control)
        Dim y As Integer = If(TypeOf Gruppe Is GroupBox, 22, 8)
        For Each Vorhanden As Control In Gruppe.Controls
            y = Math.Max(y, Vorhanden.Bottom + 4)
        Next
        Dim x As Integer = 8
        For i As Integer = 0 To Felder.Length - 1
            Dim c As Control = Felder(i)
            Dim Breite As Integer = 100
            If Felder.Length = 1 Then
                Breite = 600
            ElseIf i = 0 AndAlso TypeOf c Is Label Then
                Breite = 270
            ElseIf TypeOf c Is CheckBox AndAlso i < Felder.Length - 1 AndAlso Not TypeOf Felder(i + 1) Is Label Then
                x = 280 : Breite = 20
            ElseIf TypeOf c Is CheckBox Then
                x = 304 : Breite = 20
            ElseIf TypeOf c Is ComboBox OrElse TypeOf c Is TextBox Then
                x = 304 : Breite = 300
            ElseIf TypeOf c Is NumericUpDown Then
                x = 304
            End If
            c.SetBounds(x, y, Breite, If(Felder.Length = 1 AndAlso TypeOf c Is Label, 36, 22))
            c.TabIndex = Gruppe.Controls.Count
            Gruppe.Controls.Add(c)
            x += Breite + 6
        Next
        If TypeOf Gruppe Is GroupBox Then Gruppe.Height = y + If(Felder.Length = 1, 36, 22) + 10
    End Sub
End Class
