' Works out the monthly heating figures of one heating system in a zone, for one usage variant at
' a time: Nutz writes the *_Normal records and WE writes the *_WE records. Both methods read
' Erzeuger_Typ from DLL_Zone.Heizung(DLL_Anlagennummer) and write month records in
' DLL_Zone_Ergebnisse, so DLL_Anlagennummer must point at the right system before either is
' called. Berechnung_Heizung_Elektro handles types 62 to 64. It builds a monthly output sum from
' several loss records and derives Q_h_g from it with a per-type factor.
' Berechnung_Heizung_Dezentral_Systeme handles types 50 to 57. It scales Q_h_b_Anteil by a
' per-type factor into Q_h_f_BW, then resets the loss records of the chosen variant.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Fills Q_h_outg_mit_Solarabzug, Q_h_g, Q_h_g_aux and Q_h_g_l for the variant given by
    ''' Nutzung. The inputs Q_h_b_Anteil, Q_h_ce, Q_h_d and Q_h_sol must already hold that variant's
    ''' monthly values. Q_h_s is reset here for types 62 to 64 before it is summed. Any other
    ''' Nutzung value leaves all month records untouched, and only Pumpenmanagement and possibly
    ''' Q_h_s are changed.
    ''' </summary>
    Public Sub Berechnung_Heizung_Elektro(ByVal Nutzung As VarNutzung)
        ' Any exception is passed on to the caller. Fields written before
        ' the failure keep their new values and the rest keep their old ones.
        Try
            ' Every name starting with a dot below refers to DLL_Zone_Ergebnisse, so all results
            ' land in the shared result object rather than in locals.
            With DLL_Zone_Ergebnisse
                '-------------------------------------------------------------------------------
                '-------------------------------------------------------------------------------
                ' W Ä R M E Ü B E R G A B E  UND -VERTEILUNG
                '-------------------------------------------------------------------------------
                '-------------------------------------------------------------------------------

                '-------------------------------------------------------------------------------
                '   Monatliche Berechnung der elektrischen Leistung benoetigt für die Heizungspumpe
                ' Tab. 104 (S.72)
                DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement = 0 '  2011.07.11

                '-------------------------------------------------------------------------------
                '   Monatliche Berechnung der elektrischen Leistung benoetigt für die Heizungspumpe
                ' Tab. 104 (S.72)
                Dim Puhi As Single
                    ' Any Erzeuger_Typ other than 63 or 64 leaves Puhi at 0, so every Q_h_g month
                    ' computed below becomes 0 for that system.
                    Puhi = 0

                ' Picks the factor that scales the monthly output sum into Q_h_g. Only types 62,
                ' 63 and 64 also reset Q_h_s; other types keep whatever Q_h_s held and feed it
                ' into the sum.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    Case 62
                        Puhi = 0

                        ' Both the Normal and the WE storage records are reset, whatever Nutzung
                        ' is. A call for Nutz therefore also replaces the WE values, and the other
                        ' way round.
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                    '================
                    '================
                    Case 63
                        ' The sum is evaluated as Double 0.11 and then stored in the Single Puhi,
                        ' so small rounding differences from 0.11 are possible.
                        Puhi = 0.09 + 0.02

                        ' Resetting Q_h_s before the sum below means these types add no storage
                        ' term to Q_h_outg_mit_Solarabzug.
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                        '================
                        '================
                    Case 64
                        ' Type 64 gives Puhi = 0.09. For example, an output sum of 2000 gives
                        ' Q_h_g = 180.
                        Puhi = 0.07 + 0.02

                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                        '================
                        '================

                End Select

                ' Output sum per month: Q_h_b_Anteil + Q_h_ce + Q_h_d + Q_h_s - Q_h_sol. Example
                ' for type 63 in January: 1000 + 50 + 30 + 0 - 80 = 1000. No Jahr value is written
                ' for this record here.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The solar term is subtracted, so a large Q_h_sol can make the month
                        ' negative. The result is not clamped at zero.
                        .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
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

                    ' Same formula as the Nutz branch, applied to the *_WE records only.
                    Case VarNutzung.WE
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
                End Select

                '-------------------------------------------------------------------------------
                '   Bestimmung des Energieverbrauchs fuer die Systemverluste
                ' Kap. 6.6.5 ab S. 105
                Select Case Nutzung
                    ' Q_h_g is taken from the output sum only in months where Q_h_b_Anteil is
                    ' positive; other months are set to 0. The test looks at Q_h_b_Anteil, not at
                    ' the sum. A month with positive demand but a negative sum therefore gives a
                    ' negative Q_h_g when Puhi is above 0.
                    Case VarNutzung.Nutz
                        ' Worked example for type 63: Q_h_b_Anteil = 1000 > 0 and a sum of 1000
                        ' give 1000 * 0.11 = 110. If Q_h_b_Anteil were 0, the month would be 0
                        ' regardless of the sum.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then .Q_h_g_Normal.Januar = .Q_h_outg_mit_Solarabzug_Normal.Januar * Puhi Else .Q_h_g_Normal.Januar = 0
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then .Q_h_g_Normal.Februar = .Q_h_outg_mit_Solarabzug_Normal.Februar * Puhi Else .Q_h_g_Normal.Februar = 0
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then .Q_h_g_Normal.Maerz = .Q_h_outg_mit_Solarabzug_Normal.Maerz * Puhi Else .Q_h_g_Normal.Maerz = 0
                        If .Q_h_b_Anteil_Normal.April > 0 Then .Q_h_g_Normal.April = .Q_h_outg_mit_Solarabzug_Normal.April * Puhi Else .Q_h_g_Normal.April = 0
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then .Q_h_g_Normal.Mai = .Q_h_outg_mit_Solarabzug_Normal.Mai * Puhi Else .Q_h_g_Normal.Mai = 0
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then .Q_h_g_Normal.Juni = .Q_h_outg_mit_Solarabzug_Normal.Juni * Puhi Else .Q_h_g_Normal.Juni = 0
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then .Q_h_g_Normal.Juli = .Q_h_outg_mit_Solarabzug_Normal.Juli * Puhi Else .Q_h_g_Normal.Juli = 0
                        If .Q_h_b_Anteil_Normal.August > 0 Then .Q_h_g_Normal.August = .Q_h_outg_mit_Solarabzug_Normal.August * Puhi Else .Q_h_g_Normal.August = 0
                        If .Q_h_b_Anteil_Normal.September > 0 Then .Q_h_g_Normal.September = .Q_h_outg_mit_Solarabzug_Normal.September * Puhi Else .Q_h_g_Normal.September = 0
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then .Q_h_g_Normal.Oktober = .Q_h_outg_mit_Solarabzug_Normal.Oktober * Puhi Else .Q_h_g_Normal.Oktober = 0
                        If .Q_h_b_Anteil_Normal.November > 0 Then .Q_h_g_Normal.November = .Q_h_outg_mit_Solarabzug_Normal.November * Puhi Else .Q_h_g_Normal.November = 0
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then .Q_h_g_Normal.Dezember = .Q_h_outg_mit_Solarabzug_Normal.Dezember * Puhi Else .Q_h_g_Normal.Dezember = 0

                    ' WE counterpart of the branch above, using the same Puhi chosen from
                    ' Erzeuger_Typ.
                    Case VarNutzung.WE
                        If .Q_h_b_Anteil_WE.Januar > 0 Then .Q_h_g_WE.Januar = .Q_h_outg_mit_Solarabzug_WE.Januar * Puhi Else .Q_h_g_WE.Januar = 0
                        If .Q_h_b_Anteil_WE.Februar > 0 Then .Q_h_g_WE.Februar = .Q_h_outg_mit_Solarabzug_WE.Februar * Puhi Else .Q_h_g_WE.Februar = 0
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then .Q_h_g_WE.Maerz = .Q_h_outg_mit_Solarabzug_WE.Maerz * Puhi Else .Q_h_g_WE.Maerz = 0
                        If .Q_h_b_Anteil_WE.April > 0 Then .Q_h_g_WE.April = .Q_h_outg_mit_Solarabzug_WE.April * Puhi Else .Q_h_g_WE.April = 0
                        If .Q_h_b_Anteil_WE.Mai > 0 Then .Q_h_g_WE.Mai = .Q_h_outg_mit_Solarabzug_WE.Mai * Puhi Else .Q_h_g_WE.Mai = 0
                        If .Q_h_b_Anteil_WE.Juni > 0 Then .Q_h_g_WE.Juni = .Q_h_outg_mit_Solarabzug_WE.Juni * Puhi Else .Q_h_g_WE.Juni = 0
                        If .Q_h_b_Anteil_WE.Juli > 0 Then .Q_h_g_WE.Juli = .Q_h_outg_mit_Solarabzug_WE.Juli * Puhi Else .Q_h_g_WE.Juli = 0
                        If .Q_h_b_Anteil_WE.August > 0 Then .Q_h_g_WE.August = .Q_h_outg_mit_Solarabzug_WE.August * Puhi Else .Q_h_g_WE.August = 0
                        If .Q_h_b_Anteil_WE.September > 0 Then .Q_h_g_WE.September = .Q_h_outg_mit_Solarabzug_WE.September * Puhi Else .Q_h_g_WE.September = 0
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then .Q_h_g_WE.Oktober = .Q_h_outg_mit_Solarabzug_WE.Oktober * Puhi Else .Q_h_g_WE.Oktober = 0
                        If .Q_h_b_Anteil_WE.November > 0 Then .Q_h_g_WE.November = .Q_h_outg_mit_Solarabzug_WE.November * Puhi Else .Q_h_g_WE.November = 0
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then .Q_h_g_WE.Dezember = .Q_h_outg_mit_Solarabzug_WE.Dezember * Puhi Else .Q_h_g_WE.Dezember = 0
                End Select

                ' Only the chosen variant's auxiliary record is replaced by Nullnummer(0); the
                ' other variant keeps its previous value.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_h_g_aux_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_aux_WE = Nullnummer(0)
                End Select
                ' The loss record of the chosen variant is replaced the same way. Unlike Q_h_s
                ' above, the other variant is left alone.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_h_g_l_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_l_WE = Nullnummer(0)
                End Select
            End With
        Catch ex As Exception
            ' A bare Throw rethrows the caught exception with its original stack trace.
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Derives Q_h_f_BW for the chosen variant straight from Q_h_b_Anteil with a per-type factor,
    ''' including its Jahr total. It then replaces twelve loss and auxiliary records of that variant
    ''' with Nullnummer(0). Q_h_b_Anteil must be filled before the call. Any Nutzung value other
    ''' than Nutz or WE changes nothing.
    ''' </summary>
    Public Sub Berechnung_Heizung_Dezentral_Systeme(ByVal Nutzung As VarNutzung)
        ' Exceptions are passed on to the caller here as well; results may be left partly
        ' written.
        Try
            With DLL_Zone_Ergebnisse
                ' Multiplier from Q_h_b_Anteil to Q_h_f_BW. It stays 0 for any Erzeuger_Typ
                ' outside 50 to 57, so all months and the year total then come out as 0.
                Dim Ntw As Single
                Ntw = 0

                ' Several types share a factor: 50, 53 and 54 use 1.4, and 51 and 55 use 1.34.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    Case 50
                        Ntw = 1.4
                    Case 51
                        Ntw = 1.34
                    Case 52
                        Ntw = 1.47
                    Case 53
                        Ntw = 1.4
                    Case 54
                        Ntw = 1.4
                    Case 55
                        Ntw = 1.34
                    Case 56
                        Ntw = 1.55
                    Case 57
                        Ntw = 1.6
                End Select

                '=============================================
                'Bestimmung des Endenergieverbrauchs
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Example for type 52: Q_h_b_Anteil = 500 gives 500 * 1.47 = 735. Months
                        ' with zero or negative demand are forced to 0 instead of being scaled.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then .Q_h_f_BW_Normal.Januar = .Q_h_b_Anteil_Normal.Januar * Ntw Else .Q_h_f_BW_Normal.Januar = 0
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then .Q_h_f_BW_Normal.Februar = .Q_h_b_Anteil_Normal.Februar * Ntw Else .Q_h_f_BW_Normal.Februar = 0
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then .Q_h_f_BW_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz * Ntw Else .Q_h_f_BW_Normal.Maerz = 0
                        If .Q_h_b_Anteil_Normal.April > 0 Then .Q_h_f_BW_Normal.April = .Q_h_b_Anteil_Normal.April * Ntw Else .Q_h_f_BW_Normal.April = 0
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then .Q_h_f_BW_Normal.Mai = .Q_h_b_Anteil_Normal.Mai * Ntw Else .Q_h_f_BW_Normal.Mai = 0
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then .Q_h_f_BW_Normal.Juni = .Q_h_b_Anteil_Normal.Juni * Ntw Else .Q_h_f_BW_Normal.Juni = 0
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then .Q_h_f_BW_Normal.Juli = .Q_h_b_Anteil_Normal.Juli * Ntw Else .Q_h_f_BW_Normal.Juli = 0
                        If .Q_h_b_Anteil_Normal.August > 0 Then .Q_h_f_BW_Normal.August = .Q_h_b_Anteil_Normal.August * Ntw Else .Q_h_f_BW_Normal.August = 0
                        If .Q_h_b_Anteil_Normal.September > 0 Then .Q_h_f_BW_Normal.September = .Q_h_b_Anteil_Normal.September * Ntw Else .Q_h_f_BW_Normal.September = 0
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then .Q_h_f_BW_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober * Ntw Else .Q_h_f_BW_Normal.Oktober = 0
                        If .Q_h_b_Anteil_Normal.November > 0 Then .Q_h_f_BW_Normal.November = .Q_h_b_Anteil_Normal.November * Ntw Else .Q_h_f_BW_Normal.November = 0
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then .Q_h_f_BW_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember * Ntw Else .Q_h_f_BW_Normal.Dezember = 0
                        ' The year total is set after all twelve months, so Jahressumme sees the
                        ' freshly written months. Moving it above them would sum stale values.
                        .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)

                    Case VarNutzung.WE
                        ' Mirrors the Nutz branch on the *_WE records, with the same Ntw.
                        If .Q_h_b_Anteil_WE.Januar > 0 Then .Q_h_f_BW_WE.Januar = .Q_h_b_Anteil_WE.Januar * Ntw Else .Q_h_f_BW_WE.Januar = 0
                        If .Q_h_b_Anteil_WE.Februar > 0 Then .Q_h_f_BW_WE.Februar = .Q_h_b_Anteil_WE.Februar * Ntw Else .Q_h_f_BW_WE.Februar = 0
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then .Q_h_f_BW_WE.Maerz = .Q_h_b_Anteil_WE.Maerz * Ntw Else .Q_h_f_BW_WE.Maerz = 0
                        If .Q_h_b_Anteil_WE.April > 0 Then .Q_h_f_BW_WE.April = .Q_h_b_Anteil_WE.April * Ntw Else .Q_h_f_BW_WE.April = 0
                        If .Q_h_b_Anteil_WE.Mai > 0 Then .Q_h_f_BW_WE.Mai = .Q_h_b_Anteil_WE.Mai * Ntw Else .Q_h_f_BW_WE.Mai = 0
                        If .Q_h_b_Anteil_WE.Juni > 0 Then .Q_h_f_BW_WE.Juni = .Q_h_b_Anteil_WE.Juni * Ntw Else .Q_h_f_BW_WE.Juni = 0
                        If .Q_h_b_Anteil_WE.Juli > 0 Then .Q_h_f_BW_WE.Juli = .Q_h_b_Anteil_WE.Juli * Ntw Else .Q_h_f_BW_WE.Juli = 0
                        If .Q_h_b_Anteil_WE.August > 0 Then .Q_h_f_BW_WE.August = .Q_h_b_Anteil_WE.August * Ntw Else .Q_h_f_BW_WE.August = 0
                        If .Q_h_b_Anteil_WE.September > 0 Then .Q_h_f_BW_WE.September = .Q_h_b_Anteil_WE.September * Ntw Else .Q_h_f_BW_WE.September = 0
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then .Q_h_f_BW_WE.Oktober = .Q_h_b_Anteil_WE.Oktober * Ntw Else .Q_h_f_BW_WE.Oktober = 0
                        If .Q_h_b_Anteil_WE.November > 0 Then .Q_h_f_BW_WE.November = .Q_h_b_Anteil_WE.November * Ntw Else .Q_h_f_BW_WE.November = 0
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then .Q_h_f_BW_WE.Dezember = .Q_h_b_Anteil_WE.Dezember * Ntw Else .Q_h_f_BW_WE.Dezember = 0
                        ' As for Normal, the total must stay after the twelve month lines.
                        .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)
                End Select

                ' Q_h_f_BW depends only on Q_h_b_Anteil, so running these resets after the block
                ' above does not change it. If Berechnung_Heizung_Elektro ran earlier for the same
                ' variant, the Q_h_s, Q_h_g, Q_h_g_l and Q_h_g_aux it wrote are overwritten here.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        '===============================================
                        .Q_h_ce_Normal = Nullnummer(0)
                        ' Apart from the plain demand, every generation, distribution, storage,
                        ' solar and transfer record of this variant is reset. Later readers
                        ' therefore see no separate losses for these systems.
                        .Q_h_ce_aux_Normal = Nullnummer(0)
                        .Q_h_d_Normal = Nullnummer(0)
                        .Q_h_d_l_Normal = Nullnummer(0)
                        .Q_h_d_aux_Normal = Nullnummer(0)
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_l_Normal = Nullnummer(0)
                        .Q_h_s_aux_Normal = Nullnummer(0)
                        .Q_h_sol_Normal = Nullnummer(0)
                        .Q_h_g_Normal = Nullnummer(0)
                        .Q_h_g_l_Normal = Nullnummer(0)
                        .Q_h_g_aux_Normal = Nullnummer(0)

                    Case VarNutzung.WE
                        ' Same set of twelve resets as in the Nutz branch, applied to the *_WE
                        ' records only; the Normal records are left untouched.
                        .Q_h_ce_WE = Nullnummer(0)
                        .Q_h_ce_aux_WE = Nullnummer(0)
                        .Q_h_d_WE = Nullnummer(0)
                        .Q_h_d_l_WE = Nullnummer(0)
                        .Q_h_d_aux_WE = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                        .Q_h_s_l_WE = Nullnummer(0)
                        .Q_h_s_aux_WE = Nullnummer(0)
                        .Q_h_sol_WE = Nullnummer(0)
                        .Q_h_g_WE = Nullnummer(0)
                        .Q_h_g_l_WE = Nullnummer(0)
                        .Q_h_g_aux_WE = Nullnummer(0)

                End Select
            End With

        Catch ex As Exception
            ' Rethrows unchanged. Any records already reset or computed above keep their new
            ' values.
            Throw
        End Try
    End Sub


End Class
