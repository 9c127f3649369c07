' Computes the heating part of a residential energy balance for one heating system, per square
' metre of that system's share of the usable area. It adds the emission, distribution and storage
' losses to the net demand, splits the result across up to three generators, and derives final,
' primary and auxiliary energy before scaling them to absolute values. Berechnung chooses the
' input set and the result set from DLL_Wohnbau according to the reference-building flags. It then
' passes the results through the helper steps in a fixed order and writes the result set back to
' the same slot. Each helper takes the result set and returns it, and every call assigns it back
' before the next step reads it. Berechnung_q_h_ce fills the emission loss either from fixed table
' values or from manufacturer inputs.
Option Strict Off
Option Explicit On
Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Imports System.Math

Partial Public Class Class_4701_Heizung


    ''' <summary>
    ''' Factor table indexed by energy-carrier number; Berechnung reads entry 10, the one marked
    ''' Strom further down, for auxiliary energy and the short carrier names of the generators.
    ''' </summary>
    Public Konstante As Class_Structure.VarKonstante
    ''' <summary>
    ''' Holds the usable area, the heating inputs per system and the project and reference result
    ''' sets; Berechnung copies one result set out and assigns it back after all steps.
    ''' </summary>
    Public DLL_Wohnbau As Class_Structure.VarWohnbau
    ''' <summary>
    ''' When True, Berechnung reads and writes Ergebnisse_Referenzgebaeude instead of
    ''' Ergebnisse_Projekt.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' Consulted only when DLL_Referenzgebaeude is True: then True takes the heating inputs from
    ''' the project's Heizung list instead of Heizung_Referenzgebaeude, while the results still go
    ''' to the reference set.
    ''' </summary>
    Public DLL_Referenz_Anbau As Boolean = False
    Public DLL_Anlagennummer As Integer
    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Anlagennummer selects the heating input and the Q_H, Q_W and Q_V entries; used as an index,
    ''' the Single is converted to Integer by rounding under Option Strict Off.
    ''' </summary>
    Public Sub Berechnung(Anlagennummer As Single)
        Dim Ergebnisse As New Class_Structure.VarWohnbauErgebnisse
        ReDim Ergebnisse.Q_H(200)
        Dim Heizung As Class_Structure.Var4701Heizung
        With DLL_Wohnbau
            If DLL_Referenzgebaeude = False Then
                Ergebnisse = .Ergebnisse_Projekt
                Heizung = .Heizung(Anlagennummer)
            Else
                Ergebnisse = .Ergebnisse_Referenzgebaeude
                If DLL_Referenz_Anbau = False Then
                    Heizung = .Heizung_Referenzgebaeude(Anlagennummer)
                Else
                    If DLL_Referenz_Anbau = True Then
                        Heizung = .Heizung(Anlagennummer)
                    End If
                End If
            End If
        End With

        With Ergebnisse.Q_H(Anlagennummer)
            ' Runs first, before the area and any loss are computed for this system.
            Ergebnisse = Fehler_Heizung_Zuruecksetzen(Ergebnisse, Anlagennummer)
            ' Area served by this system: q_h_Anteil is a percentage of ANutz, e.g. 150 m² at 40
            ' gives 60 m². A share of 0 leads to the zeroing branch below.
            .Nutzflaeche = DLL_Wohnbau.ANutz * (Heizung.q_h_Anteil / 100)

            ' All values up to the Else are per square metre; only the _a fields and Q_f/Q_p are
            ' multiplied by the area.
            If .Nutzflaeche > 0 Then
                'H
                Ergebnisse = Berechnung_q_h_ce(Heizung, Ergebnisse, Anlagennummer)
                ' Emission, distribution and storage losses must all be filled before q_H_Outg
                ' sums them on the next lines.
                Ergebnisse = Berechnung_q_h_d(Heizung, Ergebnisse, Anlagennummer)
                Ergebnisse = Berechnung_q_h_s(Heizung, Ergebnisse, Anlagennummer)
                ' Generator output: net demand Q_h_m2 minus q_H_TW from Q_W and q_H_L from Q_V of
                ' the same system, plus the three losses. Q_W and Q_V for this index must
                ' therefore already be computed. E.g. 80 − 5 − 10 + 1.1 + 3 + 0 = 69.1.
                .q_H_Outg = (Ergebnisse.Q_h_m2 - Ergebnisse.Q_W(Anlagennummer).q_H_TW - Ergebnisse.Q_V(Anlagennummer).q_H_L) + .q_H_ce + .q_H_d + .q_H_s


                .q_H_Outg_HE = .q_H_ce_HE + .q_H_d_HE + .q_H_s_HE
                ' Must run after q_H_Outg is set and before the Anteil, e, fP and q_H_g_HE fields
                ' are read below.
                Ergebnisse = Berechnung_q_h_g(Heizung, Ergebnisse, Anlagennummer)
                'H
                .q_H_E_1 = .q_H_Outg * .Anteil_H_g_1 * .e_H_g_1
                .q_H_E_2 = .q_H_Outg * .Anteil_H_g_2 * .e_H_g_2
                .q_H_E_3 = .q_H_Outg * .Anteil_H_g_3 * .e_H_g_3
                ' q_H_E sums the three generator terms q_H_Outg × Anteil × e, e.g. 69.1 × 0.7 ×
                ' 1.2 = 58.04 for generator 1; a generator with share 0 adds nothing.
                .q_H_E = .q_H_E_1 + .q_H_E_2 + .q_H_E_3

                'P
                .q_H_P_1 = .q_H_E_1 * .q_H_fP_1
                .q_H_P_2 = .q_H_E_2 * .q_H_fP_2
                .q_H_P_3 = .q_H_E_3 * .q_H_fP_3
                ' Each generator's final energy is weighted with its own factor q_H_fP_i before
                ' summing, so generators with different carriers are valued separately.
                .q_H_P = .q_H_P_1 + .q_H_P_2 + .q_H_P_3

                'Hilfsenergie (HE)
                .q_H_HE_E = .q_H_Outg_HE + .Anteil_H_g_1 * .q_H_g_HE_1 + .Anteil_H_g_2 * .q_H_g_HE_2 + .Anteil_H_g_3 * .q_H_g_HE_3
                ' Auxiliary energy is the ce, d and s auxiliary sum plus each generator's
                ' auxiliary value weighted by its share. It is valued with entry 10 of the factor
                ' table.
                .q_H_HE_fP = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                .q_H_HE_P = .q_H_HE_E * .q_H_HE_fP

                'Summen
                .Q_f = (.q_H_E + .q_H_HE_E) * .Nutzflaeche
                ' Totals add heating and auxiliary energy and multiply by the area, e.g. (58.04 +
                ' 2) × 60 = 3602.4.
                .Q_p = (.q_H_P + .q_H_HE_P) * .Nutzflaeche

                'Absolutwerte
                .q_H_E_1_a = .q_H_E_1 * .Nutzflaeche
                ' The _a fields repeat each per-square-metre value multiplied by Nutzflaeche.
                .q_H_E_2_a = .q_H_E_2 * .Nutzflaeche
                .q_H_E_3_a = .q_H_E_3 * .Nutzflaeche
                .q_H_E_a = .q_H_E * .Nutzflaeche

                .q_H_P_1_a = .q_H_P_1 * .Nutzflaeche
                .q_H_P_2_a = .q_H_P_2 * .Nutzflaeche
                .q_H_P_3_a = .q_H_P_3 * .Nutzflaeche
                .q_H_P_a = .q_H_P * .Nutzflaeche

                .q_H_HE_E_a = .q_H_HE_E * .Nutzflaeche
                .q_H_HE_P_a = .q_H_HE_P * .Nutzflaeche

                ' Method 3 takes carrier numbers from the manufacturer inputs, any other method
                ' from the standard carrier fields. In both cases a name is set only for a
                ' generator with positive final energy and is left empty otherwise.
                If Heizung.q_h_g_verfahren <> 3 Then
                    'Übergabe der Energieträgerstrings aus der Konstantentabelle
                    If (.q_H_E_1 > 0) Then
                        .q_H_fP_Name_1 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Energietraeger_1).Name_Kurz
                    Else
                        .q_H_fP_Name_1 = ""
                    End If
                    If (.q_H_E_2 > 0) Then
                        .q_H_fP_Name_2 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Energietraeger_2).Name_Kurz
                    Else
                        .q_H_fP_Name_2 = ""
                    End If
                    If (.q_H_E_3 > 0) Then
                        .q_H_fP_Name_3 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Energietraeger_3).Name_Kurz
                    Else
                        .q_H_fP_Name_3 = ""
                    End If

                    .q_H_fP_Name_HE = Konstante.Primaerenergiefaktor(10).Name_Kurz 'Strom
                Else
                    If (.q_H_E_1 > 0) Then
                        .q_H_fP_Name_1 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Hersteller_Energietraeger_1).Name_Kurz
                    Else
                        .q_H_fP_Name_1 = ""
                    End If
                    If (.q_H_E_2 > 0) Then
                        .q_H_fP_Name_2 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Hersteller_Energietraeger_2).Name_Kurz
                    Else
                        .q_H_fP_Name_2 = ""
                    End If
                    If (.q_H_E_3 > 0) Then
                        .q_H_fP_Name_3 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Hersteller_Energietraeger_3).Name_Kurz
                    Else
                        .q_H_fP_Name_3 = ""
                    End If

                    .q_H_fP_Name_HE = Konstante.Primaerenergiefaktor(10).Name_Kurz 'Strom
                End If
            Else
                'H
                .q_H_ce = 0
                ' Without area for this system, the loss, generator, energy, name and total fields
                ' are reset to 0 or empty, so values from an earlier run of the same system do not
                ' remain; Nutzflaeche keeps its computed value.
                .q_H_ce_HE = 0
                .q_H_d = 0
                .q_H_d_HE = 0
                .q_H_s = 0
                .q_H_s_HE = 0
                .Anteil_H_g_1 = 0
                .Anteil_H_g_2 = 0
                .Anteil_H_g_3 = 0
                .e_H_g_1 = 0
                .e_H_g_2 = 0
                .e_H_g_3 = 0

                .q_H_g_HE_1 = 0
                .q_H_g_HE_2 = 0
                .q_H_g_HE_3 = 0

                .q_H_Outg = 0
                .q_H_Outg_HE = 0

                .q_H_E = 0
                .q_H_E_1 = 0
                .q_H_E_2 = 0
                .q_H_E_3 = 0
                .q_H_fP_1 = 0
                .q_H_fP_2 = 0
                .q_H_fP_3 = 0
                .q_H_P = 0
                .q_H_P_1 = 0
                .q_H_P_2 = 0
                .q_H_P_3 = 0

                .q_H_HE_E = 0
                .q_H_HE_fP = 0
                .q_H_HE_P = 0


                .q_H_fP_Name_1 = ""
                .q_H_fP_Name_2 = ""
                .q_H_fP_Name_3 = ""
                .q_H_fP_Name_HE = ""

                .q_H_E_a = 0
                .q_H_E_1_a = 0
                .q_H_E_2_a = 0
                .q_H_E_3_a = 0
                .q_H_P_a = 0
                .q_H_P_1_a = 0
                .q_H_P_2_a = 0
                .q_H_P_3_a = 0
                .q_H_HE_E_a = 0
                .q_H_HE_P_a = 0

                .Q_f = 0
                .Q_p = 0
            End If

        End With
        ' Runs in both branches, after this system's heating values are final.
        Ergebnisse = Berechnung_EE_Klassen(Heizung, Ergebnisse, Anlagennummer)

        With DLL_Wohnbau
            If DLL_Referenzgebaeude = False Then
                ' Written back to the slot it was read from, chosen by the same flag.
                .Ergebnisse_Projekt = Ergebnisse
            Else
                .Ergebnisse_Referenzgebaeude = Ergebnisse

            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets q_H_ce and q_H_ce_HE for one system. Methods 0–2 use a fixed table chosen by
    ''' Uebergabesystem, Anordnung and Regelung, and method 3 copies manufacturer values.
    ''' Combinations that are not listed, and methods outside 0–3, leave both fields as they came
    ''' in.
    ''' </summary>
    Public Function Berechnung_q_h_ce(Heizung As Class_Structure.Var4701Heizung, Ergebnisse As Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As Class_Structure.VarWohnbauErgebnisse

        Try
            Select Case Heizung.q_h_ce_verfahren
                Case 0, 1, 2
                    ' Each Uebergabesystem accepts its own range of Regelung codes: 0–3 for system
                    ' 0, 4–7 for 1 and 8–9 for 2; system 3 ignores Regelung and Anordnung.
                    Select Case Heizung.q_h_ce_Uebergabesystem
                        Case 0
                            ' Anordnung 1 gives higher losses than 0 for the same control code,
                            ' e.g. Regelung 1 gives 2.2 instead of 1.1.
                            Select Case Heizung.q_h_ce_Anordnung
                                Case 0
                                    Select Case Heizung.q_h_ce_Regelung
                                        Case 0
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 3.3
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 1
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 1.1
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 2
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 0.7
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 3
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 0.4
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                    End Select
                                    ' A fan overrides the auxiliary value with 0.5 after the table
                                    ' set it to 0; it is applied even when no Regelung case
                                    ' matched.
                                    If Heizung.q_h_ce_Ventilator Then
                                        Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0.5
                                    End If
                                Case 1
                                    Select Case Heizung.q_h_ce_Regelung
                                        Case 0
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 4.4
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 1
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 2.2
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 2
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 1.8
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 3
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 1.5
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                    End Select
                                    If Heizung.q_h_ce_Ventilator Then
                                        Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0.5
                                    End If
                            End Select

                        Case 1
                            Select Case Heizung.q_h_ce_Regelung
                                Case 4
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce = 3.3
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                Case 5
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce = 1.1
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                Case 6
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce = 0.7
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                Case 7
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce = 0.4
                                    Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                            End Select
                            If Heizung.q_h_ce_Ventilator Then
                                Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0.5
                            End If

                        Case 2
                            Select Case Heizung.q_h_ce_Anordnung
                                Case 0
                                    Select Case Heizung.q_h_ce_Regelung
                                        Case 8
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 4.4
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 9
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 0.7
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                    End Select
                                Case 1
                                    Select Case Heizung.q_h_ce_Regelung
                                        Case 8
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 5.5
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                        Case 9
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 1.8
                                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                                    End Select
                            End Select

                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_H_ce = 9.6
                            Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = 0
                    End Select
                    ' Method 2 adds 3 for Uebergabesystem 0 when the distribution's
                    ' Systemtemperatur is 0, e.g. Anordnung 0 with Regelung 1 gives 1.1 + 3 = 4.1.
                    ' Because this runs after the table, it also adds to the incoming value when
                    ' no table entry matched.
                    If Heizung.q_h_ce_verfahren = 2 Then
                        If Heizung.q_h_ce_Uebergabesystem = 0 Then
                            If Heizung.q_h_d_Systemtemperatur = 0 Then
                                Ergebnisse.Q_H(Anlagennummer).q_H_ce += 3
                            End If
                        End If
                    End If
                ' Method 3 takes both values unchanged from the manufacturer inputs, with no fan
                ' or temperature adjustment.
                Case 3
                    Ergebnisse.Q_H(Anlagennummer).q_H_ce = Heizung.q_h_ce_Hersteller_Verlust
                    Ergebnisse.Q_H(Anlagennummer).q_H_ce_HE = Heizung.q_h_ce_Hersteller_Hilfsenergie

            End Select
            ' Returning Ergebnisse lets Berechnung assign the updated set before the distribution
            ' step reads it.
            Berechnung_q_h_ce = Ergebnisse
        Catch ex As Exception
            ' On an exception a message box is shown and the caller receives Ergebnisse as filled
            ' up to that point.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Berechnung_q_h_ce = Ergebnisse
        End Try
    End Function


End Class
