' Saves, discards or confirms the input of the hot-water detail dialog, and resets its storage
' manufacturer tree. The OK handler copies every distribution, storage and generation control into
' the first hot-water record of the shared building data. Combo boxes are stored as their item
' data, text boxes as Single values or plain strings, and check boxes as Booleans. Both buttons
' set Sofortbeenden to 1 before calling Close, so OnClosing closes without a prompt. Any other
' close runs while Sofortbeenden is 0, and OnClosing then asks the user to confirm.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Class Form_Anlage_4701_10_Warmwasser_Detail
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes controls to the data in a fixed order: distribution, then storage, then generators 1
    ''' to 3. The dialog closes only when every conversion succeeds; otherwise the Catch block
    ''' returns before the closing steps.
    ''' </summary>
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click
        ' Any failed conversion below stops the copy at that field. Fields already written keep
        ' their new values, later ones keep their old values, and the dialog is shown again and
        ' stays open, so the input can be corrected.
        Try
            ' The form is hidden before any field is written. Only the Catch block makes it
            ' visible again, so on success it stays hidden until Close runs.
            Visible = False

            ' Every assignment in this block goes to element 0 of VB_Allgemein.Wohnbau.Warmwasser;
            ' no other element of that array is read or written here.
            With VB_Allgemein.Wohnbau.Warmwasser(0)

                'Warmwasser Verteilung
                .Bezeichnung = Text_Bezeichnung.Text
                ' GetItemData returns the number stored with the selected list entry, not its
                ' position. Reordering a list's entries therefore leaves the saved codes
                ' unchanged, as long as each entry keeps its item data.
                .q_tw_d_verfahren = VB6.GetItemData(Auswahl_Verteilung_Berechnungsverfahren, Auswahl_Verteilung_Berechnungsverfahren.SelectedIndex)
                .q_tw_d_system = VB6.GetItemData(Auswahl_Verteilung_Versorgung, Auswahl_Verteilung_Versorgung.SelectedIndex)
                .q_tw_d_Zirkulation = VB6.GetItemData(Auswahl_Verteilung_Zirkulation, Auswahl_Verteilung_Zirkulation.SelectedIndex)
                .q_tw_d_thermischer_huelle = VB6.GetItemData(Auswahl_Verteilung_Verteilung, Auswahl_Verteilung_Verteilung.SelectedIndex)
                ' Check box states are copied as Booleans and cannot fail, unlike the CSng
                ' conversions that follow.
                .q_tw_d_Installationswand = Check_Verteilung_Installationswand.Checked
                .q_tw_d_system_pro_Strang = VB6.GetItemData(Auswahl_Verteilung_System, Auswahl_Verteilung_System.SelectedIndex)
                .q_tw_d_Bestand_Verteilsysteme_V = VB6.GetItemData(Auswahl_Bestand_Verteilsysteme_V, Auswahl_Bestand_Verteilsysteme_V.SelectedIndex)
                .q_tw_d_Bestand_Verteilsysteme_S = VB6.GetItemData(Auswahl_Bestand_Verteilsysteme_S, Auswahl_Bestand_Verteilsysteme_S.SelectedIndex)
                .q_tw_d_Bestand_Verteilsysteme_SL = VB6.GetItemData(Auswahl_Bestand_Verteilsysteme_SL, Auswahl_Bestand_Verteilsysteme_SL.SelectedIndex)
                ' CSng parses the text with the current culture and throws on empty or non-numeric
                ' text. For example, under a German culture "2,5" becomes 2.5, while "abc" or an
                ' empty box raises an exception. Control then jumps to the Catch block, and this
                ' field and all later ones are not written.
                .q_tw_d_Detailwert_Leistungsaufnahme = CSng(Text_Detailwert_Verteilung_Leistungsaufnahme.Text)
                .q_tw_d_Detailwert_Laufzeit = CSng(Text_Detailwert_Verteilung_Laufzeit.Text)
                .q_tw_d_Detailwert_Horizontal_Laenge = CSng(Text_Detailwert_Verteilung_Horizontal_Laenge.Text)
                .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = CSng(Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Text)
                .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur = CSng(Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Text)
                .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor = CSng(Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Text)
                .q_tw_d_Detailwert_Strangleitung_Laenge = CSng(Text_Detailwert_Verteilung_Strangleitung_Laenge.Text)
                .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = CSng(Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Text)
                .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur = CSng(Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Text)
                .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor = CSng(Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Text)
                .q_tw_d_Detailwert_Stichleitung_Laenge = CSng(Text_Detailwert_Verteilung_Stichleitung_Laenge.Text)
                .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = CSng(Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Text)
                .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur = CSng(Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Text)
                .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor = CSng(Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Text)
                ' Each detail value above has its own Check flag, stored separately. A typed
                ' number is therefore saved whether or not its box is ticked, and the flag alone
                ' records the choice.
                .q_tw_d_Detailwert_Check_Leistungsaufnahme = Check_Detailwert_Verteilung_Leistungsaufnahme.Checked
                .q_tw_d_Detailwert_Check_Laufzeit = Check_Detailwert_Verteilung_Laufzeit.Checked
                .q_tw_d_Detailwert_Check_Horizontal_Laenge = Check_Detailwert_Verteilung_Horizontal_Laenge.Checked
                .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Checked
                .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur = Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Checked
                .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Checked
                .q_tw_d_Detailwert_Check_Strangleitung_Laenge = Check_Detailwert_Verteilung_Strangleitung_Laenge.Checked
                .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Checked
                .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Checked
                .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Checked
                .q_tw_d_Detailwert_Check_Stichleitung_Laenge = Check_Detailwert_Verteilung_Stichleitung_Laenge.Checked
                .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Checked
                .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Checked
                .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Checked
                ' The three distribution manufacturer values are converted with CSng, so each can
                ' stop the copy in the way described above.
                .q_tw_d_Hersteller_Verlust = CSng(Text_Verteilung_Herstellerwerte_Verlust.Text)
                .q_tw_d_Hersteller_Gutschrift = CSng(Text_Verteilung_Herstellerwerte_Gutschrift.Text)
                .q_tw_d_Hersteller_Hilfsenergie = CSng(Text_Verteilung_Herstellerwerte_Hilfsenergie.Text)

                'Warmwasser Speicherung
                .q_tw_s_kein_Speicher = Check_Speicherung_vorhanden.Checked
                .q_tw_s_verfahren = VB6.GetItemData(Auswahl_Speicherung_Berechnungsverfahren, Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex)
                .q_tw_s_Speicherart = VB6.GetItemData(Auswahl_Speicherung_Speicherart, Auswahl_Speicherung_Speicherart.SelectedIndex)
                .q_tw_s_thermischer_huelle = VB6.GetItemData(Auswahl_Speicherung_Aufstellung, Auswahl_Speicherung_Aufstellung.SelectedIndex)
                .q_tw_s_Nachheizung = VB6.GetItemData(Auswahl_Speicherung_Nachheizung, Auswahl_Speicherung_Nachheizung.SelectedIndex)
                ' The description is copied as raw text, so it cannot fail. The four storage
                ' numbers that follow can fail.
                .q_tw_s_Detailwert_Bezeichnung = Text_Detailwert_Speicher_Bezeichnung.Text
                .q_tw_s_Detailwert_Bereitschaftswaermeverlust = CSng(Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text)
                .q_tw_s_Detailwert_Speicherinhalt_Hauptteil = CSng(Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text)
                .q_tw_s_Detailwert_Speicherinhalt_Solarteil = CSng(Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text)
                .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = CSng(Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text)
                .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust = Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked
                .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil = Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked
                .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil = Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked
                .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked
                .q_tw_s_Hersteller_Verlust = CSng(Text_Speicherung_Herstellerwerte_Verlust.Text)
                .q_tw_s_Hersteller_Gutschrift = CSng(Text_Speicherung_Herstellerwerte_Gutschrift.Text)
                .q_tw_s_Hersteller_Hilfsenergie = CSng(Text_Speicherung_Herstellerwerte_Hilfsenergie.Text)

                'Warmwasser Erzeugung
                .q_tw_g_verfahren = VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
                ' The three generator slots are kept in parallel: index 1, 2 and 3 each get a
                ' generator code, an energy-carrier code and, further down, a coverage share, an
                ' effort figure, auxiliary energy and a manufacturer energy-carrier code.
                .q_tw_g_Erzeuger_1 = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_1, Auswahl_Erzeugung_Erzeuger_1.SelectedIndex)
                .q_tw_g_Erzeuger_2 = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_2, Auswahl_Erzeugung_Erzeuger_2.SelectedIndex)
                .q_tw_g_Erzeuger_3 = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_3, Auswahl_Erzeugung_Erzeuger_3.SelectedIndex)
                .q_tw_g_Energietraeger_1 = VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_1, Auswahl_Erzeugung_Energietraeger_1.SelectedIndex)
                .q_tw_g_Energietraeger_2 = VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_2, Auswahl_Erzeugung_Energietraeger_2.SelectedIndex)
                .q_tw_g_Energietraeger_3 = VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_3, Auswahl_Erzeugung_Energietraeger_3.SelectedIndex)
                ' The manufacturer coverage shares are stored as entered, with no check against
                ' the other slots. For example, 0.6, 0.3 and 0.1 are saved one by one and are
                ' never summed here.
                .q_tw_g_Hersteller_Deckungsgrad_1 = CSng(Text_Erzeugung_Herstellerwerte_Deckungsgrad_1.Text)
                .q_tw_g_Hersteller_Deckungsgrad_2 = CSng(Text_Erzeugung_Herstellerwerte_Deckungsgrad_2.Text)
                .q_tw_g_Hersteller_Deckungsgrad_3 = CSng(Text_Erzeugung_Herstellerwerte_Deckungsgrad_3.Text)
                .q_tw_g_Hersteller_Aufwandszahl_1 = CSng(Text_Erzeugung_Herstellerwerte_Aufwandszahl_1.Text)
                .q_tw_g_Hersteller_Aufwandszahl_2 = CSng(Text_Erzeugung_Herstellerwerte_Aufwandszahl_2.Text)
                .q_tw_g_Hersteller_Aufwandszahl_3 = CSng(Text_Erzeugung_Herstellerwerte_Aufwandszahl_3.Text)
                .q_tw_g_Hersteller_Hilfsenergie_1 = CSng(Text_Erzeugung_Herstellerwerte_Hilfsenergie_1.Text)
                .q_tw_g_Hersteller_Hilfsenergie_2 = CSng(Text_Erzeugung_Herstellerwerte_Hilfsenergie_2.Text)
                .q_tw_g_Hersteller_Hilfsenergie_3 = CSng(Text_Erzeugung_Herstellerwerte_Hilfsenergie_3.Text)
                .q_tw_g_Hersteller_Energietraeger_1 = VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1, Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.SelectedIndex)
                .q_tw_g_Hersteller_Energietraeger_2 = VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2, Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.SelectedIndex)
                .q_tw_g_Hersteller_Energietraeger_3 = VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3, Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.SelectedIndex)

                ' Detail values for generator 1. The annual performance factor comes from a text
                ' box and check box whose names put the slot number at the end, unlike the other
                ' controls here. It is still the slot 1 pair.
                .q_tw_g_Erz_1_Detailwert_Bezeichnung = Text_Detailwert_Erzeuger_1_Bezeichnung.Text
                .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung = CSng(Text_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Text)
                .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad = CSng(Text_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Text)
                .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust = CSng(Text_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Text)
                .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme = CSng(Text_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Text)
                .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl = CSng(Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text)
                .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad = CSng(Text_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Text)
                .q_tw_g_Erz_1_Detailwert_Leistungszahl = CSng(Text_Detailwert_Erzeuger_1_Leistungszahl.Text)
                .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur = CSng(Text_Detailwert_Erzeuger_1_Bezugswassertemperatur.Text)
                .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung = Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad = Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust = Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme = Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl = Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad = Check_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl = Check_Detailwert_Erzeuger_1_Leistungszahl.Checked
                .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur = Check_Detailwert_Erzeuger_1_Bezugswassertemperatur.Checked

                ' Generator 2 has its own kind, collector type, tilt and orientation selections,
                ' plus collector and pipe values with matching Check flags.
                .q_tw_g_Erz_2_Art = VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Art, Auswahl_Erzeugung_Detail_2_Art.SelectedIndex)
                .q_tw_g_Erz_2_Kollektortyp = VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Kollektortyp, Auswahl_Erzeugung_Detail_2_Kollektortyp.SelectedIndex)
                .q_tw_g_Erz_2_Neigung = VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Neigung, Auswahl_Erzeugung_Detail_2_Neigung.SelectedIndex)
                .q_tw_g_Erz_2_Ausrichtung = VB6.GetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, Auswahl_Erzeugung_Detail_2_Ausrichtung.SelectedIndex)
                .q_tw_g_Erz_2_Detailwert_Bezeichnung = Text_Erzeugung_Detail_2_Bezeichnung.Text
                .q_tw_g_Erz_2_Detailwert_Kollektorflaeche = CSng(Text_Erzeugung_Detail_2_Kollektorflaeche.Text)
                .q_tw_g_Erz_2_Detailwert_Rohrlaenge = CSng(Text_Erzeugung_Detail_2_Rohrlaenge.Text)
                .q_tw_g_Erz_2_Detailwert_Konversionsfaktor = CSng(Text_Erzeugung_Detail_2_Konversionsfaktor.Text)
                .q_tw_g_Erz_2_Detailwert_Koeffizient_k1 = CSng(Text_Erzeugung_Detail_2_Koeffizient_k1.Text)
                .q_tw_g_Erz_2_Detailwert_Koeffizient_k2 = CSng(Text_Erzeugung_Detail_2_Koeffizient_k2.Text)
                .q_tw_g_Erz_2_Detailwert_Waermekapazitaet = CSng(Text_Erzeugung_Detail_2_Waermekapazitaet.Text)
                .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50 = CSng(Text_Erzeugung_Detail_2_Einstrahlk_IAM_50.Text)
                .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche = Check_Erzeugung_Detail_2_Kollektorflaeche.Checked
                .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge = Check_Erzeugung_Detail_2_Rohrlaenge.Checked
                .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor = Check_Erzeugung_Detail_2_Konversionsfaktor.Checked
                .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 = Check_Erzeugung_Detail_2_Koeffizient_k1.Checked
                .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 = Check_Erzeugung_Detail_2_Koeffizient_k2.Checked
                .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet = Check_Erzeugung_Detail_2_Waermekapazitaet.Checked
                .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 = Check_Erzeugung_Detail_2_Einstrahlk_IAM_50.Checked

                ' Generator 3 has one value and one flag, taken from the Zusatzheizung controls
                ' and stored as the Deckungsanteil fields.
                .q_tw_g_Erz_3_Detailwert_Deckungsanteil = CSng(Text_Erzeugung_Detail_3_Zusatzheizung.Text)
                .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil = Check_Erzeugung_Detail_3_Zusatzheizung.Checked

            End With

        Catch ex As Exception
            ' Shows the error message and the stack trace joined by "/". The dialog is then shown
            ' again, and Exit Sub skips Sofortbeenden, formschliessen and Close, so the window
            ' stays open.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Visible = True
            Exit Sub
        End Try

        ' Setting Sofortbeenden to 1 before Close means OnClosing skips its Yes/No prompt.
        ' formschliessen runs here, once, before Close.
        Sofortbeenden = 1
        formschliessen(Name)
        Close()

    End Sub

    ''' <summary>
    ''' Cancel copies nothing from the controls. Values saved by an earlier successful OK remain in
    ''' the data, and fields written before a failed OK keep those partial values.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Abbrechen.Click
        Visible = False

        ' Same order as the OK path: the flag is set first, so Close does not raise the
        ' confirmation prompt.
        Sofortbeenden = 1
        formschliessen(Name)
        Close()
    End Sub

    ''' <summary>
    ''' Handles every close of this form, including the buttons' Close calls. The base class runs
    ''' first, so its Closing event handlers run before any prompt.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ' While Sofortbeenden is 0, the close did not come through either button, so the user is
        ' asked. When it is 1, nothing more happens here because the button already called
        ' formschliessen.
        If Sofortbeenden = 0 Then

            Dim JN As Single

            ' Both texts are looked up through MySprache using keys from the settings. The
            ' MsgBoxResult is held in a Single and compared numerically below.
            JN = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If JN = 7 Then '7= NEIN / 6= JA
                ' Answering No cancels the close and shows the form again, so the input is kept in
                ' the controls.
                e.Cancel = True
                Visible = True
            Else
                ' Answering Yes lets the close proceed without copying any control values, so the
                ' input is discarded as with Cancel.
                formschliessen(Name)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The storage manufacturer list is reset before the generator list. Each call fills its own
    ''' control.
    ''' </summary>
    Private Sub Hersteller_Erzeuger_setzen()
        Auswahl_Hersteller_Speicher_fuellen()
        Auswahl_Hersteller_Erzeuger_fuellen()
    End Sub

    Private Sub Auswahl_Hersteller_Speicher_fuellen()
        ' Removes all nodes, so repeated calls do not stack old entries.
        TreeView_Speicher_Herstellerdatenbank.Nodes.Clear()
        ' Adds a single root node with key "0" and image index 0 for both the normal and the
        ' selected state.
        TreeView_Speicher_Herstellerdatenbank.Nodes.Add("0", "", 0, 0)
        ' The tree's Tag is set to "0", matching the key of the root node just added.
        TreeView_Speicher_Herstellerdatenbank.Tag = "0"
        ' The manufacturer values are then filled with 0, the same number used for the root node's
        ' key and Tag.
        Auswahl_Herstellerwerte_Speicher_fuellen(0)
    End Sub

End Class
