' Saves or discards the settings of one hot-water system dialog and controls how the dialog
' closes. The OK handler first checks the name and converts the numeric texts. It then copies the
' state of every control into the entry VB_Warmwasser(VB_Nummer_Anlage) and can trace the stored
' values through the Debugwert_schreiben overloads. Both buttons set the shared flag Sofortbeenden
' to 1 and call formschliessen before Close. The OnClosing override asks for confirmation only
' while that flag is 0, so it lets both buttons through without a question. Any other close while
' the flag is 0 asks Yes/No, and No keeps the dialog open.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation and conversion run before the first write, so a missing name or an unconvertible
    ''' number leaves the entry as it was. Once writing has started, the fields are assigned one by
    ''' one, so an exception leaves the entry partly updated. The closing steps after End Try run
    ''' only when the Try block finishes without Exit Sub.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Try
            ' Only an exactly empty name is refused. A name made only of spaces passes and is
            ' stored as typed.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                ' Leaving here skips both the hide and the closing steps after End Try, so the
                ' dialog stays open with focus on the name field.
                Exit Sub
            Else
                ' The numeric texts are converted with the current culture before anything is
                ' written. Text that cannot be converted throws and ends in the Catch below, so the
                ' project data stays untouched and the dialog is shown again.
                Dim Eingabe_WP_Heizleistung As Single = CSng(Text_WP_Heizleistung.Text)
                ' Empty text also makes CSng throw. Each of these fields must therefore hold a
                ' number even while its checkbox marks it inactive. Example: under a German
                ' culture "2,5" becomes 2.5.
                Dim Eingabe_Kollektorflaeche As Single = CSng(Wert_Solar_Manuell_Kollektorflaeche.Text)
                Dim Eingabe_Bereitschaftsteil As Single = CSng(Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Text)
                Dim Eingabe_Solarteil As Single = CSng(Wert_Solar_Manuell_Speichervolumen_Solarteil.Text)
                Dim Eingabe_EE_Anteil_2 As Single = CSng(Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Text)

                ' From here on the dialog stays hidden. Every path below ends in closing it,
                ' except the path through an exception.
                Me.Visible = False

                ' Writes go straight into the project's entry, with nothing to roll back.
                With VB_Warmwasser(VB_Nummer_Anlage)
                    ' Every field below is written whatever these flags say, so storage and solar
                    ' settings are kept even when Speicher_vorhanden or Solaranlage_vorhanden is
                    ' False.
                    .Bezeichnung = Text_Bezeichnung.Text
                    .Aktiv = CheckAktiv.Checked

                    .Speicher_vorhanden = Check_Speicher_vorhanden.Checked
                    .Solaranlage_vorhanden = Check_Solaranlage_vorhanden.Checked

                    ' GetItemData returns the ItemData value attached to the chosen list entry.
                    ' The stored number is that entry's data, not its position in the list, and
                    ' this holds for every GetItemData line below.
                    .Uebergabe_Korrektur_Waermebedarf = GetItemData(Auswahl_Korrektur_Waermebedarf, Auswahl_Korrektur_Waermebedarf.SelectedIndex)

                    .Verteilung_Art_Berechnung = GetItemData(Auswahl_Art_Berechnung, Auswahl_Art_Berechnung.SelectedIndex)
                    .Verteilung_Gruppe_Berechnung = GetItemData(Auswahl_Gruppe_Berechnung, Auswahl_Gruppe_Berechnung.SelectedIndex)
                    .Verteilung_Gruppe_Dezentral_Berechnung = GetItemData(Auswahl_Gruppe_Dezentral_Berechnung, Auswahl_Gruppe_Dezentral_Berechnung.SelectedIndex)
                    .Verteilung_Dezentral_Typ = GetItemData(Auswahl_Gruppe_Dezentral_Typ, Auswahl_Gruppe_Dezentral_Typ.SelectedIndex)
                    .Verteilung_Dezentral_Regelung = Check_Dezentral_Regelung.Checked
                    .Verteilung_Zirkulation = GetItemData(Auswahl_Zirkulation, Auswahl_Zirkulation.SelectedIndex)
                    .Verteilung_Zirkulationspumpe = GetItemData(Auswahl_Zirkulationspumpe, Auswahl_Zirkulationspumpe.SelectedIndex)
                    .Verteilleitungen_Typ = GetItemData(Auswahl_Verteilleitungen, Auswahl_Verteilleitungen.SelectedIndex)
                    .Strangleitungen_Typ = GetItemData(Auswahl_Strangleitungen, Auswahl_Strangleitungen.SelectedIndex)
                    .Stichleitungen_Typ = GetItemData(Auswahl_Stichleitungen, Auswahl_Stichleitungen.SelectedIndex)
                    .Leitungsverlegung = GetItemData(Auswahl_Leitungsverlegung, Auswahl_Leitungsverlegung.SelectedIndex)

                    .Speicher_Typ = GetItemData(Auswahl_Speicher_Typ, Auswahl_Speicher_Typ.SelectedIndex)
                    .Speicher_Zone = GetItemData(Auswahl_Speicher_Zone, Auswahl_Speicher_Zone.SelectedIndex)
                    .Speicher_Baujahr_1 = GetItemData(Auswahl_Speicher_Baujahr_1, Auswahl_Speicher_Baujahr_1.SelectedIndex)
                    .Speicher_Baujahr_2 = GetItemData(Auswahl_Speicher_Baujahr_2, Auswahl_Speicher_Baujahr_2.SelectedIndex)
                    .Speicher_Baujahr_3 = GetItemData(Auswahl_Speicher_Baujahr_3, Auswahl_Speicher_Baujahr_3.SelectedIndex)
                    .Speicher_Aufstellung = GetItemData(Auswahl_Speicher_Aufstellung, Auswahl_Speicher_Aufstellung.SelectedIndex)
                    .Speicher_Elektrospeichertyp = GetItemData(Auswahl_Speicher_Elektrospeichertyp, Auswahl_Speicher_Elektrospeichertyp.SelectedIndex)
                    .Speicher_selber_Raum = Check_Speicher_selber_Raum.Checked

                    .Erzeuger_Typ = GetItemData(Auswahl_Erzeuger_Typ, Auswahl_Erzeuger_Typ.SelectedIndex)
                    .Erzeuger_Energietraeger = GetItemData(Auswahl_Erzeuger_Brennstoff, Auswahl_Erzeuger_Brennstoff.SelectedIndex)
                    .Erzeuger_Zone = GetItemData(Auswahl_Erzeuger_Zone, Auswahl_Erzeuger_Zone.SelectedIndex)
                    .Gleicher_Erzeuger_Heizung = GetItemData(Auswahl_Gleicher_Erzeuger_Heizung, Auswahl_Gleicher_Erzeuger_Heizung.SelectedIndex)
                    .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Checked
                    .Erzeuger_Fernwaerme_Art_Hausstation = GetItemData(Auswahl_Fernwaerme_Hausstation, Auswahl_Fernwaerme_Hausstation.SelectedIndex)
                    .Erzeuger_Fernwaerme_Daemmklasse = GetItemData(Auswahl_Fernwaerme_Daemmklasse, Auswahl_Fernwaerme_Daemmklasse.SelectedIndex)
                    .Erzeuger_Fernwaerme_Hausstation_Aufstellung = GetItemData(Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung, Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.SelectedIndex)
                    .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = GetItemData(Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung, Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.SelectedIndex)
                    .Erzeuger_WP_Betriebsmodus = GetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, Auswahl_Erzeuger_WP_Betriebsmodus.SelectedIndex)
                    ' EnEV decides which heat-pump year field gets written, and from which lists.
                    ' Example: EnEV = 8 writes only Erzeuger_WP_Baujahr. EnEV = 14 writes only the
                    ' two _2026_ fields. A value that is not listed, such as 7, writes none of
                    ' them.
                    Select Case EnEV
                        ' Cases 1 to 4 are empty, so for these values no heat-pump year field is
                        ' touched and the entry keeps what it held.
                        Case 1
                        Case 2
                        Case 3
                        Case 4
                        Case 5, 6, 8, 10, 12
                            .Erzeuger_WP_Baujahr = GetItemData(Auswahl_WP_Baujahr, Auswahl_WP_Baujahr.SelectedIndex)
                        ' For 14 the year comes from two lists. Auswahl_WP_Baujahr fills the
                        ' _alle_anderen field and Auswahl_WP_Baujahr_Luft_Wasser fills the
                        ' _Luft_Wasser field. Erzeuger_WP_Baujahr keeps its earlier value.
                        Case 14
                            .Erzeuger_WP_Baujahr_2026_alle_anderen = GetItemData(Auswahl_WP_Baujahr, Auswahl_WP_Baujahr.SelectedIndex)
                            .Erzeuger_WP_Baujahr_2026_Luft_Wasser = GetItemData(Auswahl_WP_Baujahr_Luft_Wasser, Auswahl_WP_Baujahr_Luft_Wasser.SelectedIndex)
                    End Select
                    ' The flag and the output value are stored independently, so a typed output
                    ' stays in the entry even when the checkbox is cleared.
                    .Erzeuger_WP_Heizleistung_Aktiv = Check_WP_Heizleistung.Checked
                    ' The NumericUpDown text was converted above with the current culture.
                    .Erzeuger_WP_Heizleistung = Eingabe_WP_Heizleistung

                    .Solar_Anlagentyp = GetItemData(Auswahl_Solar_Anlagentyp, Auswahl_Solar_Anlagentyp.SelectedIndex)
                    .Solar_Kollektortyp = GetItemData(Auswahl_Solar_Kollektortyp, Auswahl_Solar_Kollektortyp.SelectedIndex)
                    .Solar_Anlagenart = GetItemData(Auswahl_Solar_Anlagenart, Auswahl_Solar_Anlagenart.SelectedIndex)
                    .Solar_Baujahr = GetItemData(Auswahl_Solar_Baujahr, Auswahl_Solar_Baujahr.SelectedIndex)
                    .Solar_Neigung = GetItemData(Auswahl_Solar_Neigung, Auswahl_Solar_Neigung.SelectedIndex)
                    .Solar_Ausrichtung = GetItemData(Auswahl_Solar_Ausrichtung, Auswahl_Solar_Ausrichtung.SelectedIndex)
                    ' The manual solar values are converted the same way as the heat-pump output.
                    .Solar_Manuell_Kollektorflaeche = Eingabe_Kollektorflaeche
                    .Solar_Manuell_Speichervolumen_Bereitschaftsteil = Eingabe_Bereitschaftsteil
                    .Solar_Manuell_Speichervolumen_Solarteil = Eingabe_Solarteil
                    ' As with the heat-pump output, each manual solar value and its Aktiv flag are
                    ' stored separately. Clearing a checkbox keeps the converted number.
                    .Solar_Manuell_Kollektorflaeche_Aktiv = Check_Solar_Manuell_Kollektorflaeche.Checked
                    .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Checked
                    .Solar_Manuell_Speichervolumen_Solarteil_Aktiv = Check_Solar_Manuell_Speichervolumen_Solarteil.Checked
                    ' The first renewable-energy group of controls fills the _Solaranlage fields.
                    ' The second group fills the _Waermeerzeuger fields.
                    .EE2024_Aktiv_Solaranlage = Check_Erneuerbare_Energie_Aktiv_1.Checked
                    .EE2024_Heizwaermeerzeuger_Solaranlage = GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1, Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.SelectedIndex)
                    .EE2024_Energietraeger_Solaranlage = GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_1, Auswahl_Erneuerbare_Energie_Energietraeger_1.SelectedIndex)
                    .EE2024_Zuordnung_Solaranlage = GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_1, Auswahl_Erneuerbare_Energie_Zuordnung_1.SelectedIndex)
                    .EE2024_Aktiv_Waermeerzeuger = Check_Erneuerbare_Energie_Aktiv_2.Checked
                    .EE2024_Heizwaermeerzeuger_Waermeerzeuger = GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2, Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.SelectedIndex)
                    .EE2024_Energietraeger_Waermeerzeuger = GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_2, Auswahl_Erneuerbare_Energie_Energietraeger_2.SelectedIndex)
                    .EE2024_Zuordnung_Waermeerzeuger = GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_2, Auswahl_Erneuerbare_Energie_Zuordnung_2.SelectedIndex)
                    ' Only the second group has a share value. It comes from the text converted
                    ' before the hide, so a bad share never reaches this point.
                    .EE2024_Energietraeger_Anteil_Waermeerzeuger = Eingabe_EE_Anteil_2
                    .Referenzanlage = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

                    ' The trace reads the values back from the entry, not from the controls, so it
                    ' shows what was actually stored after conversion. Fields not written in this
                    ' pass, such as year fields skipped by the EnEV case, show their earlier
                    ' values.
                    If VB_Version.Entwicklung = True Then
                        ' A call with only a text writes that text unchanged. Here it serves as a
                        ' divider between sections of the trace.
                        Debugwert_schreiben("'---------------------------------------------------")

                        ' The overload that runs follows the declared type of each field. A String
                        ' field appears in quotes, e.g. .Bezeichnung = "WW 1", while numbers and
                        ' flags appear bare.
                        Debugwert_schreiben(".Bezeichnung", VB_Warmwasser(VB_Nummer_Anlage).Bezeichnung)
                        Debugwert_schreiben(".Aktiv", VB_Warmwasser(VB_Nummer_Anlage).Aktiv)
                        Debugwert_schreiben(".Speicher_vorhanden", VB_Warmwasser(VB_Nummer_Anlage).Speicher_vorhanden)
                        Debugwert_schreiben(".Solaranlage_vorhanden", VB_Warmwasser(VB_Nummer_Anlage).Solaranlage_vorhanden)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".Uebergabe_Korrektur_Waermebedarf", VB_Warmwasser(VB_Nummer_Anlage).Uebergabe_Korrektur_Waermebedarf)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".Verteilung_Art_Berechnung", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Art_Berechnung)
                        Debugwert_schreiben(".Verteilung_Gruppe_Berechnung", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Gruppe_Berechnung)
                        Debugwert_schreiben(".Verteilung_Gruppe_Dezentral_Berechnung", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Gruppe_Dezentral_Berechnung)
                        Debugwert_schreiben(".Verteilung_Dezentral_Typ", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Dezentral_Typ)
                        Debugwert_schreiben(".Verteilung_Dezentral_Regelung", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Dezentral_Regelung)
                        Debugwert_schreiben(".Verteilung_Zirkulation", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Zirkulation)
                        Debugwert_schreiben(".Verteilung_Zirkulationspumpe", VB_Warmwasser(VB_Nummer_Anlage).Verteilung_Zirkulationspumpe)
                        Debugwert_schreiben(".Verteilleitungen_Typ", VB_Warmwasser(VB_Nummer_Anlage).Verteilleitungen_Typ)
                        Debugwert_schreiben(".Strangleitungen_Typ", VB_Warmwasser(VB_Nummer_Anlage).Strangleitungen_Typ)
                        Debugwert_schreiben(".Stichleitungen_Typ", VB_Warmwasser(VB_Nummer_Anlage).Stichleitungen_Typ)
                        Debugwert_schreiben(".Leitungsverlegung", VB_Warmwasser(VB_Nummer_Anlage).Leitungsverlegung)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".Speicher_Typ", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Typ)
                        Debugwert_schreiben(".Speicher_Zone", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Zone)
                        Debugwert_schreiben(".Speicher_Baujahr_1", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Baujahr_1)
                        Debugwert_schreiben(".Speicher_Baujahr_2", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Baujahr_2)
                        Debugwert_schreiben(".Speicher_Baujahr_3", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Baujahr_3)
                        Debugwert_schreiben(".Speicher_Aufstellung", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Aufstellung)
                        Debugwert_schreiben(".Speicher_Elektrospeichertyp", VB_Warmwasser(VB_Nummer_Anlage).Speicher_Elektrospeichertyp)
                        Debugwert_schreiben(".Speicher_selber_Raum", VB_Warmwasser(VB_Nummer_Anlage).Speicher_selber_Raum)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".Erzeuger_Typ", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Typ)
                        Debugwert_schreiben(".Erzeuger_Energietraeger", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Energietraeger)
                        Debugwert_schreiben(".Erzeuger_Zone", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Zone)
                        Debugwert_schreiben(".Gleicher_Erzeuger_Heizung", VB_Warmwasser(VB_Nummer_Anlage).Gleicher_Erzeuger_Heizung)
                        Debugwert_schreiben(".Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung)
                        Debugwert_schreiben(".Erzeuger_Fernwaerme_Art_Hausstation", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Fernwaerme_Art_Hausstation)
                        Debugwert_schreiben(".Erzeuger_Fernwaerme_Daemmklasse", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Fernwaerme_Daemmklasse)
                        Debugwert_schreiben(".Erzeuger_Fernwaerme_Hausstation_Aufstellung", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Fernwaerme_Hausstation_Aufstellung)
                        Debugwert_schreiben(".Erzeuger_Fernwaerme_Vorlauftemperaturregelung", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_Fernwaerme_Vorlauftemperaturregelung)
                        Debugwert_schreiben(".Erzeuger_WP_Betriebsmodus", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_WP_Betriebsmodus)
                        ' All three year fields are traced, although this pass writes at most one
                        ' or two of them, depending on EnEV.
                        Debugwert_schreiben(".Erzeuger_WP_Baujahr", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_WP_Baujahr)
                        Debugwert_schreiben(".Erzeuger_WP_Baujahr_2026_alle_anderen", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_WP_Baujahr_2026_alle_anderen)
                        Debugwert_schreiben(".Erzeuger_WP_Baujahr_2026_Luft_Wasser", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_WP_Baujahr_2026_Luft_Wasser)
                        Debugwert_schreiben(".Erzeuger_WP_Heizleistung_Aktiv", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_WP_Heizleistung_Aktiv)
                        Debugwert_schreiben(".Erzeuger_WP_Heizleistung", VB_Warmwasser(VB_Nummer_Anlage).Erzeuger_WP_Heizleistung)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".Solar_Anlagentyp", VB_Warmwasser(VB_Nummer_Anlage).Solar_Anlagentyp)
                        Debugwert_schreiben(".Solar_Kollektortyp", VB_Warmwasser(VB_Nummer_Anlage).Solar_Kollektortyp)
                        Debugwert_schreiben(".Solar_Anlagenart", VB_Warmwasser(VB_Nummer_Anlage).Solar_Anlagenart)
                        Debugwert_schreiben(".Solar_Baujahr", VB_Warmwasser(VB_Nummer_Anlage).Solar_Baujahr)
                        Debugwert_schreiben(".Solar_Neigung", VB_Warmwasser(VB_Nummer_Anlage).Solar_Neigung)
                        Debugwert_schreiben(".Solar_Ausrichtung", VB_Warmwasser(VB_Nummer_Anlage).Solar_Ausrichtung)

                        Debugwert_schreiben(".Solar_Manuell_Kollektorflaeche", VB_Warmwasser(VB_Nummer_Anlage).Solar_Manuell_Kollektorflaeche)
                        Debugwert_schreiben(".Solar_Manuell_Speichervolumen_Bereitschaftsteil", VB_Warmwasser(VB_Nummer_Anlage).Solar_Manuell_Speichervolumen_Bereitschaftsteil)
                        Debugwert_schreiben(".Solar_Manuell_Speichervolumen_Solarteil", VB_Warmwasser(VB_Nummer_Anlage).Solar_Manuell_Speichervolumen_Solarteil)
                        Debugwert_schreiben(".Solar_Manuell_Kollektorflaeche_Aktiv", VB_Warmwasser(VB_Nummer_Anlage).Solar_Manuell_Kollektorflaeche_Aktiv)
                        Debugwert_schreiben(".Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv", VB_Warmwasser(VB_Nummer_Anlage).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv)
                        Debugwert_schreiben(".Solar_Manuell_Speichervolumen_Solarteil_Aktiv", VB_Warmwasser(VB_Nummer_Anlage).Solar_Manuell_Speichervolumen_Solarteil_Aktiv)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".EE2024_Aktiv_Solaranlage", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Aktiv_Solaranlage)
                        Debugwert_schreiben(".EE2024_Heizwaermeerzeuger_Solaranlage", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Heizwaermeerzeuger_Solaranlage)
                        Debugwert_schreiben(".EE2024_Energietraeger_Solaranlage", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Energietraeger_Solaranlage)
                        Debugwert_schreiben(".EE2024_Zuordnung_Solaranlage", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Zuordnung_Solaranlage)
                        Debugwert_schreiben(".EE2024_Aktiv_Waermeerzeuger", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Aktiv_Waermeerzeuger)
                        Debugwert_schreiben(".EE2024_Heizwaermeerzeuger_Waermeerzeuger", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Heizwaermeerzeuger_Waermeerzeuger)
                        Debugwert_schreiben(".EE2024_Energietraeger_Waermeerzeuger", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Energietraeger_Waermeerzeuger)
                        Debugwert_schreiben(".EE2024_Zuordnung_Waermeerzeuger", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Zuordnung_Waermeerzeuger)
                        Debugwert_schreiben(".EE2024_Energietraeger_Anteil_Waermeerzeuger", VB_Warmwasser(VB_Nummer_Anlage).EE2024_Energietraeger_Anteil_Waermeerzeuger)

                        Debugwert_schreiben("'---------------------------------------------------")

                        Debugwert_schreiben(".Referenzanlage", VB_Warmwasser(VB_Nummer_Anlage).Referenzanlage)

                        Debugwert_schreiben("'---------------------------------------------------")
                    End If
                End With
            End If
        Catch ex As Exception
            ' After the message, the dialog is shown again and stays open.
            MsgBox(ex.Message & ex.StackTrace)
            ' The dialog is hidden only after all conversions succeed. This line therefore matters
            ' for exceptions thrown during the writes or the trace; for earlier ones the dialog
            ' was never hidden.
            Me.Visible = True
            ' Exit Sub skips setting Sofortbeenden and the closing steps, so the form stays open
            ' and can be saved again after a correction.
            Exit Sub
        End Try

        ' The flag is set before Close, so OnClosing skips both its question and its own
        ' formschliessen call. On this path formschliessen therefore runs once, here.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancel writes nothing to the entry, so edits made in the dialog are dropped. It closes the
    ''' same way as OK, so no confirmation is asked.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on every close of the form, including the Close calls made by both buttons after they
    ''' set Sofortbeenden.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs) 'Warnung beim schliessen
        ' The base call raises the Closing event before the question, so handlers of that event
        ' see the close first.
        MyBase.OnClosing(e)
        ' Both buttons set the flag to 1 before closing. The question therefore comes only for
        ' other ways of closing, such as the window's close box, while the flag is still 0.
        If Sofortbeenden = 0 Then
            ' MsgBox returns a MsgBoxResult, and held in a Single, Yes arrives as 6 and No as 7.
            Dim Antwort As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' No cancels the close and shows the dialog again. Any other answer lets the form
            ' close after formschliessen, without storing anything in the entry.
            If Antwort = 7 Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes name = "value" with quotes, so empty or space-padded strings stay visible in the
    ''' trace. Debug.WriteLine is only compiled into builds with DEBUG defined, so in other builds
    ''' these overloads write nothing, even when VB_Version.Entwicklung is True.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As String)
        System.Diagnostics.Debug.WriteLine(Variable & " = """ & Wert & """")
    End Function
    ''' <summary>
    ''' The Single is joined with &amp;, so it is formatted in the current culture. Example: 2.5
    ''' appears as 2,5 under a German culture.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Single)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    ''' <summary>
    ''' Integer values, such as the list data returned by GetItemData, are written without quotes.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Integer)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    ''' <summary>
    ''' Boolean values appear as True or False.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Boolean)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    ''' <summary>
    ''' Writes the given text alone, with no equals sign. The OK handler uses it for its divider
    ''' lines.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String)
        System.Diagnostics.Debug.WriteLine(Variable)
    End Function
End Class
