' Rates five levels, numbered 100, 85, 70, 55 and 40, and writes flags, limits, percentages and
' texts into the shared record VB_Allgemein.Bewertung.KfW.
' Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Zonen first clears every field it owns. It then
' turns the per-level zone counts from VB_Allgemein.Nichtwohnbau_U_Durchschnitt into percentages
' and picks a met or not-met text for each level.
' Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_Zonen reads those percentages back and fills a
' second set of text fields, so it must run after the first method to see current values.
' Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_PE shares neither input nor output with the other
' two; it derives limits from Q_p_zul_Jahr and pass flags from Q_p_Prozent.
Imports System.Math
Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Structure.Aufzugsanlage_Jahresbedarf
Imports DLL_Structure.Class_Structure.Beleuchtungsanlage

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' The area serves only as a gate and enters no arithmetic. When it is zero or negative, the
    ''' method ends after the reset, so every count and percentage stays 0 and every text stays
    ''' empty.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Zonen(ByVal Flaeche As Single)

        'Bewertung der U-Werte der beheizten / gekühlten Zonen bei der BEG-Förderung:

        '05.12.2024
        '- Anpassung der Istwerte

        '30.11.2022
        '- Anpassung der BEG-Grenzwerte -> Details entsprechend Anl. 3 DL-Info 06/22

        '======================================================================================================================
        'Initialisieren: 
        '======================================================================================================================

        With VB_Allgemein.Bewertung.KfW

            'EH 100

            .U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt = 0
            ' All five levels get their three counts, three percentages and text cleared before
            ' anything else runs. This keeps a call that fails the area gate from leaving values
            ' of an earlier call for the texts or for the later zone-text method to read.
            .U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 0

            ' An empty text, not a not-met text, is what remains when the area gate fails; only
            ' the calculation branch assigns a looked-up text.
            .U_Durchschnitt_Zonen_BEG_100_Bewertung_Text = ""

            'EH 85

            .U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_85_Bewertung_Text = ""

            'EH 70

            .U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_70_Bewertung_Text = ""

            'EH 55

            .U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_55_Bewertung_Text = ""

            'EH 40

            .U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 0

            .U_Durchschnitt_Zonen_BEG_40_Bewertung_Text = ""


        End With

        '======================================================================================================================
        'Berechnung: 
        '======================================================================================================================

        If Flaeche > 0 Then

            ' The area is the only condition checked here; the divisor in every percentage below
            ' is VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh, read as it stands.
            With VB_Allgemein.Bewertung.KfW

                'EH100

                .U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt
                ' Percentages are zones that meet the level divided by zones present, times 100.
                ' For example, 4 zones with 4 met gives 100, and 4 zones with 2 met gives 50.
                .U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = .U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                ' The transparent and Lichtband counts take the same copy-then-divide step as the
                ' opaque count, over the same zone count, so the three percentages share one base.
                .U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt
                .U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = .U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt
                .U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                ' The level counts as met only when all three percentages (opaque, transparent,
                ' ribbon light) are exactly 100, that is when every zone meets it. A lower value in
                ' any one of them selects the "not met" text.
                If .U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100 Then
                    ' The wording comes from one settings key per level and outcome, passed
                    ' through MySprache; this code only chooses which key.
                    .U_Durchschnitt_Zonen_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100)
                Else
                    .U_Durchschnitt_Zonen_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100)
                End If

                'EH85

                .U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt
                ' Level 85 repeats the level-100 steps with its own counts. Each level's counts
                ' are copied separately from VB_Allgemein.Nichtwohnbau_U_Durchschnitt, so a zone
                ' can meet one level and miss another.
                .U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = .U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt
                .U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = .U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt
                .U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                ' This follows the same all-three-at-100 rule as level 100. For example, 5 zones
                ' with opaque 5, transparent 5 and Lichtband 4 give 100, 100 and 80, so the
                ' not-met text is chosen.
                If .U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_Zonen_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85)
                Else
                    .U_Durchschnitt_Zonen_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85)
                End If

                'EH 70

                .U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt
                .U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = .U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt
                .U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = .U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt
                .U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                If .U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_Zonen_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70)
                Else
                    .U_Durchschnitt_Zonen_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70)
                End If

                'EH55

                .U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt
                ' Percentages are not rounded before the exact test. With 3 zones and 2 met, the
                ' value is about 66.67 and fails, while 3 of 3 gives exactly 100 and passes.
                .U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = .U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt
                .U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = .U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt
                .U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                ' No level block reads another level's results, so the five blocks could be
                ' reordered without changing any value.
                If .U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_Zonen_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55)
                Else
                    .U_Durchschnitt_Zonen_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55)
                End If

                'EH40

                .U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt
                .U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = .U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt
                .U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = .U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                .U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt
                .U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt / VB_Allgemein.Bewertung.U_Durchschnitt_Zonen_vorh * 100

                ' Level 40 is rated last here but first in the zone-text method below. Both apply
                ' the same rule, so the order has no effect on the outcome.
                If .U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_Zonen_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40)
                Else
                    .U_Durchschnitt_Zonen_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40)
                End If

            End With

        End If

    End Sub

    ''' <summary>
    ''' This method works only on the KfW record. It scales the allowed annual value Q_p_zul_Jahr
    ''' into five limits and sets one pass flag per level from Q_p_Prozent. It touches no zone
    ''' field, so its position relative to the other two methods does not matter.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_PE()

        With VB_Allgemein.Bewertung.KfW
            ' Each limit is the allowed value times the level number divided by 100; with
            ' Q_p_zul_Jahr at 200, the limits come to 200, 170, 140, 110 and 80.
            .QP_EH_100_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            .QP_EH_85_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.85
            .QP_EH_70_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.7
            .QP_EH_55_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.55
            .QP_EH_40_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.4

            ' The flags compare Q_p_Prozent with the level number, not with the limits above, so
            ' Q_p_Prozent must already hold its value. A value exactly on a level passes, because
            ' the test is less-or-equal: 85 passes levels 100 and 85.
            If .Q_p_Prozent <= 100 Then
                .QP_EH_100 = True
            Else
                .QP_EH_100 = False
            End If

            ' The thresholds fall from 100 to 40, so the flags nest: passing a lower level implies
            ' passing every higher one. For example, 60 sets levels 100, 85 and 70 to True and
            ' levels 55 and 40 to False.
            If .Q_p_Prozent <= 85 Then
                .QP_EH_85 = True
            Else
                .QP_EH_85 = False
            End If

            If .Q_p_Prozent <= 70 Then
                .QP_EH_70 = True
            Else
                .QP_EH_70 = False
            End If

            If .Q_p_Prozent <= 55 Then
                .QP_EH_55 = True
            Else
                .QP_EH_55 = False
            End If

            ' Every flag is written on both branches, so none keeps a value from an earlier call.
            If .Q_p_Prozent <= 40 Then
                .QP_EH_40 = True
            Else
                .QP_EH_40 = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' This method fills the EH_ text fields, which are separate from the BEG_ text fields written
    ''' by the first method, using the percentages that method left in the KfW record. It has no
    ''' gate and no reset of its own. After the first method ran with a zero area, all percentages
    ''' are 0, so every level here gets the not-met text.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_Zonen()

        'Bewertung der U-Werte der beheizten / gekühlten Zonen bei der BEG-Förderung:

        '05.12.2024
        '- Anpassung der Istwerte

        With VB_Allgemein.Bewertung.KfW

            ' Levels are handled from 40 upward, with the same exact-100 test on opaque,
            ' transparent and Lichtband. For the same percentages, these texts therefore use the
            ' same settings keys as the BEG_ texts.
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40)
            Else
                .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40)
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55)
            Else
                .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55)
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70)
            Else
                .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70)
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85)
            Else
                .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85)
            End If

            ' Level 100 comes last. Its met text needs every zone to have met level 100 in all
            ' three categories, for example 3 of 3 zones in each, which gives 100 three times.
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100)
            Else
                .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100)
            End If

        End With

    End Sub

End Module
