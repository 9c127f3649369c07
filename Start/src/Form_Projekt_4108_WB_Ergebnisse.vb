' Fills the result display of a residential-building calculation from values already computed and
' held in the shared VB_Allgemein structure. Apart from dividing by or multiplying with the usable
' area ANutz and scaling one fraction to percent, nothing is calculated here. One routine rebuilds
' three list views in turn: the summary list ListView_Ergebnisse, then the monthly-balance lists
' for the project and for the reference building. Each list is emptied and refilled inside its own
' BeginUpdate/EndUpdate pair, so every call replaces the whole display. The routine only reads the
' Ergebnisse_Projekt, Ergebnisse_Referenzgebaeude, Bewertung and MBV values, so it must run after
' they have been filled.
Imports System.Text.Encoding
Imports Infragistics.Win.UltraWinTabControl
Imports Microsoft.VisualBasic.ApplicationServices
Imports Steuerelement_Formelberechnung.Form_Formelberechnung
Imports Start.ModulGrafik
Imports Start.Modul_Ausdruck
Imports Start.Modul_Dateiverwaltung
Imports Start.Modul_EPass_2014
Imports Start.Modul_EPass_2017
Imports Start.Modul_EPass_31
Imports Start.Modul_EXCEL
Imports Start.Modul_Kuehlperiode
Imports Start.Modul_Monatsberechnung
Imports Start.Modul_Sprache
Imports Start.Modul_Typen
Imports Start.Modul_Typen_4108
Imports Start.Modul_Variablen
Partial Public Class Form_Projekt_4108_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all three result lists from the current calculation state. The summary list gets
    ''' rows in six groups, identified by the fourth argument: 0 project, 1 reference building, 2
    ''' legal assessment, 3 KfW assessment, 4 renewable shares, 5 geometry. Rows are appended in a
    ''' fixed order, and some rows appear only under conditions on Energiegesetz,
    ''' Anlass_der_Berechnung, Foerderbedingungen or on values being positive. The monthly lists are
    ''' filled after the summary list and follow the same row order as each other.
    ''' </summary>
    Private Sub ListView_Ergebnisse_fuellen()

        ' Many rows below divide by ANutz, so the whole refresh is skipped unless the area is
        ' positive. When it is zero or negative, none of the three lists is touched and they keep
        ' whatever they showed before.
        If VB_Allgemein.Wohnbau.ANutz > 0 Then

            ' The With block targets only the summary list; the monthly-balance lists further down
            ' are addressed through Me explicitly even though they sit inside this block.
            With ListView_Ergebnisse
                ' Suppresses repainting while dozens of rows are removed and added; the matching
                ' EndUpdate comes after the geometry rows, and the two calls must stay paired.
                .BeginUpdate()

                ' The items are copied into an array first, so removing each one does not change
                ' the collection that the loop is walking through.
                For Each Eintrag As ListViewItem In Me.ListView_Ergebnisse.Items.Cast(Of ListViewItem)().ToArray()
                    Eintrag.Remove()
                Next

                ' The per-area value is derived here from the annual total, e.g. Q_p = 12000 kWh/a
                ' with ANutz = 150 m² gives 80 kWh/m²a on this row and 12000 kWh/a on the
                ' unlabeled row that follows.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p / VB_Allgemein.Wohnbau.ANutz, "kWh/m²a", 0, 2))
                ' The empty label makes this row read as the second line of the primary-energy
                ' entry above, showing the same quantity as an annual total.
                .Items.Add(ListViewItem("", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p, "kWh/a", 0, 2))

                ' End energy follows the same pattern as primary energy: the per-area row is
                ' derived by dividing by ANutz, and the next row shows the stored annual total.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f / VB_Allgemein.Wohnbau.ANutz, "kWh/m²a", 0, 2))
                .Items.Add(ListViewItem("", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f, "kWh/a", 0, 2))

                ' Unlike Q_p and Q_f, heating demand is taken as two stored values, Q_h_m2 and
                ' Q_h_a, with no division here, so the two rows agree only if the calculation
                ' stored them consistently.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Heizwaermebedarf), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_m2, "kWh/m²a", 0, 2))
                .Items.Add(ListViewItem("", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_a, "kWh/a", 0, 2))

                ' The transmission-loss and system-efficiency rows pass 3 as the last argument,
                ' where the energy rows pass 2.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh, "W/(m²K)", 0, 3))
                ' The system-efficiency number is dimensionless, so it gets an empty unit string.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Anlagenaufwandszahl), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Anlagenaufwandszahl, "", 0, 3))
                ' CO2 is stored as an annual total and shown per area, e.g. 3000 kg/a over 150 m²
                ' gives 20 kg/(m²a); no absolute CO2 row is added for the project.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 / VB_Allgemein.Wohnbau.ANutz, "kg/(m²a)", 0, 2))
                ' The air change rate is shown as stored, without reference to area.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Luftwechselrate), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Luftwechselrate, "h-1", 0, 2))

                ' The reference-building group repeats the project rows in the same order with
                ' group 1. Its per-area values are divided by the project's own ANutz, so both
                ' groups share one area.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p / VB_Allgemein.Wohnbau.ANutz, "kWh/m²a", 1, 2))
                .Items.Add(ListViewItem("", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p, "kWh/a", 1, 2))

                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f / VB_Allgemein.Wohnbau.ANutz, "kWh/m²a", 1, 2))
                .Items.Add(ListViewItem("", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f, "kWh/a", 1, 2))

                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Heizwaermebedarf), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_m2, "kWh/m²a", 1, 2))
                .Items.Add(ListViewItem("", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_a, "kWh/a", 1, 2))

                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh, "W/(m²K)", 1, 3))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Anlagenaufwandszahl), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Anlagenaufwandszahl, "", 1, 3))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 / VB_Allgemein.Wohnbau.ANutz, "kg/(m²a)", 1, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Luftwechselrate), VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Luftwechselrate, "h-1", 1, 2))

                ' The compliance values in Bewertung are already per-area annual figures, so they
                ' are shown without dividing by ANutz.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh), VB_Allgemein.Bewertung.Q_p_vorh_Jahr, "kWh/m²a", 2, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_zul), VB_Allgemein.Bewertung.Q_p_zul_Jahr, "kWh/m²a", 2, 2))
                ' The verdict row is red only when the existing value strictly exceeds the allowed
                ' one; equality counts as passing. For example, 62 against 60 kWh/m²a gives red,
                ' and 60 against 60 gives green. The text and percentage come precomputed from
                ' Bewertung.
                If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then
                    .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.Q_p_Bewertung_Text,
                                               VB_Allgemein.Bewertung.Q_p_Prozent, "%", 2, 2))
                Else
                    .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.Q_p_Bewertung_Text,
                                                 VB_Allgemein.Bewertung.Q_p_Prozent, "%", 2, 2))
                End If
                ' The transmission-loss rows in group 2 depend on Energiegesetz. Codes 7, 9, 11
                ' and 13 share one layout, 3 adds a second reference check, 2 has a single check,
                ' and any other code adds no transmission rows to this group.
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    ' Codes 11 and 13 label the allowed value by the rule it came from, depending
                    ' on Anlass_der_Berechnung.
                    Case 11, 13
                        ' Anlass_der_Berechnung = 0 selects the label suffix that cites the
                        ' reference building; any other value selects the suffix citing § 50
                        ' Absatz 2. The numbers shown are the same HT_vorh and HT_zul in both
                        ' branches.
                        If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh),
                              VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§16 - Referenzgebäude)",
                              VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                            ' As for primary energy, red appears only when HT_vorh is strictly
                            ' greater than HT_zul.
                            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                                .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                           VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            Else
                                .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                             VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            End If
                        Else
                            ' Same rows as the branch above; only the suffix appended to the
                            ' allowed-value label differs.
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh),
                                 VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§ 50 Absatz 2)",
                              VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                                .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                           VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            Else
                                .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                             VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            End If
                        End If
                    ' Codes 7 and 9 produce exactly the same rows and labels as 11 and 13, so a
                    ' change to one block has to be made in the other as well to keep them
                    ' matching.
                    Case 7, 9
                        If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh),
                              VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§16 - Referenzgebäude)",
                              VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                                .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                           VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            Else
                                .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                             VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            End If
                        Else
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh),
                                  VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§ 50 Absatz 2)",
                              VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                                .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                           VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            Else
                                .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                             VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                            End If
                        End If
                    ' Code 3 always shows a plain HT_zul comparison without a paragraph suffix,
                    ' and may add a second limit afterwards.
                    Case 3
                        .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh),
                                VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                        .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul),
                                VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                            .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                       VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        Else
                            .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                         VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        End If
                        ' Only when Anlass_der_Berechnung = 0 is a second allowed value HT_zul_2
                        ' shown, labelled as the reference-building limit. It has its own verdict
                        ' text and percentage, so a building can be red on one limit and green on
                        ' the other.
                        If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then
                            .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (Referenzgebäude)",
                                        VB_Allgemein.Bewertung.HT_zul_2, "W/(m²K)", 2, 3))
                            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul_2 Then
                                .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text_2,
                                                           VB_Allgemein.Bewertung.HT_Prozent_2, "%", 2, 2))
                            Else
                                .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text_2,
                                                             VB_Allgemein.Bewertung.HT_Prozent_2, "%", 2, 2))
                            End If
                        End If
                    ' Code 2 shows a single HT comparison with no reference-building variant,
                    ' whatever Anlass_der_Berechnung is.
                    Case 2
                        .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh),
                                VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                        .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul),
                                VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                            .Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                       VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        Else
                            .Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text,
                                                         VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        End If
                End Select


                ' These rows follow the HT block in every case, so their position in the list
                ' shifts with the number of HT rows added above.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie_vorh), VB_Allgemein.Bewertung.Q_f_vorh_Jahr, "kWh/m²a", 2, 2))
                ' Here the annual total is derived the other way round, by multiplying the
                ' per-area value by ANutz, e.g. 50 kWh/m²a × 150 m² = 7500 kWh/a.
                .Items.Add(ListViewItem("", VB_Allgemein.Bewertung.Q_f_vorh_Jahr * VB_Allgemein.Wohnbau.ANutz, "kWh/a", 2, 2))
                ' The PV primary-energy credit is read from the Jahr member of Strom_PV_Q_p_vorh
                ' and shown in kWh/a.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_lokaler_erneuerbarer_Strom) & " - ΔQ_p", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, "kWh/a", 2, 2))
                ' This call passes one argument fewer than the others, leaving out the final
                ' numeric argument.
                .Items.Add(ListViewItem("Energieeffizienzklasse", VB_Allgemein.Bewertung.Energieeffizienzklasse, "", 2))

                ' The KfW group shows its own existing and allowed primary-energy values, separate
                ' from the legal values in group 2.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh), VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr, "kWh/m²a", 3, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_zul), VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr, "kWh/m²a", 3, 2))
                ' The KfW percentage is shown with an empty label and normal colouring; unlike
                ' group 2, no red or green is chosen per criterion here.
                .Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.Q_p_Prozent, "%", 3, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.KfW.HT_vorh, "W/(m²K)", 3, 3))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul), VB_Allgemein.Bewertung.KfW.HT_zul, "W/(m²K)", 3, 3))
                ' The HT verdict text itself becomes the label of the percentage row, again
                ' without colouring.
                .Items.Add(ListViewItem(VB_Allgemein.Bewertung.KfW.HT_Bewertung_Text, VB_Allgemein.Bewertung.KfW.HT_Prozent, "%", 3, 2))
                ' Only the overall KfW result is coloured. It is driven by the single flag
                ' Anforderung_erfuellt, not by comparing values in this routine, and is added as a
                ' heading-style row in group 3.
                If Not VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt Then
                    .Items.Add(ListViewItemUeberschriftROT(VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text, 3))
                Else
                    .Items.Add(ListViewItemUeberschriftGRUEN(VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text, 3))
                End If

                ' The KfW PV credit comes from the separate Strom_PV_Q_p_vorh_KfW value, not from
                ' the one shown in group 2.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_lokaler_erneuerbarer_Strom) & " (KfW) - ΔQ_p", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr, "kWh/a", 3, 2))
                ' Unlike the group 2 rows, the KfW end energy, primary energy and CO2 rows are
                ' annual totals in kWh/a and kg/a, not per-area values.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie_vorh) & " (KfW)", VB_Allgemein.Bewertung.KfW.Q_f_vorh, "kWh/a", 3, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh) & " (KfW)", VB_Allgemein.Bewertung.KfW.Q_p_vorh, "kWh/a", 3, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2) & " (KfW)", VB_Allgemein.Bewertung.KfW.CO2_vorh, "kg/a", 3, 2))

                '----------------------------------------------------------------------------------
                ' B i l d u n g   i h r e r   e i g e n e n   B e u r t e i l u n g s g r ö ß e
                '----------------------------------------------------------------------------------
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                    ' Group 4 is filled only for Energiegesetz codes 7, 9, 11 and 13, and within
                    ' those only for Foerderbedingungen 6, 7 and 8. For every other combination
                    ' the group stays empty.
                    Case 7, 9, 11, 13

                        ' für bilanzierte Wohngebäude

                        Select Case VB_Allgemein.Wohnbau.Foerderbedingungen
                            ' Every source below is listed only when its annual value is positive,
                            ' so sources that are zero or negative leave no rows. Each listed
                            ' source adds an annual row and an unlabeled percentage row beneath
                            ' it.
                            Case 6, 7, 8 ' EE-Wärme oder EE-Strom

                                ' Wärmebedarf gesamt
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then
                                    ' The total heat demand row has no percentage row, since it is
                                    ' the total the sources are measured against.
                                    .Items.Add(ListViewItem("Gesamt Wärmebedarf",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr, "kWh/a", 4, 2))
                                End If

                                ' Solarthermie
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr > 0 Then
                                    ' Solar thermal shows its annual contribution, then its share
                                    ' in % on an unlabeled row.
                                    .Items.Add(ListViewItem("Solarthermie",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent, "%", 4, 2))
                                End If

                                ' Geothermie
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr > 0 Then
                                    ' Geothermal follows the same two-row pattern and is left out
                                    ' when its annual value is not positive.
                                    .Items.Add(ListViewItem("Geothermie",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent, "%", 4, 2))
                                End If

                                ' Umweltwärme
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr > 0 Then
                                    ' Ambient heat follows the same two-row pattern.
                                    .Items.Add(ListViewItem("Umweltwärme",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent, "%", 4, 2))
                                End If

                                ' Abwärmeabwasser
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr > 0 Then
                                    ' Waste-water heat follows the same two-row pattern.
                                    .Items.Add(ListViewItem("Abwärmeabwasser",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent, "%", 4, 2))
                                End If

                                ' Biomasse fest
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr > 0 Then
                                    ' Solid biomass follows the same two-row pattern.
                                    .Items.Add(ListViewItem("Feste Biomasse",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent, "%", 4, 2))
                                End If

                                ' Biomasse gasförmig
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr > 0 Then
                                    ' Gaseous biomass follows the same two-row pattern.
                                    .Items.Add(ListViewItem("Gasförmige Biomasse",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent, "%", 4, 2))
                                End If

                                ' Fernwärme
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr > 0 Then
                                    ' District heating follows the same two-row pattern.
                                    .Items.Add(ListViewItem("Fernwärme",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent, "%", 4, 2))
                                End If

                                '-------------------------------------------------------------------------------------------
                                ' Primärenergie Wärmeerzeugung mit Strom aus eigener Erzeugung (PV, etc.)
                                If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr > 0 Then
                                    ' An empty heading row separates the
                                    ' self-generated-electricity block from the heat sources
                                    ' above; it is added only when that block is shown.
                                    .Items.Add(ListViewItemUeberschrift("", 4))
                                    ' The total primary energy is shown before the PV deduction,
                                    ' so the next two rows give the deducted amount and its share
                                    ' of this total.
                                    .Items.Add(ListViewItem("Gesamt Primärenergiebedarf",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("Eigene Erzeugung und Nutzung von Strom für Wärmeerzeugung",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr, "kWh/a", 4, 2))
                                    .Items.Add(ListViewItem("",
                                                    VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent, "%", 4, 2))

                                End If

                        End Select
                End Select

                ' Geometry group 5 is always added. Its values are shown as stored, including the
                ' ANutz that all per-area rows above were divided by.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Flaeche), VB_Allgemein.Wohnbau.ANutz, "m²", 5, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttovolumen), VB_Allgemein.Wohnbau.Bruttovolumen, "m³", 5, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Umfassungsflaeche), VB_Allgemein.Wohnbau.Umfassungsflaeche, "m²", 5, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche), VB_Allgemein.Wohnbau.Aussenwandflaeche, "m²", 5, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche), VB_Allgemein.Wohnbau.Fensterflaeche, "m²", 5, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_ohne_Tuer), VB_Allgemein.Wohnbau.Fensterflaeche_ohne_Tuer, "m²", 5, 2))
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Tuerflaeche), VB_Allgemein.Wohnbau.Tuerflaeche, "m²", 5, 2))
                ' The label is a fixed string rather than one read from the settings, and the
                ' compactness ratio passes 3 as the last argument.
                .Items.Add(ListViewItem("A/Ve", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.A_VE, "m-1", 5, 3))
                ' The window area share is stored as a fraction and scaled to percent here, e.g.
                ' 0.25 is shown as 25 %.
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), VB_Allgemein.Wohnbau.Fensterflaechenanteil * 100, "%", 5, 2))

                ' Ends the summary-list update. The monthly lists are refreshed next with their
                ' own paired update calls.
                .EndUpdate()


                '--------------------------------------------------------------------------------------------
                ' L i s t V i e w   M o n a t s b i l a n z   P r o j e k t
                '--------------------------------------------------------------------------------------------
                Me.ListView_Monatsbilanz_Projekt.BeginUpdate()

                ' As with the summary list, the items are removed from an array copy so the loop
                ' does not walk a collection that is changing.
                For Each Eintrag As ListViewItem In Me.ListView_Monatsbilanz_Projekt.Items.Cast(Of ListViewItem)().ToArray()
                    Eintrag.Remove()
                Next

                ' Each monthly row is built from the target list, a label, a key string "x1", "x2"
                ' or "x3", the MBV value for that row and two integers. The first integer is 1 for
                ' most rows and 2 for the ratio rows, and the second runs from 0 to 6 down the
                ' list.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Transmissionswaermeverlust),
                                                       "x1", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HT, 1, 0))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Lueftungswaermeverlust),
                                                       "x2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HV, 1, 0))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Nachtabschaltung),
                                                       "x2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste_Nachtabschaltung, 1, 0))
                ' B e r e c h n u n g s v e r f a h r e n   a b ===  2 0 1 7
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                   Me.ListView_Monatsbilanz_Projekt,
                                                   MySprache(My.Settings.Beschriftung_Opake_Gewinne_Wand),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wand_Opak, 1, 0))
                ' The opaque-gain rows for wall, ceiling and roof are added whatever Energiegesetz
                ' is set to, so they appear even for the older calculation codes.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                   Me.ListView_Monatsbilanz_Projekt,
                                                   MySprache(My.Settings.Beschriftung_Opake_Gewinne_Decke),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Decke_Opak, 1, 0))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                   Me.ListView_Monatsbilanz_Projekt,
                                                   MySprache(My.Settings.Beschriftung_Opake_Gewinne_Dach),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dach_Opak, 1, 0))
                ' The total-losses row is the first with 1 as its last argument, after all loss
                ' and opaque-gain rows with 0.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                   Me.ListView_Monatsbilanz_Projekt,
                                                   MySprache(My.Settings.Beschriftung_Gesamtverluste),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste, 1, 1))
                ' The gain rows that follow use key "x3" and last argument 2, up to the
                ' total-gains row.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Interne_Gewinne),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.QI, 1, 2))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Fenster),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar, 1, 2))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Dachfenster),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar, 1, 2))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_TWD),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_TWD, 1, 2))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Wintergarten),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wintergarten, 1, 2))
                ' Total gains closes the gain block with last argument 3, before the two ratio
                ' rows.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Gesamtgewinne),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne, 1, 3))
                ' The gain/loss ratio and the utilisation factor are built by the separate
                ' Monatsbilanz2 builder with first integer 2 instead of 1, and with last arguments
                ' 4 and 5.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz2_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Gewinn_Verlustverhaeltnis),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gamma, 2, 4))
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz2_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Ausnutzungsgrad),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Eta, 2, 5))
                ' Heating demand ends the project monthly list with last argument 6.
                Me.ListView_Monatsbilanz_Projekt.Items.Add(ListViewItem_Monatsbilanz_Projekt(
                                                       Me.ListView_Monatsbilanz_Projekt,
                                                       MySprache(My.Settings.Beschriftung_Heizwaermebedarf),
                                                       "x3", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB, 1, 6))

                ' Ends the project monthly-list update, which began before its items were removed.
                Me.ListView_Monatsbilanz_Projekt.EndUpdate()

                '--------------------------------------------------------------------------------------------
                ' L i s t V i e w   M o n a t s b i l a n z   R e f e r e n z
                '--------------------------------------------------------------------------------------------
                Me.ListView_Monatsbilanz_Referenz.BeginUpdate()

                ' The reference monthly list is cleared through an array copy in the same way
                ' before it is refilled.
                For Each Eintrag As ListViewItem In Me.ListView_Monatsbilanz_Referenz.Items.Cast(Of ListViewItem)().ToArray()
                    Eintrag.Remove()
                Next

                ' The reference list repeats the project rows in the same order, with the same
                ' keys and integers, but reads from Ergebnisse_Referenzgebaeude.MBV and uses the
                ' Referenz builders.
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                       Me.ListView_Monatsbilanz_Referenz,
                                                       MySprache(My.Settings.Beschriftung_Transmissionswaermeverlust),
                                                       "x1", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.HT, 1, 0))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                       Me.ListView_Monatsbilanz_Referenz,
                                                       MySprache(My.Settings.Beschriftung_Lueftungswaermeverlust),
                                                       "x2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.HV, 1, 0))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                       Me.ListView_Monatsbilanz_Referenz,
                                                       MySprache(My.Settings.Beschriftung_Nachtabschaltung),
                                                       "x2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste_Nachtabschaltung, 1, 0))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Opake_Gewinne_Wand),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wand_Opak, 1, 0))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Opake_Gewinne_Decke),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Decke_Opak, 1, 0))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Opake_Gewinne_Dach),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dach_Opak, 1, 0))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Gesamtverluste),
                                                   "x2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste, 1, 1))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Interne_Gewinne),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.QI, 1, 2))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Fenster),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Fenster_Solar, 1, 2))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Dachfenster),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dachfenster_Solar, 1, 2))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_TWD),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_TWD, 1, 2))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Wintergarten),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wintergarten, 1, 2))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Gesamtgewinne),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne, 1, 3))
                ' As in the project list, the ratio and utilisation rows use the Monatsbilanz2
                ' builder, here its Referenz variant.
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz2_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Gewinn_Verlustverhaeltnis),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gamma, 2, 4))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz2_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Ausnutzungsgrad),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Eta, 2, 5))
                Me.ListView_Monatsbilanz_Referenz.Items.Add(ListViewItem_Monatsbilanz_Referenz(
                                                   Me.ListView_Monatsbilanz_Referenz,
                                                   MySprache(My.Settings.Beschriftung_Heizwaermebedarf),
                                                   "x3", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.HWB, 1, 6))

                ' Ends the last of the three update pairs. After this all three lists reflect the
                ' current calculation state.
                Me.ListView_Monatsbilanz_Referenz.EndUpdate()

            End With

        End If
    End Sub


End Class
