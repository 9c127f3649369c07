' Computes the monthly heat-transfer values for window ventilation of a zone, and the air-change
' rates they are built from, for residential and non-residential use. Berechnung_H_V_win_seasonal
' calls Berechnung_n_win_WB and Berechnung_delta_n_win_mech, then scales each month by a factor
' that depends on outdoor temperature, by the zone's ventilation volume and by 0.34. The two
' Monatswerte functions return nothing new: for each month they pick either the stored normal
' result or the stored Vorbemessung result, based on a per-month heating-period flag. All methods
' read shared state from DLL_Zone and the flags DLL_Wohnbau, DLL_Vorbemessung and
' DLL_Referenzgebaeude, and the methods shown here never assign to any of it.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Returns twelve monthly values for one usage profile (Nutz or WE). Each month is a rate times
    ''' t_d_Lueftung times Lueftungsvolumen times 0.34. Non-residential zones, and zones whose
    ''' Fensterlueftung_Art is not 0, get the Nullnummer(0) result instead.
    ''' </summary>
    Public Function Berechnung_H_V_win_seasonal(ByVal Nutzung As VarNutzung) As VarErgebnisse
        '**Luftvolumenstrom Fensterlüftung (Januar = Dezember)***

        Dim n_win As Single = 0                     'Luftwechsel mit Fensterlüftung [1/h]
        ' Holds the result of Berechnung_delta_n_win_mech. Only the branch for Wohnungslueftung_Nr
        ' > 0 reads it; the other branches use n_win alone.
        Dim delta_n_win_mech As Single = 0                     'Luftwechsel mit Fensterlüftung [1/h]

        ' t_d_Lueftung holds a dimensionless monthly factor that depends on outdoor temperature.
        ' i_Lueftung collects the monthly results that are returned on the residential path.
        Dim t_d_Lueftung As VarErgebnisse
        Dim i_Lueftung As VarErgebnisse

        ' The factor rises linearly with the monthly outdoor temperature. At 0 °C it gives 0.04·0
        ' + 0.8 = 0.8, at −5 °C it gives 0.6, and at 20 °C it gives 1.6. It is computed for all
        ' zones, including non-residential ones that never use it.
        t_d_Lueftung.Januar = 0.04 * Konstante.Klimazone.Aussentemperatur.Januar + 0.8
        t_d_Lueftung.Februar = 0.04 * Konstante.Klimazone.Aussentemperatur.Februar + 0.8
        t_d_Lueftung.Maerz = 0.04 * Konstante.Klimazone.Aussentemperatur.Maerz + 0.8
        t_d_Lueftung.April = 0.04 * Konstante.Klimazone.Aussentemperatur.April + 0.8
        t_d_Lueftung.Mai = 0.04 * Konstante.Klimazone.Aussentemperatur.Mai + 0.8
        t_d_Lueftung.Juni = 0.04 * Konstante.Klimazone.Aussentemperatur.Juni + 0.8
        t_d_Lueftung.Juli = 0.04 * Konstante.Klimazone.Aussentemperatur.Juli + 0.8
        t_d_Lueftung.August = 0.04 * Konstante.Klimazone.Aussentemperatur.August + 0.8
        t_d_Lueftung.September = 0.04 * Konstante.Klimazone.Aussentemperatur.September + 0.8
        t_d_Lueftung.Oktober = 0.04 * Konstante.Klimazone.Aussentemperatur.Oktober + 0.8
        t_d_Lueftung.November = 0.04 * Konstante.Klimazone.Aussentemperatur.November + 0.8
        t_d_Lueftung.Dezember = 0.04 * Konstante.Klimazone.Aussentemperatur.Dezember + 0.8

        ' In the False case the result is assigned to the function name and control runs on to End
        ' Function, so that value is returned. Only the True case reaches the explicit Return.
        Select Case DLL_Wohnbau
            Case False 'kein Wohnbau
                Berechnung_H_V_win_seasonal = Nullnummer(0)

            Case True 'Wohnbau

                '--- Mindestluftwechsel Wohnungstür---
                n_win = Berechnung_n_win_WB(Nutzung)
                ' Both rates are computed up front, whatever branch follows. Each call repeats its
                ' own lookup of n_min, the infiltration rate, the supply and exhaust rates and the
                ' tightness class.
                delta_n_win_mech = Berechnung_delta_n_win_mech(Nutzung)

                Dim t_BNutz_Monat As Single


                ' The WLA operating times yield t_BNutz_Monat, which is read only in the
                ' Wohnungslueftung_Nr > 0 formula. It is divided by 24 there, so it is treated as
                ' hours per day. A Nutzung value other than Nutz or WE leaves it at 0.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)

                    Case VarNutzung.WE
                        t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)

                End Select

                ' Only Fensterlueftung_Art 0 produces non-zero monthly values here. Every other
                ' value falls to Case Else.
                Select Case DLL_Zone.Fensterlueftung_Art
                    Case 0 'Fensterlüftung

                        ' Without Vorbemessung, the formula depends on whether a residential
                        ' ventilation system is selected. With Vorbemessung, the Else branch
                        ' always uses the plain n_win formula.
                        If DLL_Vorbemessung = False Then

                            Select Case DLL_Zone.Wohnungslueftung_Nr
                                Case 0
                                    ' With no residential ventilation system, the rate is n_win.
                                    ' For example, n_win 0.5, a January temperature of 0 °C (t_d
                                    ' 0.8) and Lueftungsvolumen 300 give 0.5·0.8·300·0.34 = 40.8
                                    ' for January.
                                    i_Lueftung.Januar = n_win * t_d_Lueftung.Januar * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Februar = n_win * t_d_Lueftung.Februar * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Maerz = n_win * t_d_Lueftung.Maerz * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.April = n_win * t_d_Lueftung.April * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Mai = n_win * t_d_Lueftung.Mai * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Juni = n_win * t_d_Lueftung.Juni * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Juli = n_win * t_d_Lueftung.Juli * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.August = n_win * t_d_Lueftung.August * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.September = n_win * t_d_Lueftung.September * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Oktober = n_win * t_d_Lueftung.Oktober * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.November = n_win * t_d_Lueftung.November * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Dezember = n_win * t_d_Lueftung.Dezember * DLL_Zone.Lueftungsvolumen * 0.34

                                ' A negative Wohnungslueftung_Nr matches neither case. i_Lueftung
                                ' then keeps its initial default values and those are returned.
                                Case Is > 0

                                    ' With a mechanical system, the fixed 0.1 takes the place of
                                    ' n_win as the multiplier of t_d_Lueftung. delta_n_win_mech is
                                    ' added, weighted by the share of the day the system runs.
                                    Dim f_Monat As Single = 0.1

                                    ' Worked example: t_d 0.8 gives 0.8·0.1 = 0.08;
                                    ' delta_n_win_mech 0.2 running 12 h gives 0.2·12/24 = 0.1. The
                                    ' sum 0.18 times Lueftungsvolumen 300 times 0.34 gives 18.36.
                                    i_Lueftung.Januar = (t_d_Lueftung.Januar * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Februar = (t_d_Lueftung.Februar * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Maerz = (t_d_Lueftung.Maerz * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.April = (t_d_Lueftung.April * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Mai = (t_d_Lueftung.Mai * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Juni = (t_d_Lueftung.Juni * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Juli = (t_d_Lueftung.Juli * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.August = (t_d_Lueftung.August * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.September = (t_d_Lueftung.September * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Oktober = (t_d_Lueftung.Oktober * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.November = (t_d_Lueftung.November * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34
                                    i_Lueftung.Dezember = (t_d_Lueftung.Dezember * f_Monat + delta_n_win_mech * (t_BNutz_Monat / 24)) * DLL_Zone.Lueftungsvolumen * 0.34


                            End Select
                        Else

                            ' Vorbemessung ignores Wohnungslueftung_Nr and uses the same n_win
                            ' formula as the no-system case.
                            i_Lueftung.Januar = n_win * t_d_Lueftung.Januar * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Februar = n_win * t_d_Lueftung.Februar * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Maerz = n_win * t_d_Lueftung.Maerz * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.April = n_win * t_d_Lueftung.April * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Mai = n_win * t_d_Lueftung.Mai * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Juni = n_win * t_d_Lueftung.Juni * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Juli = n_win * t_d_Lueftung.Juli * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.August = n_win * t_d_Lueftung.August * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.September = n_win * t_d_Lueftung.September * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Oktober = n_win * t_d_Lueftung.Oktober * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.November = n_win * t_d_Lueftung.November * DLL_Zone.Lueftungsvolumen * 0.34
                            i_Lueftung.Dezember = n_win * t_d_Lueftung.Dezember * DLL_Zone.Lueftungsvolumen * 0.34


                        End If

                    Case Else
                        ' Any Fensterlueftung_Art other than 0 returns the Nullnummer(0) result
                        ' for every month.
                        i_Lueftung = Nullnummer(0)

                End Select


                ' Reached only for residential zones. It returns whichever branch filled
                ' i_Lueftung.
                Return i_Lueftung

        End Select


    End Function

    ''' <summary>
    ''' Assembles monthly values from results already stored on DLL_Zone: the seasonal normal and
    ''' Vorbemessung sets for the given usage profile. Those fields must be filled before this is
    ''' called, because nothing here computes them.
    ''' </summary>
    Public Function Berechnung_H_V_win_seasonal_Monatswerte(ByVal Nutzung As VarNutzung) As VarErgebnisse

        '**Luftvolumenstrom Fensterlüftung (Januar = Dezember)***

        Dim H_V_win_seasonal As VarErgebnisse
        Dim H_V_win_seasonal_Vorbemessung As VarErgebnisse

        ' A Nutzung other than Nutz or WE leaves both local sets at their defaults. The months
        ' then take those defaults, whichever flag is set.
        Select Case Nutzung

            Case VarNutzung.Nutz
                H_V_win_seasonal = DLL_Zone.H_V_win_seasonal_Normal
                H_V_win_seasonal_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_seasonal_Normal

            Case VarNutzung.WE
                H_V_win_seasonal = DLL_Zone.H_V_win_seasonal_WE
                H_V_win_seasonal_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_seasonal_WE
        End Select
        'Januar
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
            ' A True flag for the month takes the normal result; False takes the Vorbemessung
            ' result. For example, if only January and December are flagged True, those two months
            ' come from H_V_win_seasonal and the other ten come from the Vorbemessung set.
            Berechnung_H_V_win_seasonal_Monatswerte.Januar = H_V_win_seasonal.Januar
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Januar = H_V_win_seasonal_Vorbemessung.Januar
        End If
        'Februar
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Februar = H_V_win_seasonal.Februar
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Februar = H_V_win_seasonal_Vorbemessung.Februar
        End If
        'März
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Maerz = H_V_win_seasonal.Maerz
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Maerz = H_V_win_seasonal_Vorbemessung.Maerz
        End If

        'April
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.April = H_V_win_seasonal.April
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.April = H_V_win_seasonal_Vorbemessung.April
        End If
        'Mai
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Mai = H_V_win_seasonal.Mai
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Mai = H_V_win_seasonal_Vorbemessung.Mai
        End If
        'Juni
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Juni = H_V_win_seasonal.Juni
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Juni = H_V_win_seasonal_Vorbemessung.Juni
        End If
        'Juli
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Juli = H_V_win_seasonal.Juli
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Juli = H_V_win_seasonal_Vorbemessung.Juli
        End If
        'August
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.August = H_V_win_seasonal.August
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.August = H_V_win_seasonal_Vorbemessung.August
        End If
        'September
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.September = H_V_win_seasonal.September
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.September = H_V_win_seasonal_Vorbemessung.September
        End If
        'Oktober
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Oktober = H_V_win_seasonal.Oktober
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.Oktober = H_V_win_seasonal_Vorbemessung.Oktober
        End If
        'November
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.November = H_V_win_seasonal.November
        Else
            Berechnung_H_V_win_seasonal_Monatswerte.November = H_V_win_seasonal_Vorbemessung.November
        End If
        'Dezember
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
            Berechnung_H_V_win_seasonal_Monatswerte.Dezember = H_V_win_seasonal.Dezember
        Else
            ' The last month follows the same rule. The result is built field by field on the
            ' function name and returned implicitly at End Function.
            Berechnung_H_V_win_seasonal_Monatswerte.Dezember = H_V_win_seasonal_Vorbemessung.Dezember
        End If


    End Function

    ''' <summary>
    ''' Works like the seasonal selector, but each stored value is one number rather than a monthly
    ''' set. Every month therefore receives one of only two values, chosen by that month's
    ''' heating-period flag.
    ''' </summary>
    Public Function Berechnung_H_V_win_Monatswerte(ByVal Nutzung As VarNutzung) As VarErgebnisse

        '**Luftvolumenstrom Fensterlüftung (Januar = Dezember)***

        Dim H_V_win As Single
        Dim H_V_win_Vorbemessung As Single

        ' A Nutzung other than Nutz or WE leaves both scalars at 0, so every month becomes 0.
        Select Case Nutzung

            Case VarNutzung.Nutz
                H_V_win = DLL_Zone.H_V_win_Normal
                H_V_win_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_Normal

            Case VarNutzung.WE
                H_V_win = DLL_Zone.H_V_win_WE
                H_V_win_Vorbemessung = DLL_Zone.Vorbemessung_H_V_win_WE
        End Select
        'Januar
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
            ' The same H_V_win scalar is copied into every flagged month. For example, if H_V_win
            ' is 25 and H_V_win_Vorbemessung is 10, flagged months get 25 and the rest get 10.
            Berechnung_H_V_win_Monatswerte.Januar = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Januar = H_V_win_Vorbemessung
        End If
        'Februar
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
            Berechnung_H_V_win_Monatswerte.Februar = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Februar = H_V_win_Vorbemessung
        End If
        'März
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
            Berechnung_H_V_win_Monatswerte.Maerz = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Maerz = H_V_win_Vorbemessung
        End If

        'April
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
            Berechnung_H_V_win_Monatswerte.April = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.April = H_V_win_Vorbemessung
        End If
        'Mai
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
            Berechnung_H_V_win_Monatswerte.Mai = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Mai = H_V_win_Vorbemessung
        End If
        'Juni
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
            Berechnung_H_V_win_Monatswerte.Juni = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Juni = H_V_win_Vorbemessung
        End If
        'Juli
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
            Berechnung_H_V_win_Monatswerte.Juli = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Juli = H_V_win_Vorbemessung
        End If
        'August
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
            Berechnung_H_V_win_Monatswerte.August = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.August = H_V_win_Vorbemessung
        End If
        'September
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
            Berechnung_H_V_win_Monatswerte.September = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.September = H_V_win_Vorbemessung
        End If
        'Oktober
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
            Berechnung_H_V_win_Monatswerte.Oktober = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Oktober = H_V_win_Vorbemessung
        End If
        'November
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
            Berechnung_H_V_win_Monatswerte.November = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.November = H_V_win_Vorbemessung
        End If
        'Dezember
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
            Berechnung_H_V_win_Monatswerte.Dezember = H_V_win
        Else
            Berechnung_H_V_win_Monatswerte.Dezember = H_V_win_Vorbemessung
        End If


    End Function

    ''' <summary>
    ''' Returns the daily-mean window air-change rate for a residential zone. It is a fixed 0.1 plus
    ''' a usage-weighted part. With no ventilation system or under Vorbemessung, that part is the
    ''' minimum rate reduced by infiltration. With a system, it is a supplement derived from supply,
    ''' exhaust and leakage rates.
    ''' </summary>
    Public Function Berechnung_n_win_WB(ByVal Nutzung As VarNutzung) As Single
        '**Mindestluftwechsel Raum/Pumpbetrieb Infiltration + Fensterlüftung (Wohnbau) + deltann,win,mech***

        Berechnung_n_win_WB = 0

        Dim n_min As Single = 0
        Dim n_inf As Single = 0
        ' The supply and exhaust rates come from parameterless WB functions. Unlike the NWB
        ' variant below, they are not divided by Lueftungsvolumen here.
        Dim n_ZUL, n_ABL As Single
        Dim n_win_delta_mech As Single = 0
        Dim n_win_pump As Single
        Dim t_Nutz_Monat As Single = 0
        Dim t_BNutz_Monat As Single = 0
        ' Despite its name, this holds an air-change rate: the minimum rate minus the infiltration
        ' credit, clamped at 0.
        Dim Lueftungsvolumen_m As Single = 0
        Dim Lueftungsvolumen_b As Single = 0
        Dim d_Vk As Single = 0
        Dim b_r As Single = 0
        Dim b_mech As Single = 0
        Dim n_win_neu As Single = 0
        Dim n_win_delta_mech_neu As Single = 0
        Dim Einstufung_Dichtheit_k_temp As Single

        n_min = 0

        Select Case Nutzung

            Case VarNutzung.Nutz

                'Eingabe des Planers
                If DLL_Referenzgebaeude = False Then 'Baukörper

                    ' The selector value 0, 1 or 2 picks one of three minimum outdoor-air rates
                    ' from the profile. Any other value leaves n_min at 0.
                    Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                        Case 0
                            n_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                        Case 1
                            n_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Bedarfsgefuehrt
                        Case 2
                            n_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt
                    End Select
                Else 'Referenzgebäude
                    ' The reference building uses one zone-level minimum rate for both profiles,
                    ' ignoring the selector.
                    n_min = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If

            Case VarNutzung.WE


                'Eingabe des Planers
                If DLL_Referenzgebaeude = False Then 'Baukörper

                    Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                        Case 0
                            n_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                        Case 1
                            n_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Bedarfsgefuehrt
                        Case 2
                            n_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt
                    End Select
                Else 'Referenzgebäude
                    n_min = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If


        End Select

        '--- Eingabe n_inf, DIN 18599-2 (2018-09), Tab. 4 ---
        b_r = 0.07
        ' b_r and Lueftungsvolumen_b appear in the b_mech formula only through their ratio,
        ' 15/0.07 ≈ 214.29. b_r also scales n_win_delta_mech.
        Lueftungsvolumen_b = 15


        ' The tightness class is the user's value for the actual building. For the reference
        ' building it is fixed by whether a ventilation system exists.
        Select Case DLL_Referenzgebaeude
            Case False
                Einstufung_Dichtheit_k_temp = DLL_Zone.Einstufung_der_Dichtheit_Wert

            Case True 'Einstufung als Referenzgeömetrie
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        ' A reference building without a system gets 2 and one with a system gets
                        ' 1. A negative Wohnungslueftung_Nr matches neither case and leaves 0,
                        ' which later drives d_Vk to its cap of 16.
                        Einstufung_Dichtheit_k_temp = 2
                    Case Is > 0
                        Einstufung_Dichtheit_k_temp = 1

                End Select

        End Select
        '--- Infiltrationsluftwechsel---
        n_inf = Berechnung_n_inf_WB(Nutzung)

        '--- Nennluftwechsel Pumpbetrieb---

        Select Case Nutzung
            Case VarNutzung.Nutz
                'Berechnung Nutzungszeit - Monat
                t_Nutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                ' t_Nutz_Monat comes from the daily usage times. It is divided by 24 below, so it
                ' acts as hours per day; for example, 12 gives a weight of 0.5.
                t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
            Case VarNutzung.WE
                'Berechnung Nutzungszeit - Monat
                t_Nutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)

        End Select

        ' Neither call takes Nutzung, so both profiles see the same supply and exhaust rates.
        n_ZUL = Berechnung_n_ZUL_WB()
        n_ABL = Berechnung_n_ABL_WB()

        '... Falsche Lufteinlässe
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                ' Without outdoor-air inlets, d_Vk = (k + 1.5)/k, capped at 16. For example, k = 2
                ' gives 1.75 and k = 1 gives 2.5. The cap applies at k ≤ 0.1, and a zero k gives
                ' an infinite quotient, so the cap then yields 16. Other selector values leave
                ' d_Vk at 0.
                d_Vk = Math.Min(16, (Einstufung_Dichtheit_k_temp + 1.5) / Einstufung_Dichtheit_k_temp)
            Case 1
                d_Vk = 1
        End Select

        ' Leakage-driven rate. For example, k = 2 and d_Vk = 1.75 give 2·0.07·1.75 = 0.245; k = 1
        ' with inlets (d_Vk = 1) gives 0.07.
        n_win_delta_mech = Einstufung_Dichtheit_k_temp * b_r * d_Vk

        '... Raumlufttechnische Anlagen
        '... Innenliegende Räume
        If n_min < 1.2 Then
            ' Below 1.2, infiltration is credited scaled by (n_min − 0.2). For example, n_min 0.5
            ' and n_inf 0.1 give 0.5 − 0.3·0.1 − 0.1 = 0.37. Math.Max keeps the result from going
            ' negative.
            Lueftungsvolumen_m = Math.Max(0, n_min - (n_min - 0.2) * n_inf - 0.1)
        Else
            ' From 1.2 upward, infiltration is subtracted in full. For example, n_min 1.5 and
            ' n_inf 0.2 give 1.5 − 0.2 − 0.1 = 1.2.
            Lueftungsvolumen_m = Math.Max(0, n_min - (n_inf) - 0.1)
        End If

        ' Only the non-Vorbemessung path distinguishes zones with and without a ventilation
        ' system.
        If DLL_Vorbemessung = False Then
            'Maximalwert unabhängig von verzögertem Außenluftwechsel -> 
            Select Case DLL_Zone.Wohnungslueftung_Nr
                Case 0
                    n_win_pump = 0.1
                    ' Example: Lueftungsvolumen_m 0.37 used 12 h gives 0.1 + 0.37·12/24 = 0.285.
                    Berechnung_n_win_WB = n_win_pump + Lueftungsvolumen_m * t_Nutz_Monat / 24

                Case Is > 0

                    'Mindestaußenluftwechsel mit Aussenluftzuluftverzögerung
                    '... Berücksichtigung der verzögerten Luftzufuhr
                    If n_ZUL = n_ABL Then
                        b_mech = 1
                    Else
                        ' The exhaust-supply imbalance reduces b_mech below 1; the sign does not
                        ' matter because the term is squared. For example, n_ABL − n_ZUL = 0.1
                        ' with k·d_Vk = 3.5 gives 1/(1 + 214.29·0.000816) ≈ 0.851. Equal rates
                        ' skip the division and give exactly 1.
                        b_mech = 1 / (1 + (Lueftungsvolumen_b / b_r) * (((n_ABL - n_ZUL) / (Einstufung_Dichtheit_k_temp * d_Vk)) ^ 2))
                    End If


                    If n_min < 1.2 Then
                        ' This mirrors the Lueftungsvolumen_m rule, but the credit is the leakage
                        ' rate damped by b_mech rather than n_inf.
                        n_win_neu = Math.Max(0, n_min - (n_min - 0.2) * n_win_delta_mech * b_mech - 0.1)
                    Else
                        n_win_neu = Math.Max(0, n_min - (n_win_delta_mech * b_mech) - 0.1)
                    End If

                    '... Lf,eff e,künstl,Min
                    If n_win_neu <= n_ZUL Then
                        ' In all four branches n_win_delta_mech_neu ends up ≥ 0. Each subtraction
                        ' is reached only when its result is positive. For example, n_ZUL 0.4,
                        ' n_ABL 0.5, n_win_neu 0.3 and leakage 0.245 give 0, since 0.5 ≤ 0.645.
                        If n_ABL <= n_ZUL + n_win_delta_mech Then
                            n_win_delta_mech_neu = 0
                        Else
                            n_win_delta_mech_neu = n_ABL - n_ZUL - n_win_delta_mech
                        End If
                    Else
                        If n_ABL <= n_win_neu + n_win_delta_mech Then
                            ' Here the remaining need exceeds the supply and is not covered by
                            ' exhaust, so the gap n_win_neu − n_ZUL becomes the window supplement.
                            n_win_delta_mech_neu = n_win_neu - n_ZUL
                        Else
                            n_win_delta_mech_neu = n_ABL - n_ZUL - n_win_delta_mech
                        End If
                    End If

                    n_win_pump = 0.1
                    ' The supplement is weighted by usage hours. For example, a supplement of 0.2
                    ' over 12 h gives 0.1 + 0.1 = 0.2.
                    Berechnung_n_win_WB = n_win_pump + n_win_delta_mech_neu * t_Nutz_Monat / 24

            End Select
        Else
            'Keine Eingabe des zeitlichen Verlaufs
            'Maximalwert unabhängig von verzögertem Außenluftwechsel -> 
            n_win_pump = 0.1
            ' Vorbemessung always uses the no-system formula, whatever ventilation system is
            ' selected.
            Berechnung_n_win_WB = n_win_pump + Lueftungsvolumen_m * t_Nutz_Monat / 24

        End If

    End Function

    ''' <summary>
    ''' Performs the same steps as Berechnung_n_win_WB on the same inputs.
    ''' Berechnung_H_V_win_seasonal uses its result as the mechanical supplement weighted by
    ''' operating hours.
    ''' </summary>
    Public Function Berechnung_delta_n_win_mech(ByVal Nutzung As VarNutzung) As Single
        '**Mindestluftwechsel Raum/Pumpbetrieb Infiltration + Fensterlüftung (Wohnbau) + deltann,win,mech***

        Berechnung_delta_n_win_mech = 0

        Dim n_min As Single = 0
        Dim n_inf As Single = 0
        Dim n_ZUL, n_ABL As Single
        Dim n_win_delta_mech As Single = 0
        Dim n_win_pump As Single
        Dim t_Nutz_Monat As Single = 0
        Dim t_BNutz_Monat As Single = 0
        Dim Lueftungsvolumen_m As Single = 0
        Dim Lueftungsvolumen_b As Single = 0
        Dim d_Vk As Single = 0
        Dim b_r As Single = 0
        Dim b_mech As Single = 0
        Dim n_win_neu As Single = 0
        Dim n_win_delta_mech_neu As Single = 0
        Dim Einstufung_Dichtheit_k_temp As Single

        n_min = 0

        Select Case Nutzung

            Case VarNutzung.Nutz

                'Eingabe des Planers
                If DLL_Referenzgebaeude = False Then 'Baukörper

                    Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                        Case 0
                            n_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                        Case 1
                            n_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Bedarfsgefuehrt
                        Case 2
                            n_min = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt
                    End Select
                Else 'Referenzgebäude
                    n_min = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If

            Case VarNutzung.WE


                'Eingabe des Planers
                If DLL_Referenzgebaeude = False Then 'Baukörper

                    Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                        Case 0
                            n_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                        Case 1
                            n_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Bedarfsgefuehrt
                        Case 2
                            n_min = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt
                    End Select
                Else 'Referenzgebäude
                    n_min = DLL_Zone.Mindestaussenluftwechsel_Referenzgebaeude
                End If

        End Select

        '--- Eingabe n_inf, DIN 18599-2 (2018-09), Tab. 4 ---
        b_r = 0.07
        Lueftungsvolumen_b = 15


        Select Case DLL_Referenzgebaeude
            Case False
                Einstufung_Dichtheit_k_temp = DLL_Zone.Einstufung_der_Dichtheit_Wert

            Case True 'Einstufung als Referenzgeömetrie
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        Einstufung_Dichtheit_k_temp = 2
                    Case Is > 0
                        Einstufung_Dichtheit_k_temp = 1

                End Select

        End Select
        '--- Infiltrationsluftwechsel---
        n_inf = Berechnung_n_inf_WB(Nutzung)

        '--- Nennluftwechsel Pumpbetrieb---

        Select Case Nutzung
            Case VarNutzung.Nutz
                'Berechnung Nutzungszeit - Monat
                t_Nutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
            Case VarNutzung.WE
                'Berechnung Nutzungszeit - Monat
                t_Nutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)

        End Select

        n_ZUL = Berechnung_n_ZUL_WB()
        n_ABL = Berechnung_n_ABL_WB()

        '... Falsche Lufteinlässe
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                ' Same d_Vk rule as in Berechnung_n_win_WB, including the cap at 16.
                d_Vk = Math.Min(16, (Einstufung_Dichtheit_k_temp + 1.5) / Einstufung_Dichtheit_k_temp)
            Case 1
                d_Vk = 1
        End Select

        n_win_delta_mech = Einstufung_Dichtheit_k_temp * b_r * d_Vk

        '... Raumlufttechnische Anlagen
        '... Innenliegende Räume
        If n_min < 1.2 Then
            Lueftungsvolumen_m = Math.Max(0, n_min - (n_min - 0.2) * n_inf - 0.1)
        Else
            Lueftungsvolumen_m = Math.Max(0, n_min - (n_inf) - 0.1)
        End If

        If DLL_Vorbemessung = False Then
            'Maximalwert unabhängig von verzögertem Außenluftwechsel -> 
            Select Case DLL_Zone.Wohnungslueftung_Nr
                Case 0
                    n_win_pump = 0.1
                    Berechnung_delta_n_win_mech = n_win_pump + Lueftungsvolumen_m * t_Nutz_Monat / 24

                Case Is > 0

                    'Mindestaußenluftwechsel mit Aussenluftzuluftverzögerung
                    '... Berücksichtigung der verzögerten Luftzufuhr
                    If n_ZUL = n_ABL Then
                        b_mech = 1
                    Else
                        ' Same b_mech formula as in Berechnung_n_win_WB, so the two functions
                        ' agree as long as their inputs match.
                        b_mech = 1 / (1 + (Lueftungsvolumen_b / b_r) * (((n_ABL - n_ZUL) / (Einstufung_Dichtheit_k_temp * d_Vk)) ^ 2))
                    End If


                    If n_min < 1.2 Then
                        n_win_neu = Math.Max(0, n_min - (n_min - 0.2) * n_win_delta_mech * b_mech - 0.1)
                    Else
                        n_win_neu = Math.Max(0, n_min - (n_win_delta_mech * b_mech) - 0.1)
                    End If

                    '... Lf,eff e,künstl,Min
                    If n_win_neu <= n_ZUL Then
                        If n_ABL <= n_ZUL + n_win_delta_mech Then
                            n_win_delta_mech_neu = 0
                        Else
                            n_win_delta_mech_neu = n_ABL - n_ZUL - n_win_delta_mech
                        End If
                    Else
                        If n_ABL <= n_win_neu + n_win_delta_mech Then
                            n_win_delta_mech_neu = n_win_neu - n_ZUL
                        Else
                            n_win_delta_mech_neu = n_ABL - n_ZUL - n_win_delta_mech
                        End If
                    End If

                    n_win_pump = 0.1
                    ' Assigning to the function name has no effect on the result, because the
                    ' explicit Return below takes over.
                    Berechnung_delta_n_win_mech = n_win_pump + n_win_delta_mech_neu * t_Nutz_Monat / 24

            End Select
        Else
            'Keine Eingabe des zeitlichen Verlaufs
            'Maximalwert unabhängig von verzögertem Außenluftwechsel -> 
            n_win_pump = 0.1
            Berechnung_delta_n_win_mech = n_win_pump + Lueftungsvolumen_m * t_Nutz_Monat / 24

        End If

        ' The caller receives n_win_delta_mech_neu. It is 0 under Vorbemessung or when
        ' Wohnungslueftung_Nr is 0 or negative; otherwise it is the non-negative supplement from
        ' the four-case rule above.
        Return n_win_delta_mech_neu

    End Function

    ''' <summary>
    ''' Returns the daily-mean window air-change rate for a non-residential zone. The pump base rate
    ''' depends on room height. Without an air-handling system, the reduced minimum rate is weighted
    ''' by usage hours. With one, a window supplement is weighted by system hours, and any usage
    ''' hours beyond system hours add the reduced minimum rate.
    ''' </summary>
    Public Function Berechnung_n_win_NWB(ByVal Nutzung As VarNutzung) As Single
        '**Mindestluftwechsel Raum/Pumpbetrieb / Nachtlüftung (Nicht-Wohnbau)***
        '**Raumweiser Volumenstrom im Pumpbetrieb (Fenster und/oder raumlufttechn. Anlagen)
        '**Berechnung mit Fenster-RLT-Überlappungswahrscheinlichkeit
        Berechnung_n_win_NWB = 0

        Dim n_min As Single = 0
        Dim n_inf As Single = 0
        Dim n_inf_Ink As Single
        Dim n_win_pump As Single
        Dim n_ZUL, n_ABL As Single
        Dim t_Nutz_Monat As Single = 0
        Dim t_BNutz_Monat As Single = 0
        Dim Lueftungsvolumen_m As Single = 0
        Dim Lueftungsvolumen_b As Single = 0
        Dim d_Vk As Single = 0
        Dim b_r As Single = 0
        Dim b_delta_RLT As Single = 0
        Dim n_win_RLT_neu As Single = 0
        Dim n_win_virt As Single = 0
        Dim n_win_pu As Single = 0

        Dim Einstufung_Dichtheit_k_temp As Single

        n_min = 0

        Select Case Nutzung

            Case VarNutzung.Nutz

                If DLL_Zone.Mindestaussenluftvolumenstrom = 0 Then
                    ' Area-related flow times Nettoflaeche over Lueftungsvolumen converts to an
                    ' air change. For example, 4·100/300 ≈ 1.33. A Mindestaussenluftvolumenstrom
                    ' other than 0 or 1 leaves n_min at 0.
                    n_win_pu = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen

                    n_min = n_win_pu * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen

                ElseIf DLL_Zone.Mindestaussenluftvolumenstrom = 1 Then
                    'Pers.länd.Standard, flächenbezogen
                    n_win_pu = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche
                    ' Nettoflaeche cancels here, so n_min is the per-person rate times persons
                    ' over volume. For example, 30·10/300 = 1.0.
                    n_min = n_win_pu * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen

                End If

            Case VarNutzung.WE


                If DLL_Zone.Mindestaussenluftvolumenstrom = 0 Then
                    n_win_pu = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen

                    n_min = n_win_pu * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen

                ElseIf DLL_Zone.Mindestaussenluftvolumenstrom = 1 Then
                    'Pers.länd.Standard, flächenbezogen
                    n_win_pu = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche
                    n_min = n_win_pu * DLL_Zone.Nettoflaeche / DLL_Zone.Lueftungsvolumen

                End If

                ' This override exists only in the WE case. When the flag is set, the minimum rate
                ' is zeroed after being computed.
                If DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True Then
                    n_win_pu = 0
                    n_min = 0
                End If
                '--- Pers.länd.Standard, flächenbezogen---
                'Mindestlüftung pro m² * Planer Single Soll
                '(Nettogrundfläche) / (Lüftungsvolumen))

        End Select

        '--- Eingabe n_inf, DIN 18599-2 (2018-09), Tab. 5 ---
        b_r = 0.07
        Lueftungsvolumen_b = 15


        ' Non-residential reference zones take their tightness class from Luftaufbereitung_Nr and
        ' residential ones from Wohnungslueftung_Nr. In both, 0 gives 2, a positive value gives 1
        ' and a negative value leaves 0.
        If DLL_Wohnbau = False Then
            Select Case DLL_Referenzgebaeude
                Case False
                    Einstufung_Dichtheit_k_temp = DLL_Zone.Einstufung_der_Dichtheit_Wert

                Case True 'Einstufung als Referenzgeömetrie
                    Select Case DLL_Zone.Luftaufbereitung_Nr
                        Case 0
                            Einstufung_Dichtheit_k_temp = 2
                        Case Is > 0
                            Einstufung_Dichtheit_k_temp = 1

                    End Select

            End Select
        Else
            Select Case DLL_Referenzgebaeude
                Case False
                    Einstufung_Dichtheit_k_temp = DLL_Zone.Einstufung_der_Dichtheit_Wert

                Case True 'Einstufung als Referenzgeömetrie
                    Select Case DLL_Zone.Wohnungslueftung_Nr
                        Case 0
                            Einstufung_Dichtheit_k_temp = 2
                        Case Is > 0
                            Einstufung_Dichtheit_k_temp = 1

                    End Select

            End Select
        End If

        '--- Infiltrationsluftwechsel---
        n_inf = Berechnung_n_inf_NWB(Nutzung, False)

        '--- Infiltrationsluftwechsel bei stillstehender RLT---
        n_inf_Ink = Berechnung_n_inf_NWB(Nutzung, True)


        '--- Nennluftwechsel Pumpbetrieb---

        Select Case Nutzung
            Case VarNutzung.Nutz
                'Berechnung Nutzungszeit - Monat
                t_Nutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                ' Unlike the residential functions, the operating hours here come from the RLT
                ' times, not the WLA times.
                t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                'Berechnung Nutzungszeit - Monat
                t_Nutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                t_BNutz_Monat = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)

        End Select

        ' The NWB supply and exhaust functions take Nutzung. Dividing by Lueftungsvolumen turns
        ' their results into air-change rates comparable with n_min.
        n_ZUL = Berechnung_n_ZUL_NWB(Nutzung) / DLL_Zone.Lueftungsvolumen
        n_ABL = Berechnung_n_ABL_NWB(Nutzung) / DLL_Zone.Lueftungsvolumen


        '... Falsche Lufteinlässe
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                ' Same d_Vk rule as the residential functions: (k + 1.5)/k without inlets, capped
                ' at 16, and 1 with inlets.
                d_Vk = Math.Min(16, (Einstufung_Dichtheit_k_temp + 1.5) / Einstufung_Dichtheit_k_temp)
            Case 1
                d_Vk = 1
        End Select

        '... Verzögerter Luftwechsel
        If n_ZUL = n_ABL Then
            b_delta_RLT = 1
        Else
            ' Same damping formula as b_mech. For example, an imbalance of 0.1 with k·d_Vk 3.5
            ' gives ≈ 0.851.
            b_delta_RLT = 1 / (1 + (Lueftungsvolumen_b / b_r) * (((n_ABL - n_ZUL) / (Einstufung_Dichtheit_k_temp * d_Vk)) ^ 2))
        End If

        ' The two If blocks below together cover every finite n_min. The reset keeps 0 as the
        ' value if neither applies.
        n_win_virt = 0

        If n_min < 1.2 Then
            ' The minimum rate is reduced by infiltration with the system stopped, damped by
            ' b_delta_RLT. For example, n_min 0.8, n_inf_Ink 0.1 and b 0.851 give 0.8 − 0.6·0.0851
            ' − 0.1 ≈ 0.649.
            n_win_virt = Math.Max(0, n_min - (n_min - 0.2) * n_inf_Ink * b_delta_RLT - 0.1)
        End If
        If n_min >= 1.2 Then
            n_win_virt = Math.Max(0, n_min - (n_inf_Ink * b_delta_RLT) - 0.1)
        End If

        '... Wenn n_win_virt <= min Nachtlüftung der RLT
        If n_win_virt <= n_ZUL Then
            '... Lf,eff e,künstl,Min
            If n_ABL <= n_ZUL + n_inf_Ink Then
                ' Same four-case rule as the residential supplement, with n_inf_Ink in place of
                ' the leakage rate. Every branch leaves n_win_RLT_neu ≥ 0.
                n_win_RLT_neu = 0
            End If
            '... Lf,eff e,künstl,Min
            If n_ABL > n_ZUL + n_inf_Ink Then
                n_win_RLT_neu = n_ABL - n_ZUL - n_inf_Ink
            End If
        End If


        '... Wenn n_min > min Nachtlüftung RLT
        If n_win_virt > n_ZUL Then
            If n_ABL <= n_win_virt + n_inf_Ink Then
                ' Supply alone falls short of n_win_virt and exhaust does not exceed it, so the
                ' shortfall n_win_virt − n_ZUL is the supplement.
                n_win_RLT_neu = n_win_virt - n_ZUL
            End If

            If n_ABL > n_win_virt + n_inf_Ink Then
                n_win_RLT_neu = n_ABL - n_ZUL - n_inf_Ink
            End If
        End If

        '... Innenliegende Räume
        If n_min < 1.2 Then
            ' This reduction uses n_inf, computed with False, whereas n_win_virt uses n_inf_Ink.
            Lueftungsvolumen_m = Math.Max(0, n_min - (n_min - 0.2) * n_inf - 0.1)
        Else
            Lueftungsvolumen_m = Math.Max(0, n_min - (n_inf) - 0.1)
        End If

        If DLL_Vorbemessung = False Then
            'Maximalwert unabhängig von verzögertem Außenluftwechsel ->
            Select Case DLL_Zone.Luftaufbereitung_Nr
                Case 0

                    ' The base rate is the smaller of 0.1 and 0.3/Hoehe. Heights up to 3 give 0.1;
                    ' Hoehe 4 gives 0.075.
                    n_win_pump = Math.Min(0.1, 1.5 * 0.2 / DLL_Zone.Hoehe)

                    Berechnung_n_win_NWB = n_win_pump + Lueftungsvolumen_m * t_Nutz_Monat / 24

                Case Is > 0

                    'Mindestaußenluftwechsel mit Aussenluftzuluftverzögerung
                    '... Berücksichtigung der verzögerten Luftzufuhr

                    n_win_pump = Math.Min(0.1, 1.5 * 0.2 / DLL_Zone.Hoehe)

                    ' When system hours cover usage hours, only the supplement counts, weighted by
                    ' system hours. For example, 0.2 over 12 h gives 0.1 + 0.1 = 0.2 with height ≤
                    ' 3. A negative Luftaufbereitung_Nr leaves the result at 0.
                    Berechnung_n_win_NWB = n_win_pump + n_win_RLT_neu * t_BNutz_Monat / 24
                    If t_BNutz_Monat < t_Nutz_Monat Then
                        ' Usage hours beyond system hours get the reduced minimum rate. For
                        ' example, usage 12 h, system 8 h, Lueftungsvolumen_m 0.5 and supplement
                        ' 0.2 give 0.1 + 0.5·4/24 + 0.2·8/24 = 0.25.
                        Berechnung_n_win_NWB = n_win_pump + Lueftungsvolumen_m * (t_Nutz_Monat - t_BNutz_Monat) / 24 + n_win_RLT_neu * (t_BNutz_Monat) / 24
                    End If

            End Select
        Else 'Keine Eingabe des zeitlichen Verlaufs
            'Maximalwert unabhängig von verzögertem Außenluftwechsel ->
            n_win_pump = Math.Min(0.1, 1.5 * 0.2 / DLL_Zone.Hoehe)

            ' Vorbemessung ignores the air-handling system and uses the usage-weighted reduced
            ' minimum rate on top of the height-dependent base rate.
            Berechnung_n_win_NWB = n_win_pump + Lueftungsvolumen_m * t_Nutz_Monat / 24
        End If


    End Function


End Class
