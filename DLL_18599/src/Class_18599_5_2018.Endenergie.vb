Imports System.Math
Imports DLL_Structure
Imports DLL_Zone
Imports DLL_Zone_Ergebnisse
Imports System.Data.OleDb

Imports DLL_Tool_Enthalpie
Imports DLL_Tool_SaettigungsDampfdruck

Partial Public Class Class_18599_5_2018

#Region "Berechnung Endenergie"

    ''' <summary>
    ''' Fills the monthly and annual generator results for one usage profile. Only the Nutz and WE
    ''' fields matching Nutzung are written, so a caller needing both profiles calls this once per
    ''' profile. Any other Nutzung value writes nothing.
    ''' </summary>
    Public Sub Berechnung_Endenergie(ByVal Nutzung As VarNutzung)

        ' fpump is a local Single, so it starts afresh on every call. Inside the generator-type
        ' branch, the pump-management Select sets it before the final-energy step reads it, so no
        ' value carries over from a previous call or from the other usage profile.
        Dim fpump As Single

        ' The Try spans every lookup and every assignment below. An exception from any indexed
        ' read, such as DLL_Zone.Heizung(DLL_Anlagennummer) or
        ' Konstante.Primaerenergiefaktor(...), skips all remaining steps and goes straight to the
        ' Catch. The order of the blocks therefore also decides which results are already written
        ' when a failure occurs.
        Try
            ' Every name that starts with a dot refers to DLL_Zone_Ergebnisse. The inputs this
            ' method reads (Q_h_sol, Q_h_in, Q_h_b_Anteil, Q_h_ce, Q_h_d, Q_h_s, Q_h_g and the
            ' five aux components) and all the results it writes live in that shared object.
            ' Earlier calculation steps must therefore fill those inputs for the chosen profile
            ' before this method is called, and the results stay there for whatever reads them
            ' later.
            With DLL_Zone_Ergebnisse
                ' Only generator types in these ranges get the regenerative share, the output and
                ' the final energy recomputed here. Values outside every listed range skip
                ' straight to the factor lookup.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' The generator type, the pump-management setting and the energy carrier are
                    ' all read from DLL_Zone.Heizung at the same index DLL_Anlagennummer, which
                    ' must be set before the call so that all three describe one system. Case
                    ' ranges are inclusive: types 49 and 62 enter this branch, while 50, 61, 65
                    ' and 90 do not. Each month is handled by its own line, and every line reads
                    ' only fields of that same month.
                    Case 1 To 49, 62 To 64, 75 To 85, 100 To 124

                        ' fpump raises the generator's demand by 3 % or 6 % depending on the
                        ' pump-management setting. Setting 0 leaves the demand unchanged.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement
                            Case 0
                                ' With setting 0 the factor is neutral: an output of 1000 plus
                                ' generator heat of 100 stays 1100 before the regenerative share
                                ' is taken off.
                                fpump = 1
                            Case 1

                                ' Because the factor is held as a Single, it keeps only about
                                ' seven significant digits. 1100 * 1.03 therefore comes out as
                                ' 1133 only to within Single rounding, and exact equality checks
                                ' against hand-computed values can fail.
                                fpump = 1.03

                            Case 2

                                ' Setting 2 doubles the surcharge of setting 1. With the same
                                ' inputs, 1100 becomes 1166 instead of 1133.
                                fpump = 1.06

                            Case Else

                        End Select

                        ' The regenerative share is solar plus internal gains for the same month.
                        ' It is subtracted later in Q_h_f_BW, so it must be computed first.
                        Select Case Nutzung
                            ' Throughout this method the Nutz profile maps to the _Normal fields
                            ' and WE maps to the _WE fields. The two branches are written out
                            ' separately and share no code, so a change made in one branch needs
                            ' the matching change in the other.
                            Case VarNutzung.Nutz

                                ' Example for one month: Q_h_sol 120 plus Q_h_in 80 gives Q_h_reg
                                ' 200, the regenerative share used in the final-energy examples
                                ' further down. Both inputs are taken as they stand, with no clamp
                                ' or check.
                                .Q_h_reg_Normal.Januar = .Q_h_sol_Normal.Januar + .Q_h_in_Normal.Januar

                                .Q_h_reg_Normal.Februar = .Q_h_sol_Normal.Februar + .Q_h_in_Normal.Februar

                                .Q_h_reg_Normal.Maerz = .Q_h_sol_Normal.Maerz + .Q_h_in_Normal.Maerz

                                .Q_h_reg_Normal.April = .Q_h_sol_Normal.April + .Q_h_in_Normal.April

                                .Q_h_reg_Normal.Mai = .Q_h_sol_Normal.Mai + .Q_h_in_Normal.Mai

                                .Q_h_reg_Normal.Juni = .Q_h_sol_Normal.Juni + .Q_h_in_Normal.Juni

                                .Q_h_reg_Normal.Juli = .Q_h_sol_Normal.Juli + .Q_h_in_Normal.Juli

                                .Q_h_reg_Normal.August = .Q_h_sol_Normal.August + .Q_h_in_Normal.August

                                .Q_h_reg_Normal.September = .Q_h_sol_Normal.September + .Q_h_in_Normal.September

                                .Q_h_reg_Normal.Oktober = .Q_h_sol_Normal.Oktober + .Q_h_in_Normal.Oktober

                                .Q_h_reg_Normal.November = .Q_h_sol_Normal.November + .Q_h_in_Normal.November

                                .Q_h_reg_Normal.Dezember = .Q_h_sol_Normal.Dezember + .Q_h_in_Normal.Dezember

                                ' Jahressumme builds the annual value from the monthly fields, so
                                ' it must run after all twelve months are assigned.
                                .Q_h_reg_Normal.Jahr = Jahressumme(.Q_h_reg_Normal)

                            ' This mirrors the Nutz branch for the WE profile. It reads Q_h_sol_WE
                            ' and Q_h_in_WE and writes only Q_h_reg_WE. The _Normal fields are
                            ' left untouched, so values written by an earlier Nutz call remain in
                            ' place.
                            Case VarNutzung.WE

                                .Q_h_reg_WE.Januar = .Q_h_sol_WE.Januar + .Q_h_in_WE.Januar

                                .Q_h_reg_WE.Februar = .Q_h_sol_WE.Februar + .Q_h_in_WE.Februar

                                .Q_h_reg_WE.Maerz = .Q_h_sol_WE.Maerz + .Q_h_in_WE.Maerz

                                .Q_h_reg_WE.April = .Q_h_sol_WE.April + .Q_h_in_WE.April

                                .Q_h_reg_WE.Mai = .Q_h_sol_WE.Mai + .Q_h_in_WE.Mai

                                .Q_h_reg_WE.Juni = .Q_h_sol_WE.Juni + .Q_h_in_WE.Juni

                                .Q_h_reg_WE.Juli = .Q_h_sol_WE.Juli + .Q_h_in_WE.Juli

                                .Q_h_reg_WE.August = .Q_h_sol_WE.August + .Q_h_in_WE.August

                                .Q_h_reg_WE.September = .Q_h_sol_WE.September + .Q_h_in_WE.September

                                .Q_h_reg_WE.Oktober = .Q_h_sol_WE.Oktober + .Q_h_in_WE.Oktober

                                .Q_h_reg_WE.November = .Q_h_sol_WE.November + .Q_h_in_WE.November

                                .Q_h_reg_WE.Dezember = .Q_h_sol_WE.Dezember + .Q_h_in_WE.Dezember

                                .Q_h_reg_WE.Jahr = Jahressumme(.Q_h_reg_WE)

                        End Select

                        ' Two outputs are built from the same four terms. "ohne" keeps the solar
                        ' gain in. "mit" subtracts Q_h_sol for the month.
                        Select Case Nutzung
                            ' Nutzung does not change inside the method, so this Select takes the
                            ' same branch as the one before it. The blocks are grouped by quantity
                            ' rather than by profile, which is what lets each later block rely on
                            ' all twelve months of the earlier quantity being current.
                            Case VarNutzung.Nutz

                                ' Q_h_g is not part of this sum; it enters only in the
                                ' final-energy step, where it is added before fpump is applied.
                                ' The four terms read here must already hold this month's values
                                ' for the Nutz profile.
                                .Q_h_outg_ohne_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar

                                .Q_h_outg_ohne_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar

                                .Q_h_outg_ohne_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz

                                .Q_h_outg_ohne_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April

                                .Q_h_outg_ohne_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai

                                .Q_h_outg_ohne_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni

                                .Q_h_outg_ohne_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli

                                .Q_h_outg_ohne_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August

                                .Q_h_outg_ohne_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September

                                .Q_h_outg_ohne_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober

                                .Q_h_outg_ohne_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November

                                .Q_h_outg_ohne_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember

                                ' The ohne set is finished, Jahr included, before the mit set
                                ' starts. The final-energy step later reads only the twelve ohne
                                ' months, not this Jahr value.
                                .Q_h_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_ohne_Solarabzug_Normal)

                                ' Example: 400 + 300 + 200 + 100 = 1000 without deduction. With
                                ' Q_h_sol 150 this gives 850. Nothing clamps it, so it can turn
                                ' negative when the solar gain exceeds the other terms.
                                .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar

                                ' No later step in this method reads the mit values. The
                                ' final-energy step uses the ohne values and removes the solar
                                ' gain through Q_h_reg, which already contains Q_h_sol. Basing
                                ' that step on the mit values would take the solar gain off twice.
                                .Q_h_outg_mit_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar

                                .Q_h_outg_mit_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz

                                .Q_h_outg_mit_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April

                                .Q_h_outg_mit_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai

                                .Q_h_outg_mit_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni

                                .Q_h_outg_mit_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli

                                .Q_h_outg_mit_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August

                                .Q_h_outg_mit_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September

                                .Q_h_outg_mit_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober

                                .Q_h_outg_mit_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November

                                .Q_h_outg_mit_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember

                                .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)

                            ' This is the WE counterpart of the two output sums, with the same
                            ' four terms and the same solar deduction applied to the _WE fields.
                            Case VarNutzung.WE

                                ' Example with other inputs: 250 + 150 + 80 + 20 = 500 for the
                                ' ohne value. With Q_h_sol_WE at 60, the mit value computed below
                                ' for the same month is 440.
                                .Q_h_outg_ohne_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar

                                .Q_h_outg_ohne_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar

                                .Q_h_outg_ohne_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz

                                .Q_h_outg_ohne_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April

                                .Q_h_outg_ohne_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai

                                .Q_h_outg_ohne_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni

                                .Q_h_outg_ohne_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli

                                .Q_h_outg_ohne_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August

                                .Q_h_outg_ohne_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September

                                .Q_h_outg_ohne_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober

                                .Q_h_outg_ohne_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November

                                .Q_h_outg_ohne_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember

                                .Q_h_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_ohne_Solarabzug_WE)

                                ' Only the four terms and Q_h_sol_WE are read here. Q_h_in_WE,
                                ' although it is part of Q_h_reg_WE, plays no part in this value.
                                .Q_h_outg_mit_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar

                                .Q_h_outg_mit_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar

                                .Q_h_outg_mit_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz

                                .Q_h_outg_mit_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April

                                .Q_h_outg_mit_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai

                                .Q_h_outg_mit_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni

                                .Q_h_outg_mit_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli

                                .Q_h_outg_mit_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August

                                .Q_h_outg_mit_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September

                                .Q_h_outg_mit_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober

                                .Q_h_outg_mit_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November

                                .Q_h_outg_mit_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember

                                .Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_WE)

                        End Select

                        ' This step reads Q_h_reg and Q_h_outg_ohne_Solarabzug for the same
                        ' profile, so both blocks above must stay before it. fpump scales the
                        ' losses and generator heat together, before the regenerative share is
                        ' subtracted.
                        Select Case Nutzung
                            ' Because fpump multiplies before the subtraction, Q_h_reg is taken
                            ' off at full value and is never scaled. With fpump 1.06, outg 1000, g
                            ' 100 and reg 200, the month is 1166 - 200 = 966, not (1100 - 200) *
                            ' 1.06 = 954.
                            Case VarNutzung.Nutz

                                ' Each month is clamped at zero so regenerative gains larger than
                                ' the demand never give negative final energy. Example: outg 1000
                                ' + g 100 = 1100, times fpump 1.03 = 1133, minus reg 200 = 933.
                                ' With reg 1500 the result is 0.
                                .Q_h_f_BW_Normal.Januar = Max((.Q_h_outg_ohne_Solarabzug_Normal.Januar + .Q_h_g_Normal.Januar) * fpump - .Q_h_reg_Normal.Januar, 0)

                                ' Each month is clamped on its own. Example: with fpump 1, outg
                                ' 500, g 50 and reg 600, the raw value is -50 and February stores
                                ' 0. The excess 50 is not carried into any other month.
                                .Q_h_f_BW_Normal.Februar = Max((.Q_h_outg_ohne_Solarabzug_Normal.Februar + .Q_h_g_Normal.Februar) * fpump - .Q_h_reg_Normal.Februar, 0)

                                .Q_h_f_BW_Normal.Maerz = Max((.Q_h_outg_ohne_Solarabzug_Normal.Maerz + .Q_h_g_Normal.Maerz) * fpump - .Q_h_reg_Normal.Maerz, 0)

                                .Q_h_f_BW_Normal.April = Max((.Q_h_outg_ohne_Solarabzug_Normal.April + .Q_h_g_Normal.April) * fpump - .Q_h_reg_Normal.April, 0)

                                .Q_h_f_BW_Normal.Mai = Max((.Q_h_outg_ohne_Solarabzug_Normal.Mai + .Q_h_g_Normal.Mai) * fpump - .Q_h_reg_Normal.Mai, 0)

                                .Q_h_f_BW_Normal.Juni = Max((.Q_h_outg_ohne_Solarabzug_Normal.Juni + .Q_h_g_Normal.Juni) * fpump - .Q_h_reg_Normal.Juni, 0)

                                .Q_h_f_BW_Normal.Juli = Max((.Q_h_outg_ohne_Solarabzug_Normal.Juli + .Q_h_g_Normal.Juli) * fpump - .Q_h_reg_Normal.Juli, 0)

                                .Q_h_f_BW_Normal.August = Max((.Q_h_outg_ohne_Solarabzug_Normal.August + .Q_h_g_Normal.August) * fpump - .Q_h_reg_Normal.August, 0)

                                .Q_h_f_BW_Normal.September = Max((.Q_h_outg_ohne_Solarabzug_Normal.September + .Q_h_g_Normal.September) * fpump - .Q_h_reg_Normal.September, 0)

                                .Q_h_f_BW_Normal.Oktober = Max((.Q_h_outg_ohne_Solarabzug_Normal.Oktober + .Q_h_g_Normal.Oktober) * fpump - .Q_h_reg_Normal.Oktober, 0)

                                .Q_h_f_BW_Normal.November = Max((.Q_h_outg_ohne_Solarabzug_Normal.November + .Q_h_g_Normal.November) * fpump - .Q_h_reg_Normal.November, 0)

                                .Q_h_f_BW_Normal.Dezember = Max((.Q_h_outg_ohne_Solarabzug_Normal.Dezember + .Q_h_g_Normal.Dezember) * fpump - .Q_h_reg_Normal.Dezember, 0)

                                ' Jahressumme sees only the clamped months. A month whose raw
                                ' value was -300 therefore enters the annual figure as 0 rather
                                ' than lowering it.
                                .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)

                            Case VarNutzung.WE

                                ' This is the WE version of the same formula, using Q_h_g_WE and
                                ' Q_h_reg_WE. It uses the same fpump as Nutz, since fpump comes
                                ' from the system's pump setting and not from the profile.
                                .Q_h_f_BW_WE.Januar = Max((.Q_h_outg_ohne_Solarabzug_WE.Januar + .Q_h_g_WE.Januar) * fpump - .Q_h_reg_WE.Januar, 0)

                                .Q_h_f_BW_WE.Februar = Max((.Q_h_outg_ohne_Solarabzug_WE.Februar + .Q_h_g_WE.Februar) * fpump - .Q_h_reg_WE.Februar, 0)

                                .Q_h_f_BW_WE.Maerz = Max((.Q_h_outg_ohne_Solarabzug_WE.Maerz + .Q_h_g_WE.Maerz) * fpump - .Q_h_reg_WE.Maerz, 0)

                                .Q_h_f_BW_WE.April = Max((.Q_h_outg_ohne_Solarabzug_WE.April + .Q_h_g_WE.April) * fpump - .Q_h_reg_WE.April, 0)

                                .Q_h_f_BW_WE.Mai = Max((.Q_h_outg_ohne_Solarabzug_WE.Mai + .Q_h_g_WE.Mai) * fpump - .Q_h_reg_WE.Mai, 0)

                                .Q_h_f_BW_WE.Juni = Max((.Q_h_outg_ohne_Solarabzug_WE.Juni + .Q_h_g_WE.Juni) * fpump - .Q_h_reg_WE.Juni, 0)

                                .Q_h_f_BW_WE.Juli = Max((.Q_h_outg_ohne_Solarabzug_WE.Juli + .Q_h_g_WE.Juli) * fpump - .Q_h_reg_WE.Juli, 0)

                                .Q_h_f_BW_WE.August = Max((.Q_h_outg_ohne_Solarabzug_WE.August + .Q_h_g_WE.August) * fpump - .Q_h_reg_WE.August, 0)

                                .Q_h_f_BW_WE.September = Max((.Q_h_outg_ohne_Solarabzug_WE.September + .Q_h_g_WE.September) * fpump - .Q_h_reg_WE.September, 0)

                                .Q_h_f_BW_WE.Oktober = Max((.Q_h_outg_ohne_Solarabzug_WE.Oktober + .Q_h_g_WE.Oktober) * fpump - .Q_h_reg_WE.Oktober, 0)

                                .Q_h_f_BW_WE.November = Max((.Q_h_outg_ohne_Solarabzug_WE.November + .Q_h_g_WE.November) * fpump - .Q_h_reg_WE.November, 0)

                                .Q_h_f_BW_WE.Dezember = Max((.Q_h_outg_ohne_Solarabzug_WE.Dezember + .Q_h_g_WE.Dezember) * fpump - .Q_h_reg_WE.Dezember, 0)

                                .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)

                        End Select


                    Case 50 To 59, 125 To 149


                End Select

                'Berechnung Endenergie von benötigtem ergänztem Wasser Erzeuger (BW, Q_h_f_BW)

                Dim Faktor_fHS_HI_BW As Single
                ' Both factors are locals declared inside the With block. They exist only for this
                ' call and are recomputed each time, and the Heizwert and primary-energy steps for
                ' the chosen profile read them.
                Dim Faktor_PE_Erneuerbarer_Anteil_BW As Single

                ' The factors are looked up from the generator's energy carrier once per call.
                ' This lookup and every step after it run for all generator types, not only the
                ' ranges handled in the Select above. For other types the steps read Q_h_f_BW as
                ' it already stands.
                Faktor_fHS_HI_BW = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI

                ' Both factors are read from the same Primaerenergiefaktor entry, indexed by the
                ' system's Erzeuger_Energietraeger, so within one call they describe the same
                ' energy carrier.
                Faktor_PE_Erneuerbarer_Anteil_BW = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                Select Case Nutzung
                    ' Q_h_f_HW_Normal is replaced by the value Berechnung_Heizwert returns. Its
                    ' previous contents are not kept or merged.
                    Case VarNutzung.Nutz

                        ' Berechnung_Heizwert receives the whole monthly set for this profile. It
                        ' has to stay after Q_h_f_BW is complete, including the annual value.
                        .Q_h_f_HW_Normal = Berechnung_Heizwert(.Q_h_f_BW_Normal, Faktor_fHS_HI_BW)

                    ' The WE conversion uses the same Faktor_fHS_HI_BW as Nutz, because that
                    ' factor depends only on the system's energy carrier and not on the profile.
                    Case VarNutzung.WE

                        ' Only the WE field is replaced here; Q_h_f_HW_Normal keeps whatever an
                        ' earlier Nutz call stored.
                        .Q_h_f_HW_WE = Berechnung_Heizwert(.Q_h_f_BW_WE, Faktor_fHS_HI_BW)

                End Select

                'Berechnung Endenergie von benötigtem ergänztem Wasser Erzeuger (BW, Q_h_p_BW)

                Select Case Nutzung
                    ' Q_h_p is derived from Q_h_f_BW, not from the Q_h_f_HW value just computed.
                    ' The Heizwert conversion above therefore does not feed into primary energy
                    ' here, and a change to Berechnung_Heizwert leaves Q_h_p as it is.
                    Case VarNutzung.Nutz

                        ' Primary energy is the final energy times the ratio of the two carrier
                        ' factors. Example: 933 * (1.1 / 1.1) = 933, and 933 * (0.55 / 1.1) =
                        ' 466.5. A zero Faktor_fHS_HI_BW gives Infinity or NaN in Single
                        ' arithmetic rather than an exception, so the Try block does not catch it.
                        .Q_h_p_Normal.Januar = .Q_h_f_BW_Normal.Januar * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        ' The factor ratio is the same for all twelve months of a call. A month
                        ' clamped to 0 normally gives Q_h_p 0. With a zero Faktor_fHS_HI_BW,
                        ' however, the ratio is Infinity or NaN, and 0 times either is NaN, so
                        ' even empty months become NaN.
                        .Q_h_p_Normal.Februar = .Q_h_f_BW_Normal.Februar * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.Maerz = .Q_h_f_BW_Normal.Maerz * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.April = .Q_h_f_BW_Normal.April * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.Mai = .Q_h_f_BW_Normal.Mai * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.Juni = .Q_h_f_BW_Normal.Juni * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.Juli = .Q_h_f_BW_Normal.Juli * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.August = .Q_h_f_BW_Normal.August * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.September = .Q_h_f_BW_Normal.September * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.Oktober = .Q_h_f_BW_Normal.Oktober * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.November = .Q_h_f_BW_Normal.November * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_Normal.Dezember = .Q_h_f_BW_Normal.Dezember * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        ' The annual primary energy comes from the twelve monthly Q_h_p values,
                        ' not from applying the ratio to Q_h_f_BW_Normal.Jahr.
                        .Q_h_p_Normal.Jahr = Jahressumme(.Q_h_p_Normal)

                    Case VarNutzung.WE
                        ' This is the WE counterpart: the same carrier ratio, applied to each
                        ' month of Q_h_f_BW_WE, so a WE month of 933 with the ratio 0.5 gives
                        ' 466.5.
                        .Q_h_p_WE.Januar = .Q_h_f_BW_WE.Januar * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Februar = .Q_h_f_BW_WE.Februar * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Maerz = .Q_h_f_BW_WE.Maerz * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.April = .Q_h_f_BW_WE.April * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Mai = .Q_h_f_BW_WE.Mai * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Juni = .Q_h_f_BW_WE.Juni * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Juli = .Q_h_f_BW_WE.Juli * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.August = .Q_h_f_BW_WE.August * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.September = .Q_h_f_BW_WE.September * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Oktober = .Q_h_f_BW_WE.Oktober * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.November = .Q_h_f_BW_WE.November * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Dezember = .Q_h_f_BW_WE.Dezember * (Faktor_PE_Erneuerbarer_Anteil_BW / Faktor_fHS_HI_BW)

                        .Q_h_p_WE.Jahr = Jahressumme(.Q_h_p_WE)

                End Select

                'Berechnung Endenergie aux für ergänztes Wasser (BW, Q_h_f_BW_aux)

                Select Case Nutzung

                    ' None of the fields written inside the generator-type branch (Q_h_reg, the
                    ' two outputs, Q_h_f_BW) is read by the aux sum. Its result therefore depends
                    ' only on the five component fields, whatever the generator type.
                    Case VarNutzung.Nutz

                        ' Auxiliary energy is a plain sum of the five component aux values. Unlike
                        ' the generator's final energy it gets no fpump factor and no clamp at
                        ' zero. Inputs for all five components must already be computed for this
                        ' profile.
                        .Q_h_f_BW_aux_Normal.Januar = .Q_h_ce_aux_Normal.Januar + .Q_h_d_aux_Normal.Januar + .Q_h_s_aux_Normal.Januar + .Q_h_g_aux_Normal.Januar + .Q_h_sol_aux_Normal.Januar

                        ' Example for one month: ce 10 + d 20 + s 5 + g 15 + sol 0 = 50. A
                        ' component that holds 0 simply adds nothing, and a negative one lowers
                        ' the total as it stands.
                        .Q_h_f_BW_aux_Normal.Februar = .Q_h_ce_aux_Normal.Februar + .Q_h_d_aux_Normal.Februar + .Q_h_s_aux_Normal.Februar + .Q_h_g_aux_Normal.Februar + .Q_h_sol_aux_Normal.Februar

                        .Q_h_f_BW_aux_Normal.Maerz = .Q_h_ce_aux_Normal.Maerz + .Q_h_d_aux_Normal.Maerz + .Q_h_s_aux_Normal.Maerz + .Q_h_g_aux_Normal.Maerz + .Q_h_sol_aux_Normal.Maerz

                        .Q_h_f_BW_aux_Normal.April = .Q_h_ce_aux_Normal.April + .Q_h_d_aux_Normal.April + .Q_h_s_aux_Normal.April + .Q_h_g_aux_Normal.April + .Q_h_sol_aux_Normal.April

                        .Q_h_f_BW_aux_Normal.Mai = .Q_h_ce_aux_Normal.Mai + .Q_h_d_aux_Normal.Mai + .Q_h_s_aux_Normal.Mai + .Q_h_g_aux_Normal.Mai + .Q_h_sol_aux_Normal.Mai

                        .Q_h_f_BW_aux_Normal.Juni = .Q_h_ce_aux_Normal.Juni + .Q_h_d_aux_Normal.Juni + .Q_h_s_aux_Normal.Juni + .Q_h_g_aux_Normal.Juni + .Q_h_sol_aux_Normal.Juni

                        .Q_h_f_BW_aux_Normal.Juli = .Q_h_ce_aux_Normal.Juli + .Q_h_d_aux_Normal.Juli + .Q_h_s_aux_Normal.Juli + .Q_h_g_aux_Normal.Juli + .Q_h_sol_aux_Normal.Juli

                        .Q_h_f_BW_aux_Normal.August = .Q_h_ce_aux_Normal.August + .Q_h_d_aux_Normal.August + .Q_h_s_aux_Normal.August + .Q_h_g_aux_Normal.August + .Q_h_sol_aux_Normal.August

                        .Q_h_f_BW_aux_Normal.September = .Q_h_ce_aux_Normal.September + .Q_h_d_aux_Normal.September + .Q_h_s_aux_Normal.September + .Q_h_g_aux_Normal.September + .Q_h_sol_aux_Normal.September

                        .Q_h_f_BW_aux_Normal.Oktober = .Q_h_ce_aux_Normal.Oktober + .Q_h_d_aux_Normal.Oktober + .Q_h_s_aux_Normal.Oktober + .Q_h_g_aux_Normal.Oktober + .Q_h_sol_aux_Normal.Oktober

                        .Q_h_f_BW_aux_Normal.November = .Q_h_ce_aux_Normal.November + .Q_h_d_aux_Normal.November + .Q_h_s_aux_Normal.November + .Q_h_g_aux_Normal.November + .Q_h_sol_aux_Normal.November

                        .Q_h_f_BW_aux_Normal.Dezember = .Q_h_ce_aux_Normal.Dezember + .Q_h_d_aux_Normal.Dezember + .Q_h_s_aux_Normal.Dezember + .Q_h_g_aux_Normal.Dezember + .Q_h_sol_aux_Normal.Dezember

                        .Q_h_f_BW_aux_Normal.Jahr = Jahressumme(.Q_h_f_BW_aux_Normal)

                    Case VarNutzung.WE

                        ' The WE sum uses the same five components taken from the _WE fields. For
                        ' example, 8 + 12 + 4 + 10 + 6 = 40 for the month.
                        .Q_h_f_BW_aux_WE.Januar = .Q_h_ce_aux_WE.Januar + .Q_h_d_aux_WE.Januar + .Q_h_s_aux_WE.Januar + .Q_h_g_aux_WE.Januar + .Q_h_sol_aux_WE.Januar

                        .Q_h_f_BW_aux_WE.Februar = .Q_h_ce_aux_WE.Februar + .Q_h_d_aux_WE.Februar + .Q_h_s_aux_WE.Februar + .Q_h_g_aux_WE.Februar + .Q_h_sol_aux_WE.Februar

                        .Q_h_f_BW_aux_WE.Maerz = .Q_h_ce_aux_WE.Maerz + .Q_h_d_aux_WE.Maerz + .Q_h_s_aux_WE.Maerz + .Q_h_g_aux_WE.Maerz + .Q_h_sol_aux_WE.Maerz

                        .Q_h_f_BW_aux_WE.April = .Q_h_ce_aux_WE.April + .Q_h_d_aux_WE.April + .Q_h_s_aux_WE.April + .Q_h_g_aux_WE.April + .Q_h_sol_aux_WE.April

                        .Q_h_f_BW_aux_WE.Mai = .Q_h_ce_aux_WE.Mai + .Q_h_d_aux_WE.Mai + .Q_h_s_aux_WE.Mai + .Q_h_g_aux_WE.Mai + .Q_h_sol_aux_WE.Mai

                        .Q_h_f_BW_aux_WE.Juni = .Q_h_ce_aux_WE.Juni + .Q_h_d_aux_WE.Juni + .Q_h_s_aux_WE.Juni + .Q_h_g_aux_WE.Juni + .Q_h_sol_aux_WE.Juni

                        .Q_h_f_BW_aux_WE.Juli = .Q_h_ce_aux_WE.Juli + .Q_h_d_aux_WE.Juli + .Q_h_s_aux_WE.Juli + .Q_h_g_aux_WE.Juli + .Q_h_sol_aux_WE.Juli

                        .Q_h_f_BW_aux_WE.August = .Q_h_ce_aux_WE.August + .Q_h_d_aux_WE.August + .Q_h_s_aux_WE.August + .Q_h_g_aux_WE.August + .Q_h_sol_aux_WE.August

                        .Q_h_f_BW_aux_WE.September = .Q_h_ce_aux_WE.September + .Q_h_d_aux_WE.September + .Q_h_s_aux_WE.September + .Q_h_g_aux_WE.September + .Q_h_sol_aux_WE.September

                        .Q_h_f_BW_aux_WE.Oktober = .Q_h_ce_aux_WE.Oktober + .Q_h_d_aux_WE.Oktober + .Q_h_s_aux_WE.Oktober + .Q_h_g_aux_WE.Oktober + .Q_h_sol_aux_WE.Oktober

                        .Q_h_f_BW_aux_WE.November = .Q_h_ce_aux_WE.November + .Q_h_d_aux_WE.November + .Q_h_s_aux_WE.November + .Q_h_g_aux_WE.November + .Q_h_sol_aux_WE.November

                        .Q_h_f_BW_aux_WE.Dezember = .Q_h_ce_aux_WE.Dezember + .Q_h_d_aux_WE.Dezember + .Q_h_s_aux_WE.Dezember + .Q_h_g_aux_WE.Dezember + .Q_h_sol_aux_WE.Dezember

                        .Q_h_f_BW_aux_WE.Jahr = Jahressumme(.Q_h_f_BW_aux_WE)


                End Select

                '------------------------------------------------------------------------
                'aux

                Dim Faktor_fHS_HI_BW_aux As Single
                ' These aux locals are kept apart from the BW factors. Within one call the
                ' generator's carrier conversion and the aux conversion can therefore use
                ' different values without overwriting each other.
                Dim Faktor_PE_Erneuerbarer_Anteil_BW_aux As Single

                ' The aux factors always come from table entry 10, whatever energy carrier the
                ' generator uses. This differs from the BW factors above, which follow
                ' Erzeuger_Energietraeger.
                Faktor_fHS_HI_BW_aux = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI

                ' If either lookup of this entry throws, control goes to the Catch. The BW results
                ' and Q_h_f_BW_aux of this call are already written at that point, while the aux
                ' Heizwert and aux primary-energy fields keep their earlier values.
                Faktor_PE_Erneuerbarer_Anteil_BW_aux = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                Select Case Nutzung

                    ' Q_h_f_HW_aux_Normal is replaced by the returned value. The aux sum, Jahr
                    ' included, is complete before this call because its block runs first.
                    Case VarNutzung.Nutz

                        ' Uses the aux factor from entry 10, not the generator's carrier factor,
                        ' in line with the aux primary-energy step below.
                        .Q_h_f_HW_aux_Normal = Berechnung_Heizwert(.Q_h_f_BW_aux_Normal, Faktor_fHS_HI_BW_aux)

                    Case VarNutzung.WE

                        ' The WE aux conversion uses the same fixed aux factor as Nutz and
                        ' replaces only Q_h_f_HW_aux_WE.
                        .Q_h_f_HW_aux_WE = Berechnung_Heizwert(.Q_h_f_BW_aux_WE, Faktor_fHS_HI_BW_aux)

                End Select

                'Berechnung Endenergie Strom durch ergänztes Wasser (Q_h_pext_BW)

                Select Case Nutzung

                    ' As for the generator, aux primary energy is taken from Q_h_f_BW_aux and not
                    ' from the Q_h_f_HW_aux value just computed.
                    Case VarNutzung.Nutz

                        ' Same ratio as for the generator's primary energy, but with the fixed aux
                        ' factors. The same zero-divisor behaviour applies to
                        ' Faktor_fHS_HI_BW_aux.
                        .Q_h_p_aux_Normal.Januar = .Q_h_f_BW_aux_Normal.Januar * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        ' Example: an aux month of 50 with factors 1.8 and 2.0 gives 50 * (1.8 /
                        ' 2.0) = 45. The ratio is fixed for the call, so aux primary energy scales
                        ' linearly with each month's aux sum.
                        .Q_h_p_aux_Normal.Februar = .Q_h_f_BW_aux_Normal.Februar * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Maerz = .Q_h_f_BW_aux_Normal.Maerz * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.April = .Q_h_f_BW_aux_Normal.April * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Mai = .Q_h_f_BW_aux_Normal.Mai * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Juni = .Q_h_f_BW_aux_Normal.Juni * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Juli = .Q_h_f_BW_aux_Normal.Juli * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.August = .Q_h_f_BW_aux_Normal.August * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.September = .Q_h_f_BW_aux_Normal.September * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Oktober = .Q_h_f_BW_aux_Normal.Oktober * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.November = .Q_h_f_BW_aux_Normal.November * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Dezember = .Q_h_f_BW_aux_Normal.Dezember * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_Normal.Jahr = Jahressumme(.Q_h_p_aux_Normal)

                    ' This is the last block for WE: the fixed aux ratio applied to each month of
                    ' Q_h_f_BW_aux_WE, followed by the annual value.
                    Case VarNutzung.WE

                        .Q_h_p_aux_WE.Januar = .Q_h_f_BW_aux_WE.Januar * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Februar = .Q_h_f_BW_aux_WE.Februar * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Maerz = .Q_h_f_BW_aux_WE.Maerz * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.April = .Q_h_f_BW_aux_WE.April * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Mai = .Q_h_f_BW_aux_WE.Mai * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Juni = .Q_h_f_BW_aux_WE.Juni * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Juli = .Q_h_f_BW_aux_WE.Juli * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.August = .Q_h_f_BW_aux_WE.August * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.September = .Q_h_f_BW_aux_WE.September * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Oktober = .Q_h_f_BW_aux_WE.Oktober * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.November = .Q_h_f_BW_aux_WE.November * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        .Q_h_p_aux_WE.Dezember = .Q_h_f_BW_aux_WE.Dezember * (Faktor_PE_Erneuerbarer_Anteil_BW_aux / Faktor_fHS_HI_BW_aux)

                        ' When a call reaches this line without an exception, every field on the
                        ' taken path for the chosen profile holds this call's values.
                        .Q_h_p_aux_WE.Jahr = Jahressumme(.Q_h_p_aux_WE)


                End Select

            End With

        Catch ex As Exception

            ' Any exception is only shown and then swallowed, so the caller cannot tell that the
            ' calculation stopped. Fields assigned before the failure keep their new values, and
            ' later fields keep whatever they held before. The results can therefore mix new and
            ' old months.
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try

    End Sub

#End Region 'Berechnung Endenergie

End Class
