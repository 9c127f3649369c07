' Computes, for one zone's hot-water system and one usage branch (Nutz or WE), the monthly and
' annual final energy, its conversion via the carrier's f_HS_HI factor, the primary energy and the
' auxiliary energy, and writes every result into DLL_Zone_Ergebnisse. The steps run in a fixed
' order. Solar and internal contributions are summed into Q_w_reg, and demand and loss terms into
' Q_w_outg. These two, combined with the generator losses, give Q_w_f_BW, which then feeds the
' heating-value and primary-energy results. The auxiliary chain repeats the same pattern with a
' fixed factor entry. All source terms, the generator settings in
' DLL_Zone.Warmwasser(DLL_Anlagennummer) and the Konstante.Primaerenergiefaktor table must be
' filled before Berechnung_Endenergie is called.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2014

#Region "Berechnung"

    ''' <summary>
    ''' Berechnung der Endenergie: Die Endenergie ist die Energie, die im Jahr verbraucht wird  (Energieverbrauch)
    ''' </summary>
    ''' <param name="Nutzung"></param>
    ''' <remarks></remarks>
    Sub Berechnung_Endenergie(ByVal Nutzung As VarNutzung)

        ' Every step below runs inside one Try. An exception at any point stops the rest, so
        ' results written before the failure stay in DLL_Zone_Ergebnisse while later results keep
        ' whatever values they held before the call.
        Try

            ' All unqualified members (.Q_w_...) refer to the shared result object
            ' DLL_Zone_Ergebnisse. This Sub therefore works only by changing that state, and
            ' callers read its results from there afterwards.
            With DLL_Zone_Ergebnisse

                'Zur relevanten Nutzung Brutto-Wärmebedarf zuordnen
                Select Case Nutzung
                    ' Only the _Normal fields are touched for Nutz and only the _WE fields for WE.
                    ' A VarNutzung value matching neither branch leaves Q_w_reg unchanged, and the
                    ' same holds for every later Select on Nutzung in this Sub.
                    Case VarNutzung.Nutz
                        'Summe des ungeregelten Wärmebedarf berechnen
                        .Q_w_reg_Normal.Januar = .Q_w_sol_Normal.Januar + .Q_w_in_Normal.Januar
                        .Q_w_reg_Normal.Februar = .Q_w_sol_Normal.Februar + .Q_w_in_Normal.Februar
                        .Q_w_reg_Normal.Maerz = .Q_w_sol_Normal.Maerz + .Q_w_in_Normal.Maerz
                        .Q_w_reg_Normal.April = .Q_w_sol_Normal.April + .Q_w_in_Normal.April
                        .Q_w_reg_Normal.Mai = .Q_w_sol_Normal.Mai + .Q_w_in_Normal.Mai
                        .Q_w_reg_Normal.Juni = .Q_w_sol_Normal.Juni + .Q_w_in_Normal.Juni
                        .Q_w_reg_Normal.Juli = .Q_w_sol_Normal.Juli + .Q_w_in_Normal.Juli
                        .Q_w_reg_Normal.August = .Q_w_sol_Normal.August + .Q_w_in_Normal.August
                        .Q_w_reg_Normal.September = .Q_w_sol_Normal.September + .Q_w_in_Normal.September
                        .Q_w_reg_Normal.Oktober = .Q_w_sol_Normal.Oktober + .Q_w_in_Normal.Oktober
                        .Q_w_reg_Normal.November = .Q_w_sol_Normal.November + .Q_w_in_Normal.November
                        .Q_w_reg_Normal.Dezember = .Q_w_sol_Normal.Dezember + .Q_w_in_Normal.Dezember
                        ' Jahr is set only after all twelve months are written, so Jahressumme
                        ' works on the monthly values of this call rather than those left from an
                        ' earlier one.
                        .Q_w_reg_Normal.Jahr = Me.Jahressumme(.Q_w_reg_Normal)

                    ' Same sum as for Nutz, on the WE fields. Q_w_reg_WE must be ready at this
                    ' point because the generator step below subtracts it month by month.
                    Case VarNutzung.WE
                        'Summe des ungeregelten Wärmebedarf berechnen
                        .Q_w_reg_WE.Januar = .Q_w_sol_WE.Januar + .Q_w_in_WE.Januar
                        .Q_w_reg_WE.Februar = .Q_w_sol_WE.Februar + .Q_w_in_WE.Februar
                        .Q_w_reg_WE.Maerz = .Q_w_sol_WE.Maerz + .Q_w_in_WE.Maerz
                        .Q_w_reg_WE.April = .Q_w_sol_WE.April + .Q_w_in_WE.April
                        .Q_w_reg_WE.Mai = .Q_w_sol_WE.Mai + .Q_w_in_WE.Mai
                        .Q_w_reg_WE.Juni = .Q_w_sol_WE.Juni + .Q_w_in_WE.Juni
                        .Q_w_reg_WE.Juli = .Q_w_sol_WE.Juli + .Q_w_in_WE.Juli
                        .Q_w_reg_WE.August = .Q_w_sol_WE.August + .Q_w_in_WE.August
                        .Q_w_reg_WE.September = .Q_w_sol_WE.September + .Q_w_in_WE.September
                        .Q_w_reg_WE.Oktober = .Q_w_sol_WE.Oktober + .Q_w_in_WE.Oktober
                        .Q_w_reg_WE.November = .Q_w_sol_WE.November + .Q_w_in_WE.November
                        .Q_w_reg_WE.Dezember = .Q_w_sol_WE.Dezember + .Q_w_in_WE.Dezember
                        .Q_w_reg_WE.Jahr = Me.Jahressumme(.Q_w_reg_WE)
                End Select

                '---------------------------------------------------------------------------------------
                'Zur relevanten Nutzung Brutto-Wärmebedarf zuordnen
                Select Case Nutzung
                    ' Q_w_outg adds the demand Q_w_b to the three loss terms ce, d and s without
                    ' any clamping; e.g. 300 + 10 + 40 + 25 = 375 for one month. It becomes the
                    ' base to which generator losses are added or the generator factor is applied.
                    Case VarNutzung.Nutz
                        'Summe Endenergie Brutto-Wärmebedarf + Bereitstellungsverluste + Verteilverluste + Speicherverluste
                        .Q_w_outg_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar
                        .Q_w_outg_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar
                        .Q_w_outg_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz
                        .Q_w_outg_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April
                        .Q_w_outg_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai
                        .Q_w_outg_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni
                        .Q_w_outg_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli
                        .Q_w_outg_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August
                        .Q_w_outg_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September
                        .Q_w_outg_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober
                        .Q_w_outg_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November
                        .Q_w_outg_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember
                        .Q_w_outg_Normal.Jahr = Me.Jahressumme(.Q_w_outg_Normal)

                    ' WE counterpart of the Q_w_outg sum. Both Select blocks above must run before
                    ' the generator-type block, which reads Q_w_outg and Q_w_reg of the same
                    ' branch.
                    Case VarNutzung.WE
                        'Summe Endenergie Brutto-Wärmebedarf + Bereitstellungsverluste + Verteilverluste + Speicherverluste
                        .Q_w_outg_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar
                        .Q_w_outg_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar
                        .Q_w_outg_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz
                        .Q_w_outg_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April
                        .Q_w_outg_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai
                        .Q_w_outg_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni
                        .Q_w_outg_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli
                        .Q_w_outg_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August
                        .Q_w_outg_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September
                        .Q_w_outg_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober
                        .Q_w_outg_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November
                        .Q_w_outg_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember
                        ' Q_w_outg_WE.Jahr is not read again in this Sub; the generator step below
                        ' works only with the monthly fields.
                        .Q_w_outg_WE.Jahr = Me.Jahressumme(.Q_w_outg_WE)
                End Select

                ' The generator type of the hot-water system chosen by DLL_Anlagennummer decides
                ' how Q_w_f_BW is formed: additive generator losses for 1–49 and 100, a
                ' multiplicative factor for 60 and 61, and nothing for 125–149. Any other type
                ' value matches no case, so Q_w_f_BW keeps whatever it held before and still flows
                ' into the conversions below.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    ' Final energy here is Q_w_outg + Q_w_g − Q_w_reg per month; e.g. Q_w_outg
                    ' 375, Q_w_g 50 and Q_w_reg 25 give 400.
                    Case 1 To 49, 100
                        'Endenergie = Summe Endenergie + Erzeugerverluste - ungeregelter Wärmeeintrag
                        'Bilanzierung aller Energieträger:
                        'Energielast des Wärmeerzeugers in Bezug auf alle Energieträger in jedem Monat summiert:
                        Select Case Nutzung
                            ' All twelve months are computed first and clamped afterwards, so each
                            ' clamp sees the raw balance of its month.
                            Case VarNutzung.Nutz
                                ' Q_w_reg is subtracted after the generator losses are added. In
                                ' months with large solar or internal contributions the result can
                                ' therefore drop below zero, which the clamping below catches.
                                .Q_w_f_BW_Normal.Januar = .Q_w_outg_Normal.Januar + .Q_w_g_Normal.Januar - .Q_w_reg_Normal.Januar
                                .Q_w_f_BW_Normal.Februar = .Q_w_outg_Normal.Februar + .Q_w_g_Normal.Februar - .Q_w_reg_Normal.Februar
                                .Q_w_f_BW_Normal.Maerz = .Q_w_outg_Normal.Maerz + .Q_w_g_Normal.Maerz - .Q_w_reg_Normal.Maerz
                                .Q_w_f_BW_Normal.April = .Q_w_outg_Normal.April + .Q_w_g_Normal.April - .Q_w_reg_Normal.April
                                .Q_w_f_BW_Normal.Mai = .Q_w_outg_Normal.Mai + .Q_w_g_Normal.Mai - .Q_w_reg_Normal.Mai
                                .Q_w_f_BW_Normal.Juni = .Q_w_outg_Normal.Juni + .Q_w_g_Normal.Juni - .Q_w_reg_Normal.Juni
                                .Q_w_f_BW_Normal.Juli = .Q_w_outg_Normal.Juli + .Q_w_g_Normal.Juli - .Q_w_reg_Normal.Juli
                                .Q_w_f_BW_Normal.August = .Q_w_outg_Normal.August + .Q_w_g_Normal.August - .Q_w_reg_Normal.August
                                .Q_w_f_BW_Normal.September = .Q_w_outg_Normal.September + .Q_w_g_Normal.September - .Q_w_reg_Normal.September
                                .Q_w_f_BW_Normal.Oktober = .Q_w_outg_Normal.Oktober + .Q_w_g_Normal.Oktober - .Q_w_reg_Normal.Oktober
                                .Q_w_f_BW_Normal.November = .Q_w_outg_Normal.November + .Q_w_g_Normal.November - .Q_w_reg_Normal.November
                                .Q_w_f_BW_Normal.Dezember = .Q_w_outg_Normal.Dezember + .Q_w_g_Normal.Dezember - .Q_w_reg_Normal.Dezember

                                'Bereinigung der Negativwerte - Die Nullsetzung von negativen Monatswerten führt zur Annäherung an den Jahreswert, erhöht
                                'aber den Monatswerten und die Zweige für die Warmwasserbereitung.
                                If .Q_w_f_BW_Normal.Januar < 0 Then .Q_w_f_BW_Normal.Januar = 0
                                If .Q_w_f_BW_Normal.Februar < 0 Then .Q_w_f_BW_Normal.Februar = 0
                                If .Q_w_f_BW_Normal.Maerz < 0 Then .Q_w_f_BW_Normal.Maerz = 0
                                If .Q_w_f_BW_Normal.April < 0 Then .Q_w_f_BW_Normal.April = 0
                                If .Q_w_f_BW_Normal.Mai < 0 Then .Q_w_f_BW_Normal.Mai = 0
                                If .Q_w_f_BW_Normal.Juni < 0 Then .Q_w_f_BW_Normal.Juni = 0
                                If .Q_w_f_BW_Normal.Juli < 0 Then .Q_w_f_BW_Normal.Juli = 0
                                If .Q_w_f_BW_Normal.August < 0 Then .Q_w_f_BW_Normal.August = 0
                                If .Q_w_f_BW_Normal.September < 0 Then .Q_w_f_BW_Normal.September = 0
                                If .Q_w_f_BW_Normal.Oktober < 0 Then .Q_w_f_BW_Normal.Oktober = 0
                                If .Q_w_f_BW_Normal.November < 0 Then .Q_w_f_BW_Normal.November = 0
                                If .Q_w_f_BW_Normal.Dezember < 0 Then .Q_w_f_BW_Normal.Dezember = 0
                                ' The annual value is taken from the clamped months, so it can
                                ' exceed the unclamped annual balance; e.g. months of −10 and 30
                                ' contribute 0 + 30 = 30, not 20.
                                .Q_w_f_BW_Normal.Jahr = Me.Jahressumme(.Q_w_f_BW_Normal)

                            ' WE branch with the same formula and the same clamping, reading only
                            ' the _WE inputs.
                            Case VarNutzung.WE
                                .Q_w_f_BW_WE.Januar = .Q_w_outg_WE.Januar + .Q_w_g_WE.Januar - .Q_w_reg_WE.Januar
                                .Q_w_f_BW_WE.Februar = .Q_w_outg_WE.Februar + .Q_w_g_WE.Februar - .Q_w_reg_WE.Februar
                                .Q_w_f_BW_WE.Maerz = .Q_w_outg_WE.Maerz + .Q_w_g_WE.Maerz - .Q_w_reg_WE.Maerz
                                .Q_w_f_BW_WE.April = .Q_w_outg_WE.April + .Q_w_g_WE.April - .Q_w_reg_WE.April
                                .Q_w_f_BW_WE.Mai = .Q_w_outg_WE.Mai + .Q_w_g_WE.Mai - .Q_w_reg_WE.Mai
                                .Q_w_f_BW_WE.Juni = .Q_w_outg_WE.Juni + .Q_w_g_WE.Juni - .Q_w_reg_WE.Juni
                                .Q_w_f_BW_WE.Juli = .Q_w_outg_WE.Juli + .Q_w_g_WE.Juli - .Q_w_reg_WE.Juli
                                .Q_w_f_BW_WE.August = .Q_w_outg_WE.August + .Q_w_g_WE.August - .Q_w_reg_WE.August
                                .Q_w_f_BW_WE.September = .Q_w_outg_WE.September + .Q_w_g_WE.September - .Q_w_reg_WE.September
                                .Q_w_f_BW_WE.Oktober = .Q_w_outg_WE.Oktober + .Q_w_g_WE.Oktober - .Q_w_reg_WE.Oktober
                                .Q_w_f_BW_WE.November = .Q_w_outg_WE.November + .Q_w_g_WE.November - .Q_w_reg_WE.November
                                .Q_w_f_BW_WE.Dezember = .Q_w_outg_WE.Dezember + .Q_w_g_WE.Dezember - .Q_w_reg_WE.Dezember

                                'Bereinigung der Negativwerte - Die Nullsetzung von negativen Monatswerten führt zur Annäherung an den Jahreswert, erhöht
                                'aber den Monatswerten und die Zweige für die Warmwasserbereitung.
                                If .Q_w_f_BW_WE.Januar < 0 Then .Q_w_f_BW_WE.Januar = 0
                                If .Q_w_f_BW_WE.Februar < 0 Then .Q_w_f_BW_WE.Februar = 0
                                If .Q_w_f_BW_WE.Maerz < 0 Then .Q_w_f_BW_WE.Maerz = 0
                                If .Q_w_f_BW_WE.April < 0 Then .Q_w_f_BW_WE.April = 0
                                If .Q_w_f_BW_WE.Mai < 0 Then .Q_w_f_BW_WE.Mai = 0
                                If .Q_w_f_BW_WE.Juni < 0 Then .Q_w_f_BW_WE.Juni = 0
                                If .Q_w_f_BW_WE.Juli < 0 Then .Q_w_f_BW_WE.Juli = 0
                                If .Q_w_f_BW_WE.August < 0 Then .Q_w_f_BW_WE.August = 0
                                If .Q_w_f_BW_WE.September < 0 Then .Q_w_f_BW_WE.September = 0
                                If .Q_w_f_BW_WE.Oktober < 0 Then .Q_w_f_BW_WE.Oktober = 0
                                If .Q_w_f_BW_WE.November < 0 Then .Q_w_f_BW_WE.November = 0
                                If .Q_w_f_BW_WE.Dezember < 0 Then .Q_w_f_BW_WE.Dezember = 0
                                ' As for Nutz, Jahr for WE is computed only after all twelve
                                ' negative checks have run.
                                .Q_w_f_BW_WE.Jahr = Me.Jahressumme(.Q_w_f_BW_WE)
                        End Select

                    ' For these two types the generator losses are not added. Instead, Q_w_outg is
                    ' scaled by the single Q_w_g_Faktor, which is the same for Nutz and WE; e.g.
                    ' Q_w_outg 375 with Faktor 1.2 and Q_w_reg 25 gives 450 − 25 = 425. If the
                    ' factor is 0, each month becomes −Q_w_reg and is clamped to 0.
                    Case 60, 61
                        'Der Wärmeerzeuger deckt sowohl den Heizungs- als auch den Warmwasserbedarf. Dadurch kann die zur Warmwasserbereitung notwendige 
                        'Energielast dem Wärmeerzeuger nicht eindeutig zugeordnet werden, da eine Trennung des Energieverbrauchs für Heizung und Warmwasser nicht 
                        'zweifelsfrei möglich ist.
                        'Die Energielast für die Warmwasserbereitung wird daher über den Erzeugerfaktor "Q_w_g_Faktor" berechnet.

                        'Energielast des Wärmeerzeugers in Bezug auf alle Energieträger in jedem Monat summiert:
                        Select Case Nutzung
                            ' Q_w_g_Normal is not read at all for these generator types; only
                            ' Q_w_outg, Q_w_g_Faktor and Q_w_reg enter the result.
                            Case VarNutzung.Nutz
                                ' Multiplication binds before subtraction, so only Q_w_outg is
                                ' scaled and Q_w_reg is taken off unscaled.
                                .Q_w_f_BW_Normal.Januar = .Q_w_outg_Normal.Januar * .Q_w_g_Faktor - .Q_w_reg_Normal.Januar
                                .Q_w_f_BW_Normal.Februar = .Q_w_outg_Normal.Februar * .Q_w_g_Faktor - .Q_w_reg_Normal.Februar
                                .Q_w_f_BW_Normal.Maerz = .Q_w_outg_Normal.Maerz * .Q_w_g_Faktor - .Q_w_reg_Normal.Maerz
                                .Q_w_f_BW_Normal.April = .Q_w_outg_Normal.April * .Q_w_g_Faktor - .Q_w_reg_Normal.April
                                .Q_w_f_BW_Normal.Mai = .Q_w_outg_Normal.Mai * .Q_w_g_Faktor - .Q_w_reg_Normal.Mai
                                .Q_w_f_BW_Normal.Juni = .Q_w_outg_Normal.Juni * .Q_w_g_Faktor - .Q_w_reg_Normal.Juni
                                .Q_w_f_BW_Normal.Juli = .Q_w_outg_Normal.Juli * .Q_w_g_Faktor - .Q_w_reg_Normal.Juli
                                .Q_w_f_BW_Normal.August = .Q_w_outg_Normal.August * .Q_w_g_Faktor - .Q_w_reg_Normal.August
                                .Q_w_f_BW_Normal.September = .Q_w_outg_Normal.September * .Q_w_g_Faktor - .Q_w_reg_Normal.September
                                .Q_w_f_BW_Normal.Oktober = .Q_w_outg_Normal.Oktober * .Q_w_g_Faktor - .Q_w_reg_Normal.Oktober
                                .Q_w_f_BW_Normal.November = .Q_w_outg_Normal.November * .Q_w_g_Faktor - .Q_w_reg_Normal.November
                                .Q_w_f_BW_Normal.Dezember = .Q_w_outg_Normal.Dezember * .Q_w_g_Faktor - .Q_w_reg_Normal.Dezember

                                'Bereinigung der Negativwerte - Die Nullsetzung von negativen Monatswerten führt zur Annäherung an den Jahreswert, erhöht
                                'aber den Monatswerten und die Zweige für die Warmwasserbereitung.
                                If .Q_w_f_BW_Normal.Januar < 0 Then .Q_w_f_BW_Normal.Januar = 0
                                If .Q_w_f_BW_Normal.Februar < 0 Then .Q_w_f_BW_Normal.Februar = 0
                                If .Q_w_f_BW_Normal.Maerz < 0 Then .Q_w_f_BW_Normal.Maerz = 0
                                If .Q_w_f_BW_Normal.April < 0 Then .Q_w_f_BW_Normal.April = 0
                                If .Q_w_f_BW_Normal.Mai < 0 Then .Q_w_f_BW_Normal.Mai = 0
                                If .Q_w_f_BW_Normal.Juni < 0 Then .Q_w_f_BW_Normal.Juni = 0
                                If .Q_w_f_BW_Normal.Juli < 0 Then .Q_w_f_BW_Normal.Juli = 0
                                If .Q_w_f_BW_Normal.August < 0 Then .Q_w_f_BW_Normal.August = 0
                                If .Q_w_f_BW_Normal.September < 0 Then .Q_w_f_BW_Normal.September = 0
                                If .Q_w_f_BW_Normal.Oktober < 0 Then .Q_w_f_BW_Normal.Oktober = 0
                                If .Q_w_f_BW_Normal.November < 0 Then .Q_w_f_BW_Normal.November = 0
                                If .Q_w_f_BW_Normal.Dezember < 0 Then .Q_w_f_BW_Normal.Dezember = 0
                                ' Same clamp-then-sum order as for the additive generator types,
                                ' so Jahr again rests on months no lower than zero.
                                .Q_w_f_BW_Normal.Jahr = Me.Jahressumme(.Q_w_f_BW_Normal)

                            ' WE counterpart using the very same Q_w_g_Faktor as the Nutz branch;
                            ' Q_w_g_WE is likewise not read.
                            Case VarNutzung.WE
                                .Q_w_f_BW_WE.Januar = .Q_w_outg_WE.Januar * .Q_w_g_Faktor - .Q_w_reg_WE.Januar
                                .Q_w_f_BW_WE.Februar = .Q_w_outg_WE.Februar * .Q_w_g_Faktor - .Q_w_reg_WE.Februar
                                .Q_w_f_BW_WE.Maerz = .Q_w_outg_WE.Maerz * .Q_w_g_Faktor - .Q_w_reg_WE.Maerz
                                .Q_w_f_BW_WE.April = .Q_w_outg_WE.April * .Q_w_g_Faktor - .Q_w_reg_WE.April
                                .Q_w_f_BW_WE.Mai = .Q_w_outg_WE.Mai * .Q_w_g_Faktor - .Q_w_reg_WE.Mai
                                .Q_w_f_BW_WE.Juni = .Q_w_outg_WE.Juni * .Q_w_g_Faktor - .Q_w_reg_WE.Juni
                                .Q_w_f_BW_WE.Juli = .Q_w_outg_WE.Juli * .Q_w_g_Faktor - .Q_w_reg_WE.Juli
                                .Q_w_f_BW_WE.August = .Q_w_outg_WE.August * .Q_w_g_Faktor - .Q_w_reg_WE.August
                                .Q_w_f_BW_WE.September = .Q_w_outg_WE.September * .Q_w_g_Faktor - .Q_w_reg_WE.September
                                .Q_w_f_BW_WE.Oktober = .Q_w_outg_WE.Oktober * .Q_w_g_Faktor - .Q_w_reg_WE.Oktober
                                .Q_w_f_BW_WE.November = .Q_w_outg_WE.November * .Q_w_g_Faktor - .Q_w_reg_WE.November
                                .Q_w_f_BW_WE.Dezember = .Q_w_outg_WE.Dezember * .Q_w_g_Faktor - .Q_w_reg_WE.Dezember

                                'Bereinigung der Negativwerte - Die Nullsetzung von negativen Monatswerten führt zur Annäherung an den Jahreswert, erhöht
                                'aber den Monatswerten und die Zweige für die Warmwasserbereitung.
                                If .Q_w_f_BW_WE.Januar < 0 Then .Q_w_f_BW_WE.Januar = 0
                                If .Q_w_f_BW_WE.Februar < 0 Then .Q_w_f_BW_WE.Februar = 0
                                If .Q_w_f_BW_WE.Maerz < 0 Then .Q_w_f_BW_WE.Maerz = 0
                                If .Q_w_f_BW_WE.April < 0 Then .Q_w_f_BW_WE.April = 0
                                If .Q_w_f_BW_WE.Mai < 0 Then .Q_w_f_BW_WE.Mai = 0
                                If .Q_w_f_BW_WE.Juni < 0 Then .Q_w_f_BW_WE.Juni = 0
                                If .Q_w_f_BW_WE.Juli < 0 Then .Q_w_f_BW_WE.Juli = 0
                                If .Q_w_f_BW_WE.August < 0 Then .Q_w_f_BW_WE.August = 0
                                If .Q_w_f_BW_WE.September < 0 Then .Q_w_f_BW_WE.September = 0
                                If .Q_w_f_BW_WE.Oktober < 0 Then .Q_w_f_BW_WE.Oktober = 0
                                If .Q_w_f_BW_WE.November < 0 Then .Q_w_f_BW_WE.November = 0
                                If .Q_w_f_BW_WE.Dezember < 0 Then .Q_w_f_BW_WE.Dezember = 0
                                .Q_w_f_BW_WE.Jahr = Me.Jahressumme(.Q_w_f_BW_WE)
                        End Select

                    ' This case is empty, so Q_w_f_BW_Normal and Q_w_f_BW_WE are left as they are.
                    ' The heating-value, primary-energy and auxiliary steps below still run on
                    ' those existing values.
                    Case 125 To 149
                        'Die Endenergie der Einheiten mit einem Kessel für die Warmwassererzeugung "f_BW" wird an dieser Stelle nicht berechnet.
                End Select

                ' Both factors are held in local variables that are reused, and later overwritten,
                ' for the auxiliary chain.
                Dim f_HS_HI As Single        'Verhältnis Brennwert zu Heizwert des Energieträgers
                Dim f_PE_ern As Single        'Primärenergiefaktor (erneuerbarer Anteil) des Energieträgers
                ' f_HS_HI and f_PE_ern come from the same table entry, selected by the carrier of
                ' the hot-water generator. Changing that carrier shifts the heating-value and
                ' primary-energy results together.
                f_HS_HI = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI
                f_PE_ern = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                'Umrechnung des Endenergiebedarfs in Heizwert - relevanten Faktor für Energieträger "f_HS_HI" verwenden
                .Q_w_f_HW_Normal = Me.Berechnung_Heizwert(.Q_w_f_BW_Normal, f_HS_HI)
                ' Both the Normal and WE heating-value results are recomputed on every call,
                ' regardless of Nutzung. The branch not being calculated is therefore reconverted
                ' from whatever its Q_w_f_BW currently holds, using the current carrier's f_HS_HI.
                .Q_w_f_HW_WE = Me.Berechnung_Heizwert(.Q_w_f_BW_WE, f_HS_HI)

                'Monatswerte für den Primärenergiebedarf bestimmen über "f_PE_ern" - Heizwert
                Select Case Nutzung
                    ' Primary energy is built from Q_w_f_BW, not from the Q_w_f_HW result just
                    ' computed, by dividing by f_HS_HI and multiplying by f_PE_ern; e.g. 400 with
                    ' f_HS_HI 1.1 and f_PE_ern 0.2 gives 400 × 0.2 / 1.1 ≈ 72.7.
                    Case VarNutzung.Nutz
                        ' The ratio is evaluated in Single arithmetic. An f_HS_HI of 0 yields
                        ' Infinity or NaN here rather than an exception, so the Catch block would
                        ' not report it.
                        .Q_w_p_Normal.Januar = .Q_w_f_BW_Normal.Januar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Februar = .Q_w_f_BW_Normal.Februar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Maerz = .Q_w_f_BW_Normal.Maerz * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.April = .Q_w_f_BW_Normal.April * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Mai = .Q_w_f_BW_Normal.Mai * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Juni = .Q_w_f_BW_Normal.Juni * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Juli = .Q_w_f_BW_Normal.Juli * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.August = .Q_w_f_BW_Normal.August * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.September = .Q_w_f_BW_Normal.September * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Oktober = .Q_w_f_BW_Normal.Oktober * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.November = .Q_w_f_BW_Normal.November * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Dezember = .Q_w_f_BW_Normal.Dezember * (f_PE_ern / f_HS_HI)
                        .Q_w_p_Normal.Jahr = Me.Jahressumme(.Q_w_p_Normal)

                    ' The WE branch uses the same carrier factors as Nutz, since both come from
                    ' the one hot-water generator selected by DLL_Anlagennummer.
                    Case VarNutzung.WE
                        .Q_w_p_WE.Januar = .Q_w_f_BW_WE.Januar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Februar = .Q_w_f_BW_WE.Februar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Maerz = .Q_w_f_BW_WE.Maerz * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.April = .Q_w_f_BW_WE.April * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Mai = .Q_w_f_BW_WE.Mai * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Juni = .Q_w_f_BW_WE.Juni * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Juli = .Q_w_f_BW_WE.Juli * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.August = .Q_w_f_BW_WE.August * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.September = .Q_w_f_BW_WE.September * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Oktober = .Q_w_f_BW_WE.Oktober * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.November = .Q_w_f_BW_WE.November * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Dezember = .Q_w_f_BW_WE.Dezember * (f_PE_ern / f_HS_HI)
                        .Q_w_p_WE.Jahr = Me.Jahressumme(.Q_w_p_WE)
                End Select

                '---------------------------------------------------------------------------------------

                'Zur relevanten Nutzung Brutto-Wärmebedarf zuordnen
                'Summe des Hilfsenergiebedarfs "f_BW_aux" der Verluste der Verteilung, Speicherung, Bereitstellung und solaren Abdeckung in jedem Monat getrennt nach Nutzung!
                Select Case Nutzung
                    ' Auxiliary energy per month is the plain sum of the distribution, storage,
                    ' generator and solar auxiliary terms; e.g. 2 + 1 + 3 + 0.5 = 6.5. There is no
                    ' clamping here, so negative inputs pass straight through to the result.
                    Case VarNutzung.Nutz
                        .Q_w_f_BW_aux_Normal.Januar = .Q_w_d_aux_Normal.Januar + .Q_w_s_aux_Normal.Januar + .Q_w_g_aux_Normal.Januar + .Q_w_sol_aux_Normal.Januar
                        .Q_w_f_BW_aux_Normal.Februar = .Q_w_d_aux_Normal.Februar + .Q_w_s_aux_Normal.Februar + .Q_w_g_aux_Normal.Februar + .Q_w_sol_aux_Normal.Februar
                        .Q_w_f_BW_aux_Normal.Maerz = .Q_w_d_aux_Normal.Maerz + .Q_w_s_aux_Normal.Maerz + .Q_w_g_aux_Normal.Maerz + .Q_w_sol_aux_Normal.Maerz
                        .Q_w_f_BW_aux_Normal.April = .Q_w_d_aux_Normal.April + .Q_w_s_aux_Normal.April + .Q_w_g_aux_Normal.April + .Q_w_sol_aux_Normal.April
                        .Q_w_f_BW_aux_Normal.Mai = .Q_w_d_aux_Normal.Mai + .Q_w_s_aux_Normal.Mai + .Q_w_g_aux_Normal.Mai + .Q_w_sol_aux_Normal.Mai
                        .Q_w_f_BW_aux_Normal.Juni = .Q_w_d_aux_Normal.Juni + .Q_w_s_aux_Normal.Juni + .Q_w_g_aux_Normal.Juni + .Q_w_sol_aux_Normal.Juni
                        .Q_w_f_BW_aux_Normal.Juli = .Q_w_d_aux_Normal.Juli + .Q_w_s_aux_Normal.Juli + .Q_w_g_aux_Normal.Juli + .Q_w_sol_aux_Normal.Juli
                        .Q_w_f_BW_aux_Normal.August = .Q_w_d_aux_Normal.August + .Q_w_s_aux_Normal.August + .Q_w_g_aux_Normal.August + .Q_w_sol_aux_Normal.August
                        .Q_w_f_BW_aux_Normal.September = .Q_w_d_aux_Normal.September + .Q_w_s_aux_Normal.September + .Q_w_g_aux_Normal.September + .Q_w_sol_aux_Normal.September
                        .Q_w_f_BW_aux_Normal.Oktober = .Q_w_d_aux_Normal.Oktober + .Q_w_s_aux_Normal.Oktober + .Q_w_g_aux_Normal.Oktober + .Q_w_sol_aux_Normal.Oktober
                        .Q_w_f_BW_aux_Normal.November = .Q_w_d_aux_Normal.November + .Q_w_s_aux_Normal.November + .Q_w_g_aux_Normal.November + .Q_w_sol_aux_Normal.November
                        .Q_w_f_BW_aux_Normal.Dezember = .Q_w_d_aux_Normal.Dezember + .Q_w_s_aux_Normal.Dezember + .Q_w_g_aux_Normal.Dezember + .Q_w_sol_aux_Normal.Dezember
                        .Q_w_f_BW_aux_Normal.Jahr = Me.Jahressumme(.Q_w_f_BW_aux_Normal)

                    ' WE counterpart; like the other sums, it reads only the _WE auxiliary inputs
                    ' filled by earlier steps.
                    Case VarNutzung.WE
                        .Q_w_f_BW_aux_WE.Januar = .Q_w_d_aux_WE.Januar + .Q_w_s_aux_WE.Januar + .Q_w_g_aux_WE.Januar + .Q_w_sol_aux_WE.Januar
                        .Q_w_f_BW_aux_WE.Februar = .Q_w_d_aux_WE.Februar + .Q_w_s_aux_WE.Februar + .Q_w_g_aux_WE.Februar + .Q_w_sol_aux_WE.Februar
                        .Q_w_f_BW_aux_WE.Maerz = .Q_w_d_aux_WE.Maerz + .Q_w_s_aux_WE.Maerz + .Q_w_g_aux_WE.Maerz + .Q_w_sol_aux_WE.Maerz
                        .Q_w_f_BW_aux_WE.April = .Q_w_d_aux_WE.April + .Q_w_s_aux_WE.April + .Q_w_g_aux_WE.April + .Q_w_sol_aux_WE.April
                        .Q_w_f_BW_aux_WE.Mai = .Q_w_d_aux_WE.Mai + .Q_w_s_aux_WE.Mai + .Q_w_g_aux_WE.Mai + .Q_w_sol_aux_WE.Mai
                        .Q_w_f_BW_aux_WE.Juni = .Q_w_d_aux_WE.Juni + .Q_w_s_aux_WE.Juni + .Q_w_g_aux_WE.Juni + .Q_w_sol_aux_WE.Juni
                        .Q_w_f_BW_aux_WE.Juli = .Q_w_d_aux_WE.Juli + .Q_w_s_aux_WE.Juli + .Q_w_g_aux_WE.Juli + .Q_w_sol_aux_WE.Juli
                        .Q_w_f_BW_aux_WE.August = .Q_w_d_aux_WE.August + .Q_w_s_aux_WE.August + .Q_w_g_aux_WE.August + .Q_w_sol_aux_WE.August
                        .Q_w_f_BW_aux_WE.September = .Q_w_d_aux_WE.September + .Q_w_s_aux_WE.September + .Q_w_g_aux_WE.September + .Q_w_sol_aux_WE.September
                        .Q_w_f_BW_aux_WE.Oktober = .Q_w_d_aux_WE.Oktober + .Q_w_s_aux_WE.Oktober + .Q_w_g_aux_WE.Oktober + .Q_w_sol_aux_WE.Oktober
                        .Q_w_f_BW_aux_WE.November = .Q_w_d_aux_WE.November + .Q_w_s_aux_WE.November + .Q_w_g_aux_WE.November + .Q_w_sol_aux_WE.November
                        .Q_w_f_BW_aux_WE.Dezember = .Q_w_d_aux_WE.Dezember + .Q_w_s_aux_WE.Dezember + .Q_w_g_aux_WE.Dezember + .Q_w_sol_aux_WE.Dezember
                        .Q_w_f_BW_aux_WE.Jahr = Me.Jahressumme(.Q_w_f_BW_aux_WE)
                End Select

                'Umrechnung des Endenergiebedarfs in Heizwert - relevanten Faktor für HILFSENERGIE für Strom verwenden
                f_HS_HI = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                ' The fixed table index 10 replaces the generator's carrier, so the auxiliary
                ' factors never depend on Erzeuger_Energietraeger. Reassigning the shared locals
                ' means the carrier values are no longer available after this point, so any
                ' carrier-based step must stay above it.
                f_PE_ern = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                ' As in the main chain, both auxiliary heating-value results are recomputed on
                ' every call, independent of Nutzung.
                .Q_w_f_HW_aux_Normal = Me.Berechnung_Heizwert(.Q_w_f_BW_aux_Normal, f_HS_HI)
                .Q_w_f_HW_aux_WE = Me.Berechnung_Heizwert(.Q_w_f_BW_aux_WE, f_HS_HI)

                ' Auxiliary primary energy uses the same f_PE_ern / f_HS_HI scaling as the main
                ' chain, now with the index-10 factors, and is applied to Q_w_f_BW_aux rather than
                ' Q_w_f_HW_aux.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_w_p_aux_Normal.Januar = .Q_w_f_BW_aux_Normal.Januar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Februar = .Q_w_f_BW_aux_Normal.Februar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Maerz = .Q_w_f_BW_aux_Normal.Maerz * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.April = .Q_w_f_BW_aux_Normal.April * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Mai = .Q_w_f_BW_aux_Normal.Mai * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Juni = .Q_w_f_BW_aux_Normal.Juni * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Juli = .Q_w_f_BW_aux_Normal.Juli * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.August = .Q_w_f_BW_aux_Normal.August * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.September = .Q_w_f_BW_aux_Normal.September * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Oktober = .Q_w_f_BW_aux_Normal.Oktober * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.November = .Q_w_f_BW_aux_Normal.November * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Dezember = .Q_w_f_BW_aux_Normal.Dezember * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_Normal.Jahr = Me.Jahressumme(.Q_w_p_aux_Normal)

                    ' WE auxiliary primary energy, identical in form; e.g. an auxiliary month of
                    ' 6.5 with f_HS_HI 1.0 and f_PE_ern 2.0 gives 13.
                    Case VarNutzung.WE
                        .Q_w_p_aux_WE.Januar = .Q_w_f_BW_aux_WE.Januar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Februar = .Q_w_f_BW_aux_WE.Februar * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Maerz = .Q_w_f_BW_aux_WE.Maerz * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.April = .Q_w_f_BW_aux_WE.April * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Mai = .Q_w_f_BW_aux_WE.Mai * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Juni = .Q_w_f_BW_aux_WE.Juni * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Juli = .Q_w_f_BW_aux_WE.Juli * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.August = .Q_w_f_BW_aux_WE.August * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.September = .Q_w_f_BW_aux_WE.September * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Oktober = .Q_w_f_BW_aux_WE.Oktober * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.November = .Q_w_f_BW_aux_WE.November * (f_PE_ern / f_HS_HI)
                        .Q_w_p_aux_WE.Dezember = .Q_w_f_BW_aux_WE.Dezember * (f_PE_ern / f_HS_HI)
                        ' Last result written; once this line runs, every output for the selected
                        ' Nutzung has been updated.
                        .Q_w_p_aux_WE.Jahr = Me.Jahressumme(.Q_w_p_aux_WE)
                End Select

            End With

        Catch ex As Exception
            ' Errors are only shown to the user in a message box with message and stack trace, and
            ' are not rethrown. The caller therefore cannot tell from the Sub itself that the
            ' calculation stopped part-way.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

#End Region

End Class
