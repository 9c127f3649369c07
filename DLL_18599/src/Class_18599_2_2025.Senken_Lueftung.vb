' Computes the ventilation heat sinks of one zone. There are monthly sinks from window ventilation
' and from mechanical supply air for the heating balance, and single design values: July and
' September for cooling, January for heating. Every function first sets its result to
' Nullnummer(0) and then fills only the months it computes, so any branch or month it skips
' returns zero. The branches depend on DLL_Wohnbau and on DLL_Zone's switches: Fensterlueftung_Art
' is 0 for window ventilation and 1 or 2 for none, and Luftaufbereitung_Nr or Wohnungslueftung_Nr
' is 0 for no system and above 0 for one. Coefficients come from the class's Berechnung_H_V_* and
' Berechnung_n_ZUL_* helpers, and temperatures and day counts come from Konstante.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Returns the monthly window-ventilation sink for the heating balance, scaled by Bilanzanteil,
    ''' with the annual total in Jahr. v_i_h holds the monthly inside temperatures that are compared
    ''' with the climate zone's outside temperatures.
    ''' </summary>
    Function Berechnung_Sink_Q_V_win(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As VarErgebnisse) As VarErgebnisse


        Dim H_V_win As New VarErgebnisse

        H_V_win = Nullnummer(0) 'Initialisierung der Variable
        ' The function name is the return variable, so this zeroing is what the caller gets for a
        ' Fensterlueftung_Art outside 0, 1 and 2, and for every month skipped below.
        Berechnung_Sink_Q_V_win = Nullnummer(0)

        ' Case True matches residential zones and Case False matches non-residential zones.
        Select Case DLL_Wohnbau

            Case False

                ' Non-residential zones take the monthly coefficients from
                ' Berechnung_H_V_win_Monatswerte. The residential branch uses the seasonal variant
                ' instead but applies the same formula.
                H_V_win = Berechnung_H_V_win_Monatswerte(Nutzung)

                Select Case DLL_Zone.Fensterlueftung_Art

                    Case 0 'Fensterlüftung in allen Nutzungsprofilen gegeben

                        ' A month gets a sink only when the inside temperature is above the
                        ' outside temperature. Otherwise it keeps the zero from initialisation, so
                        ' the sink is never negative.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then

                            ' Worked example: with H_V_win.Januar = 100, inside 20, outside 0, 31
                            ' days and Bilanzanteil 1, the result is 100 * 20 * 0.024 * 31 = 1488.
                            ' A Bilanzanteil of 0.5 would halve it to 744.
                            Berechnung_Sink_Q_V_win.Januar = H_V_win.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                        End If
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then

                            Berechnung_Sink_Q_V_win.Februar = H_V_win.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                        End If
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then

                            Berechnung_Sink_Q_V_win.Maerz = H_V_win.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                        End If

                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then

                            Berechnung_Sink_Q_V_win.April = H_V_win.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                        End If
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then

                            Berechnung_Sink_Q_V_win.Mai = H_V_win.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                        End If
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then

                            Berechnung_Sink_Q_V_win.Juni = H_V_win.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                        End If
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then

                            Berechnung_Sink_Q_V_win.Juli = H_V_win.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                        End If
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then

                            Berechnung_Sink_Q_V_win.August = H_V_win.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                        End If
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then

                            Berechnung_Sink_Q_V_win.September = H_V_win.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                        End If
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then

                            Berechnung_Sink_Q_V_win.Oktober = H_V_win.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                        End If
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then

                            Berechnung_Sink_Q_V_win.November = H_V_win.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                        End If
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then

                            Berechnung_Sink_Q_V_win.Dezember = H_V_win.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                        End If

                        ' Jahr is the plain sum of the twelve months, so it must be computed after
                        ' all monthly assignments. A month that failed its temperature test adds
                        ' 0.
                        Berechnung_Sink_Q_V_win.Jahr = Berechnung_Sink_Q_V_win.Januar + Berechnung_Sink_Q_V_win.Februar + Berechnung_Sink_Q_V_win.Maerz + Berechnung_Sink_Q_V_win.April + Berechnung_Sink_Q_V_win.Mai + Berechnung_Sink_Q_V_win.Juni + Berechnung_Sink_Q_V_win.Juli + Berechnung_Sink_Q_V_win.August + Berechnung_Sink_Q_V_win.September + Berechnung_Sink_Q_V_win.Oktober + Berechnung_Sink_Q_V_win.November + Berechnung_Sink_Q_V_win.Dezember

                    ' Both values mean there is no window ventilation. Reassigning zeros here
                    ' gives the same result as the initialisation, including Jahr = 0.
                    Case 1, 2 'keine Fensterlüftung
                        Berechnung_Sink_Q_V_win = Nullnummer(0)

                End Select

            Case True
                Dim H_V_win_seasonal = New VarErgebnisse

                ' Seasonal monthly coefficients are used for residential zones. The month-by-month
                ' logic that follows matches the non-residential branch exactly.
                H_V_win_seasonal = Berechnung_H_V_win_seasonal_Monatswerte(Nutzung)

                Select Case DLL_Zone.Fensterlueftung_Art

                    Case 0 'Fensterlueftung in allen Nutzungsprofilen gegeben

                        ' The same temperature test applies as in the non-residential branch, so
                        ' months without a positive difference stay at zero.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then

                            Berechnung_Sink_Q_V_win.Januar = H_V_win_seasonal.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                        End If
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then

                            Berechnung_Sink_Q_V_win.Februar = H_V_win_seasonal.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                        End If
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then

                            Berechnung_Sink_Q_V_win.Maerz = H_V_win_seasonal.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                        End If

                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then

                            Berechnung_Sink_Q_V_win.April = H_V_win_seasonal.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                        End If
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then

                            Berechnung_Sink_Q_V_win.Mai = H_V_win_seasonal.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                        End If
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then

                            Berechnung_Sink_Q_V_win.Juni = H_V_win_seasonal.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                        End If
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then

                            Berechnung_Sink_Q_V_win.Juli = H_V_win_seasonal.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                        End If
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then

                            Berechnung_Sink_Q_V_win.August = H_V_win_seasonal.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                        End If
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then

                            Berechnung_Sink_Q_V_win.September = H_V_win_seasonal.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                        End If
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then

                            Berechnung_Sink_Q_V_win.Oktober = H_V_win_seasonal.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                        End If
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then

                            Berechnung_Sink_Q_V_win.November = H_V_win_seasonal.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                        End If
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then

                            Berechnung_Sink_Q_V_win.Dezember = H_V_win_seasonal.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                        End If

                        ' The annual value again sums the months after they have all been set.
                        Berechnung_Sink_Q_V_win.Jahr = Berechnung_Sink_Q_V_win.Januar + Berechnung_Sink_Q_V_win.Februar + Berechnung_Sink_Q_V_win.Maerz + Berechnung_Sink_Q_V_win.April + Berechnung_Sink_Q_V_win.Mai + Berechnung_Sink_Q_V_win.Juni + Berechnung_Sink_Q_V_win.Juli + Berechnung_Sink_Q_V_win.August + Berechnung_Sink_Q_V_win.September + Berechnung_Sink_Q_V_win.Oktober + Berechnung_Sink_Q_V_win.November + Berechnung_Sink_Q_V_win.Dezember

                    Case 1, 2 'keine Fensterlueftung
                        Berechnung_Sink_Q_V_win = Nullnummer(0)

                End Select


        End Select

    End Function
    ''' <summary>
    ''' Returns a cooling design value for window ventilation, filled only for July and September.
    ''' There is no day count and no Bilanzanteil, so these are not monthly energies, and Jahr and
    ''' the other months stay zero.
    ''' </summary>
    Function Berechnung_Sink_Klima_Q_V_win(Nutzung As VarNutzung, v_e_max As VarErgebnisse) As VarErgebnisse

        Dim H_V_win As Single

        ' A single scalar coefficient from Berechnung_H_V_win_Kuehl is used for both months,
        ' unlike the monthly coefficients in the heating sink.
        H_V_win = Berechnung_H_V_win_Kuehl(Nutzung)

        Berechnung_Sink_Klima_Q_V_win = Nullnummer(0)

        Select Case DLL_Zone.Fensterlueftung_Art

            Case 0 'Fensterlueftung in allen Nutzungsprofilen gegeben


                ' The reference temperature comes from Konstante.Strahlungsintensitaet.Temperatur,
                ' not the climate zone's outside temperature. A month gets a value only if v_e_max
                ' is higher.
                If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then

                    ' Example: with H_V_win = 50, v_e_max.Juli = 27 and a reference of 22, the
                    ' result is 50 * 5 = 250.
                    Berechnung_Sink_Klima_Q_V_win.Juli = H_V_win * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)

                End If
                If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then

                    Berechnung_Sink_Klima_Q_V_win.September = H_V_win * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)

                End If


            Case 1, 2 'keine Fensterlueftung
                Berechnung_Sink_Klima_Q_V_win = Nullnummer(0)

        End Select

    End Function
    ''' <summary>
    ''' Returns a heating design value for window ventilation, held only in Januar. All other months
    ''' and Jahr stay zero.
    ''' </summary>
    Function Berechnung_Sink_Heiz_Q_V_win(Nutzung As VarNutzung, v_i_h_min As VarErgebnisse) As VarErgebnisse

        Dim H_V_win As Single = 0

        ' Berechnung_H_V_win supplies one scalar coefficient, which is used in every branch below.
        H_V_win = Berechnung_H_V_win(Nutzung)


        Berechnung_Sink_Heiz_Q_V_win = Nullnummer(0)

        Select Case DLL_Zone.Fensterlueftung_Art

            Case 0 'Fensterlueftung in allen Nutzungsprofilen gegeben

                ' All four inner branches assign the same expression. The result therefore depends
                ' only on whether the relevant system number matches 0 or a value above 0. A
                ' negative number matches neither case and leaves Januar at zero.
                Select Case DLL_Wohnbau

                    Case False

                        Select Case DLL_Zone.Luftaufbereitung_Nr

                            Case 0 'Luftaufbereitungsanlage nicht vorhanden, Installation gebaeudebezogener Anlagen

                                ' The difference is not tested for sign, unlike the monthly sinks.
                                ' Example: H_V_win = 40, v_i_h_min.Januar = 20 and a reference of
                                ' -12 give 0.5 * 40 * 32 = 640.
                                Berechnung_Sink_Heiz_Q_V_win.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                            Case > 0 'Anlage vorhanden

                                Berechnung_Sink_Heiz_Q_V_win.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                        End Select

                    Case True

                        Select Case DLL_Zone.Wohnungslueftung_Nr

                            Case 0 'Luftaufbereitungsanlage nicht vorhanden, Installation gebaeudebezogener Anlagen

                                Berechnung_Sink_Heiz_Q_V_win.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                            Case > 0 'Anlage vorhanden

                                Berechnung_Sink_Heiz_Q_V_win.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                        End Select

                End Select

            Case 1, 2 'keine Fensterlueftung
                Berechnung_Sink_Heiz_Q_V_win = Nullnummer(0)

        End Select

    End Function
    ''' <summary>
    ''' Returns the monthly sink from mechanical supply air for the heating balance, scaled by
    ''' Bilanzanteil, with the annual total in Jahr. This function has no system or residential
    ''' switch of its own and always evaluates all twelve months.
    ''' </summary>
    Function Berechnung_Sink_Q_V_mech(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As VarErgebnisse) As VarErgebnisse

        Berechnung_Sink_Q_V_mech = Nullnummer(0)

        ' Berechnung_H_V_mech returns both the monthly coefficients (H_V_mech_v) and the monthly
        ' supply-air temperatures (v_V_mech). The supply temperature, not the outside temperature,
        ' is the reference here.
        Dim H_V_mech As VarH_V_mech = Berechnung_H_V_mech(Nutzung)


        ' A month gets a sink only when the inside temperature exceeds the supply temperature.
        ' Otherwise it stays zero.
        If v_i_h.Januar > H_V_mech.v_V_mech.Januar Then

            ' Example: with H_V_mech_v.Januar = 80, inside 20, supply 18, 31 days and Bilanzanteil
            ' 0.5, the result is 80 * 2 * 0.024 * 31 * 0.5 = 59.52.
            Berechnung_Sink_Q_V_mech.Januar = H_V_mech.H_V_mech_v.Januar * (v_i_h.Januar - H_V_mech.v_V_mech.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

        End If
        If v_i_h.Februar > H_V_mech.v_V_mech.Februar Then

            Berechnung_Sink_Q_V_mech.Februar = H_V_mech.H_V_mech_v.Februar * (v_i_h.Februar - H_V_mech.v_V_mech.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

        End If
        If v_i_h.Maerz > H_V_mech.v_V_mech.Maerz Then

            Berechnung_Sink_Q_V_mech.Maerz = H_V_mech.H_V_mech_v.Maerz * (v_i_h.Maerz - H_V_mech.v_V_mech.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

        End If

        If v_i_h.April > H_V_mech.v_V_mech.April Then

            Berechnung_Sink_Q_V_mech.April = H_V_mech.H_V_mech_v.April * (v_i_h.April - H_V_mech.v_V_mech.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

        End If
        If v_i_h.Mai > H_V_mech.v_V_mech.Mai Then

            Berechnung_Sink_Q_V_mech.Mai = H_V_mech.H_V_mech_v.Mai * (v_i_h.Mai - H_V_mech.v_V_mech.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

        End If
        If v_i_h.Juni > H_V_mech.v_V_mech.Juni Then

            Berechnung_Sink_Q_V_mech.Juni = H_V_mech.H_V_mech_v.Juni * (v_i_h.Juni - H_V_mech.v_V_mech.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

        End If
        If v_i_h.Juli > H_V_mech.v_V_mech.Juli Then

            Berechnung_Sink_Q_V_mech.Juli = H_V_mech.H_V_mech_v.Juli * (v_i_h.Juli - H_V_mech.v_V_mech.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

        End If
        If v_i_h.August > H_V_mech.v_V_mech.August Then

            Berechnung_Sink_Q_V_mech.August = H_V_mech.H_V_mech_v.August * (v_i_h.August - H_V_mech.v_V_mech.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

        End If
        If v_i_h.September > H_V_mech.v_V_mech.September Then

            Berechnung_Sink_Q_V_mech.September = H_V_mech.H_V_mech_v.September * (v_i_h.September - H_V_mech.v_V_mech.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

        End If
        If v_i_h.Oktober > H_V_mech.v_V_mech.Oktober Then

            Berechnung_Sink_Q_V_mech.Oktober = H_V_mech.H_V_mech_v.Oktober * (v_i_h.Oktober - H_V_mech.v_V_mech.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

        End If
        If v_i_h.November > H_V_mech.v_V_mech.November Then

            Berechnung_Sink_Q_V_mech.November = H_V_mech.H_V_mech_v.November * (v_i_h.November - H_V_mech.v_V_mech.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

        End If
        If v_i_h.Dezember > H_V_mech.v_V_mech.Dezember Then

            Berechnung_Sink_Q_V_mech.Dezember = H_V_mech.H_V_mech_v.Dezember * (v_i_h.Dezember - H_V_mech.v_V_mech.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

        End If

        ' The annual value is summed only after all twelve months are set, as in the
        ' window-ventilation sink.
        Berechnung_Sink_Q_V_mech.Jahr = Berechnung_Sink_Q_V_mech.Januar + Berechnung_Sink_Q_V_mech.Februar + Berechnung_Sink_Q_V_mech.Maerz + Berechnung_Sink_Q_V_mech.April + Berechnung_Sink_Q_V_mech.Mai + Berechnung_Sink_Q_V_mech.Juni + Berechnung_Sink_Q_V_mech.Juli + Berechnung_Sink_Q_V_mech.August + Berechnung_Sink_Q_V_mech.September + Berechnung_Sink_Q_V_mech.Oktober + Berechnung_Sink_Q_V_mech.November + Berechnung_Sink_Q_V_mech.Dezember


    End Function
    ''' <summary>
    ''' Returns a cooling design value for mechanical supply air, filled only for July and September
    ''' against the maximum inside temperature v_i_c_max. Other months and Jahr stay zero.
    ''' </summary>
    Function Berechnung_Sink_Klima_Q_V_mech(Nutzung As VarNutzung, v_i_c_max As VarErgebnisse) As VarErgebnisse

        Dim n_ZUL As Single

        Berechnung_Sink_Klima_Q_V_mech = Nullnummer(0)

        Select Case DLL_Wohnbau

            Case False

                ' n_ZUL is computed before the system switch, so the helper runs even when
                ' Luftaufbereitung_Nr is 0 and the value goes unused.
                n_ZUL = Berechnung_n_ZUL_NWB(Nutzung)

                ' A value of 0 keeps the zero result. Any value above 0 uses the non-residential
                ' system's supply temperatures, and a negative value matches no case and also
                ' returns zeros.
                Select Case DLL_Zone.Luftaufbereitung_Nr

                    Case 0

                        Berechnung_Sink_Klima_Q_V_mech = Nullnummer(0)

                    Case > 0

                        ' The value of Berechnung_n_ZUL_NWB is taken times 0.34, and the
                        ' reference is the July or September supply temperature. For example, 200
                        ' * 0.34 * (26 - 18) = 544. The difference is not checked for sign, so a
                        ' supply temperature above v_i_c_max gives a negative value.
                        Berechnung_Sink_Klima_Q_V_mech.Juli = n_ZUL * 0.34 * (v_i_c_max.Juli - DLL_Zone.Luftaufbereitung_Normal_Werte.v_V_mech.Juli)

                        Berechnung_Sink_Klima_Q_V_mech.September = n_ZUL * 0.34 * (v_i_c_max.September - DLL_Zone.Luftaufbereitung_Normal_Werte.v_V_mech.September)

                End Select

            Case True

                ' Residential zones call Berechnung_n_ZUL_WB without the usage argument. The
                ' reference supply temperatures come from Wohnungslueftung_Normal_Werte.
                n_ZUL = Berechnung_n_ZUL_WB()

                Select Case DLL_Zone.Wohnungslueftung_Nr

                    Case 0

                        Berechnung_Sink_Klima_Q_V_mech = Nullnummer(0)

                    Case > 0

                        ' This uses the same 0.34 factor and the same unsigned difference as the
                        ' non-residential branch. Example: 150 * 0.34 * (26 - 20) = 306.
                        Berechnung_Sink_Klima_Q_V_mech.Juli = n_ZUL * 0.34 * (v_i_c_max.Juli - DLL_Zone.Wohnungslueftung_Normal_Werte.v_V_mech.Juli)

                        Berechnung_Sink_Klima_Q_V_mech.September = n_ZUL * 0.34 * (v_i_c_max.September - DLL_Zone.Wohnungslueftung_Normal_Werte.v_V_mech.September)

                End Select

        End Select


    End Function

    ''' <summary>
    ''' Returns a heating design value for mechanical ventilation, held only in Januar. It is based
    ''' on the heating setpoint and a reference temperature blended from two fixed outside
    ''' temperatures.
    ''' </summary>
    Function Berechnung_Sink_Heiz_Q_V_mech(Nutzung As VarNutzung, v_i_h_min As VarErgebnisse) As VarErgebnisse

        Dim H_V_mech As VarH_V_mech
        ' v_e_24h = 20 and v_e_30d = -12 are fixed here. They are the two ends of the blend in the
        ' January formula below.
        Dim v_e_24h As Single = 20
        Dim v_e_30d As Single = -12
        Dim v_i_24h As Single

        ' The inside temperature is the heating setpoint of the zone's normal usage profile, not a
        ' value passed in. v_i_h_min is not read in this function.
        v_i_24h = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung


        Berechnung_Sink_Heiz_Q_V_mech = Nullnummer(0)

        ' The coefficient source depends on the residential flag. It is fetched before the system
        ' switch, so the helper runs even when no system is present.
        If DLL_Wohnbau = False Then

            H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)

        Else

            H_V_mech = Berechnung_H_V_mech_WB(Nutzung)

        End If


        ' Only the residential branch, with Wohnungslueftung_Nr above 0 and a positive January
        ' coefficient, writes a nonzero value. Every other path returns the zeros from
        ' Nullnummer(0).
        Select Case DLL_Wohnbau

            Case False
                Select Case DLL_Zone.Luftaufbereitung_Nr

                    Case 0
                        Berechnung_Sink_Heiz_Q_V_mech.Januar = 0

                    Case > 0

                End Select


            Case True
                Select Case DLL_Zone.Wohnungslueftung_Nr

                    Case 0
                        Berechnung_Sink_Heiz_Q_V_mech.Januar = 0

                    Case > 0

                        ' A coefficient of zero or below leaves Januar at zero instead of
                        ' producing a zero or negative sink.
                        If H_V_mech.H_V_mech_v.Januar > 0 Then

                            ' The reference temperature is v_e_30d + n_exch_mth * (v_e_24h -
                            ' v_e_30d), which moves linearly from -12 at n_exch_mth = 0 to 20 at
                            ' n_exch_mth = 1. Example: n_exch_mth = 0.75 gives -12 + 0.75 * 32 =
                            ' 12. With a setpoint of 20 and a coefficient of 60, the result is 60
                            ' * 8 = 480.
                            Berechnung_Sink_Heiz_Q_V_mech.Januar = H_V_mech.H_V_mech_v.Januar * (v_i_24h - (v_e_30d + DLL_Zone.Wohnungslueftung.n_exch_mth * (v_e_24h - v_e_30d)))

                        End If
                End Select
        End Select

    End Function

    Function Berechnung_Sink_Q_V_z(Nutzung As VarNutzung, Bilanzanteil As Single) As VarErgebnisse

    End Function

    Function Berechnung_Sink_Klima_Q_V_z(Nutzung As VarNutzung, Bilanzanteil As Single) As VarErgebnisse


    End Function


End Class
