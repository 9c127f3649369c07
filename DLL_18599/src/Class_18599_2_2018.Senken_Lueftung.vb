' Computes a zone's ventilation heat sinks: window ventilation and mechanical ventilation, each as
' monthly energy values, as cooling design values for July and September and as a heating design
' value for January. Every function starts its result from Nullnummer(0) and overwrites only the
' months it computes, so untouched months keep whatever Nullnummer(0) supplies. The choice of
' branch and the inputs come from the class-level DLL_Wohnbau flag, from the DLL_Zone settings
' (Fensterlueftung_Art, Luftaufbereitung_Nr, Wohnungslueftung_Nr and their value sets) and from
' the Konstante climate tables. Transfer coefficients are supplied by the Berechnung_H_V_* and
' Berechnung_n_ZUL_* helpers.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018


#Region "Quellen"

#End Region

#Region "Senken"

    ''' <summary>
    ''' Returns the monthly window-ventilation sink, plus its annual sum in Jahr, for the share
    ''' Bilanzanteil of the balance. v_i_h supplies one indoor temperature per month, which is
    ''' compared with the climate zone's outdoor temperature for that month.
    ''' </summary>
    Public Function Berechnung_Sink_Q_V_win(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        ' Case False below is the non-residential branch and Case True is the residential one.

        Dim e_win As New VarErgebnisse
        ' Holds the non-residential coefficients, while H_V_Win_Monat holds the residential
        ' seasonal coefficients; only one of the two is filled, depending on the branch taken.
        Dim H_V_win As New VarErgebnisse

        Dim H_V_Win_Monat As New VarErgebnisse


        ' Both results start from Nullnummer(0). If Fensterlueftung_Art is not 0, 1 or 2, no Case
        ' matches and e_win is returned in this state.
        H_V_win = Nullnummer(0)
        e_win = Nullnummer(0)

        Select Case DLL_Wohnbau

            Case False

                ' Fills a per-month coefficient, so each month below uses its own H value rather
                ' than a single constant.
                H_V_win = Berechnung_H_V_win_Monatswerte(Nutzung)

                ' Only value 0 produces a window sink. Values 1 and 2 return Nullnummer(0), so
                ' switching a zone to those values removes this sink entirely.
                Select Case DLL_Zone.Fensterlueftung_Art

                    ' Fensterlüftung  

                    Case 0

                        ' A month counts only when the indoor temperature is above the outdoor
                        ' one, so a month can never turn negative. Example: H = 50, indoor 20,
                        ' outdoor -1.3, 31 days and Bilanzanteil 1 give 50 × 21.3 × 0.024 × 31 =
                        ' 792.36.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then e_win.Januar = H_V_win.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then e_win.Februar = H_V_win.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then e_win.Maerz = H_V_win.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then e_win.April = H_V_win.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then e_win.Mai = H_V_win.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then e_win.Juni = H_V_win.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then e_win.Juli = H_V_win.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then e_win.August = H_V_win.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then e_win.September = H_V_win.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then e_win.Oktober = H_V_win.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then e_win.November = H_V_win.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then e_win.Dezember = H_V_win.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil


                        ' Jahr is summed only in Case 0. In the other cases it keeps the value
                        ' from Nullnummer(0), so it always matches the monthly values.
                        e_win.Jahr = e_win.Januar + e_win.Februar + e_win.Maerz + e_win.April + e_win.Mai + e_win.Juni + e_win.Juli + e_win.August + e_win.September + e_win.Oktober + e_win.November + e_win.Dezember

                    ' Resets e_win even though it already holds Nullnummer(0), which keeps this
                    ' case explicit.
                    Case 1, 2
                        e_win = Nullnummer(0)
                End Select

            Case True

                ' For residential zones the seasonal coefficient set is used. The monthly formula
                ' below is otherwise identical to the non-residential branch.
                H_V_Win_Monat = Berechnung_H_V_win_seasonal_Monatswerte(Nutzung)

                Select Case DLL_Zone.Fensterlueftung_Art

                    ' Fensterlüftung  

                    Case 0

                        ' Same guard and factors as the non-residential branch, but taken from
                        ' H_V_Win_Monat. A change to one branch's formula must be repeated here to
                        ' keep both consistent.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then e_win.Januar = H_V_Win_Monat.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then e_win.Februar = H_V_Win_Monat.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then e_win.Maerz = H_V_Win_Monat.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then e_win.April = H_V_Win_Monat.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then e_win.Mai = H_V_Win_Monat.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then e_win.Juni = H_V_Win_Monat.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then e_win.Juli = H_V_Win_Monat.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then e_win.August = H_V_Win_Monat.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then e_win.September = H_V_Win_Monat.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then e_win.Oktober = H_V_Win_Monat.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then e_win.November = H_V_Win_Monat.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then e_win.Dezember = H_V_Win_Monat.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil


                        e_win.Jahr = e_win.Januar + e_win.Februar + e_win.Maerz + e_win.April + e_win.Mai + e_win.Juni + e_win.Juli + e_win.August + e_win.September + e_win.Oktober + e_win.November + e_win.Dezember

                    Case 1, 2
                        e_win = Nullnummer(0)
                End Select

        End Select
        ' Months that failed their temperature guard are returned with their Nullnummer(0) value.
        Return e_win
    End Function


    ''' <summary>
    ''' Returns the cooling-design window sink, which is filled only for July and September. It is
    ''' H_V_win_k times the amount by which v_e_max exceeds the table temperature, with no day count
    ''' or Bilanzanteil applied.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_V_win(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse


        Dim H_V_win_k As Single
        Dim e_win_k As New VarErgebnisse


        ' A single coefficient serves both months, unlike the monthly heating case, where each
        ' month has its own value.
        H_V_win_k = Berechnung_H_V_win_Kuehl(Nutzung)
        e_win_k = Nullnummer(0)

        ' As in the monthly function, only value 0 gives a sink, and any other value leaves the
        ' result at Nullnummer(0).
        Select Case DLL_Zone.Fensterlueftung_Art

            ' Fensterlüftung  

            Case 0


                ' Example: H_V_win_k = 30, v_e_max.Juli = 27 and a table value of 22 give 30 × 5 =
                ' 150. If v_e_max is not above the table value, July stays at its initial value.
                If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then e_win_k.Juli = (H_V_win_k * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli))
                If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then e_win_k.September = (H_V_win_k * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September))

            Case 1, 2
                e_win_k = Nullnummer(0)


        End Select

        ' Jahr and the ten other months are not set here, so callers read only Juli and September.
        Return e_win_k
    End Function

    ''' <summary>
    ''' Returns the heating-design window sink, which is written only to January as half of H_V_win
    ''' times the gap between v_i_h_min.Januar and the table temperature for January.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_V_win(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse

        Dim e_win_min As New VarErgebnisse
        Dim H_V_win As Single = 0


        ' Uses the single-value coefficient from Berechnung_H_V_win, not the monthly one used for
        ' the energy balance.
        H_V_win = Berechnung_H_V_win(Nutzung)
        e_win_min = Nullnummer(0)

        Select Case DLL_Zone.Fensterlueftung_Art

            ' Fensterlüftung  

            Case 0


                ' Every branch below writes the same expression, so with window ventilation 0 the
                ' January value does not depend on whether the zone is residential. A negative
                ' ventilation number matches no Case and leaves January at its initial value.
                If Not DLL_Wohnbau Then
                    Select Case DLL_Zone.Luftaufbereitung_Nr

                        Case 0

                            ' No guard on the temperature gap, so January turns negative if
                            ' v_i_h_min.Januar is below the table value. Example: H = 40, 20 and
                            ' -12 give 0.5 × 40 × 32 = 640.
                            e_win_min.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                        Case Is > 0

                            e_win_min.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    End Select

                Else
                    Select Case DLL_Zone.Wohnungslueftung_Nr

                        Case 0

                            e_win_min.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                        Case Is > 0

                            e_win_min.Januar = 0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    End Select

                End If

            ' Values 1 and 2, like unmatched values, give the Nullnummer(0) result.
            Case 1, 2
                e_win_min = Nullnummer(0)
        End Select

        Return e_win_min
    End Function


    ''' <summary>
    ''' Returns the monthly mechanical-ventilation sink and its annual sum. It applies no
    ''' Fensterlueftung_Art or DLL_Wohnbau switch, so the cases come from Berechnung_H_V_mech.
    ''' </summary>
    Public Function Berechnung_Sink_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse



        Dim e_mech As New VarErgebnisse
        Dim H_V_mech As New VarH_V_mech


        e_mech = Nullnummer(0)

        ' Supplies both the per-month coefficient H_V_mech_v and the per-month supply-air
        ' temperature v_V_mech, which replaces the outdoor temperature used for window
        ' ventilation.
        H_V_mech = Berechnung_H_V_mech(Nutzung)
        ' A month counts only when indoor is warmer than the supply air. Example: H = 20, 20
        ' against 16, 31 days and share 0.5 give 20 × 4 × 0.024 × 31 × 0.5 = 29.76.
        If v_i_h.Januar > H_V_mech.v_V_mech.Januar Then e_mech.Januar = H_V_mech.H_V_mech_v.Januar * (v_i_h.Januar - H_V_mech.v_V_mech.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
        If v_i_h.Februar > H_V_mech.v_V_mech.Februar Then e_mech.Februar = H_V_mech.H_V_mech_v.Februar * (v_i_h.Februar - H_V_mech.v_V_mech.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
        If v_i_h.Maerz > H_V_mech.v_V_mech.Maerz Then e_mech.Maerz = H_V_mech.H_V_mech_v.Maerz * (v_i_h.Maerz - H_V_mech.v_V_mech.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
        If v_i_h.April > H_V_mech.v_V_mech.April Then e_mech.April = H_V_mech.H_V_mech_v.April * (v_i_h.April - H_V_mech.v_V_mech.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
        If v_i_h.Mai > H_V_mech.v_V_mech.Mai Then e_mech.Mai = H_V_mech.H_V_mech_v.Mai * (v_i_h.Mai - H_V_mech.v_V_mech.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
        If v_i_h.Juni > H_V_mech.v_V_mech.Juni Then e_mech.Juni = H_V_mech.H_V_mech_v.Juni * (v_i_h.Juni - H_V_mech.v_V_mech.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
        If v_i_h.Juli > H_V_mech.v_V_mech.Juli Then e_mech.Juli = H_V_mech.H_V_mech_v.Juli * (v_i_h.Juli - H_V_mech.v_V_mech.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
        If v_i_h.August > H_V_mech.v_V_mech.August Then e_mech.August = H_V_mech.H_V_mech_v.August * (v_i_h.August - H_V_mech.v_V_mech.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
        If v_i_h.September > H_V_mech.v_V_mech.September Then e_mech.September = H_V_mech.H_V_mech_v.September * (v_i_h.September - H_V_mech.v_V_mech.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
        If v_i_h.Oktober > H_V_mech.v_V_mech.Oktober Then e_mech.Oktober = H_V_mech.H_V_mech_v.Oktober * (v_i_h.Oktober - H_V_mech.v_V_mech.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
        If v_i_h.November > H_V_mech.v_V_mech.November Then e_mech.November = H_V_mech.H_V_mech_v.November * (v_i_h.November - H_V_mech.v_V_mech.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
        If v_i_h.Dezember > H_V_mech.v_V_mech.Dezember Then e_mech.Dezember = H_V_mech.H_V_mech_v.Dezember * (v_i_h.Dezember - H_V_mech.v_V_mech.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil


        ' Unlike the window function, Jahr is always summed here, whatever the helper returned.
        e_mech.Jahr = e_mech.Januar + e_mech.Februar + e_mech.Maerz + e_mech.April + e_mech.Mai + e_mech.Juni + e_mech.Juli + e_mech.August + e_mech.September + e_mech.Oktober + e_mech.November + e_mech.Dezember
        Return e_mech

    End Function

    ''' <summary>
    ''' Returns the cooling-design mechanical sink for July and September as n_ZUL × 0.34 ×
    ''' (v_i_c_max minus the supply temperature of the active value set).
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal v_i_c_max As VarErgebnisse) As VarErgebnisse

        ' Case False is the non-residential branch and Case True is the residential one.

        Dim n_ZUL As Single
        Dim e_mech_k As New VarErgebnisse

        e_mech_k = Nullnummer(0)

        Select Case DLL_Wohnbau

            Case False
                'Für Nichtwohnbau
                n_ZUL = Berechnung_n_ZUL_NWB(Nutzung)

                ' Only a positive Luftaufbereitung_Nr writes values. A negative number matches no
                ' Case and keeps Nullnummer(0).
                Select Case DLL_Zone.Luftaufbereitung_Nr

                    ' keine Lüftungstechnik - C_a = 0, da kein Einfluss
                    Case 0

                        e_mech_k = Nullnummer(0)

                        ' Zu- und Abluftanlage
                    Case Is > 0

                        ' There is no sign guard, so a supply temperature above v_i_c_max gives a
                        ' negative value. Example: n_ZUL = 100, 26 against 18 gives 100 × 0.34 × 8
                        ' = 272.
                        e_mech_k.Juli = n_ZUL * 0.34 * (v_i_c_max.Juli - DLL_Zone.Luftaufbereitung_Normal_Werte.v_V_mech.Juli)
                        e_mech_k.September = n_ZUL * 0.34 * (v_i_c_max.September - DLL_Zone.Luftaufbereitung_Normal_Werte.v_V_mech.September)

                End Select

            Case True
                'Für Wohnbau
                n_ZUL = Berechnung_n_ZUL_WB()

                ' Mirrors the non-residential Select but reads Wohnungslueftung_Nr and the
                ' Wohnungslueftung value set.
                Select Case DLL_Zone.Wohnungslueftung_Nr

                    ' keine Lüftungstechnik - C_a = 0, da kein Einfluss
                    Case 0

                        e_mech_k = Nullnummer(0)

                        ' Zu- und Abluftanlage
                    Case Is > 0

                        e_mech_k.Juli = n_ZUL * 0.34 * (v_i_c_max.Juli - DLL_Zone.Wohnungslueftung_Normal_Werte.v_V_mech.Juli)
                        e_mech_k.September = n_ZUL * 0.34 * (v_i_c_max.September - DLL_Zone.Wohnungslueftung_Normal_Werte.v_V_mech.September)

                End Select

        End Select

        Return e_mech_k
    End Function

    ''' <summary>
    ''' Returns the heating-design mechanical sink, which is written only to January and only for
    ''' residential zones with a ventilation system and a positive January coefficient.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse

        Dim H_V_mech_v_min As VarH_V_mech

        ' Fixed temperatures that take part only in the residential January formula below.
        Dim theta_ext_min As Single = 20
        Dim theta_ext_h As Single = -12
        Dim theta_int_h_set As Single

        Dim e_mech_min As New VarErgebnisse
        ' The heating set-point comes from the zone's usage profile, not from the v_i_h_min
        ' argument.
        theta_int_h_set = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
        e_mech_min = Nullnummer(0)

        ' Picks the coefficient source before the second Select decides whether a value is written
        ' at all.
        Select Case DLL_Wohnbau

            Case False

                H_V_mech_v_min = Berechnung_H_V_mech_v_NWB(Nutzung)

            Case True

                H_V_mech_v_min = Berechnung_H_V_mech_WB(Nutzung)

        End Select

        Select Case DLL_Wohnbau

            Case False

                Select Case DLL_Zone.Luftaufbereitung_Nr

                    Case 0

                        e_mech_min.Januar = 0

                    ' No value is written here, so non-residential zones with a system keep
                    ' January at its Nullnummer(0) value.
                    Case Is > 0

                End Select

            Case True

                Select Case DLL_Zone.Wohnungslueftung_Nr

                    Case 0

                        e_mech_min.Januar = 0

                    Case Is > 0
                        'For Januar
                        If (H_V_mech_v_min.H_V_mech_v.Januar > 0) Then
                            ' Subtracts an effective temperature from the set-point, where the
                            ' effective temperature lies between -12 and 20 according to
                            ' n_exch_mth. Example: n_exch_mth = 0.6 gives -12 + 0.6 × 32 = 7.2;
                            ' with a set-point of 20 and H = 50, the result is 50 × 12.8 = 640.
                            e_mech_min.Januar = H_V_mech_v_min.H_V_mech_v.Januar * ((theta_int_h_set - (theta_ext_h + DLL_Zone.Wohnungslueftung.n_exch_mth * (theta_ext_min - theta_ext_h))))

                        End If

                End Select
        End Select

        Return e_mech_min

    End Function
    Public Function Berechnung_Sink_Q_V_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse


    End Function

    Public Function Berechnung_Sink_Klima_Q_V_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function

#End Region


End Class
