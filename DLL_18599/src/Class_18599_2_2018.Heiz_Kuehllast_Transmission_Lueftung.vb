' Computes a zone's design heating load and its July and September peak cooling loads, plus the
' transmission and ventilation coefficients and air change rates those loads are built from.
' Transmission coefficients are sums over the component arrays DLL_Bauteil, DLL_Bauteil_Fenster
' and DLL_Bauteil_Sohle, filtered by Zone_Bauteillage and switched between actual and reference
' values by DLL_Referenzgebaeude. Ventilation coefficients multiply an air change rate by the
' zone's Lueftungsvolumen and 0.34, with the rate taken from the residential or non-residential
' path according to DLL_Wohnbau and DLL_Vorbemessung. Berechnung_Q_h_max combines these
' coefficients with the heating setpoint and the January outdoor temperature, while
' Berechnung_Q_c_max works on monthly source, sink and mechanical ventilation results handed in by
' the caller. The methods read shared instance state (DLL_Zone, the component arrays and their
' counts, the building flags) and assign only locals and their own return values.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018
#Region "Variablen"


#End Region

#Region "Berechnungen"
    ''' <summary>
    ''' Returns one heating load value built on the January outdoor temperature alone: each
    ''' coefficient is multiplied by the difference between the normal-profile heating setpoint and
    ''' that temperature, and the products are summed. Example: setpoint 20, January temperature 0
    ''' and H_T_D 100 give 100 * 20 = 2000 for the first term. Transmission uses the Fx variants
    ''' except for H_T_UWB, and Nutzung is only passed on to the helpers.
    ''' </summary>
    Public Function Berechnung_Q_h_max(ByVal Nutzung As VarNutzung) As Single
        'Berechnung der mittleren Transmissionswärmeströme
        Dim H_T_D As Single = Berechnung_H_T_D_Fx(Nutzung)
        Dim H_T_UWB As Single = Berechnung_H_T_UWB(Nutzung)
        Dim H_T_iu As Single = Berechnung_H_T_iu_Fx(Nutzung)
        ' Berechnung_H_T_z_Fx returns 0 for every input, so the H_T_z term below adds nothing.
        Dim H_T_z As Single = Berechnung_H_T_z_Fx(Nutzung)
        Dim H_T_s As Single = Berechnung_H_T_s_Fx(Nutzung)

        'Berechnung der mittleren Lüftungswärmeströme
        Dim H_V_inf As Single = Berechnung_H_V_inf(Nutzung)
        Dim H_V_win As Single = Berechnung_H_V_win(Nutzung)
        Dim H_V_mech As VarH_V_mech

        'Berechnung der Heizlast
        'Heizlast für ein Monat

        Dim Temp_zu_beheizender_Raum As Single

        Dim Summe_Heizlast_je_monat As Single


        ' The setpoint always comes from the normal profile, whatever Nutzung is passed.
        Temp_zu_beheizender_Raum = Me.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung

        ' Fixed at 21 and used only as the temperature toward which the mechanical supply air is
        ' raised in the January term.
        Dim theta_1 As Single = 21


        Summe_Heizlast_je_monat = 0

        Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + (H_T_D) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

        Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + (H_T_UWB) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

        Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + (H_T_iu) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

        Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + (H_T_z) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

        Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + (H_T_s) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

        ' For non-residential zones H_V_mech is computed, but the returned sum holds only the five
        ' transmission terms; no infiltration, window or mechanical term is added on this path.
        If (DLL_Wohnbau = False) Then

            H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)

        Else
            H_V_mech = Berechnung_H_V_mech_WB(Nutzung)

            ' Case 0 and Case Is > 0 add the same halved infiltration and window terms, and only a
            ' positive number adds the mechanical term. A negative Wohnungslueftung_Nr matches
            ' neither case, so no ventilation term is added.
            Select Case Me.DLL_Zone.Wohnungslueftung_Nr
                Case 0

                    ' Infiltration and window ventilation enter at half weight. Example: H_V_inf
                    ' 30 and a 20 K difference add 0.5 * 30 * 20 = 300.
                    Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + 0.5 * (H_V_inf) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + 0.5 * (H_V_win) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

                Case Is > 0

                    Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + 0.5 * (H_V_inf) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + 0.5 * (H_V_win) * (Temp_zu_beheizender_Raum - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar)

                    ' Only a positive January coefficient adds the mechanical term; zero or
                    ' negative values leave the sum unchanged.
                    If H_V_mech.H_V_mech_v.Januar > 0 Then
                        ' The supply air is taken as the outdoor temperature raised by the
                        ' fraction n_exch_mth of the gap up to theta_1. Example: outdoor 0 and
                        ' n_exch_mth 0.6 give supply 0.6 * 21 = 12.6; with setpoint 20 and a
                        ' January coefficient of 50 this adds 50 * 7.4 = 370.
                        Summe_Heizlast_je_monat = Summe_Heizlast_je_monat + (H_V_mech.H_V_mech_v.Januar) * (Temp_zu_beheizender_Raum - ((Me.Konstante.Strahlungsintensitaet.Temperatur.Januar + DLL_Zone.Wohnungslueftung.n_exch_mth * (theta_1 - Me.Konstante.Strahlungsintensitaet.Temperatur.Januar))))
                    End If

            End Select

        End If

        Return Summe_Heizlast_je_monat
    End Function

    ''' <summary>
    ''' Derives peak cooling loads for July and September from the caller's monthly source, sink and
    ''' mechanical ventilation results, together with the zone's Bauart_Wert, Nettoflaeche and time
    ''' constant. The other months of the returned value are not assigned here. Any exception raised
    ''' inside the Try is swallowed, and the result is returned as far as it had been filled.
    ''' </summary>
    Public Function Berechnung_Q_c_max(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal Q_V_mech As VarErgebnisse) As VarErgebnisse

        Dim Q_c_max As VarErgebnisse
        Dim Zeitkonstante As Single
        Dim Bauart_Wert As Single
        Dim Nettoflaeche As Single
        Dim Q_h_mech As Single
        Dim Nutzungsdauer As Single


        Try
            ' The time constant comes from Berechnung_Zeitkonstante_2 and feeds only the inertia
            ' factor below.
            Zeitkonstante = Berechnung_Zeitkonstante_2(Nutzung)
            Bauart_Wert = Me.DLL_Zone.Bauart_Wert
            Nettoflaeche = Me.DLL_Zone.Nettoflaeche
            ' Any Nutzung other than Nutz or WE leaves Nutzungsdauer at 0, and so do zero operating
            ' hours. 12 / 0 then gives a non-finite Single rather than an exception, so the Catch
            ' does not see it and both months come out non-finite.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Operating hours are derived by Berechnung_Nutzungsdauer from the RLT start
                    ' and end times of the normal or WE profile.
                    Nutzungsdauer = Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                Case VarNutzung.WE
                    Nutzungsdauer = Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                Case Else

            End Select
            ' Fixing Q_h_mech at 2 makes the Bauart_Wert * Nettoflaeche / 60 * (Q_h_mech - 2) term
            ' zero in both months.
            Q_h_mech = 2

            ' Inertia factor: a time constant of 120 h gives 1 + 0.3 * e^-1 ≈ 1.11. It approaches
            ' 1.3 for a time constant near 0 and 1 for very long ones.
            ' Operating-hours term: exactly 12 h gives zero, fewer hours raise the load and more
            ' hours lower it. Example: Bauart_Wert 50, Nettoflaeche 100 and 10 h give 50 * 100 /
            ' 40 * (12 / 10 - 1) = 25.

            ' Source minus sink is scaled by 0.8 and the inertia factor, and the correction terms
            ' described above are added. July and September use identical coefficients. Example:
            ' source 1000, sink 400 and factor 1.11 give 0.8 * 600 * 1.11 ≈ 533 before
            ' corrections.
            Q_c_max.Juli = 0.8 * (Q_source.Juli - Q_sink.Juli) * (1 + 0.3 * Math.Exp(-(Zeitkonstante / 120))) - Bauart_Wert * (Nettoflaeche) / (60) * (Q_h_mech - 2) + Bauart_Wert * (Nettoflaeche) / (40) * ((12 / Nutzungsdauer) - 1)
            ' The mechanical ventilation result is subtracted after the correction terms. Example:
            ' 533 before corrections, a correction of 25 and Q_V_mech 100 give 533 + 25 - 100 =
            ' 458.
            Q_c_max.Juli = Q_c_max.Juli - Q_V_mech.Juli
            Q_c_max.September = 0.8 * (Q_source.September - Q_sink.September) * (1 + 0.3 * Math.Exp(-(Zeitkonstante / 120))) - Bauart_Wert * (Nettoflaeche) / (60) * (Q_h_mech - 2) + Bauart_Wert * (Nettoflaeche) / (40) * ((12 / Nutzungsdauer) - 1)
            Q_c_max.September = Q_c_max.September - Q_V_mech.September

        Catch ex As Exception

        End Try

        Return Q_c_max
    End Function

#Region "Transmissionswärmeströme"
    ''' <summary>
    ''' Sums UA over every opaque component and every window whose Zone_Bauteillage is 1, using
    ''' UA_Referenz for the reference building. Both loops include their upper bound, so each array
    ''' is read from index 0 through Anzahl_Bauteil or Anzahl_Bauteil_Fenster. Nutzung does not
    ''' affect the result. Example: walls at 40 and 25 plus a window at 15 give 80.
    ''' </summary>
    Public Function Berechnung_H_T_D(ByVal Nutzung As VarNutzung) As Single

        Dim H_T_D As Single

        H_T_D = 0
        ' Iterator is a Single stepped by 1 from 0, and each value it takes is converted to an
        ' integer array index.
        Dim Iterator As Single

        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            For Iterator = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                    H_T_D = H_T_D + DLL_Bauteil(Iterator).UA
                End If
            Next Iterator

            For Iterator = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                    H_T_D = H_T_D + DLL_Bauteil_Fenster(Iterator).UA
                End If
            Next Iterator
        Else
            ' This branch is reached only when DLL_Referenzgebaeude is True, so Case True always
            ' runs here.
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    For Iterator = 0 To Anzahl_Bauteil
                        If DLL_Bauteil(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                            H_T_D = H_T_D + DLL_Bauteil(Iterator).UA_Referenz
                        End If
                    Next Iterator

                    'Fenster
                    For Iterator = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                            H_T_D = H_T_D + DLL_Bauteil_Fenster(Iterator).UA_Referenz
                        End If
                    Next Iterator
            End Select
        End If

        Berechnung_H_T_D = H_T_D
    End Function


    ''' <summary>
    ''' Uses the same selection as Berechnung_H_T_D but sums FXUA or FXUA_Referenz; this is the
    ''' variant Berechnung_Q_h_max uses.
    ''' </summary>
    Public Function Berechnung_H_T_D_Fx(ByVal Nutzung As VarNutzung) As Single
        Dim H_T_D As Single

        H_T_D = 0

        Dim Iterator As Single

        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            For Iterator = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                    H_T_D = H_T_D + DLL_Bauteil(Iterator).FXUA
                End If
            Next Iterator

            For Iterator = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                    H_T_D = H_T_D + DLL_Bauteil_Fenster(Iterator).FXUA
                End If
            Next Iterator
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    For Iterator = 0 To Anzahl_Bauteil
                        If DLL_Bauteil(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                            H_T_D = H_T_D + DLL_Bauteil(Iterator).FXUA_Referenz
                        End If
                    Next Iterator

                    'Fenster
                    For Iterator = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 1 Then 'gegen Außenluft
                            H_T_D = H_T_D + DLL_Bauteil_Fenster(Iterator).FXUA_Referenz
                        End If
                    Next Iterator
            End Select
        End If

        Berechnung_H_T_D_Fx = H_T_D
    End Function

    ''' <summary>
    ''' Sums the UWB field (UWB_Referenz for the reference building) over five groups: components
    ''' and windows with Zone_Bauteillage 1, components and windows with Zone_Bauteillage 3, and
    ''' slabs with Zone_Bauteillage 1. The groups differ in array or Lage value, so no element is
    ''' added twice here. Lage 1 components also feed Berechnung_H_T_D, there through their UA
    ''' fields.
    ''' </summary>
    Public Function Berechnung_H_T_UWB(ByVal Nutzung As VarNutzung) As Single
        Dim H_T_UWB As Single
        Dim Iterator As Single


        H_T_UWB = 0

        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            ' Wand
            For Iterator = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Iterator).Zone_Bauteillage = 1 Then 'gegen Unbeheiztes Gebäudeteil
                    H_T_UWB = H_T_UWB + DLL_Bauteil(Iterator).UWB
                End If
            Next Iterator

            'Fenster
            For Iterator = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 1 Then 'gegen Unbeheiztes Gebäudeteil 
                    H_T_UWB = H_T_UWB + DLL_Bauteil_Fenster(Iterator).UWB
                End If
            Next Iterator

            ' Dach
            For Iterator = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Iterator).Zone_Bauteillage = 3 Then 'gegen Dachraum
                    H_T_UWB = H_T_UWB + DLL_Bauteil(Iterator).UWB
                End If
            Next Iterator

            'Fenster
            For Iterator = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 3 Then ''gegen Dachraum
                    H_T_UWB = H_T_UWB + DLL_Bauteil_Fenster(Iterator).UWB
                End If
            Next Iterator

            'Boden
            For Iterator = 0 To Anzahl_Bauteil_Sohle
                ' Slabs count only with Zone_Bauteillage 1, the same selection Berechnung_H_T_s
                ' uses.
                If DLL_Bauteil_Sohle(Iterator).Zone_Bauteillage = 1 Then 'gegen Erdreich
                    H_T_UWB = H_T_UWB + DLL_Bauteil_Sohle(Iterator).UWB
                End If
            Next Iterator
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    ' Wand
                    For Iterator = 0 To Anzahl_Bauteil
                        If DLL_Bauteil(Iterator).Zone_Bauteillage = 1 Then 'gegen Unbeheiztes Gebäudeteil
                            H_T_UWB = H_T_UWB + DLL_Bauteil(Iterator).UWB_Referenz
                        End If
                    Next Iterator

                    'Fenster
                    For Iterator = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 1 Then 'gegen Unbeheiztes Gebäudeteil 
                            H_T_UWB = H_T_UWB + DLL_Bauteil_Fenster(Iterator).UWB_Referenz
                        End If
                    Next Iterator

                    ' Dach
                    For Iterator = 0 To Anzahl_Bauteil
                        If DLL_Bauteil(Iterator).Zone_Bauteillage = 3 Then 'gegen Dachraum
                            H_T_UWB = H_T_UWB + DLL_Bauteil(Iterator).UWB_Referenz
                        End If
                    Next Iterator

                    'Fenster
                    For Iterator = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 3 Then ''gegen Dachraum
                            H_T_UWB = H_T_UWB + DLL_Bauteil_Fenster(Iterator).UWB_Referenz
                        End If
                    Next Iterator

                    'Boden
                    For Iterator = 0 To Anzahl_Bauteil_Sohle
                        If DLL_Bauteil_Sohle(Iterator).Zone_Bauteillage = 1 Then 'gegen Erdreich
                            H_T_UWB = H_T_UWB + DLL_Bauteil_Sohle(Iterator).UWB_Referenz
                        End If
                    Next Iterator
            End Select
        End If

        Berechnung_H_T_UWB = H_T_UWB
    End Function

    ''' <summary>
    ''' Sums UA (or UA_Referenz) over components and windows with Zone_Bauteillage 3; slabs are not
    ''' included.
    ''' </summary>
    Public Function Berechnung_H_T_iu(ByVal Nutzung As VarNutzung) As Single
        Dim H_T_iu As Single
        Dim Iterator As Single


        H_T_iu = 0

        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            For Iterator = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                    H_T_iu = H_T_iu + DLL_Bauteil(Iterator).UA
                End If
            Next Iterator

            For Iterator = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                    H_T_iu = H_T_iu + DLL_Bauteil_Fenster(Iterator).UA
                End If
            Next Iterator
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    For Iterator = 0 To Anzahl_Bauteil
                        If DLL_Bauteil(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                            H_T_iu = H_T_iu + DLL_Bauteil(Iterator).UA_Referenz
                        End If
                    Next Iterator

                    For Iterator = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                            H_T_iu = H_T_iu + DLL_Bauteil_Fenster(Iterator).UA_Referenz
                        End If
                    Next Iterator
            End Select
        End If


        Berechnung_H_T_iu = H_T_iu
    End Function

    ''' <summary>
    ''' FXUA variant of Berechnung_H_T_iu, used by Berechnung_Q_h_max.
    ''' </summary>
    Public Function Berechnung_H_T_iu_Fx(ByVal Nutzung As VarNutzung) As Single
        Dim H_T_iu As Single
        Dim Iterator As Single


        H_T_iu = 0
        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            For Iterator = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                    H_T_iu = H_T_iu + DLL_Bauteil(Iterator).FXUA
                End If
            Next Iterator

            For Iterator = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                    H_T_iu = H_T_iu + DLL_Bauteil_Fenster(Iterator).FXUA
                End If
            Next Iterator
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    For Iterator = 0 To Anzahl_Bauteil
                        If DLL_Bauteil(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                            H_T_iu = H_T_iu + DLL_Bauteil(Iterator).FXUA_Referenz
                        End If
                    Next Iterator

                    For Iterator = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(Iterator).Zone_Bauteillage = 3 Then 'Dachraum
                            H_T_iu = H_T_iu + DLL_Bauteil_Fenster(Iterator).FXUA_Referenz
                        End If
                    Next Iterator
            End Select
        End If


        Berechnung_H_T_iu_Fx = H_T_iu
    End Function

    ''' <summary>
    ''' Sums UA (or UA_Referenz) over DLL_Bauteil_Sohle entries with Zone_Bauteillage 1, from index
    ''' 0 through Anzahl_Bauteil_Sohle.
    ''' </summary>
    Public Function Berechnung_H_T_s(ByVal Nutzung As VarNutzung) As Single
        Dim H_T_s As Single

        Dim Iterator As Single

        H_T_s = 0

        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            For Iterator = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Iterator).Zone_Bauteillage = 1 Then
                    H_T_s = H_T_s + DLL_Bauteil_Sohle(Iterator).UA
                End If
            Next Iterator
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    For Iterator = 0 To Anzahl_Bauteil_Sohle
                        If DLL_Bauteil_Sohle(Iterator).Zone_Bauteillage = 1 Then
                            H_T_s = H_T_s + DLL_Bauteil_Sohle(Iterator).UA_Referenz
                        End If
                    Next Iterator
            End Select
        End If


        Berechnung_H_T_s = H_T_s
    End Function

    ''' <summary>
    ''' FXUA variant of Berechnung_H_T_s, used by Berechnung_Q_h_max.
    ''' </summary>
    Public Function Berechnung_H_T_s_Fx(ByVal Nutzung As VarNutzung) As Single
        Dim H_T_s As Single
        Dim Iterator As Single

        H_T_s = 0
        If Me.DLL_Referenzgebaeude = False Then 'Bezugsgebäude
            For Iterator = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Iterator).Zone_Bauteillage = 1 Then
                    H_T_s = H_T_s + DLL_Bauteil_Sohle(Iterator).FXUA
                End If
            Next Iterator
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    For Iterator = 0 To Anzahl_Bauteil_Sohle
                        If DLL_Bauteil_Sohle(Iterator).Zone_Bauteillage = 1 Then
                            H_T_s = H_T_s + DLL_Bauteil_Sohle(Iterator).FXUA_Referenz
                        End If
                    Next Iterator
            End Select
        End If

        Berechnung_H_T_s_Fx = H_T_s
    End Function

    ''' <summary>
    ''' Returns 0 for every input, so summing H_T_z contributes nothing.
    ''' </summary>
    Public Function Berechnung_H_T_z(ByVal Nutzung As VarNutzung) As Single


        Berechnung_H_T_z = 0
    End Function

    ''' <summary>
    ''' The Fx variant likewise returns 0 whatever Nutzung is.
    ''' </summary>
    Public Function Berechnung_H_T_z_Fx(ByVal Nutzung As VarNutzung) As Single

        Berechnung_H_T_z_Fx = 0
    End Function

#End Region

#Region "Lüftungswärmeströme"
    ''' <summary>
    ''' Turns the infiltration air change rate into a coefficient: rate times Lueftungsvolumen times
    ''' 0.34, the volumetric heat capacity of air in Wh/(m³·K). Example: rate 0.245 and volume 500
    ''' give 0.245 * 500 * 0.34 ≈ 41.7. Fensterlueftung_Art 0 and 1 use this product, while 2 and
    ''' any other value leave the return at 0.
    ''' </summary>
    Public Function Berechnung_H_V_inf(ByVal Nutzung As VarNutzung) As Single
        Dim Luftwechselzahl As Single
        Luftwechselzahl = 0
        If (DLL_Wohnbau = False) Then
            ' The non-residential rate is requested with Typ_Null False, so the operating-hour
            ' correction can apply.
            Luftwechselzahl = Berechnung_n_inf_NWB(Nutzung, False)
        Else
            Select Case Me.DLL_Wohnbau

                Case True
                    Luftwechselzahl = Berechnung_n_inf_WB(Nutzung)
            End Select
        End If

        Select Case Me.DLL_Zone.Fensterlueftung_Art

            Case 0, 1
                Berechnung_H_V_inf = Luftwechselzahl * (Me.DLL_Zone.Lueftungsvolumen) * (0.34)
            Case 2
                Berechnung_H_V_inf = 0
        End Select


    End Function
    ''' <summary>
    ''' Builds twelve monthly infiltration coefficients from two values stored on the zone and
    ''' chosen by Nutzung. A month whose Vorbemessung_Heizperiode_fuer_Lueftung flag is True gets
    ''' the H_V_inf value, and any other month gets the Vorbemessung value. A Nutzung other than
    ''' Nutz or WE leaves both at 0, so every month is 0.
    ''' </summary>
    Public Function Berechnung_H_V_inf_Monatswerte(ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim Summe_H_V_inf_Norm As Single
        Dim Summe_H_V_inf_Vorbem As Single


        Select Case Nutzung
            Case VarNutzung.Nutz
                Summe_H_V_inf_Norm = Me.DLL_Zone.H_V_inf_Normal
                Summe_H_V_inf_Vorbem = Me.DLL_Zone.Vorbemessung_H_V_inf_Normal
            Case VarNutzung.WE
                Summe_H_V_inf_Norm = Me.DLL_Zone.H_V_inf_WE
                Summe_H_V_inf_Vorbem = Me.DLL_Zone.Vorbemessung_H_V_inf_WE
            Case Else

        End Select

        ' Each month below repeats this test independently; no month depends on another.
        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
            Berechnung_H_V_inf_Monatswerte.Januar = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Januar = Summe_H_V_inf_Vorbem
        End If

        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
            Berechnung_H_V_inf_Monatswerte.Februar = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Februar = Summe_H_V_inf_Vorbem
        End If

        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
            Berechnung_H_V_inf_Monatswerte.Maerz = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Maerz = Summe_H_V_inf_Vorbem
        End If

        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
            Berechnung_H_V_inf_Monatswerte.April = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.April = Summe_H_V_inf_Vorbem
        End If


        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
            Berechnung_H_V_inf_Monatswerte.Mai = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Mai = Summe_H_V_inf_Vorbem
        End If

        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
            Berechnung_H_V_inf_Monatswerte.Juni = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Juni = Summe_H_V_inf_Vorbem
        End If

        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
            Berechnung_H_V_inf_Monatswerte.Juli = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Juli = Summe_H_V_inf_Vorbem
        End If


        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
            Berechnung_H_V_inf_Monatswerte.August = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.August = Summe_H_V_inf_Vorbem
        End If


        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
            Berechnung_H_V_inf_Monatswerte.September = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.September = Summe_H_V_inf_Vorbem
        End If

        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
            Berechnung_H_V_inf_Monatswerte.Oktober = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Oktober = Summe_H_V_inf_Vorbem
        End If


        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
            Berechnung_H_V_inf_Monatswerte.November = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.November = Summe_H_V_inf_Vorbem
        End If


        If Me.DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
            Berechnung_H_V_inf_Monatswerte.Dezember = Summe_H_V_inf_Norm
        Else
            Berechnung_H_V_inf_Monatswerte.Dezember = Summe_H_V_inf_Vorbem
        End If


    End Function

    ''' <summary>
    ''' Residential infiltration air change rate: tightness value times 0.07 times the outdoor-air
    ''' inlet factor, reduced for unbalanced supply and exhaust during the WLA operating hours.
    ''' Berechnung_H_V_inf calls it when DLL_Wohnbau is True.
    ''' </summary>
    Public Function Berechnung_n_inf_WB(ByVal Nutzung As VarNutzung) As Single
        Dim Einstufung_der_Dichtheit As Single

        Dim UberstroemOeffnungsbeiwert As Single
        Dim UberstroemBeiwert As Single
        Dim Schornsteinhoehe As Single
        Dim Aussenluftdurchlaesse As Single
        Dim Betriebszeit As Single
        Dim n_exch_reg_uncorr As Single
        Dim Corr_factor As Single
        Dim n_exch_ZUL As Single
        Dim n_exch_ABL As Single
        Dim n_exch_Unb As Single

        n_exch_Unb = 0
        UberstroemOeffnungsbeiwert = 0
        UberstroemBeiwert = 0.07
        Schornsteinhoehe = 15
        Aussenluftdurchlaesse = 0

        If (DLL_Referenzgebaeude = False) Then 'Bezugsgebäude
            ' For the reference building the tightness value is 2 when Wohnungslueftung_Nr is 0
            ' and 1 when it is positive; a negative number leaves it at 0.
            Einstufung_der_Dichtheit = DLL_Zone.Einstufung_der_Dichtheit_Wert
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    Select Case Me.DLL_Zone.Wohnungslueftung_Nr
                        Case 0
                            Einstufung_der_Dichtheit = 2
                        Case Is > 0
                            Einstufung_der_Dichtheit = 1
                    End Select
            End Select
        End If

        Select Case Me.DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                ' Without inlets the factor is (E + 1.5) / E, capped at 16. Example: E 2 gives 3.5
                ' / 2 = 1.75, and E 1 gives 2.5. An E of 0 gives a Single infinity, which the cap
                ' turns into 16. Any Aussenluftdurchlaesse_vorhanden other than 0 or 1 keeps the
                ' factor, and so the rate, at 0.
                Aussenluftdurchlaesse = Math.Min(16, (Einstufung_der_Dichtheit + 1.5) / Einstufung_der_Dichtheit)
            Case 1
                Aussenluftdurchlaesse = 1
        End Select

        If DLL_Vorbemessung = False Then
            Select Case Me.DLL_Zone.Wohnungslueftung_Nr
                Case 0
                    ' Example: E 2 and factor 1.75 give 2 * 0.07 * 1.75 = 0.245.
                    n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse
                Case Is > 0

                    Select Case Nutzung

                        Case VarNutzung.Nutz
                            Betriebszeit = Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                        Case VarNutzung.WE
                            Betriebszeit = Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                        Case Else

                    End Select

                    n_exch_ZUL = Berechnung_n_ZUL_WB()
                    n_exch_ABL = Berechnung_n_ABL_WB()
                    ' Balanced supply and exhaust leave the factor at 1, so the formula below
                    ' reduces to the uncorrected rate.
                    If n_exch_ZUL = n_exch_ABL Then
                        Corr_factor = 1
                    Else
                        ' The imbalance is squared, so its sign does not matter, and the factor
                        ' lies between 0 and 1. Example: E 1, inlet factor 1 and ABL - ZUL = 0.1
                        ' give 1 / (1 + 214.3 * 0.01) ≈ 0.318.
                        Corr_factor = 1 / (1 + (Schornsteinhoehe / UberstroemBeiwert) * (((n_exch_ABL - n_exch_ZUL) / (Einstufung_der_Dichtheit * Aussenluftdurchlaesse)) ^ 2))
                    End If
                    ' The correction is weighted by the share of the day the system runs. Example:
                    ' factor 0.318 and 12 h give 0.07 * (1 - 0.682 * 0.5) ≈ 0.046, and 24 h gives
                    ' ≈ 0.022. 0 h, which is also what a Nutzung other than Nutz or WE yields,
                    ' gives the uncorrected 0.07.
                    n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse * (1 + (Corr_factor - 1) * (Betriebszeit / (24)))

            End Select

        Else

            ' With DLL_Vorbemessung True the uncorrected rate is used whatever ventilation the
            ' zone has.
            n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse

        End If

        Berechnung_n_inf_WB = n_exch_reg_uncorr


    End Function

    ''' <summary>
    ''' Non-residential counterpart of Berechnung_n_inf_WB. The reference tightness and the
    ''' correction branch follow Luftaufbereitung_Nr instead of Wohnungslueftung_Nr, the hours come
    ''' from the RLT times, and the supply and exhaust rates depend on Nutzung. Typ_Null True skips
    ''' the correction and returns the uncorrected rate, as DLL_Vorbemessung True does.
    ''' </summary>
    Public Function Berechnung_n_inf_NWB(ByVal Nutzung As VarNutzung, ByVal Typ_Null As Boolean) As Single
        Dim Einstufung_der_Dichtheit As Single

        Dim UberstroemOeffnungsbeiwert As Single
        Dim UberstroemBeiwert As Single
        Dim Schornsteinhoehe As Single
        Dim Aussenluftdurchlaesse As Single
        Dim Betriebszeit As Single
        Dim n_exch_reg_uncorr As Single
        Dim Corr_factor As Single
        Dim n_exch_ZUL As Single
        Dim n_exch_ABL As Single


        UberstroemOeffnungsbeiwert = 0
        UberstroemBeiwert = 0.07
        Schornsteinhoehe = 15


        If Not Me.DLL_Referenzgebaeude Then 'Bezugsgebäude
            Einstufung_der_Dichtheit = Me.DLL_Zone.Einstufung_der_Dichtheit_Wert
        Else
            Select Case Me.DLL_Referenzgebaeude
                Case True
                    Select Case Me.DLL_Zone.Luftaufbereitung_Nr
                        Case 0
                            Einstufung_der_Dichtheit = 2
                        Case Is > 0
                            Einstufung_der_Dichtheit = 1
                    End Select
            End Select
        End If

        Select Case Me.DLL_Zone.Aussenluftdurchlaesse_vorhanden
            Case 0
                ' Same capped inlet factor as the residential path; for example, E 2 gives 1.75.
                Aussenluftdurchlaesse = Math.Min(16, (Einstufung_der_Dichtheit + 1.5) / (Einstufung_der_Dichtheit))
            Case 1
                Aussenluftdurchlaesse = 1
        End Select

        If DLL_Vorbemessung = False Then
            If Typ_Null = False Then
                Select Case Me.DLL_Zone.Luftaufbereitung_Nr
                    Case 0
                        n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse
                    Case Is > 0

                        Select Case Nutzung

                            Case VarNutzung.Nutz

                                Betriebszeit = Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                            Case VarNutzung.WE

                                Betriebszeit = Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                            Case Else

                        End Select

                        ' Rates come from Berechnung_n_ZUL_NWB and Berechnung_n_ABL_NWB for the
                        ' same Nutzung; equal values skip the correction.
                        n_exch_ZUL = Berechnung_n_ZUL_NWB(Nutzung)
                        n_exch_ABL = Berechnung_n_ABL_NWB(Nutzung)
                        If n_exch_ZUL = n_exch_ABL Then
                            Corr_factor = 1
                        Else
                            Corr_factor = 1 / (1 + (Schornsteinhoehe / (UberstroemBeiwert)) * (((n_exch_ABL - n_exch_ZUL) / (Einstufung_der_Dichtheit * Aussenluftdurchlaesse)) ^ 2))
                        End If
                        n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse * (1 + (Corr_factor - 1) * (Betriebszeit / (24)))

                End Select
            Else
                n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse
            End If

        Else

            n_exch_reg_uncorr = Einstufung_der_Dichtheit * UberstroemBeiwert * Aussenluftdurchlaesse

        End If


        Berechnung_n_inf_NWB = n_exch_reg_uncorr
    End Function

    ''' <summary>
    ''' Window ventilation coefficient: the rate from Berechnung_n_win_NWB or Berechnung_n_win_WB,
    ''' chosen by DLL_Wohnbau, times Lueftungsvolumen and 0.34. Only Fensterlueftung_Art 0 yields a
    ''' value, so 1 gives 0 here, unlike in Berechnung_H_V_inf.
    ''' </summary>
    Public Function Berechnung_H_V_win(ByVal Nutzung As VarNutzung) As Single
        Dim Luftwechselzahl As Single
        Luftwechselzahl = 0
        If (DLL_Wohnbau = False) Then
            Luftwechselzahl = Berechnung_n_win_NWB(Nutzung)
        Else
            Select Case Me.DLL_Wohnbau

                Case True
                    Luftwechselzahl = Berechnung_n_win_WB(Nutzung)
            End Select
        End If

        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case 0
                Berechnung_H_V_win = Luftwechselzahl * (Me.DLL_Zone.Lueftungsvolumen) * (0.34)
            Case Else
                Berechnung_H_V_win = 0
        End Select

    End Function
    ''' <summary>
    ''' Uses a fixed rate of 0.1 instead of a computed one, with the same Fensterlueftung_Art 0
    ''' rule. Example: volume 500 gives 0.1 * 500 * 0.34 = 17. Nutzung does not affect the result.
    ''' </summary>
    Public Function Berechnung_H_V_win_Kuehl(ByVal Nutzung As VarNutzung) As Single
        Dim Luftwechselzahl As Single
        Luftwechselzahl = 0.1

        Select Case Me.DLL_Zone.Fensterlueftung_Art
            Case 0
                Berechnung_H_V_win_Kuehl = Luftwechselzahl * (Me.DLL_Zone.Lueftungsvolumen) * (0.34)
            Case Else
                Berechnung_H_V_win_Kuehl = 0
        End Select
    End Function
#End Region

#End Region

End Class
