Imports System.Windows.Forms
Imports combit.Reporting
Imports Infragistics
Imports clsMail

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Druckroutinen"

    ''' <summary>
    ''' Registers the assessment results as List &amp; Label variables so report templates can print
    ''' them. Each string key is what a template refers to, so renaming a key stops any template
    ''' that uses it from finding that value.
    ''' </summary>
    Private Sub ListLabel_EEWarmG_anmelden()

        ' An exception here ends registration at the failing line. Every variable after it stays
        ' unregistered for this print run, and the caller carries on without learning of the
        ' failure.
        Try
            ' Every Add below goes to the form's single ListLabel, the same instance that
            ' Export_18599_WB and the table-of-contents methods bind and print with. Each value is
            ' read when its line runs. This Sub must therefore run after VB_Allgemein holds the
            ' results for the current project and before the Print call that is meant to show
            ' them.
            With ListLabel
                ' Keys under Ergebnisse.ErneuerbareEnergien2024 are filled from two sources:
                ' ErneuerbareEnergien_ab_2024 here, and Bewertung.EE2024 from Q_outg onward.
                ' Templates see one group, so a key has to stay unique across both sources.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Art_der_Erfuellung", VB_Allgemein.ErneuerbareEnergien_ab_2024.Art_der_Erfuellung)
                ' If ErneuerbareEnergien_ab_2024 is Nothing, the exception already comes from the
                ' Art_der_Erfuellung line above, so no key of this Sub gets registered.
                ' Art_der_Erfuellung and the four Erfuellung_ keys are read from separate members.
                ' Nothing here derives one from another, so a template shows them exactly as the
                ' source holds them.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Erfuellung_65_EE_Regel", VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_65_EE_Regel)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Erfuellung_pauschal", VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_pauschal)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Erfuellung_Berechnung", VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_Berechnung)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Erfuellung_ohne_65_EE_Regel", VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_ohne_65_EE_Regel)
                ' fuer_Heizung, fuer_Warmwasser and every other key in this first group are passed
                ' on without an If or any conversion. The template therefore gets each value in
                ' the type of its source member, unlike the requirement flags further down.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.fuer_Heizung", VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Heizung)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.fuer_Warmwasser", VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Warmwasser)
                ' From Hausuebergabestation to dezentrale_elektr_Warmwasser, each key is the
                ' member name placed after the group prefix, with no change. A template finds the
                ' value by writing the member name after Ergebnisse.ErneuerbareEnergien2024.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Hausuebergabestation", VB_Allgemein.ErneuerbareEnergien_ab_2024.Hausuebergabestation)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Waermepumpe", VB_Allgemein.ErneuerbareEnergien_ab_2024.Waermepumpe)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Stromdirektheizung", VB_Allgemein.ErneuerbareEnergien_ab_2024.Stromdirektheizung)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Solarthermische_Anlage", VB_Allgemein.ErneuerbareEnergien_ab_2024.Solarthermische_Anlage)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Heizungsanlage_Biomasse", VB_Allgemein.ErneuerbareEnergien_ab_2024.Heizungsanlage_Biomasse)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Waermepumpe_Hybrid", VB_Allgemein.ErneuerbareEnergien_ab_2024.Waermepumpe_Hybrid)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Solarthermie_Hybrid", VB_Allgemein.ErneuerbareEnergien_ab_2024.Solarthermie_Hybrid)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.dezentrale_elektr_Warmwasser", VB_Allgemein.ErneuerbareEnergien_ab_2024.dezentrale_elektr_Warmwasser)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Ergaenzende_Erlaeuterungen_EE", VB_Allgemein.ErneuerbareEnergien_ab_2024.Ergaenzende_Erlaeuterungen_EE)
                ' The Zusatz_ keys keep the same one-member-one-key naming. If one of these
                ' members is renamed, its key has to stay as it is, or templates that use it lose
                ' the value.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Zusatz_Waermepumpe", VB_Allgemein.ErneuerbareEnergien_ab_2024.Zusatz_Waermepumpe)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Zusatz_Solaranlage", VB_Allgemein.ErneuerbareEnergien_ab_2024.Zusatz_Solaranlage)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Zusatz_Stromdirektheizung", VB_Allgemein.ErneuerbareEnergien_ab_2024.Zusatz_Stromdirektheizung)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Zusatz_Solarthermie_Hybridheizung", VB_Allgemein.ErneuerbareEnergien_ab_2024.Zusatz_Solarthermie_Hybridheizung)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Zusatz_Waermepumpen_Hybridheizung", VB_Allgemein.ErneuerbareEnergien_ab_2024.Zusatz_Waermepumpen_Hybridheizung)
                ' From here on, the Q_outg values come in blocks of six per technology: the total,
                ' the w and h variants, and then the same three with the suffix _Prozent. Each key
                ' equals the source member name without its EE2024_ prefix. A new technology needs
                ' all six keys, or templates built on this pattern miss the ones left out.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg)
                ' The overall block has only these three keys and no _Prozent variants, so no
                ' Q_outg_Prozent key exists. If Bewertung or EE2024 is Nothing, the exception is
                ' raised on the Q_outg line above. The 21 keys from ErneuerbareEnergien_ab_2024
                ' stay registered, while every Q key and every flag below is missing.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg)

                ' Solar block. It follows the same six-key order as every block below.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Sol", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Sol", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Sol", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Sol_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Sol_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Sol_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Sol_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Sol_Prozent)

                ' The Kessel block repeats the Sol order line for line. In all nine technology
                ' blocks from _Sol to _WP_RLT, only the suffix changes between blocks, so
                ' comparing a block with its neighbour shows a missing or swapped line.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Kessel", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Kessel", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Kessel", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Kessel_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Kessel_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Kessel_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Kessel_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Kessel_Prozent)

                ' WP_el, WP_Gas and WP_RLT are three separate blocks, and no Q key here combines
                ' them. A template that needs a heat-pump total has to add the keys itself.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_WP_el", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_WP_el", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_WP_el", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_WP_el_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_WP_el_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_el_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_WP_el_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_el_Prozent)

                ' The Biomasse block comes from Bewertung.EE2024, while Heizungsanlage_Biomasse in
                ' the first group comes from ErneuerbareEnergien_ab_2024. The two are not checked
                ' against each other here.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Biomasse", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Biomasse", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Biomasse", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Biomasse_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Biomasse_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Biomasse_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Biomasse_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Biomasse_Prozent)

                ' The Waermenetz keys follow the six-key order, with the suffix exactly as it
                ' appears in the member names.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Waermenetz", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Waermenetz", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Waermenetz", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Waermenetz_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Waermenetz_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Waermenetz_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz_Prozent)

                ' For the Strom block, the w and h keys and their _Prozent partners are each read
                ' from their own member. None of them is calculated from Q_outg_Strom at this
                ' point.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Strom", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Strom", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Strom", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Strom_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Strom_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Strom_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Strom_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Strom_Prozent)

                ' The Abwaerme block is registered the same way as the blocks before it.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Abwaerme", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Abwaerme", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Abwaerme", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_Abwaerme_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_Abwaerme_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_Abwaerme_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme_Prozent)

                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_WP_Gas", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_WP_Gas", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_WP_Gas", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_WP_Gas_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_WP_Gas_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_WP_Gas_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas_Prozent)

                ' WP_RLT is the last technology block. A further technology belongs after it and
                ' before the paragraph flags, with all six keys and the EE2024_ member naming.
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_WP_RLT", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_WP_RLT", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_WP_RLT", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_outg_WP_RLT_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_w_outg_WP_RLT_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT_Prozent)
                .Variables.Add("Ergebnisse.ErneuerbareEnergien2024.Q_h_outg_WP_RLT_Prozent", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT_Prozent)

                ' Each requirement flag is registered as the literal True or False in both
                ' branches. The key therefore always exists, and templates can test it without
                ' checking whether it was defined.
                If VB_Allgemein.ErneuerbareEnergien.Para_35 Then
                    ' Whatever type Para_35 has, the If evaluates it as a condition and the key
                    ' receives a Boolean literal. These flags come from
                    ' VB_Allgemein.ErneuerbareEnergien, and their keys sit under
                    ' Ergebnisse.ErneuerbareEnergien, without the 2024 suffix used above.
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_35.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_35.Erfuellt", False)
                End If

                ' Para_35 to Para_45 form one unbroken run of eleven flags. The number in each key
                ' equals the number of the member it is read from. For example, Para_36 True gives
                ' Ergebnisse.ErneuerbareEnergien.Para_36.Erfuellt = True.
                If VB_Allgemein.ErneuerbareEnergien.Para_36 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_36.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_36.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_37 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_37.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_37.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_38 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_38.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_38.Erfuellt", False)
                End If

                ' Each flag has its own If, so the result for Para_39 does not depend on the flags
                ' before it.
                If VB_Allgemein.ErneuerbareEnergien.Para_39 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_39.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_39.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_40 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_40.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_40.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_41 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_41.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_41.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_42 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_42.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_42.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_43 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_43.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_43.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_44 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_44.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_44.Erfuellt", False)
                End If

                ' Para_45 is the last paragraph flag. A flag for a further paragraph needs its own
                ' If with both branches, or a template that tests it finds no key.
                If VB_Allgemein.ErneuerbareEnergien.Para_45 Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_45.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_45.Erfuellt", False)
                End If

                ' The EEWaermeG flags go out under the prefix Ergebnisse.EEWarmG. Each
                ' Anforderung_n maps to Massnahme n, and the sub-flags Anforderung_n_m get
                ' descriptive key names rather than numbers.
                If VB_Allgemein.EEWaermeG.Anforderung_1 Then
                    ' The source group is spelled EEWaermeG, but the keys use EEWarmG, and
                    ' templates have to use the key spelling. Anforderung_1 becomes
                    ' Massnahme1.Erfuellt, and each following measure keeps its number in the same
                    ' way.
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Erfuellt", False)
                End If

                ' Sub-flag of measure 1, registered separately from Massnahme1.Erfuellt. A
                ' template can therefore show the overall result and the individual condition
                ' independently.
                If VB_Allgemein.EEWaermeG.Anforderung_1_1 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Mindestanteil", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Mindestanteil", False)
                End If

                ' Keymark is set from Anforderung_1_2 alone, so it can be True while
                ' Massnahme1.Erfuellt is False, and the other way round.
                If VB_Allgemein.EEWaermeG.Anforderung_1_2 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Keymark", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Keymark", False)
                End If

                ' Anforderung_2 sets Massnahme2.Erfuellt. Its three sub-flags follow below in the
                ' order _2_1, _2_2, _2_3.
                If VB_Allgemein.EEWaermeG.Anforderung_2 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Erfuellt", False)
                End If

                ' Measure 2 has three sub-flags: gaseous, liquid and solid. Each one is its own
                ' Boolean key, and none of them is derived from Massnahme2.Erfuellt.
                If VB_Allgemein.EEWaermeG.Anforderung_2_1 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Gasfoermig", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Gasfoermig", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_2_2 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fluessig", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fluessig", False)
                End If

                ' Fest comes from Anforderung_2_3. It is the last sub-flag of measure 2, and
                ' measure 3 follows directly.
                If VB_Allgemein.EEWaermeG.Anforderung_2_3 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fest", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fest", False)
                End If

                ' Anforderung_3 gives Massnahme3.Erfuellt, independent of the three sub-flags
                ' registered after it.
                If VB_Allgemein.EEWaermeG.Anforderung_3 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Erfuellt", False)
                End If

                ' Measure 3 has three sub-flags, registered in the same order as Anforderung_3_1
                ' to Anforderung_3_3.
                If VB_Allgemein.EEWaermeG.Anforderung_3_1 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermepumpe", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermepumpe", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_3_2 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Geothermie", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Geothermie", False)
                End If

                ' Waermemengenzaehler is read from Anforderung_3_3 and closes the sub-flags of
                ' measure 3.
                If VB_Allgemein.EEWaermeG.Anforderung_3_3 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermemengenzaehler", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermemengenzaehler", False)
                End If

                ' Measure 4 has one sub-flag, Anforderung_4_1, registered under the key min70. The
                ' number in that key is only part of the name and is not computed here.
                If VB_Allgemein.EEWaermeG.Anforderung_4 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.Erfuellt", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_4_1 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.min70", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.min70", False)
                End If

                ' Measure 5 has only the overall flag; no sub-flag is registered for it.
                If VB_Allgemein.EEWaermeG.Anforderung_5 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme5.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme5.Erfuellt", False)
                End If

                ' Like measure 4, measure 6 has one sub-flag, registered below under the key
                ' min15. Like the other sub-flags, min15 is independent of Massnahme6.Erfuellt.
                If VB_Allgemein.EEWaermeG.Anforderung_6 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.Erfuellt", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_6_1 Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.min15", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.min15", False)
                End If

                ' Measure 7 is the last key registered. If an exception occurred earlier, it is
                ' among the keys templates will not find.
                If VB_Allgemein.EEWaermeG.Anforderung_7 Then
                    ' Anforderung_7 has no sub-flag. Its key is the last one this Sub registers
                    ' after a run without errors.
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme7.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme7.Erfuellt", False)
                End If
            End With
        Catch ex As Exception
            ' The message and stack trace are shown together in one box. After the user closes it,
            ' the Sub returns normally.
            MsgBox(ex.Message + ex.StackTrace)
        End Try
    End Sub


#End Region ' Druckroutinen

End Class
