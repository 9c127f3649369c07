' Registers the energy-balance results of the current project, its reference building, the
' assessment against limits and the auxiliary geometry as named variables on the ListLabel
' reporting object, so that a print layout can refer to them by name. All values are read from the
' shared state in VB_Allgemein. Many are annual totals divided by the usable floor area to give
' per-square-metre figures. Pass/fail flags are derived by comparing the actual value with the
' permitted value.
Imports combit.Reporting

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Listlabel"

    ''' <summary>
    ''' Variable names use dotted prefixes (Ergebnisse.Projekt, Referenzgebaeude, Bewertung,
    ''' Nebenrechnungen), which List &amp; Label shows as a folder hierarchy in its designer. A
    ''' layout must use exactly these names, so renaming one here breaks any layout that refers to
    ''' it.
    ''' </summary>
    Private Sub ListLabel_Ergebnisse_anmelden()
        Try
            With ListLabel
                ' Per-square-metre values divide the annual total by Gesamtnutzflaeche. For
                ' example, a Q_p.Jahr of 15000 with 150 m² gives 100. The unscaled total is
                ' registered on the next line.
                .Variables.Add("Ergebnisse.Projekt.Q_p_m2", VB_Allgemein.Wohnbau_18599.Q_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.Q_p", VB_Allgemein.Wohnbau_18599.Q_p.Jahr)
                .Variables.Add("Ergebnisse.Projekt.Q_f_m2", VB_Allgemein.Wohnbau_18599.Q_f_HW.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.Q_f", VB_Allgemein.Wohnbau_18599.Q_f_HW.Jahr)

                ' HT_vorh is passed through as it is, with no division by area, unlike the energy
                ' and CO2 values around it.
                .Variables.Add("Ergebnisse.Projekt.HT_vorh", VB_Allgemein.Wohnbau_18599.HT_vorh)

                .Variables.Add("Ergebnisse.Projekt.CO2_m2", VB_Allgemein.Wohnbau_18599.CO2 / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.CO2", VB_Allgemein.Wohnbau_18599.CO2)

                ' Each of the five Q_*_p components is divided by the same usable area, so in the
                ' report their per-m² values add up the same way their annual totals do.
                .Variables.Add("Ergebnisse.Projekt.Q_l_p_m2", VB_Allgemein.Wohnbau_18599.Q_l_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.Q_w_p_m2", VB_Allgemein.Wohnbau_18599.Q_w_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.Q_h_p_m2", VB_Allgemein.Wohnbau_18599.Q_h_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.Q_v_p_m2", VB_Allgemein.Wohnbau_18599.Q_v_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Projekt.Q_c_p_m2", VB_Allgemein.Wohnbau_18599.Q_c_p.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)

                '****************************

                .Variables.Add("Ergebnisse.Referenzgebaeude.Aktiv", True)

                ' The reference building block mirrors the project block, but every quotient uses
                ' the reference building's own Gesamtnutzflaeche, not the project's.
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_f_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_f", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr)

                .Variables.Add("Ergebnisse.Referenzgebaeude.HT_vorh", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.HT_vorh)

                .Variables.Add("Ergebnisse.Referenzgebaeude.CO2_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO2 / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.CO2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.CO2)

                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_l_p_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_w_p_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_h_p_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_v_p_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Referenzgebaeude.Q_c_p_m2", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p.Jahr / VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Gesamtnutzflaeche)

                '****************************

                .Variables.Add("Ergebnisse.Bewertung.Q_p_vorh", VB_Allgemein.Bewertung.Q_p_vorh_Jahr)
                .Variables.Add("Ergebnisse.Bewertung.Q_p_zul", VB_Allgemein.Bewertung.Q_p_zul_Jahr)
                .Variables.Add("Ergebnisse.Bewertung.Q_p_Text", VB_Allgemein.Bewertung.Q_p_Bewertung_Text)
                .Variables.Add("Ergebnisse.Bewertung.Q_p_Prozent", VB_Allgemein.Bewertung.Q_p_Prozent)
                ' Only a strictly greater actual value counts as not fulfilled, so equality
                ' passes. For example, 80 actual against 80 permitted sets Q_p_Erfuellt to True.
                If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then ' Dann Fehler
                    .Variables.Add("Ergebnisse.Bewertung.Q_p_Erfuellt", False)
                Else
                    .Variables.Add("Ergebnisse.Bewertung.Q_p_Erfuellt", True)
                End If


                .Variables.Add("Ergebnisse.Bewertung.HT_vorh", VB_Allgemein.Bewertung.HT_vorh)
                .Variables.Add("Ergebnisse.Bewertung.HT_zul", VB_Allgemein.Bewertung.HT_zul)
                .Variables.Add("Ergebnisse.Bewertung.HT_Text", VB_Allgemein.Bewertung.HT_Bewertung_Text)
                .Variables.Add("Ergebnisse.Bewertung.HT_Prozent", VB_Allgemein.Bewertung.HT_Prozent)
                ' Uses the same rule as Q_p: HT_Erfuellt is False only when HT_vorh exceeds
                ' HT_zul.
                If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt", False)
                Else
                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt", True)
                End If


                .Variables.Add("Ergebnisse.Bewertung.HT_zul_2", VB_Allgemein.Bewertung.HT_zul_2)
                .Variables.Add("Ergebnisse.Bewertung.HT_Text_2", VB_Allgemein.Bewertung.HT_Bewertung_Text_2)
                .Variables.Add("Ergebnisse.Bewertung.HT_Prozent_2", VB_Allgemein.Bewertung.HT_Prozent_2)
                ' The second limit is checked against the same HT_vorh, so the report can show two
                ' independent verdicts for one measured value.
                If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul_2 Then
                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt_2", False)
                Else
                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt_2", True)
                End If

                ' Here the direction is reversed: Q_f_vorh_Jahr is a per-m² value and is
                ' multiplied by the project's usable area to give the total. For example, 50 × 150
                ' m² gives 7500. The raw per-m² value is registered on the next line.
                .Variables.Add("Ergebnisse.Bewertung.Q_f_vorh", VB_Allgemein.Bewertung.Q_f_vorh_Jahr * VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Bewertung.Q_f_vorh_m2", VB_Allgemein.Bewertung.Q_f_vorh_Jahr)

                ' The value comes from the annual figure of Strom_PV_Q_p_vorh in the assessment
                ' object.
                .Variables.Add("Ergebnisse.Bewertung.Q_f_Strom_P5", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr)

                .Variables.Add("Ergebnisse.Bewertung.Effizienzklasse", VB_Allgemein.Bewertung.Energieeffizienzklasse)

                '****************************

                .Variables.Add("Ergebnisse.Nebenrechnungen.Gesamtbruttoflaeche", VB_Allgemein.Wohnbau_18599.Gesamtbruttoflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Gesamtnettoflaeche", VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Gesamtnutzflaeche", VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Gesamtbruttovolumen", VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Gesamtnettovolumen", VB_Allgemein.Wohnbau_18599.Gesamtnettovolumen)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Umfassungsflaeche", VB_Allgemein.Wohnbau_18599.Umfassungsflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Aussenwandflaeche", VB_Allgemein.Wohnbau_18599.Aussenwandflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Fensterflaeche", VB_Allgemein.Wohnbau_18599.Fensterflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Fensterflaeche_ohne_Tuer", VB_Allgemein.Wohnbau_18599.Fensterflaeche_ohne_Tuer)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Tuerflaeche", VB_Allgemein.Wohnbau_18599.Tuerflaeche)

                ' The stored fraction is scaled to a percentage for display. For example, 0.25
                ' becomes 25.
                .Variables.Add("Ergebnisse.Nebenrechnungen.Fensterflaechenanteil", VB_Allgemein.Wohnbau_18599.Fensterflaechenanteil * 100)
                ' A/Ve is the enveloping area divided by the gross volume. For example, 450 m²
                ' over 900 m³ gives 0.5.
                .Variables.Add("Ergebnisse.Nebenrechnungen.A_VE", VB_Allgemein.Wohnbau_18599.Umfassungsflaeche / VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen)

            End With

        Catch ex As Exception
            ' The message and stack trace are joined directly and shown to the user, and the
            ' method then returns. Only the variables added before the failing line stay
            ' registered, so a layout may find later names missing.
            Call MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

#End Region


End Class
