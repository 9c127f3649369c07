Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_3_2018

#Region "Anlagenberechnung"
    ''' <summary>
    ''' Runs the ventilation and air conditioning balance for one usage case of DLL_Zone. Call it
    ''' once with VarNutzung.Nutz and once with VarNutzung.WE. Each call writes only the Normal or
    ''' the WE half of the results. The exception is an absent heating coil, cooling coil or
    ''' humidifier: those branches reset both halves to zero on every call, whichever usage is
    ''' passed. Results are written straight into DLL_Zone, so nothing is returned.
    ''' </summary>
    Public Sub Anlagenberechnung(ByVal Nutzung As VarNutzung)

        ' Daily operating hours of the air handling unit for the chosen usage. The value feeds
        ' three things: the fan auxiliary energy (hours × days), the h/12 scaling of the table
        ' values, and the usage polynomials f_nutz_h and f_nutz_c, which are centred on 12 hours.
        Dim h_t_RLT_a As Single
        ' The unit number is held as a Single, yet it is the key for both table lookups and is
        ' compared exactly with 47 and 48, so the mapping must return whole numbers. The local
        ' shares its name with the mapping member, which is why the call below is written with Me.
        Dim Anlagennummer As Single
        ' Only assigned in the Select below. The weekend count is derived from the normal count
        ' rather than read from the weekend profile.
        Dim Jaehrliche_Nutzungstage As Single

        ' Every failure inside the block is caught below and only shown in a message box. The
        ' method then returns normally, so DLL_Zone keeps the fields written before the failure
        ' and the old values of all later fields.
        Try
            ' Inside the With block a leading dot means DLL_Zone. DLL_Zone_Ergebnisse is a
            ' separate object outside the With, so every result line names it in full. Some input
            ' lines also spell out DLL_Zone even though the dot form would reach the same object.
            With DLL_Zone

                ' The unit number is derived from the unit type, humidity requirement, humidifier
                ' type, heat recovery type and size, and the four presence flags. It is the key
                ' for both lookup tables, and it is compared with 47 and 48 further down, so those
                ' exact values must come out of this mapping.
                Anlagennummer = Me.Anlagennummer(.Luftaufbereitung.RLT_Anlagentyp, .Luftaufbereitung.Feuchteanforderung, .Luftaufbereitung.Befeuchter_Typ, .Luftaufbereitung.WRG_Typ, .Luftaufbereitung.WRG_Groesse, .Luftaufbereitung.Waermerueckgewinnung_vorhanden, .Luftaufbereitung.Befeuchter_vorhanden, .Luftaufbereitung.Heizregister_vorhanden, .Luftaufbereitung.Kuehlregister_vorhanden)

                ' A VarNutzung value other than Nutz or WE matches no case here or in any later
                ' Select. In that case h_t_RLT_a and Jaehrliche_Nutzungstage stay 0 and none of
                ' the per-usage results are written.
                Select Case Nutzung
                    ' With equal start and end, h_t_RLT_a is 0, so the auxiliary energy and every
                    ' demand scaled by h/12 come out as zero for this usage. A span such as 6 to
                    ' 18 gives exactly 12 hours, where every usage factor below is 1.
                    Case VarNutzung.Nutz
                        ' Operating hours come from the normal profile's daily start and end time
                        ' for the air handling unit.
                        h_t_RLT_a = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                        Jaehrliche_Nutzungstage = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                    ' Weekend hours come from the weekend profile's own start and end, so the two
                    ' usages can have different daily hours. For example, 8 to 14 gives 6 hours,
                    ' and h/12 = 0.5 then halves every weekend demand before the usage factors
                    ' apply.
                    Case VarNutzung.WE
                        h_t_RLT_a = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                        ' Weekend days are the rest of a 365-day year. For example, 250 normal
                        ' days give 115 weekend days. A normal count above 365 would make this
                        ' negative.
                        Jaehrliche_Nutzungstage = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                End Select

                ' Both tables are looked up by the unit number. Tabelle_A supplies the monthly
                ' specific heating, cooling and steam values together with their slopes for the
                ' air change correction below.
                Dim Tabelle_A As VarTabelle_A_Teil3 = Me.Tabelle_A(Anlagennummer)
                Dim Tabelle_B As VarTabelle_B_Teil3 = Me.Tabelle_B(Anlagennummer)

                ' This second Select on the usage only stores the tables just looked up. Each
                ' Luftaufbereitung_*_Werte half therefore holds the tables for the unit number
                ' computed in the latest call of that usage.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The tables are stored here, before the air change correction further
                        ' down adjusts Waerme_qH and Kaelte_qc on the local Tabelle_A.
                        .Luftaufbereitung_Normal_Werte.Tabelle_A = Tabelle_A
                        ' The normal half receives tables on Nutz calls only, so after a Nutz call
                        ' the weekend half still holds whatever the last WE call stored.
                        .Luftaufbereitung_Normal_Werte.Tabelle_B = Tabelle_B
                    Case VarNutzung.WE
                        .Luftaufbereitung_WE_Werte.Tabelle_A = Tabelle_A
                        .Luftaufbereitung_WE_Werte.Tabelle_B = Tabelle_B
                End Select

                '##########################################################################################################################
                'Hilfsenergiebedarf Zuluftventilator/en

                Dim PV_ZUL As New VarErgebnisse
                ' Both fan records are built locally and copied into DLL_Zone_Ergebnisse only
                ' after the 47 and 48 overrides, so the stored powers already include those
                ' overrides.
                Dim PV_ABL As New VarErgebnisse



                ' Both fan powers start at zero in every month. An absent fan therefore
                ' contributes nothing to the auxiliary energy, and a fan with no matching usage
                ' case keeps zeros.
                PV_ZUL = Me.Nullnummer(0)
                PV_ABL = Me.Nullnummer(0)

                ' Supply fan power is first derived from the total pressure loss. If a measured
                ' power input is flagged, the block after the Select overwrites every month again.
                If .Luftaufbereitung.Zuluftventilator_vorhanden = True Then

                    ' Only the airflow changes with the usage. Pressure loss and efficiency come
                    ' from the shared Luftaufbereitung settings, so both usages see the same fan
                    ' characteristic.
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' Fan power per month from the airflow V_mech_b and the pressure data.
                            ' Example: airflow 3600, pressure loss 800 and efficiency 0.6 give
                            ' 3600 × 800 / 0.6 / 3600 ≈ 1333.3. With an efficiency of 0 the
                            ' Single arithmetic gives Infinity or NaN instead of throwing. That
                            ' value then runs through every sum built from PV_ZUL.
                            PV_ZUL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            ' The division runs left to right: airflow times pressure loss, then
                            ' divided by the efficiency, then by 3600. For February, an airflow of
                            ' 1800 with pressure loss 800 and efficiency 0.6 gives 1800 × 800 /
                            ' 0.6 / 3600 ≈ 666.7, half of the 3600 case.
                            PV_ZUL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            ' Each month repeats the same formula with that month's airflow, so
                            ' fan power scales linearly with V_mech_b. A June airflow of 0 gives 0
                            ' power, and June's auxiliary energy then comes only from the exhaust
                            ' fan.
                            PV_ZUL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            ' August example: airflow 4000, pressure loss 800 and efficiency 0.6
                            ' give 4000 × 800 / 0.6 / 3600 ≈ 1481.5.
                            PV_ZUL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            ' December closes the twelve pressure-based assignments. No Jahr value
                            ' is computed for PV_ZUL in this method; the yearly sum is only formed
                            ' for the auxiliary energy built from it.
                            PV_ZUL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600


                        ' Same pressure-based formula as the normal case, but with the weekend
                        ' airflow from Luftaufbereitung_WE_Werte.
                        Case VarNutzung.WE

                            ' The weekend formula reads Luftaufbereitung_WE_Werte.V_mech_b. For
                            ' example, a weekend January airflow of 1800 with pressure loss 800
                            ' and efficiency 0.6 gives about 666.7, half the normal value at 3600.
                            PV_ZUL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            ' A weekend airflow of 0 in a month gives zero supply fan power for
                            ' that month, so the weekend auxiliary energy there depends only on
                            ' the exhaust fan.
                            PV_ZUL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600
                            PV_ZUL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / .Luftaufbereitung.Gesamtwirkungsgrad_Zuluft / 3600

                    End Select

                    ' A given power input replaces the pressure-based value for all twelve months.
                    ' Because of this, the order matters: this block must stay after the
                    ' pressure-based one.
                    If .Luftaufbereitung.Leistungsaufnahme_Zuluft_vorhanden = True Then
                        ' This Select runs only when the power input flag is set. Without the
                        ' flag, the pressure-based values above remain in PV_ZUL.
                        Select Case Nutzung
                            Case VarNutzung.Nutz

                                ' Power per month is airflow × Leistungsaufnahme × 1000 / 3600.
                                ' Example: airflow 3600 and Leistungsaufnahme 0.5 give 3600 × 0.5
                                ' × 1000 / 3600 = 500.
                                PV_ZUL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                ' The factor in parentheses does not depend on the month, so every
                                ' month is its airflow times the same constant. For example,
                                ' Leistungsaufnahme 0.45 gives 0.45 × 1000 / 3600 = 0.125, and a
                                ' February airflow of 2000 then gives 250.
                                PV_ZUL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                ' Unlike the pressure-based formula, no efficiency enters here.
                                ' Once the power input flag is set, a zero efficiency in the
                                ' settings no longer reaches PV_ZUL, because every month is
                                ' overwritten.
                                PV_ZUL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                ' August example: airflow 4000 with Leistungsaufnahme 0.5 gives
                                ' 4000 × 500 / 3600 ≈ 555.6. This replaces the pressure-based
                                ' 1481.5 that the same airflow gave above with pressure loss 800
                                ' and efficiency 0.6.
                                PV_ZUL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)

                            ' The weekend override uses the same Leistungsaufnahme_Zuluft as the
                            ' normal case, and only the airflow changes. A weekend airflow of 1800
                            ' with 0.5 gives 1800 × 0.5 × 1000 / 3600 = 250.
                            Case VarNutzung.WE

                                PV_ZUL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)

                        End Select
                    End If
                Else
                    ' Without a supply fan, PV_ZUL is set to zero again. It already held zeros
                    ' from the initialisation above, so every month ends at zero and neither the
                    ' pressure data nor the power input flag is read.
                    PV_ZUL = Me.Nullnummer(0)
                End If

                ' Unit number 47 always gets zero supply fan power, even if the supply fan flag
                ' and a power input are set. This check must come after the fan branches so that
                ' it overrides them.
                If Anlagennummer = 47 Then
                    ' The exact comparison of the Single unit number with 47 matches only a whole
                    ' 47. The check does not depend on the usage, so on both the Nutz and the WE
                    ' call the supply fan power is zero for this unit.
                    PV_ZUL = Me.Nullnummer(0)
                End If

                ' Exhaust fan power follows the same two-step rule as the supply fan. The
                ' pressure-based value comes first, and a flagged power input overwrites it.
                If .Luftaufbereitung.Abluftventilator_vorhanden = True Then
                    ' The exhaust side reads its own pressure loss and efficiency, but it uses the
                    ' same V_mech_b as the supply fan; no other airflow is read for the exhaust
                    ' fan.
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' Example: airflow 3600, exhaust pressure loss 500 and efficiency 0.5
                            ' give 1000 per month. An efficiency of 0 gives Infinity or NaN, not an
                            ' exception.
                            PV_ABL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            ' February example: airflow 1800, exhaust pressure loss 500 and
                            ' efficiency 0.5 give 1800 × 500 / 0.5 / 3600 = 500.
                            PV_ABL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            ' June example: airflow 2400, exhaust pressure loss 600 and efficiency
                            ' 0.4 give 2400 × 600 / 0.4 / 3600 = 1000.
                            PV_ABL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            ' Each month is independent. A month with airflow 0 contributes no
                            ' exhaust power, whatever the pressure loss.
                            PV_ABL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600

                        ' The weekend exhaust power uses the weekend airflow with the same exhaust
                        ' pressure loss and efficiency as the normal case.
                        Case VarNutzung.WE

                            PV_ABL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600
                            PV_ABL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Abluft / .Luftaufbereitung.Gesamtwirkungsgrad_Abluft / 3600

                    End Select

                    ' A given exhaust power input overwrites the pressure-based exhaust value in
                    ' every month.
                    If .Luftaufbereitung.Leistungsaufnahme_Abluft_vorhanden = True Then
                        ' The exhaust override follows the supply override pattern and replaces
                        ' all twelve months whenever Leistungsaufnahme_Abluft_vorhanden is set.
                        Select Case Nutzung
                            Case VarNutzung.Nutz

                                ' Example: airflow 3600 and Leistungsaufnahme_Abluft 0.3 give 3600
                                ' × 0.3 × 1000 / 3600 = 300. No efficiency is read, so a zero
                                ' exhaust efficiency no longer reaches PV_ABL once this flag is
                                ' set.
                                PV_ABL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                ' August exhaust override: airflow 4000 with 0.3 gives 4000 × 300
                                ' / 3600 ≈ 333.3.
                                PV_ABL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)

                            ' The weekend exhaust override is the weekend airflow times the same
                            ' Leistungsaufnahme_Abluft factor. For 1200 and 0.3 the result is 1200
                            ' × 300 / 3600 = 100.
                            Case VarNutzung.WE

                                PV_ABL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)

                        End Select
                    End If
                Else
                    ' Without an exhaust fan, PV_ABL stays zero in every month, matching its
                    ' initial value. The auxiliary energy then comes from the supply fan alone.
                    PV_ABL = Me.Nullnummer(0)
                End If

                ' Unit number 48 always gets zero exhaust fan power, whatever the flags say. Like
                ' the check for 47, this must run after the exhaust branches.
                If Anlagennummer = 48 Then
                    ' As with 47, the comparison is exact and applies on both usage calls. A unit
                    ' number of 47 zeroes only the supply side, and 48 zeroes only the exhaust
                    ' side.
                    PV_ABL = Me.Nullnummer(0)
                End If


                ' Fan powers are kept per usage. The auxiliary energy then uses the full calendar
                ' day count of each month, scaled by the zone's balance share for that usage.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The records are stored before the auxiliary energy because the formulas
                        ' below read the stored PV_ZUL_Normal and PV_ABL_Normal, not the locals.
                        ' Moving this assignment after them would compute with the values stored
                        ' by an earlier call.
                        DLL_Zone_Ergebnisse.PV_ZUL_Normal = PV_ZUL
                        DLL_Zone_Ergebnisse.PV_ABL_Normal = PV_ABL


                        ' Auxiliary energy = (supply + exhaust power) × daily hours × days in
                        ' month / 1000 × balance share. Example: 1000 + 500, 12 hours, 31 days and
                        ' share 0.7 give 1500 × 12 × 31 / 1000 × 0.7 = 390.6.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Januar = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Januar + DLL_Zone_Ergebnisse.PV_ABL_Normal.Januar) * h_t_RLT_a * Konstante.Anzahl_Tage.Januar / 1000 * DLL_Zone.Bilanzanteil_Normal
                        ' February uses its own entry in Konstante.Anzahl_Tage. With a combined
                        ' power of 1500, 12 hours, a table value of 28 days and share 0.7, the
                        ' result is 1500 × 12 × 28 / 1000 × 0.7 = 352.8.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Februar = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Februar + DLL_Zone_Ergebnisse.PV_ABL_Normal.Februar) * h_t_RLT_a * Konstante.Anzahl_Tage.Februar / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Maerz = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Maerz + DLL_Zone_Ergebnisse.PV_ABL_Normal.Maerz) * h_t_RLT_a * Konstante.Anzahl_Tage.Maerz / 1000 * DLL_Zone.Bilanzanteil_Normal
                        ' April example for unit 47: the supply power is zero, so only the exhaust
                        ' term counts. An exhaust power of 500, 12 hours, 30 days and share 1 give
                        ' 500 × 12 × 30 / 1000 = 180.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.April = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.April + DLL_Zone_Ergebnisse.PV_ABL_Normal.April) * h_t_RLT_a * Konstante.Anzahl_Tage.April / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Mai = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Mai + DLL_Zone_Ergebnisse.PV_ABL_Normal.Mai) * h_t_RLT_a * Konstante.Anzahl_Tage.Mai / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Juni = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Juni + DLL_Zone_Ergebnisse.PV_ABL_Normal.Juni) * h_t_RLT_a * Konstante.Anzahl_Tage.Juni / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Juli = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Juli + DLL_Zone_Ergebnisse.PV_ABL_Normal.Juli) * h_t_RLT_a * Konstante.Anzahl_Tage.Juli / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.August = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.August + DLL_Zone_Ergebnisse.PV_ABL_Normal.August) * h_t_RLT_a * Konstante.Anzahl_Tage.August / 1000 * DLL_Zone.Bilanzanteil_Normal
                        ' September example: supply 600 plus exhaust 0, 10 hours, 30 days and
                        ' share 1 give 600 × 10 × 30 / 1000 = 180.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.September = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.September + DLL_Zone_Ergebnisse.PV_ABL_Normal.September) * h_t_RLT_a * Konstante.Anzahl_Tage.September / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Oktober = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Oktober + DLL_Zone_Ergebnisse.PV_ABL_Normal.Oktober) * h_t_RLT_a * Konstante.Anzahl_Tage.Oktober / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.November = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.November + DLL_Zone_Ergebnisse.PV_ABL_Normal.November) * h_t_RLT_a * Konstante.Anzahl_Tage.November / 1000 * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Dezember = (DLL_Zone_Ergebnisse.PV_ZUL_Normal.Dezember + DLL_Zone_Ergebnisse.PV_ABL_Normal.Dezember) * h_t_RLT_a * Konstante.Anzahl_Tage.Dezember / 1000 * DLL_Zone.Bilanzanteil_Normal
                        ' The yearly value is summed from the twelve months. It must stay after
                        ' all monthly assignments.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal)

                    ' The WE case also stores the weekend fan records first, because the formulas
                    ' below read PV_ZUL_WE and PV_ABL_WE from DLL_Zone_Ergebnisse.
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.PV_ZUL_WE = PV_ZUL
                        DLL_Zone_Ergebnisse.PV_ABL_WE = PV_ABL

                        ' Weekend auxiliary energy uses the same calendar day counts as the normal
                        ' case. It differs only through the weekend hours and Bilanzanteil_WE.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Januar = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Januar + DLL_Zone_Ergebnisse.PV_ABL_WE.Januar) * h_t_RLT_a * Konstante.Anzahl_Tage.Januar / 1000 * DLL_Zone.Bilanzanteil_WE
                        ' Example: a combined weekend power of 1000, 6 hours, 28 days and
                        ' Bilanzanteil_WE 0.3 give 1000 × 6 × 28 / 1000 × 0.3 = 50.4.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Februar = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Februar + DLL_Zone_Ergebnisse.PV_ABL_WE.Februar) * h_t_RLT_a * Konstante.Anzahl_Tage.Februar / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Maerz = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Maerz + DLL_Zone_Ergebnisse.PV_ABL_WE.Maerz) * h_t_RLT_a * Konstante.Anzahl_Tage.Maerz / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.April = (DLL_Zone_Ergebnisse.PV_ZUL_WE.April + DLL_Zone_Ergebnisse.PV_ABL_WE.April) * h_t_RLT_a * Konstante.Anzahl_Tage.April / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Mai = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Mai + DLL_Zone_Ergebnisse.PV_ABL_WE.Mai) * h_t_RLT_a * Konstante.Anzahl_Tage.Mai / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Juni = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Juni + DLL_Zone_Ergebnisse.PV_ABL_WE.Juni) * h_t_RLT_a * Konstante.Anzahl_Tage.Juni / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Juli = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Juli + DLL_Zone_Ergebnisse.PV_ABL_WE.Juli) * h_t_RLT_a * Konstante.Anzahl_Tage.Juli / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.August = (DLL_Zone_Ergebnisse.PV_ZUL_WE.August + DLL_Zone_Ergebnisse.PV_ABL_WE.August) * h_t_RLT_a * Konstante.Anzahl_Tage.August / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.September = (DLL_Zone_Ergebnisse.PV_ZUL_WE.September + DLL_Zone_Ergebnisse.PV_ABL_WE.September) * h_t_RLT_a * Konstante.Anzahl_Tage.September / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Oktober = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Oktober + DLL_Zone_Ergebnisse.PV_ABL_WE.Oktober) * h_t_RLT_a * Konstante.Anzahl_Tage.Oktober / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.November = (DLL_Zone_Ergebnisse.PV_ZUL_WE.November + DLL_Zone_Ergebnisse.PV_ABL_WE.November) * h_t_RLT_a * Konstante.Anzahl_Tage.November / 1000 * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Dezember = (DLL_Zone_Ergebnisse.PV_ZUL_WE.Dezember + DLL_Zone_Ergebnisse.PV_ABL_WE.Dezember) * h_t_RLT_a * Konstante.Anzahl_Tage.Dezember / 1000 * DLL_Zone.Bilanzanteil_WE
                        ' The weekend yearly value is likewise formed only after all twelve months
                        ' are set, and only from the weekend record.
                        DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE)


                End Select

                '##########################################################################################################################
                'Heizung
                Dim Q_v_f_BW_aux As VarErgebnisse
                ' Factors for the fan auxiliary energy. Index 10 of Primaerenergiefaktor is used
                ' here whatever the zone's heating, cooling or humidifier energy carriers are.
                Dim PEF_f_HS_Hu As Single
                ' f_PE_nren multiplies every primary energy value in this method, and PEF_f_HS_Hu
                ' divides it. Their ratio is therefore the effective conversion from final to
                ' primary energy for whichever carrier is loaded at the time.
                Dim f_PE_nren As Single
                ' These two variables are reused later for the heating, cooling and steam
                ' carriers. The auxiliary conversions below must therefore run before those
                ' reassignments.
                PEF_f_HS_Hu = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                f_PE_nren = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                ' The _HW conversion is written only for this call's usage. The other usage keeps
                ' the _HW record from its own call.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The auxiliary final energy is converted with Faktor_fHS_HI into a second
                        ' record, the _HW one. The _BW record stays as it is and is the one used
                        ' for primary energy.
                        DLL_Zone_Ergebnisse.Q_v_f_HW_aux_Normal = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal, PEF_f_HS_Hu)
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_v_f_HW_aux_WE = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE, PEF_f_HS_Hu)
                End Select
                ' This block reads the _BW auxiliary records written just above, so it must stay
                ' after the auxiliary energy Select.
                Select Case Nutzung
                    Case VarNutzung.Nutz

                        ' Primary energy = final energy × f_PE_nren / PEF_f_HS_Hu. Example: 390.6
                        ' with factors 1.8 and 1.0 gives 703.08. A factor PEF_f_HS_Hu of 0 gives
                        ' Infinity or NaN, not an exception.
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Januar * (f_PE_nren / PEF_f_HS_Hu)
                        ' The ratio in parentheses is the same for all months, so each month is
                        ' scaled by one constant. February 352.8 with factors 1.8 and 1.0 gives
                        ' 635.04.
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Februar * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.April * (f_PE_nren / PEF_f_HS_Hu)
                        ' A month with zero auxiliary energy gives zero primary energy only while
                        ' the ratio is finite. If PEF_f_HS_Hu is 0, the ratio is Infinity, and 0 ×
                        ' Infinity gives NaN.
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Mai * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Juni * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Juli * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.August * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.September * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.November * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                        ' The yearly primary energy is summed from the converted months rather
                        ' than converted from the yearly final energy. With one ratio for all
                        ' months, both ways give the same total up to Single rounding.
                        DLL_Zone_Ergebnisse.Q_v_p_aux_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_v_p_aux_Normal)
                    Case VarNutzung.WE

                        ' Weekend primary energy uses the same index 10 factors as the normal
                        ' case. Example: 50.4 with factors 1.8 and 1.0 gives 90.72.
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Januar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Januar * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Februar = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Februar * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Maerz = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.April = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.April * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Mai = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Mai * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Juni = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Juni * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Juli = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Juli * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.August = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.August * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.September = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.September * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Oktober = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.November = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.November * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Dezember = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                        DLL_Zone_Ergebnisse.Q_v_p_aux_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_v_p_aux_WE)
                End Select

                ' Both airflows are only read here. V_mech_b and v_V_mech in the usage's
                ' Luftaufbereitung_*_Werte must be filled before this method runs, or every demand
                ' below uses their current contents.
                Dim V_mech_b As VarErgebnisse
                ' v_V_mech_begrenzt feeds only the table correction below. The airflow that scales
                ' the energies is V_mech_b, which is never clamped in this method.
                Dim v_V_mech_begrenzt As VarErgebnisse

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' V_mech_b is read from the same Luftaufbereitung_*_Werte record as the
                        ' fan power above, so the fans and the coil energies rest on one airflow
                        ' per month.
                        V_mech_b = .Luftaufbereitung_Normal_Werte.V_mech_b
                        Q_v_f_BW_aux = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal
                        v_V_mech_begrenzt = .Luftaufbereitung_Normal_Werte.v_V_mech
                    ' For WE, all three values come from the weekend records. The unit number and
                    ' the tables are still the ones looked up at the start of this call.
                    Case VarNutzung.WE
                        V_mech_b = .Luftaufbereitung_WE_Werte.V_mech_b
                        Q_v_f_BW_aux = DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE
                        v_V_mech_begrenzt = .Luftaufbereitung_WE_Werte.v_V_mech
                End Select

                ' The air change value used for the table correction is held within 14 to 22.
                ' Lower values are raised to 14, and higher values are cut to 22.
                If v_V_mech_begrenzt.Januar < 14 Then v_V_mech_begrenzt.Januar = 14
                ' Each month is clamped independently. If January holds 12 and February 16,
                ' January is raised to 14 while February stays at 16, so the two months get
                ' different corrections below.
                If v_V_mech_begrenzt.Februar < 14 Then v_V_mech_begrenzt.Februar = 14
                If v_V_mech_begrenzt.Maerz < 14 Then v_V_mech_begrenzt.Maerz = 14
                If v_V_mech_begrenzt.April < 14 Then v_V_mech_begrenzt.April = 14
                If v_V_mech_begrenzt.Mai < 14 Then v_V_mech_begrenzt.Mai = 14
                If v_V_mech_begrenzt.Juni < 14 Then v_V_mech_begrenzt.Juni = 14
                If v_V_mech_begrenzt.Juli < 14 Then v_V_mech_begrenzt.Juli = 14
                If v_V_mech_begrenzt.August < 14 Then v_V_mech_begrenzt.August = 14
                If v_V_mech_begrenzt.September < 14 Then v_V_mech_begrenzt.September = 14
                If v_V_mech_begrenzt.Oktober < 14 Then v_V_mech_begrenzt.Oktober = 14
                If v_V_mech_begrenzt.November < 14 Then v_V_mech_begrenzt.November = 14
                If v_V_mech_begrenzt.Dezember < 14 Then v_V_mech_begrenzt.Dezember = 14
                ' Because 14 is below 22, the order of the lower and upper clamps does not change
                ' the result. For example, 10 becomes 14 and 25 becomes 22.
                If v_V_mech_begrenzt.Januar > 22 Then v_V_mech_begrenzt.Januar = 22
                ' For any finite value, every month now lies in 14 to 22, so the offset (v − 18)
                ' used below is always between −4 and +4.
                If v_V_mech_begrenzt.Februar > 22 Then v_V_mech_begrenzt.Februar = 22
                If v_V_mech_begrenzt.Maerz > 22 Then v_V_mech_begrenzt.Maerz = 22
                If v_V_mech_begrenzt.April > 22 Then v_V_mech_begrenzt.April = 22
                If v_V_mech_begrenzt.Mai > 22 Then v_V_mech_begrenzt.Mai = 22
                If v_V_mech_begrenzt.Juni > 22 Then v_V_mech_begrenzt.Juni = 22
                If v_V_mech_begrenzt.Juli > 22 Then v_V_mech_begrenzt.Juli = 22
                If v_V_mech_begrenzt.August > 22 Then v_V_mech_begrenzt.August = 22
                If v_V_mech_begrenzt.September > 22 Then v_V_mech_begrenzt.September = 22
                If v_V_mech_begrenzt.Oktober > 22 Then v_V_mech_begrenzt.Oktober = 22
                If v_V_mech_begrenzt.November > 22 Then v_V_mech_begrenzt.November = 22
                If v_V_mech_begrenzt.Dezember > 22 Then v_V_mech_begrenzt.Dezember = 22

                ' Each month's specific heating and cooling value is corrected linearly around an
                ' air change of 18. Values below 18 use the _u slopes and values above 18 use the
                ' _o slopes. Example: at 16 with qH 20 and slope 1.5 the result is 20 + 1.5 × (16
                ' − 18) = 17. At 22 with slope 0.8 it is 20 + 0.8 × 4 = 23.2.
                Select Case v_V_mech_begrenzt.Januar
                    ' Exactly 18 keeps the table value. The offset would be zero here anyway, so
                    ' either slope would give the same result.
                    Case 18
                        Tabelle_A.Waerme_qH.Januar = Tabelle_A.Waerme_qH.Januar
                        Tabelle_A.Kaelte_qc.Januar = Tabelle_A.Kaelte_qc.Januar
                    ' The factor (v − 18) is negative in this branch. A positive _u slope
                    ' therefore lowers the demand.
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Januar = Tabelle_A.Waerme_qH.Januar + Tabelle_A.Waerme_gH_u.Januar * (v_V_mech_begrenzt.Januar - 18)
                        Tabelle_A.Kaelte_qc.Januar = Tabelle_A.Kaelte_qc.Januar + Tabelle_A.Kaelte_gc_u.Januar * (v_V_mech_begrenzt.Januar - 18)
                    ' Above 18 the offset is positive, so a positive _o slope raises the demand.
                    ' At the 22 clamp the offset reaches its maximum of 4.
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Januar = Tabelle_A.Waerme_qH.Januar + Tabelle_A.Waerme_gH_o.Januar * (v_V_mech_begrenzt.Januar - 18)
                        Tabelle_A.Kaelte_qc.Januar = Tabelle_A.Kaelte_qc.Januar + Tabelle_A.Kaelte_gc_o.Januar * (v_V_mech_begrenzt.Januar - 18)
                End Select

                ' February repeats the January rule with February's own slopes. Because the slopes
                ' are read per month, the same air change can shift different months by different
                ' amounts.
                Select Case v_V_mech_begrenzt.Februar
                    Case 18
                        Tabelle_A.Waerme_qH.Februar = Tabelle_A.Waerme_qH.Februar
                        Tabelle_A.Kaelte_qc.Februar = Tabelle_A.Kaelte_qc.Februar
                    ' Example: February at 14, the lowest possible value, with qc 8 and
                    ' Kaelte_gc_u 0.5 gives 8 + 0.5 × (14 − 18) = 6.
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Februar = Tabelle_A.Waerme_qH.Februar + Tabelle_A.Waerme_gH_u.Februar * (v_V_mech_begrenzt.Februar - 18)
                        Tabelle_A.Kaelte_qc.Februar = Tabelle_A.Kaelte_qc.Februar + Tabelle_A.Kaelte_gc_u.Februar * (v_V_mech_begrenzt.Februar - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Februar = Tabelle_A.Waerme_qH.Februar + Tabelle_A.Waerme_gH_o.Februar * (v_V_mech_begrenzt.Februar - 18)
                        Tabelle_A.Kaelte_qc.Februar = Tabelle_A.Kaelte_qc.Februar + Tabelle_A.Kaelte_gc_o.Februar * (v_V_mech_begrenzt.Februar - 18)
                End Select

                ' The correction overwrites Waerme_qH and Kaelte_qc in the local Tabelle_A in
                ' place. The uncorrected values are therefore gone for the rest of the call, and
                ' running the correction a second time would apply it twice.
                Select Case v_V_mech_begrenzt.Maerz
                    Case 18
                        Tabelle_A.Waerme_qH.Maerz = Tabelle_A.Waerme_qH.Maerz
                        Tabelle_A.Kaelte_qc.Maerz = Tabelle_A.Kaelte_qc.Maerz
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Maerz = Tabelle_A.Waerme_qH.Maerz + Tabelle_A.Waerme_gH_u.Maerz * (v_V_mech_begrenzt.Maerz - 18)
                        Tabelle_A.Kaelte_qc.Maerz = Tabelle_A.Kaelte_qc.Maerz + Tabelle_A.Kaelte_gc_u.Maerz * (v_V_mech_begrenzt.Maerz - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Maerz = Tabelle_A.Waerme_qH.Maerz + Tabelle_A.Waerme_gH_o.Maerz * (v_V_mech_begrenzt.Maerz - 18)
                        Tabelle_A.Kaelte_qc.Maerz = Tabelle_A.Kaelte_qc.Maerz + Tabelle_A.Kaelte_gc_o.Maerz * (v_V_mech_begrenzt.Maerz - 18)
                End Select

                ' Select Case on a Single matches Case 18 only for exactly 18.0. A value such as
                ' 17.9 takes the below-18 branch with an offset of −0.1.
                Select Case v_V_mech_begrenzt.April
                    Case 18
                        Tabelle_A.Waerme_qH.April = Tabelle_A.Waerme_qH.April
                        Tabelle_A.Kaelte_qc.April = Tabelle_A.Kaelte_qc.April
                    Case Is < 18
                        Tabelle_A.Waerme_qH.April = Tabelle_A.Waerme_qH.April + Tabelle_A.Waerme_gH_u.April * (v_V_mech_begrenzt.April - 18)
                        Tabelle_A.Kaelte_qc.April = Tabelle_A.Kaelte_qc.April + Tabelle_A.Kaelte_gc_u.April * (v_V_mech_begrenzt.April - 18)
                    ' Example: April at 20 with qH 15 and Waerme_gH_o 1.2 gives 15 + 1.2 × 2 =
                    ' 17.4. The cooling value uses its own Kaelte_gc_o slope.
                    Case Is > 18
                        Tabelle_A.Waerme_qH.April = Tabelle_A.Waerme_qH.April + Tabelle_A.Waerme_gH_o.April * (v_V_mech_begrenzt.April - 18)
                        Tabelle_A.Kaelte_qc.April = Tabelle_A.Kaelte_qc.April + Tabelle_A.Kaelte_gc_o.April * (v_V_mech_begrenzt.April - 18)
                End Select

                ' The heating and cooling values of a month always take the same branch, since
                ' both depend only on that month's clamped air change.
                Select Case v_V_mech_begrenzt.Mai
                    Case 18
                        Tabelle_A.Waerme_qH.Mai = Tabelle_A.Waerme_qH.Mai
                        Tabelle_A.Kaelte_qc.Mai = Tabelle_A.Kaelte_qc.Mai
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Mai = Tabelle_A.Waerme_qH.Mai + Tabelle_A.Waerme_gH_u.Mai * (v_V_mech_begrenzt.Mai - 18)
                        Tabelle_A.Kaelte_qc.Mai = Tabelle_A.Kaelte_qc.Mai + Tabelle_A.Kaelte_gc_u.Mai * (v_V_mech_begrenzt.Mai - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Mai = Tabelle_A.Waerme_qH.Mai + Tabelle_A.Waerme_gH_o.Mai * (v_V_mech_begrenzt.Mai - 18)
                        Tabelle_A.Kaelte_qc.Mai = Tabelle_A.Kaelte_qc.Mai + Tabelle_A.Kaelte_gc_o.Mai * (v_V_mech_begrenzt.Mai - 18)
                End Select

                ' A negative slope reverses the direction. June at 16 with qc 12 and Kaelte_gc_u
                ' −0.5 gives 12 + (−0.5) × (−2) = 13.
                Select Case v_V_mech_begrenzt.Juni
                    Case 18
                        Tabelle_A.Waerme_qH.Juni = Tabelle_A.Waerme_qH.Juni
                        Tabelle_A.Kaelte_qc.Juni = Tabelle_A.Kaelte_qc.Juni
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Juni = Tabelle_A.Waerme_qH.Juni + Tabelle_A.Waerme_gH_u.Juni * (v_V_mech_begrenzt.Juni - 18)
                        Tabelle_A.Kaelte_qc.Juni = Tabelle_A.Kaelte_qc.Juni + Tabelle_A.Kaelte_gc_u.Juni * (v_V_mech_begrenzt.Juni - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Juni = Tabelle_A.Waerme_qH.Juni + Tabelle_A.Waerme_gH_o.Juni * (v_V_mech_begrenzt.Juni - 18)
                        Tabelle_A.Kaelte_qc.Juni = Tabelle_A.Kaelte_qc.Juni + Tabelle_A.Kaelte_gc_o.Juni * (v_V_mech_begrenzt.Juni - 18)
                End Select

                ' If a month's air change is NaN, none of the three Cases matches and the table
                ' values stay uncorrected. The clamps above also leave NaN unchanged, because
                ' every comparison with NaN is false.
                Select Case v_V_mech_begrenzt.Juli
                    Case 18
                        Tabelle_A.Waerme_qH.Juli = Tabelle_A.Waerme_qH.Juli
                        Tabelle_A.Kaelte_qc.Juli = Tabelle_A.Kaelte_qc.Juli
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Juli = Tabelle_A.Waerme_qH.Juli + Tabelle_A.Waerme_gH_u.Juli * (v_V_mech_begrenzt.Juli - 18)
                        Tabelle_A.Kaelte_qc.Juli = Tabelle_A.Kaelte_qc.Juli + Tabelle_A.Kaelte_gc_u.Juli * (v_V_mech_begrenzt.Juli - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Juli = Tabelle_A.Waerme_qH.Juli + Tabelle_A.Waerme_gH_o.Juli * (v_V_mech_begrenzt.Juli - 18)
                        Tabelle_A.Kaelte_qc.Juli = Tabelle_A.Kaelte_qc.Juli + Tabelle_A.Kaelte_gc_o.Juli * (v_V_mech_begrenzt.Juli - 18)
                End Select

                Select Case v_V_mech_begrenzt.August
                    Case 18
                        Tabelle_A.Waerme_qH.August = Tabelle_A.Waerme_qH.August
                        Tabelle_A.Kaelte_qc.August = Tabelle_A.Kaelte_qc.August
                    Case Is < 18
                        Tabelle_A.Waerme_qH.August = Tabelle_A.Waerme_qH.August + Tabelle_A.Waerme_gH_u.August * (v_V_mech_begrenzt.August - 18)
                        Tabelle_A.Kaelte_qc.August = Tabelle_A.Kaelte_qc.August + Tabelle_A.Kaelte_gc_u.August * (v_V_mech_begrenzt.August - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.August = Tabelle_A.Waerme_qH.August + Tabelle_A.Waerme_gH_o.August * (v_V_mech_begrenzt.August - 18)
                        Tabelle_A.Kaelte_qc.August = Tabelle_A.Kaelte_qc.August + Tabelle_A.Kaelte_gc_o.August * (v_V_mech_begrenzt.August - 18)
                End Select

                ' September example at the upper bound: 22 with qH 5 and Waerme_gH_o 0.8 gives 5 +
                ' 0.8 × 4 = 8.2.
                Select Case v_V_mech_begrenzt.September
                    Case 18
                        Tabelle_A.Waerme_qH.September = Tabelle_A.Waerme_qH.September
                        Tabelle_A.Kaelte_qc.September = Tabelle_A.Kaelte_qc.September
                    Case Is < 18
                        Tabelle_A.Waerme_qH.September = Tabelle_A.Waerme_qH.September + Tabelle_A.Waerme_gH_u.September * (v_V_mech_begrenzt.September - 18)
                        Tabelle_A.Kaelte_qc.September = Tabelle_A.Kaelte_qc.September + Tabelle_A.Kaelte_gc_u.September * (v_V_mech_begrenzt.September - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.September = Tabelle_A.Waerme_qH.September + Tabelle_A.Waerme_gH_o.September * (v_V_mech_begrenzt.September - 18)
                        Tabelle_A.Kaelte_qc.September = Tabelle_A.Kaelte_qc.September + Tabelle_A.Kaelte_gc_o.September * (v_V_mech_begrenzt.September - 18)
                End Select

                Select Case v_V_mech_begrenzt.Oktober
                    Case 18
                        Tabelle_A.Waerme_qH.Oktober = Tabelle_A.Waerme_qH.Oktober
                        Tabelle_A.Kaelte_qc.Oktober = Tabelle_A.Kaelte_qc.Oktober
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Oktober = Tabelle_A.Waerme_qH.Oktober + Tabelle_A.Waerme_gH_u.Oktober * (v_V_mech_begrenzt.Oktober - 18)
                        Tabelle_A.Kaelte_qc.Oktober = Tabelle_A.Kaelte_qc.Oktober + Tabelle_A.Kaelte_gc_u.Oktober * (v_V_mech_begrenzt.Oktober - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Oktober = Tabelle_A.Waerme_qH.Oktober + Tabelle_A.Waerme_gH_o.Oktober * (v_V_mech_begrenzt.Oktober - 18)
                        Tabelle_A.Kaelte_qc.Oktober = Tabelle_A.Kaelte_qc.Oktober + Tabelle_A.Kaelte_gc_o.Oktober * (v_V_mech_begrenzt.Oktober - 18)
                End Select

                ' No lower bound is applied to the corrected values. qH 2 with slope 1 at 14 gives
                ' 2 + 1 × (−4) = −2, and that negative value passes straight into the demand
                ' below.
                Select Case v_V_mech_begrenzt.November
                    Case 18
                        Tabelle_A.Waerme_qH.November = Tabelle_A.Waerme_qH.November
                        Tabelle_A.Kaelte_qc.November = Tabelle_A.Kaelte_qc.November
                    Case Is < 18
                        Tabelle_A.Waerme_qH.November = Tabelle_A.Waerme_qH.November + Tabelle_A.Waerme_gH_u.November * (v_V_mech_begrenzt.November - 18)
                        Tabelle_A.Kaelte_qc.November = Tabelle_A.Kaelte_qc.November + Tabelle_A.Kaelte_gc_u.November * (v_V_mech_begrenzt.November - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.November = Tabelle_A.Waerme_qH.November + Tabelle_A.Waerme_gH_o.November * (v_V_mech_begrenzt.November - 18)
                        Tabelle_A.Kaelte_qc.November = Tabelle_A.Kaelte_qc.November + Tabelle_A.Kaelte_gc_o.November * (v_V_mech_begrenzt.November - 18)
                End Select

                ' December closes the twelve corrections. Everything after this point reads the
                ' corrected Waerme_qH and Kaelte_qc, so new code that needs the table values
                ' before correction must read them before the first month Select.
                Select Case v_V_mech_begrenzt.Dezember
                    Case 18
                        Tabelle_A.Waerme_qH.Dezember = Tabelle_A.Waerme_qH.Dezember
                        Tabelle_A.Kaelte_qc.Dezember = Tabelle_A.Kaelte_qc.Dezember
                    Case Is < 18
                        Tabelle_A.Waerme_qH.Dezember = Tabelle_A.Waerme_qH.Dezember + Tabelle_A.Waerme_gH_u.Dezember * (v_V_mech_begrenzt.Dezember - 18)
                        Tabelle_A.Kaelte_qc.Dezember = Tabelle_A.Kaelte_qc.Dezember + Tabelle_A.Kaelte_gc_u.Dezember * (v_V_mech_begrenzt.Dezember - 18)
                    Case Is > 18
                        Tabelle_A.Waerme_qH.Dezember = Tabelle_A.Waerme_qH.Dezember + Tabelle_A.Waerme_gH_o.Dezember * (v_V_mech_begrenzt.Dezember - 18)
                        Tabelle_A.Kaelte_qc.Dezember = Tabelle_A.Kaelte_qc.Dezember + Tabelle_A.Kaelte_gc_o.Dezember * (v_V_mech_begrenzt.Dezember - 18)
                End Select


                ' The heating usage factor is a cubic in (hours − 12) and equals exactly 1 at 12
                ' hours. Example: 16 hours give 1 + 0.025332 − 0.0043024 + 0.00044416 ≈ 1.0215.
                Dim f_nutz_h As Single = (1 + 0.006333 * (h_t_RLT_a - 12) - 0.0002689 * (h_t_RLT_a - 12) ^ 2 + 0.00000694 * (h_t_RLT_a - 12) ^ 3)
                ' The cooling factor stays 0 unless the humidity requirement below matches one of
                ' its listed values.
                Dim f_nutz_c As Single = 0
                ' The humidification factor is fixed at 1, so steam demand scales only with hours
                ' / 12 and the balance share.
                Dim f_nutz_m As Single = 1


                ' The humidity requirement selects one of two cubic curves for the cooling usage
                ' factor. Both curves equal 1 at 12 hours.
                Select Case .Luftaufbereitung.Feuchteanforderung
                    ' The powers use ^, which in Visual Basic works in Double. Each term is
                    ' therefore computed in Double, and the sum is narrowed to Single when it is
                    ' stored. At 8 hours this curve gives 1 + 0.06208 − 0.0129168 + 0.00083328 ≈
                    ' 1.0500, so shorter operation raises the cooling factor.
                    Case 1
                        ' For requirement 1, 16 hours give 1 − 0.06208 − 0.0129168 − 0.00083328 ≈
                        ' 0.9242.
                        f_nutz_c = (1 - 0.01552 * (h_t_RLT_a - 12) - 0.0008073 * (h_t_RLT_a - 12) ^ 2 - 0.00001302 * (h_t_RLT_a - 12) ^ 3)

                    ' At 8 hours this curve gives 1 + 0.022332 + 0.0034448 + 0.00422208 ≈ 1.0300,
                    ' a smaller rise than for requirement 1. The requirement values 0 and 2 share
                    ' this curve exactly.
                    Case 0, 2
                        ' For requirements 0 and 2, 16 hours give 1 − 0.022332 + 0.0034448 −
                        ' 0.00422208 ≈ 0.9769.
                        f_nutz_c = (1 - 0.005583 * (h_t_RLT_a - 12) + 0.0002153 * (h_t_RLT_a - 12) ^ 2 - 0.00006597 * (h_t_RLT_a - 12) ^ 3)

                    Case Else
                        ' Any other requirement value sets the cooling usage factor to 0. All
                        ' cooling demand, final energy and primary energy then come out as zero
                        ' even when a cooling coil is present.
                        f_nutz_c = 0
                End Select

                '############################################################################################################################

                'Heizung
                If .Luftaufbereitung.Heizregister_vorhanden = True Then

                    ' Each call writes only the heating records of its own usage. The other half
                    ' keeps whatever its own call, or the zeroing branch of any earlier call, left
                    ' there.
                    Select Case Nutzung
                        ' The heating chain per month runs specific demand, then supplied heat,
                        ' then transfer losses, then final energy. Each step reads the previous
                        ' one, so the order of the blocks must stay.
                        Case VarNutzung.Nutz

                            ' Specific heating demand = corrected qH × hours / 12 × f_nutz_h ×
                            ' balance share. Example: 20, 16 hours, 1.0215 and share 1 give 20 ×
                            ' 1.3333 × 1.0215 ≈ 27.24.
                            DLL_Zone_Ergebnisse.q_h_Normal.Januar = Tabelle_A.Waerme_qH.Januar * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            ' Unlike the auxiliary energy, no day count appears here. The monthly
                            ' size comes from the table value, the hours ratio and the usage
                            ' factor. At 8 hours the heating factor is 1 − 0.025332 − 0.0043024 −
                            ' 0.00044416 ≈ 0.9699, so qH 20 gives 20 × 0.6667 × 0.9699 ≈ 12.93.
                            DLL_Zone_Ergebnisse.q_h_Normal.Februar = Tabelle_A.Waerme_qH.Februar * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.Maerz = Tabelle_A.Waerme_qH.Maerz * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.April = Tabelle_A.Waerme_qH.April * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.Mai = Tabelle_A.Waerme_qH.Mai * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            ' Only the twelve months of q_h_Normal are assigned. Its Jahr field is
                            ' not set in this method, unlike the energy records that follow.
                            DLL_Zone_Ergebnisse.q_h_Normal.Juni = Tabelle_A.Waerme_qH.Juni * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.Juli = Tabelle_A.Waerme_qH.Juli * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.August = Tabelle_A.Waerme_qH.August * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.September = Tabelle_A.Waerme_qH.September * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.Oktober = Tabelle_A.Waerme_qH.Oktober * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.November = Tabelle_A.Waerme_qH.November * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_h_Normal.Dezember = Tabelle_A.Waerme_qH.Dezember * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_Normal


                            ' Heat supplied by the heating coil = specific demand × airflow /
                            ' 1000. Example: 27.24 × 3600 / 1000 ≈ 98.06.
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Januar = DLL_Zone_Ergebnisse.q_h_Normal.Januar * V_mech_b.Januar / 1000
                            ' The airflow is V_mech_b, not the clamped air change, so an airflow
                            ' of any size enters here directly. February 12.93 with airflow 2000
                            ' gives 25.86.
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Februar = DLL_Zone_Ergebnisse.q_h_Normal.Februar * V_mech_b.Februar / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Maerz = DLL_Zone_Ergebnisse.q_h_Normal.Maerz * V_mech_b.Maerz / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.April = DLL_Zone_Ergebnisse.q_h_Normal.April * V_mech_b.April / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Mai = DLL_Zone_Ergebnisse.q_h_Normal.Mai * V_mech_b.Mai / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Juni = DLL_Zone_Ergebnisse.q_h_Normal.Juni * V_mech_b.Juni / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Juli = DLL_Zone_Ergebnisse.q_h_Normal.Juli * V_mech_b.Juli / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.August = DLL_Zone_Ergebnisse.q_h_Normal.August * V_mech_b.August / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.September = DLL_Zone_Ergebnisse.q_h_Normal.September * V_mech_b.September / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Oktober = DLL_Zone_Ergebnisse.q_h_Normal.Oktober * V_mech_b.Oktober / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.November = DLL_Zone_Ergebnisse.q_h_Normal.November * V_mech_b.November / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Dezember = DLL_Zone_Ergebnisse.q_h_Normal.Dezember * V_mech_b.Dezember / 1000
                            ' The yearly supplied heat is formed before the transfer losses, which
                            ' are summed from their own months. The yearly loss therefore equals
                            ' the yearly supplied heat times (1 − efficiency), up to rounding.
                            DLL_Zone_Ergebnisse.Q_vh_b_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_b_Normal)

                            ' Transfer losses are the share of supplied heat not covered by the
                            ' transfer efficiency. Example: 0.95 gives 0.05 × 98.06 ≈ 4.90. An
                            ' efficiency above 1 makes this negative and lowers the final energy.
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Januar
                            ' The efficiency is one value for the whole year, so every month loses
                            ' the same fraction. With 0.95, February 25.86 gives 0.05 × 25.86 ≈
                            ' 1.29. An efficiency of exactly 1 gives zero losses.
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Februar
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Maerz
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.April
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Mai
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Juni
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Juli
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.August
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.September
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Oktober
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.November
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_Normal.Dezember
                            DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_ce_Normal)

                            ' Distribution losses are always zero here. They are still added below
                            ' so the final energy keeps the b + ce + d form.
                            DLL_Zone_Ergebnisse.Q_vh_d_Normal = Me.Nullnummer(0)
                            ' Final energy = supplied heat + transfer losses + distribution
                            ' losses. Example: 98.06 + 4.90 + 0 = 102.96.
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Januar = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Januar + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Januar + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Januar
                            ' Because the distribution losses are zero, final energy equals
                            ' supplied heat × (2 − efficiency). February 25.86 at 0.95 gives 25.86
                            ' × 1.05 ≈ 27.15.
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Februar = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Februar + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Februar + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Februar
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Maerz = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Maerz + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Maerz + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Maerz
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.April = DLL_Zone_Ergebnisse.Q_vh_b_Normal.April + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.April + DLL_Zone_Ergebnisse.Q_vh_d_Normal.April
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Mai = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Mai + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Mai + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Mai
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Juni = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Juni + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Juni + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Juni
                            ' July example: a corrected qH of 0 gives 0 supplied heat, 0 losses
                            ' and 0 final energy, so such a month drops out of the heating chain
                            ' without any extra check.
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Juli = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Juli + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Juli + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Juli
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.August = DLL_Zone_Ergebnisse.Q_vh_b_Normal.August + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.August + DLL_Zone_Ergebnisse.Q_vh_d_Normal.August
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.September = DLL_Zone_Ergebnisse.Q_vh_b_Normal.September + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.September + DLL_Zone_Ergebnisse.Q_vh_d_Normal.September
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Oktober = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Oktober + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Oktober + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Oktober
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.November = DLL_Zone_Ergebnisse.Q_vh_b_Normal.November + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.November + DLL_Zone_Ergebnisse.Q_vh_d_Normal.November
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Dezember = DLL_Zone_Ergebnisse.Q_vh_b_Normal.Dezember + DLL_Zone_Ergebnisse.Q_vh_ce_Normal.Dezember + DLL_Zone_Ergebnisse.Q_vh_d_Normal.Dezember
                            ' The yearly final energy is summed from its own months. The _HW
                            ' conversion and the primary energy further down read this record, so
                            ' it must be complete before the carrier factors are switched.
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal)

                        Case VarNutzung.WE
                            ' The weekend heating chain uses the same corrected table values,
                            ' hours and airflow as the normal case. The only difference is
                            ' Bilanzanteil_WE.
                            DLL_Zone_Ergebnisse.q_h_WE.Januar = Tabelle_A.Waerme_qH.Januar * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            ' Example: qH 20 at 6 weekend hours with Bilanzanteil_WE 0.3. Six
                            ' hours give f_nutz_h = 1 − 0.037998 − 0.0096804 − 0.00149904 ≈
                            ' 0.9508, so the result is 20 × 0.5 × 0.9508 × 0.3 ≈ 2.85.
                            DLL_Zone_Ergebnisse.q_h_WE.Februar = Tabelle_A.Waerme_qH.Februar * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.Maerz = Tabelle_A.Waerme_qH.Maerz * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            ' DLL_zone and DLL_Zone name the same member, because Visual Basic
                            ' identifiers are not case sensitive.
                            DLL_Zone_Ergebnisse.q_h_WE.April = Tabelle_A.Waerme_qH.April * (h_t_RLT_a / 12) * f_nutz_h * DLL_zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.Mai = Tabelle_A.Waerme_qH.Mai * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.Juni = Tabelle_A.Waerme_qH.Juni * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.Juli = Tabelle_A.Waerme_qH.Juli * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.August = Tabelle_A.Waerme_qH.August * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.September = Tabelle_A.Waerme_qH.September * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.Oktober = Tabelle_A.Waerme_qH.Oktober * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.November = Tabelle_A.Waerme_qH.November * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_h_WE.Dezember = Tabelle_A.Waerme_qH.Dezember * (h_t_RLT_a / 12) * f_nutz_h * DLL_Zone.Bilanzanteil_WE


                            ' Weekend supplied heat uses V_mech_b, which in this call is the
                            ' weekend airflow chosen above. Example: 2.85 × 1800 / 1000 ≈ 5.13.
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Januar = DLL_Zone_Ergebnisse.q_h_WE.Januar * V_mech_b.Januar / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Februar = DLL_Zone_Ergebnisse.q_h_WE.Februar * V_mech_b.Februar / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Maerz = DLL_Zone_Ergebnisse.q_h_WE.Maerz * V_mech_b.Maerz / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.April = DLL_Zone_Ergebnisse.q_h_WE.April * V_mech_b.April / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Mai = DLL_Zone_Ergebnisse.q_h_WE.Mai * V_mech_b.Mai / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Juni = DLL_Zone_Ergebnisse.q_h_WE.Juni * V_mech_b.Juni / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Juli = DLL_Zone_Ergebnisse.q_h_WE.Juli * V_mech_b.Juli / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.August = DLL_Zone_Ergebnisse.q_h_WE.August * V_mech_b.August / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.September = DLL_Zone_Ergebnisse.q_h_WE.September * V_mech_b.September / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Oktober = DLL_Zone_Ergebnisse.q_h_WE.Oktober * V_mech_b.Oktober / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.November = DLL_Zone_Ergebnisse.q_h_WE.November * V_mech_b.November / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Dezember = DLL_Zone_Ergebnisse.q_h_WE.Dezember * V_mech_b.Dezember / 1000
                            DLL_Zone_Ergebnisse.Q_vh_b_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_b_WE)

                            ' The weekend uses the same heating transfer efficiency as the normal
                            ' case. With 0.9, 5.13 gives 0.1 × 5.13 ≈ 0.51.
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Januar
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Februar
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Maerz
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.April
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Mai
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Juni
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Juli
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.August
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.September
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Oktober
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.November
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * DLL_Zone_Ergebnisse.Q_vh_b_WE.Dezember
                            DLL_Zone_Ergebnisse.Q_vh_ce_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_ce_WE)

                            ' On each weekend call with a heating coil, the weekend distribution
                            ' record is replaced with zeros, so the sum below always adds zero.
                            DLL_Zone_Ergebnisse.Q_vh_d_WE = Me.Nullnummer(0)
                            ' Weekend final energy example: 5.13 + 0.51 + 0 ≈ 5.64, which is the
                            ' supplied heat × (2 − 0.9).
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Januar = DLL_Zone_Ergebnisse.Q_vh_b_WE.Januar + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Januar + DLL_Zone_Ergebnisse.Q_vh_d_WE.Januar
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Februar = DLL_Zone_Ergebnisse.Q_vh_b_WE.Februar + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Februar + DLL_Zone_Ergebnisse.Q_vh_d_WE.Februar
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Maerz = DLL_Zone_Ergebnisse.Q_vh_b_WE.Maerz + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Maerz + DLL_Zone_Ergebnisse.Q_vh_d_WE.Maerz
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.April = DLL_Zone_Ergebnisse.Q_vh_b_WE.April + DLL_Zone_Ergebnisse.Q_vh_ce_WE.April + DLL_Zone_Ergebnisse.Q_vh_d_WE.April
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Mai = DLL_Zone_Ergebnisse.Q_vh_b_WE.Mai + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Mai + DLL_Zone_Ergebnisse.Q_vh_d_WE.Mai
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Juni = DLL_Zone_Ergebnisse.Q_vh_b_WE.Juni + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Juni + DLL_Zone_Ergebnisse.Q_vh_d_WE.Juni
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Juli = DLL_Zone_Ergebnisse.Q_vh_b_WE.Juli + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Juli + DLL_Zone_Ergebnisse.Q_vh_d_WE.Juli
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.August = DLL_Zone_Ergebnisse.Q_vh_b_WE.August + DLL_Zone_Ergebnisse.Q_vh_ce_WE.August + DLL_Zone_Ergebnisse.Q_vh_d_WE.August
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.September = DLL_Zone_Ergebnisse.Q_vh_b_WE.September + DLL_Zone_Ergebnisse.Q_vh_ce_WE.September + DLL_Zone_Ergebnisse.Q_vh_d_WE.September
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Oktober = DLL_Zone_Ergebnisse.Q_vh_b_WE.Oktober + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Oktober + DLL_Zone_Ergebnisse.Q_vh_d_WE.Oktober
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.November = DLL_Zone_Ergebnisse.Q_vh_b_WE.November + DLL_Zone_Ergebnisse.Q_vh_ce_WE.November + DLL_Zone_Ergebnisse.Q_vh_d_WE.November
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Dezember = DLL_Zone_Ergebnisse.Q_vh_b_WE.Dezember + DLL_Zone_Ergebnisse.Q_vh_ce_WE.Dezember + DLL_Zone_Ergebnisse.Q_vh_d_WE.Dezember
                            DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_f_BW_WE)


                    End Select

                    ' The factors are now switched to the heating energy carrier. The fan
                    ' auxiliary values were already converted with index 10 above, so that
                    ' conversion must not be moved below this point.
                    PEF_f_HS_Hu = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_h).Faktor_fHS_HI
                    ' The carrier value is used as the index into Konstante.Primaerenergiefaktor.
                    ' The heating carrier can differ from index 10, so heating and auxiliary
                    ' primary energy can use different ratios.
                    f_PE_nren = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_h).PE_Faktor_Erneuerbarer_Anteil

                    ' The heating _HW record is built after the factor switch, so it uses the
                    ' heating carrier's Faktor_fHS_HI and not the one used for the auxiliary
                    ' energy.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal, PEF_f_HS_Hu)
                        Case VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vh_f_BW_WE, PEF_f_HS_Hu)
                    End Select
                    ' Primary energy reads Q_vh_f_BW_*, the record before the _HW conversion, so
                    ' the output of Berechnung_Heizwert does not feed into the primary energy.
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' Heating primary energy = final energy × f_PE_nren / PEF_f_HS_Hu,
                            ' using the heating carrier's factors.
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Januar * (f_PE_nren / PEF_f_HS_Hu)
                            ' February example: final energy 27.15 with f_PE_nren 1.1 and
                            ' PEF_f_HS_Hu 1.11 gives 27.15 × 0.991 ≈ 26.91.
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Februar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.April = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.April * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Mai * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Juni * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Juli * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.August = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.August * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.September = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.September * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.November = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.November * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                            ' The yearly heating primary energy is summed from the converted
                            ' months, like every other Jahr value in this method.
                            DLL_Zone_Ergebnisse.Q_vh_p_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_p_Normal)
                        Case VarNutzung.WE

                            ' The weekend heating primary energy uses the same heating carrier
                            ' factors. With a ratio of 1.1 / 1.11, weekend final energy 5.64 gives
                            ' about 5.59.
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Januar = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Januar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Februar = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Februar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.April = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.April * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Mai = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Mai * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Juni = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Juni * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Juli = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Juli * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.August = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.August * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.September = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.September * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.November = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.November * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_vh_f_BW_WE.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vh_p_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vh_p_WE)
                    End Select


                Else

                    ' Without a heating coil both the normal and the weekend heating records are
                    ' reset to zero, whichever usage this call is for. A later call for the other
                    ' usage therefore does not keep stale heating values.
                    DLL_Zone_Ergebnisse.q_h_Normal = Me.Nullnummer(0)
                    ' The zeroing covers all seven heating records of the normal half, including
                    ' the _HW and primary records, so none of them keeps a value from an earlier
                    ' call with a coil.
                    DLL_Zone_Ergebnisse.Q_vh_b_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_ce_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_d_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_p_Normal = Me.Nullnummer(0)


                    ' Zeroing the weekend half here also means that a Nutz call with the flag off
                    ' clears weekend results written by an earlier WE call with the flag on. The
                    ' flag must therefore hold the same value for both calls for the two halves to
                    ' agree.
                    DLL_Zone_Ergebnisse.q_h_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_b_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_ce_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_d_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_BW_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_p_WE = Me.Nullnummer(0)

                End If

                'Kühlen
                If .Luftaufbereitung.Kuehlregister_vorhanden = True Then

                    ' The cooling chain mirrors the heating chain. It uses the corrected
                    ' Kaelte_qc, the cooling usage factor and the cooling transfer efficiency.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Specific cooling demand = corrected qc × hours / 12 × f_nutz_c ×
                            ' balance share. Example: 10, 16 hours, humidity requirement 1 and
                            ' share 1 give 10 × 1.3333 × 0.9242 ≈ 12.32.
                            DLL_Zone_Ergebnisse.q_c_Normal.Januar = Tabelle_A.Kaelte_qc.Januar * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            ' At 8 hours with humidity requirement 0 or 2, f_nutz_c ≈ 1.0300, so
                            ' qc 12 in February gives 12 × 0.6667 × 1.03 ≈ 8.24 at share 1.
                            DLL_Zone_Ergebnisse.q_c_Normal.Februar = Tabelle_A.Kaelte_qc.Februar * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.Maerz = Tabelle_A.Kaelte_qc.Maerz * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.April = Tabelle_A.Kaelte_qc.April * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.Mai = Tabelle_A.Kaelte_qc.Mai * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.Juni = Tabelle_A.Kaelte_qc.Juni * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.Juli = Tabelle_A.Kaelte_qc.Juli * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.August = Tabelle_A.Kaelte_qc.August * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.September = Tabelle_A.Kaelte_qc.September * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.Oktober = Tabelle_A.Kaelte_qc.Oktober * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.November = Tabelle_A.Kaelte_qc.November * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_c_Normal.Dezember = Tabelle_A.Kaelte_qc.Dezember * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_Normal

                            ' Cooling supplied by the cooling coil = specific demand × airflow /
                            ' 1000. Example: 12.32 × 3600 / 1000 ≈ 44.35.
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Januar = DLL_Zone_Ergebnisse.q_c_Normal.Januar * V_mech_b.Januar / 1000
                            ' February example: 8.24 × 2000 / 1000 = 16.48.
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Februar = DLL_Zone_Ergebnisse.q_c_Normal.Februar * V_mech_b.Februar / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Maerz = DLL_Zone_Ergebnisse.q_c_Normal.Maerz * V_mech_b.Maerz / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.April = DLL_Zone_Ergebnisse.q_c_Normal.April * V_mech_b.April / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Mai = DLL_Zone_Ergebnisse.q_c_Normal.Mai * V_mech_b.Mai / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Juni = DLL_Zone_Ergebnisse.q_c_Normal.Juni * V_mech_b.Juni / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Juli = DLL_Zone_Ergebnisse.q_c_Normal.Juli * V_mech_b.Juli / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.August = DLL_Zone_Ergebnisse.q_c_Normal.August * V_mech_b.August / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.September = DLL_Zone_Ergebnisse.q_c_Normal.September * V_mech_b.September / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Oktober = DLL_Zone_Ergebnisse.q_c_Normal.Oktober * V_mech_b.Oktober / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.November = DLL_Zone_Ergebnisse.q_c_Normal.November * V_mech_b.November / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Dezember = DLL_Zone_Ergebnisse.q_c_Normal.Dezember * V_mech_b.Dezember / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_b_Normal)


                            ' Transfer losses use Nutzungsgrad_Uebergabe_Kuehlen, not the heating
                            ' efficiency. Example: 0.9 gives 0.1 × 44.35 ≈ 4.44.
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Januar
                            ' February with efficiency 0.9: 0.1 × 16.48 ≈ 1.65. The cooling and
                            ' heating efficiencies are separate settings, so changing one leaves
                            ' the other chain unaffected.
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Februar
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Maerz
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.April
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Mai
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Juni
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Juli
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.August
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.September
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Oktober
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.November
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_Normal.Dezember
                            DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_ce_Normal)

                            ' Cooling distribution losses are always zero here. Final energy is
                            ' supplied cooling plus transfer losses.
                            DLL_Zone_Ergebnisse.Q_vc_d_Normal = Me.Nullnummer(0)
                            ' With zero distribution losses, cooling final energy is supplied
                            ' cooling × (2 − efficiency). For February, 16.48 × 1.1 ≈ 18.13.
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Januar = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Januar + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Januar + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Januar
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Februar = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Februar + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Februar + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Februar
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Maerz = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Maerz + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Maerz + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Maerz
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.April = DLL_Zone_Ergebnisse.Q_vc_b_Normal.April + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.April + DLL_Zone_Ergebnisse.Q_vc_d_Normal.April
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Mai = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Mai + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Mai + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Mai
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Juni = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Juni + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Juni + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Juni
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Juli = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Juli + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Juli + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Juli
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.August = DLL_Zone_Ergebnisse.Q_vc_b_Normal.August + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.August + DLL_Zone_Ergebnisse.Q_vc_d_Normal.August
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.September = DLL_Zone_Ergebnisse.Q_vc_b_Normal.September + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.September + DLL_Zone_Ergebnisse.Q_vc_d_Normal.September
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Oktober = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Oktober + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Oktober + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Oktober
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.November = DLL_Zone_Ergebnisse.Q_vc_b_Normal.November + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.November + DLL_Zone_Ergebnisse.Q_vc_d_Normal.November
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Dezember = DLL_Zone_Ergebnisse.Q_vc_b_Normal.Dezember + DLL_Zone_Ergebnisse.Q_vc_ce_Normal.Dezember + DLL_Zone_Ergebnisse.Q_vc_d_Normal.Dezember
                            ' The yearly cooling final energy must be complete before the carrier
                            ' switch below, because both the _HW conversion and the primary energy
                            ' read this record.
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal)

                        Case VarNutzung.WE

                            ' The weekend cooling chain uses Bilanzanteil_WE. DLL_zone is the same
                            ' member as DLL_Zone.
                            DLL_Zone_Ergebnisse.q_c_WE.Januar = Tabelle_A.Kaelte_qc.Januar * (h_t_RLT_a / 12) * f_nutz_c * DLL_zone.Bilanzanteil_WE
                            ' Weekend example: qc 10 at 6 hours with requirement 1 gives f_nutz_c
                            ' = 1 + 0.09312 − 0.0290628 + 0.00281232 ≈ 1.0669. The result is 10 ×
                            ' 0.5 × 1.0669 × 0.3 ≈ 1.60 at Bilanzanteil_WE 0.3.
                            DLL_Zone_Ergebnisse.q_c_WE.Februar = Tabelle_A.Kaelte_qc.Februar * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.Maerz = Tabelle_A.Kaelte_qc.Maerz * (h_t_RLT_a / 12) * f_nutz_c * DLL_zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.April = Tabelle_A.Kaelte_qc.April * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.Mai = Tabelle_A.Kaelte_qc.Mai * (h_t_RLT_a / 12) * f_nutz_c * DLL_zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.Juni = Tabelle_A.Kaelte_qc.Juni * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.Juli = Tabelle_A.Kaelte_qc.Juli * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.August = Tabelle_A.Kaelte_qc.August * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.September = Tabelle_A.Kaelte_qc.September * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.Oktober = Tabelle_A.Kaelte_qc.Oktober * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.November = Tabelle_A.Kaelte_qc.November * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_c_WE.Dezember = Tabelle_A.Kaelte_qc.Dezember * (h_t_RLT_a / 12) * f_nutz_c * DLL_Zone.Bilanzanteil_WE


                            ' Weekend supplied cooling uses the weekend airflow: 1.60 × 1800 /
                            ' 1000 ≈ 2.88.
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Januar = DLL_Zone_Ergebnisse.q_c_WE.Januar * V_mech_b.Januar / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Februar = DLL_Zone_Ergebnisse.q_c_WE.Februar * V_mech_b.Februar / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Maerz = DLL_Zone_Ergebnisse.q_c_WE.Maerz * V_mech_b.Maerz / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.April = DLL_Zone_Ergebnisse.q_c_WE.April * V_mech_b.April / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Mai = DLL_Zone_Ergebnisse.q_c_WE.Mai * V_mech_b.Mai / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Juni = DLL_Zone_Ergebnisse.q_c_WE.Juni * V_mech_b.Juni / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Juli = DLL_Zone_Ergebnisse.q_c_WE.Juli * V_mech_b.Juli / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.August = DLL_Zone_Ergebnisse.q_c_WE.August * V_mech_b.August / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.September = DLL_Zone_Ergebnisse.q_c_WE.September * V_mech_b.September / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Oktober = DLL_Zone_Ergebnisse.q_c_WE.Oktober * V_mech_b.Oktober / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.November = DLL_Zone_Ergebnisse.q_c_WE.November * V_mech_b.November / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Dezember = DLL_Zone_Ergebnisse.q_c_WE.Dezember * V_mech_b.Dezember / 1000
                            DLL_Zone_Ergebnisse.Q_vc_b_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_b_WE)

                            ' The weekend uses the same cooling transfer efficiency. At 0.9 the
                            ' loss is 0.1 × 2.88 ≈ 0.29.
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Januar
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Februar
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Maerz
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.April
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Mai
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Juni
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Juli
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.August
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.September
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Oktober
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.November
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * DLL_Zone_Ergebnisse.Q_vc_b_WE.Dezember
                            DLL_Zone_Ergebnisse.Q_vc_ce_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_ce_WE)

                            DLL_Zone_Ergebnisse.Q_vc_d_WE = Me.Nullnummer(0)
                            ' Weekend cooling final energy example: 2.88 + 0.29 + 0 ≈ 3.17.
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Januar = DLL_Zone_Ergebnisse.Q_vc_b_WE.Januar + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Januar + DLL_Zone_Ergebnisse.Q_vc_d_WE.Januar
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Februar = DLL_Zone_Ergebnisse.Q_vc_b_WE.Februar + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Februar + DLL_Zone_Ergebnisse.Q_vc_d_WE.Februar
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Maerz = DLL_Zone_Ergebnisse.Q_vc_b_WE.Maerz + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Maerz + DLL_Zone_Ergebnisse.Q_vc_d_WE.Maerz
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.April = DLL_Zone_Ergebnisse.Q_vc_b_WE.April + DLL_Zone_Ergebnisse.Q_vc_ce_WE.April + DLL_Zone_Ergebnisse.Q_vc_d_WE.April
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Mai = DLL_Zone_Ergebnisse.Q_vc_b_WE.Mai + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Mai + DLL_Zone_Ergebnisse.Q_vc_d_WE.Mai
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Juni = DLL_Zone_Ergebnisse.Q_vc_b_WE.Juni + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Juni + DLL_Zone_Ergebnisse.Q_vc_d_WE.Juni
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Juli = DLL_Zone_Ergebnisse.Q_vc_b_WE.Juli + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Juli + DLL_Zone_Ergebnisse.Q_vc_d_WE.Juli
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.August = DLL_Zone_Ergebnisse.Q_vc_b_WE.August + DLL_Zone_Ergebnisse.Q_vc_ce_WE.August + DLL_Zone_Ergebnisse.Q_vc_d_WE.August
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.September = DLL_Zone_Ergebnisse.Q_vc_b_WE.September + DLL_Zone_Ergebnisse.Q_vc_ce_WE.September + DLL_Zone_Ergebnisse.Q_vc_d_WE.September
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Oktober = DLL_Zone_Ergebnisse.Q_vc_b_WE.Oktober + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Oktober + DLL_Zone_Ergebnisse.Q_vc_d_WE.Oktober
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.November = DLL_Zone_Ergebnisse.Q_vc_b_WE.November + DLL_Zone_Ergebnisse.Q_vc_ce_WE.November + DLL_Zone_Ergebnisse.Q_vc_d_WE.November
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Dezember = DLL_Zone_Ergebnisse.Q_vc_b_WE.Dezember + DLL_Zone_Ergebnisse.Q_vc_ce_WE.Dezember + DLL_Zone_Ergebnisse.Q_vc_d_WE.Dezember
                            DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_f_BW_WE)

                    End Select

                    ' The factors are switched to the cooling energy carrier. The heating values
                    ' above are already finished with the heating carrier's factors.
                    PEF_f_HS_Hu = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_c).Faktor_fHS_HI
                    ' Both factor variables now hold cooling values. Any heating output that needs
                    ' the heating carrier's factors must be computed above this pair of
                    ' assignments.
                    f_PE_nren = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_c).PE_Faktor_Erneuerbarer_Anteil

                    ' As for heating, the cooling _HW conversion and the primary energy both read
                    ' the _BW final energy, and neither reads the other's output.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The calorific value conversion for cooling uses the cooling
                            ' carrier's Faktor_fHS_HI.
                            DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal, PEF_f_HS_Hu)
                        Case VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vc_f_BW_WE, PEF_f_HS_Hu)
                    End Select
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' Example: February 18.13 with f_PE_nren 1.8 and PEF_f_HS_Hu 1.0 gives
                            ' about 32.63. When the reference building condition below holds, the
                            ' step after the yearly sum then acts on this value.
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Januar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Februar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.April = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.April * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Mai * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Juni * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Juli * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.August = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.August * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.September = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.September * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.November = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.November * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_p_Normal)

                            ' 4.4.16 Pauschale Nachbildung der WRG im Kühlfall (Nutzung -> Absenkung um 50%)
                            If DLL_Referenzgebaeude = True And DLL_Zone.Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude = True Then
                                ' Only the cooling primary energy is halved, after its yearly sum
                                ' has been formed. Final energy and the _HW record stay unhalved.
                                ' The rule applies only when both the reference building flag and
                                ' the normal profile flag are set.
                                DLL_Zone_Ergebnisse.Q_vc_p_Normal = Me.Prozent(DLL_Zone_Ergebnisse.Q_vc_p_Normal, 0.5)
                            End If


                        ' The weekend condition uses And, which in Visual Basic evaluates both
                        ' operands, so Nutzungsprofil_WE is read even when DLL_Referenzgebaeude is
                        ' False.
                        Case VarNutzung.WE

                            ' Weekend example: 3.17 with factors 1.8 and 1.0 gives about 5.71.
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Januar = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Januar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Februar = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Februar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.April = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.April * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Mai = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Mai * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Juni = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Juni * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Juli = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Juli * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.August = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.August * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.September = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.September * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.November = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.November * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_vc_f_BW_WE.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vc_p_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vc_p_WE)

                            ' 4.4.16 Pauschale Nachbildung der WRG im Kühlfall (Nutzung -> Absenkung um 50%)
                            If DLL_Referenzgebaeude = True And DLL_Zone.Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude = True Then
                                ' Weekend halving depends on the weekend profile's own flag, which
                                ' is independent of the normal profile flag.
                                DLL_Zone_Ergebnisse.Q_vc_p_WE = Me.Prozent(DLL_Zone_Ergebnisse.Q_vc_p_WE, 0.5)
                            End If

                    End Select

                Else
                    ' Without a cooling coil both the normal and the weekend cooling records are
                    ' reset to zero, whichever usage this call is for.
                    DLL_Zone_Ergebnisse.q_c_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_b_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_ce_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_d_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_p_Normal = Me.Nullnummer(0)

                    ' Q_vc_p_WE is zeroed along with the other weekend records, so on a later call
                    ' the reference building step never sees cooling values from a run with a
                    ' cooling coil.
                    DLL_Zone_Ergebnisse.q_c_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_b_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_ce_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_d_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_BW_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_p_WE = Me.Nullnummer(0)


                End If

                'Befeuchten
                If .Luftaufbereitung.Befeuchter_vorhanden = True Then

                    ' The steam chain has fewer stages than heating and cooling: specific demand,
                    ' final energy, then _HW and primary energy. There is no ce or d record for
                    ' steam.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Steam demand = Dampf_q_St × hours / 12 × balance share, since
                            ' f_nutz_m is 1. There is no air change correction for steam. Example:
                            ' 5 at 12 hours and share 1 stays 5.
                            DLL_Zone_Ergebnisse.q_m_Normal.Januar = Tabelle_A.Dampf_q_St.Januar * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            ' Without a usage curve, the ratio 8 / 12 at 8 hours scales the steam
                            ' demand directly. Dampf_q_St 6 in February gives 6 × 0.6667 = 4 at
                            ' share 1.
                            DLL_Zone_Ergebnisse.q_m_Normal.Februar = Tabelle_A.Dampf_q_St.Februar * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.Maerz = Tabelle_A.Dampf_q_St.Maerz * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.April = Tabelle_A.Dampf_q_St.April * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.Mai = Tabelle_A.Dampf_q_St.Mai * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.Juni = Tabelle_A.Dampf_q_St.Juni * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.Juli = Tabelle_A.Dampf_q_St.Juli * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.August = Tabelle_A.Dampf_q_St.August * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.September = Tabelle_A.Dampf_q_St.September * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.Oktober = Tabelle_A.Dampf_q_St.Oktober * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.November = Tabelle_A.Dampf_q_St.November * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal
                            DLL_Zone_Ergebnisse.q_m_Normal.Dezember = Tabelle_A.Dampf_q_St.Dezember * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_Normal

                            ' Steam demand times airflow / 1000 goes straight into final energy,
                            ' with no transfer or distribution losses. Example: 5 × 3600 / 1000 =
                            ' 18.
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Januar = DLL_Zone_Ergebnisse.q_m_Normal.Januar * V_mech_b.Januar / 1000
                            ' February example: 4 × 2000 / 1000 = 8. This record is both the final
                            ' energy and the input for the steam _HW and primary energy.
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Februar = DLL_Zone_Ergebnisse.q_m_Normal.Februar * V_mech_b.Februar / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Maerz = DLL_Zone_Ergebnisse.q_m_Normal.Maerz * V_mech_b.Maerz / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.April = DLL_Zone_Ergebnisse.q_m_Normal.April * V_mech_b.April / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Mai = DLL_Zone_Ergebnisse.q_m_Normal.Mai * V_mech_b.Mai / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Juni = DLL_Zone_Ergebnisse.q_m_Normal.Juni * V_mech_b.Juni / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Juli = DLL_Zone_Ergebnisse.q_m_Normal.Juli * V_mech_b.Juli / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.August = DLL_Zone_Ergebnisse.q_m_Normal.August * V_mech_b.August / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.September = DLL_Zone_Ergebnisse.q_m_Normal.September * V_mech_b.September / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Oktober = DLL_Zone_Ergebnisse.q_m_Normal.Oktober * V_mech_b.Oktober / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.November = DLL_Zone_Ergebnisse.q_m_Normal.November * V_mech_b.November / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Dezember = DLL_Zone_Ergebnisse.q_m_Normal.Dezember * V_mech_b.Dezember / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal)

                        ' The weekend steam demand uses the weekend hours and Bilanzanteil_WE with
                        ' the same uncorrected Dampf_q_St.
                        Case VarNutzung.WE
                            DLL_Zone_Ergebnisse.q_m_WE.Januar = Tabelle_A.Dampf_q_St.Januar * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            ' Example: Dampf_q_St 6 at 6 weekend hours and Bilanzanteil_WE 0.3
                            ' gives 6 × 0.5 × 0.3 = 0.9.
                            DLL_Zone_Ergebnisse.q_m_WE.Februar = Tabelle_A.Dampf_q_St.Februar * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.Maerz = Tabelle_A.Dampf_q_St.Maerz * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.April = Tabelle_A.Dampf_q_St.April * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.Mai = Tabelle_A.Dampf_q_St.Mai * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.Juni = Tabelle_A.Dampf_q_St.Juni * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.Juli = Tabelle_A.Dampf_q_St.Juli * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.August = Tabelle_A.Dampf_q_St.August * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.September = Tabelle_A.Dampf_q_St.September * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.Oktober = Tabelle_A.Dampf_q_St.Oktober * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.November = Tabelle_A.Dampf_q_St.November * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.q_m_WE.Dezember = Tabelle_A.Dampf_q_St.Dezember * (h_t_RLT_a / 12) * f_nutz_m * DLL_Zone.Bilanzanteil_WE

                            ' The weekend steam chain differs from the normal case only by
                            ' Bilanzanteil_WE.
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Januar = DLL_Zone_Ergebnisse.q_m_WE.Januar * V_mech_b.Januar / 1000
                            ' February weekend example: 0.9 × 1800 / 1000 = 1.62.
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Februar = DLL_Zone_Ergebnisse.q_m_WE.Februar * V_mech_b.Februar / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Maerz = DLL_Zone_Ergebnisse.q_m_WE.Maerz * V_mech_b.Maerz / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.April = DLL_Zone_Ergebnisse.q_m_WE.April * V_mech_b.April / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Mai = DLL_Zone_Ergebnisse.q_m_WE.Mai * V_mech_b.Mai / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Juni = DLL_Zone_Ergebnisse.q_m_WE.Juni * V_mech_b.Juni / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Juli = DLL_Zone_Ergebnisse.q_m_WE.Juli * V_mech_b.Juli / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.August = DLL_Zone_Ergebnisse.q_m_WE.August * V_mech_b.August / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.September = DLL_Zone_Ergebnisse.q_m_WE.September * V_mech_b.September / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Oktober = DLL_Zone_Ergebnisse.q_m_WE.Oktober * V_mech_b.Oktober / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.November = DLL_Zone_Ergebnisse.q_m_WE.November * V_mech_b.November / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Dezember = DLL_Zone_Ergebnisse.q_m_WE.Dezember * V_mech_b.Dezember / 1000
                            DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vm_f_BW_WE)

                    End Select

                    ' The factors are switched to the humidifier energy carrier. Heating and
                    ' cooling were already converted with their own carriers.
                    PEF_f_HS_Hu = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_m).Faktor_fHS_HI
                    ' After this pair, both factor variables hold humidifier values, which are the
                    ' last values they take before the method ends.
                    f_PE_nren = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_m).PE_Faktor_Erneuerbarer_Anteil


                    ' The steam _HW conversion uses the humidifier carrier's Faktor_fHS_HI and is
                    ' written only for this call's usage.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal, PEF_f_HS_Hu)
                        Case VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Me.Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vm_f_BW_WE, PEF_f_HS_Hu)
                    End Select

                    Select Case Nutzung
                        Case VarNutzung.Nutz


                            ' Humidification primary energy = final energy × f_PE_nren /
                            ' PEF_f_HS_Hu, using the humidifier carrier's factors.
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Januar * (f_PE_nren / PEF_f_HS_Hu)
                            ' February example: 8 with f_PE_nren 1.1 and PEF_f_HS_Hu 1.11 gives
                            ' about 7.93.
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Februar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.April = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.April * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Mai * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Juni * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Juli * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.August = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.August * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.September = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.September * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.November = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.November * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_Normal.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vm_p_Normal)

                        ' Unlike cooling, steam primary energy has no reference building step. The
                        ' weekend value is simply the weekend final energy times the carrier
                        ' ratio.
                        Case VarNutzung.WE

                            ' Example: 1.62 × 1.1 / 1.11 ≈ 1.61.
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Januar = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Januar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Februar = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Februar * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Maerz * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.April = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.April * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Mai = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Mai * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Juni = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Juni * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Juli = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Juli * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.August = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.August * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.September = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.September * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Oktober * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.November = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.November * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_vm_f_BW_WE.Dezember * (f_PE_nren / PEF_f_HS_Hu)
                            DLL_Zone_Ergebnisse.Q_vm_p_WE.Jahr = Me.Jahressumme(DLL_Zone_Ergebnisse.Q_vm_p_WE)

                    End Select

                Else

                    ' Without a humidifier both the normal and the weekend steam records are reset
                    ' to zero, whichever usage this call is for.
                    DLL_Zone_Ergebnisse.q_m_Normal = Me.Nullnummer(0)
                    ' Only four steam records exist per half, so this branch clears fewer records
                    ' than the heating and cooling branches.
                    DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_p_Normal = Me.Nullnummer(0)

                    ' Weekend steam records are cleared on a Nutz call as well, matching the
                    ' heating and cooling branches.
                    DLL_Zone_Ergebnisse.q_m_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_BW_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Me.Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_p_WE = Me.Nullnummer(0)

                End If

            End With

        Catch ex As Exception
            ' The message and the stack trace are shown, separated by "-". Nothing is rethrown, so
            ' the caller cannot tell that the zone results are incomplete.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

#End Region

End Class
