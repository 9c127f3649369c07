' Fills the hot-water plant detail form from one stored record when the form loads, so the
' controls show the saved state before the user changes anything. The Load handler reads the
' element of VB_Warmwasser chosen by VB_Nummer_Anlage and copies its fields into text boxes, check
' boxes and combo boxes. Each combo box is set by scanning its items for the one whose VB6 item
' data equals the stored integer code. For that to work, every list must already hold its items
' and item data when Load runs. The shared value EnEV decides which heat pump combo boxes are
' filled.
#Region "Imports"

Imports Microsoft.VisualBasic.Compatibility

#End Region

Partial Public Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

    ''' <summary>
    ''' Runs on the form's Load event and only reads the record. Nothing here writes values back
    ''' into VB_Warmwasser. Fields are copied top to bottom in the order shown.
    ''' </summary>
    Private Sub Form_Anlage_Warmwasser_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

#Region "Variablen"

        ' Shared counter for every list scan below. It is a Single but holds only whole numbers
        ' from 0 to Count - 1, so the conversion to Integer for GetItemData and SelectedIndex
        ' gives the exact index.
        Dim i As Single

#End Region

        ' The record expression is evaluated once for the whole block, so every dotted member
        ' below comes from the same element. VB_Nummer_Anlage must select an existing record
        ' before the form is loaded.
        With VB_Warmwasser(VB_Nummer_Anlage)

            .Bezeichnung.ToString()
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

#Region "Daten einlesen"

            ' Passing -1 as the digits argument of FormatNumber uses the regional settings for the
            ' number of decimals. The area therefore appears with the user's decimal and grouping
            ' characters rather than a fixed precision.
            Text_Flaeche.Text = FormatNumber(.Flaeche, -1)

            ' Setting Checked raises CheckedChanged only when the value actually changes. Any
            ' handler on these boxes therefore runs during loading and sees only the controls
            ' filled above this point.
            Check_Speicher_vorhanden.Checked = .Speicher_vorhanden
            Check_Solaranlage_vorhanden.Checked = .Solaranlage_vorhanden
            ' The stored value is an item-data code, not a list position, so each item is compared
            ' in turn. Example: items carrying data 3, 7 and 9 with a stored 7 give SelectedIndex
            ' 1. A stored 5 matches nothing and leaves the previous selection in place. An empty
            ' list runs no iterations, because the loop goes from 0 to -1. There is no Exit For,
            ' so if two items share a code the later one wins.
            For i = 0 To Auswahl_Korrektur_Waermebedarf.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Korrektur_Waermebedarf, i), Integer) = .Uebergabe_Korrektur_Waermebedarf) Then
                    Auswahl_Korrektur_Waermebedarf.SelectedIndex = i
                End If
            Next i

            ' Same code-to-index lookup, applied to the calculation type for distribution.
            For i = 0 To Auswahl_Art_Berechnung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Art_Berechnung, i), Integer) = .Verteilung_Art_Berechnung) Then
                    Auswahl_Art_Berechnung.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Gruppe_Berechnung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Gruppe_Berechnung, i), Integer) = .Verteilung_Gruppe_Berechnung) Then
                    Auswahl_Gruppe_Berechnung.SelectedIndex = i
                End If
            Next i
            ' Each distribution list is matched on its own. A code that is valid for one list is
            ' not checked against any other list here.
            For i = 0 To Auswahl_Gruppe_Dezentral_Berechnung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Gruppe_Dezentral_Berechnung, i), Integer) = .Verteilung_Gruppe_Dezentral_Berechnung) Then
                    Auswahl_Gruppe_Dezentral_Berechnung.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Gruppe_Dezentral_Typ.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Gruppe_Dezentral_Typ, i), Integer) = .Verteilung_Dezentral_Typ) Then
                    Auswahl_Gruppe_Dezentral_Typ.SelectedIndex = i
                End If
            Next i
            ' The decentral control flag goes straight into its check box. It sits between the
            ' decentral type and the circulation lists only in the order of assignment.
            Check_Dezentral_Regelung.Checked = .Verteilung_Dezentral_Regelung


            ' Circulation and circulation pump are two separate stored codes, each looked up in
            ' its own list.
            For i = 0 To Auswahl_Zirkulation.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Zirkulation, i), Integer) = .Verteilung_Zirkulation) Then
                    Auswahl_Zirkulation.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Zirkulationspumpe.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Zirkulationspumpe, i), Integer) = .Verteilung_Zirkulationspumpe) Then
                    Auswahl_Zirkulationspumpe.SelectedIndex = i
                End If
            Next i

            ' The distribution, riser and branch pipe types each use their own list. Their item
            ' data must contain the same codes that were saved for the record.
            For i = 0 To Auswahl_Verteilleitungen.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Verteilleitungen, i), Integer) = .Verteilleitungen_Typ) Then
                    Auswahl_Verteilleitungen.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Strangleitungen.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Strangleitungen, i), Integer) = .Strangleitungen_Typ) Then
                    Auswahl_Strangleitungen.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Stichleitungen.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Stichleitungen, i), Integer) = .Stichleitungen_Typ) Then
                    Auswahl_Stichleitungen.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Leitungsverlegung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Leitungsverlegung, i), Integer) = .Leitungsverlegung) Then
                    Auswahl_Leitungsverlegung.SelectedIndex = i
                End If
            Next i

            ' From here the storage fields are loaded: type and zone first, then the three
            ' separate Baujahr lists and the placement.
            For i = 0 To Auswahl_Speicher_Typ.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Speicher_Typ, i), Integer) = .Speicher_Typ) Then
                    Auswahl_Speicher_Typ.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Speicher_Zone.Items.Count - 1
                If (CType(VB6.GetItemData((Auswahl_Speicher_Zone), i), Integer) = .Speicher_Zone) Then
                    Auswahl_Speicher_Zone.SelectedIndex = i
                End If
            Next i

            ' Each of the three Baujahr lists is matched against its own stored field, so the
            ' three selections can differ from one another.
            For i = 0 To Auswahl_Speicher_Baujahr_1.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Speicher_Baujahr_1, i), Integer) = .Speicher_Baujahr_1) Then
                    Auswahl_Speicher_Baujahr_1.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Speicher_Baujahr_2.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Speicher_Baujahr_2, i), Integer) = .Speicher_Baujahr_2) Then
                    Auswahl_Speicher_Baujahr_2.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Speicher_Baujahr_3.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Speicher_Baujahr_3, i), Integer) = .Speicher_Baujahr_3) Then
                    Auswahl_Speicher_Baujahr_3.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Speicher_Aufstellung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Speicher_Aufstellung, i), Integer) = .Speicher_Aufstellung) Then
                    Auswahl_Speicher_Aufstellung.SelectedIndex = i
                End If
            Next i

            ' If the stored electric storage type code is not in the list, this combo keeps
            ' whatever selection it had before loading.
            For i = 0 To Auswahl_Speicher_Elektrospeichertyp.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Speicher_Elektrospeichertyp, i), Integer) = .Speicher_Elektrospeichertyp) Then
                    Auswahl_Speicher_Elektrospeichertyp.SelectedIndex = i
                End If
            Next i

            Check_Speicher_selber_Raum.Checked = .Speicher_selber_Raum

            ' The generator fields follow. Type, energy source and zone are each resolved through
            ' item data like the lists above.
            For i = 0 To Auswahl_Erzeuger_Typ.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erzeuger_Typ, i), Integer) = .Erzeuger_Typ) Then
                    Auswahl_Erzeuger_Typ.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Erzeuger_Brennstoff.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erzeuger_Brennstoff, i), Integer) = .Erzeuger_Energietraeger) Then
                    Auswahl_Erzeuger_Brennstoff.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Erzeuger_Zone.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erzeuger_Zone, i), Integer) = .Erzeuger_Zone) Then
                    Auswahl_Erzeuger_Zone.SelectedIndex = i
                End If
            Next i

            ' The district heating house station and insulation class lists are filled regardless
            ' of the generator type that was selected just above.
            For i = 0 To Auswahl_Fernwaerme_Hausstation.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Fernwaerme_Hausstation, i), Integer) = .Erzeuger_Fernwaerme_Art_Hausstation) Then
                    Auswahl_Fernwaerme_Hausstation.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Fernwaerme_Daemmklasse.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Fernwaerme_Daemmklasse, i), Integer) = .Erzeuger_Fernwaerme_Daemmklasse) Then
                    Auswahl_Fernwaerme_Daemmklasse.SelectedIndex = i
                End If
            Next i

            ' Boolean field copied directly into the check box.
            Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Checked = .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung

            For i = 0 To Auswahl_Gleicher_Erzeuger_Heizung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Gleicher_Erzeuger_Heizung, i), Integer) = .Gleicher_Erzeuger_Heizung) Then
                    Auswahl_Gleicher_Erzeuger_Heizung.SelectedIndex = i
                End If
            Next i

            ' The two district heating lists for placement and flow temperature control also come
            ' from stored codes, not from list positions.
            For i = 0 To Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung, i), Integer) = .Erzeuger_Fernwaerme_Hausstation_Aufstellung) Then
                    Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung, i), Integer) = .Erzeuger_Fernwaerme_Vorlauftemperaturregelung) Then
                    Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Erzeuger_WP_Betriebsmodus.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, i), Integer) = .Erzeuger_WP_Betriebsmodus) Then
                    Auswahl_Erzeuger_WP_Betriebsmodus.SelectedIndex = i
                End If
            Next i

            ' EnEV chooses which stored heat pump Baujahr field feeds the combo boxes. For 5, 6,
            ' 8, 10 or 12 only Auswahl_WP_Baujahr is set, from Erzeuger_WP_Baujahr. For 14, see
            ' the next case. Any other value leaves both Baujahr lists untouched.
            Select Case EnEV
                Case 5, 6, 8, 10, 12
                    For i = 0 To Auswahl_WP_Baujahr.Items.Count - 1
                        If (CType(VB6.GetItemData(Auswahl_WP_Baujahr, i), Integer) = .Erzeuger_WP_Baujahr) Then
                            Auswahl_WP_Baujahr.SelectedIndex = i
                        End If
                    Next i
                ' For 14 the same Auswahl_WP_Baujahr list is filled from a different field,
                ' Erzeuger_WP_Baujahr_2026_alle_anderen. Auswahl_WP_Baujahr_Luft_Wasser is also
                ' filled, and only in this case.
                Case 14
                    For i = 0 To Auswahl_WP_Baujahr.Items.Count - 1
                        If (CType(VB6.GetItemData(Auswahl_WP_Baujahr, i), Integer) = .Erzeuger_WP_Baujahr_2026_alle_anderen) Then
                            Auswahl_WP_Baujahr.SelectedIndex = i
                        End If
                    Next i

                    For i = 0 To Auswahl_WP_Baujahr_Luft_Wasser.Items.Count - 1
                        If (CType(VB6.GetItemData(Auswahl_WP_Baujahr_Luft_Wasser, i), Integer) = .Erzeuger_WP_Baujahr_2026_Luft_Wasser) Then
                            Auswahl_WP_Baujahr_Luft_Wasser.SelectedIndex = i
                        End If
                    Next i
            End Select

            ' The heating output flag and its value are loaded outside the Select Case, so they
            ' are set for every EnEV value.
            Check_WP_Heizleistung.Checked = .Erzeuger_WP_Heizleistung_Aktiv
            ' The value is assigned directly rather than through FormatNumber. It appears in
            ' whatever form the implicit conversion to text produces.
            Text_WP_Heizleistung.Text = .Erzeuger_WP_Heizleistung

            ' The solar fields follow: plant type, collector type, plant kind, Baujahr, tilt and
            ' orientation, each found by its item-data code.
            For i = 0 To Auswahl_Solar_Anlagentyp.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Solar_Anlagentyp, i), Integer) = .Solar_Anlagentyp) Then
                    Auswahl_Solar_Anlagentyp.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Solar_Kollektortyp.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Solar_Kollektortyp, i), Integer) = .Solar_Kollektortyp) Then
                    Auswahl_Solar_Kollektortyp.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Solar_Anlagenart.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Solar_Anlagenart, i), Integer) = .Solar_Anlagenart) Then
                    Auswahl_Solar_Anlagenart.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Solar_Baujahr.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Solar_Baujahr, i), Integer) = .Solar_Baujahr) Then
                    Auswahl_Solar_Baujahr.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Solar_Neigung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Solar_Neigung, i), Integer) = .Solar_Neigung) Then
                    Auswahl_Solar_Neigung.SelectedIndex = i
                End If
            Next i

            For i = 0 To Auswahl_Solar_Ausrichtung.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Solar_Ausrichtung, i), Integer) = .Solar_Ausrichtung) Then
                    Auswahl_Solar_Ausrichtung.SelectedIndex = i
                End If
            Next i


            ' The manual solar values go into the text fields unformatted, the same way as the
            ' heating output.
            Wert_Solar_Manuell_Kollektorflaeche.Text = .Solar_Manuell_Kollektorflaeche
            Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Text = .Solar_Manuell_Speichervolumen_Bereitschaftsteil
            Wert_Solar_Manuell_Speichervolumen_Solarteil.Text = .Solar_Manuell_Speichervolumen_Solarteil

            ' Each manual value has its own activation box. The box and its text are loaded
            ' separately, and nothing here links one to the other.
            Check_Solar_Manuell_Kollektorflaeche.Checked = .Solar_Manuell_Kollektorflaeche_Aktiv
            Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Checked = .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv
            Check_Solar_Manuell_Speichervolumen_Solarteil.Checked = .Solar_Manuell_Speichervolumen_Solarteil_Aktiv

            ' Group 1 of the renewable energy controls takes its values from the EE2024 fields
            ' ending in Solaranlage.
            Check_Erneuerbare_Energie_Aktiv_1.Checked = .EE2024_Aktiv_Solaranlage

            For i = 0 To Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1, i), Integer) = .EE2024_Heizwaermeerzeuger_Solaranlage) Then
                    Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.SelectedIndex = i
                End If
            Next i
            ' The energy source and assignment for group 1 are matched by item data, like every
            ' other list.
            For i = 0 To Auswahl_Erneuerbare_Energie_Energietraeger_1.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_1, i), Integer) = .EE2024_Energietraeger_Solaranlage) Then
                    Auswahl_Erneuerbare_Energie_Energietraeger_1.SelectedIndex = i
                End If
            Next i
            For i = 0 To Auswahl_Erneuerbare_Energie_Zuordnung_1.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_1, i), Integer) = .EE2024_Zuordnung_Solaranlage) Then
                    Auswahl_Erneuerbare_Energie_Zuordnung_1.SelectedIndex = i
                End If
            Next i

            ' Group 2 of the renewable energy controls takes its values from the EE2024 fields
            ' ending in Waermeerzeuger.
            Check_Erneuerbare_Energie_Aktiv_2.Checked = .EE2024_Aktiv_Waermeerzeuger

            For i = 0 To Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2, i), Integer) = .EE2024_Heizwaermeerzeuger_Waermeerzeuger) Then
                    Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.SelectedIndex = i
                End If
            Next i
            For i = 0 To Auswahl_Erneuerbare_Energie_Energietraeger_2.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erneuerbare_Energie_Energietraeger_2, i), Integer) = .EE2024_Energietraeger_Waermeerzeuger) Then
                    Auswahl_Erneuerbare_Energie_Energietraeger_2.SelectedIndex = i
                End If
            Next i
            ' This assignment list for group 2 is independent of the group 1 assignment list
            ' above.
            For i = 0 To Auswahl_Erneuerbare_Energie_Zuordnung_2.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Erneuerbare_Energie_Zuordnung_2, i), Integer) = .EE2024_Zuordnung_Waermeerzeuger) Then
                    Auswahl_Erneuerbare_Energie_Zuordnung_2.SelectedIndex = i
                End If
            Next i


            ' Only group 2 has a share text field. It is assigned without number formatting.
            Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Text = .EE2024_Energietraeger_Anteil_Waermeerzeuger

            ' The reference plant is the last list to be resolved, so any SelectedIndexChanged
            ' handler it has runs after every other control has been filled.
            For i = 0 To Auswahl_Referenzanlage.Items.Count - 1
                If (CType(VB6.GetItemData(Auswahl_Referenzanlage, i), Integer) = .Referenzanlage) Then
                    Auswahl_Referenzanlage.SelectedIndex = i
                End If
            Next i

#End Region

        End With

    End Sub


End Class
