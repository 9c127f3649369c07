' Rebuilds the list views of the results window from the shared calculation state in VB_Allgemein
' and VB_Konstante, so it only shows meaningful figures after that state has been computed. The
' main results list is refilled only when the building has a positive net floor area. It shows
' these sections in order: the building, its reference building, the statutory assessment, the KfW
' assessment with its renewable-share breakdowns, and the geometry figures. Each section is tagged
' by its own number, passed as the fourth argument to the row helpers. The six breakdown lists
' (primary energy, final energy and energy carriers, each for the building and for the reference
' building) are then rebuilt on every call. Each list is cleared and refilled between BeginUpdate
' and EndUpdate, and rows appear in the order of the Add calls, so reordering calls reorders the
' display.
Partial Public Class Form_Projekt_18599_WB_Ergebnisse
    Inherits Form

    ''' <summary>
    ''' Takes no parameters and reads all input from shared state. The lists are replaced rather
    ''' than appended to, so repeated calls leave no duplicate rows. The exception is
    ''' ListView_Ergebnisse when the area guard below is false: it keeps whatever it showed before.
    ''' </summary>
    Private Sub ListView_Ergebnisse_fuellen()


        ' When the net floor area is zero or negative, the whole results block is skipped,
        ' including its clearing, so rows from an earlier call stay visible. The per-area rows
        ' below divide by Gesamtnutzflaeche, a different field from the one tested here.
        If VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche > 0 Then

            ' Suspends repainting until EndUpdate at the end of this block, so the many Add calls
            ' below cause one redraw instead of one per row.
            ListView_Ergebnisse.BeginUpdate()
            ' Copies the items into an array first, because removing items while enumerating the
            ' live Items collection would change it under the enumerator and throw. Every list in
            ' this method is cleared with this same snapshot-then-remove pattern.
            For Each ListViewItem_Zeile As ListViewItem In ListView_Ergebnisse.Items.Cast(Of ListViewItem)().ToArray()
                ' Each Remove detaches one item from its ListView, so after the loop Items is
                ' empty and the Add calls start from the first row.
                ListViewItem_Zeile.Remove()
            Next
            ' Each energy quantity takes two rows: this one per square metre of useful area, and
            ' the next, with an empty label, as the annual total. Example: Q_p.Jahr of 15000 kWh/a
            ' over 150 m² shows 100 kWh/m²a. The fourth argument, 0 here, marks the building's own
            ' section. The last argument is 2 for energy rows and 3 for the W/(m²K) rows.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), VB_Allgemein.Wohnbau_18599.Q_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, "kWh/m²a", 0, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Wohnbau_18599.Q_p.Jahr, "kWh/a", 0, 2))
            ' Final energy appears twice: once from the Brennwert result Q_f_BW and once from the
            ' Heizwert result Q_f_HW. Each row is labelled with the translated Endenergie text
            ' plus its suffix in parentheses.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", VB_Allgemein.Wohnbau_18599.Q_f_BW.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, "kWh/m²a", 0, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Wohnbau_18599.Q_f_BW.Jahr, "kWh/a", 0, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", VB_Allgemein.Wohnbau_18599.Q_f_HW.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, "kWh/m²a", 0, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Wohnbau_18599.Q_f_HW.Jahr, "kWh/a", 0, 2))

            ' HT_vorh is shown exactly as stored, with no division. The CO2 value on the next line
            ' is divided by Gesamtnutzflaeche like the energy rows, giving kg per m² and year.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau_18599.HT_vorh, "W/(m²K)", 0, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2), VB_Allgemein.Wohnbau_18599.CO2 / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, "kg/(m²a)", 0, 2))

            ' ---------------------------------------------------------------------------------
            ' Ergebnisse: Referenzgebäude
            ' ---------------------------------------------------------------------------------

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche, "kWh/m²a", 1, 2))
            ' The reference building section uses section number 1 and repeats the eight-row
            ' layout of the building section in the same order. Every per-area value here divides
            ' by the reference building's own Gesamtnutzflaeche.
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr, "kWh/a", 1, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche, "kWh/m²a", 1, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_BW.Jahr, "kWh/a", 1, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche, "kWh/m²a", 1, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr, "kWh/a", 1, 2))

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.HT_vorh, "W/(m²K)", 1, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO2 / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche, "kg/(m²a)", 1, 2))

            ' ---------------------------------------------------------------------------------
            ' Ergebnisse: Bewertung
            ' ---------------------------------------------------------------------------------

            ' GEG 2024
            Dim String_Gebaeudetyp As String
            ' Anlass_der_Berechnung 0 selects the first building-type label and any other value
            ' selects the second. The text is wrapped as " - [label]" and appended to the
            ' permitted primary energy label two rows down. The same 0 test chooses the H_T
            ' branches further below.
            If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                String_Gebaeudetyp = " - [" & MySprache(My.Settings.Beschriftung_Gebaeudetyp_0) & "]"
            Else
                String_Gebaeudetyp = " - [" & MySprache(My.Settings.Beschriftung_Gebaeudetyp_1) & "]"
            End If

            ' Primärenergie Anforderung
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh), VB_Allgemein.Bewertung.Q_p_vorh_Jahr, "kWh/m²a", 2, 2))
            ' The Bewertung values are used as delivered, already per m² and year, so nothing is
            ' divided in this section. Section number 2 groups the assessment rows.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_zul) & String_Gebaeudetyp, VB_Allgemein.Bewertung.Q_p_zul_Jahr, "kWh/m²a", 2, 2))
            ' The comparison is strict: a present value above the permitted one gives the red
            ' verdict row, and equal or lower gives green. Example: 60 against 55 kWh/m²a is red;
            ' 55 against 55 is green. The verdict text and percentage are taken unchanged from
            ' Bewertung.
            If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then
                ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.Q_p_Bewertung_Text, VB_Allgemein.Bewertung.Q_p_Prozent, "%", 2, 2))
            Else
                ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.Q_p_Bewertung_Text, VB_Allgemein.Bewertung.Q_p_Prozent, "%", 2, 2))
            End If

            ' H_T_Anforderung
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                ' Energiegesetz decides how the H_T check is presented. Values 12 and 14 run the
                ' same code as values 8 and 10. Value 6 adds a second, reference-based limit for
                ' Anlass 0, and value 5 shows a single limit. Any other value adds no H_T rows.
                Case 12, 14

                    ' Anlass 0 labels the limit with the §16 reference-building wording, and any
                    ' other value with the §50 paragraph 2 wording. Both branches show the same
                    ' three rows from the same Bewertung fields; only the label suffix differs.
                    If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 0 Then

                        ' Neubau: Referenzgebäude
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§16 - Referenzgebäude)", VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                        ' This uses the same strict test as the primary energy check: only HT_vorh
                        ' greater than HT_zul gives the red row.
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                            ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        Else
                            ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        End If

                    Else

                        ' Baudenkmal
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                        ' Apart from this paragraph suffix, the rows are identical to the Anlass 0
                        ' branch above, including the verdict fields.
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§ 50 Absatz 2)", VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                            ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        Else
                            ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        End If

                    End If

                ' This branch is a copy of the 12/14 branch above, so a label change there must be
                ' repeated here to keep both groups of laws consistent.
                Case 8, 10

                    If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 0 Then

                        ' Neubau: Referenzgebäude
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§16 - Referenzgebäude)", VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                            ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        Else
                            ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        End If

                    Else

                        ' Baudenkmal
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (§ 50 Absatz 2)", VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                            ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        Else
                            ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                        End If

                    End If

                ' For value 6 the general limit HT_zul is shown without a paragraph suffix. For
                ' Anlass 0 a second limit HT_zul_2 with its own verdict follows. The two tests are
                ' independent, so one verdict can be red while the other is green.
                Case 6

                    ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                    ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul), VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                    If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                        ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                    Else
                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                    End If

                    If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                        ' Neubau
                        ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul) & " (Referenzgebäude)", VB_Allgemein.Bewertung.HT_zul_2, "W/(m²K)", 2, 3))
                        ' HT_vorh is compared with HT_zul_2 here, and the row uses the _2 text and
                        ' percentage from Bewertung, not the values of the first verdict.
                        If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul_2 Then
                            ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text_2, VB_Allgemein.Bewertung.HT_Prozent_2, "%", 2, 2))
                        Else
                            ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text_2, VB_Allgemein.Bewertung.HT_Prozent_2, "%", 2, 2))
                        End If
                    End If

                ' Value 5 shows only the general limit and its verdict, whatever the value of
                ' Anlass_der_Berechnung.
                Case 5

                    ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.HT_vorh, "W/(m²K)", 2, 3))
                    ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul), VB_Allgemein.Bewertung.HT_zul, "W/(m²K)", 2, 3))
                    If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                        ListView_Ergebnisse.Items.Add(ListViewItemROT(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                    Else
                        ListView_Ergebnisse.Items.Add(ListViewItemGRUEN(VB_Allgemein.Bewertung.HT_Bewertung_Text, VB_Allgemein.Bewertung.HT_Prozent, "%", 2, 2))
                    End If

            End Select

            ' Present final energy is listed per area first, followed by an unlabelled annual row.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie_vorh), VB_Allgemein.Bewertung.Q_f_vorh_Jahr, "kWh/m²a", 2, 2))
            ' The annual value is rebuilt by multiplying the per-area figure by the reference
            ' building's Gesamtnutzflaeche, not by the building's own area. Example: 40 kWh/m²a
            ' times 150 m² gives 6000 kWh/a.
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.Q_f_vorh_Jahr * VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche, "kWh/a", 2, 2))

            ' The primary energy effect of locally generated renewable electricity is shown as the
            ' Jahr field of Strom_PV_Q_p_vorh, in kWh/a and not per area.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_lokaler_erneuerbarer_Strom) & " - ΔQ_p", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, "kWh/a", 2, 2))

            ' The efficiency class row has a fixed German label instead of a language lookup, an
            ' empty unit, and one argument fewer than the other rows.
            ListView_Ergebnisse.Items.Add(ListViewItem("Energieeffizienzklasse", VB_Allgemein.Bewertung.Energieeffizienzklasse, "", 2))

            ' ---------------------------------------------------------------------------------
            ' Ergebnisse: Bewertung KfW
            ' ---------------------------------------------------------------------------------

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh), VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr, "kWh/m²a", 3, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_zul), VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr, "kWh/m²a", 3, 2))
            ' Unlike the statutory check, the KfW percentages are shown without red or green.
            ' Colour appears only in the overall verdict heading below.
            ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.Q_p_Prozent, "%", 3, 2))

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_vorh), VB_Allgemein.Bewertung.KfW.HT_vorh, "W/(m²K)", 3, 3))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_HT_zul), VB_Allgemein.Bewertung.KfW.HT_zul, "W/(m²K)", 3, 3))
            ' The H_T percentage row takes its label from the KfW assessment text instead of a
            ' language lookup.
            ListView_Ergebnisse.Items.Add(ListViewItem(VB_Allgemein.Bewertung.KfW.HT_Bewertung_Text, VB_Allgemein.Bewertung.KfW.HT_Prozent, "%", 3, 2))

            ' The overall KfW verdict is a heading row with no value. It is red when
            ' Anforderung_erfuellt is False and green otherwise.
            If VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False Then
                ListView_Ergebnisse.Items.Add(ListViewItemUeberschriftROT(VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text, 3))
            Else
                ListView_Ergebnisse.Items.Add(ListViewItemUeberschriftGRUEN(VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text, 3))
            End If

            ' This is the PV credit of the KfW calculation, taken from its own result object
            ' Strom_PV_Q_p_vorh_KfW, separate from the statutory credit in section 2.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_lokaler_erneuerbarer_Strom) & " (KfW) - ΔQ_p", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr, "kWh/a", 3, 2))

            ' --------------------------------------------------------------------------------
            ' Ergebnisse: Bewertung KfW EE Klasse
            ' ---------------------------------------------------------------------------------

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie_vorh) & " (KfW)", VB_Allgemein.Bewertung.KfW.Q_f_vorh, "kWh/a", 3, 2))
            ' These KfW figures are absolute annual values: kWh/a for the energy rows and kg/a for
            ' CO2, unlike the per-area KfW rows above.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie_vorh) & " (KfW)", VB_Allgemein.Bewertung.KfW.Q_p_vorh, "kWh/a", 3, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_CO2) & " (KfW)", VB_Allgemein.Bewertung.KfW.CO2_vorh, "kg/a", 3, 2))

            ' The renewable-share breakdown for the KfW efficiency class, section 4, appears only
            ' for Energiegesetz 8, 10, 12 or 14 combined with Foerderbedingungen 6 to 11.
            ' Otherwise section 4 gets no rows.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 8, 10, 12, 14

                    ' Foerderbedingungen values outside 6 to 11 match no case, so nothing is added
                    ' and no error is raised.
                    Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                        Case 6, 7, 8, 9, 10, 11

                            ' Total heating and cooling demand comes first, as the base that the
                            ' share rows below relate to.
                            ListView_Ergebnisse.Items.Add(ListViewItem("Gesamt Wärme-/Kältebedarf", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr, "kWh/a", 4, 2))

                            ' Solarthermie
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr > 0 Then
                                ' Each source adds a value row and an unlabelled percentage row
                                ' only when its annual value is above zero, so sources with zero
                                ' or negative values leave no rows. Example: with Solarthermie at
                                ' 2000 kWh/a and Geothermie at 0, only the two solar rows appear.
                                ListView_Ergebnisse.Items.Add(ListViewItem("Solarthermie", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent, "%", 4, 2))
                            End If

                            ' Geothermie
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Geothermie", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent, "%", 4, 2))
                            End If

                            ' Umweltwärme
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Umweltwärme", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent, "%", 4, 2))
                            End If

                            ' Abwärmeabwasser
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Abwärmeabwasser", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent, "%", 4, 2))
                            End If

                            ' Feste Biomasse
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Feste Biomasse", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent, "%", 4, 2))
                            End If

                            ' Gasförmige Biomasse
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Gasförmige Biomasse", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent, "%", 4, 2))
                            End If

                            ' Fernwärme
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr > 0 Then

                                ' District heating follows the same above-zero rule as the sources
                                ' before it.
                                ListView_Ergebnisse.Items.Add(ListViewItem("Fernwärme", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent, "%", 4, 2))
                            End If

                            ' Berücksichtigung PV
                            If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr > 0 Then
                                ' The PV block starts with an empty heading row as a separator. It
                                ' then shows primary energy before the PV deduction, the deducted
                                ' amount and its percentage, and appears only when the deduction
                                ' is above zero.
                                ListView_Ergebnisse.Items.Add(ListViewItemUeberschrift("", 4))
                                ListView_Ergebnisse.Items.Add(ListViewItem("Gesamt Primärenergiebedarf", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("Eigene Erzeugung und Nutzung von Strom für Wärmeerzeugung", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr, "kWh/a", 4, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent, "%", 4, 2))
                            End If

                    End Select

            End Select

            ' The GEG 2024 renewable-share breakdown, section 5, appears only for Energiegesetz 12
            ' or 14 with Foerderbedingungen 9 to 11. Every such combination also meets the KfW
            ' condition above, so in that case both breakdowns are shown one after the other.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 12, 14

                    ' As in the KfW breakdown, values outside the listed cases add nothing.
                    Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                        Case 9, 10, 11

                            ' The generators below follow the same rule as the KfW breakdown: each
                            ' adds a value row and a percentage row only when its annual output is
                            ' above zero. All values come from Bewertung.EE2024.
                            ListView_Ergebnisse.Items.Add(ListViewItem("Gesamt Wärme-/Kältebedarf", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg, "kWh/a", 5, 2))

                            ' Solarthermie
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Solarthermie", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent, "%", 5, 2))
                            End If

                            ' Kessel/KWK-Anlage
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Kessel/KWK-Anlage", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent, "%", 5, 2))
                            End If

                            ' Wärmepumpe
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Elektrische Wärmepumpe", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent, "%", 5, 2))
                            End If

                            ' Biomasse
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse > 0 Then
                                ' The field EE2024_Q_outg_Biomasse is shown under the solid
                                ' biomass label.
                                ListView_Ergebnisse.Items.Add(ListViewItem("Feste Biomasse", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent, "%", 5, 2))
                            End If

                            ' Wärmenetz
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Wärmenetz", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent, "%", 5, 2))
                            End If

                            ' Strom
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Stromdirektheizung", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent, "%", 5, 2))
                            End If

                            ' Abwärme
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Unvermeidbare Abwärme", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent, "%", 5, 2))
                            End If

                            ' Gasbetriebene Wärmepumpe
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas > 0 Then
                                ListView_Ergebnisse.Items.Add(ListViewItem("Gasbetriebene Wärmepumpe", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent, "%", 5, 2))
                            End If

                            ' Heizregister RLT-Anlage 
                            If VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT > 0 Then
                                ' This is the last generator; the order of these If blocks sets
                                ' the order of the rows in section 5.
                                ListView_Ergebnisse.Items.Add(ListViewItem("Heizregister RLT Anlage mit Wärmepumpe", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT, "kWh/a", 5, 2))
                                ListView_Ergebnisse.Items.Add(ListViewItem("", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent, "%", 5, 2))
                            End If

                    End Select

            End Select

            ' ---------------------------------------------------------------------------------
            ' Ergebnisse: Gebäudedaten
            ' Geometrielisten
            ' ---------------------------------------------------------------------------------

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttoflaeche), VB_Allgemein.Wohnbau_18599.Gesamtbruttoflaeche, "m²", 6, 2))
            ' Section 6 lists stored geometry values directly. Only the window share and A/Ve at
            ' the end are derived here.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettogrundflaeche), VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche, "m²", 6, 2))
            ' This is the same Gesamtnutzflaeche that serves as the divisor for the per-area rows
            ' of the building section.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nutzflaeche), VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Bruttovolumen), VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen, "m³", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Nettovolumen), VB_Allgemein.Wohnbau_18599.Gesamtnettovolumen, "m³", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Umfassungsflaeche), VB_Allgemein.Wohnbau_18599.Umfassungsflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Aussenwandflaeche), VB_Allgemein.Wohnbau_18599.Aussenwandflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche), VB_Allgemein.Wohnbau_18599.Fensterflaeche, "m²", 6, 2))
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaeche_ohne_Tuer), VB_Allgemein.Wohnbau_18599.Fensterflaeche_ohne_Tuer, "m²", 6, 2))

            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Tuerflaeche), VB_Allgemein.Wohnbau_18599.Tuerflaeche, "m²", 6, 2))
            ' Fensterflaechenanteil is stored as a fraction and multiplied by 100 for display, so
            ' 0.25 becomes 25 %.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Fensterflaechenanteil), VB_Allgemein.Wohnbau_18599.Fensterflaechenanteil * 100, "%", 6, 2))
            ' A/Ve is computed here as envelope area divided by gross volume, has no unit, and
            ' uses the last argument 3 like the H_T rows. Example: 450 m² over 900 m³ gives 0.5.
            ListView_Ergebnisse.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_A_Ve), VB_Allgemein.Wohnbau_18599.Umfassungsflaeche / VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen, "", 6, 3))
            ' This closes the update block opened before the clearing. It sits inside the area
            ' guard, just like the BeginUpdate it matches.
            ListView_Ergebnisse.EndUpdate()

        End If

        ' ---------------------------------------------------------------------------------
        ' ListView_PE
        ' ---------------------------------------------------------------------------------

        ListView_PE.BeginUpdate()
        ' The breakdown lists from here on are rebuilt on every call, whatever the floor area,
        ' using the same snapshot-then-remove clearing.
        For Each ListViewItem_Zeile As ListViewItem In ListView_PE.Items.Cast(Of ListViewItem)().ToArray()
            ListViewItem_Zeile.Remove()
        Next

        ' Each row receives the whole result object, not just its Jahr field, along with a symbol
        ' string such as Q_l_p, the period text "a", black text colour and 0. The total Q_p comes
        ' first, then one row per use in the order of these calls.
        ListView_PE.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_View_Gesamt), "Q_p", "a", VB_Allgemein.Wohnbau_18599.Q_p, Color.Black, 0))
        ListView_PE.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Beleuchtung), "Q_l_p", "a", VB_Allgemein.Wohnbau_18599.Q_l_p, Color.Black, 0))
        ListView_PE.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Warmwasser), "Q_w_p", "a", VB_Allgemein.Wohnbau_18599.Q_w_p, Color.Black, 0))
        ListView_PE.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Heizung), "Q_h_p", "a", VB_Allgemein.Wohnbau_18599.Q_h_p, Color.Black, 0))
        ListView_PE.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Luftaufbereitung), "Q_v_p", "a", VB_Allgemein.Wohnbau_18599.Q_v_p, Color.Black, 0))
        ListView_PE.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Klima), "Q_c_p", "a", VB_Allgemein.Wohnbau_18599.Q_c_p, Color.Black, 0))
        ListView_PE.EndUpdate()

        ' ---------------------------------------------------------------------------------
        ' ListView_PE_Ref
        ' ---------------------------------------------------------------------------------

        ListView_PE_Ref.BeginUpdate()
        ' The reference building lists are cleared independently, so a failure in one list's rows
        ' leaves the previously built lists as they are.
        For Each ListViewItem_Zeile As ListViewItem In ListView_PE_Ref.Items.Cast(Of ListViewItem)().ToArray()
            ListViewItem_Zeile.Remove()
        Next

        ' The same six rows are built for the reference building from
        ' Wohnbau_18599_Referenzgebaeude, so the two primary energy lists line up row by row.
        ListView_PE_Ref.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_View_Gesamt), "Q_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, Color.Black, 0))
        ListView_PE_Ref.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Beleuchtung), "Q_l_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_p, Color.Black, 0))
        ListView_PE_Ref.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Warmwasser), "Q_w_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p, Color.Black, 0))
        ListView_PE_Ref.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Heizung), "Q_h_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p, Color.Black, 0))
        ListView_PE_Ref.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Luftaufbereitung), "Q_v_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p, Color.Black, 0))
        ListView_PE_Ref.Items.Add(ListViewItem_PE(MySprache(My.Settings.Beschriftung_Klima), "Q_c_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p, Color.Black, 0))
        ListView_PE_Ref.EndUpdate()

        ' ---------------------------------------------------------------------------------
        ' ListView_EE
        ' ---------------------------------------------------------------------------------

        ListView_EE.BeginUpdate()
        For Each ListViewItem_Zeile As ListViewItem In ListView_EE.Items.Cast(Of ListViewItem)().ToArray()
            ListViewItem_Zeile.Remove()
        Next

        ' The final energy breakdown reads only the Heizwert fields (_HW), while the main list
        ' also shows the Brennwert figure. The total row carries the symbol Q_f.
        ListView_EE.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_View_Gesamt), "Q_f", "a", VB_Allgemein.Wohnbau_18599.Q_f_HW, Color.Black, 0))
        ListView_EE.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Beleuchtung), "Q_l_f", "a", VB_Allgemein.Wohnbau_18599.Q_l_f_HW, Color.Black, 0))
        ListView_EE.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Warmwasser), "Q_w_f", "a", VB_Allgemein.Wohnbau_18599.Q_w_f_HW, Color.Black, 0))
        ListView_EE.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Heizung), "Q_h_f", "a", VB_Allgemein.Wohnbau_18599.Q_h_f_HW, Color.Black, 0))
        ListView_EE.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Luftaufbereitung), "Q_v_f", "a", VB_Allgemein.Wohnbau_18599.Q_v_f_HW, Color.Black, 0))
        ListView_EE.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Klima), "Q_c_f", "a", VB_Allgemein.Wohnbau_18599.Q_c_f_HW, Color.Black, 0))
        ListView_EE.EndUpdate()

        ' ---------------------------------------------------------------------------------
        ' ListView_EE_Ref
        ' ---------------------------------------------------------------------------------

        ListView_EE_Ref.BeginUpdate()
        For Each ListViewItem_Zeile As ListViewItem In ListView_EE_Ref.Items.Cast(Of ListViewItem)().ToArray()
            ListViewItem_Zeile.Remove()
        Next

        ' The reference building's final energy also uses the Heizwert fields, in the same row
        ' order as ListView_EE.
        ListView_EE_Ref.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_View_Gesamt), "Q_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW, Color.Black, 0))
        ListView_EE_Ref.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Beleuchtung), "Q_l_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_f_HW, Color.Black, 0))
        ListView_EE_Ref.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Warmwasser), "Q_w_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW, Color.Black, 0))
        ListView_EE_Ref.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Heizung), "Q_h_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW, Color.Black, 0))
        ListView_EE_Ref.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Luftaufbereitung), "Q_v_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW, Color.Black, 0))
        ListView_EE_Ref.Items.Add(ListViewItem_EE(MySprache(My.Settings.Beschriftung_Klima), "Q_c_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW, Color.Black, 0))
        ListView_EE_Ref.EndUpdate()

        ' ---------------------------------------------------------------------------------
        ' ListView_ET
        ' ---------------------------------------------------------------------------------

        ListView_ET.BeginUpdate()
        For Each ListViewItem_Zeile As ListViewItem In ListView_ET.Items.Cast(Of ListViewItem)().ToArray()
            ListViewItem_Zeile.Remove()
        Next

        ' The carrier list starts with the building's total primary energy, followed by one row
        ' per factor entry that has a result.
        ListView_ET.Items.Add(ListViewItem_ET(MySprache(My.Settings.Beschriftung_View_Gesamt), "Q_p", "a", VB_Allgemein.Wohnbau_18599.Q_p, Color.Black, 0))
        ' The To bound is inclusive, so indices 0 through VB_Anzahl_Primaerenergiefaktoren are
        ' visited: one more entry than that value. The counter is a Single, which VB converts to
        ' an integer when it is used as an index.
        For i As Single = 0 To VB_Anzahl_Primaerenergiefaktoren
            ' Entries with a zero annual result are skipped. Any nonzero result, including a
            ' negative one, gets a row labelled with the entry's Name and an empty symbol.
            If VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr <> 0 Then
                ListView_ET.Items.Add(ListViewItem_ET(VB_Konstante.Primaerenergiefaktor(i).Name, "", "a", VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis, Color.Black, 0))
            End If
        Next
        ListView_ET.EndUpdate()

        ' ---------------------------------------------------------------------------------
        ' ListView_ET_Ref
        ' ---------------------------------------------------------------------------------

        ListView_ET_Ref.BeginUpdate()
        For Each ListViewItem_Zeile As ListViewItem In ListView_ET_Ref.Items.Cast(Of ListViewItem)().ToArray()
            ListViewItem_Zeile.Remove()
        Next

        ListView_ET_Ref.Items.Add(ListViewItem_ET(MySprache(My.Settings.Beschriftung_View_Gesamt), "Q_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p, Color.Black, 0))
        ' This is the same loop over the same factor table, but both the test and the row read
        ' PE_Ergebnis_Referenzgebaeude. A carrier can therefore appear in one carrier list and not
        ' in the other.
        For i As Single = 0 To VB_Anzahl_Primaerenergiefaktoren
            If VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr <> 0 Then
                ListView_ET_Ref.Items.Add(ListViewItem_ET(VB_Konstante.Primaerenergiefaktor(i).Name, "", "a", VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude, Color.Black, 0))
            End If
        Next
        ' Ends the last update block; after this all seven list views reflect the current shared
        ' state, apart from ListView_Ergebnisse when the area guard was false.
        ListView_ET_Ref.EndUpdate()

    End Sub

End Class
