' Computes a zone's monthly heating and cooling demand from heat sinks and sources, using the zone
' data in DLL_Zone and either the normal or the WE usage profile chosen by VarNutzung.
' Berechnung_Heizwaermebedarf and Berechnung_Kuehlbedarf each call Berechnung_Ausnutzungsgrad.
' That method gets a time constant from Berechnung_Zeitkonstante, which sums transmission and
' ventilation coefficients and writes them back into DLL_Zone as a side effect.
' Berechnung_delta_Q_C_b adds a correction for reduced operation that the heating demand
' subtracts. Results are VarErgebnisse records with twelve month fields plus Jahr, each started
' from Nullnummer(0). Exceptions in the factor and demand methods are shown in a message box, and
' whatever was filled so far is returned.
Imports System.Math
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2014
    ''' <summary>
    ''' Builds internal heat-source energy per month as source value times Nettoflaeche, divided by
    ''' 1000, times the month's day count and Bilanzanteil. Example: 100 * 200 / 1000 * 31 * 0.5 =
    ''' 310 for January. A Nutzung value other than Nutz or WE matches no case and returns the
    ''' Nullnummer(0) record unchanged.
    ''' </summary>
    Function Berechnung_Source_Q_L_source_WB(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
        Dim Erg As VarErgebnisse
        Erg = Nullnummer(0)
        Select Case Nutzung
            Case VarNutzung.Nutz
                Erg.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                Erg.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                Erg.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                Erg.April = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil
                Erg.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                Erg.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                Erg.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                Erg.August = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil
                Erg.September = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil
                Erg.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                Erg.November = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil
                Erg.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                ' Jahr is the plain sum of the twelve months computed above. The same sum is
                ' repeated in the WE branch.
                Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
            ' Same formula as the Nutz branch, but the source value comes from Nutzungsprofil_WE
            ' instead of Nutzungsprofil_Normal.
            Case VarNutzung.WE
                Erg.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                Erg.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                Erg.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                Erg.April = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil
                Erg.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                Erg.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                Erg.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                Erg.August = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil
                Erg.September = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil
                Erg.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                Erg.November = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil
                Erg.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
        End Select
        Return Erg
    End Function
    ''' <summary>
    ''' Returns a per-month correction for reduced operation, limited by three bounds. It is nonzero
    ''' only when the normal profile has fewer than 365 usage days and Normal is False; in every
    ''' other case the Nullnummer(0) record is returned. The Jahr field is not summed in this
    ''' method.
    ''' </summary>
    Function Berechnung_delta_Q_C_b(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal v_i_h As VarErgebnisse, ByVal Normal As Boolean) As VarErgebnisse
        Dim Bauteilmasse As Single
        ' Bauteilmasse scales Bauart_Wert by floor area. Example: 50 / 1000 * 200 = 10.
        Bauteilmasse = DLL_Zone.Bauart_Wert / 1000 * DLL_Zone.Nettoflaeche
        Dim Jahresnutzungstage As Single
        Dim Differenz_zu_365_Tage As Single
        Dim Ausnutzungsgrad As VarErgebnisse
        Dim Nutzungstage As VarErgebnisse
        Dim Nichtnutzungstage As VarErgebnisse
        ' Usage days are always taken from the normal profile, even when Nutzung is WE. Only the
        ' setpoint and setback below depend on Nutzung.
        Jahresnutzungstage = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
        Differenz_zu_365_Tage = Jahresnutzungstage - 365
        Dim Nichtnutzungstage_pro_Woche As Single
        Dim Solltemperatur As Single
        Dim Absenkung As Single
        ' Monthly usage and non-usage day counts come from helpers in the same class; only the
        ' non-usage counts enter the formula below.
        Nutzungstage = Berechnung_Anzahl_Nutzungstage()
        Nichtnutzungstage = Berechnung_Anzahl_Nichtnutzungstage()
        Dim Erg As VarErgebnisse
        Erg = Nullnummer(0)
        ' Because Jahresnutzungstage is below 365 inside this branch, Nichtnutzungstage_pro_Woche
        ' is always greater than zero, so the divisions below cannot divide by zero.
        If Jahresnutzungstage < 365 Then
            Select Case Nutzung
                Case VarNutzung.Nutz
                    Solltemperatur = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                    Absenkung = DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb
                    ' Spreads the yearly non-usage share over a week. Example: 250 usage days give
                    ' (1 - 250/365) * 7 ≈ 2.205 days per week.
                    Nichtnutzungstage_pro_Woche = (1 - (Jahresnutzungstage / 365)) * 7
                Case VarNutzung.WE
                    Solltemperatur = DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                    Absenkung = DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb
                    Nichtnutzungstage_pro_Woche = (1 - (Jahresnutzungstage / 365)) * 7
            End Select
            ' Uses the same factor as the heating balance. This call also runs
            ' Berechnung_Zeitkonstante, which overwrites the H_* fields of DLL_Zone.
            Ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source)
            ' With Normal True the correction is zero even when non-usage days exist, so callers
            ' choose the behaviour through this flag.
            If Normal Then
                Erg = Nullnummer(0)
            Else
                ' Each month takes the smallest of three terms: 2 * mass * (setpoint - v_i_h)
                ' scaled by non-usage days; mass * setback scaled the same way; and the remaining
                ' need Q_sink - eta * Q_source. Example: mass 10, setpoint 20, v_i_h 18, setback
                ' 3, 2.205 days/week, 9 days, Q_sink 500, eta 0.9, Q_source 300 gives min(163.3,
                ' 122.4, 230) = 122.4.
                Erg.Januar = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Januar) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Januar, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Januar, Q_sink.Januar - (Ausnutzungsgrad.Januar * Q_source.Januar)))
                ' When v_i_h is above the setpoint, the first term would be negative. The month is
                ' then forced to zero instead of taking that negative minimum. The same check
                ' follows each month below.
                If Solltemperatur < v_i_h.Januar Then Erg.Januar = 0
                Erg.Februar = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Februar) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Februar, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Februar, Q_sink.Februar - (Ausnutzungsgrad.Februar * Q_source.Februar)))
                If Solltemperatur < v_i_h.Februar Then Erg.Februar = 0
                Erg.Maerz = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Maerz) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Maerz, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Maerz, Q_sink.Maerz - (Ausnutzungsgrad.Maerz * Q_source.Maerz)))
                If Solltemperatur < v_i_h.Maerz Then Erg.Maerz = 0
                Erg.April = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.April) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.April, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.April, Q_sink.April - (Ausnutzungsgrad.April * Q_source.April)))
                If Solltemperatur < v_i_h.April Then Erg.April = 0
                Erg.Mai = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Mai) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Mai, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Mai, Q_sink.Mai - (Ausnutzungsgrad.Mai * Q_source.Mai)))
                If Solltemperatur < v_i_h.Mai Then Erg.Mai = 0
                Erg.Juni = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Juni) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Juni, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Juni, Q_sink.Juni - (Ausnutzungsgrad.Juni * Q_source.Juni)))
                If Solltemperatur < v_i_h.Juni Then Erg.Juni = 0
                Erg.Juli = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Juli) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Juli, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Juli, Q_sink.Juli - (Ausnutzungsgrad.Juli * Q_source.Juli)))
                If Solltemperatur < v_i_h.Juli Then Erg.Juli = 0
                Erg.August = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.August) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.August, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.August, Q_sink.August - (Ausnutzungsgrad.August * Q_source.August)))
                If Solltemperatur < v_i_h.August Then Erg.August = 0
                Erg.September = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.September) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.September, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.September, Q_sink.September - (Ausnutzungsgrad.September * Q_source.September)))
                If Solltemperatur < v_i_h.September Then Erg.September = 0
                Erg.Oktober = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Oktober) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Oktober, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Oktober, Q_sink.Oktober - (Ausnutzungsgrad.Oktober * Q_source.Oktober)))
                If Solltemperatur < v_i_h.Oktober Then Erg.Oktober = 0
                Erg.November = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.November) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.November, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.November, Q_sink.November - (Ausnutzungsgrad.November * Q_source.November)))
                If Solltemperatur < v_i_h.November Then Erg.November = 0
                Erg.Dezember = Min(Bauteilmasse * 2 * (Solltemperatur - v_i_h.Dezember) / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Dezember, Min(Bauteilmasse * Absenkung / Nichtnutzungstage_pro_Woche * Nichtnutzungstage.Dezember, Q_sink.Dezember - (Ausnutzungsgrad.Dezember * Q_source.Dezember)))
                If Solltemperatur < v_i_h.Dezember Then Erg.Dezember = 0
            End If
        Else
            Erg = Nullnummer(0)
        End If
        Return Erg
    End Function
    ''' <summary>
    ''' Returns the zone time constant as Bauart_Wert * Nettoflaeche divided by the sum of all
    ''' transmission and ventilation coefficients. It also stores those coefficients in DLL_Zone:
    ''' transmission values go into shared fields, and ventilation values go into fields for the
    ''' chosen profile.
    ''' </summary>
    Function Berechnung_Zeitkonstante(ByVal Nutzung As VarNutzung) As Single
        Dim Zeitkonstante As Single
        Dim Temperatur_min As Single


        Dim H_T_D As Single
        Dim H_T_iu As Single
        Dim H_T_iz As Single
        Dim H_T_s As Single
        Dim H_V_inf As Single
        Dim H_V_win As Single
        Dim H_V_mech As Single
        Dim H_V_mech_WB As VarH_V_mech

        ' These use the _Fx variants of the transmission functions, while
        ' Berechnung_Zeitkonstante_2 calls the variants without that suffix.
        H_T_D = Berechnung_H_T_D_Fx(Nutzung)
        H_T_iu = Berechnung_H_T_iu_Fx(Nutzung)
        H_T_iz = Berechnung_H_T_iz_Fx(Nutzung)
        H_T_s = Berechnung_H_T_s_Fx(Nutzung)
        H_V_inf = Berechnung_H_V_inf(Nutzung)
        H_V_win = Berechnung_H_V_win(Nutzung)
        ' Non-residential zones use Berechnung_H_V_mech_v_NWB and residential zones use
        ' Berechnung_H_V_mech_WB. Both return a VarH_V_mech that is averaged further down.
        If DLL_Wohnbau = False Then
            H_V_mech_WB = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            H_V_mech_WB = Berechnung_H_V_mech_WB(Nutzung)
        End If

        ' Temperatur_min is only used for air-handling systems with a cooling register, in the 1
        ' To 46 case below.
        Select Case Nutzung
            Case VarNutzung.Nutz
                Temperatur_min = DLL_Zone.Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
            Case VarNutzung.WE
                Temperatur_min = DLL_Zone.Nutzungsprofil_WE.Minimaltemperatur_Auslegung_Heizung
        End Select

        With DLL_Zone

            If DLL_Wohnbau = False Then
                ' A Luftaufbereitung_Nr of zero means no mechanical term. A negative number
                ' matches no case, so H_V_mech stays at its Single default of 0.
                Select Case .Luftaufbereitung_Nr
                    Case 0
                        H_V_mech = 0
                    Case Is > 0
                        Dim Lufterwaermung As New Class_18599_3_2014
                        ' Derives the system number from the air-handling settings and stores it
                        ' back into DLL_Zone.Luftaufbereitung.Anlagennummer, so this call also
                        ' changes zone data.
                        .Luftaufbereitung.Anlagennummer = Lufterwaermung.Anlagennummer(.Luftaufbereitung.RLT_Anlagentyp, .Luftaufbereitung.Feuchteanforderung, .Luftaufbereitung.Befeuchter_Typ, .Luftaufbereitung.WRG_Typ, .Luftaufbereitung.WRG_Groesse, .Luftaufbereitung.Waermerueckgewinnung_vorhanden, .Luftaufbereitung.Befeuchter_vorhanden, .Luftaufbereitung.Heizregister_vorhanden, .Luftaufbereitung.Kuehlregister_vorhanden)
                        Select Case .Luftaufbereitung.Anlagennummer
                            ' With a cooling register, the average coefficient is scaled by
                            ' (Temperatur_min - average v_V_mech) / 6. Example: 120 * (20 - 17) /
                            ' 6 = 60. Numbers outside 1 To 54 match no case and leave H_V_mech at
                            ' 0.
                            Case 1 To 46
                                If .Luftaufbereitung.Kuehlregister_vorhanden Then
                                    H_V_mech = Durchschnitt(H_V_mech_WB.H_V_mech_v) * ((Temperatur_min - Durchschnitt(H_V_mech_WB.v_V_mech)) / 6)
                                Else
                                    H_V_mech = Durchschnitt(H_V_mech_WB.H_V_mech_v)
                                End If
                            Case 47 To 54
                                H_V_mech = Durchschnitt(H_V_mech_WB.H_V_mech_v)
                        End Select

                End Select
            Else
                ' Residential zones ignore the system number and take the plain average
                ' coefficient whenever Wohnungslueftung_Nr is positive.
                Select Case .Wohnungslueftung_Nr
                    Case 0
                        H_V_mech = 0
                    Case Is > 0
                        H_V_mech = Durchschnitt(H_V_mech_WB.H_V_mech_v)
                End Select
            End If

            ' Guards against dividing by a zero coefficient sum; that case falls through to the
            ' Else branch, which returns 0.
            If Not (H_T_D + H_T_iu + H_T_iz + H_T_s + H_V_inf + H_V_win + H_V_mech = 0) Then
                ' Example: Bauart_Wert 50 and Nettoflaeche 200 over a coefficient sum of 400 give
                ' 10000 / 400 = 25. Because of the 1000 in Bauteilmasse, this mass term is 1000
                ' times that one.
                Zeitkonstante = (.Bauart_Wert * .Nettoflaeche) / (H_T_D + H_T_iu + H_T_iz + H_T_s + H_V_inf + H_V_win + H_V_mech)
                ' Transmission values are written to the same fields whichever Nutzung is passed,
                ' so the last call decides them. H_T_iz is stored in the field named H_T_z.
                .H_T_D = H_T_D
                .H_T_iu = H_T_iu
                .H_T_z = H_T_iz
                .H_T_s = H_T_s
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .H_V_inf_Normal = H_V_inf
                        .H_V_win_Normal = H_V_win
                        .H_V_mech_Normal = H_V_mech
                    Case VarNutzung.WE
                        .H_V_inf_WE = H_V_inf
                        .H_V_win_WE = H_V_win
                        .H_V_mech_WE = H_V_mech
                End Select

            Else
                ' A zero coefficient sum returns 0 and resets the stored coefficients for this
                ' profile, so stale values from an earlier call do not remain.
                Zeitkonstante = 0
                .H_T_D = 0
                .H_T_iu = 0
                .H_T_z = 0
                .H_T_s = 0
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .H_V_inf_Normal = 0
                        .H_V_win_Normal = 0
                        .H_V_mech_Normal = 0
                    Case VarNutzung.WE
                        .H_V_inf_WE = 0
                        .H_V_win_WE = 0
                        .H_V_mech_WE = 0
                End Select
            End If

        End With


        Return Zeitkonstante
    End Function
    ''' <summary>
    ''' Uses the same ratio as Berechnung_Zeitkonstante but leaves mechanical ventilation out of the
    ''' divisor and calls the transmission functions without _Fx. This method itself assigns nothing
    ''' to DLL_Zone.
    ''' </summary>
    Function Berechnung_Zeitkonstante_2(ByVal Nutzung As VarNutzung) As Single
        With DLL_Zone
            Berechnung_Zeitkonstante_2 = (.Bauart_Wert * .Nettoflaeche) / (Berechnung_H_T_D(Nutzung) + Berechnung_H_T_iu(Nutzung) + Berechnung_H_T_iz(Nutzung) + Berechnung_H_T_s(Nutzung) + Berechnung_H_V_inf(Nutzung) + Berechnung_H_V_win(Nutzung))
        End With
    End Function
    ''' <summary>
    ''' Computes the monthly utilization factor of heat sources against sinks from the ratio gamma =
    ''' Q_source / Q_sink and the exponent alpha = 1 + tau / 16. Months whose sink is zero or
    ''' negative get factor 0.
    ''' </summary>
    Function Berechnung_Ausnutzungsgrad(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse) As VarErgebnisse
        Dim Ausnutzungsgrad As VarErgebnisse
        Try
            Dim Zeitkonstante As Single
            Dim alpha As Single
            Dim Verhaeltnis As VarErgebnisse
            ' Every call recomputes the time constant and therefore rewrites the coefficient
            ' fields in DLL_Zone. Heating, cooling and the delta correction each trigger this
            ' again.
            Zeitkonstante = Berechnung_Zeitkonstante(Nutzung)
            ' Example: tau 25 gives alpha = 1 + 25/16 = 2.5625.
            alpha = 1 + Zeitkonstante / 16
            ' Requiring a positive sink avoids dividing by zero in the ratio. A zero source gives
            ' gamma 0, and the general formula below then yields 1.
            If Q_sink.Januar > 0 Then
                Verhaeltnis.Januar = Q_source.Januar / Q_sink.Januar
                ' At gamma exactly 1 the general formula would be 0/0, so its limit alpha / (alpha
                ' + 1) is used. Example: 2.5625 / 3.5625 ≈ 0.719.
                If Verhaeltnis.Januar = 1 Then
                    Ausnutzungsgrad.Januar = alpha / (alpha + 1)
                Else
                    ' Example: gamma 0.5 with alpha 2.5625 gives (1 - 0.169) / (1 - 0.085) ≈
                    ' 0.908.
                    Ausnutzungsgrad.Januar = ((1 - (Verhaeltnis.Januar ^ (alpha))) / (1 - (Verhaeltnis.Januar ^ (alpha + 1))))
                End If
                ' If eta * gamma comes within 0.01 of 1, eta is set to exactly 1 / gamma. Usable
                ' sources then equal the sink, so Q_sink - eta * Q_source becomes 0. Example:
                ' gamma 10 gives eta just under 0.1, which is snapped to 0.1.
                If 1 - (Ausnutzungsgrad.Januar * Verhaeltnis.Januar) < 0.01 Then Ausnutzungsgrad.Januar = 1 / Verhaeltnis.Januar
            Else
                Ausnutzungsgrad.Januar = 0
            End If
            If Q_sink.Februar > 0 Then
                Verhaeltnis.Februar = Q_source.Februar / Q_sink.Februar
                If Verhaeltnis.Februar = 1 Then
                    Ausnutzungsgrad.Februar = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Februar = ((1 - (Verhaeltnis.Februar ^ (alpha))) / (1 - (Verhaeltnis.Februar ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Februar * Verhaeltnis.Februar) < 0.01 Then Ausnutzungsgrad.Februar = 1 / Verhaeltnis.Februar
            Else
                Ausnutzungsgrad.Februar = 0
            End If
            If Q_sink.Maerz > 0 Then
                Verhaeltnis.Maerz = Q_source.Maerz / Q_sink.Maerz
                If Verhaeltnis.Maerz = 1 Then
                    Ausnutzungsgrad.Maerz = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Maerz = ((1 - (Verhaeltnis.Maerz ^ (alpha))) / (1 - (Verhaeltnis.Maerz ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Maerz * Verhaeltnis.Maerz) < 0.01 Then Ausnutzungsgrad.Maerz = 1 / Verhaeltnis.Maerz
            Else
                Ausnutzungsgrad.Maerz = 0
            End If
            If Q_sink.April > 0 Then
                Verhaeltnis.April = Q_source.April / Q_sink.April
                If Verhaeltnis.April = 1 Then
                    Ausnutzungsgrad.April = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.April = ((1 - (Verhaeltnis.April ^ (alpha))) / (1 - (Verhaeltnis.April ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.April * Verhaeltnis.April) < 0.01 Then Ausnutzungsgrad.April = 1 / Verhaeltnis.April
            Else
                Ausnutzungsgrad.April = 0
            End If
            If Q_sink.Mai > 0 Then
                Verhaeltnis.Mai = Q_source.Mai / Q_sink.Mai
                If Verhaeltnis.Mai = 1 Then
                    Ausnutzungsgrad.Mai = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Mai = ((1 - (Verhaeltnis.Mai ^ (alpha))) / (1 - (Verhaeltnis.Mai ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Mai * Verhaeltnis.Mai) < 0.01 Then Ausnutzungsgrad.Mai = 1 / Verhaeltnis.Mai
            Else
                Ausnutzungsgrad.Mai = 0
            End If
            If Q_sink.Juni > 0 Then
                Verhaeltnis.Juni = Q_source.Juni / Q_sink.Juni
                If Verhaeltnis.Juni = 1 Then
                    Ausnutzungsgrad.Juni = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Juni = ((1 - (Verhaeltnis.Juni ^ (alpha))) / (1 - (Verhaeltnis.Juni ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Juni * Verhaeltnis.Juni) < 0.01 Then Ausnutzungsgrad.Juni = 1 / Verhaeltnis.Juni
            Else
                Ausnutzungsgrad.Juni = 0
            End If
            If Q_sink.Juli > 0 Then
                Verhaeltnis.Juli = Q_source.Juli / Q_sink.Juli
                If Verhaeltnis.Juli = 1 Then
                    Ausnutzungsgrad.Juli = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Juli = ((1 - (Verhaeltnis.Juli ^ (alpha))) / (1 - (Verhaeltnis.Juli ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Juli * Verhaeltnis.Juli) < 0.01 Then Ausnutzungsgrad.Juli = 1 / Verhaeltnis.Juli
            Else
                Ausnutzungsgrad.Juli = 0
            End If
            If Q_sink.August > 0 Then
                Verhaeltnis.August = Q_source.August / Q_sink.August
                If Verhaeltnis.August = 1 Then
                    Ausnutzungsgrad.August = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.August = ((1 - (Verhaeltnis.August ^ (alpha))) / (1 - (Verhaeltnis.August ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.August * Verhaeltnis.August) < 0.01 Then Ausnutzungsgrad.August = 1 / Verhaeltnis.August
            Else
                Ausnutzungsgrad.August = 0
            End If
            If Q_sink.September > 0 Then
                Verhaeltnis.September = Q_source.September / Q_sink.September
                If Verhaeltnis.September = 1 Then
                    Ausnutzungsgrad.September = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.September = ((1 - (Verhaeltnis.September ^ (alpha))) / (1 - (Verhaeltnis.September ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.September * Verhaeltnis.September) < 0.01 Then Ausnutzungsgrad.September = 1 / Verhaeltnis.September
            Else
                Ausnutzungsgrad.September = 0
            End If
            If Q_sink.Oktober > 0 Then
                Verhaeltnis.Oktober = Q_source.Oktober / Q_sink.Oktober
                If Verhaeltnis.Oktober = 1 Then
                    Ausnutzungsgrad.Oktober = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Oktober = ((1 - (Verhaeltnis.Oktober ^ (alpha))) / (1 - (Verhaeltnis.Oktober ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Oktober * Verhaeltnis.Oktober) < 0.01 Then Ausnutzungsgrad.Oktober = 1 / Verhaeltnis.Oktober
            Else
                Ausnutzungsgrad.Oktober = 0
            End If
            If Q_sink.November > 0 Then
                Verhaeltnis.November = Q_source.November / Q_sink.November
                If Verhaeltnis.November = 1 Then
                    Ausnutzungsgrad.November = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.November = ((1 - (Verhaeltnis.November ^ (alpha))) / (1 - (Verhaeltnis.November ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.November * Verhaeltnis.November) < 0.01 Then Ausnutzungsgrad.November = 1 / Verhaeltnis.November
            Else
                Ausnutzungsgrad.November = 0
            End If
            If Q_sink.Dezember > 0 Then
                Verhaeltnis.Dezember = Q_source.Dezember / Q_sink.Dezember
                If Verhaeltnis.Dezember = 1 Then
                    Ausnutzungsgrad.Dezember = alpha / (alpha + 1)
                Else
                    Ausnutzungsgrad.Dezember = ((1 - (Verhaeltnis.Dezember ^ (alpha))) / (1 - (Verhaeltnis.Dezember ^ (alpha + 1))))
                End If
                If 1 - (Ausnutzungsgrad.Dezember * Verhaeltnis.Dezember) < 0.01 Then Ausnutzungsgrad.Dezember = 1 / Verhaeltnis.Dezember
            Else
                Ausnutzungsgrad.Dezember = 0
            End If
        Catch ex As Exception
            ' On any exception the message and stack trace are shown, and the factor record is
            ' returned with only the months filled before the failure. Callers get no other
            ' signal.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
        Return Ausnutzungsgrad
    End Function
    ''' <summary>
    ''' Computes monthly heating demand as sink minus utilized sources minus the reduced-operation
    ''' correction. Only Konditonierung 1 and 3 produce values. Cases 0 and 2 are zero, and any
    ''' other value leaves the Nullnummer(0) record.
    ''' </summary>
    Function Berechnung_Heizwaermebedarf(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal delta_Q_C_b As VarErgebnisse, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        Dim Erg As VarErgebnisse
        Try
            Erg = Nullnummer(0)

            Select Case DLL_Zone.Konditonierung
                Case 0, 2
                    Erg = Nullnummer(0)
                Case 1, 3

                    Dim Ausnutzungsgrad As VarErgebnisse
                    ' The factor is recomputed here rather than passed in, so it depends on the
                    ' current DLL_Zone state and rewrites its coefficients.
                    Ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source)
                    ' Example: 500 - 0.908 * 300 - 122.4 ≈ 105.2 for the month.
                    Erg.Januar = Q_sink.Januar - (Ausnutzungsgrad.Januar * Q_source.Januar) - delta_Q_C_b.Januar
                    Erg.Februar = Q_sink.Februar - (Ausnutzungsgrad.Februar * Q_source.Februar) - delta_Q_C_b.Februar
                    Erg.Maerz = Q_sink.Maerz - (Ausnutzungsgrad.Maerz * Q_source.Maerz) - delta_Q_C_b.Maerz
                    Erg.April = Q_sink.April - (Ausnutzungsgrad.April * Q_source.April) - delta_Q_C_b.April
                    Erg.Mai = Q_sink.Mai - (Ausnutzungsgrad.Mai * Q_source.Mai) - delta_Q_C_b.Mai
                    Erg.Juni = Q_sink.Juni - (Ausnutzungsgrad.Juni * Q_source.Juni) - delta_Q_C_b.Juni
                    Erg.Juli = Q_sink.Juli - (Ausnutzungsgrad.Juli * Q_source.Juli) - delta_Q_C_b.Juli
                    Erg.August = Q_sink.August - (Ausnutzungsgrad.August * Q_source.August) - delta_Q_C_b.August
                    Erg.September = Q_sink.September - (Ausnutzungsgrad.September * Q_source.September) - delta_Q_C_b.September
                    Erg.Oktober = Q_sink.Oktober - (Ausnutzungsgrad.Oktober * Q_source.Oktober) - delta_Q_C_b.Oktober
                    Erg.November = Q_sink.November - (Ausnutzungsgrad.November * Q_source.November) - delta_Q_C_b.November
                    Erg.Dezember = Q_sink.Dezember - (Ausnutzungsgrad.Dezember * Q_source.Dezember) - delta_Q_C_b.Dezember

                    ' Results below 0.1, including negative ones caused by a large correction, are
                    ' set to zero before the yearly sum. An 0.05 month therefore adds nothing to
                    ' Jahr.
                    If Erg.Januar < 0.1 Then Erg.Januar = 0
                    If Erg.Februar < 0.1 Then Erg.Februar = 0
                    If Erg.Maerz < 0.1 Then Erg.Maerz = 0
                    If Erg.April < 0.1 Then Erg.April = 0
                    If Erg.Mai < 0.1 Then Erg.Mai = 0
                    If Erg.Juni < 0.1 Then Erg.Juni = 0
                    If Erg.Juli < 0.1 Then Erg.Juli = 0
                    If Erg.August < 0.1 Then Erg.August = 0
                    If Erg.September < 0.1 Then Erg.September = 0
                    If Erg.Oktober < 0.1 Then Erg.Oktober = 0
                    If Erg.November < 0.1 Then Erg.November = 0
                    If Erg.Dezember < 0.1 Then Erg.Dezember = 0
                    Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
            End Select

        Catch ex As Exception
            ' Same handling as in Berechnung_Ausnutzungsgrad: a message box is shown, and Erg
            ' keeps whatever was assigned before the exception.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
        Return Erg
    End Function
    ''' <summary>
    ''' Computes monthly cooling demand as the unused share (1 - eta) of Q_source_Kuehl. Only
    ''' Konditonierung 2 and 3 produce values; 0 and 1 are zero, and other values leave the
    ''' Nullnummer(0) record.
    ''' </summary>
    Function Berechnung_Kuehlbedarf(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal Q_source_Kuehl As VarErgebnisse, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        Dim Erg As VarErgebnisse
        Try
            Erg = Nullnummer(0)

            Select Case DLL_Zone.Konditonierung
                Case 0, 1
                    Erg = Nullnummer(0)
                Case 2, 3
                    Dim Ausnutzungsgrad As VarErgebnisse
                    ' Eta is built from the heating-side Q_sink and Q_source, not from
                    ' Q_source_Kuehl. In months with no positive sink, eta is 0 and the full
                    ' Q_source_Kuehl counts.
                    Ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source)
                    ' Example: eta 0.908 and Q_source_Kuehl 300 give (1 - 0.908) * 300 ≈ 27.6.
                    ' Unlike heating, no lower cut-off is applied before summing.
                    Erg.Januar = (1 - Ausnutzungsgrad.Januar) * Q_source_Kuehl.Januar
                    Erg.Februar = (1 - Ausnutzungsgrad.Februar) * Q_source_Kuehl.Februar
                    Erg.Maerz = (1 - Ausnutzungsgrad.Maerz) * Q_source_Kuehl.Maerz
                    Erg.April = (1 - Ausnutzungsgrad.April) * Q_source_Kuehl.April
                    Erg.Mai = (1 - Ausnutzungsgrad.Mai) * Q_source_Kuehl.Mai
                    Erg.Juni = (1 - Ausnutzungsgrad.Juni) * Q_source_Kuehl.Juni
                    Erg.Juli = (1 - Ausnutzungsgrad.Juli) * Q_source_Kuehl.Juli
                    Erg.August = (1 - Ausnutzungsgrad.August) * Q_source_Kuehl.August
                    Erg.September = (1 - Ausnutzungsgrad.September) * Q_source_Kuehl.September
                    Erg.Oktober = (1 - Ausnutzungsgrad.Oktober) * Q_source_Kuehl.Oktober
                    Erg.November = (1 - Ausnutzungsgrad.November) * Q_source_Kuehl.November
                    Erg.Dezember = (1 - Ausnutzungsgrad.Dezember) * Q_source_Kuehl.Dezember
                    Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
            End Select

        Catch ex As Exception
            ' A message box reports the exception and the partly filled cooling record is
            ' returned.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
        Return Erg
    End Function
End Class
