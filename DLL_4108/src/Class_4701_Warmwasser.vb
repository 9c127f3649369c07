' Computes the hot-water energy figures for one system of a residential building, either for the
' project or for the reference building, and stores them in that system's entry of the matching
' result set. Berechnung uses the flag fields to pick the input record and the result set. It
' derives the served area from the system's share of the usable area, then chains helper routines
' for the ce, d, s and g terms before combining them into final and primary energy per square
' metre and per year. Each helper takes and returns the whole result structure, so the working
' copy is reassigned after every call and written back at the end. DLL_Wohnbau, Konstante and the
' flags must be set before Berechnung is called.
Partial Public Class Class_4701_Warmwasser

    ''' <summary>
    ''' Table of energy factors indexed by carrier number; its Name_Kurz and
    ''' PE_Faktor_Erneuerbarer_Anteil are read for labels and for the HE factor.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Holds the building inputs, the project and reference hot-water records, and both result sets
    ''' that Berechnung reads and overwrites.
    ''' </summary>
    Public DLL_Wohnbau As DLL_Structure.Class_Structure.VarWohnbau
    ''' <summary>
    ''' When True, Berechnung reads and writes the reference-building result set instead of the
    ''' project result set.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' Only consulted when DLL_Strom is True; it picks which fixed amount is subtracted from
    ''' q_TW_P_1.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer
    ''' <summary>
    ''' Only matters for the reference building; when True, the project's own hot-water record is
    ''' used instead of the reference record.
    ''' </summary>
    Public DLL_Referenz_Anbau As Boolean = False
    ''' <summary>
    ''' When True, q_TW_P_1 is reduced by an amount chosen through DLL_Energieeinsparverordnung.
    ''' </summary>
    Public DLL_Strom As Boolean = False

    Sub Clear()

    End Sub

    ''' <summary>
    ''' Anlagennummer indexes both the project records and the result entries, while
    ''' Referenzanlagennummer is used only to pick the reference record when DLL_Referenz_Anbau is
    ''' False.
    ''' </summary>
    Public Sub Berechnung(Anlagennummer As Single, Referenzanlagennummer As Single)
        Dim Warmwasser_Daten As New DLL_Structure.Class_Structure.Var4701Warmwasser

        Dim Ergebnis_Temp As New DLL_Structure.Class_Structure.VarWohnbauErgebnisse

        ' The chosen result set is copied into Ergebnis_Temp, worked on, and assigned back to the
        ' same member at the end, so a call touches only one of the two result sets.
        With DLL_Wohnbau
            If DLL_Referenzgebaeude = False Then
                Ergebnis_Temp = .Ergebnisse_Projekt
                Warmwasser_Daten = .Warmwasser(Anlagennummer)
            Else
                Ergebnis_Temp = .Ergebnisse_Referenzgebaeude
                Select Case DLL_Referenz_Anbau
                    Case False
                        ' This is set on the stored reference record before it is copied into
                        ' Warmwasser_Daten, so the copy carries it; for example, ANutz 500 gives 0
                        ' and ANutz 501 gives 1.
                        If DLL_Wohnbau.ANutz > 500 Then
                            .Warmwasser_Referenzgebaeude(Referenzanlagennummer).q_tw_g_Erz_2_Art = 1
                        Else
                            .Warmwasser_Referenzgebaeude(Referenzanlagennummer).q_tw_g_Erz_2_Art = 0
                        End If
                        Warmwasser_Daten = .Warmwasser_Referenzgebaeude(Referenzanlagennummer)
                    ' This case is the reference extension. It uses the project's own
                    ' hot-water system data under the project index, not the reference index.
                    Case True
                        Warmwasser_Daten = .Warmwasser(Anlagennummer)
                End Select
            End If

            With Ergebnis_Temp.Q_W(Anlagennummer)


                ' This runs before any figure is computed, so the area and all later values are
                ' built on the structure it returns.
                Ergebnis_Temp = Fehler_Warmwasser_Zuruecksetzen(Ergebnis_Temp, Anlagennummer)

                ' q_tw_Anteil is a percentage of the usable area; for example, ANutz 200 with a
                ' share of 50 gives a served area of 100.
                .Nutzflaeche = DLL_Wohnbau.ANutz * (Warmwasser_Daten.q_tw_Anteil / 100)

                ' Any area of zero or below skips the whole calculation and zeroes the results
                ' instead, so a system with a 0 % share contributes nothing.
                If .Nutzflaeche > 0 Then

                    'q_TW
                    '--------------------------------------------------------------------------------
                    .q_TW = .q_TW_m2 * .Nutzflaeche

                    'q_TW_ce
                    '--------------------------------------------------------------------------------
                    Ergebnis_Temp = Berechnung_q_TW_ce(Warmwasser_Daten, Ergebnis_Temp, Anlagennummer)

                    'q_TW_d
                    '--------------------------------------------------------------------------------
                    Ergebnis_Temp = Berechnung_q_TW_d(Warmwasser_Daten, Ergebnis_Temp, Anlagennummer)

                    'q_TW_s 
                    '--------------------------------------------------------------------------------
                    Ergebnis_Temp = Berechnung_q_TW_s(Warmwasser_Daten, Ergebnis_Temp, Anlagennummer)

                    'q_h_TW
                    '--------------------------------------------------------------------------------
                    .q_H_TW = .q_H_TW_d + .q_H_TW_s


                    'q_TW_Outg, q_TW_Outg_HE
                    '--------------------------------------------------------------------------------
                    .q_TW_Outg = .q_TW_m2 + .q_TW_ce + .q_TW_d + .q_TW_s
                    ' The HE sum collects only the ce, d and s parts, while q_TW_Outg also
                    ' includes the base demand q_TW_m2.
                    .q_TW_Outg_HE = .q_TW_ce_HE + .q_TW_d_HE + .q_TW_s_HE

                    'q_TW_g
                    '--------------------------------------------------------------------------------
                    Ergebnis_Temp = Berechnung_q_TW_g(Warmwasser_Daten, Ergebnis_Temp, Anlagennummer)

                    'q_TW_E_1, q_TW_E_2, q_TW_E_3, q_TW_E
                    '--------------------------------------------------------------------------------
                    .q_TW_E_1 = .q_TW_Outg * .Anteil_TW_g_1 * .e_TW_g_1
                    ' Each carrier's final energy is the demand times its share times its e
                    ' factor; for example, an Outg of 20 with a share of 0.5 and e of 1.2 gives
                    ' 12.
                    .q_TW_E_2 = .q_TW_Outg * .Anteil_TW_g_2 * .e_TW_g_2
                    .q_TW_E_3 = .q_TW_Outg * .Anteil_TW_g_3 * .e_TW_g_3

                    ' The three carrier parts add up to the total final energy per square metre,
                    ' so carriers with a zero share add nothing.
                    .q_TW_E = .q_TW_E_1 + .q_TW_E_2 + .q_TW_E_3

                    'q_TW_P_1, q_TW_P_2, q_TW_P_3, q_TW_P
                    '--------------------------------------------------------------------------------
                    If DLL_Strom = False Then
                        .q_TW_P_1 = .q_TW_E_1 * .q_TW_fP_1
                    Else
                        ' With electricity, case 0 subtracts 10.9 and cases 2 and 3 subtract 8.4;
                        ' for example, 20 × 1.8 = 36 becomes 25.1 under case 0. Any other value
                        ' matches no case, so q_TW_P_1 keeps whatever the record already held.
                        Select Case DLL_Energieeinsparverordnung
                            Case 0
                                .q_TW_P_1 = (.q_TW_E_1 * .q_TW_fP_1 - 10.9)
                            Case 2, 3
                                .q_TW_P_1 = (.q_TW_E_1 * .q_TW_fP_1 - 8.4)
                        End Select
                    End If

                    .q_TW_P_2 = .q_TW_E_2 * .q_TW_fP_2
                    .q_TW_P_3 = .q_TW_E_3 * .q_TW_fP_3

                    ' The total primary energy per square metre feeds Q_p and q_TW_P_a below.
                    .q_TW_P = .q_TW_P_1 + .q_TW_P_2 + .q_TW_P_3

                    ' q_TW_HE_E, q_TW_HE_fP, q_TW_HE_P
                    '--------------------------------------------------------------------------------
                    .q_TW_HE_E = .q_TW_Outg_HE + .Anteil_TW_g_1 * .q_TW_g_HE_1 + .Anteil_TW_g_2 * .q_TW_g_HE_2 + .Anteil_TW_g_3 * .q_TW_g_HE_3

                    ' The HE part always uses the factor entry at index 10, whatever carriers the
                    ' system uses; its name is taken from the same entry further down.
                    .q_TW_HE_fP = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                    .q_TW_HE_P = .q_TW_HE_E * .q_TW_HE_fP

                    'Q_f, Q_P
                    '--------------------------------------------------------------------------------
                    .Q_f = (.q_TW_E + .q_TW_HE_E) * .Nutzflaeche
                    ' The per-square-metre values are turned into totals by multiplying by the
                    ' served area, with the HE part added to both the final and the primary
                    ' energy.
                    .Q_p = (.q_TW_P + .q_TW_HE_P) * .Nutzflaeche


                    'Anteilige Arbeitszahl je Energieträger 
                    ' Werden in kWh/a berechnet
                    '--------------------------------------------------------------------------------
                    .q_TW_E_1_a = .q_TW_E_1 * .Nutzflaeche
                    ' The _a values are the annual totals for each carrier, in kWh/a, obtained by
                    ' the same multiplication by the served area.
                    .q_TW_E_2_a = .q_TW_E_2 * .Nutzflaeche
                    .q_TW_E_3_a = .q_TW_E_3 * .Nutzflaeche

                    .q_TW_E_a = .q_TW_E * .Nutzflaeche

                    .q_TW_P_1_a = .q_TW_P_1 * .Nutzflaeche
                    .q_TW_P_2_a = .q_TW_P_2 * .Nutzflaeche
                    .q_TW_P_3_a = .q_TW_P_3 * .Nutzflaeche

                    .q_TW_P_a = .q_TW_P * .Nutzflaeche

                    .q_TW_HE_E_a = .q_TW_HE_E * .Nutzflaeche
                    .q_TW_HE_P_a = .q_TW_HE_P * .Nutzflaeche

                    'Bestimmung der Primärenergiequelle
                    '-----------------------------------------------------------------------------
                    If Warmwasser_Daten.q_tw_g_verfahren <> 3 Then
                        ' If the method is not 3, the carrier labels come from the
                        ' q_tw_g_Energietraeger fields. A label is only filled when that carrier
                        ' has positive final energy; otherwise it is left empty.
                        If .q_TW_E_1 > 0 Then
                            .q_TW_fP_Name_1 = Konstante.Primaerenergiefaktor(Warmwasser_Daten.q_tw_g_Energietraeger_1).Name_Kurz
                        Else
                            .q_TW_fP_Name_1 = ""
                        End If

                        If .q_TW_E_2 > 0 Then
                            .q_TW_fP_Name_2 = Konstante.Primaerenergiefaktor(Warmwasser_Daten.q_tw_g_Energietraeger_2).Name_Kurz
                        Else
                            .q_TW_fP_Name_2 = ""
                        End If

                        If .q_TW_E_3 > 0 Then
                            .q_TW_fP_Name_3 = Konstante.Primaerenergiefaktor(Warmwasser_Daten.q_tw_g_Energietraeger_3).Name_Kurz
                        Else
                            .q_TW_fP_Name_3 = ""
                        End If
                        '-----------------------------------------------------------------------------
                        .q_TW_fP_Name_HE = Konstante.Primaerenergiefaktor(10).Name_Kurz
                    Else
                        ' For method 3 the labels come from the q_tw_g_Hersteller_Energietraeger
                        ' fields instead, under the same positive-energy rule.
                        If .q_TW_E_1 > 0 Then
                            .q_TW_fP_Name_1 = Konstante.Primaerenergiefaktor(Warmwasser_Daten.q_tw_g_Hersteller_Energietraeger_1).Name_Kurz
                        Else
                            .q_TW_fP_Name_1 = ""
                        End If

                        If .q_TW_E_2 > 0 Then
                            .q_TW_fP_Name_2 = Konstante.Primaerenergiefaktor(Warmwasser_Daten.q_tw_g_Hersteller_Energietraeger_2).Name_Kurz
                        Else
                            .q_TW_fP_Name_2 = ""
                        End If

                        If .q_TW_E_3 > 0 Then
                            .q_TW_fP_Name_3 = Konstante.Primaerenergiefaktor(Warmwasser_Daten.q_tw_g_Hersteller_Energietraeger_3).Name_Kurz
                        Else
                            .q_TW_fP_Name_3 = ""
                        End If
                        '-----------------------------------------------------------------------------
                        .q_TW_fP_Name_HE = Konstante.Primaerenergiefaktor(10).Name_Kurz
                    End If
                Else
                    ' Every computed field is cleared so that values from an earlier run cannot
                    ' remain; Nutzflaeche and q_TW_m2 are not reset here.
                    .q_TW = 0
                    .q_TW_ce = 0
                    .q_TW_ce_HE = 0
                    .q_TW_d = 0
                    .q_TW_d_HE = 0
                    .q_TW_s = 0
                    .q_TW_s_HE = 0
                    .Anteil_TW_g_1 = 0
                    .Anteil_TW_g_2 = 0
                    .Anteil_TW_g_3 = 0
                    .e_TW_g_1 = 0
                    .e_TW_g_2 = 0
                    .e_TW_g_3 = 0
                    .q_TW_g_HE_1 = 0
                    .q_TW_g_HE_2 = 0
                    .q_TW_g_HE_3 = 0
                    .q_TW_fP_1 = 0
                    .q_TW_fP_2 = 0
                    .q_TW_fP_3 = 0
                    .q_TW_HE_fP = 0
                    .q_TW_Outg = 0
                    .q_TW_Outg_HE = 0
                    .q_TW_E = 0
                    .q_TW_E_1 = 0
                    .q_TW_E_2 = 0
                    .q_TW_E_3 = 0
                    .q_TW_P = 0
                    .q_TW_P_1 = 0
                    .q_TW_P_2 = 0
                    .q_TW_P_3 = 0
                    .q_TW_HE_E = 0
                    .q_TW_HE_P = 0
                    .q_TW_fP_Name_1 = ""
                    .q_TW_fP_Name_2 = ""
                    .q_TW_fP_Name_3 = ""
                    .q_TW_fP_Name_HE = ""
                    .q_TW_E_a = 0
                    .q_TW_E_1_a = 0
                    .q_TW_E_2_a = 0
                    .q_TW_E_3_a = 0
                    .q_TW_P_a = 0
                    .q_TW_P_1_a = 0
                    .q_TW_P_2_a = 0
                    .q_TW_P_3_a = 0
                    .q_TW_HE_E_a = 0
                    .q_TW_HE_P_a = 0
                    .q_H_TW_d = 0
                    .q_H_TW_s = 0
                    .q_H_TW = 0
                    .Q_f = 0
                    .Q_p = 0
                End If
                'Energiebezugsflächenverteilung
                '--------------------------------------------------------------------------------
                Ergebnis_Temp = Berechnung_EE_Klassen(Warmwasser_Daten, Ergebnis_Temp, Anlagennummer)
            End With

            ' The same flag that picked the result set at the start decides where the finished
            ' copy, including the area-distribution step, is stored.
            If DLL_Referenzgebaeude = False Then
                .Ergebnisse_Projekt = Ergebnis_Temp
            Else
                .Ergebnisse_Referenzgebaeude = Ergebnis_Temp
            End If
        End With
    End Sub

    ''' <summary>
    ''' The ce terms for the given system are set to zero and the structure is returned, so
    ''' Berechnung adds nothing for ce to q_TW_Outg and q_TW_Outg_HE.
    ''' </summary>
    Public Function Berechnung_q_TW_ce(Warmwasser As DLL_Structure.Class_Structure.Var4701Warmwasser, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse

        Try

            With Ergebnisse.Q_W(Anlagennummer)

                ' Both the regular and the HE ce parts are zeroed, so the two sums in Berechnung
                ' stay consistent.
                .q_TW_ce = 0
                .q_TW_ce_HE = 0

                Return Ergebnisse
            End With

        Catch ex As Exception

        End Try
    End Function

End Class
