' Works out window-ventilation air change rates and the monthly heat transfer values built from
' them for one zone, for the Nutz and WE usage profiles. Every method reads shared state rather
' than parameters: DLL_Zone, its usage profiles, the DLL_Wohnbau, DLL_Referenzgebaeude and
' DLL_Vorbemessung switches, and the monthly outside temperatures in Konstante.Klimazone.
' Berechnung_H_V_win_seasonal combines the residential rate from Berechnung_n_win_WB with the
' mechanical term from Berechnung_delta_n_win_mech. Those two run the same derivation and differ
' only in what they return. Berechnung_n_win_NWB does the non-residential derivation. The two
' Monatswerte methods only pick, month by month, between values already stored on DLL_Zone, so
' those fields must be filled before they are called.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Returns twelve monthly values for residential zones whose Fensterlueftung_Art is 0, and
    ''' Nullnummer(0) otherwise. Each month is an air change rate, scaled by that month's
    ''' temperature factor, times DLL_Zone.Lueftungsvolumen times 0.34. Which rate is used depends
    ''' on DLL_Vorbemessung and DLL_Zone.Wohnungslueftung_Nr.
    ''' </summary>
    Function Berechnung_H_V_win_seasonal(ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim Temperaturfaktor As VarErgebnisse
        Dim n_win As Single = 0
        Dim n_out_Nachtabschaltung As Single = 0
        Dim n_out As Single = 0
        Dim Nutzungsdauer_WLA_Inf As Single = 0

        With Temperaturfaktor
            '1. Berechnung des gemessenen Volumenstroms von Luft mit der Außentemperatur
            .Januar = 0.04 * Konstante.Klimazone.Aussentemperatur.Januar + 0.8
            .Februar = 0.04 * Konstante.Klimazone.Aussentemperatur.Februar + 0.8
            .Maerz = 0.04 * Konstante.Klimazone.Aussentemperatur.Maerz + 0.8
            .April = 0.04 * Konstante.Klimazone.Aussentemperatur.April + 0.8
            .Mai = 0.04 * Konstante.Klimazone.Aussentemperatur.Mai + 0.8
            .Juni = 0.04 * Konstante.Klimazone.Aussentemperatur.Juni + 0.8
            .Juli = 0.04 * Konstante.Klimazone.Aussentemperatur.Juli + 0.8
            .August = 0.04 * Konstante.Klimazone.Aussentemperatur.August + 0.8
            .September = 0.04 * Konstante.Klimazone.Aussentemperatur.September + 0.8
            .Oktober = 0.04 * Konstante.Klimazone.Aussentemperatur.Oktober + 0.8
            .November = 0.04 * Konstante.Klimazone.Aussentemperatur.November + 0.8
            .Dezember = 0.04 * Konstante.Klimazone.Aussentemperatur.Dezember + 0.8
        End With

        ' Fields are written straight onto the function's return value. Assigning Nullnummer(0)
        ' replaces the whole result, which discards the temperature factors worked out above.
        With Berechnung_H_V_win_seasonal
            Select Case DLL_Wohnbau
                Case False
                    Berechnung_H_V_win_seasonal = Nullnummer(0)

                Case True

                    ' Both helpers are called even when their results end up unused.
                    ' Berechnung_delta_n_win_mech returns a non-zero value only when
                    ' DLL_Vorbemessung is False and Wohnungslueftung_Nr is greater than 0. That is
                    ' the same condition as the only branch below that reads it.
                    n_win = Berechnung_n_win_WB(Nutzung)
                    n_out_Nachtabschaltung = Berechnung_delta_n_win_mech(Nutzung)
                    ' The operating hours weight the mechanical term as a fraction of the day. For
                    ' any other Nutzung value the duration stays 0, and the mechanical part then
                    ' drops out.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            Nutzungsdauer_WLA_Inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                        Case VarNutzung.WE
                            Nutzungsdauer_WLA_Inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                    End Select

                    ' Only Fensterlueftung_Art 0 produces monthly values. Every other value
                    ' returns Nullnummer(0) through Case Else.
                    Select Case DLL_Zone.Fensterlueftung_Art
                        Case 0
                            If DLL_Vorbemessung = False Then
                                ' Wohnungslueftung_Nr 0 uses the window rate n_win directly.
                                ' Values above 0 use the mechanical formula. A negative value
                                ' matches no case and leaves the result fields unassigned.
                                Select Case DLL_Zone.Wohnungslueftung_Nr
                                    Case 0
                                        ' Worked example: n_win 0.44, temperature factor 1.0 and
                                        ' volume 300 give 0.44 * 1.0 * 300 * 0.34 = 44.88.
                                        .Januar = n_win * Temperaturfaktor.Januar * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Februar = n_win * Temperaturfaktor.Februar * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Maerz = n_win * Temperaturfaktor.Maerz * DLL_Zone.Lueftungsvolumen * 0.34
                                        .April = n_win * Temperaturfaktor.April * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Mai = n_win * Temperaturfaktor.Mai * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Juni = n_win * Temperaturfaktor.Juni * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Juli = n_win * Temperaturfaktor.Juli * DLL_Zone.Lueftungsvolumen * 0.34
                                        .August = n_win * Temperaturfaktor.August * DLL_Zone.Lueftungsvolumen * 0.34
                                        .September = n_win * Temperaturfaktor.September * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Oktober = n_win * Temperaturfaktor.Oktober * DLL_Zone.Lueftungsvolumen * 0.34
                                        .November = n_win * Temperaturfaktor.November * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Dezember = n_win * Temperaturfaktor.Dezember * DLL_Zone.Lueftungsvolumen * 0.34
                                    Case Is > 0
                                        ' With a ventilation unit, only the fixed base rate 0.1 is
                                        ' scaled by temperature. The mechanical term is weighted
                                        ' by the share of the day the unit runs. For example,
                                        ' factor 1.0, mechanical term 0.055, 12 operating hours
                                        ' and volume 300 give (0.1 + 0.0275) * 300 * 0.34 =
                                        ' 13.005.
                                        n_out = 0.1
                                        .Januar = (Temperaturfaktor.Januar * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Februar = (Temperaturfaktor.Februar * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Maerz = (Temperaturfaktor.Maerz * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .April = (Temperaturfaktor.April * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Mai = (Temperaturfaktor.Mai * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Juni = (Temperaturfaktor.Juni * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Juli = (Temperaturfaktor.Juli * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .August = (Temperaturfaktor.August * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .September = (Temperaturfaktor.September * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Oktober = (Temperaturfaktor.Oktober * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .November = (Temperaturfaktor.November * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                        .Dezember = (Temperaturfaktor.Dezember * n_out + n_out_Nachtabschaltung * (Nutzungsdauer_WLA_Inf / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                End Select
                            Else
                                ' In the pre-dimensioning run the window formula is used whatever
                                ' the value of Wohnungslueftung_Nr. This matches
                                ' Berechnung_n_win_WB, which also ignores that field when
                                ' DLL_Vorbemessung is True.
                                .Januar = n_win * Temperaturfaktor.Januar * DLL_Zone.Lueftungsvolumen * 0.34
                                .Februar = n_win * Temperaturfaktor.Februar * DLL_Zone.Lueftungsvolumen * 0.34
                                .Maerz = n_win * Temperaturfaktor.Maerz * DLL_Zone.Lueftungsvolumen * 0.34
                                .April = n_win * Temperaturfaktor.April * DLL_Zone.Lueftungsvolumen * 0.34
                                .Mai = n_win * Temperaturfaktor.Mai * DLL_Zone.Lueftungsvolumen * 0.34
                                .Juni = n_win * Temperaturfaktor.Juni * DLL_Zone.Lueftungsvolumen * 0.34
                                .Juli = n_win * Temperaturfaktor.Juli * DLL_Zone.Lueftungsvolumen * 0.34
                                .August = n_win * Temperaturfaktor.August * DLL_Zone.Lueftungsvolumen * 0.34
                                .September = n_win * Temperaturfaktor.September * DLL_Zone.Lueftungsvolumen * 0.34
                                .Oktober = n_win * Temperaturfaktor.Oktober * DLL_Zone.Lueftungsvolumen * 0.34
                                .November = n_win * Temperaturfaktor.November * DLL_Zone.Lueftungsvolumen * 0.34
                                .Dezember = n_win * Temperaturfaktor.Dezember * DLL_Zone.Lueftungsvolumen * 0.34
                            End If
                        Case Else
                            Berechnung_H_V_win_seasonal = Nullnummer(0)
                    End Select
            End Select
        End With
    End Function
    ''' <summary>
    ''' Builds the monthly seasonal values by choosing, month by month, between the stored regular
    ''' result and the stored pre-dimensioning result for the selected profile. Nothing is
    ''' recomputed here.
    ''' </summary>
    Function Berechnung_H_V_win_seasonal_Monatswerte(ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim H_V_win_seasonal As VarErgebnisse
        Dim H_V_win_seasonal_Vorbemessung As VarErgebnisse

        With Berechnung_H_V_win_seasonal_Monatswerte
            ' For any Nutzung other than Nutz or WE, both local structures keep their initial
            ' values, and those are what get copied into the result.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    H_V_win_seasonal = DLL_Zone.H_V_win_seasonal_Normal
                    H_V_win_seasonal_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_seasonal_Normal
                Case VarNutzung.WE
                    H_V_win_seasonal = DLL_Zone.H_V_win_seasonal_WE
                    H_V_win_seasonal_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_seasonal_WE
            End Select

            ' A True flag for a month selects the regular value, and False selects the
            ' Vorbemessung value. The other eleven months follow the same pattern with their own
            ' flags, so the result can mix both sources.
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
                .Januar = H_V_win_seasonal.Januar
            Else
                .Januar = H_V_win_seasonal_Vorbemessung.Januar
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
                .Februar = H_V_win_seasonal.Februar
            Else
                .Februar = H_V_win_seasonal_Vorbemessung.Februar
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
                .Maerz = H_V_win_seasonal.Maerz
            Else
                .Maerz = H_V_win_seasonal_Vorbemessung.Maerz
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
                .April = H_V_win_seasonal.April
            Else
                .April = H_V_win_seasonal_Vorbemessung.April
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
                .Mai = H_V_win_seasonal.Mai
            Else
                .Mai = H_V_win_seasonal_Vorbemessung.Mai
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
                .Juni = H_V_win_seasonal.Juni
            Else
                .Juni = H_V_win_seasonal_Vorbemessung.Juni
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
                .Juli = H_V_win_seasonal.Juli
            Else
                .Juli = H_V_win_seasonal_Vorbemessung.Juli
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
                .August = H_V_win_seasonal.August
            Else
                .August = H_V_win_seasonal_Vorbemessung.August
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
                .September = H_V_win_seasonal.September
            Else
                .September = H_V_win_seasonal_Vorbemessung.September
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
                .Oktober = H_V_win_seasonal.Oktober
            Else
                .Oktober = H_V_win_seasonal_Vorbemessung.Oktober
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
                .November = H_V_win_seasonal.November
            Else
                .November = H_V_win_seasonal_Vorbemessung.November
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
                .Dezember = H_V_win_seasonal.Dezember
            Else
                .Dezember = H_V_win_seasonal_Vorbemessung.Dezember
            End If

        End With


    End Function
    ''' <summary>
    ''' Spreads two stored single values across the months. Each month gets the regular H_V_win when
    ''' its Vorbemessung_Heizperiode_fuer_Lueftung flag is True, and the Vorbemessung value
    ''' otherwise.
    ''' </summary>
    Function Berechnung_H_V_win_Monatswerte(ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim H_V_win As Single
        Dim H_V_win_Vorbemessung As Single

        With Berechnung_H_V_win_Monatswerte
            Select Case Nutzung
                Case VarNutzung.Nutz
                    H_V_win = DLL_Zone.H_V_win_Normal
                    H_V_win_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_Normal
                Case VarNutzung.WE
                    H_V_win = DLL_Zone.H_V_win_WE
                    H_V_win_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_WE
            End Select

            ' Months with the same flag therefore always receive identical values, because each
            ' source is one number rather than a monthly series.
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
                .Januar = H_V_win
            Else
                .Januar = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
                .Februar = H_V_win
            Else
                .Februar = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
                .Maerz = H_V_win
            Else
                .Maerz = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
                .April = H_V_win
            Else
                .April = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
                .Mai = H_V_win
            Else
                .Mai = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
                .Juni = H_V_win
            Else
                .Juni = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
                .Juli = H_V_win
            Else
                .Juli = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
                .August = H_V_win
            Else
                .August = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
                .September = H_V_win
            Else
                .September = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
                .Oktober = H_V_win
            Else
                .Oktober = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
                .November = H_V_win
            Else
                .November = H_V_win_Vorbemessung
            End If
            If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
                .Dezember = H_V_win
            Else
                .Dezember = H_V_win_Vorbemessung
            End If

        End With
    End Function
    ''' <summary>
    ''' Returns the residential window air change rate n_win. The base rate is always 0.1. On top of
    ''' that comes either a window term or a mechanical term, weighted by the daily usage hours over
    ''' 24.
    ''' </summary>
    Function Berechnung_n_win_WB(ByVal Nutzung As VarNutzung) As Single
        Dim Einstufung_der_Dichtheit_Wert As Single
        Dim n_inf As Single = 0
        Dim f_P As Single = 0
        Dim schornsteineinfluss As Single
        Dim AL_ohneWRG_undicht As Single
        Dim n_max As Single = 0
        Dim n_min As Single = 0
        Dim Nutzungsdauer_ND_inf As Single = 0
        Dim Nutzungsdauer_WLA_inf As Single = 0
        Dim n_win As Single = 0
        Dim N_50 As Single = 0
        Dim Einfluss_d_Winddruck As Single = 0
        Dim fugefaktor As Single = 0
        Dim faktor As Single = 0
        Dim Delta_n_win As Single = 0
        Dim Delta_n_win_mech As Single = 0
        Dim Luftwechsel_b As Single = 0

        n_inf = 0
        ' The minimum outside air change n_inf comes from the profile's demand-controlled value
        ' when Nutzungsbedingter_Mindestaußenluftwechsel is 1, and from the non-demand-controlled
        ' value otherwise. A reference building always uses the zone's reference value.
        Select Case Nutzung
            Case VarNutzung.Nutz
                If DLL_Referenzgebaeude = False Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        n_inf = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else
                        n_inf = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else
                    n_inf = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If
            Case VarNutzung.WE
                If DLL_Referenzgebaeude = False Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        n_inf = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else
                        n_inf = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else
                    n_inf = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If
        End Select

        ' Both constants only enter through the ratio 15 / 0.07, about 214.3, in the faktor
        ' formula below. N_50 also scales schornsteineinfluss.
        N_50 = 0.07
        Einfluss_d_Winddruck = 15

        ' A real building takes the zone's own tightness value. A reference building uses 2
        ' without a ventilation unit and 1 with one. A negative Wohnungslueftung_Nr leaves the
        ' value at 0.
        Select Case DLL_Referenzgebaeude
            Case False
                Einstufung_der_Dichtheit_Wert = DLL_Zone.Einstufung_der_Dichtheit_Wert
            Case True
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        Einstufung_der_Dichtheit_Wert = 2
                    Case Is > 0
                        Einstufung_der_Dichtheit_Wert = 1
                End Select
        End Select

        ' f_P is the value Berechnung_n_inf_WB returns for this profile. It is the reduction
        ' subtracted from n_inf in Delta_n_win.
        f_P = Berechnung_n_inf_WB(Nutzung)


        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The daily usage duration is the weight for both the window term and the
                ' mechanical term in n_win.
                Nutzungsdauer_ND_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_WLA_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
            Case VarNutzung.WE
                Nutzungsdauer_ND_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_WLA_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
        End Select
        ' n_max and n_min come from Berechnung_n_ZUL_WB and Berechnung_n_ABL_WB. They are compared
        ' directly against each other and against Luftwechsel_b below.
        n_max = Berechnung_n_ZUL_WB()
        n_min = Berechnung_n_ABL_WB()

        ' With value 0 the factor is (e + 1.5) / e, capped at 16. For example, e = 2 gives 1.75
        ' and e = 1 gives 2.5. For e = 0 the Single division gives infinity, which the cap turns
        ' into 16. Any value other than 0 or 1 leaves fugefaktor at 0.
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                fugefaktor = Math.Min(16, (Einstufung_der_Dichtheit_Wert + 1.5) / Einstufung_der_Dichtheit_Wert)
            Case 1
                fugefaktor = 1
        End Select
        ' Example: e = 2 and fugefaktor 1.75 give 2 * 0.07 * 1.75 = 0.245.
        schornsteineinfluss = Einstufung_der_Dichtheit_Wert * N_50 * fugefaktor
        ' Both branches give 1.1 - f_P at n_inf = 1.2, so the curve is continuous there. Example:
        ' n_inf 0.5 and f_P 0.2 give 0.5 - 0.3 * 0.2 - 0.1 = 0.34. Math.Max keeps the result from
        ' going below 0.
        If n_inf < 1.2 Then
            Delta_n_win = Math.Max(0, n_inf - (n_inf - 0.2) * f_P - 0.1)
        Else
            Delta_n_win = Math.Max(0, n_inf - f_P - 0.1)
        End If

        Select Case DLL_Vorbemessung
            Case False
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        ' Example: Delta_n_win 0.34 with 24 usage hours gives 0.44, and with 12
                        ' hours gives 0.27.
                        n_win = 0.1 + Delta_n_win * Nutzungsdauer_ND_inf / 24
                    Case Is > 0
                        ' The formula would also yield 1 for equal rates, since the squared
                        ' difference is 0. Example: n_min 0.5, n_max 0.4, e = 1 and fugefaktor 1
                        ' give 1 / (1 + 214.3 * 0.01), about 0.318. A larger imbalance pushes
                        ' faktor towards 0.
                        If n_max = n_min Then
                            faktor = 1
                        Else
                            faktor = 1 / (1 + (Einfluss_d_Winddruck / N_50) * (((n_min - n_max) / (Einstufung_der_Dichtheit_Wert * fugefaktor)) ^ 2))
                        End If

                        ' Same shape as Delta_n_win, except that the reduction is
                        ' schornsteineinfluss times faktor instead of f_P.
                        If n_inf < 1.2 Then
                            Luftwechsel_b = Math.Max(0, n_inf - (n_inf - 0.2) * schornsteineinfluss * faktor - 0.1)
                        Else
                            Luftwechsel_b = Math.Max(0, n_inf - schornsteineinfluss * faktor - 0.1)
                        End If
                        ' The mechanical term is 0 while n_min fits within n_max plus
                        ' schornsteineinfluss. Beyond that it is the excess. Example: b 0.3, n_max
                        ' 0.4, n_min 0.7 and schornsteineinfluss 0.245 give 0.7 - 0.4 - 0.245 =
                        ' 0.055. When b exceeds n_max, the term can instead be b - n_max.
                        If Luftwechsel_b <= n_max Then
                            If n_min <= n_max + schornsteineinfluss Then
                                Delta_n_win_mech = 0
                            Else
                                Delta_n_win_mech = n_min - n_max - schornsteineinfluss
                            End If
                        Else
                            If n_min <= Luftwechsel_b + schornsteineinfluss Then
                                Delta_n_win_mech = Luftwechsel_b - n_max
                            Else
                                Delta_n_win_mech = n_min - n_max - schornsteineinfluss
                            End If
                        End If
                        AL_ohneWRG_undicht = 0.1
                        ' Example: a mechanical term of 0.055 with 12 usage hours gives n_win =
                        ' 0.1 + 0.0275 = 0.1275.
                        n_win = AL_ohneWRG_undicht + Delta_n_win_mech * Nutzungsdauer_ND_inf / 24
                End Select
            Case True
                ' In the pre-dimensioning run the window-only formula applies even when a
                ' ventilation unit exists.
                n_win = 0.1 + Delta_n_win * Nutzungsdauer_ND_inf / 24
        End Select


        Return n_win
    End Function
    ''' <summary>
    ''' Repeats the derivation of Berechnung_n_win_WB step for step but returns Delta_n_win_mech.
    ''' That value is assigned only when DLL_Vorbemessung is False and Wohnungslueftung_Nr is
    ''' greater than 0, and it is 0 in every other case. Any change to the derivation has to be made
    ''' in both methods to keep n_win and this term consistent.
    ''' </summary>
    Function Berechnung_delta_n_win_mech(ByVal Nutzung As VarNutzung) As Single
        Dim Einstufung_der_Dichtheit_Wert As Single
        Dim n_inf As Single = 0
        Dim f_P As Single = 0
        Dim schornsteineinfluss As Single
        Dim AL_ohneWRG_undicht As Single
        Dim n_max As Single = 0
        Dim n_min As Single = 0
        Dim Nutzungsdauer_ND_inf As Single = 0
        Dim Nutzungsdauer_WLA_inf As Single = 0
        Dim n_win As Single = 0
        Dim N_50 As Single = 0
        Dim Einfluss_d_Winddruck As Single = 0
        Dim fugefaktor As Single = 0
        Dim faktor As Single = 0
        Dim Delta_n_win As Single = 0
        Dim Delta_n_win_mech As Single = 0
        Dim Luftwechsel_b As Single = 0

        n_inf = 0
        Select Case Nutzung
            Case VarNutzung.Nutz
                If DLL_Referenzgebaeude = False Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        n_inf = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else
                        n_inf = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else
                    n_inf = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If
            Case VarNutzung.WE
                If DLL_Referenzgebaeude = False Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        n_inf = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else
                        n_inf = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else
                    n_inf = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If
        End Select

        N_50 = 0.07
        Einfluss_d_Winddruck = 15

        Select Case DLL_Referenzgebaeude
            Case False
                Einstufung_der_Dichtheit_Wert = DLL_Zone.Einstufung_der_Dichtheit_Wert
            Case True
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        Einstufung_der_Dichtheit_Wert = 2
                    Case Is > 0
                        Einstufung_der_Dichtheit_Wert = 1
                End Select
        End Select

        f_P = Berechnung_n_inf_WB(Nutzung)


        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer_ND_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_WLA_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
            Case VarNutzung.WE
                Nutzungsdauer_ND_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_WLA_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
        End Select

        n_max = Berechnung_n_ZUL_WB()
        n_min = Berechnung_n_ABL_WB()

        ' Same fugefaktor rule as in Berechnung_n_win_WB: the capped ratio for value 0, 1 for
        ' value 1, and 0 for anything else.
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                fugefaktor = Math.Min(16, (Einstufung_der_Dichtheit_Wert + 1.5) / Einstufung_der_Dichtheit_Wert)
            Case 1
                fugefaktor = 1
        End Select
        schornsteineinfluss = Einstufung_der_Dichtheit_Wert * N_50 * fugefaktor
        If n_inf < 1.2 Then
            Delta_n_win = Math.Max(0, n_inf - (n_inf - 0.2) * f_P - 0.1)
        Else
            Delta_n_win = Math.Max(0, n_inf - f_P - 0.1)
        End If

        Select Case DLL_Vorbemessung
            Case False
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        n_win = 0.1 + Delta_n_win * Nutzungsdauer_ND_inf / 24
                    Case Is > 0
                        If n_max = n_min Then
                            faktor = 1
                        Else
                            faktor = 1 / (1 + (Einfluss_d_Winddruck / N_50) * (((n_min - n_max) / (Einstufung_der_Dichtheit_Wert * fugefaktor)) ^ 2))
                        End If
                        If n_inf < 1.2 Then
                            Luftwechsel_b = Math.Max(0, n_inf - (n_inf - 0.2) * schornsteineinfluss * faktor - 0.1)
                        Else
                            Luftwechsel_b = Math.Max(0, n_inf - schornsteineinfluss * faktor - 0.1)
                        End If

                        ' The case tree must stay identical to the one in Berechnung_n_win_WB.
                        ' Berechnung_H_V_win_seasonal uses this result alongside that method's
                        ' n_win.
                        If Luftwechsel_b <= n_max Then
                            If n_min <= n_max + schornsteineinfluss Then
                                Delta_n_win_mech = 0
                            Else
                                Delta_n_win_mech = n_min - n_max - schornsteineinfluss
                            End If
                        Else
                            If n_min <= Luftwechsel_b + schornsteineinfluss Then
                                Delta_n_win_mech = Luftwechsel_b - n_max
                            Else
                                Delta_n_win_mech = n_min - n_max - schornsteineinfluss
                            End If
                        End If
                        AL_ohneWRG_undicht = 0.1
                        n_win = AL_ohneWRG_undicht + Delta_n_win_mech * Nutzungsdauer_ND_inf / 24
                End Select
            Case True
                n_win = 0.1 + Delta_n_win * Nutzungsdauer_ND_inf / 24
        End Select

        ' When DLL_Vorbemessung is True, or Wohnungslueftung_Nr is 0 or negative, the initial 0 is
        ' returned.
        Return Delta_n_win_mech

    End Function
    ''' <summary>
    ''' Returns the window air change rate for non-residential zones. It follows the same pattern as
    ''' the residential version, but n_inf comes from volume flows and the ventilation-unit branch
    ''' depends on Luftaufbereitung_Nr. The mechanical part is weighted by the RLT operating hours
    ''' rather than the usage hours.
    ''' </summary>
    Function Berechnung_n_win_NWB(ByVal Nutzung As VarNutzung) As Single
        Dim Einstufung_der_Dichtheit_Wert As Single
        Dim n_inf As Single = 0
        Dim f_P As Single = 0
        Dim n_inf_mitWRG As Single
        Dim Luftwechsel_ZUL As Single = 0
        Dim Luftwechsel_ABL As Single = 0
        Dim Nutzungsdauer_ND_inf As Single = 0
        Dim Nutzungsdauer_WLA_inf As Single = 0
        Dim n_win As Single = 0
        Dim N_50 As Single = 0
        Dim Einfluss_d_Winddruck As Single = 0
        Dim fugefaktor As Single = 0
        Dim faktor As Single = 0
        Dim Delta_n_win As Single = 0
        Dim AL_ohneWRG_undicht As Single = 0
        Dim Luftwechsel_a As Single = 0
        Dim AL_ohneWRG_offen As Single = 0

        n_inf = 0
        Select Case Nutzung
            Case VarNutzung.Nutz
                If DLL_Zone.Mindestaussenluftvolumenstrom = 0 Then
                    AL_ohneWRG_offen = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen
                    ' Example: an area-related flow of 2, net area 100 and volume 300 give n_inf =
                    ' 2 * 100 / 300, about 0.667. Any Mindestaussenluftvolumenstrom value other
                    ' than 0 or 1 leaves n_inf at 0.
                    n_inf = AL_ohneWRG_offen * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                ElseIf DLL_Zone.Mindestaussenluftvolumenstrom = 1 Then
                    ' The per-person flow is first converted to a per-area value and then
                    ' multiplied by the area again. The area therefore cancels, and n_inf equals
                    ' flow times persons over volume.
                    AL_ohneWRG_offen = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche
                    n_inf = AL_ohneWRG_offen * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                End If

            Case VarNutzung.WE
                If DLL_Zone.Mindestaussenluftvolumenstrom = 0 Then
                    AL_ohneWRG_offen = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen
                    n_inf = AL_ohneWRG_offen * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                ElseIf DLL_Zone.Mindestaussenluftvolumenstrom = 1 Then
                    AL_ohneWRG_offen = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche
                    n_inf = AL_ohneWRG_offen * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen
                End If
                ' When this WE flag is set, the WE profile's minimum outside air is forced to 0,
                ' whichever branch ran before.
                If DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True Then
                    AL_ohneWRG_offen = 0
                    n_inf = 0
                End If
        End Select
        N_50 = 0.07
        Einfluss_d_Winddruck = 15
        ' For reference buildings the tightness value depends on Luftaufbereitung_Nr in
        ' non-residential zones and on Wohnungslueftung_Nr in residential ones. In both cases it
        ' is 2 without a system and 1 with one.
        If DLL_Wohnbau = False Then
            If DLL_Referenzgebaeude = False Then
                Einstufung_der_Dichtheit_Wert = DLL_Zone.Einstufung_der_Dichtheit_Wert
            ElseIf DLL_Referenzgebaeude = True Then
                Select Case DLL_Zone.Luftaufbereitung_Nr
                    Case 0
                        Einstufung_der_Dichtheit_Wert = 2
                    Case Is > 0
                        Einstufung_der_Dichtheit_Wert = 1
                End Select
            End If
        ElseIf DLL_Wohnbau = True Then
            If DLL_Referenzgebaeude = False Then
                Einstufung_der_Dichtheit_Wert = DLL_Zone.Einstufung_der_Dichtheit_Wert
            ElseIf DLL_Referenzgebaeude = True Then
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        Einstufung_der_Dichtheit_Wert = 2
                    Case Is > 0
                        Einstufung_der_Dichtheit_Wert = 1
                End Select
            End If
        End If

        ' The same helper is called twice. With False its result feeds Delta_n_win, and with True
        ' it plays the role that schornsteineinfluss has in the residential derivation.
        f_P = Berechnung_n_inf_NWB(Nutzung, False)
        n_inf_mitWRG = Berechnung_n_inf_NWB(Nutzung, True)

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer_ND_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_WLA_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                Nutzungsdauer_ND_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_WLA_inf = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select
        ' Dividing the supply and exhaust values by the zone volume turns them into rates
        ' comparable with n_inf. A zero Lueftungsvolumen would make these divisions, and the n_inf
        ' divisions above, non-finite.
        Luftwechsel_ZUL = Berechnung_n_ZUL_NWB(Nutzung) / DLL_Zone.Lueftungsvolumen
        Luftwechsel_ABL = Berechnung_n_ABL_NWB(Nutzung) / DLL_Zone.Lueftungsvolumen
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                fugefaktor = Math.Min(16, (Einstufung_der_Dichtheit_Wert + 1.5) / Einstufung_der_Dichtheit_Wert)
            Case 1
                fugefaktor = 1
        End Select

        If Luftwechsel_ZUL = Luftwechsel_ABL Then
            faktor = 1
        Else
            ' Example: exhaust rate 0.5, supply rate 0.4, e = 1 and fugefaktor 2.5 give 1 / (1 +
            ' 214.3 * 0.0016), about 0.745.
            faktor = 1 / (1 + (Einfluss_d_Winddruck / N_50) * ((Luftwechsel_ABL - Luftwechsel_ZUL) / (Einstufung_der_Dichtheit_Wert * fugefaktor)) ^ 2)
        End If

        Luftwechsel_a = 0
        ' The two single-line Ifs are complementary, so exactly one of them assigns Luftwechsel_a.
        ' The curve is continuous at 1.2.
        If n_inf < 1.2 Then Luftwechsel_a = Math.Max(0, n_inf - (n_inf - 0.2) * n_inf_mitWRG * faktor - 0.1)
        If n_inf >= 1.2 Then Luftwechsel_a = Math.Max(0, n_inf - n_inf_mitWRG * faktor - 0.1)

        ' The four conditions cover every combination, so AL_ohneWRG_undicht is always set.
        ' Example: a 0.3, supply 0.4, exhaust 0.7 and n_inf_mitWRG 0.2 give 0.7 - 0.4 - 0.2 = 0.1.
        If Luftwechsel_a <= Luftwechsel_ZUL Then
            If Luftwechsel_ABL <= Luftwechsel_ZUL + n_inf_mitWRG Then
                AL_ohneWRG_undicht = 0
            End If
            If Luftwechsel_ABL > Luftwechsel_ZUL + n_inf_mitWRG Then
                AL_ohneWRG_undicht = Luftwechsel_ABL - Luftwechsel_ZUL - n_inf_mitWRG
            End If
        End If
        If Luftwechsel_a > Luftwechsel_ZUL Then
            If Luftwechsel_ABL <= Luftwechsel_a + n_inf_mitWRG Then
                AL_ohneWRG_undicht = Luftwechsel_a - Luftwechsel_ZUL
            End If
            If Luftwechsel_ABL > Luftwechsel_a + n_inf_mitWRG Then
                AL_ohneWRG_undicht = Luftwechsel_ABL - Luftwechsel_ZUL - n_inf_mitWRG
            End If
        End If
        ' Delta_n_win uses f_P, not n_inf_mitWRG. It is the window term for the hours in which no
        ' air handling runs.
        If n_inf < 1.2 Then
            Delta_n_win = Math.Max(0, n_inf - (n_inf - 0.2) * f_P - 0.1)
        Else
            Delta_n_win = Math.Max(0, n_inf - f_P - 0.1)
        End If

        Select Case DLL_Vorbemessung
            Case False
                Select Case DLL_Zone.Luftaufbereitung_Nr
                    Case 0
                        n_win = 0.1 + Delta_n_win * (Nutzungsdauer_ND_inf) / 24
                    Case Is > 0
                        ' With air handling, the mechanical excess applies only during the RLT
                        ' operating hours.
                        n_win = 0.1 + AL_ohneWRG_undicht * Nutzungsdauer_WLA_inf / 24

                        ' When the system runs for fewer hours than the zone is used, the
                        ' remaining hours get the window term. Example: 12 usage hours, 8
                        ' operating hours, Delta 0.34 and AL 0.05 give 0.1 + 0.34 * 4 / 24 + 0.05
                        ' * 8 / 24, about 0.173.
                        If Nutzungsdauer_WLA_inf < Nutzungsdauer_ND_inf Then
                            n_win = (0.1 + Delta_n_win * (Nutzungsdauer_ND_inf - Nutzungsdauer_WLA_inf) / 24) + AL_ohneWRG_undicht * Nutzungsdauer_WLA_inf / 24
                        End If
                End Select
            Case True
                ' As in the residential method, the pre-dimensioning run ignores the air handling
                ' system and uses only the window formula.
                n_win = 0.1 + Delta_n_win * Nutzungsdauer_ND_inf / 24
        End Select

        Return n_win
    End Function


End Class
