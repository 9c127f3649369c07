' Turns one zone's monthly hot-water quantities into delivered-energy and primary-energy results,
' for either the Nutz or the WE variant picked by the Nutzung argument. Berechnung_Endenergie
' works only on shared state: it reads inputs from DLL_Zone_Ergebnisse and writes its outputs back
' there. It takes the generator type and energy carrier from DLL_Zone.Warmwasser at index
' DLL_Anlagennummer. The steps run as a fixed chain: the regenerative share first, then generator
' output, then delivered energy by generator type with negative months clamped to zero, then its
' calorific-value and primary-energy forms, and last the same conversions for auxiliary energy.
' Each result record gets its twelve month values before its Jahr value.
Option Strict Off
Option Explicit On

Imports DLL_Structure

Partial Public Class Class_18599_8_2018

#Region "Endenergie nach DIN V 18599-8 2018 12"
    ''' <summary>
    ''' Nutzung picks which set of records is read and written. VarNutzung.Nutz works on the _Normal
    ''' records and VarNutzung.WE on the _WE records. Any other value matches no Case, so no result
    ''' record is written, although the factor lookups still run. One call updates only one variant,
    ''' so both variants need one call each. The two branches of every step match line for line, so
    ''' a formula change in one must be copied to the other.
    ''' </summary>
    Public Sub Berechnung_Endenergie(ByVal Nutzung As VarNutzung)
        ' Any exception in the calculation is caught at the end and not rethrown, so the caller
        ' goes on normally. The records keep whatever was written before the failure, which can
        ' mean months already set but Jahr not yet updated.
        Try
            ' Every member reached with a leading dot belongs to DLL_Zone_Ergebnisse, which holds
            ' both the inputs (Q_w_sol, Q_w_in, Q_w_b, Q_w_ce, Q_w_d, Q_w_s, Q_w_g, Q_w_g_Faktor
            ' and the aux records) and the outputs written here. The inputs must already be filled
            ' when this method runs, because it only reads them.
            With DLL_Zone_Ergebnisse
                '----------------------------------------------------------------------------------------------------------
                'Warmwasser - Vorwaermung (Solarkollectoren oder Waermeuebertrag eines Kessels -> eingegangene Waermemenge)
                '----------------------------------------------------------------------------------------------------------
                Select Case Nutzung
                    ' Regenerative preheating share per month: Q_w_reg = Q_w_sol + Q_w_in. With
                    ' Q_w_sol 20 and Q_w_in 5 in January, the result is 25. This step must come
                    ' before the generator-type branch below, which subtracts Q_w_reg; moving it
                    ' later would make that branch read the previous call's values.
                    Case VarNutzung.Nutz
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
                        ' Jahr is set only after all twelve months, so Jahressumme sees the
                        ' finished monthly values of the record it gets. Every result record in
                        ' this method keeps this order, and a new month assignment added below a
                        ' Jahr line would be left out of it.
                        .Q_w_reg_Normal.Jahr = Jahressumme(.Q_w_reg_Normal)
                    ' Same sum as the Nutz branch, built from the _WE solar and internal records
                    ' into Q_w_reg_WE.
                    Case VarNutzung.WE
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
                        .Q_w_reg_WE.Jahr = Jahressumme(.Q_w_reg_WE)
                End Select

                ' Generator output is built twice from the same four components Q_w_b, Q_w_ce,
                ' Q_w_d and Q_w_s: once as they stand and once with the month's Q_w_sol taken off.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Example: b 100 + ce 10 + d 15 + s 5 gives 130 for January. The
                        ' delivered-energy formulas below start from this ohne_Solarabzug value,
                        ' not from the mit_Solarabzug one.
                        .Q_w_outg_ohne_Solarabzug_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar
                        .Q_w_outg_ohne_Solarabzug_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar
                        .Q_w_outg_ohne_Solarabzug_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz
                        .Q_w_outg_ohne_Solarabzug_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April
                        .Q_w_outg_ohne_Solarabzug_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai
                        .Q_w_outg_ohne_Solarabzug_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni
                        .Q_w_outg_ohne_Solarabzug_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli
                        .Q_w_outg_ohne_Solarabzug_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August
                        .Q_w_outg_ohne_Solarabzug_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September
                        .Q_w_outg_ohne_Solarabzug_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober
                        .Q_w_outg_ohne_Solarabzug_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November
                        .Q_w_outg_ohne_Solarabzug_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember
                        ' The annual value of the undeducted output is formed before the deducted
                        ' record is built, and neither record depends on the other.
                        .Q_w_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_ohne_Solarabzug_Normal)
                        '--------------------------------------------------------------------------------------------------
                        .Q_w_outg_mit_Solarabzug_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar - .Q_w_sol_Normal.Januar
                        ' From here on, each month also subtracts Q_w_sol: with the numbers above
                        ' and Q_w_sol 20, January gives 130 − 20 = 110. There is no zero floor in
                        ' this record, so a month whose solar value exceeds the four-part sum
                        ' keeps a negative value here.
                        .Q_w_outg_mit_Solarabzug_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar - .Q_w_sol_Normal.Februar
                        .Q_w_outg_mit_Solarabzug_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz - .Q_w_sol_Normal.Maerz
                        .Q_w_outg_mit_Solarabzug_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April - .Q_w_sol_Normal.April
                        .Q_w_outg_mit_Solarabzug_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai - .Q_w_sol_Normal.Mai
                        .Q_w_outg_mit_Solarabzug_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni - .Q_w_sol_Normal.Juni
                        .Q_w_outg_mit_Solarabzug_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli - .Q_w_sol_Normal.Juli
                        .Q_w_outg_mit_Solarabzug_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August - .Q_w_sol_Normal.August
                        .Q_w_outg_mit_Solarabzug_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September - .Q_w_sol_Normal.September
                        .Q_w_outg_mit_Solarabzug_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober - .Q_w_sol_Normal.Oktober
                        .Q_w_outg_mit_Solarabzug_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November - .Q_w_sol_Normal.November
                        .Q_w_outg_mit_Solarabzug_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember - .Q_w_sol_Normal.Dezember
                        ' Jahr of the solar-deducted record, formed from its unclamped monthly
                        ' values.
                        .Q_w_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal)
                    ' WE counterpart of the two generator-output records. Keep its four components
                    ' and its solar deduction in step with the Nutz case above.
                    Case VarNutzung.WE
                        .Q_w_outg_ohne_Solarabzug_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar
                        .Q_w_outg_ohne_Solarabzug_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar
                        .Q_w_outg_ohne_Solarabzug_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz
                        .Q_w_outg_ohne_Solarabzug_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April
                        .Q_w_outg_ohne_Solarabzug_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai
                        .Q_w_outg_ohne_Solarabzug_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni
                        .Q_w_outg_ohne_Solarabzug_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli
                        .Q_w_outg_ohne_Solarabzug_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August
                        .Q_w_outg_ohne_Solarabzug_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September
                        .Q_w_outg_ohne_Solarabzug_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober
                        .Q_w_outg_ohne_Solarabzug_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November
                        .Q_w_outg_ohne_Solarabzug_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember
                        ' Annual value of the WE output without solar deduction, set after its
                        ' twelve months.
                        .Q_w_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_ohne_Solarabzug_WE)
                        '---------------------------------------------------------------------------------------
                        .Q_w_outg_mit_Solarabzug_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar - .Q_w_sol_WE.Januar
                        .Q_w_outg_mit_Solarabzug_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar - .Q_w_sol_WE.Februar
                        .Q_w_outg_mit_Solarabzug_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz - .Q_w_sol_WE.Maerz
                        .Q_w_outg_mit_Solarabzug_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April - .Q_w_sol_WE.April
                        .Q_w_outg_mit_Solarabzug_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai - .Q_w_sol_WE.Mai
                        .Q_w_outg_mit_Solarabzug_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni - .Q_w_sol_WE.Juni
                        .Q_w_outg_mit_Solarabzug_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli - .Q_w_sol_WE.Juli
                        .Q_w_outg_mit_Solarabzug_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August - .Q_w_sol_WE.August
                        .Q_w_outg_mit_Solarabzug_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September - .Q_w_sol_WE.September
                        .Q_w_outg_mit_Solarabzug_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober - .Q_w_sol_WE.Oktober
                        .Q_w_outg_mit_Solarabzug_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November - .Q_w_sol_WE.November
                        .Q_w_outg_mit_Solarabzug_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember - .Q_w_sol_WE.Dezember
                        ' Annual value of the WE solar-deducted output; like the Nutz version, its
                        ' months are not clamped.
                        .Q_w_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_WE)

                End Select
                '-----------------------------------------------------------------------------------------------------------------------------------------------------------
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    ' Generator types 1 to 49 and 100 share an additive rule, 60 and 61 share a
                    ' multiplicative one, and 125 to 149 has an empty branch. For that range, and
                    ' for any type not listed (for example 50 to 59, 62 to 99 or 150 and above),
                    ' Q_w_f_BW is not written here. The conversions below then use whatever value
                    ' the record already holds.
                    Case 1 To 49, 100
                        'Zweiter Energietraeger
                        'Bereitgestellte Endenergie durch Solarkollektoren bzw Waermeuebertrager eines Kessels:
                        'Der Vorwaermeanteil des Heizkessels/Wärmeübertragers eines Kessels wird durch die Funktion
                        'Erzeuger_Flaechen_Berechnungsgroesse_ermitteln im Modul Ausgabeanlagenkonfiguration berechnet.
                        'Bereitgestellte Endenergie durch Solarkollektoren bzw Waermeuebertrager eines Kessels ist bereits
                        'durch den Vorwaermefaktor beruecksichtigt
                        Select Case Nutzung
                            ' Additive rule for the _Normal records. Only the record of the chosen
                            ' Nutzung changes, and the WE record keeps its earlier values.
                            Case VarNutzung.Nutz
                                ' Delivered energy = output without solar deduction + Q_w_g −
                                ' Q_w_reg. Solar enters only through Q_w_reg, so it is subtracted
                                ' exactly once. Using the mit_Solarabzug output here would
                                ' subtract it twice. Example January: 130 + 12 − 25 = 117.
                                .Q_w_f_BW_Normal.Januar = .Q_w_outg_ohne_Solarabzug_Normal.Januar + .Q_w_g_Normal.Januar - .Q_w_reg_Normal.Januar
                                .Q_w_f_BW_Normal.Februar = .Q_w_outg_ohne_Solarabzug_Normal.Februar + .Q_w_g_Normal.Februar - .Q_w_reg_Normal.Februar
                                .Q_w_f_BW_Normal.Maerz = .Q_w_outg_ohne_Solarabzug_Normal.Maerz + .Q_w_g_Normal.Maerz - .Q_w_reg_Normal.Maerz
                                .Q_w_f_BW_Normal.April = .Q_w_outg_ohne_Solarabzug_Normal.April + .Q_w_g_Normal.April - .Q_w_reg_Normal.April
                                .Q_w_f_BW_Normal.Mai = .Q_w_outg_ohne_Solarabzug_Normal.Mai + .Q_w_g_Normal.Mai - .Q_w_reg_Normal.Mai
                                .Q_w_f_BW_Normal.Juni = .Q_w_outg_ohne_Solarabzug_Normal.Juni + .Q_w_g_Normal.Juni - .Q_w_reg_Normal.Juni
                                .Q_w_f_BW_Normal.Juli = .Q_w_outg_ohne_Solarabzug_Normal.Juli + .Q_w_g_Normal.Juli - .Q_w_reg_Normal.Juli
                                .Q_w_f_BW_Normal.August = .Q_w_outg_ohne_Solarabzug_Normal.August + .Q_w_g_Normal.August - .Q_w_reg_Normal.August
                                .Q_w_f_BW_Normal.September = .Q_w_outg_ohne_Solarabzug_Normal.September + .Q_w_g_Normal.September - .Q_w_reg_Normal.September
                                .Q_w_f_BW_Normal.Oktober = .Q_w_outg_ohne_Solarabzug_Normal.Oktober + .Q_w_g_Normal.Oktober - .Q_w_reg_Normal.Oktober
                                .Q_w_f_BW_Normal.November = .Q_w_outg_ohne_Solarabzug_Normal.November + .Q_w_g_Normal.November - .Q_w_reg_Normal.November
                                .Q_w_f_BW_Normal.Dezember = .Q_w_outg_ohne_Solarabzug_Normal.Dezember + .Q_w_g_Normal.Dezember - .Q_w_reg_Normal.Dezember
                                '----------------------------------------------
                                'Plausibilitaet Endenergiebedarf
                                If .Q_w_f_BW_Normal.Januar < 0 Then .Q_w_f_BW_Normal.Januar = 0
                                ' Each month below zero is set to 0 before the annual value is
                                ' formed, so a large regenerative share cannot give negative
                                ' delivered energy. With output 130, Q_w_g 12 and Q_w_reg 160, the
                                ' raw value −18 is stored as 0.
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
                                ' Jahr comes after all twelve clamps. Moving it above them would
                                ' let negative months feed the annual value while the stored
                                ' months show 0.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                            ' Additive rule for the _WE records, with the same inputs taken from
                            ' the _WE fields.
                            Case VarNutzung.WE
                                ' Same formula as the Nutz case: WE output + Q_w_g_WE − Q_w_reg_WE
                                ' for each month.
                                .Q_w_f_BW_WE.Januar = .Q_w_outg_ohne_Solarabzug_WE.Januar + .Q_w_g_WE.Januar - .Q_w_reg_WE.Januar
                                .Q_w_f_BW_WE.Februar = .Q_w_outg_ohne_Solarabzug_WE.Februar + .Q_w_g_WE.Februar - .Q_w_reg_WE.Februar
                                .Q_w_f_BW_WE.Maerz = .Q_w_outg_ohne_Solarabzug_WE.Maerz + .Q_w_g_WE.Maerz - .Q_w_reg_WE.Maerz
                                .Q_w_f_BW_WE.April = .Q_w_outg_ohne_Solarabzug_WE.April + .Q_w_g_WE.April - .Q_w_reg_WE.April
                                .Q_w_f_BW_WE.Mai = .Q_w_outg_ohne_Solarabzug_WE.Mai + .Q_w_g_WE.Mai - .Q_w_reg_WE.Mai
                                .Q_w_f_BW_WE.Juni = .Q_w_outg_ohne_Solarabzug_WE.Juni + .Q_w_g_WE.Juni - .Q_w_reg_WE.Juni
                                .Q_w_f_BW_WE.Juli = .Q_w_outg_ohne_Solarabzug_WE.Juli + .Q_w_g_WE.Juli - .Q_w_reg_WE.Juli
                                .Q_w_f_BW_WE.August = .Q_w_outg_ohne_Solarabzug_WE.August + .Q_w_g_WE.August - .Q_w_reg_WE.August
                                .Q_w_f_BW_WE.September = .Q_w_outg_ohne_Solarabzug_WE.September + .Q_w_g_WE.September - .Q_w_reg_WE.September
                                .Q_w_f_BW_WE.Oktober = .Q_w_outg_ohne_Solarabzug_WE.Oktober + .Q_w_g_WE.Oktober - .Q_w_reg_WE.Oktober
                                .Q_w_f_BW_WE.November = .Q_w_outg_ohne_Solarabzug_WE.November + .Q_w_g_WE.November - .Q_w_reg_WE.November
                                .Q_w_f_BW_WE.Dezember = .Q_w_outg_ohne_Solarabzug_WE.Dezember + .Q_w_g_WE.Dezember - .Q_w_reg_WE.Dezember
                                '----------------------------------------------
                                'Plausibilitaet Endenergiebedarf
                                If .Q_w_f_BW_WE.Januar < 0 Then .Q_w_f_BW_WE.Januar = 0
                                ' Same zero floor for the WE months, applied before their annual
                                ' value.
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
                                ' The WE annual value is derived from the clamped months, matching
                                ' the Nutz order.
                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                        End Select

                    ' Types 60 and 61 scale the generator output by the single value Q_w_g_Faktor
                    ' instead of adding a monthly Q_w_g record, then subtract Q_w_reg as the
                    ' additive rule does.
                    Case 60, 61
                        'Waermepumpe
                        'Hinweis Vorwaermefaktor
                        'Bereitgestellte Endenergie durch Pufferspeicher und Wärmerückgewinnung:
                        'Der Vorwaermefaktor wird hier fuer Waermepumpen beruecksichtigt (Erzeuger_Flaechen_Berechnungsgroesse_ermitteln())
                        Select Case Nutzung
                            ' Multiplicative rule for the _Normal records.
                            Case VarNutzung.Nutz
                                ' Multiplication binds before subtraction, so each month is
                                ' (output × Q_w_g_Faktor) − Q_w_reg. Example January: 130 × 1.1 −
                                ' 25 = 118. Q_w_g_Faktor has no Normal or WE suffix: the same
                                ' value is used for every month and for both variants.
                                .Q_w_f_BW_Normal.Januar = .Q_w_outg_ohne_Solarabzug_Normal.Januar * .Q_w_g_Faktor - .Q_w_reg_Normal.Januar
                                .Q_w_f_BW_Normal.Februar = .Q_w_outg_ohne_Solarabzug_Normal.Februar * .Q_w_g_Faktor - .Q_w_reg_Normal.Februar
                                .Q_w_f_BW_Normal.Maerz = .Q_w_outg_ohne_Solarabzug_Normal.Maerz * .Q_w_g_Faktor - .Q_w_reg_Normal.Maerz
                                .Q_w_f_BW_Normal.April = .Q_w_outg_ohne_Solarabzug_Normal.April * .Q_w_g_Faktor - .Q_w_reg_Normal.April
                                .Q_w_f_BW_Normal.Mai = .Q_w_outg_ohne_Solarabzug_Normal.Mai * .Q_w_g_Faktor - .Q_w_reg_Normal.Mai
                                .Q_w_f_BW_Normal.Juni = .Q_w_outg_ohne_Solarabzug_Normal.Juni * .Q_w_g_Faktor - .Q_w_reg_Normal.Juni
                                .Q_w_f_BW_Normal.Juli = .Q_w_outg_ohne_Solarabzug_Normal.Juli * .Q_w_g_Faktor - .Q_w_reg_Normal.Juli
                                .Q_w_f_BW_Normal.August = .Q_w_outg_ohne_Solarabzug_Normal.August * .Q_w_g_Faktor - .Q_w_reg_Normal.August
                                .Q_w_f_BW_Normal.September = .Q_w_outg_ohne_Solarabzug_Normal.September * .Q_w_g_Faktor - .Q_w_reg_Normal.September
                                .Q_w_f_BW_Normal.Oktober = .Q_w_outg_ohne_Solarabzug_Normal.Oktober * .Q_w_g_Faktor - .Q_w_reg_Normal.Oktober
                                .Q_w_f_BW_Normal.November = .Q_w_outg_ohne_Solarabzug_Normal.November * .Q_w_g_Faktor - .Q_w_reg_Normal.November
                                .Q_w_f_BW_Normal.Dezember = .Q_w_outg_ohne_Solarabzug_Normal.Dezember * .Q_w_g_Faktor - .Q_w_reg_Normal.Dezember
                                '----------------------------------------------
                                'Plausibilitaet Endenergiebedarf
                                If .Q_w_f_BW_Normal.Januar < 0 Then .Q_w_f_BW_Normal.Januar = 0
                                ' Same zero floor as the additive branch. With factor 1.1 and
                                ' Q_w_reg 160, the raw value 143 − 160 = −17 becomes 0.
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
                                ' The annual value again comes after the clamps.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                            ' Multiplicative rule for the _WE records.
                            Case VarNutzung.WE
                                ' The WE records are scaled by the same Q_w_g_Faktor as the Nutz
                                ' records, then reduced by Q_w_reg_WE.
                                .Q_w_f_BW_WE.Januar = .Q_w_outg_ohne_Solarabzug_WE.Januar * .Q_w_g_Faktor - .Q_w_reg_WE.Januar
                                .Q_w_f_BW_WE.Februar = .Q_w_outg_ohne_Solarabzug_WE.Februar * .Q_w_g_Faktor - .Q_w_reg_WE.Februar
                                .Q_w_f_BW_WE.Maerz = .Q_w_outg_ohne_Solarabzug_WE.Maerz * .Q_w_g_Faktor - .Q_w_reg_WE.Maerz
                                .Q_w_f_BW_WE.April = .Q_w_outg_ohne_Solarabzug_WE.April * .Q_w_g_Faktor - .Q_w_reg_WE.April
                                .Q_w_f_BW_WE.Mai = .Q_w_outg_ohne_Solarabzug_WE.Mai * .Q_w_g_Faktor - .Q_w_reg_WE.Mai
                                .Q_w_f_BW_WE.Juni = .Q_w_outg_ohne_Solarabzug_WE.Juni * .Q_w_g_Faktor - .Q_w_reg_WE.Juni
                                .Q_w_f_BW_WE.Juli = .Q_w_outg_ohne_Solarabzug_WE.Juli * .Q_w_g_Faktor - .Q_w_reg_WE.Juli
                                .Q_w_f_BW_WE.August = .Q_w_outg_ohne_Solarabzug_WE.August * .Q_w_g_Faktor - .Q_w_reg_WE.August
                                .Q_w_f_BW_WE.September = .Q_w_outg_ohne_Solarabzug_WE.September * .Q_w_g_Faktor - .Q_w_reg_WE.September
                                .Q_w_f_BW_WE.Oktober = .Q_w_outg_ohne_Solarabzug_WE.Oktober * .Q_w_g_Faktor - .Q_w_reg_WE.Oktober
                                .Q_w_f_BW_WE.November = .Q_w_outg_ohne_Solarabzug_WE.November * .Q_w_g_Faktor - .Q_w_reg_WE.November
                                .Q_w_f_BW_WE.Dezember = .Q_w_outg_ohne_Solarabzug_WE.Dezember * .Q_w_g_Faktor - .Q_w_reg_WE.Dezember
                                '----------------------------------------------
                                'Plausibilitaet Endenergiebedarf
                                If .Q_w_f_BW_WE.Januar < 0 Then .Q_w_f_BW_WE.Januar = 0
                                ' Zero floor for each WE month of the multiplicative rule.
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
                                ' Annual WE value from the clamped months.
                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)
                        End Select

                    ' Empty branch: for these types this method writes no Q_w_f_BW, and the
                    ' existing record still flows into the calorific-value and primary-energy
                    ' steps below.
                    Case 125 To 149
                End Select
                '-----------------------------------------------------------------------------------------------------
                'Primaerenergie Nutz- und Endenergie Warmwasser
                Dim fHS_HI_Warmwasser_NutzEnergie = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI
                Dim PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                ' These conversions run for every generator type and read Q_w_f_BW after the
                ' branch above, so they see the clamped values of this call or the values left
                ' from before.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Berechnung_Heizwert gets the whole Q_w_f_BW record and Faktor_fHS_HI.
                        ' Its return value is assigned to Q_w_f_HW as a whole, so every field of
                        ' that record, Jahr included, comes from the call.
                        .Q_w_f_HW_Normal = Berechnung_Heizwert(.Q_w_f_BW_Normal, fHS_HI_Warmwasser_NutzEnergie)
                    Case VarNutzung.WE
                        ' Same conversion for the WE records with the same factor.
                        .Q_w_f_HW_WE = Berechnung_Heizwert(.Q_w_f_BW_WE, fHS_HI_Warmwasser_NutzEnergie)
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Primary energy per month = Q_w_f_BW × (PE_Faktor_Erneuerbarer_Anteil /
                        ' Faktor_fHS_HI). With Q_w_f_BW 117, a PE factor of 0.6 and fHS_HI 1.2,
                        ' the ratio is 0.5 and January gives 58.5. The ratio needs a nonzero
                        ' Faktor_fHS_HI.
                        .Q_w_p_Normal.Januar = .Q_w_f_BW_Normal.Januar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Februar = .Q_w_f_BW_Normal.Februar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Maerz = .Q_w_f_BW_Normal.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.April = .Q_w_f_BW_Normal.April * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Mai = .Q_w_f_BW_Normal.Mai * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Juni = .Q_w_f_BW_Normal.Juni * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Juli = .Q_w_f_BW_Normal.Juli * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.August = .Q_w_f_BW_Normal.August * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.September = .Q_w_f_BW_Normal.September * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Oktober = .Q_w_f_BW_Normal.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.November = .Q_w_f_BW_Normal.November * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_Normal.Dezember = .Q_w_f_BW_Normal.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        ' Annual primary energy, formed after the twelve months.
                        .Q_w_p_Normal.Jahr = Jahressumme(.Q_w_p_Normal)
                    ' The WE primary energy uses the same two factors and the same ratio as Nutz.
                    Case VarNutzung.WE
                        .Q_w_p_WE.Januar = .Q_w_f_BW_WE.Januar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Februar = .Q_w_f_BW_WE.Februar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Maerz = .Q_w_f_BW_WE.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.April = .Q_w_f_BW_WE.April * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Mai = .Q_w_f_BW_WE.Mai * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Juni = .Q_w_f_BW_WE.Juni * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Juli = .Q_w_f_BW_WE.Juli * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.August = .Q_w_f_BW_WE.August * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.September = .Q_w_f_BW_WE.September * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Oktober = .Q_w_f_BW_WE.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.November = .Q_w_f_BW_WE.November * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        .Q_w_p_WE.Dezember = .Q_w_f_BW_WE.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_NutzEnergie / fHS_HI_Warmwasser_NutzEnergie)
                        ' Annual WE primary energy, set last in this step.
                        .Q_w_p_WE.Jahr = Jahressumme(.Q_w_p_WE)
                End Select

                ' Auxiliary energy does not depend on the generator type and is computed for every
                ' Erzeuger_Typ, including the ranges with no delivered-energy branch.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Auxiliary delivered energy is the plain sum of Q_w_d_aux, Q_w_s_aux,
                        ' Q_w_g_aux and Q_w_sol_aux, with no zero floor. Example month: 1 + 2 + 3
                        ' + 0.5 = 6.5.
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
                        ' Annual auxiliary value, set after the twelve sums.
                        .Q_w_f_BW_aux_Normal.Jahr = Jahressumme(.Q_w_f_BW_aux_Normal)
                    ' Same four-part sum for the WE auxiliary records.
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
                        ' Annual WE auxiliary value.
                        .Q_w_f_BW_aux_WE.Jahr = Jahressumme(.Q_w_f_BW_aux_WE)
                End Select

                ' Auxiliary energy is converted with the fixed Primaerenergiefaktor entry 10, not
                ' with the water system's Erzeuger_Energietraeger. Changing the system's energy
                ' carrier therefore leaves these figures unchanged.
                Dim fHS_HI_Warmwasser_Hilfsenergie = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                ' Read from the same fixed entry, so the numerator and denominator of the
                ' auxiliary ratio always come from one record.
                Dim PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                ' The Nutzung choice again decides which auxiliary calorific-value record is
                ' replaced.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Same Berechnung_Heizwert call as for the main delivered energy, but with
                        ' the auxiliary record and the entry-10 factor; the returned record is
                        ' assigned whole.
                        .Q_w_f_HW_aux_Normal = Berechnung_Heizwert(.Q_w_f_BW_aux_Normal, fHS_HI_Warmwasser_Hilfsenergie)
                    Case VarNutzung.WE
                        ' WE auxiliary calorific value with the same entry-10 factor.
                        .Q_w_f_HW_aux_WE = Berechnung_Heizwert(.Q_w_f_BW_aux_WE, fHS_HI_Warmwasser_Hilfsenergie)
                End Select

                ' Last step of the chain: auxiliary primary energy, in the same ratio form as the
                ' main primary energy.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each month = Q_w_f_BW_aux × (PE_Faktor_Erneuerbarer_Anteil /
                        ' Faktor_fHS_HI) of entry 10. With an auxiliary month of 6.5 and a ratio
                        ' of 2, the result is 13. A zero fHS_HI in entry 10 would leave the ratio
                        ' undefined for every month.
                        .Q_w_p_aux_Normal.Januar = .Q_w_f_BW_aux_Normal.Januar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Februar = .Q_w_f_BW_aux_Normal.Februar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Maerz = .Q_w_f_BW_aux_Normal.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.April = .Q_w_f_BW_aux_Normal.April * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Mai = .Q_w_f_BW_aux_Normal.Mai * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Juni = .Q_w_f_BW_aux_Normal.Juni * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Juli = .Q_w_f_BW_aux_Normal.Juli * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.August = .Q_w_f_BW_aux_Normal.August * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.September = .Q_w_f_BW_aux_Normal.September * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Oktober = .Q_w_f_BW_aux_Normal.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.November = .Q_w_f_BW_aux_Normal.November * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_Normal.Dezember = .Q_w_f_BW_aux_Normal.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        ' Annual auxiliary primary energy, formed after all months.
                        .Q_w_p_aux_Normal.Jahr = Jahressumme(.Q_w_p_aux_Normal)

                    ' The WE auxiliary primary energy mirrors the Nutz case with the same entry-10
                    ' ratio.
                    Case VarNutzung.WE
                        .Q_w_p_aux_WE.Januar = .Q_w_f_BW_aux_WE.Januar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Februar = .Q_w_f_BW_aux_WE.Februar * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Maerz = .Q_w_f_BW_aux_WE.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.April = .Q_w_f_BW_aux_WE.April * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Mai = .Q_w_f_BW_aux_WE.Mai * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Juni = .Q_w_f_BW_aux_WE.Juni * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Juli = .Q_w_f_BW_aux_WE.Juli * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.August = .Q_w_f_BW_aux_WE.August * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.September = .Q_w_f_BW_aux_WE.September * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Oktober = .Q_w_f_BW_aux_WE.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.November = .Q_w_f_BW_aux_WE.November * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        .Q_w_p_aux_WE.Dezember = .Q_w_f_BW_aux_WE.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Warmwasser_Hilfsenergie / fHS_HI_Warmwasser_Hilfsenergie)
                        ' Last write of the method. If an exception occurs earlier, this and the
                        ' other later records keep their previous values.
                        .Q_w_p_aux_WE.Jahr = Jahressumme(.Q_w_p_aux_WE)
                End Select
            End With '<> Warmwasser
        Catch objException As Exception
            ' The exception message and stack trace are joined with a hyphen and shown in one
            ' dialog. Nothing is rethrown, so the method returns normally and the caller cannot
            ' tell that the calculation stopped part way.
            MsgBox(objException.Message & "-" & objException.StackTrace)
        End Try
    End Sub
#End Region
End Class
