' Computes a zone's monthly ventilation heat sinks: window ventilation and mechanical ventilation
' for the monthly balance, for cooling design months and for the heating minimum, plus internal
' sinks carried over from an earlier pass. Every method reads shared state rather than arguments
' for its main choices: DLL_Wohnbau selects the residential or non-residential branch, and
' DLL_Zone supplies the ventilation settings (Fensterlueftung_Art, Luftaufbereitung_Nr,
' Wohnungslueftung_Nr) and stored values. Climate data come from Konstante. Results start from
' Nullnummer(0.0#), so any month a method does not compute stays zero. The internal-sink method
' depends on call order, because it returns zeros on the first pass and only reads stored sums
' from the zone on later passes.
Option Explicit On
Option Strict On
Imports DLL_Structure.Class_Structure
Imports DLL_18599.Class_18599_2_2014
Imports DLL_18599.Class_18599_1_2011


Partial Public Class Class_18599_2_2014

#Region "Deklaration der Variablen innerhalb des Namesspace 18599_2"

#End Region
#Region "Lastmodule Sink"

    ''' <summary>
    ''' Returns the monthly window-ventilation energy: coefficient × (v_i_h − outside temperature) ×
    ''' 0.024 × days in month × Bilanzanteil. A month is filled only when the internal value exceeds
    ''' the outside temperature; otherwise it stays zero, so no month is ever negative.
    ''' </summary>
    Public Function Berechnung_Sink_Q_V_win(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        Dim H_V_win_seasonal As VarErgebnisse
        Dim H_V_win As Single = 0
        ' Starting from zeros means skipped months, the Case 1/2 branches and any unmatched
        ' Fensterlueftung_Art value all leave zero in the result.
        Dim e_win As VarErgebnisse = Nullnummer(0.0#)
        'Wärmeverluste über Fensterlüftung sowohl für Wohnungs- als auch Wohngebäude gemäß 18599-2 Kap. 4.4.1
        'Berechnung des spezifischen Wärmeverlustes durch Lüftung
        If DLL_Wohnbau = False Then
            ' A single coefficient for the whole year, reused unchanged for every month below.
            H_V_win = Berechnung_H_V_win(Nutzung)
            ' Only 0, 1 and 2 are handled; any other value matches no case, so every month and
            ' Jahr stay zero.
            Select Case DLL_Zone.Fensterlueftung_Art
                Case 0
                    'Fensterlüftung
                    If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then
                        ' Example: H_V_win = 50, v_i_h = 20, outside = 0, 31 days, Bilanzanteil =
                        ' 1 gives 50 × 20 × 0.024 × 31 = 744; with Bilanzanteil = 0.5 it gives
                        ' 372.
                        e_win.Januar = CSng((H_V_win * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil))
                    End If
                    If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then
                        e_win.Februar = CSng((H_V_win * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil))
                    End If
                    If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then
                        e_win.Maerz = CSng((H_V_win * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil))
                    End If
                    If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then
                        e_win.April = CSng((H_V_win * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil))
                    End If
                    If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then
                        e_win.Mai = CSng((H_V_win * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil))
                    End If
                    If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then
                        e_win.Juni = CSng((H_V_win * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil))
                    End If
                    If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then
                        e_win.Juli = CSng((H_V_win * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil))
                    End If
                    If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then
                        e_win.August = CSng((H_V_win * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil))
                    End If
                    If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then
                        e_win.September = CSng((H_V_win * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil))
                    End If
                    If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then
                        e_win.Oktober = CSng((H_V_win * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil))
                    End If
                    If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then
                        e_win.November = CSng((H_V_win * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil))
                    End If
                    If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then
                        e_win.Dezember = CSng((H_V_win * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil))
                    End If
                    ' Jahr is summed only in this case; when the month formulas change, this total
                    ' follows automatically because it is recomputed from the twelve fields.
                    e_win.Jahr = e_win.Januar + e_win.Februar + e_win.Maerz + e_win.April + e_win.Mai + e_win.Juni + e_win.Juli + e_win.August + e_win.September + e_win.Oktober + e_win.November + e_win.Dezember
                Case 1, 2
                    '1 = Nachtlüftung und 2 = keine Lüftung (reine Nachtlüftung und Klimatisierung)
                    e_win = Nullnummer(0.0#)
            End Select
        ElseIf DLL_Wohnbau = True Then
            ' Residential zones use a separate coefficient for each month, whereas the
            ' non-residential branch uses one coefficient for the whole year. This ElseIf catches
            ' every case the first If does not.
            H_V_win_seasonal = Berechnung_H_V_win_seasonal(Nutzung)
            ' Same case layout as the non-residential branch, so edits to one branch usually need
            ' the same edit in the other.
            Select Case DLL_Zone.Fensterlueftung_Art
                Case 0
                    'Fensterlüftung
                    If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then
                        ' Identical to the non-residential formula except that the coefficient is
                        ' taken per month from H_V_win_seasonal instead of one yearly value.
                        e_win.Januar = CSng((H_V_win_seasonal.Januar * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil))
                    End If
                    If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then
                        e_win.Februar = CSng((H_V_win_seasonal.Februar * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil))
                    End If
                    If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then
                        e_win.Maerz = CSng((H_V_win_seasonal.Maerz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil))
                    End If
                    If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then
                        e_win.April = CSng((H_V_win_seasonal.April * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil))
                    End If
                    If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then
                        e_win.Mai = CSng((H_V_win_seasonal.Mai * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil))
                    End If
                    If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then
                        e_win.Juni = CSng((H_V_win_seasonal.Juni * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil))
                    End If
                    If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then
                        e_win.Juli = CSng((H_V_win_seasonal.Juli * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil))
                    End If
                    If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then
                        e_win.August = CSng((H_V_win_seasonal.August * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil))
                    End If
                    If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then
                        e_win.September = CSng((H_V_win_seasonal.September * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil))
                    End If
                    If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then
                        e_win.Oktober = CSng((H_V_win_seasonal.Oktober * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil))
                    End If
                    If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then
                        e_win.November = CSng((H_V_win_seasonal.November * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil))
                    End If
                    If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then
                        e_win.Dezember = CSng((H_V_win_seasonal.Dezember * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil))
                    End If
                    ' The annual figure is the plain sum of the twelve months; zero months
                    ' contribute nothing.
                    e_win.Jahr = e_win.Januar + e_win.Februar + e_win.Maerz + e_win.April + e_win.Mai + e_win.Juni + e_win.Juli + e_win.August + e_win.September + e_win.Oktober + e_win.November + e_win.Dezember
                Case 1, 2
                    '1 = Nachtlüftung und 2 = keine Lüftung (reine Nachtlüftung und Klimatisierung)
                    e_win = Nullnummer(0.0#)
            End Select
        End If
        ' Reached by both branches; when neither fills a month, that month is zero.
        Return e_win
    End Function

    ''' <summary>
    ''' Cooling-design window ventilation: only July and September are computed, each as coefficient
    ''' × (v_e_max − the radiation table temperature). Neither day count nor Bilanzanteil is
    ''' applied, and Jahr is not summed, so the other months and Jahr stay zero.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_V_win(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        Dim H_V_win As Single = 0
        Dim e_win_k As VarErgebnisse
        ' gemittelter Wärmeverlustkoeffizient der Fensterlüftung nach Formel in Kapitel 4.4.3.3
        H_V_win = Berechnung_H_V_win(Nutzung)
        ' Zero start so the months this method never touches, and unmatched ventilation types,
        ' return zero.
        e_win_k = Nullnummer(0.0#)
        ' nur über Fensterlüftung --> sommerlicher Wärmeschutz ohne Lüftungsanlage
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0
                'Fensterlüftung
                If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then
                    ' Example: H_V_win = 40, v_e_max.Juli = 30, table temperature 24 gives 40 × 6
                    ' = 240. Below the table temperature, July stays zero.
                    e_win_k.Juli = H_V_win * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                End If
                If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then
                    e_win_k.September = H_V_win * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)
                End If
            Case 1, 2
                '1 = Nachtlüftung und 2 = keine Lüftung (reine Nachtlüftung und Klimatisierung)
                e_win_k = Nullnummer(0.0#)
        End Select
        Return e_win_k
    End Function

    ''' <summary>
    ''' Heating-minimum window ventilation: only January is filled, as coefficient × (v_i_h_min −
    ''' the January radiation table temperature). The coefficient is halved when the zone's
    ''' mechanical-ventilation number is 0. There is no sign guard, so a v_i_h_min below the table
    ''' temperature yields a negative value.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_V_win(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse
        Dim H_V_win As Single = 0
        Dim e_win_min As VarErgebnisse
        'Ermittlung von Wärme oder Kälteverlusten oder -gewinnen infolge Fensterlüftung 18599-2 in Kapitel 4.4.1 Seiten 7 und 8 
        H_V_win = Berechnung_H_V_win(Nutzung)
        e_win_min = Nullnummer(0.0#)
        ' Fensterlueftung_Art values other than 0, 1 or 2 leave January at zero.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0
                If DLL_Wohnbau = False Then
                    ' Number 0 takes half the coefficient and positive numbers take the full one;
                    ' a negative number matches neither case and leaves January at zero.
                    Select Case DLL_Zone.Luftaufbereitung_Nr
                        Case 0
                            ' Example: H_V_win = 40, v_i_h_min = 20, table temperature −12 gives a
                            ' difference of 32, so 0.5 × 40 × 32 = 640, or 1280 with the full
                            ' coefficient.
                            e_win_min.Januar = CSng((0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)))
                        Case Is > 0
                            e_win_min.Januar = CSng((H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)))
                    End Select
                Else 'Wohnbau
                    ' Residential zones decide by Wohnungslueftung_Nr instead of
                    ' Luftaufbereitung_Nr, with the same half/full rule.
                    Select Case DLL_Zone.Wohnungslueftung_Nr
                        Case 0
                            e_win_min.Januar = CSng((0.5 * H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)))
                        Case Is > 0
                            e_win_min.Januar = CSng((H_V_win * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)))
                    End Select
                End If
            Case 1, 2
                '1 = Nachtlüftung und 2 = keine Lüftung (reine Nachtlüftung und Klimatisierung)
                e_win_min = Nullnummer(0.0#)
        End Select
        Return e_win_min
    End Function

    ''' <summary>
    ''' Monthly mechanical-ventilation energy: H_V_mech_v × (v_i_h − v_V_mech) × 0.024 × days ×
    ''' Bilanzanteil. Both the coefficient and the reference temperature come per month from the
    ''' same VarH_V_mech, so the reference is the value built for the ventilation system, not the
    ''' outside temperature.
    ''' </summary>
    Public Function Berechnung_Sink_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        Dim H_V_mech_sum As VarH_V_mech
        Dim e_mech As VarErgebnisse
        'Wärmeverluste mechanischer Lüftungsanlagen sowohl für Wohnungs- als auch Wohngebäude gemäß Kap. 4.4.2
        'Berechnung der Koeffizienten
        e_mech = Nullnummer(0.0#)
        'Berechnung des spezifischen Wärmeverlustes durch Lüftungsanlage 
        If DLL_Wohnbau = False Then
            ' The builder is chosen by DLL_Wohnbau; the loop below reads only the H_V_mech_v and
            ' v_V_mech fields, so both builders must fill them for all twelve months.
            H_V_mech_sum = Berechnung_H_V_mech_v_NWB(Nutzung) 'siehe (20)
        Else
            H_V_mech_sum = Berechnung_H_V_mech_WB(Nutzung) 'siehe (41)
        End If
        ' Months where v_i_h does not exceed v_V_mech stay zero, so no month is negative.
        If v_i_h.Januar > H_V_mech_sum.v_V_mech.Januar Then
            ' Example: H_V_mech_v = 30, v_i_h = 20, v_V_mech = 15, 31 days, Bilanzanteil = 1 gives
            ' 30 × 5 × 0.024 × 31 = 111.6.
            e_mech.Januar = CSng((H_V_mech_sum.H_V_mech_v.Januar * (v_i_h.Januar - H_V_mech_sum.v_V_mech.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil))
        End If
        If v_i_h.Februar > H_V_mech_sum.v_V_mech.Februar Then
            e_mech.Februar = CSng((H_V_mech_sum.H_V_mech_v.Februar * (v_i_h.Februar - H_V_mech_sum.v_V_mech.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil))
        End If
        If v_i_h.Maerz > H_V_mech_sum.v_V_mech.Maerz Then
            e_mech.Maerz = CSng((H_V_mech_sum.H_V_mech_v.Maerz * (v_i_h.Maerz - H_V_mech_sum.v_V_mech.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil))
        End If
        If v_i_h.April > H_V_mech_sum.v_V_mech.April Then
            e_mech.April = CSng((H_V_mech_sum.H_V_mech_v.April * (v_i_h.April - H_V_mech_sum.v_V_mech.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil))
        End If
        If v_i_h.Mai > H_V_mech_sum.v_V_mech.Mai Then
            e_mech.Mai = CSng((H_V_mech_sum.H_V_mech_v.Mai * (v_i_h.Mai - H_V_mech_sum.v_V_mech.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil))
        End If
        If v_i_h.Juni > H_V_mech_sum.v_V_mech.Juni Then
            e_mech.Juni = CSng((H_V_mech_sum.H_V_mech_v.Juni * (v_i_h.Juni - H_V_mech_sum.v_V_mech.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil))
        End If
        If v_i_h.Juli > H_V_mech_sum.v_V_mech.Juli Then
            e_mech.Juli = CSng((H_V_mech_sum.H_V_mech_v.Juli * (v_i_h.Juli - H_V_mech_sum.v_V_mech.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil))
        End If
        If v_i_h.August > H_V_mech_sum.v_V_mech.August Then
            e_mech.August = CSng((H_V_mech_sum.H_V_mech_v.August * (v_i_h.August - H_V_mech_sum.v_V_mech.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil))
        End If
        If v_i_h.September > H_V_mech_sum.v_V_mech.September Then
            e_mech.September = CSng((H_V_mech_sum.H_V_mech_v.September * (v_i_h.September - H_V_mech_sum.v_V_mech.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil))
        End If
        If v_i_h.Oktober > H_V_mech_sum.v_V_mech.Oktober Then
            e_mech.Oktober = CSng((H_V_mech_sum.H_V_mech_v.Oktober * (v_i_h.Oktober - H_V_mech_sum.v_V_mech.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil))
        End If
        If v_i_h.November > H_V_mech_sum.v_V_mech.November Then
            e_mech.November = CSng((H_V_mech_sum.H_V_mech_v.November * (v_i_h.November - H_V_mech_sum.v_V_mech.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil))
        End If
        If v_i_h.Dezember > H_V_mech_sum.v_V_mech.Dezember Then
            e_mech.Dezember = CSng((H_V_mech_sum.H_V_mech_v.Dezember * (v_i_h.Dezember - H_V_mech_sum.v_V_mech.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil))
        End If
        ' Jahr is always recomputed here, unlike the window method, where it is summed only for
        ' ventilation type 0.
        e_mech.Jahr = e_mech.Januar + e_mech.Februar + e_mech.Maerz + e_mech.April + e_mech.Mai + e_mech.Juni + e_mech.Juli + e_mech.August + e_mech.September + e_mech.Oktober + e_mech.November + e_mech.Dezember
        Return e_mech
    End Function

    ''' <summary>
    ''' Cooling-design mechanical ventilation for July and September only: n_ZUL_NWB × 0.34 ×
    ''' (v_i_c_max − v_V_mech from the zone's stored normal values). The result is not clamped, so
    ''' it turns negative when v_i_c_max is below that temperature. Ventilation number 0 and
    ''' negative numbers leave all months zero.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal v_i_c_max As VarErgebnisse) As VarErgebnisse   'Berechnung_Sink_Klima_Q_V_mech(hier) und in der 18599-2 Kap. 4.4.3.2 
        Dim e_mech_k As VarErgebnisse
        Dim n_ZUL_NWB As Single
        e_mech_k = Nullnummer(0.0#)
        If DLL_Wohnbau = False Then
            ' Luftwechsel nach Formel 9 Kapitel 0
            n_ZUL_NWB = Berechnung_n_ZUL_NWB(Nutzung)
            'Berechnung der Koeffizienten
            Select Case DLL_Zone.Luftaufbereitung_Nr
                Case 0
                    e_mech_k = Nullnummer(0.0#)
                Case Is > 0
                    ' Example: n_ZUL_NWB = 2, v_i_c_max.Juli = 26, v_V_mech.Juli = 18 gives 2 ×
                    ' 0.34 × 8 = 5.44.
                    e_mech_k.Juli = CSng((n_ZUL_NWB * 0.34 * (v_i_c_max.Juli - DLL_Zone.Luftaufbereitung_Normal_Werte.v_V_mech.Juli)))
                    e_mech_k.September = CSng((n_ZUL_NWB * 0.34 * (v_i_c_max.September - DLL_Zone.Luftaufbereitung_Normal_Werte.v_V_mech.September)))
            End Select
            ' The non-residential path returns here, so the final Return is reached only by the
            ' residential branch.
            Return e_mech_k
        ElseIf DLL_Wohnbau = True Then
            ' Luftwechsel nach Formel 9 Kapitel 0
            n_ZUL_NWB = Berechnung_n_ZUL_NWB(Nutzung)
            'Berechnung der Koeffizienten
            Select Case DLL_Zone.Wohnungslueftung_Nr
                Case 0
                    e_mech_k = Nullnummer(0.0#)
                Case Is > 0
                    ' Residential zones use the same n_ZUL_NWB value but read the temperature from
                    ' Wohnungslueftung_Normal_Werte and decide by Wohnungslueftung_Nr.
                    e_mech_k.Juli = CSng((n_ZUL_NWB * 0.34 * (v_i_c_max.Juli - DLL_Zone.Wohnungslueftung_Normal_Werte.v_V_mech.Juli)))
                    e_mech_k.September = CSng((n_ZUL_NWB * 0.34 * (v_i_c_max.September - DLL_Zone.Wohnungslueftung_Normal_Werte.v_V_mech.September)))
            End Select
        End If
        Return e_mech_k
    End Function

    ''' <summary>
    ''' Heating-minimum mechanical ventilation, January only. The inside temperature is fixed at 21
    ''' °C. For residential zones with a ventilation system, the reference temperature sits between
    ''' outside and inside, weighted by the zone's n_exch_mth.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_V_mech(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse 'Prüfung ohne Recheck 30.12.2021
        'Berechnung_Sink_Heiz_Q_V_mech(hier) und in der 18599-2 Kap. 4.4.3.2 gemäß Kap.4.3.3 in 18599-2: Wärmeverluste über Fensterlüftung sowohl für Wohnungs- als auch Wohngebäude berücksichtigt werden.
        'Wärmeverluste über Fensterlüftung sowohl für Wohnungs- als auch Wohngebäude gemäß 18599-2 Kap. 4 .4.1
        'Berechnung des spezifischen was Wärmeverlustes durch Lüftung
        Dim Temperatur_innen_aktuelle_Zone As Single = 21 'in °C Innenraumtemperatur nur vorübergehend bis diese Größe in die Übergabe aufgenommen wird.
        ' Built through the same DLL_Wohnbau choice as Berechnung_Sink_Q_V_mech, so both methods
        ' see the same coefficients.
        Dim H_V_mech_sum As VarH_V_mech
        Dim e_mech_min As VarErgebnisse
        e_mech_min = Nullnummer(0.0#)
        If DLL_Wohnbau = False Then
            H_V_mech_sum = Berechnung_H_V_mech_v_NWB(Nutzung) 'siehe (20)
        Else
            H_V_mech_sum = Berechnung_H_V_mech_WB(Nutzung) 'siehe (41)
        End If
        If DLL_Wohnbau = False Then
            Select Case DLL_Zone.Luftaufbereitung_Nr 'Prüfung gerechnet Konst.
                Case 0
                    e_mech_min.Januar = 0 'nach 18599-10 Kap.4.1
                Case Is > 0
            End Select
        Else 'Wohnbau
            Select Case DLL_Zone.Wohnungslueftung_Nr
                ' Without a residential ventilation system, January is zero.
                Case 0
                    e_mech_min.Januar = 0
                Case Is > 0
                    ' Example: H = 30, v_i_h_min = 20, outside −5, n_exch_mth = 0.6 gives a
                    ' reference of −5 + 0.6 × 26 = 10.6, so 30 × (20 − 10.6) = 282. A coefficient
                    ' of zero or below leaves January at zero.
                    If H_V_mech_sum.H_V_mech_v.Januar > 0 Then e_mech_min.Januar = CSng((H_V_mech_sum.H_V_mech_v.Januar * (v_i_h_min.Januar - (Konstante.Klimazone.Aussentemperatur.Januar + DLL_Zone.Wohnungslueftung.n_exch_mth * (Temperatur_innen_aktuelle_Zone - Konstante.Klimazone.Aussentemperatur.Januar)))))
            End Select
        End If
        ' Only January can be non-zero; all other months and Jahr remain at the initial zeros.
        Return e_mech_min
    End Function

    Public Function Berechnung_Sink_Q_V_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse 'Berechnung_Sink_Q_V_z(soll) und in der 18599-2 Kap. 4.4.4 
        'Berechnung des spezifischen Wärmeverlustes durch Lüftung nicht Bestandteil.
        Dim Ergebnis As VarErgebnisse
        Return Ergebnis
    End Function

    Public Function Berechnung_Sink_Klima_Q_V_z(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
        'Berechnung des spezifischen Wärmeverlustes durch Lüftung  'Berechnung_Sink_Klima_Q_V_z(hier) und in der 18599-2 Kap. 4.4.4 
        ' Toilettenraum ohne Fenster und ohne Abwärme sowie ohne mechanische Lüftungsanlage - für die Area_i irrelevant, da hier die
        'Area_zentr (Summe der Flächen der Nutzungseinheit (Wohnung) bzw der Nutzzone (NWB) zugrunde gelegt wird.
        Dim Ergebnis As VarErgebnisse
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Internal heat sinks for the zone. Pass 1 returns zeros; from pass 2 on, the sums stored on
    ''' DLL_Zone are returned directly. Those sums must therefore be written to the zone before the
    ''' second pass runs.
    ''' </summary>
    Public Function Berechnung_Sink_Q_I_sink_c(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Anzahl_Durchlauf As Single) As VarErgebnisse
        Dim q_i_sink_c_WE As VarErgebnisse
        With DLL_Zone
            ' Anzahl_Durchlauf is a Single, so any value above 1, such as 1.5, takes the stored
            ' sums. A value below 1 matches no case and leaves q_i_sink_c_WE unassigned.
            Select Case Anzahl_Durchlauf
                Case 1
                    q_i_sink_c_WE = Nullnummer(0.0#)
                Case Is > 1
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' Nutz reads the Normal sum and WE reads the WE sum; any other Nutzung
                            ' value matches neither case and leaves the result unassigned.
                            q_i_sink_c_WE = .Summe_ungeregelte_Waermeertraege_Sink_Normal

                        Case VarNutzung.WE

                            q_i_sink_c_WE = .Summe_ungeregelte_Waermeertraege_Sink_WE

                    End Select
            End Select
        End With
        ' The stored structure is returned as it was read, with no rescaling by Bilanzanteil.
        Return q_i_sink_c_WE
    End Function

#End Region

End Class
