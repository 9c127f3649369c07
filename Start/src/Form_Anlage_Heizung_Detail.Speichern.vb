' Copies the heating-system detail dialog back into the shared record VB_Heizung(VB_Nummer_Anlage)
' when OK is pressed. The handler first picks an energy-law code from the shared version and
' general settings. It then checks the name and, for one range of generator types, the flow
' temperature, and copies each control into the record inside one With block. Combo boxes supply
' the item data attached to their selected entry through the VB6 compatibility GetItemData, text
' boxes go through CSng, CInt or CDbl, and check boxes supply Checked. Several fields are written
' only for certain law codes, so under other codes they keep the values they held before this
' save.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices.Marshal
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every control on the dialog into the heating record VB_Heizung(VB_Nummer_Anlage). Two
    ''' checks run first and return with the dialog still open. Once they pass, all values are
    ''' written and, in development mode, logged, and the form is hidden. If writing fails, the
    ''' record is restored and the dialog stays open.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' Energy-law code that decides which optional fields get written. It starts at 0 and stays
        ' 0 when VB_Version.Typ is neither 6 nor 7. In that case none of the conditional steps
        ' run: the Waermetraegermedium_2 step, the hall-heating air-outlet step, the
        ' auxiliary-energy step and the heat-pump build-year step all write nothing.
        Dim Gesetzgebung As Integer
        ' Holds the record as it was before writing. It is compared with Nothing in the Catch, and
        ' it is still Nothing there if the exception came from a step before it was assigned.
        Dim Heizung_vorher As Object

        ' Everything up to hiding the form sits in one Try, so a bad number in any text box ends
        ' in the Catch instead of an unhandled exception. The two validation exits leave through
        ' Exit Sub inside the Try and never reach the closing calls after End Try.
        Try


            ' Typ 6 takes the code from the non-residential general settings and Typ 7 from the
            ' residential ones, reading a differently named field in each. Any other Typ leaves
            ' the code at its default of 0.
            Select Case VB_Version.Typ

                Case 6
                    Gesetzgebung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                Case 7
                    Gesetzgebung = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            End Select

            ' Only the exact empty string is rejected, so a name made of a single space passes.
            ' The message text is looked up through MySprache from a settings key.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                ' Focus goes back to the name box, and the handler leaves before the record is
                ' touched, so nothing needs undoing.
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The check keys on the item data of the chosen generator type, not on its list
            ' position or text, so reordering the list entries does not change which types are
            ' checked. A type whose item data lies in 125 through 149, both ends included, gets
            ' the flow-temperature limit. Any other value skips the check.
            Select Case GetItemData(Auswahl_Erzeuger_Typ, Auswahl_Erzeuger_Typ.SelectedIndex)
                Case 125 To 149
                    ' The limit is strict: 55 passes, 55.5 is rejected. CDbl uses the current
                    ' culture, so with a German culture "55,5" parses as 55.5. Empty or
                    ' non-numeric text throws and goes to the Catch below, which keeps the
                    ' dialog open.
                    If CDbl(Text_Vorlauftemperatur.Text) > 55 Then
                        MsgBox(MySprache(My.Settings.Meldung_Temperatur_zu_hoch))
                        Auswahl_Auslegungstemperaturen.Select()
                        ' Like the name check, this exit runs before the record is saved or
                        ' written, so the record is unchanged and the dialog stays open.
                        Exit Sub
                    End If
            End Select

            ' The record is saved before writing so that a failing conversion below can restore
            ' it.
            Heizung_vorher = VB_Heizung(VB_Nummer_Anlage)

            ' Every assignment below targets the one element VB_Heizung(VB_Nummer_Anlage). If a
            ' conversion throws part-way, the fields above the failing line have already been
            ' changed when control jumps to the Catch.
            With VB_Heizung(VB_Nummer_Anlage)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                ' The four presence flags are stored as plain Booleans. The detail fields of each
                ' section are still written below even when the section's flag is cleared.
                .Uebergabe_vorhanden = Check_Uebergabe_vorhanden.Checked
                .Verteilung_vorhanden = Check_Verteilung_vorhanden.Checked
                .Speicher_vorhanden = Check_Speicher_vorhanden.Checked
                .Solaranlage_vorhanden = Check_Solaranlage_vorhanden.Checked

                ' ** Übergabe
                .Uebergabe_Typ = GetItemData(Auswahl_Uebergabe_Typ, Auswahl_Uebergabe_Typ.SelectedIndex) ' Typ

                ' ** Wandheizung 1
                .Heizkreisanordnung_1 = GetItemData(Auswahl_Heizkreisanordnung_1, Auswahl_Heizkreisanordnung_1.SelectedIndex) ' Wandheizung - Heizkreisanordnung
                .Uebertemperatur_1 = GetItemData(Auswahl_Uebertemperatur, Auswahl_Uebertemperatur.SelectedIndex)
                .Regelung_Art_1 = GetItemData(Auswahl_Regelung_Art_1, Auswahl_Regelung_Art_1.SelectedIndex) ' Wandheizung - Regelung
                ' Group 1 reads its single-room control, certified-product, raised-radiation and
                ' supply/exhaust-air settings from the controls ending in _HK. Group 2 reads the
                ' matching settings from the controls ending in _FBH further down.
                .Einzelraumregelsystem_1 = GetItemData(Auswahl_Einzelraumregelsystem_HK, Auswahl_Einzelraumregelsystem_HK.SelectedIndex) ' Wandheizung - Regelung
                ' CSng converts with the current culture and accepts decimals, so "2,5" becomes
                ' 2.5 under a German culture. An empty or non-numeric box throws and sends the
                ' whole save to the Catch, so each count box must hold a number even when its
                ' heating group is not used.
                .Anzahl_Antriebe_1 = CSng(Text_Anzahl_Antriebe_1.Text) ' Wandheizung - Regelung
                .Antriebe_Art_1 = GetItemData(Auswahl_Antriebe_Art_1, Auswahl_Antriebe_Art_1.SelectedIndex) ' Wandheizung - Regelung
                .Anzahl_Ventilatoren_1 = CSng(Text_Anzahl_Ventilatoren_1.Text) ' Wandheizung - Regelung
                .Anzahl_Pumpen_1 = CSng(Text_Anzahl_Pumpen_1.Text) ' Wandheizung - Regelung
                .intermittierende_Betriebsweise_1 = Check_intermittierende_Betriebsweise_1.Checked ' Wandheizung - intermittierende Betriebsweise
                .Zertifizierte_Produkte_1 = Check_Zertifizierte_Produkte_HK.Checked
                .erhoehte_Strahlung_1 = Check_erhoehte_Strahlung_HK.Checked
                .Zu_Abluft_vorhanden_1 = Check_Zu_Abluft_vorhanden_HK.Checked ' Wandheizung - Regelung
                ' Only group 1 stores an induction-unit flag. The later groups have no matching
                ' field in this handler.
                .Induktionsgeraete_vorhanden_1 = Check_Induktionsgeraete_vorhanden_HK.Checked ' Wandheizung - Regelung

                ' ** Flächenheizung 2
                If Gesetzgebung = 5 Or Gesetzgebung = 6 Then
                    ' Written only when the law code is 5 or 6. Under any other code the record
                    ' keeps whatever value it held before this save.
                    .Waermetraegermedium_2 = GetItemData(Auswahl_Waermetraegermedium_2, Auswahl_Waermetraegermedium_2.SelectedIndex)   ' Fußbodenheizung - Wärmeträger
                End If
                .Flaechenheizung_System_2 = GetItemData(Auswahl_Flaechenheizung_System_2, Auswahl_Flaechenheizung_System_2.SelectedIndex) ' Fußbodenheizung - System
                ' The water and electric control kinds are both read from their own lists
                ' whichever floor-heating system is selected, so both fields are overwritten on
                ' every save.
                .Regelung_Art_Wasser_2 = GetItemData(Auswahl_Regelung_Art_Wasser_2, Auswahl_Regelung_Art_Wasser_2.SelectedIndex) ' Fußbodenheizung - Regelung
                .Regelung_Art_Elektro_2 = GetItemData(Auswahl_Regelung_Art_Elektro_2, Auswahl_Regelung_Art_Elektro_2.SelectedIndex) ' Fußbodenheizung - Regelung
                .Daemmung_Art_2 = GetItemData(Auswahl_Daemmung_Art_2, Auswahl_Daemmung_Art_2.SelectedIndex) ' Fußbodenheizung - Dämmung

                .Einzelraumregelsystem_2 = GetItemData(Auswahl_Einzelraumregelsystem_FBH, Auswahl_Einzelraumregelsystem_FBH.SelectedIndex) ' Fußbodenheizung - Regelung
                ' Each of groups 2 to 4 has its own drives, fans and pumps boxes, converted the
                ' same way as group 1, and each box must parse for the save to succeed.
                .Anzahl_Antriebe_2 = CSng(Text_Anzahl_Antriebe_2.Text)
                .Antriebe_Art_2 = GetItemData(Auswahl_Antriebe_Art_2, Auswahl_Antriebe_Art_2.SelectedIndex)
                .Anzahl_Ventilatoren_2 = CSng(Text_Anzahl_Ventilatoren_2.Text)
                .Anzahl_Pumpen_2 = CSng(Text_Anzahl_Pumpen_2.Text)
                .intermittierende_Betriebsweise_2 = Check_intermittierende_Betriebsweise_2.Checked

                .Zertifizierte_Produkte_2 = Check_Zertifizierte_Produkte_FBH.Checked ' Flächenheizung - ZertifizierteProdukte
                .erhoehte_Strahlung_2 = Check_erhoehte_Strahlung_FBH.Checked ' Heizungsart Flächenheizung
                .Zu_Abluft_vorhanden_2 = Check_Zu_Abluft_vorhanden_FBH.Checked

                ' ** Elektroheizung 3
                .Heizkreisanordnung_3 = GetItemData(Auswahl_Heizkreisanordnung_3, Auswahl_Heizkreisanordnung_3.SelectedIndex) ' Elektroheizung - Heizkreisanordnung
                .Elektroheizung_Art_3 = GetItemData(Auswahl_Elektroheizung_Art_3, Auswahl_Elektroheizung_Art_3.SelectedIndex) ' Elektroheizung - Art
                ' Direct-heater and storage-heater control are read independently of the chosen
                ' electric heater kind, so both fields are overwritten on every save.
                .Regelung_Art_Direktheizung_3 = GetItemData(Auswahl_Regelung_Art_Direktheizung_3, Auswahl_Regelung_Art_Direktheizung_3.SelectedIndex) ' Elektroheizung - Regelung
                .Regelung_Art_Speicherheizung_3 = GetItemData(Auswahl_Regelung_Art_Speicherheizung_3, Auswahl_Regelung_Art_Speicherheizung_3.SelectedIndex) ' Elektroheizung - Regelung
                .Anzahl_Antriebe_3 = CSng(Text_Anzahl_Antriebe_3.Text)
                .Antriebe_Art_3 = GetItemData(Auswahl_Antriebe_Art_3, Auswahl_Antriebe_Art_3.SelectedIndex)
                .Anzahl_Ventilatoren_3 = CSng(Text_Anzahl_Ventilatoren_3.Text)
                .Anzahl_Pumpen_3 = CSng(Text_Anzahl_Pumpen_3.Text)
                .intermittierende_Betriebsweise_3 = Check_intermittierende_Betriebsweise_3.Checked

                ' ** Luftheizung 4
                .Luftheizung_Art_4 = GetItemData(Auswahl_Luftheizung_Art_4, Auswahl_Luftheizung_Art_4.SelectedIndex)


                ' Group 4 stores its kind, control quality, drive kind and three counts. It has no
                ' arrangement, certified-product or intermittent-operation field here.
                .Regelguete_4 = GetItemData(Auswahl_Regelguete_4, Auswahl_Regelguete_4.SelectedIndex)

                .Anzahl_Antriebe_4 = CSng(Text_Anzahl_Antriebe_4.Text)
                .Antriebe_Art_4 = GetItemData(Auswahl_Antriebe_Art_4, Auswahl_Antriebe_Art_4.SelectedIndex)
                .Anzahl_Ventilatoren_4 = CSng(Text_Anzahl_Ventilatoren_4.Text)
                .Anzahl_Pumpen_4 = CSng(Text_Anzahl_Pumpen_4.Text)

                ' ** Hallenheizung 5
                .Hallenheizung_Art_5 = GetItemData(Auswahl_Hallenheizung_Art_5, Auswahl_Hallenheizung_Art_5.SelectedIndex)

                .Regelung_Art_5 = GetItemData(Auswahl_Regelung_Art_5, Auswahl_Regelung_Art_5.SelectedIndex)

                ' Room height is stored as the item data of the chosen list entry, so it is a
                ' coded choice rather than a typed number.
                .Raumhoehe_5 = GetItemData(Auswahl_Raumhoehe_5, Auswahl_Raumhoehe_5.SelectedIndex)

                .Hallenheizung_System_5 = GetItemData(Auswahl_Hallenheizung_System_5, Auswahl_Hallenheizung_System_5.SelectedIndex)

                If Gesetzgebung = 5 Or Gesetzgebung = 6 Then
                    ' Outlet arrangement and air distribution follow the same law-code 5 or 6
                    ' condition as Waermetraegermedium_2 above. Under other codes both keep their
                    ' earlier values.
                    .Anordnung_Luftauslaesse_5 = GetItemData(Auswahl_Anordnung_Luftauslaesse_5, Auswahl_Anordnung_Luftauslaesse_5.SelectedIndex)
                    .Luftverteilung_Art_5 = GetItemData(Auswahl_Luftverteilung_Art_5, Auswahl_Luftverteilung_Art_5.SelectedIndex)
                End If

                .indirektes_System_Art_5 = GetItemData(Auswahl_indirektes_System_Art_5, Auswahl_indirektes_System_Art_5.SelectedIndex)

                .direktes_System_Art_5 = GetItemData(Auswahl_direktes_System_Art_5, Auswahl_direktes_System_Art_5.SelectedIndex)

                .Waermestrahlers_Art_5 = GetItemData(Auswahl_Waermestrahlers_Art_5, Auswahl_Waermestrahlers_Art_5.SelectedIndex)

                .Fussbodenheizung_Art_5 = GetItemData(Auswahl_Fussbodenheizung_Art_5, Auswahl_Fussbodenheizung_Art_5.SelectedIndex)

                .Anzahl_Geraete_5 = CSng(Text_Anzahl_Ventilatoren_5.Text)

                .Zertifizierte_Produkte_5 = Check_Zertifizierte_Produkte_5.Checked
                ' The auxiliary-energy choices are stored only for law codes 8, 10, 12 and 14. For
                ' 5, 6 or the default 0, all three fields keep their earlier values.
                Select Case Gesetzgebung
                    Case 8, 10, 12, 14


                        .Hilfsenergie_System_5 = GetItemData(Auswahl_Hallenheizung_Hilfsenergie_System_5, Auswahl_Hallenheizung_Hilfsenergie_System_5.SelectedIndex)


                        ' The decentral and central variants are both stored whatever
                        ' auxiliary-energy system was chosen just above. This handler does not
                        ' pick one of them based on that system.
                        .Hilfsenergie_Art_System_dezentral_5 = GetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.SelectedIndex)
                        .Hilfsenergie_Art_System_zentral_5 = GetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.SelectedIndex)
                End Select


                ' Wärmeverteilung
                .Verteilung_Art_Berechnung = GetItemData(Auswahl_Art_Berechnung, Auswahl_Art_Berechnung.SelectedIndex)
                ' The distribution section is written unconditionally, even when
                ' Verteilung_vorhanden is False, so the record always carries the dialog's current
                ' choices for it.
                .Verteilung_Gruppe_Berechnung = GetItemData(Auswahl_Gruppe_Berechnung, Auswahl_Gruppe_Berechnung.SelectedIndex)
                .Netzform = GetItemData(Auswahl_Netzform, Auswahl_Netzform.SelectedIndex)
                ' The balancing choice and its one-pipe and two-pipe variants are stored side by
                ' side. None of them is cleared or chosen based on the others.
                .hydraulischer_Abgleich_Auswahl = GetItemData(Auswahl_hydraulischer_Abgleich, Auswahl_hydraulischer_Abgleich.SelectedIndex)
                .hydraulischer_Abgleich_Ein_Rohr_System = GetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.SelectedIndex)
                .hydraulischer_Abgleich_Zwei_Rohr_System = GetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.SelectedIndex)
                ' The radiator count comes from the item data of a list entry, so it is a coded
                ' choice rather than a typed number.
                .hydraulischer_Anzahl_Heizkoerper = GetItemData(Auswahl_Anzahl_Heizkoerper, Auswahl_Anzahl_Heizkoerper.SelectedIndex)
                .Verteilleitungen = GetItemData(Auswahl_Verteilleitungen, Auswahl_Verteilleitungen.SelectedIndex)
                .Verteilleitungen_Zone = GetItemData(Auswahl_Verteilleitungen_Zone, Auswahl_Verteilleitungen_Zone.SelectedIndex)
                .Strangleitungen = GetItemData(Auswahl_Strangleitungen, Auswahl_Strangleitungen.SelectedIndex)
                .Anbindeleitungen = GetItemData(Auswahl_Anbindeleitungen, Auswahl_Anbindeleitungen.SelectedIndex)
                .Auslegung_Heizungspumpe = GetItemData(Auswahl_Auslegung_Heizungspumpe, Auswahl_Auslegung_Heizungspumpe.SelectedIndex)
                .Pumpenregelung = GetItemData(Auswahl_Pumpenregelung, Auswahl_Pumpenregelung.SelectedIndex)
                .Pumpenmanagement = GetItemData(Auswahl_Pumpenmanagement, Auswahl_Pumpenmanagement.SelectedIndex)

                .Energieeffizienzindex_Pumpe_EEI = Check_Energieeffizienzindex_Pumpe_EEI.Checked
                ' The EEI value is read through the control's Value property rather than Text, so
                ' no text conversion happens on this line. It is stored even when the EEI check
                ' box is cleared.
                .Energieeffizienzindex_Pumpe_EEI_Wert = Text_Energieeffizienzindex_Pumpe_EEI.Value

                ' intermittierende Betriebsweise
                .Ueberstromventiele_vorhanden = Check_Ueberstromventiele_vorhanden.Checked
                ' This section-wide intermittent flag and its kind are separate from the per-group
                ' intermittent flags stored for groups 1 to 3.
                .intermittierende_Betriebsweise = Check_intermittierende_Betriebsweise.Checked
                .intermittierende_Betriebsweise_Art = GetItemData(Auswahl_intermittierende_Betriebsweise, Auswahl_intermittierende_Betriebsweise.SelectedIndex)
                .Wasserinhalt_kleiner_150 = Check_Wasserinhalt_kleiner_150.Checked
                .Waermemengenzaehler_vorhanden = Check_Waermemengenzaehler_vorhanden.Checked

                ' ** Strangventile / Ventile
                .Strangamaturen_vorhanden = Check_Strangamaturen_vorhanden.Checked

                ' ** Warmwasserspeicher
                .Speicher_selber_Raum = Check_Speicher_selber_Raum.Checked ' Solar keine Anforderungen an Raum
                ' Storage type and zone are stored even when Speicher_vorhanden is False.
                .Speicher_Typ = GetItemData(Auswahl_Speichertyp, Auswahl_Speichertyp.SelectedIndex)
                .Speicher_Zone = GetItemData(Auswahl_Speicher_Zone, Auswahl_Speicher_Zone.SelectedIndex)

                ' ** Solarsystem
                .Solar_Anlagengroesse = GetItemData(Auswahl_Solar_Anlagengroesse, Auswahl_Solar_Anlagengroesse.SelectedIndex) ' Solar Anlagengröße
                .Solar_Kollektortyp = GetItemData(Auswahl_Solar_Kollektortyp, Auswahl_Solar_Kollektortyp.SelectedIndex)
                .Solar_Anlagenart = GetItemData(Auswahl_Solar_Anlagenart, Auswahl_Solar_Anlagenart.SelectedIndex)
                ' Build year, tilt and orientation are coded list choices taken as item data, not
                ' typed values.
                .Solar_Baujahr = GetItemData(Auswahl_Solar_Baujahr, Auswahl_Solar_Baujahr.SelectedIndex)
                .Solar_Neigung = GetItemData(Auswahl_Solar_Neigung, Auswahl_Solar_Neigung.SelectedIndex)
                .Solar_Ausrichtung = GetItemData(Auswahl_Solar_Ausrichtung, Auswahl_Solar_Ausrichtung.SelectedIndex)

                ' ** Auslegungstemperaturen
                .Auswahl_Auslegungstemperaturen = GetItemData(Auswahl_Auslegungstemperaturen, Auswahl_Auslegungstemperaturen.SelectedIndex)
                ' When the generator type is in the 125 to 149 range, the flow temperature was
                ' already parsed by CDbl for the limit check. It is parsed again here with CSng,
                ' which uses the same current culture, so any text the check accepted converts
                ' here too.
                .Vorlauftemperatur = CSng(Text_Vorlauftemperatur.Text)
                ' The return temperature has no range check and is not compared with the flow
                ' temperature.
                .Ruecklauftemperatur = CSng(Text_Ruecklauftemperatur.Text)

                ' ** Wärmeerzeuger
                ' Warmwasser
                .gleicher_Erzeuger_wie_Trinkwarmwasser = GetItemData(Auswahl_Gleicher_Erzeuger_Warmwasser, Auswahl_Gleicher_Erzeuger_Warmwasser.SelectedIndex)
                ' This is the same item data the check at the top keyed on, so the stored type is
                ' exactly the one tested against the 125 to 149 range.
                .Erzeuger_Typ = GetItemData(Auswahl_Erzeuger_Typ, Auswahl_Erzeuger_Typ.SelectedIndex)
                .Erzeuger_Energietraeger = GetItemData(Auswahl_Erzeuger_Brennstoff, Auswahl_Erzeuger_Brennstoff.SelectedIndex)
                .Erzeuger_Zone = GetItemData(Auswahl_Erzeuger_Zone, Auswahl_Erzeuger_Zone.SelectedIndex)

                ' - Kessel
                .Geblaeseunterstuetzte_Feuerung = Check_Geblaeseunterstuetzte_Feuerung.Checked
                .Kesselregulierung = Check_Kesselregulierung.Checked ' Kesselregulierung

                ' - Fernwärme
                .Erzeuger_Fernwaerme_Hausstation = GetItemData(Auswahl_Fernwaerme_Hausstation, Auswahl_Fernwaerme_Hausstation.SelectedIndex)
                .Erzeuger_Fernwaerme_Daemmklasse = GetItemData(Auswahl_Fernwaerme_Daemmklasse, Auswahl_Fernwaerme_Daemmklasse.SelectedIndex)
                .Erzeuger_Fernwaerme_Hausuebergabestation = GetItemData(Auswahl_Hausuebergabestation, Auswahl_Hausuebergabestation.SelectedIndex)
                .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = GetItemData(Auswahl_Vorlauftemperaturregelung, Auswahl_Vorlauftemperaturregelung.SelectedIndex)

                ' – Wärmepumpe
                .WP_Berechnungsart = GetItemData(Auswahl_Erzeuger_WP_Berechnungsart, Auswahl_Erzeuger_WP_Berechnungsart.SelectedIndex)
                .WP_Art_Beheizung = GetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, Auswahl_Erzeuger_WP_Betriebsmodus.SelectedIndex)
                .WP_Heizgrenztemperatur = GetItemData(Auswahl_WP_Heizgrenztemperatur, Auswahl_WP_Heizgrenztemperatur.SelectedIndex)
                .WP_Regelung = GetItemData(Auswahl_WP_Regelung, Auswahl_WP_Regelung.SelectedIndex)
                ' Build year goes to WP_Baujahr for law codes 5, 6, 8, 10 and 12. For code 14 the
                ' same list feeds WP_Baujahr_2026_alle_anderen and a second list feeds
                ' WP_Baujahr_2026_Luft_Wasser. Any other code, including the default 0, writes
                ' none of the three.
                Select Case Gesetzgebung
                    Case 5, 6, 8, 10, 12
                        .WP_Baujahr = GetItemData(Auswahl_WP_Baujahr, Auswahl_WP_Baujahr.SelectedIndex)
                    Case 14
                        .WP_Baujahr_2026_alle_anderen = GetItemData(Auswahl_WP_Baujahr, Auswahl_WP_Baujahr.SelectedIndex)
                        .WP_Baujahr_2026_Luft_Wasser = GetItemData(Auswahl_WP_Baujahr_Luft_Wasser, Auswahl_WP_Baujahr_Luft_Wasser.SelectedIndex)
                End Select

                .WP_Warmeverteilsystem = GetItemData(Auswahl_WP_Warmeverteilsystem, Auswahl_WP_Warmeverteilsystem.SelectedIndex)
                .WP_Eigenschaften_Flaechenheizung = GetItemData(Auswahl_WP_Eigenschaften_Flaechenheizung, Auswahl_WP_Eigenschaften_Flaechenheizung.SelectedIndex)
                .WP_Verlegeabstand = GetItemData(Auswahl_WP_Verlegeabstand, Auswahl_WP_Verlegeabstand.SelectedIndex)
                .WP_Wassergehalt = GetItemData(Auswahl_WP_Wassergehalt, Auswahl_WP_Wassergehalt.SelectedIndex)
                .WP_Betriebsmodus = GetItemData(Auswahl_WP_Betriebsart, Auswahl_WP_Betriebsart.SelectedIndex)
                ' CInt rounds to the nearest whole number with ties to even. So "2,5" under a
                ' German culture becomes 2 and "-7,5" becomes -8. Text with letters or an empty
                ' box throws and ends in the Catch.
                .WP_Bivalenztemperatur = CInt(Text_WP_Bivalenztemperatur.Text)
                .WP_Abschalttemperatur = CInt(Text_WP_Abschalttemperatur.Text)
                ' The utility switch-off time is kept as a Single, while the bivalence and cut-off
                ' temperatures above are whole numbers.
                .WP_EVU_Abschaltzeit = CSng(Text_WP_EVU.Text)
                .WP_Heizleistung_Aktiv = Check_WP_Heizleistung.Checked
                ' Converted even when WP_Heizleistung_Aktiv is False, so this box must still hold
                ' a number or the whole save fails.
                .WP_Heizleistung = CSng(Text_WP_Heizleistung.Text)


                ' ** Referenzanlage
                .Referenzanlage = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

                ' Two renewable-energy blocks follow, one for the solar plant and one for a heat
                ' generator. Each has its own active flag, but all of its fields are written
                ' whatever that flag says.
                .EE2024_Aktiv_Solaranlage = Check_Erneuerbare_Energie_Aktiv_1.Checked
                .EE2024_Heizwaermeerzeuger_Solaranlage = GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1, Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.SelectedIndex)
                .EE2024_Energietraeger_Solaranlage = GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_1, Auswahl_Erneuerbare_Energie_Energietraeger_1.SelectedIndex)
                .EE2024_Zuordnung_Solaranlage = GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_1, Auswahl_Erneuerbare_Energie_Zuordnung_1.SelectedIndex)
                .EE2024_Aktiv_Waermeerzeuger = Check_Erneuerbare_Energie_Aktiv_2.Checked
                .EE2024_Heizwaermeerzeuger_Waermeerzeuger = GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2, Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.SelectedIndex)
                .EE2024_Energietraeger_Waermeerzeuger = GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_2, Auswahl_Erneuerbare_Energie_Energietraeger_2.SelectedIndex)
                .EE2024_Zuordnung_Waermeerzeuger = GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_2, Auswahl_Erneuerbare_Energie_Zuordnung_2.SelectedIndex)
                ' Only the heat-generator block carries a share value, converted with CSng and
                ' subject to the same parse failure as the other text boxes.
                .EE2024_Energietraeger_Anteil_Waermeerzeuger = CSng(Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Text)

                ' The dump runs inside the With block after every assignment, so it reads the
                ' record rather than the controls. Fields skipped by the law-code conditions
                ' therefore show their values from before this save.
                If VB_Version.Entwicklung = True Then
                    ' Calls with one argument write separator lines. Calls with two pass the field
                    ' name as text and then the field's current value.
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Bezeichnung", .Bezeichnung)
                    Debugwert_schreiben(".Aktiv", .Aktiv)
                    Debugwert_schreiben(".Uebergabe_vorhanden", .Uebergabe_vorhanden)
                    Debugwert_schreiben(".Verteilung_vorhanden", .Verteilung_vorhanden)
                    Debugwert_schreiben(".Speicher_vorhanden", .Speicher_vorhanden)
                    Debugwert_schreiben(".Solaranlage_vorhanden", .Solaranlage_vorhanden)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Uebergabe_Typ", .Uebergabe_Typ)
                    Debugwert_schreiben(".Heizkreisanordnung_1", .Heizkreisanordnung_1)
                    Debugwert_schreiben(".Uebertemperatur_1", .Uebertemperatur_1)
                    Debugwert_schreiben(".Regelung_Art_1", .Regelung_Art_1)
                    Debugwert_schreiben(".Einzelraumregelsystem_1", .Einzelraumregelsystem_1)
                    Debugwert_schreiben(".Anzahl_Antriebe_1", .Anzahl_Antriebe_1)
                    Debugwert_schreiben(".Antriebe_Art_1", .Antriebe_Art_1)
                    Debugwert_schreiben(".Anzahl_Ventilatoren_1", .Anzahl_Ventilatoren_1)
                    Debugwert_schreiben(".Anzahl_Pumpen_1", .Anzahl_Pumpen_1)
                    Debugwert_schreiben(".intermittierende_Betriebsweise_1", .intermittierende_Betriebsweise_1)
                    Debugwert_schreiben(".Zertifizierte_Produkte_1", .Zertifizierte_Produkte_1)
                    Debugwert_schreiben(".erhoehte_Strahlung_1", .erhoehte_Strahlung_1)
                    Debugwert_schreiben(".Zu_Abluft_vorhanden_1", .Zu_Abluft_vorhanden_1)
                    Debugwert_schreiben(".Induktionsgeraete_vorhanden_1", .Induktionsgeraete_vorhanden_1)
                    ' Logged on every save, although it is written only for law codes 5 and 6.
                    Debugwert_schreiben(".Waermetraegermedium_2", .Waermetraegermedium_2)
                    Debugwert_schreiben(".Flaechenheizung_System_2", .Flaechenheizung_System_2)
                    Debugwert_schreiben(".Regelung_Art_Wasser_2", .Regelung_Art_Wasser_2)
                    Debugwert_schreiben(".Regelung_Art_Elektro_2", .Regelung_Art_Elektro_2)
                    Debugwert_schreiben(".Daemmung_Art_2", .Daemmung_Art_2)
                    Debugwert_schreiben(".Einzelraumregelsystem_2", .Einzelraumregelsystem_2)
                    Debugwert_schreiben(".Anzahl_Antriebe_2", .Anzahl_Antriebe_2)
                    Debugwert_schreiben(".Antriebe_Art_2", .Antriebe_Art_2)
                    Debugwert_schreiben(".Anzahl_Ventilatoren_2", .Anzahl_Ventilatoren_2)
                    Debugwert_schreiben(".Anzahl_Pumpen_2", .Anzahl_Pumpen_2)
                    Debugwert_schreiben(".intermittierende_Betriebsweise_2", .intermittierende_Betriebsweise_2)
                    Debugwert_schreiben(".Zertifizierte_Produkte_2", .Zertifizierte_Produkte_2)
                    Debugwert_schreiben(".erhoehte_Strahlung_2", .erhoehte_Strahlung_2)
                    Debugwert_schreiben(".Zu_Abluft_vorhanden_2", .Zu_Abluft_vorhanden_2)
                    Debugwert_schreiben(".Heizkreisanordnung_3", .Heizkreisanordnung_3)
                    Debugwert_schreiben(".Elektroheizung_Art_3", .Elektroheizung_Art_3)
                    Debugwert_schreiben(".Regelung_Art_Direktheizung_3", .Regelung_Art_Direktheizung_3)
                    Debugwert_schreiben(".Regelung_Art_Speicherheizung_3", .Regelung_Art_Speicherheizung_3)
                    Debugwert_schreiben(".Anzahl_Antriebe_3", .Anzahl_Antriebe_3)
                    Debugwert_schreiben(".Antriebe_Art_3", .Antriebe_Art_3)
                    Debugwert_schreiben(".Anzahl_Ventilatoren_3", .Anzahl_Ventilatoren_3)
                    Debugwert_schreiben(".Anzahl_Pumpen_3", .Anzahl_Pumpen_3)
                    Debugwert_schreiben(".intermittierende_Betriebsweise_3", .intermittierende_Betriebsweise_3)
                    Debugwert_schreiben(".Luftheizung_Art_4", .Luftheizung_Art_4)
                    Debugwert_schreiben(".Regelguete_4", .Regelguete_4)
                    Debugwert_schreiben(".Anzahl_Antriebe_4", .Anzahl_Antriebe_4)
                    Debugwert_schreiben(".Antriebe_Art_4", .Antriebe_Art_4)
                    Debugwert_schreiben(".Anzahl_Ventilatoren_4", .Anzahl_Ventilatoren_4)
                    Debugwert_schreiben(".Anzahl_Pumpen_4", .Anzahl_Pumpen_4)
                    Debugwert_schreiben(".Hallenheizung_Art_5", .Hallenheizung_Art_5)
                    Debugwert_schreiben(".Regelung_Art_5", .Regelung_Art_5)
                    Debugwert_schreiben(".Raumhoehe_5", .Raumhoehe_5)
                    Debugwert_schreiben(".Hallenheizung_System_5", .Hallenheizung_System_5)
                    ' These two are logged unconditionally but written only for law codes 5 and 6.
                    Debugwert_schreiben(".Anordnung_Luftauslaesse_5", .Anordnung_Luftauslaesse_5)
                    Debugwert_schreiben(".Luftverteilung_Art_5", .Luftverteilung_Art_5)
                    Debugwert_schreiben(".indirektes_System_Art_5", .indirektes_System_Art_5)
                    Debugwert_schreiben(".direktes_System_Art_5", .direktes_System_Art_5)
                    Debugwert_schreiben(".Waermestrahlers_Art_5", .Waermestrahlers_Art_5)
                    Debugwert_schreiben(".Fussbodenheizung_Art_5", .Fussbodenheizung_Art_5)
                    Debugwert_schreiben(".Anzahl_Geraete_5", .Anzahl_Geraete_5)
                    Debugwert_schreiben(".Zertifizierte_Produkte_5", .Zertifizierte_Produkte_5)
                    ' The three auxiliary-energy fields are logged even when the law code skipped
                    ' writing them.
                    Debugwert_schreiben(".Hilfsenergie_System_5", .Hilfsenergie_System_5)
                    Debugwert_schreiben(".Hilfsenergie_Art_System_dezentral_5", .Hilfsenergie_Art_System_dezentral_5)
                    Debugwert_schreiben(".Hilfsenergie_Art_System_zentral_5", .Hilfsenergie_Art_System_zentral_5)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Verteilung_Art_Berechnung", .Verteilung_Art_Berechnung)
                    Debugwert_schreiben(".Verteilung_Gruppe_Berechnung", .Verteilung_Gruppe_Berechnung)
                    Debugwert_schreiben(".Netzform", .Netzform)
                    Debugwert_schreiben(".hydraulischer_Abgleich_Auswahl", .hydraulischer_Abgleich_Auswahl)
                    Debugwert_schreiben(".hydraulischer_Abgleich_Ein_Rohr_System", .hydraulischer_Abgleich_Ein_Rohr_System)
                    Debugwert_schreiben(".hydraulischer_Abgleich_Zwei_Rohr_System", .hydraulischer_Abgleich_Zwei_Rohr_System)
                    Debugwert_schreiben(".hydraulischer_Anzahl_Heizkoerper", .hydraulischer_Anzahl_Heizkoerper)
                    Debugwert_schreiben(".Verteilleitungen", .Verteilleitungen)
                    Debugwert_schreiben(".Verteilleitungen_Zone", .Verteilleitungen_Zone)
                    Debugwert_schreiben(".Strangleitungen", .Strangleitungen)
                    Debugwert_schreiben(".Anbindeleitungen", .Anbindeleitungen)
                    Debugwert_schreiben(".Auslegung_Heizungspumpe", .Auslegung_Heizungspumpe)
                    Debugwert_schreiben(".Pumpenregelung", .Pumpenregelung)
                    Debugwert_schreiben(".Pumpenmanagement", .Pumpenmanagement)
                    Debugwert_schreiben(".Energieeffizienzindex_Pumpe_EEI", .Energieeffizienzindex_Pumpe_EEI)
                    Debugwert_schreiben(".Energieeffizienzindex_Pumpe_EEI_Wert", .Energieeffizienzindex_Pumpe_EEI_Wert)
                    Debugwert_schreiben(".Ueberstromventiele_vorhanden", .Ueberstromventiele_vorhanden)
                    Debugwert_schreiben(".intermittierende_Betriebsweise", .intermittierende_Betriebsweise)
                    Debugwert_schreiben(".intermittierende_Betriebsweise_Art", .intermittierende_Betriebsweise_Art)
                    Debugwert_schreiben(".Wasserinhalt_kleiner_150", .Wasserinhalt_kleiner_150)
                    Debugwert_schreiben(".Waermemengenzaehler_vorhanden", .Waermemengenzaehler_vorhanden)
                    Debugwert_schreiben(".Strangamaturen_vorhanden", .Strangamaturen_vorhanden)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Speicher_selber_Raum", .Speicher_selber_Raum)
                    Debugwert_schreiben(".Speicher_Typ", .Speicher_Typ)
                    Debugwert_schreiben(".Speicher_Zone", .Speicher_Zone)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Solar_Anlagengroesse", .Solar_Anlagengroesse)
                    Debugwert_schreiben(".Solar_Kollektortyp", .Solar_Kollektortyp)
                    Debugwert_schreiben(".Solar_Anlagenart", .Solar_Anlagenart)
                    Debugwert_schreiben(".Solar_Baujahr", .Solar_Baujahr)
                    Debugwert_schreiben(".Solar_Neigung", .Solar_Neigung)
                    Debugwert_schreiben(".Solar_Ausrichtung", .Solar_Ausrichtung)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Auswahl_Auslegungstemperaturen", .Auswahl_Auslegungstemperaturen)
                    Debugwert_schreiben(".Vorlauftemperatur", .Vorlauftemperatur)
                    Debugwert_schreiben(".Ruecklauftemperatur", .Ruecklauftemperatur)
                    Debugwert_schreiben(".gleicher_Erzeuger_wie_Trinkwarmwasser", .gleicher_Erzeuger_wie_Trinkwarmwasser)
                    Debugwert_schreiben(".Erzeuger_Typ", .Erzeuger_Typ)
                    Debugwert_schreiben(".Erzeuger_Energietraeger", .Erzeuger_Energietraeger)
                    Debugwert_schreiben(".Erzeuger_Zone", .Erzeuger_Zone)
                    Debugwert_schreiben(".Geblaeseunterstuetzte_Feuerung", .Geblaeseunterstuetzte_Feuerung)
                    Debugwert_schreiben(".Kesselregulierung", .Kesselregulierung)
                    Debugwert_schreiben(".Erzeuger_Fernwaerme_Hausstation", .Erzeuger_Fernwaerme_Hausstation)
                    Debugwert_schreiben(".Erzeuger_Fernwaerme_Daemmklasse", .Erzeuger_Fernwaerme_Daemmklasse)
                    Debugwert_schreiben(".Erzeuger_Fernwaerme_Hausuebergabestation", .Erzeuger_Fernwaerme_Hausuebergabestation)
                    Debugwert_schreiben(".Erzeuger_Fernwaerme_Vorlauftemperaturregelung", .Erzeuger_Fernwaerme_Vorlauftemperaturregelung)
                    Debugwert_schreiben(".WP_Berechnungsart", .WP_Berechnungsart)
                    Debugwert_schreiben(".WP_Art_Beheizung", .WP_Art_Beheizung)
                    Debugwert_schreiben(".WP_Heizgrenztemperatur", .WP_Heizgrenztemperatur)
                    Debugwert_schreiben(".WP_Regelung", .WP_Regelung)
                    ' All three build-year fields are logged, although at most two of them were
                    ' written in this save.
                    Debugwert_schreiben(".WP_Baujahr", .WP_Baujahr)
                    Debugwert_schreiben(".WP_Baujahr_2026_Luft_Wasser", .WP_Baujahr_2026_Luft_Wasser)
                    Debugwert_schreiben(".WP_Baujahr_2026_alle_anderen", .WP_Baujahr_2026_alle_anderen)
                    Debugwert_schreiben(".WP_Warmeverteilsystem", .WP_Warmeverteilsystem)
                    Debugwert_schreiben(".WP_Eigenschaften_Flaechenheizung", .WP_Eigenschaften_Flaechenheizung)
                    Debugwert_schreiben(".WP_Verlegeabstand", .WP_Verlegeabstand)
                    Debugwert_schreiben(".WP_Wassergehalt", .WP_Wassergehalt)
                    Debugwert_schreiben(".WP_Betriebsmodus", .WP_Betriebsmodus)
                    Debugwert_schreiben(".WP_Bivalenztemperatur", .WP_Bivalenztemperatur)
                    Debugwert_schreiben(".WP_Abschalttemperatur", .WP_Abschalttemperatur)
                    Debugwert_schreiben(".WP_EVU_Abschaltzeit", .WP_EVU_Abschaltzeit)
                    Debugwert_schreiben(".WP_Heizleistung_Aktiv", .WP_Heizleistung_Aktiv)
                    Debugwert_schreiben(".WP_Heizleistung", .WP_Heizleistung)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".EE2024_Aktiv_Solaranlage", .EE2024_Aktiv_Solaranlage)
                    Debugwert_schreiben(".EE2024_Heizwaermeerzeuger_Solaranlage", .EE2024_Heizwaermeerzeuger_Solaranlage)
                    Debugwert_schreiben(".EE2024_Energietraeger_Solaranlage", .EE2024_Energietraeger_Solaranlage)
                    Debugwert_schreiben(".EE2024_Zuordnung_Solaranlage", .EE2024_Zuordnung_Solaranlage)
                    Debugwert_schreiben(".EE2024_Aktiv_Waermeerzeuger", .EE2024_Aktiv_Waermeerzeuger)
                    Debugwert_schreiben(".EE2024_Heizwaermeerzeuger_Waermeerzeuger", .EE2024_Heizwaermeerzeuger_Waermeerzeuger)
                    Debugwert_schreiben(".EE2024_Energietraeger_Waermeerzeuger", .EE2024_Energietraeger_Waermeerzeuger)
                    Debugwert_schreiben(".EE2024_Zuordnung_Waermeerzeuger", .EE2024_Zuordnung_Waermeerzeuger)
                    Debugwert_schreiben(".EE2024_Energietraeger_Anteil_Waermeerzeuger", .EE2024_Energietraeger_Anteil_Waermeerzeuger)
                    Debugwert_schreiben("'---------------------------------------------------")
                    ' Referenzanlage is logged last, after the renewable-energy fields, though it
                    ' was written before them.
                    Debugwert_schreiben(".Referenzanlage", .Referenzanlage)
                    Debugwert_schreiben("'---------------------------------------------------")
                End If

            End With

            ' Hidden only after all values are written, so a failure leaves the dialog on screen
            ' for correction.
            Me.Visible = False

        Catch ex As Exception
            ' Any conversion or lookup error in the block lands here and is shown as message plus
            ' stack trace. The record is restored to its state before writing and the dialog stays
            ' open for correction.
            MsgBox(ex.Message + ex.StackTrace)
            ' The guard matters when the failure came before the record was saved, such as
            ' non-numeric text in the CDbl flow-temperature check. Heizung_vorher is then Nothing,
            ' and nothing is put back.
            If Heizung_vorher IsNot Nothing Then VB_Heizung(VB_Nummer_Anlage) = Heizung_vorher
            ' Leaving here skips the flag and the close calls below, so after an error the dialog
            ' is still visible and can be corrected and confirmed again.
            Exit Sub
        End Try


        ' Reached only on success, not after the two validation exits or a caught exception
        ' above. Keep this flag set before formschliessen runs.
        Sofortbeenden = 1
        ' formschliessen is called with the form's Name string rather than the form object, and it
        ' runs before Me.Close.
        formschliessen(Me.Name)
        ' Close runs on a form already hidden inside the Try, as the last step of a successful
        ' save.
        Me.Close()
    End Sub


End Class
