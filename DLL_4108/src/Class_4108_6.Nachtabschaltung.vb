' Computes, for each month, a signed energy term for a daily period of reduced heating that lasts
' DLL_Wohnbau.Nachtabschaltung_Stunden hours. It also provides two small helpers, Berechnung_Eta
' and Berechnung_HWB, which Berechnung_Nachtabschaltung does not call. The main method reads the
' building and project results in DLL_Wohnbau and derives heat-transfer sums, an effective heat
' capacity and a time constant. It then builds a chain of twelve-month VarErgebnisse temperature
' sets from the climate-zone constants in Konstante, with each set feeding the next. The monthly
' values are scaled by days per month and divided by 1000, summed into Jahr and negated. Shared
' state is written in one place: an hour count of zero or less is replaced by 7.
Partial Public Class Class_4108_6

#Region "Nachtabschaltung nach 4108"
    ''' <summary>
    ''' Returns twelve monthly values plus Jahr. When ANutz is not positive or the Nachtabschaltung
    ''' flag is off, the caller gets the untouched Nullnummer(0) structure. Otherwise every month is
    ''' overwritten, then Jahr is filled, and the whole structure is passed through Negieren.
    ''' </summary>
    Public Function Berechnung_Nachtabschaltung() As DLL_Structure.Class_Structure.VarErgebnisse
        ' Default result, kept whenever either guard below fails, so callers always receive a
        ' structure rather than Nothing.
        Berechnung_Nachtabschaltung = Nullnummer(0)
        With DLL_Wohnbau
            ' A positive ANutz also keeps C_iNa positive, so the divisions by C_iNa and C_iNa +
            ' L_na further down start from a nonzero capacity.
            If .ANutz > 0 Then
                If .Nachtabschaltung Then
                    Dim C_Wirk_pro_BV As Single
                    ' Bauart 0 uses 18 per unit of Bruttovolumen and Bauart 1 uses 12. For
                    ' example, a Bruttovolumen of 500 gives 9000 or 6000. Any other Bauart leaves
                    ' the Single at its default of 0.
                    Select Case .Bauart
                        Case 0
                            C_Wirk_pro_BV = .Bruttovolumen * 18
                        Case 1
                            C_Wirk_pro_BV = .Bruttovolumen * 12
                    End Select
                    ' When CWirk_NA is set, the value chosen by Bauart is discarded, whatever it
                    ' was, and CWirk_NA_Wert becomes the per-volume factor instead.
                    If .CWirk_NA Then
                        C_Wirk_pro_BV = .Bruttovolumen * .CWirk_NA_Wert
                    End If
                    Dim Ergebnisse_P_HV As Single
                    Dim Ergebnisse_P_FV As Single
                    Dim Ergebnisse_P_C_M_US As Single
                    Dim Ergebnisse_P_C_M_DS As Single
                    ' HV is taken unchanged from the project results and later counts only toward
                    ' Ergebnisse_P_C_M_DS and Ergebnisse_H.
                    Ergebnisse_P_HV = .Ergebnisse_Projekt.HV
                    ' Opaque-element transfer: the FXUA sums of the seven opaque groups, plus
                    ' their total area times UWB_Wert as a per-area surcharge. For example, 300 of
                    ' area with UWB_Wert 0.05 adds 15.
                    Ergebnisse_P_FV = .Ergebnisse_Projekt.Gesamt_Wand_FXUA + .Ergebnisse_Projekt.Gesamt_Sohle_FXUA + .Ergebnisse_Projekt.Gesamt_Decke_FXUA + .Ergebnisse_Projekt.Gesamt_Dach_FXUA + .Ergebnisse_Projekt.Gesamt_Keller_FXUA + .Ergebnisse_Projekt.Gesamt_Abseite_FXUA + .Ergebnisse_Projekt.Gesamt_TWD_FXUA +
                    (.Gesamt_Wand_Flaeche + .Gesamt_Sohle_Flaeche + .Gesamt_Decke_Flaeche + .Gesamt_Dach_Flaeche + .Gesamt_Keller_Flaeche + .Gesamt_Abseite_Flaeche + .Gesamt_TWD_Flaeche) * .Ergebnisse_Projekt.UWB_Wert
                    ' Windows and roof windows get the same UWB_Wert surcharge on their combined
                    ' area, kept apart from the opaque sum.
                    Ergebnisse_P_C_M_US = .Ergebnisse_Projekt.Gesamt_Fenster_FXUA + .Ergebnisse_Projekt.Gesamt_Dachfenster_FXUA + (.Gesamt_Fenster_Flaeche + .Gesamt_Dachfenster_Flaeche) * .Ergebnisse_Projekt.UWB_Wert
                    ' Because Ergebnisse_H below is FV + US + HV, this sum is Ergebnisse_H without
                    ' the opaque term, so Ergebnisse_H - Ergebnisse_P_C_M_DS equals
                    ' Ergebnisse_P_FV.
                    Ergebnisse_P_C_M_DS = Ergebnisse_P_HV + Ergebnisse_P_C_M_US
                    Dim Ergebnisse_H As Single
                    ' Total transfer coefficient. It divides the gains and R_2 in the monthly
                    ' sets, so a value of 0 turns those sets into infinities or NaN.
                    Ergebnisse_H = Ergebnisse_P_FV + Ergebnisse_P_C_M_US + Ergebnisse_P_HV
                    Dim C_iNa As Single
                    ' C_iNa is about 30.77 times ANutz. For example, ANutz 150 gives about 4615.4.
                    C_iNa = 4 * .ANutz / 0.13
                    Dim L_na As Single
                    ' With the difference equal to Ergebnisse_P_FV, this is C_iNa * FV / (C_iNa -
                    ' FV). For example, 4615.4 and 200 give about 209.06. When FV equals C_iNa,
                    ' the Single division yields infinity rather than raising an error, and a
                    ' larger FV makes L_na negative.
                    L_na = C_iNa * (Ergebnisse_H - Ergebnisse_P_C_M_DS) / (C_iNa - (Ergebnisse_H - Ergebnisse_P_C_M_DS))
                    Dim Gamma As Single
                    ' Algebraically Gamma equals 1 - FV / C_iNa. With the numbers above, that is 1
                    ' - 200 / 4615.4, about 0.9567. Gamma weights every indoor-outdoor difference
                    ' in the monthly sets.
                    Gamma = C_iNa / (C_iNa + L_na)
                    Dim Gamma_N As Single
                    ' With Ergebnisse_P_C_M_DS 300 and C_iNa 4615.4, this gives 4615.4 / 4915.4,
                    ' about 0.939. Several sets later divide by Gamma_N, so it must stay nonzero.
                    Gamma_N = C_iNa / (C_iNa + Ergebnisse_P_C_M_DS)
                    ' Worked example: Gamma 0.9567, C_Wirk_pro_BV 9000, Gamma_N 0.939 and
                    ' Ergebnisse_H 500 give 8610.3 / 469.5, about 18.34 hours.
                    Dim Zeitkonstante_Tau As Single
                    ' Zeitkonstante_Tau is used as the time scale for both the exponential decay
                    ' and the logarithm below. It is 0 whenever C_Wirk_pro_BV is 0.
                    Zeitkonstante_Tau = Gamma * C_Wirk_pro_BV / (Gamma_N * Ergebnisse_H)
                    Dim Ergebnisse_Gewinne As Single
                    ' One gains value shared by all twelve months. It uses the fixed factor 31
                    ' rather than the day counts in t, and it excludes HV. For example, FV + US =
                    ' 300 with a zero air term gives 1.5 * 300 * 31 = 13950.
                    Ergebnisse_Gewinne = 1.5 * (Ergebnisse_P_FV + Ergebnisse_P_C_M_US + 0.34 * .Ergebnisse_Projekt.MBV.Luftvolumen * 0.5 * .Bruttovolumen) * 31
                    ' A zero or negative hour count is replaced by 7 in DLL_Wohnbau itself, so the
                    ' caller's setting changes. This must run before t_a and the exponential decay
                    ' read the value, and it keeps the hours positive for them.
                    If .Nachtabschaltung_Stunden <= 0 Then
                        .Nachtabschaltung_Stunden = 7
                    End If
                    ' Outdoor temperature per month from the active climate zone. It is the base
                    ' that every later temperature set is measured from.
                    Dim T_e_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_e_j
                        .Januar = Konstante.Klimazone.Aussentemperatur.Januar
                        .Februar = Konstante.Klimazone.Aussentemperatur.Februar
                        .Maerz = Konstante.Klimazone.Aussentemperatur.Maerz
                        .April = Konstante.Klimazone.Aussentemperatur.April
                        .Mai = Konstante.Klimazone.Aussentemperatur.Mai
                        .Juni = Konstante.Klimazone.Aussentemperatur.Juni
                        .Juli = Konstante.Klimazone.Aussentemperatur.Juli
                        .August = Konstante.Klimazone.Aussentemperatur.August
                        .September = Konstante.Klimazone.Aussentemperatur.September
                        .Oktober = Konstante.Klimazone.Aussentemperatur.Oktober
                        .November = Konstante.Klimazone.Aussentemperatur.November
                        .Dezember = Konstante.Klimazone.Aussentemperatur.Dezember
                    End With
                    ' Indoor temperature per month. Its gap to T_e_j, scaled by Gamma, gives
                    ' T_h_min_j, and it is the reference in the log ratio and the final sum.
                    Dim T_i_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_i_j
                        .Januar = Konstante.Klimazone.Innentemperatur.Januar
                        .Februar = Konstante.Klimazone.Innentemperatur.Februar
                        .Maerz = Konstante.Klimazone.Innentemperatur.Maerz
                        .April = Konstante.Klimazone.Innentemperatur.April
                        .Mai = Konstante.Klimazone.Innentemperatur.Mai
                        .Juni = Konstante.Klimazone.Innentemperatur.Juni
                        .Juli = Konstante.Klimazone.Innentemperatur.Juli
                        .August = Konstante.Klimazone.Innentemperatur.August
                        .September = Konstante.Klimazone.Innentemperatur.September
                        .Oktober = Konstante.Klimazone.Innentemperatur.Oktober
                        .November = Konstante.Klimazone.Innentemperatur.November
                        .Dezember = Konstante.Klimazone.Innentemperatur.Dezember
                    End With
                    ' A fixed 7 for every month. In the result it is multiplied by V_SK_w, so its
                    ' effect depends on V_SK_w.
                    Dim T_za_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_za_j
                        .Januar = 7
                        .Februar = 7
                        .Maerz = 7
                        .April = 7
                        .Mai = 7
                        .Juni = 7
                        .Juli = 7
                        .August = 7
                        .September = 7
                        .Oktober = 7
                        .November = 7
                        .Dezember = 7
                    End With
                    ' All zero, so T_he_IgU_ohne_Umschalten_j depends only on Ergebnisse_Gewinne.
                    ' A nonzero month would raise that month by value / Ergebnisse_H.
                    Dim Beta_U_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With Beta_U_j
                        .Januar = 0
                        .Februar = 0
                        .Maerz = 0
                        .April = 0
                        .Mai = 0
                        .Juni = 0
                        .Juli = 0
                        .August = 0
                        .September = 0
                        .Oktober = 0
                        .November = 0
                        .Dezember = 0
                    End With
                    ' Days per month. The final monthly value is multiplied by this and divided by
                    ' 1000.
                    Dim t As New DLL_Structure.Class_Structure.VarErgebnisse
                    With t
                        .Januar = Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Anzahl_Tage.August
                        .September = Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Anzahl_Tage.Dezember
                    End With
                    ' Hour count per month, identical in all months, read after the default of 7
                    ' has been applied. It weights the T_i_j - T_inat_min_j term of the result.
                    Dim t_a As New DLL_Structure.Class_Structure.VarErgebnisse
                    With t_a
                        .Januar = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Februar = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Maerz = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .April = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Mai = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Juni = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Juli = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .August = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .September = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Oktober = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .November = DLL_Wohnbau.Nachtabschaltung_Stunden
                        .Dezember = DLL_Wohnbau.Nachtabschaltung_Stunden
                    End With
                    ' With R_2 at 0, T_inat_min_j equals T_e_j and T_ha_min_k_j also equals T_e_j.
                    ' A nonzero value would shift both by R_2 / Ergebnisse_H, the second scaled by
                    ' Gamma.
                    Dim R_2 As Single
                    R_2 = 0
                    ' Te plus Gamma times the indoor-outdoor gap. For example, Te -2, Ti 20 and
                    ' Gamma 0.9567 give -2 + 0.9567 * 22, about 19.05.
                    Dim T_h_min_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_h_min_j
                        .Januar = T_e_j.Januar + Gamma * (T_i_j.Januar - T_e_j.Januar)
                        .Februar = T_e_j.Februar + Gamma * (T_i_j.Februar - T_e_j.Februar)
                        .Maerz = T_e_j.Maerz + Gamma * (T_i_j.Maerz - T_e_j.Maerz)
                        .April = T_e_j.April + Gamma * (T_i_j.April - T_e_j.April)
                        .Mai = T_e_j.Mai + Gamma * (T_i_j.Mai - T_e_j.Mai)
                        .Juni = T_e_j.Juni + Gamma * (T_i_j.Juni - T_e_j.Juni)
                        .Juli = T_e_j.Juli + Gamma * (T_i_j.Juli - T_e_j.Juli)
                        .August = T_e_j.August + Gamma * (T_i_j.August - T_e_j.August)
                        .September = T_e_j.September + Gamma * (T_i_j.September - T_e_j.September)
                        .Oktober = T_e_j.Oktober + Gamma * (T_i_j.Oktober - T_e_j.Oktober)
                        .November = T_e_j.November + Gamma * (T_i_j.November - T_e_j.November)
                        .Dezember = T_e_j.Dezember + Gamma * (T_i_j.Dezember - T_e_j.Dezember)
                    End With
                    Dim T_den_min_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_den_min_j
                        .Januar = T_e_j.Januar + Gamma * (T_za_j.Januar - T_e_j.Januar)
                        .Februar = T_e_j.Februar + Gamma * (T_za_j.Februar - T_e_j.Februar)
                        .Maerz = T_e_j.Maerz + Gamma * (T_za_j.Maerz - T_e_j.Maerz)
                        .April = T_e_j.April + Gamma * (T_za_j.April - T_e_j.April)
                        .Mai = T_e_j.Mai + Gamma * (T_za_j.Mai - T_e_j.Mai)
                        .Juni = T_e_j.Juni + Gamma * (T_za_j.Juni - T_e_j.Juni)
                        .Juli = T_e_j.Juli + Gamma * (T_za_j.Juli - T_e_j.Juli)
                        .August = T_e_j.August + Gamma * (T_za_j.August - T_e_j.August)
                        .September = T_e_j.September + Gamma * (T_za_j.September - T_e_j.September)
                        .Oktober = T_e_j.Oktober + Gamma * (T_za_j.Oktober - T_e_j.Oktober)
                        .November = T_e_j.November + Gamma * (T_za_j.November - T_e_j.November)
                        .Dezember = T_e_j.Dezember + Gamma * (T_za_j.Dezember - T_e_j.Dezember)
                    End With
                    ' Outdoor temperature raised by gains over total transfer. For example, 13950
                    ' / 500 = 27.9 added to -2 gives 25.9. It also sets the sign of the log
                    ' denominator below.
                    Dim T_he_IgU_ohne_Umschalten_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_he_IgU_ohne_Umschalten_j
                        .Januar = T_e_j.Januar + (Ergebnisse_Gewinne + Beta_U_j.Januar) / Ergebnisse_H
                        .Februar = T_e_j.Februar + (Ergebnisse_Gewinne + Beta_U_j.Februar) / Ergebnisse_H
                        .Maerz = T_e_j.Maerz + (Ergebnisse_Gewinne + Beta_U_j.Maerz) / Ergebnisse_H
                        .April = T_e_j.April + (Ergebnisse_Gewinne + Beta_U_j.April) / Ergebnisse_H
                        .Mai = T_e_j.Mai + (Ergebnisse_Gewinne + Beta_U_j.Mai) / Ergebnisse_H
                        .Juni = T_e_j.Juni + (Ergebnisse_Gewinne + Beta_U_j.Juni) / Ergebnisse_H
                        .Juli = T_e_j.Juli + (Ergebnisse_Gewinne + Beta_U_j.Juli) / Ergebnisse_H
                        .August = T_e_j.August + (Ergebnisse_Gewinne + Beta_U_j.August) / Ergebnisse_H
                        .September = T_e_j.September + (Ergebnisse_Gewinne + Beta_U_j.September) / Ergebnisse_H
                        .Oktober = T_e_j.Oktober + (Ergebnisse_Gewinne + Beta_U_j.Oktober) / Ergebnisse_H
                        .November = T_e_j.November + (Ergebnisse_Gewinne + Beta_U_j.November) / Ergebnisse_H
                        .Dezember = T_e_j.Dezember + (Ergebnisse_Gewinne + Beta_U_j.Dezember) / Ergebnisse_H
                    End With
                    ' Same Gamma weighting as T_h_min_j, but toward the gain-driven temperature.
                    ' With the numbers above, -2 + 0.9567 * 27.9 gives about 24.69.
                    Dim T_h_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_h_j
                        .Januar = T_e_j.Januar + Gamma * (T_he_IgU_ohne_Umschalten_j.Januar - T_e_j.Januar)
                        .Februar = T_e_j.Februar + Gamma * (T_he_IgU_ohne_Umschalten_j.Februar - T_e_j.Februar)
                        .Maerz = T_e_j.Maerz + Gamma * (T_he_IgU_ohne_Umschalten_j.Maerz - T_e_j.Maerz)
                        .April = T_e_j.April + Gamma * (T_he_IgU_ohne_Umschalten_j.April - T_e_j.April)
                        .Mai = T_e_j.Mai + Gamma * (T_he_IgU_ohne_Umschalten_j.Mai - T_e_j.Mai)
                        .Juni = T_e_j.Juni + Gamma * (T_he_IgU_ohne_Umschalten_j.Juni - T_e_j.Juni)
                        .Juli = T_e_j.Juli + Gamma * (T_he_IgU_ohne_Umschalten_j.Juli - T_e_j.Juli)
                        .August = T_e_j.August + Gamma * (T_he_IgU_ohne_Umschalten_j.August - T_e_j.August)
                        .September = T_e_j.September + Gamma * (T_he_IgU_ohne_Umschalten_j.September - T_e_j.September)
                        .Oktober = T_e_j.Oktober + Gamma * (T_he_IgU_ohne_Umschalten_j.Oktober - T_e_j.Oktober)
                        .November = T_e_j.November + Gamma * (T_he_IgU_ohne_Umschalten_j.November - T_e_j.November)
                        .Dezember = T_e_j.Dezember + Gamma * (T_he_IgU_ohne_Umschalten_j.Dezember - T_e_j.Dezember)
                    End With
                    ' R_2 / Ergebnisse_H is 0 here, unless Ergebnisse_H is 0, in which case Single
                    ' arithmetic gives 0/0 = NaN for every month.
                    Dim T_inat_min_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_inat_min_j
                        .Januar = T_e_j.Januar + R_2 / Ergebnisse_H
                        .Februar = T_e_j.Februar + R_2 / Ergebnisse_H
                        .Maerz = T_e_j.Maerz + R_2 / Ergebnisse_H
                        .April = T_e_j.April + R_2 / Ergebnisse_H
                        .Mai = T_e_j.Mai + R_2 / Ergebnisse_H
                        .Juni = T_e_j.Juni + R_2 / Ergebnisse_H
                        .Juli = T_e_j.Juli + R_2 / Ergebnisse_H
                        .August = T_e_j.August + R_2 / Ergebnisse_H
                        .September = T_e_j.September + R_2 / Ergebnisse_H
                        .Oktober = T_e_j.Oktober + R_2 / Ergebnisse_H
                        .November = T_e_j.November + R_2 / Ergebnisse_H
                        .Dezember = T_e_j.Dezember + R_2 / Ergebnisse_H
                    End With
                    ' Gamma-weighted form of T_inat_min_j. With R_2 at 0 it reduces to T_e_j, so
                    ' T_h_min_j - T_ha_min_k_j is Gamma * (T_i_j - T_e_j).
                    Dim T_ha_min_k_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_ha_min_k_j
                        .Januar = T_e_j.Januar + Gamma * (T_inat_min_j.Januar - T_e_j.Januar)
                        .Februar = T_e_j.Februar + Gamma * (T_inat_min_j.Februar - T_e_j.Februar)
                        .Maerz = T_e_j.Maerz + Gamma * (T_inat_min_j.Maerz - T_e_j.Maerz)
                        .April = T_e_j.April + Gamma * (T_inat_min_j.April - T_e_j.April)
                        .Mai = T_e_j.Mai + Gamma * (T_inat_min_j.Mai - T_e_j.Mai)
                        .Juni = T_e_j.Juni + Gamma * (T_inat_min_j.Juni - T_e_j.Juni)
                        .Juli = T_e_j.Juli + Gamma * (T_inat_min_j.Juli - T_e_j.Juli)
                        .August = T_e_j.August + Gamma * (T_inat_min_j.August - T_e_j.August)
                        .September = T_e_j.September + Gamma * (T_inat_min_j.September - T_e_j.September)
                        .Oktober = T_e_j.Oktober + Gamma * (T_inat_min_j.Oktober - T_e_j.Oktober)
                        .November = T_e_j.November + Gamma * (T_inat_min_j.November - T_e_j.November)
                        .Dezember = T_e_j.Dezember + Gamma * (T_inat_min_j.Dezember - T_e_j.Dezember)
                    End With
                    ' Start temperature plus Gamma_N times the Gamma-weighted gap, times the
                    ' decay. For example, -2 + 0.939 * 21.05 * Exp(-7 / 18.34) gives -2 + 0.939 *
                    ' 21.05 * 0.683, about 11.49. When Zeitkonstante_Tau is 0, positive hours make
                    ' the exponent negative infinity, Exp returns 0, and the set equals
                    ' T_inat_min_j.
                    Dim T_hF_min_st_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_hF_min_st_j
                        ' The night-time difference decays by the factor Exp(-hours /
                        ' Zeitkonstante_Tau). Example: 7 hours with Zeitkonstante_Tau = 35 gives
                        ' Exp(-0.2), about 0.819.
                        .Januar = T_inat_min_j.Januar + Gamma_N * (T_h_min_j.Januar - T_ha_min_k_j.Januar) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Februar = T_inat_min_j.Februar + Gamma_N * (T_h_min_j.Februar - T_ha_min_k_j.Februar) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Maerz = T_inat_min_j.Maerz + Gamma_N * (T_h_min_j.Maerz - T_ha_min_k_j.Maerz) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .April = T_inat_min_j.April + Gamma_N * (T_h_min_j.April - T_ha_min_k_j.April) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Mai = T_inat_min_j.Mai + Gamma_N * (T_h_min_j.Mai - T_ha_min_k_j.Mai) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Juni = T_inat_min_j.Juni + Gamma_N * (T_h_min_j.Juni - T_ha_min_k_j.Juni) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Juli = T_inat_min_j.Juli + Gamma_N * (T_h_min_j.Juli - T_ha_min_k_j.Juli) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .August = T_inat_min_j.August + Gamma_N * (T_h_min_j.August - T_ha_min_k_j.August) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .September = T_inat_min_j.September + Gamma_N * (T_h_min_j.September - T_ha_min_k_j.September) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Oktober = T_inat_min_j.Oktober + Gamma_N * (T_h_min_j.Oktober - T_ha_min_k_j.Oktober) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .November = T_inat_min_j.November + Gamma_N * (T_h_min_j.November - T_ha_min_k_j.November) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                        .Dezember = T_inat_min_j.Dezember + Gamma_N * (T_h_min_j.Dezember - T_ha_min_k_j.Dezember) * System.Math.Exp(-(DLL_Wohnbau.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    End With
                    ' Dividing by Gamma_N cancels the Gamma_N factor above, so this is
                    ' T_ha_min_k_j + (T_h_min_j - T_ha_min_k_j) * decay. In the example that is -2
                    ' + 21.05 * 0.683, about 12.37.
                    Dim T_ha_min_st_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_ha_min_st_j
                        .Januar = T_ha_min_k_j.Januar + (T_hF_min_st_j.Januar - T_inat_min_j.Januar) / Gamma_N
                        .Februar = T_ha_min_k_j.Februar + (T_hF_min_st_j.Februar - T_inat_min_j.Februar) / Gamma_N
                        .Maerz = T_ha_min_k_j.Maerz + (T_hF_min_st_j.Maerz - T_inat_min_j.Maerz) / Gamma_N
                        .April = T_ha_min_k_j.April + (T_hF_min_st_j.April - T_inat_min_j.April) / Gamma_N
                        .Mai = T_ha_min_k_j.Mai + (T_hF_min_st_j.Mai - T_inat_min_j.Mai) / Gamma_N
                        .Juni = T_ha_min_k_j.Juni + (T_hF_min_st_j.Juni - T_inat_min_j.Juni) / Gamma_N
                        .Juli = T_ha_min_k_j.Juli + (T_hF_min_st_j.Juli - T_inat_min_j.Juli) / Gamma_N
                        .August = T_ha_min_k_j.August + (T_hF_min_st_j.August - T_inat_min_j.August) / Gamma_N
                        .September = T_ha_min_k_j.September + (T_hF_min_st_j.September - T_inat_min_j.September) / Gamma_N
                        .Oktober = T_ha_min_k_j.Oktober + (T_hF_min_st_j.Oktober - T_inat_min_j.Oktober) / Gamma_N
                        .November = T_ha_min_k_j.November + (T_hF_min_st_j.November - T_inat_min_j.November) / Gamma_N
                        .Dezember = T_ha_min_k_j.Dezember + (T_hF_min_st_j.Dezember - T_inat_min_j.Dezember) / Gamma_N
                    End With
                    ' A copy of T_ha_min_st_j. It serves as the subtrahend inside the log ratio
                    ' and as the starting value of T_h_a_min_IcU_j.
                    Dim T_he_min_IgU_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_he_min_IgU_j
                        .Januar = T_ha_min_st_j.Januar
                        .Februar = T_ha_min_st_j.Februar
                        .Maerz = T_ha_min_st_j.Maerz
                        .April = T_ha_min_st_j.April
                        .Mai = T_ha_min_st_j.Mai
                        .Juni = T_ha_min_st_j.Juni
                        .Juli = T_ha_min_st_j.Juli
                        .August = T_ha_min_st_j.August
                        .September = T_ha_min_st_j.September
                        .Oktober = T_ha_min_st_j.Oktober
                        .November = T_ha_min_st_j.November
                        .Dezember = T_ha_min_st_j.Dezember
                    End With
                    ' A log ratio below 1 gives a negative result, which is clamped to 0; this
                    ' clamp assumes Zeitkonstante_Tau is positive. A zero ratio gives negative
                    ' infinity, which the same clamp also turns into 0. Each month must be clamped
                    ' before its value is tested in the T_h_a_min_IcU_j block.
                    Dim Dt_non_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    ' Example: 0.939 * (24.69 - 12.37) / (25.9 - 20) is about 1.961, and its log
                    ' of 0.673 times 18.34 gives about 12.35. A negative ratio, which occurs when
                    ' T_he_IgU_ohne_Umschalten_j is below T_i_j, makes Log return NaN; NaN fails
                    ' the < 0 test and is kept, and it also fails the > 0 test later.
                    With Dt_non_j
                        .Januar = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Januar - T_he_min_IgU_j.Januar) / (T_he_IgU_ohne_Umschalten_j.Januar - T_i_j.Januar))
                        If .Januar < 0 Then
                            .Januar = 0
                        End If
                        .Februar = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Februar - T_he_min_IgU_j.Februar) / (T_he_IgU_ohne_Umschalten_j.Februar - T_i_j.Februar))
                        If .Februar < 0 Then
                            .Februar = 0
                        End If
                        .Maerz = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Maerz - T_he_min_IgU_j.Maerz) / (T_he_IgU_ohne_Umschalten_j.Maerz - T_i_j.Maerz))
                        If .Maerz < 0 Then
                            .Maerz = 0
                        End If
                        .April = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.April - T_he_min_IgU_j.April) / (T_he_IgU_ohne_Umschalten_j.April - T_i_j.April))
                        If .April < 0 Then
                            .April = 0
                        End If
                        .Mai = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Mai - T_he_min_IgU_j.Mai) / (T_he_IgU_ohne_Umschalten_j.Mai - T_i_j.Mai))
                        If .Mai < 0 Then
                            .Mai = 0
                        End If
                        .Juni = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Juni - T_he_min_IgU_j.Juni) / (T_he_IgU_ohne_Umschalten_j.Juni - T_i_j.Juni))
                        If .Juni < 0 Then
                            .Juni = 0
                        End If
                        .Juli = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Juli - T_he_min_IgU_j.Juli) / (T_he_IgU_ohne_Umschalten_j.Juli - T_i_j.Juli))
                        If .Juli < 0 Then
                            .Juli = 0
                        End If
                        .August = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.August - T_he_min_IgU_j.August) / (T_he_IgU_ohne_Umschalten_j.August - T_i_j.August))
                        If .August < 0 Then
                            .August = 0
                        End If
                        .September = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.September - T_he_min_IgU_j.September) / (T_he_IgU_ohne_Umschalten_j.September - T_i_j.September))
                        If .September < 0 Then
                            .September = 0
                        End If
                        .Oktober = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Oktober - T_he_min_IgU_j.Oktober) / (T_he_IgU_ohne_Umschalten_j.Oktober - T_i_j.Oktober))
                        If .Oktober < 0 Then
                            .Oktober = 0
                        End If
                        .November = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.November - T_he_min_IgU_j.November) / (T_he_IgU_ohne_Umschalten_j.November - T_i_j.November))
                        If .November < 0 Then
                            .November = 0
                        End If
                        .Dezember = Zeitkonstante_Tau * System.Math.Log(Gamma_N * (T_h_j.Dezember - T_he_min_IgU_j.Dezember) / (T_he_IgU_ohne_Umschalten_j.Dezember - T_i_j.Dezember))
                        If .Dezember < 0 Then
                            .Dezember = 0
                        End If
                    End With
                    ' All zero, so the (T_i_j - T_za_j) term adds nothing. A nonzero month would
                    ' add (T_i_j - 7) times that value inside the Ergebnisse_H bracket.
                    Dim V_SK_w As New DLL_Structure.Class_Structure.VarErgebnisse
                    With V_SK_w
                        .Januar = 0
                        .Februar = 0
                        .Maerz = 0
                        .April = 0
                        .Mai = 0
                        .Juni = 0
                        .Juli = 0
                        .August = 0
                        .September = 0
                        .Oktober = 0
                        .November = 0
                        .Dezember = 0
                    End With
                    ' Starts equal to T_he_min_IgU_j, so in any month whose Dt_non_j stays 0 the
                    ' T_he_min_IgU_j - T_h_a_min_IcU_j part of the result cancels to 0.
                    Dim T_h_a_min_IcU_j As New DLL_Structure.Class_Structure.VarErgebnisse
                    With T_h_a_min_IcU_j
                        .Januar = T_he_min_IgU_j.Januar
                        .Februar = T_he_min_IgU_j.Februar
                        .Maerz = T_he_min_IgU_j.Maerz
                        .April = T_he_min_IgU_j.April
                        .Mai = T_he_min_IgU_j.Mai
                        .Juni = T_he_min_IgU_j.Juni
                        .Juli = T_he_min_IgU_j.Juli
                        .August = T_he_min_IgU_j.August
                        .September = T_he_min_IgU_j.September
                        .Oktober = T_he_min_IgU_j.Oktober
                        .November = T_he_min_IgU_j.November
                        .Dezember = T_he_min_IgU_j.Dezember
                    End With
                    ' Only months with a positive duration are replaced. For example, 24.69 + (20
                    ' - 25.9) / 0.939 gives about 18.41. This makes the capacity term in the
                    ' result depend on the duration test.
                    With T_h_a_min_IcU_j
                        If Dt_non_j.Januar > 0 Then
                            .Januar = T_h_j.Januar + (T_i_j.Januar - T_he_IgU_ohne_Umschalten_j.Januar) / Gamma_N
                        End If
                        If Dt_non_j.Februar > 0 Then
                            .Februar = T_h_j.Februar + (T_i_j.Februar - T_he_IgU_ohne_Umschalten_j.Februar) / Gamma_N
                        End If
                        If Dt_non_j.Maerz > 0 Then
                            .Maerz = T_h_j.Maerz + (T_i_j.Maerz - T_he_IgU_ohne_Umschalten_j.Maerz) / Gamma_N
                        End If
                        If Dt_non_j.April > 0 Then
                            .April = T_h_j.April + (T_i_j.April - T_he_IgU_ohne_Umschalten_j.April) / Gamma_N
                        End If
                        If Dt_non_j.Mai > 0 Then
                            .Mai = T_h_j.Mai + (T_i_j.Mai - T_he_IgU_ohne_Umschalten_j.Mai) / Gamma_N
                        End If
                        If Dt_non_j.Juni > 0 Then
                            .Juni = T_h_j.Juni + (T_i_j.Juni - T_he_IgU_ohne_Umschalten_j.Juni) / Gamma_N
                        End If
                        If Dt_non_j.Juli > 0 Then
                            .Juli = T_h_j.Juli + (T_i_j.Juli - T_he_IgU_ohne_Umschalten_j.Juli) / Gamma_N
                        End If
                        If Dt_non_j.August > 0 Then
                            .August = T_h_j.August + (T_i_j.August - T_he_IgU_ohne_Umschalten_j.August) / Gamma_N
                        End If
                        If Dt_non_j.September > 0 Then
                            .September = T_h_j.September + (T_i_j.September - T_he_IgU_ohne_Umschalten_j.September) / Gamma_N
                        End If
                        If Dt_non_j.Oktober > 0 Then
                            .Oktober = T_h_j.Oktober + (T_i_j.Oktober - T_he_IgU_ohne_Umschalten_j.Oktober) / Gamma_N
                        End If
                        If Dt_non_j.November > 0 Then
                            .November = T_h_j.November + (T_i_j.November - T_he_IgU_ohne_Umschalten_j.November) / Gamma_N
                        End If
                        If Dt_non_j.Dezember > 0 Then
                            .Dezember = T_h_j.Dezember + (T_i_j.Dezember - T_he_IgU_ohne_Umschalten_j.Dezember) / Gamma_N
                        End If
                    End With
                    ' Every month follows the same pattern: Ergebnisse_H times (hours term +
                    ' V_SK_w term + duration term), minus C_Wirk_pro_BV * Gamma times two
                    ' temperature drops, then times days / 1000. Example: 500 * (22 * 7 + 0 - 5.9
                    ' * 12.35) is about 40566, and 8610.3 * (6.68 - 6.04) is about 5510.6. The
                    ' difference, times 31 / 1000, is about 1086.7.
                    Berechnung_Nachtabschaltung.Januar = (Ergebnisse_H * ((T_i_j.Januar - T_inat_min_j.Januar) * t_a.Januar + (T_i_j.Januar - T_za_j.Januar) * V_SK_w.Januar + (T_i_j.Januar - T_he_IgU_ohne_Umschalten_j.Januar) * Dt_non_j.Januar) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Januar - T_ha_min_st_j.Januar + T_he_min_IgU_j.Januar - T_h_a_min_IcU_j.Januar)) * t.Januar / 1000
                    Berechnung_Nachtabschaltung.Februar = (Ergebnisse_H * ((T_i_j.Februar - T_inat_min_j.Februar) * t_a.Februar + (T_i_j.Februar - T_za_j.Februar) * V_SK_w.Februar + (T_i_j.Februar - T_he_IgU_ohne_Umschalten_j.Februar) * Dt_non_j.Februar) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Februar - T_ha_min_st_j.Februar + T_he_min_IgU_j.Februar - T_h_a_min_IcU_j.Februar)) * t.Februar / 1000
                    Berechnung_Nachtabschaltung.Maerz = (Ergebnisse_H * ((T_i_j.Maerz - T_inat_min_j.Maerz) * t_a.Maerz + (T_i_j.Maerz - T_za_j.Maerz) * V_SK_w.Maerz + (T_i_j.Maerz - T_he_IgU_ohne_Umschalten_j.Maerz) * Dt_non_j.Maerz) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Maerz - T_ha_min_st_j.Maerz + T_he_min_IgU_j.Maerz - T_h_a_min_IcU_j.Maerz)) * t.Maerz / 1000
                    Berechnung_Nachtabschaltung.April = (Ergebnisse_H * ((T_i_j.April - T_inat_min_j.April) * t_a.April + (T_i_j.April - T_za_j.April) * V_SK_w.April + (T_i_j.April - T_he_IgU_ohne_Umschalten_j.April) * Dt_non_j.April) - C_Wirk_pro_BV * Gamma * (T_h_min_j.April - T_ha_min_st_j.April + T_he_min_IgU_j.April - T_h_a_min_IcU_j.April)) * t.April / 1000
                    Berechnung_Nachtabschaltung.Mai = (Ergebnisse_H * ((T_i_j.Mai - T_inat_min_j.Mai) * t_a.Mai + (T_i_j.Mai - T_za_j.Mai) * V_SK_w.Mai + (T_i_j.Mai - T_he_IgU_ohne_Umschalten_j.Mai) * Dt_non_j.Mai) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Mai - T_ha_min_st_j.Mai + T_he_min_IgU_j.Mai - T_h_a_min_IcU_j.Mai)) * t.Mai / 1000
                    Berechnung_Nachtabschaltung.Juni = (Ergebnisse_H * ((T_i_j.Juni - T_inat_min_j.Juni) * t_a.Juni + (T_i_j.Juni - T_za_j.Juni) * V_SK_w.Juni + (T_i_j.Juni - T_he_IgU_ohne_Umschalten_j.Juni) * Dt_non_j.Juni) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Juni - T_ha_min_st_j.Juni + T_he_min_IgU_j.Juni - T_h_a_min_IcU_j.Juni)) * t.Juni / 1000
                    Berechnung_Nachtabschaltung.Juli = (Ergebnisse_H * ((T_i_j.Juli - T_inat_min_j.Juli) * t_a.Juli + (T_i_j.Juli - T_za_j.Juli) * V_SK_w.Juli + (T_i_j.Juli - T_he_IgU_ohne_Umschalten_j.Juli) * Dt_non_j.Juli) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Juli - T_ha_min_st_j.Juli + T_he_min_IgU_j.Juli - T_h_a_min_IcU_j.Juli)) * t.Juli / 1000
                    Berechnung_Nachtabschaltung.August = (Ergebnisse_H * ((T_i_j.August - T_inat_min_j.August) * t_a.August + (T_i_j.August - T_za_j.August) * V_SK_w.August + (T_i_j.August - T_he_IgU_ohne_Umschalten_j.August) * Dt_non_j.August) - C_Wirk_pro_BV * Gamma * (T_h_min_j.August - T_ha_min_st_j.August + T_he_min_IgU_j.August - T_h_a_min_IcU_j.August)) * t.August / 1000
                    Berechnung_Nachtabschaltung.September = (Ergebnisse_H * ((T_i_j.September - T_inat_min_j.September) * t_a.September + (T_i_j.September - T_za_j.September) * V_SK_w.September + (T_i_j.September - T_he_IgU_ohne_Umschalten_j.September) * Dt_non_j.September) - C_Wirk_pro_BV * Gamma * (T_h_min_j.September - T_ha_min_st_j.September + T_he_min_IgU_j.September - T_h_a_min_IcU_j.September)) * t.September / 1000
                    Berechnung_Nachtabschaltung.Oktober = (Ergebnisse_H * ((T_i_j.Oktober - T_inat_min_j.Oktober) * t_a.Oktober + (T_i_j.Oktober - T_za_j.Oktober) * V_SK_w.Oktober + (T_i_j.Oktober - T_he_IgU_ohne_Umschalten_j.Oktober) * Dt_non_j.Oktober) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Oktober - T_ha_min_st_j.Oktober + T_he_min_IgU_j.Oktober - T_h_a_min_IcU_j.Oktober)) * t.Oktober / 1000
                    Berechnung_Nachtabschaltung.November = (Ergebnisse_H * ((T_i_j.November - T_inat_min_j.November) * t_a.November + (T_i_j.November - T_za_j.November) * V_SK_w.November + (T_i_j.November - T_he_IgU_ohne_Umschalten_j.November) * Dt_non_j.November) - C_Wirk_pro_BV * Gamma * (T_h_min_j.November - T_ha_min_st_j.November + T_he_min_IgU_j.November - T_h_a_min_IcU_j.November)) * t.November / 1000
                    Berechnung_Nachtabschaltung.Dezember = (Ergebnisse_H * ((T_i_j.Dezember - T_inat_min_j.Dezember) * t_a.Dezember + (T_i_j.Dezember - T_za_j.Dezember) * V_SK_w.Dezember + (T_i_j.Dezember - T_he_IgU_ohne_Umschalten_j.Dezember) * Dt_non_j.Dezember) - C_Wirk_pro_BV * Gamma * (T_h_min_j.Dezember - T_ha_min_st_j.Dezember + T_he_min_IgU_j.Dezember - T_h_a_min_IcU_j.Dezember)) * t.Dezember / 1000
                    ' Jahr is summed from the months while they still carry the sign computed
                    ' above, before Negieren runs on the whole structure.
                    Berechnung_Nachtabschaltung.Jahr = Jahressumme(Berechnung_Nachtabschaltung)
                    ' Sign flip applied last, so the caller receives the negated monthly values.
                    ' With the example above, January becomes about -1086.7.
                    Berechnung_Nachtabschaltung = Negieren(Berechnung_Nachtabschaltung)
                End If
            End If
        End With
    End Function
    ''' <summary>
    ''' Returns 0 for negative Gamma, a / (a + 1) for Gamma exactly 1, and (1 - Gamma^a) / (1 -
    ''' Gamma^(a + 1)) otherwise, where a is Numerischer_Parameter. A NaN Gamma matches no Case and
    ''' returns the Single default of 0.
    ''' </summary>
    Public Function Berechnung_Eta(ByVal Gamma As Single, ByVal Numerischer_Parameter As Single) As Single
        ' Select Case takes the first matching Case, so Case 1 must stay before Case 0 To 1.
        ' Otherwise Gamma 1 would reach the general formula, where both powers equal 1 and the
        ' result is 0/0.
        Select Case Gamma
            Case Is < 0
                Berechnung_Eta = 0
            ' At Gamma 1 the general quotient has the limit a / (a + 1). For example, a = 2 gives
            ' 2/3.
            Case 1
                Berechnung_Eta = Numerischer_Parameter / (Numerischer_Parameter + 1)
            ' Covers 0 to 1 and above 1. For example, Gamma 0.5 with a = 2 gives 0.75 / 0.875,
            ' about 0.857, and Gamma 2 with a = 2 gives -3 / -7, about 0.429.
            Case 0 To 1, Is > 1
                Berechnung_Eta = (1 - Gamma ^ Numerischer_Parameter) / (1 - Gamma ^ (Numerischer_Parameter + 1))
        End Select
    End Function
    ''' <summary>
    ''' Losses minus gains weighted by Eta. For example, 1000 - 800 * 0.857 gives about 314.4.
    ''' </summary>
    Public Function Berechnung_HWB(ByVal Verluste As Single, ByVal Gewinne As Single, ByVal Eta As Single) As Single
        Berechnung_HWB = Verluste - (Gewinne * Eta)
        ' A negative balance is floored at 0. For example, 1000 - 1500 * 0.9 = -350 returns 0, so
        ' the result is never negative.
        If Berechnung_HWB < 0 Then
            Berechnung_HWB = 0
        End If
    End Function
#End Region
End Class
