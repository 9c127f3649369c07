' Sorts one hot-water plant's delivered energy into renewable-energy classes and clears its error
' flags, working on the results entry Q_W(Anlagennummer) and returning the results structure.
' Berechnung_EE_Klassen first zeros every class field. It then sets the total from q_TW_Outg times
' Nutzflaeche and fills each class through code checks on the procedure, on the first generator
' and on its energy carrier. Fehler_Warmwasser_Zuruecksetzen clears five error flags, and Lg
' computes a base-10 logarithm.
Partial Public Class Class_4701_Warmwasser

#Region "Bestimmung der EE-Klasse"
    Public Function Berechnung_EE_Klassen(Warmwasser As DLL_Structure.Class_Structure.Var4701Warmwasser, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        ' These resets matter because each later branch writes only when its code matches, so a
        ' value from an earlier call would otherwise stay. The PV power field is also built with
        ' +=, so without its reset it would keep growing across calls.
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_outg = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Solarthermie = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Geothermie = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Umweltwaerme = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Abwaermeabwasser = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_FesteBiomasse = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_GasfoermigeBiomasse = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Fernwaerme = 0 'Zurücksetzen auf Null
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV = 0 'Zurücksetzen auf Null

        ' For example, q_TW_Outg 20 and Nutzflaeche 150 give 3000.
        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_outg = Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche

        ' For procedure codes outside 0 to 3, the solar share stays at the zero set above.
        Select Case Warmwasser.q_tw_g_verfahren
            Case 0, 1, 2
                If Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 <> 0 Then 'Anteil solar
                    Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Solarthermie = Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_2 * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
                Else
                    Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Solarthermie = 0 'Zurücksetzen auf Null
                End If
            Case 3
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Solarthermie = 0 'Zurücksetzen auf Null
        End Select

        Select Case Warmwasser.q_tw_g_Erzeuger_1 'Geothermie
            Case 6, 7, 80, 81, 82, 83
                ' The first generator's share minus q_TW_g_HE_1 is scaled by area. For example,
                ' (20 × 0.8 − 4) × 150 = 1800.
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Geothermie = (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_1 - Ergebnisse.Q_W(Anlagennummer).q_TW_g_HE_1) * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
                ' The generator code lists for geothermal, ambient heat and waste heat do not
                ' overlap, so at most one of these three additions runs per call. The value is
                ' added as is, without the area factor.
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_W(Anlagennummer).q_TW_P_1_a
        End Select

        Select Case Warmwasser.q_tw_g_Erzeuger_1 'Umweltwärme
            Case 8, 84, 85
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Umweltwaerme = (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_1 - Ergebnisse.Q_W(Anlagennummer).q_TW_g_HE_1) * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_W(Anlagennummer).q_TW_P_1_a
        End Select

        Select Case Warmwasser.q_tw_g_Erzeuger_1 'Abwaerme
            Case 9, 10, 11, 12, 13
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Abwaermeabwasser = (Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_1 - Ergebnisse.Q_W(Anlagennummer).q_TW_g_HE_1) * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_W(Anlagennummer).q_TW_P_1_a
        End Select

        Select Case Warmwasser.q_tw_g_Erzeuger_1 'Biomasse feste Biomasse
            Case 22, 23, 24
                ' Codes 22 to 24 count as solid biomass only with energy carrier 5; any other
                ' carrier leaves the class at zero.
                Select Case Warmwasser.q_tw_g_Energietraeger_1
                    Case 5
                        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_FesteBiomasse = Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_1 * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
                End Select
        End Select

        ' This check tests only the energy carrier and not the generator code, so it can fill its
        ' class in the same call as one of the generator-based classes above.
        Select Case Warmwasser.q_tw_g_Energietraeger_1 'Biomasse gasförmige Biomasse
            Case 12, 13, 14
                Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_GasfoermigeBiomasse = Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_1 * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
        End Select

        Select Case Warmwasser.q_tw_g_Erzeuger_1 'Fernwärme
            ' District heat is counted only when generator code 19 or 90 appears together with
            ' carrier 7 or 9.
            Case 19, 90
                Select Case Warmwasser.q_tw_g_Energietraeger_1
                    Case 7, 9
                        Ergebnisse.Q_W(Anlagennummer).EE_Klasse_Q_Fernwaerme = Ergebnisse.Q_W(Anlagennummer).q_TW_Outg * Ergebnisse.Q_W(Anlagennummer).Anteil_TW_g_1 * Ergebnisse.Q_W(Anlagennummer).Nutzflaeche
                End Select
        End Select

        Return Ergebnisse
    End Function
    ''' <summary>
    ''' If an exception occurs, a message box is shown and the function returns Ergebnisse as filled
    ''' so far.
    ''' </summary>
    Public Function Fehler_Warmwasser_Zuruecksetzen(Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Try
            Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_ce = False
            Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_d = False
            Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_s = False
            Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_g = False
            Ergebnisse.Q_W(Anlagennummer).Fehler_q_TW_g_sol = False
            Return Ergebnisse

        Catch ex As Exception

            ' After the message the function still returns, so the caller gets back the flags
            ' cleared before the failure.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

#End Region

#Region "Logarithmische Berechnung"
    Function Lg(Wert As Single)



        ' The natural logarithm divided by ln 10 gives the base-10 value, so 100 yields 2. A zero
        ' input gives negative infinity and a negative input gives NaN.
        Lg = Math.Log(Wert) / Math.Log(10)

    End Function
#End Region

End Class
