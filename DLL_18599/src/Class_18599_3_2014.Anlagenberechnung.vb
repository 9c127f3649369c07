Option Strict Off
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_3_2014

    ''' <summary>
    ''' Computes one zone's ventilation unit results for either normal days or weekends, chosen by
    ''' Nutzung. All output goes into DLL_Zone_Ergebnisse and the per-Nutzung table fields of
    ''' DLL_Zone.
    ''' </summary>
    Public Sub Anlagenberechnung(ByVal Nutzung As VarNutzung)
        ' The whole calculation sits in one Try block, and the method returns nothing. Every
        ' result reaches the caller through DLL_Zone and DLL_Zone_Ergebnisse. A caller that needs
        ' both normal-day and weekend values must therefore call it once with VarNutzung.Nutz and
        ' once with VarNutzung.WE, because each call computes only its own case.
        Try
            'Temporäre Variablen zur Berechnung für entsprechende Nutzung
            Dim Nutzungsdauer As Single
            ' Both locals are Single and start at 0 until one of the Nutzung cases below sets
            ' them. Nutzungsdauer is the one the later formulas depend on. It sets the fan hours
            ' in the auxiliary energy, the Nutzungsdauer / 12 ratio and the run-time polynomials
            ' f_nut and f_nut_c.
            Dim Bilanzanteil_Tage As Single
            '------------------------------------------------------------------------------------

            With DLL_Zone
                'Anlagennummer bestimmen
                Dim Anlagennr As Single = Anlagennummer(.Luftaufbereitung.RLT_Anlagentyp,
                                                        .Luftaufbereitung.Feuchteanforderung,
                                                        .Luftaufbereitung.Befeuchter_Typ,
                                                        .Luftaufbereitung.WRG_Typ,
                                                        .Luftaufbereitung.WRG_Groesse,
                                                        .Luftaufbereitung.Waermerueckgewinnung_vorhanden,
                                                        .Luftaufbereitung.Befeuchter_vorhanden,
                                                        .Luftaufbereitung.Heizregister_vorhanden,
                                                        .Luftaufbereitung.Kuehlregister_vorhanden)

                ' Only Nutz and WE are handled. Any other value leaves Nutzungsdauer at 0, which
                ' zeroes fan auxiliary energy and the coil demands.
                Select Case Nutzung
                    ' Select Case tests its cases in order and runs only the first match, so for
                    ' Nutz or WE exactly one branch sets the run time. The same two-way split on
                    ' Nutzung repeats in every later Select Case. Each branch writes only its own
                    ' _Normal or _WE fields, except the Else branches for missing coils, which
                    ' clear both.
                    Case Is = VarNutzung.Nutz
                        ' Daily run time from the normal-day profile's operating window. The same
                        ' value drives fan hours, the f_nut polynomials and the Nutzungsdauer / 12
                        ' ratio.
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                        ' Normal-day count from the zone profile. This local is reassigned to a
                        ' balance share further down, so its day meaning only holds up to that
                        ' point.
                        Bilanzanteil_Tage = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage

                    ' Because Nutzungsdauer is set here from the weekend profile, every later use
                    ' of it in this call follows the weekend run time, not the normal-day one.
                    ' That includes the auxiliary energy, the Nutzungsdauer / 12 ratio, f_nut and
                    ' f_nut_c.
                    Case Is = VarNutzung.WE
                        ' For weekends the run time comes from the weekend profile, but the day
                        ' count below still comes from the normal-day profile.
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                        ' Weekend days are the rest of a 365-day year. Example: 250 normal days
                        ' leave 115. More than 365 normal days gives a negative count.
                        Bilanzanteil_Tage = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                End Select
                'Koeffizienten aus Tabelle A
                Dim Tab_A As VarTabelle_A_Teil3 = Tabelle_A(Anlagennr)
                'qH und qc
                Dim Tab_B As VarTabelle_B_Teil3 = Tabelle_B(Anlagennr)

                ' Anlagennr is derived only from the zone's air-handling settings and never from
                ' Nutzung. The normal-day and weekend calls therefore pass the same system number
                ' to Tabelle_A and Tabelle_B. Each branch stores the lookups into its own
                ' per-Nutzung value block of DLL_Zone, through the outer With.
                Select Case Nutzung
                    Case Is = VarNutzung.Nutz
                        ' The tables are stored per Nutzung here, before the monthly heating and
                        ' cooling coefficients of Tab_A are corrected below.
                        .Luftaufbereitung_Normal_Werte.Tabelle_A = Tab_A
                        ' Tab_B is not changed anywhere later in this method, so the value stored
                        ' here is exactly what Tabelle_B returned. Tab_A, by contrast, has its
                        ' Waerme_qH and Kaelte_qc entries changed further down by the air-flow
                        ' correction.
                        .Luftaufbereitung_Normal_Werte.Tabelle_B = Tab_B
                    Case Is = VarNutzung.WE
                        ' The weekend call fills only Luftaufbereitung_WE_Werte. The normal-day
                        ' table fields keep whatever an earlier Nutz call stored.
                        .Luftaufbereitung_WE_Werte.Tabelle_A = Tab_A
                        .Luftaufbereitung_WE_Werte.Tabelle_B = Tab_B
                End Select


                'Tabelle_D'
                Dim PV_ZUL As VarErgebnisse = Nullnummer(0)
                ' Both fan results start at zero, so a missing fan or an unmatched Nutzung leaves
                ' them at zero.
                Dim PV_ABL As VarErgebnisse = Nullnummer(0)

                '########################################################
                If .Luftaufbereitung.Zuluftventilator_vorhanden Then
                    ' Only the flow V_mech_b depends on Nutzung here. The supply pressure loss and
                    ' efficiency are zone-wide settings, so normal-day and weekend supply power
                    ' differ solely through the profile's monthly flow.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' Supply-fan power per month comes from the profile's V_mech_b and the
                            ' total pressure loss, divided by the efficiency and by 3600. If that
                            ' efficiency is 0, the Single division yields Infinity or NaN and no
                            ' exception is thrown.
                            PV_ZUL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            ' Each month uses its own V_mech_b entry with the same pressure loss
                            ' and efficiency. The monthly pattern of supply power therefore
                            ' follows the monthly flow exactly: a month with twice the flow gets
                            ' twice the power.
                            PV_ZUL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                        ' This is the weekend form of the pressure-based formula. Example:
                        ' V_mech_b = 1000, Gesamtdruckverlust_Zuluft = 500 and
                        ' Gesamtwirkungsgrad_Zuluft = 0.5 give 1000 * 500 / (0.5 * 3600) = 500000
                        ' / 1800 ≈ 277.8 for that month.
                        Case Is = VarNutzung.WE
                            PV_ZUL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                            PV_ZUL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Zuluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Zuluft * 3600)
                    End Select

                    ' Once a measured power input is flagged, it replaces the pressure-based
                    ' values just computed. This happens because the branch runs afterwards and
                    ' overwrites every month.
                    If .Luftaufbereitung.Leistungsaufnahme_Zuluft_vorhanden Then
                        ' Every month of PV_ZUL is rewritten in this branch. Once
                        ' Leistungsaufnahme_Zuluft_vorhanden is set, pressure loss and efficiency
                        ' no longer affect the result, and an Infinity or NaN from a zero
                        ' efficiency above does not survive. The Nutzung split again only picks
                        ' which profile's flow is used.
                        Select Case Nutzung
                            Case Is = VarNutzung.Nutz
                                ' Power per month = V_mech_b * Leistungsaufnahme_Zuluft * 1000 /
                                ' 3600. Example: V_mech_b = 1000 and Leistungsaufnahme_Zuluft =
                                ' 1.5 give 1000 * 1500 / 3600 ≈ 416.7.
                                PV_ZUL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                ' The constant part Leistungsaufnahme_Zuluft * 1000 / 3600 is the
                                ' same for every month, so doubling the measured input doubles
                                ' every month's supply power.
                                PV_ZUL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                                PV_ZUL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Zuluft * 1000 / 3600)
                            ' This is the weekend measured-power case. Example: V_mech_b = 400 and
                            ' Leistungsaufnahme_Zuluft = 1.5 give 400 * 1500 / 3600 ≈ 166.7.
                            Case Is = VarNutzung.WE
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

                    'PV_ZUL (V Zulüftung 45)
                Else
                    ' Without a supply fan, supply auxiliary power is zero for every month.
                    PV_ZUL = Nullnummer(0)
                End If
                'Wenn kein Ventilator vorhanden ist (Anlagentyp 47), dann ist der Hilfsenergiebedarf 0.
                If Anlagennr = 47 Then
                    ' This check runs after the whole supply-fan block. For system number 47 it
                    ' replaces any value computed there, including one from a measured power
                    ' input, whatever Zuluftventilator_vorhanden says.
                    PV_ZUL = Nullnummer(0)
                End If
                '########################################################
                If .Luftaufbereitung.Abluftventilator_vorhanden Then
                    ' The exhaust side follows the same order as the supply side. First come the
                    ' pressure-based values, then the optional measured-input override, and last
                    ' the system-number override.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' Exhaust-fan power uses the exhaust pressure loss and exhaust
                            ' efficiency in the same way, and the monthly flow is the same
                            ' V_mech_b used for the supply side.
                            PV_ABL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            ' Supply and exhaust read the same V_mech_b. With equal pressure
                            ' losses and equal efficiencies, both fans give the same monthly
                            ' power.
                            PV_ABL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                        ' This is the weekend exhaust case, pressure based. Example: V_mech_b =
                        ' 1000, Gesamtdruckverlust_Abluft = 300 and Gesamtwirkungsgrad_Abluft =
                        ' 0.6 give 1000 * 300 / 2160 ≈ 138.9. A zero exhaust efficiency yields
                        ' Infinity or NaN here unless the measured-input branch below overwrites
                        ' it.
                        Case Is = VarNutzung.WE
                            PV_ABL.Januar = .Luftaufbereitung_WE_Werte.V_mech_b.Januar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Februar = .Luftaufbereitung_WE_Werte.V_mech_b.Februar * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Maerz = .Luftaufbereitung_WE_Werte.V_mech_b.Maerz * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.April = .Luftaufbereitung_WE_Werte.V_mech_b.April * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Mai = .Luftaufbereitung_WE_Werte.V_mech_b.Mai * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Juni = .Luftaufbereitung_WE_Werte.V_mech_b.Juni * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Juli = .Luftaufbereitung_WE_Werte.V_mech_b.Juli * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.August = .Luftaufbereitung_WE_Werte.V_mech_b.August * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.September = .Luftaufbereitung_WE_Werte.V_mech_b.September * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Oktober = .Luftaufbereitung_WE_Werte.V_mech_b.Oktober * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.November = .Luftaufbereitung_WE_Werte.V_mech_b.November * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                            PV_ABL.Dezember = .Luftaufbereitung_WE_Werte.V_mech_b.Dezember * .Luftaufbereitung.Gesamtdruckverlust_Abluft / (.Luftaufbereitung.Gesamtwirkungsgrad_Abluft * 3600)
                    End Select

                    ' As on the supply side, a flagged measured power input overwrites the
                    ' pressure-based exhaust values from the block above.
                    If .Luftaufbereitung.Leistungsaufnahme_Abluft_vorhanden Then
                        ' Leistungsaufnahme_Abluft is a separate setting from the supply value, so
                        ' supply and exhaust fans can carry different measured inputs. Only the
                        ' flow source changes with Nutzung.
                        Select Case Nutzung
                            Case Is = VarNutzung.Nutz
                                ' Example: V_mech_b = 800 and Leistungsaufnahme_Abluft = 0.9 give
                                ' 800 * 900 / 3600 = 200 per month entry.
                                PV_ABL.Januar = .Luftaufbereitung_Normal_Werte.V_mech_b.Januar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Februar = .Luftaufbereitung_Normal_Werte.V_mech_b.Februar * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Maerz = .Luftaufbereitung_Normal_Werte.V_mech_b.Maerz * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.April = .Luftaufbereitung_Normal_Werte.V_mech_b.April * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Mai = .Luftaufbereitung_Normal_Werte.V_mech_b.Mai * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Juni = .Luftaufbereitung_Normal_Werte.V_mech_b.Juni * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Juli = .Luftaufbereitung_Normal_Werte.V_mech_b.Juli * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.August = .Luftaufbereitung_Normal_Werte.V_mech_b.August * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.September = .Luftaufbereitung_Normal_Werte.V_mech_b.September * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Oktober = .Luftaufbereitung_Normal_Werte.V_mech_b.Oktober * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.November = .Luftaufbereitung_Normal_Werte.V_mech_b.November * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                                PV_ABL.Dezember = .Luftaufbereitung_Normal_Werte.V_mech_b.Dezember * (.Luftaufbereitung.Leistungsaufnahme_Abluft * 1000 / 3600)
                            ' Weekend exhaust from the measured input, scaled by the weekend
                            ' profile's flow in the same way as for normal days.
                            Case Is = VarNutzung.WE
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
                    ' Without an exhaust fan, exhaust auxiliary power is zero for every month.
                    PV_ABL = Nullnummer(0)
                End If
                'Wenn kein Ventilator vorhanden ist (Anlagentyp 48), dann ist der Hilfsenergiebedarf 0.
                If Anlagennr = 48 Then
                    ' This check runs after the exhaust block, so for system number 48 it clears
                    ' exhaust power whatever was computed above. Supply power is left alone here,
                    ' because only number 47 clears the supply side.
                    PV_ABL = Nullnummer(0)
                End If
                '########################################################
                With DLL_Zone_Ergebnisse
                    ' Inside this nested With the leading dot refers to DLL_Zone_Ergebnisse, not
                    ' DLL_Zone. That is why the balance shares are written out in full as
                    ' DLL_Zone.Bilanzanteil_Normal and DLL_Zone.Bilanzanteil_WE.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' Each call writes only the results for its own Nutzung. Normal-day
                            ' and weekend values come from separate calls.
                            .PV_ZUL_Normal = PV_ZUL
                            ' The auxiliary-energy formulas below read .PV_ZUL_Normal and
                            ' .PV_ABL_Normal back from the results. Both must be stored before
                            ' those formulas run.
                            .PV_ABL_Normal = PV_ABL

                            ' Auxiliary energy = (supply + exhaust power) * daily hours * days in
                            ' month / 1000 * balance share. Example: 500 combined, 12 hours, 31
                            ' days and a share of 0.7 give 500*12*31/1000*0.7 = 130.2.
                            .Q_v_f_BW_aux_Normal.Januar = (.PV_ZUL_Normal.Januar + .PV_ABL_Normal.Januar) * Nutzungsdauer * Konstante.Anzahl_Tage.Januar / 1000 * DLL_Zone.Bilanzanteil_Normal
                            ' Konstante.Anzahl_Tage supplies each month's day count, and
                            ' Nutzungsdauer here is the normal-day run time from the first Select
                            ' Case. If either fan power for a month is Infinity or NaN, that
                            ' month's auxiliary energy carries it too.
                            .Q_v_f_BW_aux_Normal.Februar = (.PV_ZUL_Normal.Februar + .PV_ABL_Normal.Februar) * Nutzungsdauer * Konstante.Anzahl_Tage.Februar / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.Maerz = (.PV_ZUL_Normal.Maerz + .PV_ABL_Normal.Maerz) * Nutzungsdauer * Konstante.Anzahl_Tage.Maerz / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.April = (.PV_ZUL_Normal.April + .PV_ABL_Normal.April) * Nutzungsdauer * Konstante.Anzahl_Tage.April / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.Mai = (.PV_ZUL_Normal.Mai + .PV_ABL_Normal.Mai) * Nutzungsdauer * Konstante.Anzahl_Tage.Mai / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.Juni = (.PV_ZUL_Normal.Juni + .PV_ABL_Normal.Juni) * Nutzungsdauer * Konstante.Anzahl_Tage.Juni / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.Juli = (.PV_ZUL_Normal.Juli + .PV_ABL_Normal.Juli) * Nutzungsdauer * Konstante.Anzahl_Tage.Juli / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.August = (.PV_ZUL_Normal.August + .PV_ABL_Normal.August) * Nutzungsdauer * Konstante.Anzahl_Tage.August / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.September = (.PV_ZUL_Normal.September + .PV_ABL_Normal.September) * Nutzungsdauer * Konstante.Anzahl_Tage.September / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.Oktober = (.PV_ZUL_Normal.Oktober + .PV_ABL_Normal.Oktober) * Nutzungsdauer * Konstante.Anzahl_Tage.Oktober / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.November = (.PV_ZUL_Normal.November + .PV_ABL_Normal.November) * Nutzungsdauer * Konstante.Anzahl_Tage.November / 1000 * DLL_Zone.Bilanzanteil_Normal
                            .Q_v_f_BW_aux_Normal.Dezember = (.PV_ZUL_Normal.Dezember + .PV_ABL_Normal.Dezember) * Nutzungsdauer * Konstante.Anzahl_Tage.Dezember / 1000 * DLL_Zone.Bilanzanteil_Normal
                            ' The yearly total is built from the twelve months just set, so it
                            ' must stay after them.
                            .Q_v_f_BW_aux_Normal.Jahr = Jahressumme(.Q_v_f_BW_aux_Normal)

                        ' The weekend call stores and uses only the weekend fan powers. The
                        ' normal-day auxiliary results from an earlier Nutz call stay as they are.
                        Case Is = VarNutzung.WE
                            .PV_ZUL_WE = PV_ZUL
                            .PV_ABL_WE = PV_ABL

                            ' Same formula as for normal days, but weighted with Bilanzanteil_WE.
                            ' Both sets of results use the same Konstante.Anzahl_Tage day counts.
                            .Q_v_f_BW_aux_WE.Januar = (.PV_ZUL_WE.Januar + .PV_ABL_WE.Januar) * Nutzungsdauer * Konstante.Anzahl_Tage.Januar / 1000 * DLL_Zone.Bilanzanteil_WE
                            ' Worked weekend case: combined power 500, 12 hours, an
                            ' Anzahl_Tage.Februar of 28 and a Bilanzanteil_WE of 0.3 give 500 * 12
                            ' * 28 / 1000 * 0.3 = 50.4.
                            .Q_v_f_BW_aux_WE.Februar = (.PV_ZUL_WE.Februar + .PV_ABL_WE.Februar) * Nutzungsdauer * Konstante.Anzahl_Tage.Februar / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Maerz = (.PV_ZUL_WE.Maerz + .PV_ABL_WE.Maerz) * Nutzungsdauer * Konstante.Anzahl_Tage.Maerz / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.April = (.PV_ZUL_WE.April + .PV_ABL_WE.April) * Nutzungsdauer * Konstante.Anzahl_Tage.April / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Mai = (.PV_ZUL_WE.Mai + .PV_ABL_WE.Mai) * Nutzungsdauer * Konstante.Anzahl_Tage.Mai / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Juni = (.PV_ZUL_WE.Juni + .PV_ABL_WE.Juni) * Nutzungsdauer * Konstante.Anzahl_Tage.Juni / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Juli = (.PV_ZUL_WE.Juli + .PV_ABL_WE.Juli) * Nutzungsdauer * Konstante.Anzahl_Tage.Juli / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.August = (.PV_ZUL_WE.August + .PV_ABL_WE.August) * Nutzungsdauer * Konstante.Anzahl_Tage.August / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.September = (.PV_ZUL_WE.September + .PV_ABL_WE.September) * Nutzungsdauer * Konstante.Anzahl_Tage.September / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Oktober = (.PV_ZUL_WE.Oktober + .PV_ABL_WE.Oktober) * Nutzungsdauer * Konstante.Anzahl_Tage.Oktober / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.November = (.PV_ZUL_WE.November + .PV_ABL_WE.November) * Nutzungsdauer * Konstante.Anzahl_Tage.November / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Dezember = (.PV_ZUL_WE.Dezember + .PV_ABL_WE.Dezember) * Nutzungsdauer * Konstante.Anzahl_Tage.Dezember / 1000 * DLL_Zone.Bilanzanteil_WE
                            .Q_v_f_BW_aux_WE.Jahr = Jahressumme(.Q_v_f_BW_aux_WE)
                    End Select
                End With

                'Tabelle_E'
                Dim f_Heizwert As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                ' Both auxiliary factors come from the same fixed Primaerenergiefaktor entry, not
                ' from a carrier setting of the zone. The two locals are reassigned later by the
                ' heating, cooling and humidification blocks. The auxiliary net and primary
                ' results below must therefore be computed before those blocks run.
                Dim PE_fact_Erneuerbar As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                'bei Hilfsenergiebedarf keine Umrechung vom Brennwert auf den Heizwert notwendig, fht_WW=1
                With DLL_Zone_Ergebnisse
                    ' Berechnung_Heizwert receives the whole monthly gross-basis result together
                    ' with the factor. Its output is stored next to the gross value, for the
                    ' current Nutzung only.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' The net calorific value is derived from the gross value with the
                            ' index-10 factor. It must follow the monthly auxiliary values
                            ' computed above.
                            .Q_v_f_HW_aux_Normal = Berechnung_Heizwert(.Q_v_f_BW_aux_Normal, f_Heizwert)
                        ' This is the weekend counterpart and uses the same auxiliary factor.
                        Case Is = VarNutzung.WE
                            .Q_v_f_HW_aux_WE = Berechnung_Heizwert(.Q_v_f_BW_aux_WE, f_Heizwert)
                    End Select

                    ' The primary values are built from the gross-basis Q_v_f_BW_aux fields, not
                    ' from the net-basis result just stored. They therefore do not depend on what
                    ' Berechnung_Heizwert returns.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' Primary energy = final energy (gross calorific basis) * PE factor /
                            ' f_Heizwert. Example: 100 * 1.8 / 1.0 = 180. If f_Heizwert is 0, the
                            ' Single division gives Infinity instead of throwing.
                            .Q_v_p_aux_Normal.Januar = .Q_v_f_BW_aux_Normal.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Februar = .Q_v_f_BW_aux_Normal.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Maerz = .Q_v_f_BW_aux_Normal.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.April = .Q_v_f_BW_aux_Normal.April * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Mai = .Q_v_f_BW_aux_Normal.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Juni = .Q_v_f_BW_aux_Normal.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Juli = .Q_v_f_BW_aux_Normal.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.August = .Q_v_f_BW_aux_Normal.August * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.September = .Q_v_f_BW_aux_Normal.September * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Oktober = .Q_v_f_BW_aux_Normal.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.November = .Q_v_f_BW_aux_Normal.November * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_Normal.Dezember = .Q_v_f_BW_aux_Normal.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                            ' The yearly primary total is summed from the months, not converted
                            ' from the yearly final value.
                            .Q_v_p_aux_Normal.Jahr = Jahressumme(.Q_v_p_aux_Normal)
                        ' Weekend auxiliary primary energy uses the same two factors as the
                        ' normal-day case, because no reload happens between the auxiliary factor
                        ' load and this point.
                        Case Is = VarNutzung.WE
                            .Q_v_p_aux_WE.Januar = .Q_v_f_BW_aux_WE.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Februar = .Q_v_f_BW_aux_WE.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Maerz = .Q_v_f_BW_aux_WE.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.April = .Q_v_f_BW_aux_WE.April * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Mai = .Q_v_f_BW_aux_WE.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Juni = .Q_v_f_BW_aux_WE.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Juli = .Q_v_f_BW_aux_WE.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.August = .Q_v_f_BW_aux_WE.August * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.September = .Q_v_f_BW_aux_WE.September * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Oktober = .Q_v_f_BW_aux_WE.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.November = .Q_v_f_BW_aux_WE.November * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Dezember = .Q_v_f_BW_aux_WE.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                            .Q_v_p_aux_WE.Jahr = Jahressumme(.Q_v_p_aux_WE)
                    End Select
                End With

                ' Luftvolumenstrom
                Dim V_V_mech As VarErgebnisse
                ' The monthly air flow chosen here scales heating, cooling and humidification
                ' below. The fan power above read the same profile field directly.
                Dim V_mech_b As VarErgebnisse

                Select Case Nutzung
                    Case Is = VarNutzung.Nutz
                        ' V_mech_b is read here from the same profile field the fan formulas used.
                        ' Heating, cooling and humidification each multiply by it month by month
                        ' and divide by 1000.
                        V_mech_b = .Luftaufbereitung_Normal_Werte.V_mech_b
                        ' From here on Bilanzanteil_Tage holds the zone's normal-day balance
                        ' share, not a day count.
                        Bilanzanteil_Tage = DLL_Zone.Bilanzanteil_Normal
                        ' V_V_mech is the profile's flow value that is clamped and then used for
                        ' the coefficient correction.
                        V_V_mech = .Luftaufbereitung_Normal_Werte.v_V_mech
                    Case Is = VarNutzung.WE
                        ' Weekend flow from Luftaufbereitung_WE_Werte, matching what the weekend
                        ' fan power used above.
                        V_mech_b = .Luftaufbereitung_WE_Werte.V_mech_b
                        ' Weekend balance share. The demand formulas below read
                        ' DLL_Zone.Bilanzanteil_WE directly.
                        Bilanzanteil_Tage = DLL_Zone.Bilanzanteil_WE
                        ' The clamp and the coefficient correction below act on this local,
                        ' whichever Nutzung supplied it.
                        V_V_mech = .Luftaufbereitung_WE_Werte.v_V_mech
                End Select
                ' Clamps each monthly V_V_mech to the range 14 to 22 before the coefficient
                ' correction. The lower bound is applied first and the upper bound second, so
                ' every value ends up inside the range whatever it was before.
                With V_V_mech
                    ' Examples of the clamp: a month value of 10 becomes 14, 25 becomes 22, and 18
                    ' or 16.5 stay unchanged.
                    If .Januar < 14 Then .Januar = 14
                    If .Februar < 14 Then .Februar = 14
                    If .Maerz < 14 Then .Maerz = 14
                    If .April < 14 Then .April = 14
                    If .Mai < 14 Then .Mai = 14
                    If .Juni < 14 Then .Juni = 14
                    If .Juli < 14 Then .Juli = 14
                    If .August < 14 Then .August = 14
                    If .September < 14 Then .September = 14
                    If .Oktober < 14 Then .Oktober = 14
                    If .November < 14 Then .November = 14
                    If .Dezember < 14 Then .Dezember = 14

                    ' Upper bound of the clamp. Because 14 < 22, swapping this block with the one
                    ' above would give the same result.
                    If .Januar > 22 Then .Januar = 22
                    If .Februar > 22 Then .Februar = 22
                    If .Maerz > 22 Then .Maerz = 22
                    If .April > 22 Then .April = 22
                    If .Mai > 22 Then .Mai = 22
                    If .Juni > 22 Then .Juni = 22
                    If .Juli > 22 Then .Juli = 22
                    If .August > 22 Then .August = 22
                    If .September > 22 Then .September = 22
                    If .Oktober > 22 Then .Oktober = 22
                    If .November > 22 Then .November = 22
                    If .Dezember > 22 Then .Dezember = 22
                End With
                ' Moves the heating and cooling coefficients linearly away from the 18 reference
                ' point. The slope is the lower one (_u) below 18 and the upper one (_o) above it.
                ' Example: V_V_mech = 16, Waerme_qH = 10 and Waerme_gH_u = 0.5 give 10 + 0.5*(16 -
                ' 18) = 9. Because of the clamp above, the offset is never more than 4 in either
                ' direction.
                Select Case V_V_mech.Januar
                    ' At exactly 18 no correction applies, so the table values are used as they
                    ' are. The same three-way rule repeats for each month below.
                    Case Is = 18
                        Tab_A.Waerme_qH.Januar = Tab_A.Waerme_qH.Januar
                        Tab_A.Kaelte_qc.Januar = Tab_A.Kaelte_qc.Januar
                    ' Below 18 the factor (V_V_mech - 18) is negative, so a positive _u slope
                    ' lowers the coefficient. Example: V_V_mech = 14, Kaelte_qc = 8 and
                    ' Kaelte_gc_u = 0.3 give 8 + 0.3 * (14 - 18) = 6.8.
                    Case Is < 18
                        Tab_A.Waerme_qH.Januar = Tab_A.Waerme_qH.Januar + (Tab_A.Waerme_gH_u.Januar * (V_V_mech.Januar - 18))
                        Tab_A.Kaelte_qc.Januar = Tab_A.Kaelte_qc.Januar + (Tab_A.Kaelte_gc_u.Januar * (V_V_mech.Januar - 18))
                    ' Above 18 the _o slopes apply. Example: V_V_mech = 22, Waerme_qH = 10 and
                    ' Waerme_gH_o = 0.25 give 10 + 0.25 * 4 = 11. The test is an exact Single
                    ' comparison, so 18.001 takes this branch with a very small correction.
                    Case Is > 18
                        Tab_A.Waerme_qH.Januar = Tab_A.Waerme_qH.Januar + (Tab_A.Waerme_gH_o.Januar * (V_V_mech.Januar - 18))
                        Tab_A.Kaelte_qc.Januar = Tab_A.Kaelte_qc.Januar + (Tab_A.Kaelte_gc_o.Januar * (V_V_mech.Januar - 18))
                End Select

                ' Each month is decided on its own V_V_mech value. February may therefore take the
                ' _u slope while January took the _o slope.
                Select Case V_V_mech.Februar
                    Case Is = 18
                        Tab_A.Waerme_qH.Februar = Tab_A.Waerme_qH.Februar
                        Tab_A.Kaelte_qc.Februar = Tab_A.Kaelte_qc.Februar
                    Case Is < 18
                        Tab_A.Waerme_qH.Februar = Tab_A.Waerme_qH.Februar + (Tab_A.Waerme_gH_u.Februar * (V_V_mech.Februar - 18))
                        Tab_A.Kaelte_qc.Februar = Tab_A.Kaelte_qc.Februar + (Tab_A.Kaelte_gc_u.Februar * (V_V_mech.Februar - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Februar = Tab_A.Waerme_qH.Februar + (Tab_A.Waerme_gH_o.Februar * (V_V_mech.Februar - 18))
                        Tab_A.Kaelte_qc.Februar = Tab_A.Kaelte_qc.Februar + (Tab_A.Kaelte_gc_o.Februar * (V_V_mech.Februar - 18))
                End Select

                ' Heating and cooling in one month always take the same branch, because both
                ' depend on the single V_V_mech value for that month.
                Select Case V_V_mech.Maerz
                    Case Is = 18
                        Tab_A.Waerme_qH.Maerz = Tab_A.Waerme_qH.Maerz
                        Tab_A.Kaelte_qc.Maerz = Tab_A.Kaelte_qc.Maerz
                    Case Is < 18
                        Tab_A.Waerme_qH.Maerz = Tab_A.Waerme_qH.Maerz + (Tab_A.Waerme_gH_u.Maerz * (V_V_mech.Maerz - 18))
                        Tab_A.Kaelte_qc.Maerz = Tab_A.Kaelte_qc.Maerz + (Tab_A.Kaelte_gc_u.Maerz * (V_V_mech.Maerz - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Maerz = Tab_A.Waerme_qH.Maerz + (Tab_A.Waerme_gH_o.Maerz * (V_V_mech.Maerz - 18))
                        Tab_A.Kaelte_qc.Maerz = Tab_A.Kaelte_qc.Maerz + (Tab_A.Kaelte_gc_o.Maerz * (V_V_mech.Maerz - 18))
                End Select

                ' Only Waerme_qH and Kaelte_qc are rewritten. The four slope fields keep their
                ' looked-up values, so every month reads unmodified slopes.
                Select Case V_V_mech.April
                    Case Is = 18
                        Tab_A.Waerme_qH.April = Tab_A.Waerme_qH.April
                        Tab_A.Kaelte_qc.April = Tab_A.Kaelte_qc.April
                    Case Is < 18
                        Tab_A.Waerme_qH.April = Tab_A.Waerme_qH.April + (Tab_A.Waerme_gH_u.April * (V_V_mech.April - 18))
                        Tab_A.Kaelte_qc.April = Tab_A.Kaelte_qc.April + (Tab_A.Kaelte_gc_u.April * (V_V_mech.April - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.April = Tab_A.Waerme_qH.April + (Tab_A.Waerme_gH_o.April * (V_V_mech.April - 18))
                        Tab_A.Kaelte_qc.April = Tab_A.Kaelte_qc.April + (Tab_A.Kaelte_gc_o.April * (V_V_mech.April - 18))
                End Select

                ' The lower and upper slopes are separate fields, so the correction need not be
                ' symmetric around 18. With Waerme_gH_u = 0.5 and Waerme_gH_o = 0.2, a flow of 16
                ' lowers qH by 1.0, while a flow of 20 raises it by only 0.4.
                Select Case V_V_mech.Mai
                    Case Is = 18
                        Tab_A.Waerme_qH.Mai = Tab_A.Waerme_qH.Mai
                        Tab_A.Kaelte_qc.Mai = Tab_A.Kaelte_qc.Mai
                    Case Is < 18
                        Tab_A.Waerme_qH.Mai = Tab_A.Waerme_qH.Mai + (Tab_A.Waerme_gH_u.Mai * (V_V_mech.Mai - 18))
                        Tab_A.Kaelte_qc.Mai = Tab_A.Kaelte_qc.Mai + (Tab_A.Kaelte_gc_u.Mai * (V_V_mech.Mai - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Mai = Tab_A.Waerme_qH.Mai + (Tab_A.Waerme_gH_o.Mai * (V_V_mech.Mai - 18))
                        Tab_A.Kaelte_qc.Mai = Tab_A.Kaelte_qc.Mai + (Tab_A.Kaelte_gc_o.Mai * (V_V_mech.Mai - 18))
                End Select

                ' The correction adds to the current Tab_A value instead of recomputing it from
                ' scratch. Running these month blocks a second time on the same Tab_A would add
                ' the offset again.
                Select Case V_V_mech.Juni
                    Case Is = 18
                        Tab_A.Waerme_qH.Juni = Tab_A.Waerme_qH.Juni
                        Tab_A.Kaelte_qc.Juni = Tab_A.Kaelte_qc.Juni
                    Case Is < 18
                        Tab_A.Waerme_qH.Juni = Tab_A.Waerme_qH.Juni + (Tab_A.Waerme_gH_u.Juni * (V_V_mech.Juni - 18))
                        Tab_A.Kaelte_qc.Juni = Tab_A.Kaelte_qc.Juni + (Tab_A.Kaelte_gc_u.Juni * (V_V_mech.Juni - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Juni = Tab_A.Waerme_qH.Juni + (Tab_A.Waerme_gH_o.Juni * (V_V_mech.Juni - 18))
                        Tab_A.Kaelte_qc.Juni = Tab_A.Kaelte_qc.Juni + (Tab_A.Kaelte_gc_o.Juni * (V_V_mech.Juni - 18))
                End Select

                ' A slope of 0 in the table leaves that coefficient unchanged for that month,
                ' whatever the flow.
                Select Case V_V_mech.Juli
                    Case Is = 18
                        Tab_A.Waerme_qH.Juli = Tab_A.Waerme_qH.Juli
                        Tab_A.Kaelte_qc.Juli = Tab_A.Kaelte_qc.Juli
                    Case Is < 18
                        Tab_A.Waerme_qH.Juli = Tab_A.Waerme_qH.Juli + (Tab_A.Waerme_gH_u.Juli * (V_V_mech.Juli - 18))
                        Tab_A.Kaelte_qc.Juli = Tab_A.Kaelte_qc.Juli + (Tab_A.Kaelte_gc_u.Juli * (V_V_mech.Juli - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Juli = Tab_A.Waerme_qH.Juli + (Tab_A.Waerme_gH_o.Juli * (V_V_mech.Juli - 18))
                        Tab_A.Kaelte_qc.Juli = Tab_A.Kaelte_qc.Juli + (Tab_A.Kaelte_gc_o.Juli * (V_V_mech.Juli - 18))
                End Select

                Select Case V_V_mech.August
                    Case Is = 18
                        Tab_A.Waerme_qH.August = Tab_A.Waerme_qH.August
                        Tab_A.Kaelte_qc.August = Tab_A.Kaelte_qc.August
                    Case Is < 18
                        Tab_A.Waerme_qH.August = Tab_A.Waerme_qH.August + (Tab_A.Waerme_gH_u.August * (V_V_mech.August - 18))
                        Tab_A.Kaelte_qc.August = Tab_A.Kaelte_qc.August + (Tab_A.Kaelte_gc_u.August * (V_V_mech.August - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.August = Tab_A.Waerme_qH.August + (Tab_A.Waerme_gH_o.August * (V_V_mech.August - 18))
                        Tab_A.Kaelte_qc.August = Tab_A.Kaelte_qc.August + (Tab_A.Kaelte_gc_o.August * (V_V_mech.August - 18))
                End Select

                Select Case V_V_mech.September
                    Case Is = 18
                        Tab_A.Waerme_qH.September = Tab_A.Waerme_qH.September
                        Tab_A.Kaelte_qc.September = Tab_A.Kaelte_qc.September
                    Case Is < 18
                        Tab_A.Waerme_qH.September = Tab_A.Waerme_qH.September + (Tab_A.Waerme_gH_u.September * (V_V_mech.September - 18))
                        Tab_A.Kaelte_qc.September = Tab_A.Kaelte_qc.September + (Tab_A.Kaelte_gc_u.September * (V_V_mech.September - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.September = Tab_A.Waerme_qH.September + (Tab_A.Waerme_gH_o.September * (V_V_mech.September - 18))
                        Tab_A.Kaelte_qc.September = Tab_A.Kaelte_qc.September + (Tab_A.Kaelte_gc_o.September * (V_V_mech.September - 18))
                End Select

                Select Case V_V_mech.Oktober
                    Case Is = 18
                        Tab_A.Waerme_qH.Oktober = Tab_A.Waerme_qH.Oktober
                        Tab_A.Kaelte_qc.Oktober = Tab_A.Kaelte_qc.Oktober
                    Case Is < 18
                        Tab_A.Waerme_qH.Oktober = Tab_A.Waerme_qH.Oktober + (Tab_A.Waerme_gH_u.Oktober * (V_V_mech.Oktober - 18))
                        Tab_A.Kaelte_qc.Oktober = Tab_A.Kaelte_qc.Oktober + (Tab_A.Kaelte_gc_u.Oktober * (V_V_mech.Oktober - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Oktober = Tab_A.Waerme_qH.Oktober + (Tab_A.Waerme_gH_o.Oktober * (V_V_mech.Oktober - 18))
                        Tab_A.Kaelte_qc.Oktober = Tab_A.Kaelte_qc.Oktober + (Tab_A.Kaelte_gc_o.Oktober * (V_V_mech.Oktober - 18))
                End Select

                Select Case V_V_mech.November
                    Case Is = 18
                        Tab_A.Waerme_qH.November = Tab_A.Waerme_qH.November
                        Tab_A.Kaelte_qc.November = Tab_A.Kaelte_qc.November
                    Case Is < 18
                        Tab_A.Waerme_qH.November = Tab_A.Waerme_qH.November + (Tab_A.Waerme_gH_u.November * (V_V_mech.November - 18))
                        Tab_A.Kaelte_qc.November = Tab_A.Kaelte_qc.November + (Tab_A.Kaelte_gc_u.November * (V_V_mech.November - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.November = Tab_A.Waerme_qH.November + (Tab_A.Waerme_gH_o.November * (V_V_mech.November - 18))
                        Tab_A.Kaelte_qc.November = Tab_A.Kaelte_qc.November + (Tab_A.Kaelte_gc_o.November * (V_V_mech.November - 18))
                End Select

                ' After December, Tab_A holds the corrected coefficients that the heating and
                ' cooling demand formulas read. V_V_mech is not read again in this method.
                Select Case V_V_mech.Dezember
                    Case Is = 18
                        Tab_A.Waerme_qH.Dezember = Tab_A.Waerme_qH.Dezember
                        Tab_A.Kaelte_qc.Dezember = Tab_A.Kaelte_qc.Dezember
                    Case Is < 18
                        Tab_A.Waerme_qH.Dezember = Tab_A.Waerme_qH.Dezember + (Tab_A.Waerme_gH_u.Dezember * (V_V_mech.Dezember - 18))
                        Tab_A.Kaelte_qc.Dezember = Tab_A.Kaelte_qc.Dezember + (Tab_A.Kaelte_gc_u.Dezember * (V_V_mech.Dezember - 18))
                    Case Is > 18
                        Tab_A.Waerme_qH.Dezember = Tab_A.Waerme_qH.Dezember + (Tab_A.Waerme_gH_o.Dezember * (V_V_mech.Dezember - 18))
                        Tab_A.Kaelte_qc.Dezember = Tab_A.Kaelte_qc.Dezember + (Tab_A.Kaelte_gc_o.Dezember * (V_V_mech.Dezember - 18))
                End Select

                ' f_nut scales the heating coefficient for run times other than 12 hours. It is a
                ' cubic in (Nutzungsdauer - 12) and is exactly 1 at 12 hours. Example: 14 hours
                ' gives d = 2, so f_nut = 1 + 0.006333*2 - 0.0002689*4 + 0.00000694*8 = 1 +
                ' 0.012666 - 0.0010756 + 0.0000555 ≈ 1.01165.
                Dim f_nut As Single = 1 + (0.006333 * (Nutzungsdauer - 12) - 0.0002689 * (Nutzungsdauer - 12) ^ 2 + 0.00000694 * (Nutzungsdauer - 12) ^ 3)
                ' f_nut_c starts at 0 and is set only for Feuchteanforderung 0, 1 or 2. Any other
                ' value leaves it at 0, so every monthly cooling result below becomes zero without
                ' any error.
                Dim f_nut_c As Single = 0
                ' f_nut_f stays 1 and nothing changes it, so humidification is scaled only by
                ' Nutzungsdauer / 12 and the balance share, with no run-time correction.
                Dim f_nut_f As Single = 1
                'Feuchteanforderung faktor
                Select Case .Luftaufbereitung.Feuchteanforderung
                    ' Feuchteanforderung was also passed to Anlagennummer. The same setting
                    ' therefore decides both the system number used for the table lookups and
                    ' which cooling run-time polynomial applies.
                    Case Is = 1
                        ' Cubic for humidity requirement 1. It is also 1 at 12 hours and falls as
                        ' the run time grows. Example: 14 hours gives 1 - 0.01552*2 - 0.0008073*4
                        ' - 0.00001302*8 = 1 - 0.03104 - 0.0032292 - 0.0001042 ≈ 0.96563.
                        f_nut_c = 1 - (15.52 / 1000) * (Nutzungsdauer - 12) - (0.8073 / 1000) * (Nutzungsdauer - 12) ^ 2 - (0.1302 / 10000) * (Nutzungsdauer - 12) ^ 3
                    Case Is = 0, 2
                        ' Cubic shared by humidity requirements 0 and 2. Its quadratic term is
                        ' added, unlike the case above. Example: 14 hours gives 1 - 0.005583*2 +
                        ' 0.0002153*4 - 0.00006597*8 = 1 - 0.011166 + 0.0008612 - 0.0005278 ≈
                        ' 0.98917.
                        f_nut_c = 1 - (5.583 / 1000) * (Nutzungsdauer - 12) + (0.2153 / 1000) * (Nutzungsdauer - 12) ^ 2 - (0.6597 / 10000) * (Nutzungsdauer - 12) ^ 3
                End Select

                ' Berechnung: Heizen
                If .Luftaufbereitung.Heizregister_vorhanden = True Then

                    ' In this branch only the fields of the current Nutzung are written, while the
                    ' Else branch below clears the heating results of both cases.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' In this nested With, Tab_A, V_mech_b, f_nut and Nutzungsdauer are
                            ' locals of this call, and zone settings are reached through DLL_Zone
                            ' by name.
                            With DLL_Zone_Ergebnisse
                                ' Specific heating demand = corrected qH * (run time / 12) * f_nut
                                ' * balance share. Example: qH = 10, 14 hours, f_nut ≈ 1.01165 and
                                ' a share of 0.7 give 10 * 1.16667 * 1.01165 * 0.7 ≈ 8.26.
                                .q_h_Normal.Januar = Tab_A.Waerme_qH.Januar * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                ' At 12 hours f_nut is exactly 1 and Nutzungsdauer / 12 is 1, so
                                ' q_h reduces to qH times the balance share. Example: qH = 10 and
                                ' a share of 0.7 give 7.
                                .q_h_Normal.Februar = Tab_A.Waerme_qH.Februar * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                ' At 24 hours, d = 12 gives f_nut = 1 + 0.075996 - 0.0387216 +
                                ' 0.01199232 ≈ 1.04927. Then qH = 10 and a share of 0.7 give 10 *
                                ' 2 * 1.04927 * 0.7 ≈ 14.69.
                                .q_h_Normal.Maerz = Tab_A.Waerme_qH.Maerz * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                ' With a run time of 0, Nutzungsdauer / 12 is 0 and every month
                                ' becomes 0, even though f_nut itself is then about 1 - 0.075996 -
                                ' 0.0387216 - 0.01199232 ≈ 0.8733.
                                .q_h_Normal.April = Tab_A.Waerme_qH.April * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.Mai = Tab_A.Waerme_qH.Mai * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.Juni = Tab_A.Waerme_qH.Juni * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.Juli = Tab_A.Waerme_qH.Juli * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.August = Tab_A.Waerme_qH.August * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.September = Tab_A.Waerme_qH.September * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.Oktober = Tab_A.Waerme_qH.Oktober * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.November = Tab_A.Waerme_qH.November * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal
                                .q_h_Normal.Dezember = Tab_A.Waerme_qH.Dezember * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_Normal

                                ' Scales the specific value by the monthly air flow, divided by
                                ' 1000. Example: q_h = 20 and V_mech_b = 5000 give 100.
                                .Q_vh_b_Normal.Januar = .q_h_Normal.Januar * V_mech_b.Januar / 1000
                                ' The demand is scaled by the unclamped monthly flow V_mech_b, not
                                ' by the clamped V_V_mech. The clamp affects only the
                                ' coefficients.
                                .Q_vh_b_Normal.Februar = .q_h_Normal.Februar * V_mech_b.Februar / 1000
                                .Q_vh_b_Normal.Maerz = .q_h_Normal.Maerz * V_mech_b.Maerz / 1000
                                .Q_vh_b_Normal.April = .q_h_Normal.April * V_mech_b.April / 1000
                                .Q_vh_b_Normal.Mai = .q_h_Normal.Mai * V_mech_b.Mai / 1000
                                .Q_vh_b_Normal.Juni = .q_h_Normal.Juni * V_mech_b.Juni / 1000
                                .Q_vh_b_Normal.Juli = .q_h_Normal.Juli * V_mech_b.Juli / 1000
                                .Q_vh_b_Normal.August = .q_h_Normal.August * V_mech_b.August / 1000
                                .Q_vh_b_Normal.September = .q_h_Normal.September * V_mech_b.September / 1000
                                .Q_vh_b_Normal.Oktober = .q_h_Normal.Oktober * V_mech_b.Oktober / 1000
                                .Q_vh_b_Normal.November = .q_h_Normal.November * V_mech_b.November / 1000
                                .Q_vh_b_Normal.Dezember = .q_h_Normal.Dezember * V_mech_b.Dezember / 1000
                                .Q_vh_b_Normal.Jahr = Jahressumme(.Q_vh_b_Normal)

                                ' The transfer loss is the share not covered by the transfer
                                ' efficiency. Example: an efficiency of 0.9 and Q_vh_b = 1000 give
                                ' 100. An efficiency above 1 makes this term negative.
                                .Q_vh_ce_Normal.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Januar
                                ' An efficiency of exactly 1 makes the transfer loss 0, so final
                                ' energy then equals the demand.
                                .Q_vh_ce_Normal.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Februar
                                .Q_vh_ce_Normal.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Maerz
                                .Q_vh_ce_Normal.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.April
                                .Q_vh_ce_Normal.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Mai
                                .Q_vh_ce_Normal.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Juni
                                .Q_vh_ce_Normal.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Juli
                                .Q_vh_ce_Normal.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.August
                                .Q_vh_ce_Normal.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.September
                                .Q_vh_ce_Normal.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Oktober
                                .Q_vh_ce_Normal.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.November
                                .Q_vh_ce_Normal.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_Normal.Dezember
                                .Q_vh_ce_Normal.Jahr = Jahressumme(.Q_vh_ce_Normal)

                                ' The distribution loss is set to zero, so the final energy below
                                ' is only demand plus transfer loss. Example: 1000 + 100 + 0 =
                                ' 1100.
                                .Q_vh_d_Normal = Nullnummer(0)

                                ' Final energy on gross calorific basis. The net value and the
                                ' primary value below are both derived from it, so it must be
                                ' complete before they are computed.
                                .Q_vh_f_BW_Normal.Januar = .Q_vh_b_Normal.Januar + .Q_vh_ce_Normal.Januar + .Q_vh_d_Normal.Januar
                                ' Example: Q_vh_b = 800 and an efficiency of 0.9 give Q_vh_ce = 80
                                ' and final energy 800 + 80 + 0 = 880.
                                .Q_vh_f_BW_Normal.Februar = .Q_vh_b_Normal.Februar + .Q_vh_ce_Normal.Februar + .Q_vh_d_Normal.Februar
                                .Q_vh_f_BW_Normal.Maerz = .Q_vh_b_Normal.Maerz + .Q_vh_ce_Normal.Maerz + .Q_vh_d_Normal.Maerz
                                .Q_vh_f_BW_Normal.April = .Q_vh_b_Normal.April + .Q_vh_ce_Normal.April + .Q_vh_d_Normal.April
                                .Q_vh_f_BW_Normal.Mai = .Q_vh_b_Normal.Mai + .Q_vh_ce_Normal.Mai + .Q_vh_d_Normal.Mai
                                .Q_vh_f_BW_Normal.Juni = .Q_vh_b_Normal.Juni + .Q_vh_ce_Normal.Juni + .Q_vh_d_Normal.Juni
                                .Q_vh_f_BW_Normal.Juli = .Q_vh_b_Normal.Juli + .Q_vh_ce_Normal.Juli + .Q_vh_d_Normal.Juli
                                .Q_vh_f_BW_Normal.August = .Q_vh_b_Normal.August + .Q_vh_ce_Normal.August + .Q_vh_d_Normal.August
                                .Q_vh_f_BW_Normal.September = .Q_vh_b_Normal.September + .Q_vh_ce_Normal.September + .Q_vh_d_Normal.September
                                .Q_vh_f_BW_Normal.Oktober = .Q_vh_b_Normal.Oktober + .Q_vh_ce_Normal.Oktober + .Q_vh_d_Normal.Oktober
                                .Q_vh_f_BW_Normal.November = .Q_vh_b_Normal.November + .Q_vh_ce_Normal.November + .Q_vh_d_Normal.November
                                .Q_vh_f_BW_Normal.Dezember = .Q_vh_b_Normal.Dezember + .Q_vh_ce_Normal.Dezember + .Q_vh_d_Normal.Dezember
                                .Q_vh_f_BW_Normal.Jahr = Jahressumme(.Q_vh_f_BW_Normal)
                            End With

                        ' Weekend heating writes only the _WE fields. V_mech_b and Nutzungsdauer
                        ' were both taken from the weekend sources earlier in this call.
                        Case Is = VarNutzung.WE
                            With DLL_Zone_Ergebnisse

                                ' The weekend heating demand uses the same corrected qH and f_nut
                                ' as normal days. Only the balance share and the run time from the
                                ' weekend profile differ.
                                .q_h_WE.Januar = Tab_A.Waerme_qH.Januar * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Februar = Tab_A.Waerme_qH.Februar * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Maerz = Tab_A.Waerme_qH.Maerz * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.April = Tab_A.Waerme_qH.April * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Mai = Tab_A.Waerme_qH.Mai * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Juni = Tab_A.Waerme_qH.Juni * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Juli = Tab_A.Waerme_qH.Juli * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.August = Tab_A.Waerme_qH.August * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.September = Tab_A.Waerme_qH.September * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Oktober = Tab_A.Waerme_qH.Oktober * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.November = Tab_A.Waerme_qH.November * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE
                                .q_h_WE.Dezember = Tab_A.Waerme_qH.Dezember * (Nutzungsdauer / 12) * f_nut * DLL_Zone.Bilanzanteil_WE

                                .Q_vh_b_WE.Januar = .q_h_WE.Januar * V_mech_b.Januar / 1000
                                .Q_vh_b_WE.Februar = .q_h_WE.Februar * V_mech_b.Februar / 1000
                                .Q_vh_b_WE.Maerz = .q_h_WE.Maerz * V_mech_b.Maerz / 1000
                                .Q_vh_b_WE.April = .q_h_WE.April * V_mech_b.April / 1000
                                .Q_vh_b_WE.Mai = .q_h_WE.Mai * V_mech_b.Mai / 1000
                                .Q_vh_b_WE.Juni = .q_h_WE.Juni * V_mech_b.Juni / 1000
                                .Q_vh_b_WE.Juli = .q_h_WE.Juli * V_mech_b.Juli / 1000
                                .Q_vh_b_WE.August = .q_h_WE.August * V_mech_b.August / 1000
                                .Q_vh_b_WE.September = .q_h_WE.September * V_mech_b.September / 1000
                                .Q_vh_b_WE.Oktober = .q_h_WE.Oktober * V_mech_b.Oktober / 1000
                                .Q_vh_b_WE.November = .q_h_WE.November * V_mech_b.November / 1000
                                .Q_vh_b_WE.Dezember = .q_h_WE.Dezember * V_mech_b.Dezember / 1000
                                .Q_vh_b_WE.Jahr = Jahressumme(.Q_vh_b_WE)

                                ' The transfer efficiency is a zone-wide setting, so normal-day
                                ' and weekend heating share the same loss ratio.
                                .Q_vh_ce_WE.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Januar
                                .Q_vh_ce_WE.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Februar
                                .Q_vh_ce_WE.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Maerz
                                .Q_vh_ce_WE.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.April
                                .Q_vh_ce_WE.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Mai
                                .Q_vh_ce_WE.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Juni
                                .Q_vh_ce_WE.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Juli
                                .Q_vh_ce_WE.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.August
                                .Q_vh_ce_WE.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.September
                                .Q_vh_ce_WE.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Oktober
                                .Q_vh_ce_WE.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.November
                                .Q_vh_ce_WE.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Heizen) * .Q_vh_b_WE.Dezember
                                .Q_vh_ce_WE.Jahr = Jahressumme(.Q_vh_ce_WE)

                                ' The weekend distribution loss is set to the Nullnummer(0) value
                                ' on each weekend call, as for normal days, so the sum below is
                                ' demand plus transfer loss.
                                .Q_vh_d_WE = Nullnummer(0)

                                ' Example: a weekend Q_vh_b of 200 with an efficiency of 0.9 gives
                                ' 200 + 20 + 0 = 220.
                                .Q_vh_f_BW_WE.Januar = .Q_vh_b_WE.Januar + .Q_vh_ce_WE.Januar + .Q_vh_d_WE.Januar
                                .Q_vh_f_BW_WE.Februar = .Q_vh_b_WE.Februar + .Q_vh_ce_WE.Februar + .Q_vh_d_WE.Februar
                                .Q_vh_f_BW_WE.Maerz = .Q_vh_b_WE.Maerz + .Q_vh_ce_WE.Maerz + .Q_vh_d_WE.Maerz
                                .Q_vh_f_BW_WE.April = .Q_vh_b_WE.April + .Q_vh_ce_WE.April + .Q_vh_d_WE.April
                                .Q_vh_f_BW_WE.Mai = .Q_vh_b_WE.Mai + .Q_vh_ce_WE.Mai + .Q_vh_d_WE.Mai
                                .Q_vh_f_BW_WE.Juni = .Q_vh_b_WE.Juni + .Q_vh_ce_WE.Juni + .Q_vh_d_WE.Juni
                                .Q_vh_f_BW_WE.Juli = .Q_vh_b_WE.Juli + .Q_vh_ce_WE.Juli + .Q_vh_d_WE.Juli
                                .Q_vh_f_BW_WE.August = .Q_vh_b_WE.August + .Q_vh_ce_WE.August + .Q_vh_d_WE.August
                                .Q_vh_f_BW_WE.September = .Q_vh_b_WE.September + .Q_vh_ce_WE.September + .Q_vh_d_WE.September
                                .Q_vh_f_BW_WE.Oktober = .Q_vh_b_WE.Oktober + .Q_vh_ce_WE.Oktober + .Q_vh_d_WE.Oktober
                                .Q_vh_f_BW_WE.November = .Q_vh_b_WE.November + .Q_vh_ce_WE.November + .Q_vh_d_WE.November
                                .Q_vh_f_BW_WE.Dezember = .Q_vh_b_WE.Dezember + .Q_vh_ce_WE.Dezember + .Q_vh_d_WE.Dezember
                                .Q_vh_f_BW_WE.Jahr = Jahressumme(.Q_vh_f_BW_WE)
                            End With
                    End Select

                    ' f_Heizwert and PE_fact_Erneuerbar are reloaded here for the heating carrier.
                    ' Each of the heating, cooling and humidification blocks reloads them before
                    ' use, so a block moved elsewhere must keep its own reload.
                    f_Heizwert = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_h).Faktor_fHS_HI
                    ' Energietraeger_h is the zone's heating carrier setting and selects which
                    ' Primaerenergiefaktor entry applies. The cooling and humidification blocks
                    ' use their own carrier settings.
                    PE_fact_Erneuerbar = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_h).PE_Faktor_Erneuerbarer_Anteil

                    ' Both the net heating result and the primary values read Q_vh_f_BW, and
                    ' neither depends on the other.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' The net calorific result for heating uses the heating carrier's
                            ' factor just loaded.
                            DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal, f_Heizwert)
                        Case Is = VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vh_f_BW_WE, f_Heizwert)
                    End Select

                    ' Heating primary energy uses the factors just reloaded from the heating
                    ' carrier, not the auxiliary-energy factors set earlier.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            With DLL_Zone_Ergebnisse
                                ' Heating primary energy uses the heating carrier's factors.
                                ' Example: 1100 * 1.1 / 1.11 ≈ 1090.1.
                                .Q_vh_p_Normal.Januar = .Q_vh_f_BW_Normal.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Februar = .Q_vh_f_BW_Normal.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Maerz = .Q_vh_f_BW_Normal.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.April = .Q_vh_f_BW_Normal.April * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Mai = .Q_vh_f_BW_Normal.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Juni = .Q_vh_f_BW_Normal.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Juli = .Q_vh_f_BW_Normal.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.August = .Q_vh_f_BW_Normal.August * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.September = .Q_vh_f_BW_Normal.September * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Oktober = .Q_vh_f_BW_Normal.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.November = .Q_vh_f_BW_Normal.November * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Dezember = .Q_vh_f_BW_Normal.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_Normal.Jahr = Jahressumme(.Q_vh_p_Normal)
                            End With
                        ' Weekend heating primary energy uses the same heating carrier factors.
                        Case Is = VarNutzung.WE
                            With DLL_Zone_Ergebnisse
                                .Q_vh_p_WE.Januar = .Q_vh_f_BW_WE.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Februar = .Q_vh_f_BW_WE.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Maerz = .Q_vh_f_BW_WE.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.April = .Q_vh_f_BW_WE.April * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Mai = .Q_vh_f_BW_WE.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Juni = .Q_vh_f_BW_WE.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Juli = .Q_vh_f_BW_WE.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.August = .Q_vh_f_BW_WE.August * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.September = .Q_vh_f_BW_WE.September * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Oktober = .Q_vh_f_BW_WE.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.November = .Q_vh_f_BW_WE.November * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Dezember = .Q_vh_f_BW_WE.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vh_p_WE.Jahr = Jahressumme(.Q_vh_p_WE)
                            End With
                    End Select
                Else
                    ' With no heating coil, this branch zeroes both the normal-day and the weekend
                    ' results, whichever Nutzung was passed in. A later call for the other case
                    ' zeroes them again, so the two stay consistent.
                    DLL_Zone_Ergebnisse.q_h_Normal = Nullnummer(0)
                    ' This branch does not reload f_Heizwert or PE_fact_Erneuerbar. They keep the
                    ' auxiliary-energy factors until the cooling or humidification block reloads
                    ' them.
                    DLL_Zone_Ergebnisse.Q_vh_b_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_ce_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_d_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_p_Normal = Nullnummer(0)

                    DLL_Zone_Ergebnisse.q_h_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_b_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_ce_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_d_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_BW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vh_p_WE = Nullnummer(0)
                End If

                'Berechnung: Kühlen #############################################################################################################

                If .Luftaufbereitung.Kuehlregister_vorhanden = True Then
                    ' The cooling branch follows the heating pattern step by step: demand, flow
                    ' scaling, transfer loss, zero distribution loss and final energy, then net
                    ' and primary values with the cooling carrier.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' As for heating, the leading dot here refers to DLL_Zone_Ergebnisse,
                            ' and Tab_A, V_mech_b and f_nut_c are locals of this call.
                            With DLL_Zone_Ergebnisse
                                ' Cooling uses f_nut_c in place of f_nut. For a humidity
                                ' requirement outside 0 to 2 that factor is 0, and every month
                                ' here becomes 0.
                                .q_c_Normal.Januar = Tab_A.Kaelte_qc.Januar * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                ' At 12 hours both Nutzungsdauer / 12 and f_nut_c are 1, so q_c is
                                ' qc times the share; qc = 8 and a share of 0.7 give 5.6. At 14
                                ' hours with humidity requirement 1, the result is 8 * 1.16667 *
                                ' 0.96563 * 0.7 ≈ 6.31.
                                .q_c_Normal.Februar = Tab_A.Kaelte_qc.Februar * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                ' At 24 hours f_nut_c is 1 - 0.18624 - 0.1162512 - 0.02249856 ≈
                                ' 0.6750 for requirement 1. For requirements 0 and 2 it is 1 -
                                ' 0.066996 + 0.0310032 - 0.11399616 ≈ 0.8500. Longer run times
                                ' therefore raise q_c by less than the Nutzungsdauer / 12 ratio
                                ' alone.
                                .q_c_Normal.Maerz = Tab_A.Kaelte_qc.Maerz * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.April = Tab_A.Kaelte_qc.April * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.Mai = Tab_A.Kaelte_qc.Mai * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.Juni = Tab_A.Kaelte_qc.Juni * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.Juli = Tab_A.Kaelte_qc.Juli * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.August = Tab_A.Kaelte_qc.August * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.September = Tab_A.Kaelte_qc.September * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.Oktober = Tab_A.Kaelte_qc.Oktober * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.November = Tab_A.Kaelte_qc.November * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal
                                .q_c_Normal.Dezember = Tab_A.Kaelte_qc.Dezember * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_Normal

                                ' Same flow scaling as for heating. Example: q_c = 12 and V_mech_b
                                ' = 5000 give 60.
                                .Q_vc_b_Normal.Januar = .q_c_Normal.Januar * V_mech_b.Januar / 1000
                                ' Cooling demand, like heating, uses the unclamped V_mech_b.
                                .Q_vc_b_Normal.Februar = .q_c_Normal.Februar * V_mech_b.Februar / 1000
                                .Q_vc_b_Normal.Maerz = .q_c_Normal.Maerz * V_mech_b.Maerz / 1000
                                .Q_vc_b_Normal.April = .q_c_Normal.April * V_mech_b.April / 1000
                                .Q_vc_b_Normal.Mai = .q_c_Normal.Mai * V_mech_b.Mai / 1000
                                .Q_vc_b_Normal.Juni = .q_c_Normal.Juni * V_mech_b.Juni / 1000
                                .Q_vc_b_Normal.Juli = .q_c_Normal.Juli * V_mech_b.Juli / 1000
                                .Q_vc_b_Normal.August = .q_c_Normal.August * V_mech_b.August / 1000
                                .Q_vc_b_Normal.September = .q_c_Normal.September * V_mech_b.September / 1000
                                .Q_vc_b_Normal.Oktober = .q_c_Normal.Oktober * V_mech_b.Oktober / 1000
                                .Q_vc_b_Normal.November = .q_c_Normal.November * V_mech_b.November / 1000
                                .Q_vc_b_Normal.Dezember = .q_c_Normal.Dezember * V_mech_b.Dezember / 1000
                                .Q_vc_b_Normal.Jahr = Jahressumme(.Q_vc_b_Normal)

                                ' Cooling transfer loss uses the separate cooling efficiency.
                                ' Example: an efficiency of 0.95 and Q_vc_b = 60 give 3.
                                .Q_vc_ce_Normal.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Januar
                                ' Cooling has its own transfer efficiency, and the heating
                                ' efficiency plays no part here. A value of 1 makes the loss 0.
                                .Q_vc_ce_Normal.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Februar
                                .Q_vc_ce_Normal.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Maerz
                                .Q_vc_ce_Normal.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.April
                                .Q_vc_ce_Normal.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Mai
                                .Q_vc_ce_Normal.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Juni
                                .Q_vc_ce_Normal.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Juli
                                .Q_vc_ce_Normal.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.August
                                .Q_vc_ce_Normal.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.September
                                .Q_vc_ce_Normal.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Oktober
                                .Q_vc_ce_Normal.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.November
                                .Q_vc_ce_Normal.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_Normal.Dezember
                                .Q_vc_ce_Normal.Jahr = Jahressumme(.Q_vc_ce_Normal)

                                ' The cooling distribution loss is zero as well, so final energy =
                                ' demand + transfer loss.
                                .Q_vc_d_Normal = Nullnummer(0)

                                ' Example: Q_vc_b = 60 and Q_vc_ce = 3 give final energy 60 + 3 +
                                ' 0 = 63.
                                .Q_vc_f_BW_Normal.Januar = .Q_vc_b_Normal.Januar + .Q_vc_ce_Normal.Januar + .Q_vc_d_Normal.Januar
                                .Q_vc_f_BW_Normal.Februar = .Q_vc_b_Normal.Februar + .Q_vc_ce_Normal.Februar + .Q_vc_d_Normal.Februar
                                .Q_vc_f_BW_Normal.Maerz = .Q_vc_b_Normal.Maerz + .Q_vc_ce_Normal.Maerz + .Q_vc_d_Normal.Maerz
                                .Q_vc_f_BW_Normal.April = .Q_vc_b_Normal.April + .Q_vc_ce_Normal.April + .Q_vc_d_Normal.April
                                .Q_vc_f_BW_Normal.Mai = .Q_vc_b_Normal.Mai + .Q_vc_ce_Normal.Mai + .Q_vc_d_Normal.Mai
                                .Q_vc_f_BW_Normal.Juni = .Q_vc_b_Normal.Juni + .Q_vc_ce_Normal.Juni + .Q_vc_d_Normal.Juni
                                .Q_vc_f_BW_Normal.Juli = .Q_vc_b_Normal.Juli + .Q_vc_ce_Normal.Juli + .Q_vc_d_Normal.Juli
                                .Q_vc_f_BW_Normal.August = .Q_vc_b_Normal.August + .Q_vc_ce_Normal.August + .Q_vc_d_Normal.August
                                .Q_vc_f_BW_Normal.September = .Q_vc_b_Normal.September + .Q_vc_ce_Normal.September + .Q_vc_d_Normal.September
                                .Q_vc_f_BW_Normal.Oktober = .Q_vc_b_Normal.Oktober + .Q_vc_ce_Normal.Oktober + .Q_vc_d_Normal.Oktober
                                .Q_vc_f_BW_Normal.November = .Q_vc_b_Normal.November + .Q_vc_ce_Normal.November + .Q_vc_d_Normal.November
                                .Q_vc_f_BW_Normal.Dezember = .Q_vc_b_Normal.Dezember + .Q_vc_ce_Normal.Dezember + .Q_vc_d_Normal.Dezember
                                .Q_vc_f_BW_Normal.Jahr = Jahressumme(.Q_vc_f_BW_Normal)
                            End With

                        ' f_nut_c was computed from this call's Nutzungsdauer. Weekend cooling
                        ' therefore uses the weekend run time both in the ratio and in the
                        ' polynomial.
                        Case Is = VarNutzung.WE
                            With DLL_Zone_Ergebnisse
                                ' Weekend cooling demand uses the flow-corrected Kaelte_qc and the
                                ' weekend balance share.
                                .q_c_WE.Januar = Tab_A.Kaelte_qc.Januar * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Februar = Tab_A.Kaelte_qc.Februar * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Maerz = Tab_A.Kaelte_qc.Maerz * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.April = Tab_A.Kaelte_qc.April * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Mai = Tab_A.Kaelte_qc.Mai * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Juni = Tab_A.Kaelte_qc.Juni * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Juli = Tab_A.Kaelte_qc.Juli * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.August = Tab_A.Kaelte_qc.August * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.September = Tab_A.Kaelte_qc.September * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Oktober = Tab_A.Kaelte_qc.Oktober * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.November = Tab_A.Kaelte_qc.November * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE
                                .q_c_WE.Dezember = Tab_A.Kaelte_qc.Dezember * (Nutzungsdauer / 12) * f_nut_c * DLL_Zone.Bilanzanteil_WE

                                .Q_vc_b_WE.Januar = .q_c_WE.Januar * V_mech_b.Januar / 1000
                                .Q_vc_b_WE.Februar = .q_c_WE.Februar * V_mech_b.Februar / 1000
                                .Q_vc_b_WE.Maerz = .q_c_WE.Maerz * V_mech_b.Maerz / 1000
                                .Q_vc_b_WE.April = .q_c_WE.April * V_mech_b.April / 1000
                                .Q_vc_b_WE.Mai = .q_c_WE.Mai * V_mech_b.Mai / 1000
                                .Q_vc_b_WE.Juni = .q_c_WE.Juni * V_mech_b.Juni / 1000
                                .Q_vc_b_WE.Juli = .q_c_WE.Juli * V_mech_b.Juli / 1000
                                .Q_vc_b_WE.August = .q_c_WE.August * V_mech_b.August / 1000
                                .Q_vc_b_WE.September = .q_c_WE.September * V_mech_b.September / 1000
                                .Q_vc_b_WE.Oktober = .q_c_WE.Oktober * V_mech_b.Oktober / 1000
                                .Q_vc_b_WE.November = .q_c_WE.November * V_mech_b.November / 1000
                                .Q_vc_b_WE.Dezember = .q_c_WE.Dezember * V_mech_b.Dezember / 1000
                                .Q_vc_b_WE.Jahr = Jahressumme(.Q_vc_b_WE)

                                .Q_vc_ce_WE.Januar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Januar
                                .Q_vc_ce_WE.Februar = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Februar
                                .Q_vc_ce_WE.Maerz = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Maerz
                                .Q_vc_ce_WE.April = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.April
                                .Q_vc_ce_WE.Mai = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Mai
                                .Q_vc_ce_WE.Juni = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Juni
                                .Q_vc_ce_WE.Juli = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Juli
                                .Q_vc_ce_WE.August = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.August
                                .Q_vc_ce_WE.September = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.September
                                .Q_vc_ce_WE.Oktober = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Oktober
                                .Q_vc_ce_WE.November = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.November
                                .Q_vc_ce_WE.Dezember = (1 - DLL_Zone.Luftaufbereitung.Nutzungsgrad_Uebergabe_Kuehlen) * .Q_vc_b_WE.Dezember
                                .Q_vc_ce_WE.Jahr = Jahressumme(.Q_vc_ce_WE)

                                ' The distribution loss is reset to the Nullnummer(0) value here
                                ' as well, so weekend final energy is demand plus transfer loss.
                                .Q_vc_d_WE = Nullnummer(0)

                                .Q_vc_f_BW_WE.Januar = .Q_vc_b_WE.Januar + .Q_vc_ce_WE.Januar + .Q_vc_d_WE.Januar
                                .Q_vc_f_BW_WE.Februar = .Q_vc_b_WE.Februar + .Q_vc_ce_WE.Februar + .Q_vc_d_WE.Februar
                                .Q_vc_f_BW_WE.Maerz = .Q_vc_b_WE.Maerz + .Q_vc_ce_WE.Maerz + .Q_vc_d_WE.Maerz
                                .Q_vc_f_BW_WE.April = .Q_vc_b_WE.April + .Q_vc_ce_WE.April + .Q_vc_d_WE.April
                                .Q_vc_f_BW_WE.Mai = .Q_vc_b_WE.Mai + .Q_vc_ce_WE.Mai + .Q_vc_d_WE.Mai
                                .Q_vc_f_BW_WE.Juni = .Q_vc_b_WE.Juni + .Q_vc_ce_WE.Juni + .Q_vc_d_WE.Juni
                                .Q_vc_f_BW_WE.Juli = .Q_vc_b_WE.Juli + .Q_vc_ce_WE.Juli + .Q_vc_d_WE.Juli
                                .Q_vc_f_BW_WE.August = .Q_vc_b_WE.August + .Q_vc_ce_WE.August + .Q_vc_d_WE.August
                                .Q_vc_f_BW_WE.September = .Q_vc_b_WE.September + .Q_vc_ce_WE.September + .Q_vc_d_WE.September
                                .Q_vc_f_BW_WE.Oktober = .Q_vc_b_WE.Oktober + .Q_vc_ce_WE.Oktober + .Q_vc_d_WE.Oktober
                                .Q_vc_f_BW_WE.November = .Q_vc_b_WE.November + .Q_vc_ce_WE.November + .Q_vc_d_WE.November
                                .Q_vc_f_BW_WE.Dezember = .Q_vc_b_WE.Dezember + .Q_vc_ce_WE.Dezember + .Q_vc_d_WE.Dezember
                                .Q_vc_f_BW_WE.Jahr = Jahressumme(.Q_vc_f_BW_WE)
                            End With
                    End Select


                    ' These lines reload the factors for the cooling carrier and replace the
                    ' heating carrier's values set above.
                    f_Heizwert = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_c).Faktor_fHS_HI
                    ' Energietraeger_c selects the cooling carrier's Primaerenergiefaktor entry.
                    PE_fact_Erneuerbar = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_c).PE_Faktor_Erneuerbarer_Anteil

                    ' Berechnung_Heizwert here uses the cooling carrier's factor just loaded.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' The cooling net calorific result uses the cooling carrier's factor.
                            DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal, f_Heizwert)
                        Case Is = VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vc_f_BW_WE, f_Heizwert)
                    End Select

                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            'Primärenergie für Kühlen
                            With DLL_Zone_Ergebnisse
                                ' The cooling primary energy computed here is the value the
                                ' reference-building reduction acts on.
                                .Q_vc_p_Normal.Januar = .Q_vc_f_BW_Normal.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                                ' Example: final energy 63 with a PE factor of 2.0 and an
                                ' f_Heizwert of 1.0 gives 126 for that month.
                                .Q_vc_p_Normal.Februar = .Q_vc_f_BW_Normal.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Maerz = .Q_vc_f_BW_Normal.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.April = .Q_vc_f_BW_Normal.April * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Mai = .Q_vc_f_BW_Normal.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Juni = .Q_vc_f_BW_Normal.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Juli = .Q_vc_f_BW_Normal.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.August = .Q_vc_f_BW_Normal.August * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.September = .Q_vc_f_BW_Normal.September * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Oktober = .Q_vc_f_BW_Normal.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.November = .Q_vc_f_BW_Normal.November * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Dezember = .Q_vc_f_BW_Normal.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_Normal.Jahr = Jahressumme(.Q_vc_p_Normal)
                                ' The reduction is applied only for a reference building whose
                                ' normal-day profile has keine_Kuehlfunktion_Referenzgebaeude set.
                                ' It passes Q_vc_p_Normal through Prozent with 0.5 after the
                                ' yearly sum was formed. Final energy Q_vc_f is left unreduced.
                                If DLL_Referenzgebaeude = True Then
                                    If DLL_Zone.Nutzungsprofil_Normal.keine_Kuehlfunktion_Referenzgebaeude = True Then
                                        ' Prozent is called after Jahressumme, so the yearly value
                                        ' is whatever Prozent leaves in .Jahr. It is not
                                        ' recomputed here.
                                        .Q_vc_p_Normal = Prozent(.Q_vc_p_Normal, 0.5)
                                    End If
                                End If

                            End With
                        ' Weekend cooling primary energy uses the same cooling carrier factors as
                        ' the normal-day case.
                        Case Is = VarNutzung.WE
                            With DLL_Zone_Ergebnisse
                                .Q_vc_p_WE.Januar = .Q_vc_f_BW_WE.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Februar = .Q_vc_f_BW_WE.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Maerz = .Q_vc_f_BW_WE.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.April = .Q_vc_f_BW_WE.April * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Mai = .Q_vc_f_BW_WE.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Juni = .Q_vc_f_BW_WE.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Juli = .Q_vc_f_BW_WE.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.August = .Q_vc_f_BW_WE.August * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.September = .Q_vc_f_BW_WE.September * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Oktober = .Q_vc_f_BW_WE.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.November = .Q_vc_f_BW_WE.November * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Dezember = .Q_vc_f_BW_WE.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vc_p_WE.Jahr = Jahressumme(.Q_vc_p_WE)
                                ' For the weekend case the flag is read from Nutzungsprofil_WE,
                                ' not from the normal-day profile. A zone can therefore be reduced
                                ' for one case and not the other.
                                If DLL_Referenzgebaeude = True Then
                                    If DLL_Zone.Nutzungsprofil_WE.keine_Kuehlfunktion_Referenzgebaeude = True Then
                                        .Q_vc_p_WE = Prozent(.Q_vc_p_WE, 0.5)
                                    End If
                                End If
                            End With
                    End Select
                Else
                    ' With no cooling coil, the normal-day and weekend cooling results are both
                    ' zeroed, whichever Nutzung this call handles.
                    DLL_Zone_Ergebnisse.q_c_Normal = Nullnummer(0)
                    ' Clearing includes Q_vc_p, the field the reference-building reduction acts
                    ' on, so no reduction step is needed in this branch. f_Heizwert and
                    ' PE_fact_Erneuerbar are not reloaded here either.
                    DLL_Zone_Ergebnisse.Q_vc_b_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_ce_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_d_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_p_Normal = Nullnummer(0)

                    DLL_Zone_Ergebnisse.q_c_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_b_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_ce_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_d_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_BW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vc_p_WE = Nullnummer(0)
                End If

                'Berechnung: Befeuchten ##########################################################################################


                If .Luftaufbereitung.Befeuchter_vorhanden = True Then
                    ' Humidification uses Dampf_q_St, f_nut_f and the same V_mech_b as heating and
                    ' cooling, and it has no loss terms.
                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            With DLL_Zone_Ergebnisse
                                ' Humidification takes Dampf_q_St from the table. The volume-flow
                                ' correction above never changed it, so it is the uncorrected
                                ' value.
                                .q_m_Normal.Januar = Tab_A.Dampf_q_St.Januar * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                ' Example: Dampf_q_St = 5, 14 hours, f_nut_f = 1 and a share of
                                ' 0.7 give 5 * 1.16667 * 1 * 0.7 ≈ 4.08.
                                .q_m_Normal.Februar = Tab_A.Dampf_q_St.Februar * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.Maerz = Tab_A.Dampf_q_St.Maerz * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.April = Tab_A.Dampf_q_St.April * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.Mai = Tab_A.Dampf_q_St.Mai * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.Juni = Tab_A.Dampf_q_St.Juni * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.Juli = Tab_A.Dampf_q_St.Juli * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.August = Tab_A.Dampf_q_St.August * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.September = Tab_A.Dampf_q_St.September * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.Oktober = Tab_A.Dampf_q_St.Oktober * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.November = Tab_A.Dampf_q_St.November * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal
                                .q_m_Normal.Dezember = Tab_A.Dampf_q_St.Dezember * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_Normal

                                ' The humidification demand goes straight into final energy. There
                                ' is no transfer or distribution loss step as there is for heating
                                ' and cooling.
                                .Q_vm_f_BW_Normal.Januar = .q_m_Normal.Januar * V_mech_b.Januar / 1000
                                ' Example: q_m = 4 and V_mech_b = 5000 give 20.
                                .Q_vm_f_BW_Normal.Februar = .q_m_Normal.Februar * V_mech_b.Februar / 1000
                                .Q_vm_f_BW_Normal.Maerz = .q_m_Normal.Maerz * V_mech_b.Maerz / 1000
                                .Q_vm_f_BW_Normal.April = .q_m_Normal.April * V_mech_b.April / 1000
                                .Q_vm_f_BW_Normal.Mai = .q_m_Normal.Mai * V_mech_b.Mai / 1000
                                .Q_vm_f_BW_Normal.Juni = .q_m_Normal.Juni * V_mech_b.Juni / 1000
                                .Q_vm_f_BW_Normal.Juli = .q_m_Normal.Juli * V_mech_b.Juli / 1000
                                .Q_vm_f_BW_Normal.August = .q_m_Normal.August * V_mech_b.August / 1000
                                .Q_vm_f_BW_Normal.September = .q_m_Normal.September * V_mech_b.September / 1000
                                .Q_vm_f_BW_Normal.Oktober = .q_m_Normal.Oktober * V_mech_b.Oktober / 1000
                                .Q_vm_f_BW_Normal.November = .q_m_Normal.November * V_mech_b.November / 1000
                                .Q_vm_f_BW_Normal.Dezember = .q_m_Normal.Dezember * V_mech_b.Dezember / 1000
                                .Q_vm_f_BW_Normal.Jahr = Jahressumme(.Q_vm_f_BW_Normal)
                            End With


                        Case Is = VarNutzung.WE
                            With DLL_Zone_Ergebnisse
                                ' Weekend humidification uses the weekend run time and
                                ' Bilanzanteil_WE, with f_nut_f still 1.
                                .q_m_WE.Januar = Tab_A.Dampf_q_St.Januar * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Februar = Tab_A.Dampf_q_St.Februar * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Maerz = Tab_A.Dampf_q_St.Maerz * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.April = Tab_A.Dampf_q_St.April * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Mai = Tab_A.Dampf_q_St.Mai * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Juni = Tab_A.Dampf_q_St.Juni * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Juli = Tab_A.Dampf_q_St.Juli * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.August = Tab_A.Dampf_q_St.August * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.September = Tab_A.Dampf_q_St.September * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Oktober = Tab_A.Dampf_q_St.Oktober * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.November = Tab_A.Dampf_q_St.November * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE
                                .q_m_WE.Dezember = Tab_A.Dampf_q_St.Dezember * (Nutzungsdauer / 12) * f_nut_f * DLL_Zone.Bilanzanteil_WE

                                ' Weekend final energy likewise gets no transfer or distribution
                                ' loss added.
                                .Q_vm_f_BW_WE.Januar = .q_m_WE.Januar * V_mech_b.Januar / 1000
                                .Q_vm_f_BW_WE.Februar = .q_m_WE.Februar * V_mech_b.Februar / 1000
                                .Q_vm_f_BW_WE.Maerz = .q_m_WE.Maerz * V_mech_b.Maerz / 1000
                                .Q_vm_f_BW_WE.April = .q_m_WE.April * V_mech_b.April / 1000
                                .Q_vm_f_BW_WE.Mai = .q_m_WE.Mai * V_mech_b.Mai / 1000
                                .Q_vm_f_BW_WE.Juni = .q_m_WE.Juni * V_mech_b.Juni / 1000
                                .Q_vm_f_BW_WE.Juli = .q_m_WE.Juli * V_mech_b.Juli / 1000
                                .Q_vm_f_BW_WE.August = .q_m_WE.August * V_mech_b.August / 1000
                                .Q_vm_f_BW_WE.September = .q_m_WE.September * V_mech_b.September / 1000
                                .Q_vm_f_BW_WE.Oktober = .q_m_WE.Oktober * V_mech_b.Oktober / 1000
                                .Q_vm_f_BW_WE.November = .q_m_WE.November * V_mech_b.November / 1000
                                .Q_vm_f_BW_WE.Dezember = .q_m_WE.Dezember * V_mech_b.Dezember / 1000
                                .Q_vm_f_BW_WE.Jahr = Jahressumme(.Q_vm_f_BW_WE)
                            End With
                    End Select
                    ' These lines reload the factors for the humidification carrier and replace
                    ' the cooling carrier's values set above.
                    f_Heizwert = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_m).Faktor_fHS_HI
                    ' Energietraeger_m selects the humidification carrier's entry. Because this
                    ' block runs last, these values stay in the two locals until the method ends.
                    PE_fact_Erneuerbar = Konstante.Primaerenergiefaktor(.Luftaufbereitung.Energietraeger_m).PE_Faktor_Erneuerbarer_Anteil

                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            ' The humidification net calorific result uses the humidification
                            ' carrier's factor.
                            DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal, f_Heizwert)
                        ' Weekend net value, using the humidification carrier's factor.
                        Case Is = VarNutzung.WE
                            DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_vm_f_BW_WE, f_Heizwert)
                    End Select

                    Select Case Nutzung
                        Case Is = VarNutzung.Nutz
                            With DLL_Zone_Ergebnisse
                                ' Humidification primary energy = final energy * PE factor /
                                ' f_Heizwert for the humidification carrier.
                                .Q_vm_p_Normal.Januar = .Q_vm_f_BW_Normal.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                                ' Example: final energy 20 with a PE factor of 1.1 and an
                                ' f_Heizwert of 1.11 gives 22 / 1.11 ≈ 19.82.
                                .Q_vm_p_Normal.Februar = .Q_vm_f_BW_Normal.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Maerz = .Q_vm_f_BW_Normal.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.April = .Q_vm_f_BW_Normal.April * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Mai = .Q_vm_f_BW_Normal.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Juni = .Q_vm_f_BW_Normal.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Juli = .Q_vm_f_BW_Normal.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.August = .Q_vm_f_BW_Normal.August * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.September = .Q_vm_f_BW_Normal.September * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Oktober = .Q_vm_f_BW_Normal.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.November = .Q_vm_f_BW_Normal.November * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Dezember = .Q_vm_f_BW_Normal.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_Normal.Jahr = Jahressumme(.Q_vm_p_Normal)
                            End With
                        ' Weekend humidification primary energy uses the same humidification
                        ' carrier factors.
                        Case Is = VarNutzung.WE
                            With DLL_Zone_Ergebnisse
                                .Q_vm_p_WE.Januar = .Q_vm_f_BW_WE.Januar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Februar = .Q_vm_f_BW_WE.Februar * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Maerz = .Q_vm_f_BW_WE.Maerz * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.April = .Q_vm_f_BW_WE.April * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Mai = .Q_vm_f_BW_WE.Mai * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Juni = .Q_vm_f_BW_WE.Juni * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Juli = .Q_vm_f_BW_WE.Juli * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.August = .Q_vm_f_BW_WE.August * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.September = .Q_vm_f_BW_WE.September * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Oktober = .Q_vm_f_BW_WE.Oktober * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.November = .Q_vm_f_BW_WE.November * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Dezember = .Q_vm_f_BW_WE.Dezember * (PE_fact_Erneuerbar / f_Heizwert)
                                .Q_vm_p_WE.Jahr = Jahressumme(.Q_vm_p_WE)
                            End With
                    End Select
                Else
                    ' With no humidifier, this branch zeroes both the normal-day and the weekend
                    ' humidification results. Humidification has no transfer or distribution
                    ' entries to clear.
                    DLL_Zone_Ergebnisse.q_m_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_p_Normal = Nullnummer(0)

                    DLL_Zone_Ergebnisse.q_m_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_BW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_vm_p_WE = Nullnummer(0)
                End If

            End With


        Catch ex As Exception
            ' On any exception a message box is shown and the method returns. Results written
            ' before the failure stay, and later results keep whatever values they held before
            ' this call.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

End Class
