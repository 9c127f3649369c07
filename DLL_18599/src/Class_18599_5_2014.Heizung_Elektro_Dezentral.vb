' Two monthly heating calculations for the plant at index DLL_Anlagennummer, both reading and
' writing the result record DLL_Zone_Ergebnisse for one usage: the Nutz set (fields ending in
' _Normal) or the WE set. Berechnung_Heizung_Elektro picks a factor from the generator type, sums
' the monthly demand share and the ce, d, s and sol terms into Q_h_outg, and scales that sum by
' the factor into Q_h_g, then replaces the aux and loss records.
' Berechnung_Heizung_Dezentral_Systeme instead multiplies the demand share directly by a type
' factor into Q_h_f_BW, fills its Jahr entry, and then replaces the ce, d, s, sol and g records of
' that usage with Nullnummer(0). Both need Q_h_b_Anteil of the chosen usage filled beforehand, and
' Elektro also reads the ce, d and sol records. A usage other than Nutz or WE skips every
' month-by-month step.
Imports DLL_Structure.Konstanten
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014

#Region "Aufruf Berechnung Heizung"

    ''' <summary>
    ''' Handles generator types 62 to 64, turning each month's required generator output into Q_h_g
    ''' by a fixed factor, for example 0.11 for type 63.
    ''' </summary>
    Sub Berechnung_Heizung_Elektro(ByVal Nutzung As VarNutzung)

        ' Any exception is passed on to the caller. Fields written before it keep their new
        ' values.
        Try

            ' Every member written with a leading dot belongs to DLL_Zone_Ergebnisse, while
            ' generator data such as the type comes from DLL_Zone.Heizung at index
            ' DLL_Anlagennummer.
            With DLL_Zone_Ergebnisse
                'Initialisierung
                DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement = 0
                ' Stays 0 for any type not listed below, so every month with demand then gets
                ' Q_h_g = 0 as well.
                Dim Effizienz As Single = 0

                'Effizienzfaktor bestimmen
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Type 62 keeps factor 0, so Q_h_g is 0 in every month even when there is
                    ' demand.
                    Case 62
                        Effizienz = 0
                        ' Both usages' storage records are replaced here, not only the one
                        ' requested. This happens before the Q_h_outg sums below, so the s term
                        ' adds nothing for types 62 to 64, while for any other type the existing
                        ' Q_h_s values flow into the sum unchanged.
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                    Case 63
                        Effizienz = 0.11 'Heizpatrone
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                    Case 64
                        Effizienz = 0.09 'Konvektor
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)
                End Select

                'Wärmeerzeugerverluste ermitteln
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Monthly output needed from the generator: demand share plus the ce, d
                        ' and s terms minus sol. Example: 1000 + 50 + 30 + 0 - 20 = 1060. The Jahr
                        ' entry of Q_h_outg is not filled here.
                        .Q_h_outg_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        .Q_h_outg_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                        .Q_h_outg_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                        .Q_h_outg_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                        .Q_h_outg_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                        .Q_h_outg_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                        .Q_h_outg_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                        .Q_h_outg_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                        .Q_h_outg_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                        .Q_h_outg_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                        .Q_h_outg_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                        .Q_h_outg_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember

                    Case VarNutzung.WE
                        ' Same sum for the WE records; the _Normal records keep whatever they
                        ' held.
                        .Q_h_outg_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                        .Q_h_outg_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                        .Q_h_outg_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                        .Q_h_outg_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                        .Q_h_outg_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                        .Q_h_outg_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                        .Q_h_outg_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                        .Q_h_outg_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                        .Q_h_outg_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                        .Q_h_outg_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                        .Q_h_outg_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                        .Q_h_outg_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember
                End Select

                ' Must run after the Q_h_outg sums, since each month's Q_h_g is read from the outg
                ' value just computed.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only months with a positive demand share get a value. For example, outg
                        ' 1060 with type 63 gives 1060 * 0.11 = 116.6, and with type 64 it gives
                        ' 1060 * 0.09 = 95.4. A month with demand share 0 or less is set to 0 even
                        ' if its outg is nonzero from the ce, d or s terms.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then .Q_h_g_Normal.Januar = .Q_h_outg_Normal.Januar * Effizienz Else .Q_h_g_Normal.Januar = 0
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then .Q_h_g_Normal.Februar = .Q_h_outg_Normal.Februar * Effizienz Else .Q_h_g_Normal.Februar = 0
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then .Q_h_g_Normal.Maerz = .Q_h_outg_Normal.Maerz * Effizienz Else .Q_h_g_Normal.Maerz = 0
                        If .Q_h_b_Anteil_Normal.April > 0 Then .Q_h_g_Normal.April = .Q_h_outg_Normal.April * Effizienz Else .Q_h_g_Normal.April = 0
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then .Q_h_g_Normal.Mai = .Q_h_outg_Normal.Mai * Effizienz Else .Q_h_g_Normal.Mai = 0
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then .Q_h_g_Normal.Juni = .Q_h_outg_Normal.Juni * Effizienz Else .Q_h_g_Normal.Juni = 0
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then .Q_h_g_Normal.Juli = .Q_h_outg_Normal.Juli * Effizienz Else .Q_h_g_Normal.Juli = 0
                        If .Q_h_b_Anteil_Normal.August > 0 Then .Q_h_g_Normal.August = .Q_h_outg_Normal.August * Effizienz Else .Q_h_g_Normal.August = 0
                        If .Q_h_b_Anteil_Normal.September > 0 Then .Q_h_g_Normal.September = .Q_h_outg_Normal.September * Effizienz Else .Q_h_g_Normal.September = 0
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then .Q_h_g_Normal.Oktober = .Q_h_outg_Normal.Oktober * Effizienz Else .Q_h_g_Normal.Oktober = 0
                        If .Q_h_b_Anteil_Normal.November > 0 Then .Q_h_g_Normal.November = .Q_h_outg_Normal.November * Effizienz Else .Q_h_g_Normal.November = 0
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then .Q_h_g_Normal.Dezember = .Q_h_outg_Normal.Dezember * Effizienz Else .Q_h_g_Normal.Dezember = 0
                    Case VarNutzung.WE
                        ' WE counterpart of the gate above, checked against Q_h_b_Anteil_WE rather
                        ' than the _Normal share.
                        If .Q_h_b_Anteil_WE.Januar > 0 Then .Q_h_g_WE.Januar = .Q_h_outg_WE.Januar * Effizienz Else .Q_h_g_WE.Januar = 0
                        If .Q_h_b_Anteil_WE.Februar > 0 Then .Q_h_g_WE.Februar = .Q_h_outg_WE.Februar * Effizienz Else .Q_h_g_WE.Februar = 0
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then .Q_h_g_WE.Maerz = .Q_h_outg_WE.Maerz * Effizienz Else .Q_h_g_WE.Maerz = 0
                        If .Q_h_b_Anteil_WE.April > 0 Then .Q_h_g_WE.April = .Q_h_outg_WE.April * Effizienz Else .Q_h_g_WE.April = 0
                        If .Q_h_b_Anteil_WE.Mai > 0 Then .Q_h_g_WE.Mai = .Q_h_outg_WE.Mai * Effizienz Else .Q_h_g_WE.Mai = 0
                        If .Q_h_b_Anteil_WE.Juni > 0 Then .Q_h_g_WE.Juni = .Q_h_outg_WE.Juni * Effizienz Else .Q_h_g_WE.Juni = 0
                        If .Q_h_b_Anteil_WE.Juli > 0 Then .Q_h_g_WE.Juli = .Q_h_outg_WE.Juli * Effizienz Else .Q_h_g_WE.Juli = 0
                        If .Q_h_b_Anteil_WE.August > 0 Then .Q_h_g_WE.August = .Q_h_outg_WE.August * Effizienz Else .Q_h_g_WE.August = 0
                        If .Q_h_b_Anteil_WE.September > 0 Then .Q_h_g_WE.September = .Q_h_outg_WE.September * Effizienz Else .Q_h_g_WE.September = 0
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then .Q_h_g_WE.Oktober = .Q_h_outg_WE.Oktober * Effizienz Else .Q_h_g_WE.Oktober = 0
                        If .Q_h_b_Anteil_WE.November > 0 Then .Q_h_g_WE.November = .Q_h_outg_WE.November * Effizienz Else .Q_h_g_WE.November = 0
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then .Q_h_g_WE.Dezember = .Q_h_outg_WE.Dezember * Effizienz Else .Q_h_g_WE.Dezember = 0
                End Select

                'Bewertete Verluste
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only the requested usage's aux record is replaced here, unlike Q_h_s
                        ' above, which is replaced for both usages.
                        .Q_h_g_aux_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_aux_WE = Nullnummer(0)
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' After this, Q_h_outg and Q_h_g are the generator results this method
                        ' writes for the usage, with aux and loss records replaced by
                        ' Nullnummer(0).
                        .Q_h_g_l_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_l_WE = Nullnummer(0)
                End Select
            End With

        Catch ex As Exception
            ' A bare Throw rethrows the same exception object with its original stack trace.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Handles types 50 to 57 by computing final energy straight from the demand share, bypassing
    ''' the ce, d, s and g chain; unlike the method above, it leaves Pumpenmanagement as it was.
    ''' </summary>
    Sub Berechnung_Heizung_Dezentral_Systeme(ByVal Nutzung As VarNutzung)
        ' Any exception is passed on to the caller. Months written before it keep their new
        ' values.
        Try
            ' Members with a leading dot are again fields of DLL_Zone_Ergebnisse; only the type is
            ' read from DLL_Zone.Heizung.
            With DLL_Zone_Ergebnisse
                'Initialisierung
                Dim Effizienz As Single = 0

                'Effizienzfaktor bestimmen
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Every factor here is above 1, so final energy exceeds the demand share.
                    ' Several types share a value: 50, 53 and 54 use 1.4, and 51 and 55 use 1.34.
                    Case 50
                        Effizienz = 1.4
                    Case 51
                        Effizienz = 1.34
                    Case 52
                        Effizienz = 1.47 'in Planung us 0.86-1.12
                    Case 53
                        Effizienz = 1.4
                    Case 54
                        Effizienz = 1.4
                    Case 55
                        Effizienz = 1.34
                    Case 56
                        Effizienz = 1.55
                    Case 57
                        Effizienz = 1.6
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Example: a demand share of 500 with type 56 gives 500 * 1.55 = 775, and
                        ' with type 57 it gives 800. Months with a demand share of 0 or less get
                        ' 0, so a negative share never yields negative final energy.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then .Q_h_f_BW_Normal.Januar = .Q_h_b_Anteil_Normal.Januar * Effizienz Else .Q_h_f_BW_Normal.Januar = 0
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then .Q_h_f_BW_Normal.Februar = .Q_h_b_Anteil_Normal.Februar * Effizienz Else .Q_h_f_BW_Normal.Februar = 0
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then .Q_h_f_BW_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz * Effizienz Else .Q_h_f_BW_Normal.Maerz = 0
                        If .Q_h_b_Anteil_Normal.April > 0 Then .Q_h_f_BW_Normal.April = .Q_h_b_Anteil_Normal.April * Effizienz Else .Q_h_f_BW_Normal.April = 0
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then .Q_h_f_BW_Normal.Mai = .Q_h_b_Anteil_Normal.Mai * Effizienz Else .Q_h_f_BW_Normal.Mai = 0
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then .Q_h_f_BW_Normal.Juni = .Q_h_b_Anteil_Normal.Juni * Effizienz Else .Q_h_f_BW_Normal.Juni = 0
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then .Q_h_f_BW_Normal.Juli = .Q_h_b_Anteil_Normal.Juli * Effizienz Else .Q_h_f_BW_Normal.Juli = 0
                        If .Q_h_b_Anteil_Normal.August > 0 Then .Q_h_f_BW_Normal.August = .Q_h_b_Anteil_Normal.August * Effizienz Else .Q_h_f_BW_Normal.August = 0
                        If .Q_h_b_Anteil_Normal.September > 0 Then .Q_h_f_BW_Normal.September = .Q_h_b_Anteil_Normal.September * Effizienz Else .Q_h_f_BW_Normal.September = 0
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then .Q_h_f_BW_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober * Effizienz Else .Q_h_f_BW_Normal.Oktober = 0
                        If .Q_h_b_Anteil_Normal.November > 0 Then .Q_h_f_BW_Normal.November = .Q_h_b_Anteil_Normal.November * Effizienz Else .Q_h_f_BW_Normal.November = 0
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then .Q_h_f_BW_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember * Effizienz Else .Q_h_f_BW_Normal.Dezember = 0
                        ' Jahr is set only after all twelve months, so Jahressumme works on the
                        ' values just written rather than on those of an earlier call.
                        .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)

                    Case VarNutzung.WE
                        ' WE counterpart, gated on Q_h_b_Anteil_WE and writing Q_h_f_BW_WE.
                        If .Q_h_b_Anteil_WE.Januar > 0 Then .Q_h_f_BW_WE.Januar = .Q_h_b_Anteil_WE.Januar * Effizienz Else .Q_h_f_BW_WE.Januar = 0
                        If .Q_h_b_Anteil_WE.Februar > 0 Then .Q_h_f_BW_WE.Februar = .Q_h_b_Anteil_WE.Februar * Effizienz Else .Q_h_f_BW_WE.Februar = 0
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then .Q_h_f_BW_WE.Maerz = .Q_h_b_Anteil_WE.Maerz * Effizienz Else .Q_h_f_BW_WE.Maerz = 0
                        If .Q_h_b_Anteil_WE.April > 0 Then .Q_h_f_BW_WE.April = .Q_h_b_Anteil_WE.April * Effizienz Else .Q_h_f_BW_WE.April = 0
                        If .Q_h_b_Anteil_WE.Mai > 0 Then .Q_h_f_BW_WE.Mai = .Q_h_b_Anteil_WE.Mai * Effizienz Else .Q_h_f_BW_WE.Mai = 0
                        If .Q_h_b_Anteil_WE.Juni > 0 Then .Q_h_f_BW_WE.Juni = .Q_h_b_Anteil_WE.Juni * Effizienz Else .Q_h_f_BW_WE.Juni = 0
                        If .Q_h_b_Anteil_WE.Juli > 0 Then .Q_h_f_BW_WE.Juli = .Q_h_b_Anteil_WE.Juli * Effizienz Else .Q_h_f_BW_WE.Juli = 0
                        If .Q_h_b_Anteil_WE.August > 0 Then .Q_h_f_BW_WE.August = .Q_h_b_Anteil_WE.August * Effizienz Else .Q_h_f_BW_WE.August = 0
                        If .Q_h_b_Anteil_WE.September > 0 Then .Q_h_f_BW_WE.September = .Q_h_b_Anteil_WE.September * Effizienz Else .Q_h_f_BW_WE.September = 0
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then .Q_h_f_BW_WE.Oktober = .Q_h_b_Anteil_WE.Oktober * Effizienz Else .Q_h_f_BW_WE.Oktober = 0
                        If .Q_h_b_Anteil_WE.November > 0 Then .Q_h_f_BW_WE.November = .Q_h_b_Anteil_WE.November * Effizienz Else .Q_h_f_BW_WE.November = 0
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then .Q_h_f_BW_WE.Dezember = .Q_h_b_Anteil_WE.Dezember * Effizienz Else .Q_h_f_BW_WE.Dezember = 0
                        ' As above, Jahr comes last so that it reflects the new monthly WE values.
                        .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)
                End Select

                ' Runs after Q_h_f_BW, which depends only on Q_h_b_Anteil, so replacing these
                ' records cannot change it. It leaves no ce, d, s, sol or g values from an earlier
                ' calculation for this usage. Q_h_outg is not among the replaced records.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_h_ce_Normal = Nullnummer(0)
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
                        ' WE counterpart; the _Normal records keep their values.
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
            Throw
        End Try
    End Sub

#End Region

End Class
