' Computes a zone's design heating load and the transmission and ventilation heat transfer
' coefficients (W/K) it is built from. Berechnung_Q_h_max collects Fx-weighted transmission sums
' over the shared component arrays DLL_Bauteil, DLL_Bauteil_Fenster and DLL_Bauteil_Sohle, plus
' infiltration and window-ventilation coefficients. It multiplies each by the gap between the
' heating setpoint and the January outdoor temperature. The ventilation coefficients come from air
' change rates computed by separate residential and non-residential routines, chosen by
' DLL_Wohnbau, then scaled by DLL_Zone.Lueftungsvolumen and 0.34. Every result reads class state
' (DLL_Zone, the component counts, DLL_Referenzgebaeude, DLL_Anbau), so that state must be filled
' before any of these functions is called.
Option Explicit On
Option Strict Off

Partial Public Class Class_18599_2_2014
    '***************************************************************************
    '*****************************  Deklarationen  *****************************
    '***************************************************************************

#Region "Deklarationen"
    'Deklaration_R-Anteil
#End Region

    '***************************************************************************
    '****************************  Heizfall (Qh)  ******************************
    '***************************************************************************

#Region "Heizfall (Qh)"
    'Berechnung Heizleistung Qh,max
    Public Function Berechnung_Q_h_max(Nutzung As VarNutzung) As Single
        'Deklarationsbereich
        Dim H_T_D_Fx, H_T_iu_Fx, H_T_iz_Fx, H_T_S_Fx, H_V_Inf, H_V_Win, Phi_HG As Single
        ' Holds per-month mechanical ventilation coefficients. The load below reads only the
        ' January value of H_V_mech_v, and only in the residential branch with a ventilation
        ' system.
        Dim H_V_mech As DLL_Structure.Class_Structure.VarH_V_mech

        Dim theta_2, theta_3 As Single
        'Globalkonzept
        H_T_D_Fx = Berechnung_H_T_D_Fx(Nutzung)
        H_T_iu_Fx = Berechnung_H_T_iu_Fx(Nutzung)
        H_T_iz_Fx = Berechnung_H_T_iz_Fx(Nutzung)
        H_T_S_Fx = Berechnung_H_T_s_Fx(Nutzung)

        H_V_Inf = Berechnung_H_V_inf(Nutzung) 'Transmissionsleitwert Außenluft Infiltration
        H_V_Win = Berechnung_H_V_win(Nutzung) 'Transmissionsleitwert Außenluft Fensterlüftung


        ' theta_2 is the target of every temperature difference below. Each coefficient in W/K
        ' times (theta_2 minus the January temperature) adds a load in W.
        theta_2 = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung 'Solltemperatur Heizung Raum
        ' theta_3 is used only in the heat-recovery supply temperature of the mechanical
        ' ventilation term.
        theta_3 = 21 '°C vollkommen durchmschter Raum-Temperatur

        Phi_HG = 0

        ' Worked example: if the January temperature were 0 °C and theta_2 20 °C, an H_T_D_Fx of
        ' 100 W/K would add 100 * 20 = 2000 W.
        Phi_HG += H_T_D_Fx * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '15.03.2018
        Phi_HG += H_T_iu_Fx * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
        Phi_HG += H_T_iz_Fx * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar)

        Phi_HG += H_T_S_Fx * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar)

        ' Picks the mechanical ventilation routine and the system selector by building type:
        ' Luftaufbereitung_Nr for non-residential zones and Wohnungslueftung_Nr for residential
        ' ones.
        If DLL_Wohnbau = 0 Then 'Nichtwohngebäude
            H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
            'Luftdurchlass vorhanden
            Select Case DLL_Zone.Luftaufbereitung_Nr
                Case 0 'Nicht vorhanden
                Case Is > 0 'z.B. Erdwärmeüberträger...

            End Select
        Else  'Wohngebäude
            H_V_mech = Berechnung_H_V_mech_WB(Nutzung)
            'Luftdurchlass vorhanden
            Select Case DLL_Zone.Wohnungslueftung_Nr
                ' Without an apartment ventilation system, infiltration and window ventilation
                ' each count at half weight. Example: H_V_Inf 30 W/K, H_V_Win 20 W/K and a 20 K
                ' difference give 0.5 * 50 * 20 = 500 W.
                Case 0
                    Phi_HG += (0.5 * H_V_Inf * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar))
                    Phi_HG += (0.5 * H_V_Win * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar))
                ' With a system, infiltration and window ventilation count at full weight, and a
                ' mechanical term may be added on top.
                Case Is > 0 'z.B. Erdwärmeüberträger...
                    ' Transmissionswärmeverlust - Nutzflächenbezogen
                    Phi_HG += (H_V_Inf * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar))
                    Phi_HG += (H_V_Win * (theta_2 - Konstante.Strahlungsintensitaet.Temperatur.Januar))
                    ' Verlust aufgrund Temperaturabgabe durch WE
                    If H_V_mech.H_V_mech_v.Januar > 0 Then
                        ' The mechanical air arrives preheated to January + n_exch_mth * (21 -
                        ' January), so only the remaining difference counts. Example: January 0
                        ' °C, n_exch_mth 0.8 gives supply 16.8 °C; with setpoint 20 °C and 50 W/K
                        ' this adds 50 * 3.2 = 160 W. The term is skipped unless the January
                        ' coefficient is positive.
                        Phi_HG += H_V_mech.H_V_mech_v.Januar * (theta_2 - (Konstante.Strahlungsintensitaet.Temperatur.Januar + DLL_Zone.Wohnungslueftung.n_exch_mth * (theta_3 - Konstante.Strahlungsintensitaet.Temperatur.Januar)))
                    End If
            End Select
        End If


        ' The result is the summed load in W for the given Nutzung profile. It is zero only if
        ' every added coefficient is zero.
        Berechnung_Q_h_max = Phi_HG

    End Function
#End Region

    '***************************************************************************
    '****************************   Transmission   *****************************
    '***************************************************************************

#Region "Transmission"
    'W/K H_D
    Function Berechnung_H_T_D(Nutzung As VarNutzung) As Single
        ' The loop counter is a Single and indexes the arrays through implicit conversion under
        ' Option Strict Off. For runs inclusively from 0 to each count, so the arrays are read at
        ' indices 0..Anzahl_*.
        Dim i As Single
        Dim Summe_H_T_D As Single
        Summe_H_T_D = 0
        'Bauteile 
        If DLL_Referenzgebaeude = False Then
            ' Only components with Zone_Bauteillage = 1 are summed, from both the general and the
            ' window arrays. With no matching components the result stays 0 W/K.
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D += DLL_Bauteil(i).UA_UWB
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D += (DLL_Bauteil_Fenster(i).UA_UWB)
                End If
            Next
        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert
            For i = 0 To Anzahl_Bauteil
                ' For the reference building, the same position filter sums the _Referenz UA
                ' values instead of the actual ones.
                If DLL_Bauteil(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D += DLL_Bauteil(i).UA_UWB_Referenz
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz)
                End If
            Next
        End If
        Berechnung_H_T_D = Summe_H_T_D
    End Function

    'W/K H_D Fx
    Function Berechnung_H_T_D_Fx(Nutzung As VarNutzung) As Single
        ' Same filter and structure as Berechnung_H_T_D, but it sums the FXUA_UWB fields. This
        ' Fx-weighted form is the one Berechnung_Q_h_max uses.
        Dim i As Single
        Dim Summe_H_T_D_FX As Single
        Summe_H_T_D_FX = 0
        'Bauteile 
        If DLL_Referenzgebaeude = False Then
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D_FX += DLL_Bauteil(i).FXUA_UWB
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D_FX += (DLL_Bauteil_Fenster(i).FXUA_UWB)
                End If
            Next
        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D_FX += DLL_Bauteil(i).FXUA_UWB_Referenz
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    Summe_H_T_D_FX += (DLL_Bauteil_Fenster(i).FXUA_UWB_Referenz)
                End If
            Next
        End If
        Berechnung_H_T_D_Fx = Summe_H_T_D_FX
    End Function

    'W/K Tab.3 H_iu
    Function Berechnung_H_T_iu(Nutzung As VarNutzung) As Single
        ' Sums components with Zone_Bauteillage = 3 instead of 1. Otherwise it matches
        ' Berechnung_H_T_D, including the switch between actual and reference values.
        Dim i As Single
        Dim Summe_H_T_ue As Single
        Summe_H_T_ue = 0

        'Bauteile 
        If DLL_Referenzgebaeude = False Then
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_ue += DLL_Bauteil(i).UA_UWB
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_ue += (DLL_Bauteil_Fenster(i).UA_UWB)
                End If
            Next
        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_ue += DLL_Bauteil(i).UA_UWB_Referenz
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_ue += (DLL_Bauteil_Fenster(i).UA_UWB_Referenz)
                End If
            Next
        End If


        Berechnung_H_T_iu = Summe_H_T_ue
    End Function
    'W/K Tab.3 H_iu
    Function Berechnung_H_T_iu_Fx(Nutzung As VarNutzung) As Single
        ' Fx-weighted counterpart of Berechnung_H_T_iu: position 3, FXUA_UWB or FXUA_UWB_Referenz.
        ' Q_h_max adds it with the same temperature difference as the position-1 sum.
        Dim i As Single
        Dim Summe_H_T_iu_FX As Single
        Summe_H_T_iu_FX = 0

        'Bauteile 
        If DLL_Referenzgebaeude = False Then
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_iu_FX += DLL_Bauteil(i).FXUA_UWB
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_iu_FX += (DLL_Bauteil_Fenster(i).FXUA_UWB)
                End If
            Next
        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert
            For i = 0 To Anzahl_Bauteil
                If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_iu_FX += DLL_Bauteil(i).FXUA_UWB_Referenz
                End If
            Next
            For i = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then
                    Summe_H_T_iu_FX += (DLL_Bauteil_Fenster(i).FXUA_UWB_Referenz)
                End If
            Next
        End If



        Berechnung_H_T_iu_Fx = Summe_H_T_iu_FX
    End Function
    'W/K Tab.3 H_iz
    Function Berechnung_H_T_iz(Nutzung As VarNutzung) As Single
        'Bauteile 
        If DLL_Referenzgebaeude = False Then

        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert

        End If

    End Function
    'W/K Tab.3 H_iz
    Function Berechnung_H_T_iz_Fx(Nutzung As VarNutzung) As Single
        'Bauteile 
        If DLL_Referenzgebaeude = False Then

        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert

        End If

    End Function

    ''' <summary>
    ''' Ground slab coefficient: sums UA_UWB of the separate DLL_Bauteil_Sohle array, again only for
    ''' Zone_Bauteillage = 1, with reference values when DLL_Referenzgebaeude is set.
    ''' </summary>
    Public Function Berechnung_H_T_s(Nutzung As VarNutzung) As Single
        'm² Monatsmittelwert, Bauteile Wand Fl.k.+ B.T. *wert 

        Dim H_T_S As Single
        Dim i As Single
        H_T_S = 0

        'Bauteile 
        If DLL_Referenzgebaeude = False Then
            For i = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    H_T_S += (DLL_Bauteil_Sohle(i).UA_UWB)
                End If
            Next
        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert
            For i = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    H_T_S += (DLL_Bauteil_Sohle(i).UA_UWB_Referenz)
                End If
            Next
        End If


        Berechnung_H_T_s = H_T_S
    End Function
    ''' <summary>
    ''' Fx-weighted slab sum used by Q_h_max. It walks the same array and applies the same position
    ''' filter as Berechnung_H_T_s.
    ''' </summary>
    Public Function Berechnung_H_T_s_Fx(Nutzung As VarNutzung) As Single
        'm² Monatsmittelwert, Bauteile Wand Fl.k.+ B.T. *wert 

        Dim H_T_S_Fx As Single
        Dim i As Single
        H_T_S_Fx = 0

        'Bauteile 
        If DLL_Referenzgebaeude = False Then
            For i = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    H_T_S_Fx += (DLL_Bauteil_Sohle(i).FXUA_UWB)
                End If
            Next
        ElseIf DLL_Referenzgebaeude = True Then
            'NWG Referenz-Wert
            For i = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    H_T_S_Fx += (DLL_Bauteil_Sohle(i).FXUA_UWB_Referenz)
                End If
            Next
        End If


        Berechnung_H_T_s_Fx = H_T_S_Fx
    End Function

#End Region

    '***************************************************************************
    '************************ Lüftungswärmeverluste  ***************************
    '***************************************************************************

#Region "Lüftungswäremverluste"
    'W/K DIN V 18599-10 Kapitel 5.2.2.4.2
    Function Berechnung_H_V_inf(Nutzung As VarNutzung) As Single
        ' Infiltration coefficient in W/K = n_inf * Lueftungsvolumen * 0.34. Example: n_inf 0.21
        ' 1/h and 500 m³ give 0.21 * 500 * 0.34 = 35.7 W/K.
        Dim n_inf As Single = 0 'Luftwechsel Infiltration

        ' Wenn Wohngebäude DIN 18599-2 2018-09 - zudem durch die Neue Tabelle 1 die Randbedingungen neu formuliert -
        ' Lüftungswärmeverluste Infiltration und Lüftungsanlage kombiniert
        If DLL_Wohnbau = False Then
            ' Typ_Null is passed as False so the non-residential rate includes the reduction from
            ' a running ventilation system, not just the base infiltration.
            n_inf = Berechnung_n_inf_NWB(Nutzung, False) 'Luftwechselrate (Infiltration)
        ElseIf DLL_Wohnbau = True Then
            n_inf = Berechnung_n_inf_WB(Nutzung) 'Luftwechselrate (Infiltration)
        End If

        ' Art 0 and 1 both produce a coefficient and Art 2 forces 0. Any other value leaves the
        ' function's default return of 0.
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0, 1 '0 = unbekannt oder vorgegeben
                Berechnung_H_V_inf = (n_inf * DLL_Zone.Lueftungsvolumen * 0.34)
            Case 2 'Fensterlüftung 2 = ohne Funktion
                Berechnung_H_V_inf = 0.0
        End Select

    End Function

#Region "Berechnung von Luftwechsel n_x"
    'volumenbezogene mittlere Luftwechselrate 
    ' n_inf
    ' Exfitlration angenommen = Infiltration
    Function Berechnung_n_inf_WB(Nutzung As VarNutzung) As Single
        ' Infiltration air change rate for residential zones. The base rate is e * 0.07 *
        ' shielding factor. With an apartment ventilation system, that base rate is reduced by
        ' supply/exhaust imbalance, weighted by the daily system running time.
        Dim n_inf_50Pa_min As Single 'Mindestluftwechsel
        Dim e As Single        'einstufung_der_Dichtheit
        Dim Faktor_Abschr, Faktor_Wind2 As Single
        Dim Nutzungsdauer_RLT As Single
        Dim n_ZUL, n_ABL As Single
        Dim n_AWU As Single

        'Anlage 4
        n_inf_50Pa_min = 0.07 '[1/h] m³/(hm²)
        'Tabelle 5
        Faktor_Wind2 = 15 ' 27.02.2018 DIN V/TS
        'Einstufung_der_Dichtheit
        If DLL_Referenzgebaeude = False Then
            ' e comes from the zone unless this is the reference building. A reference building
            ' that is not an extension uses 2.0 without an apartment ventilation system and 1.0
            ' with one.
            e = DLL_Zone.Einstufung_der_Dichtheit_Wert
        ElseIf DLL_Referenzgebaeude = True Then
            If DLL_Anbau = False Then
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0 'ohne
                        e = 2.0
                    Case Is > 0 ' MRG
                        e = 1.0
                End Select
            Else
                e = DLL_Zone.Einstufung_der_Dichtheit_Wert
            End If

        End If

        'Abschirmung Anlage 4
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                ' Shielding factor (e + 1.5) / e, capped at 16. Example: e = 2 gives 1.75 and e =
                ' 1 gives 2.5. The cap takes over once e falls below 0.1, and e = 0 yields
                ' +Infinity, which Math.Min turns into 16.
                Faktor_Abschr = Math.Min(16, (e + 1.5) / e) 'Tabelle 6
            Case 1
                Faktor_Abschr = 1
        End Select

        'Anlage 3
        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0
                ' Without a system, the base rate is returned directly. Example: e = 2 gives 2 *
                ' 0.07 * 1.75 = 0.245 1/h.
                Berechnung_n_inf_WB = e * n_inf_50Pa_min * Faktor_Abschr
            Case Is > 0

                ' The running hours come from the WLA operating window of the profile matching
                ' Nutzung. Other Nutzung values leave the hours at 0, so no reduction is applied.
                Select Case Nutzung
                    Case VarNutzung.Nutz  'Nutzung
                        Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(
                                        DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von,
                                        DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                    Case VarNutzung.WE
                        Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(
                                        DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von,
                                        DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                End Select

                n_ZUL = Berechnung_n_ZUL_WB()
                n_ABL = Berechnung_n_ABL_WB()

                ' Balanced supply and exhaust leave n_AWU at 1, so the final blend returns the
                ' base rate unchanged. The equality test is exact on Single values.
                If n_ZUL = n_ABL Then
                    n_AWU = 1.0
                Else
                    ' The imbalance factor falls below 1 as supply and exhaust diverge. Example: e
                    ' = 1, shielding factor 2.5, exhaust - supply = 0.1 gives (0.1 / 2.5)^2 =
                    ' 0.0016, times 15 / 0.07 = 0.343, so n_AWU = 1 / 1.343 ≈ 0.745. The
                    ' difference is squared, so its sign does not matter.
                    n_AWU = 1 / (1 + Faktor_Wind2 / n_inf_50Pa_min * (((n_ABL - n_ZUL) / (e * Faktor_Abschr)) ^ 2))
                End If

                ' The reduction applies only for the share of the day the system runs. Continuing
                ' the example with 12 h: 0.175 * (1 + (0.745 - 1) * 0.5) ≈ 0.153 1/h.
                Berechnung_n_inf_WB = (e * n_inf_50Pa_min * Faktor_Abschr * (1 + (n_AWU - 1) * (Nutzungsdauer_RLT / 24)))
        End Select


    End Function


    ''' <summary>
    ''' Non-residential counterpart of Berechnung_n_inf_WB. It selects on Luftaufbereitung_Nr, uses
    ''' the RLT operating window, and takes the NWB supply and exhaust rates. With Typ_Null True, it
    ''' returns the base rate whatever system is present.
    ''' </summary>
    Function Berechnung_n_inf_NWB(Nutzung As VarNutzung, Typ_Null As Boolean) As Single
        Dim e As Single        'einstufung_der_Dichtheit
        Dim Faktor_Abschr, Faktor_Wind2 As Single
        Dim Nutzungsdauer_RLT As Single
        Dim n_ZUL, n_ABL As Single
        Dim n_inf_50Pa_min, n_AWU As Single
        'Anlage 4
        n_inf_50Pa_min = 0.07 '[1/h] m³/(hm²)
        'Tabelle 5
        Faktor_Wind2 = 15 ' 27.02.2018 DIN V/TS
        'Einstufung_der_Dichtheit
        If DLL_Referenzgebaeude = False Then
            ' The same e rules as the residential routine apply, but the reference building keys
            ' on Luftaufbereitung_Nr rather than Wohnungslueftung_Nr.
            e = DLL_Zone.Einstufung_der_Dichtheit_Wert
        ElseIf DLL_Referenzgebaeude = True Then
            If DLL_Anbau = False Then
                Select Case DLL_Zone.Luftaufbereitung_Nr
                    Case 0 'ohne
                        e = 2.0
                    Case Is > 0 ' MRG
                        e = 1.0
                End Select
            Else
                e = DLL_Zone.Einstufung_der_Dichtheit_Wert
            End If

        End If


        'Tabelle 6 Abschirmung Anlage 4
        Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0 'Nicht vorhanden oder unbekannt 
                Faktor_Abschr = Math.Min(16, (e + 1.5) / e) 'Tabelle 6
            Case 1 'vorhanden 
                Faktor_Abschr = 1
        End Select
        'Anlage 4 nur Infiltration Typ 0
        If Not Typ_Null Then
            Select Case DLL_Zone.Luftaufbereitung_Nr
                Case 0 'ohne
                    ' A zone without an air handling system gets the base rate e * 0.07 *
                    ' shielding factor.
                    Berechnung_n_inf_NWB = e * n_inf_50Pa_min * Faktor_Abschr
                Case Is > 0 ' mit

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(
                                    DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von,
                                    DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                        Case VarNutzung.WE
                            Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(
                                    DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von,
                                    DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                    End Select

                    n_ZUL = Berechnung_n_ZUL_NWB(Nutzung)
                    n_ABL = Berechnung_n_ABL_NWB(Nutzung)
                    If n_ZUL = n_ABL Then
                        n_AWU = 1.0
                    Else
                        ' Same imbalance formula as the residential routine, fed with the
                        ' Nutzung-dependent NWB supply and exhaust rates.
                        n_AWU = 1 / (1 + Faktor_Wind2 / n_inf_50Pa_min * (((n_ABL - n_ZUL) / (e * Faktor_Abschr)) ^ 2))
                    End If

                    Berechnung_n_inf_NWB = (e * n_inf_50Pa_min * Faktor_Abschr * (1 + (n_AWU - 1) * (Nutzungsdauer_RLT / 24)))
            End Select

        Else 'Typ_Null 
            ' Typ_Null returns the unreduced base rate, the same value as the no-system case
            ' above.
            Berechnung_n_inf_NWB = e * n_inf_50Pa_min * Faktor_Abschr
        End If
    End Function
#End Region

    ''' <summary>
    ''' Window-ventilation coefficient = n_win * Lueftungsvolumen * 0.34, chosen per building type.
    ''' Unlike infiltration, only Fensterlueftung_Art 0 produces a value; 1 and 2 give 0. Example:
    ''' n_win 0.464 1/h and 500 m³ give ≈ 78.9 W/K.
    ''' </summary>
    Function Berechnung_H_V_win(Nutzung As VarNutzung) As Single
        Dim n_win As Single = 0 'Luftwechselrate Fensterlüftung win

        'Luftwechselrate (Fensterlüftung)
        ' Unterscheidung Wohn- / Nichtwohngebäude
        If DLL_Wohnbau = False Then
            n_win = Berechnung_n_win_NWB(Nutzung)
        ElseIf DLL_Wohnbau = True Then
            n_win = Berechnung_n_win_WB(Nutzung)
        End If
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0 '0 = unbekannt oder vorgegeben
                Berechnung_H_V_win = (n_win * DLL_Zone.Lueftungsvolumen * 0.34)
            Case Else 'Fensterlüftung 1= manuell 2= ohne Funktion
                Berechnung_H_V_win = 0.0
        End Select
    End Function

    ''' <summary>
    ''' Monthly window-ventilation coefficients built from twelve fixed monthly multipliers. Without
    ''' an apartment ventilation system, each month scales the base window rate. With one, each
    ''' month scales a fixed 0.1 and adds the mechanically caused increase weighted by the running
    ''' hours.
    ''' </summary>
    Function Berechnung_H_V_win_seasonal(Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim n_x, delta_n, H_deltan_win_mech As Single
        Dim n_win_month As DLL_Structure.Class_Structure.VarErgebnisse
        Dim t_NU As Single
        n_win_month.Januar = 0.84
        n_win_month.Februar = 0.876
        n_win_month.Maerz = 0.988
        n_win_month.April = 1.168
        n_win_month.Mai = 1.364
        n_win_month.Juni = 1.468
        n_win_month.Juli = 1.56
        n_win_month.August = 1.544
        n_win_month.September = 1.372
        n_win_month.Oktober = 1.18
        n_win_month.November = 0.964
        n_win_month.Dezember = 0.836

        'Luftwechselrate (Fensterlüftung)
        ' Unterscheidung Wohn- / Nichtwohngebäude
        If DLL_Wohnbau = False Then

        ElseIf DLL_Wohnbau = True Then
            ' n_x, delta_n and t_NU are filled only in the residential branch. Otherwise they keep
            ' their default 0.
            n_x = Berechnung_n_win_WB(Nutzung)
            delta_n = Berechnung_delta_n_win_mech(Nutzung)
            Select Case Nutzung
                Case VarNutzung.Nutz  'Nutzung
                    t_NU = Berechnung_Nutzungsdauer(
                                        DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von,
                                        DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Case VarNutzung.WE
                    t_NU = Berechnung_Nutzungsdauer(
                                        DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von,
                                        DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
            End Select
        End If
        Select Case DLL_Zone.Fensterlueftung_Art
            Case 0 '0 = unbekannt oder vorgegeben
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        ' Example: n_x 0.6, January multiplier 0.84 and 500 m³ give 0.6 * 0.84 *
                        ' 500 * 0.34 = 85.68 W/K.
                        Berechnung_H_V_win_seasonal.Januar = (n_x * n_win_month.Januar * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Februar = (n_x * n_win_month.Februar * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Maerz = (n_x * n_win_month.Maerz * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.April = (n_x * n_win_month.April * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Mai = (n_x * n_win_month.Mai * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Juni = (n_x * n_win_month.Juni * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Juli = (n_x * n_win_month.Juli * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.August = (n_x * n_win_month.August * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.September = (n_x * n_win_month.September * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Oktober = (n_x * n_win_month.Oktober * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.November = (n_x * n_win_month.November * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Dezember = (n_x * n_win_month.Dezember * DLL_Zone.Lueftungsvolumen * 0.34)
                    Case Is > 0
                        H_deltan_win_mech = 0.1
                        ' Tabelle 9 ' 7.2.1.7, Gleichungen 22 und 23
                        Berechnung_H_V_win_seasonal.Januar = ((n_win_month.Januar * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Februar = ((n_win_month.Februar * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Maerz = ((n_win_month.Maerz * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.April = ((n_win_month.April * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Mai = ((n_win_month.Mai * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Juni = ((n_win_month.Juni * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Juli = ((n_win_month.Juli * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.August = ((n_win_month.August * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.September = ((n_win_month.September * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Oktober = ((n_win_month.Oktober * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.November = ((n_win_month.November * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                        Berechnung_H_V_win_seasonal.Dezember = ((n_win_month.Dezember * H_deltan_win_mech + delta_n * (t_NU / 24)) * DLL_Zone.Lueftungsvolumen * 0.34)
                End Select
            Case Else 'Fensterlüftung
                ' Any Fensterlueftung_Art other than 0 takes its monthly result from
                ' Nullnummer(0.0).
                Berechnung_H_V_win_seasonal = Nullnummer(0.0)
        End Select
    End Function

    '------------------------------------------------------------------------------------
    ' Wohngebäude
    '------------------------------------------------------------------------------------

#Region "Berechnung von Luftwechsel n_x"
    ''' <summary>
    ''' Window air change rate for residential zones. It starts from a minimum outdoor air change
    ''' n_rec, subtracts what infiltration already supplies to get a deficit, and adds 0.1 plus that
    ''' deficit weighted by daily usage hours. With a ventilation system, the deficit is further
    ''' split against supply, exhaust and infiltration.
    ''' </summary>
    Function Berechnung_n_win_WB(Nutzung As VarNutzung) As Single
        Dim n_rec As Single = 0 'Mindestluftwechsel
        Dim n_inf2 As Single = 0
        Dim n_Zu, n_Ab As Single
        Dim n_inf_50Pa_min As Single = 0
        Dim Faktor_Wind2 As Single = 0
        Dim n_inf_50Pa_max As Single = 0
        Dim e, f As Single        'einstufung_der_Dichtheit
        Dim t_NU As Single = 0 'Nutzungsdauer in Stunden
        Dim Nutzungsdauer_RLT As Single
        Dim n_win As Single = 0
        Dim n_x As Single
        Dim delta_n_HU, H_deltan_win_mech, H_deltan_win_mech_RLT As Single

        ' n_rec comes from the profile matching Nutzung: the demand-controlled value when the zone
        ' flag is 1, otherwise the non-demand-controlled one. The reference building always uses
        ' 0.55.
        n_rec = 0
        'Mindestluftwechsel
        Select Case Nutzung
            Case VarNutzung.Nutz  'Nutzung
                If Not DLL_Referenzgebaeude Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then 'vorhanden
                        n_rec = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else 'nicht vorhanden
                        n_rec = DLL_Zone.Nutzungsprofil_Normal.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else ' Referenzwert
                    n_rec = 0.55
                End If
            Case VarNutzung.WE 'Wohnfunktion
                If Not DLL_Referenzgebaeude Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then 'vorhanden
                        n_rec = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_Bedarfsgefuehrt
                    Else 'nicht vorhanden
                        n_rec = DLL_Zone.Nutzungsprofil_WE.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
                    End If
                Else ' Referenzwert
                    n_rec = 0.55
                End If
        End Select
        n_inf_50Pa_min = 0.07 '[1/h] m³/(hm²)
        'Tabelle 5
        Faktor_Wind2 = 15 ' 27.02.2018 DIN V/TS
        'Einstufung_der_Dichtheit
        If DLL_Referenzgebaeude = False Then
            ' e is derived with the same rules as in Berechnung_n_inf_WB, because the system
            ' branch below rebuilds the infiltration terms from it.
            e = DLL_Zone.Einstufung_der_Dichtheit_Wert
        ElseIf DLL_Referenzgebaeude = True Then
            If Not DLL_Anbau Then
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0 'ohne
                        e = 2.0
                    Case Is > 0 ' MRG
                        e = 1.0
                End Select
            Else
                e = DLL_Zone.Einstufung_der_Dichtheit_Wert
            End If

        End If

        ' n_inf2 is the already time-blended infiltration rate. It is used for the deficit of the
        ' no-system case.
        n_inf2 = Berechnung_n_inf_WB(Nutzung)

        Select Case Nutzung
            Case VarNutzung.Nutz  'Nutzung
                ' t_NU covers the daily usage hours and weights the window deficit. The WLA
                ' operating window is read separately.
                t_NU = Berechnung_Nutzungsdauer(
                               DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von,
                               DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(
                                DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von,
                                DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
            Case VarNutzung.WE
                t_NU = Berechnung_Nutzungsdauer(
                                DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von,
                                DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                Nutzungsdauer_RLT = Berechnung_Nutzungsdauer(
                                DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von,
                                DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
        End Select

        n_Zu = Berechnung_n_ZUL_WB()
        n_Ab = Berechnung_n_ABL_WB()

        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0 ' ohne RLT
                ' 7.2.1 Tabelle 8
                If n_rec < 1.2 Then
                    ' Below 1.2 1/h, infiltration only counts scaled by (n_rec - 0.2). Example:
                    ' n_rec 0.55, n_inf2 0.245 gives 0.55 - 0.35 * 0.245 - 0.1 ≈ 0.364. With 24
                    ' usage hours, n_win = 0.1 + 0.364 = 0.464 1/h. Math.Max keeps the deficit
                    ' from going negative.
                    H_deltan_win_mech = Math.Max(0, n_rec - (n_rec - 0.2) * n_inf2 - 0.1)
                Else
                    H_deltan_win_mech = Math.Max(0, n_rec - n_inf2 - 0.1)
                End If

                'Anlage 21
                n_win = 0.1 + (H_deltan_win_mech * t_NU / 24)

            Case Is > 0 ' mit RLT

                'Anlage 4
                'Aussenluftdurchlässe vorhanden
                Select Case DLL_Zone.Aussenluftdurchlaesse_vorhanden
                    Case 0
                        ' This variable holds the shielding factor, calculated as in the
                        ' infiltration routines.
                        n_inf_50Pa_max = Math.Min(16, (e + 1.5) / e)
                    Case 1
                        n_inf_50Pa_max = 1.0
                End Select

                'Anlage 2
                If n_Zu = n_Ab Then
                    f = 1.0
                Else
                    ' f is the supply/exhaust imbalance factor, identical to n_AWU in
                    ' Berechnung_n_inf_WB.
                    f = (1 / (1 + Faktor_Wind2 / n_inf_50Pa_min * (((n_Ab - n_Zu) / (e * n_inf_50Pa_max)) ^ 2)))
                End If

                ' n_x is the base infiltration rate without the running-time blend. n_x * f is the
                ' infiltration while the system is running.
                n_x = e * n_inf_50Pa_min * n_inf_50Pa_max

                ' 7.2.1 Tabelle 8
                If n_rec < 1.2 Then
                    H_deltan_win_mech = Math.Max(0, n_rec - (n_rec - 0.2) * n_inf2 - 0.1)
                    ' The system-side deficit uses the infiltration rate while the system runs,
                    ' n_x * f, instead of the blended n_inf2.
                    H_deltan_win_mech_RLT = Math.Max(0, n_rec - (n_rec - 0.2) * n_x * f - 0.1)
                Else
                    H_deltan_win_mech = Math.Max(0, n_rec - n_inf2 - 0.1)
                    H_deltan_win_mech_RLT = Math.Max(0, n_rec - n_x * f - 0.1)
                End If
                ' If the deficit is no larger than supply, window air is needed only when exhaust
                ' exceeds supply plus infiltration. Example: n_Zu 0.4, n_Ab 0.4, n_x 0.175,
                ' deficit 0.3 gives 0.
                If H_deltan_win_mech_RLT <= n_Zu Then
                    If n_Ab <= (n_Zu + n_x) Then
                        delta_n_HU = 0.0
                    Else
                        delta_n_HU = n_Ab - n_Zu - n_x
                    End If
                Else
                    ' If the deficit exceeds supply, the shortfall is the deficit minus supply,
                    ' unless exhaust is larger still. Example: deficit 0.5, n_Zu 0.3, n_Ab 0.3,
                    ' n_x 0.175 gives 0.5 - 0.3 = 0.2 1/h, before weighting by t_NU / 24.
                    If n_Ab <= (H_deltan_win_mech_RLT + n_x) Then
                        delta_n_HU = H_deltan_win_mech_RLT - n_Zu
                    Else
                        delta_n_HU = n_Ab - n_Zu - n_x
                    End If
                End If

                'Anlage 21
                n_win = 0.1F + (delta_n_HU * t_NU / 24)
        End Select
        ' A Wohnungslueftung_Nr matching neither case leaves n_win at its initial 0.
        Berechnung_n_win_WB = n_win

    End Function

#End Region

#End Region ' Lüftungswäremverluste

End Class
