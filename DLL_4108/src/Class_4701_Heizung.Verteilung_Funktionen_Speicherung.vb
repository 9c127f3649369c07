' Supplies heat-loss inputs and results for heating distribution and storage. The q_h_d functions
' are stateless lookups: each maps an option index, and for some also a floor area, to one number,
' or returns a fixed constant. Berechnung_q_h_s fills the storage-loss fields of the
' Ergebnisse.Q_H entry picked by Anlagennummer from the Heizung settings, then returns Ergebnisse.
' Its second method uses a detail value wherever that value's check flag is set. Otherwise it
' calls one of the three helper formulas at the end, which repeat the formulas written inline in
' the first method.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_4701_Heizung

#Region "Deklaration aller Variablen"

#End Region

#Region "Berechnung von q_h_d"

#Region "Berechnung q_h_d_P_Pumpe"

    ''' <summary>
    ''' Without an As clause the result is an Object holding a Single. Any Systemtemperatur other
    ''' than 0 to 3 returns 0. For example, case 0 with Nutzflaeche 200 gives 41 + 9.2 = 50.2.
    ''' </summary>
    Public Function Berechnung_q_h_d_P_Pumpe(ByVal Systemtemperatur As Integer, ByVal Nutzflaeche As Single)

        ' Ergebnis starts at 0 and is returned unchanged when no Case matches, which is how
        ' out-of-range indexes yield 0 in every lookup below.
        Dim Ergebnis As Single

        Select Case Systemtemperatur
            Case 0
                Ergebnis = 41 + 0.046 * Nutzflaeche
            Case 1
                Ergebnis = 44 + 0.059 * Nutzflaeche
            Case 2
                Ergebnis = 45 + 0.085 * Nutzflaeche
            Case 3
                Ergebnis = 80 + 0.15 * Nutzflaeche
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_z_Pumpe"

    ''' <summary>
    ''' Sets the function's own name instead of using Return, so the Object result holds the Integer
    ''' 24 rather than a Single.
    ''' </summary>
    Public Function Berechnung_q_h_d_z_Pumpe()

        Berechnung_q_h_d_z_Pumpe = 24

    End Function

#End Region

#Region "Berechnung q_h_d_Laenge_LV"

    ''' <summary>
    ''' Area-dependent lookup for index 0 or 1, with any other index giving 0. With Nutzflaeche 200,
    ''' case 0 gives 28.5 + 10 = 38.5 and case 1 gives 27.5 + 5 = 32.5.
    ''' </summary>
    Public Function Berechnung_q_h_d_Laenge_LV(ByVal Verteilungsstraenge As Integer, ByVal Nutzflaeche As Single)

        Dim Ergebnis As Single

        Select Case Verteilungsstraenge
            Case 0
                Ergebnis = 28.5 + 0.05 * Nutzflaeche
            Case 1
                Ergebnis = 27.5 + 0.025 * Nutzflaeche
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_Laenge_LS"

    ''' <summary>
    ''' Both valid indexes use the same factor, so 200 gives 15 for either. Only an index outside 0
    ''' and 1 changes the result, which then drops to 0.
    ''' </summary>
    Public Function Berechnung_q_h_d_Laenge_LS(ByVal Verteilungsstraenge As Integer, ByVal Nutzflaeche As Single)

        Dim Ergebnis As Single

        Select Case Verteilungsstraenge
            Case 0
                Ergebnis = 0.075 * Nutzflaeche
            Case 1
                Ergebnis = 0.075 * Nutzflaeche
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_Laenge_LA"

    ''' <summary>
    ''' As with the LS length, both indexes share one factor, so Nutzflaeche 200 gives 110 and an
    ''' unknown index gives 0.
    ''' </summary>
    Public Function Berechnung_q_h_d_Laenge_LA(ByVal Verteilungsstraenge As Integer, ByVal Nutzflaeche As Single)

        Dim Ergebnis As Single

        Select Case Verteilungsstraenge
            Case 0
                Ergebnis = 0.55 * Nutzflaeche
            Case 1
                Ergebnis = 0.55 * Nutzflaeche
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_UWert_LV"

    ''' <summary>
    ''' Index 0 yields 0.2 and index 1 yields 0.255, which is also the fixed value of the LS and LA
    ''' variants below.
    ''' </summary>
    Public Function Berechnung_q_h_d_UWert_LV(ByVal Verteilung As Integer)

        Dim Ergebnis As Single

        Select Case Verteilung
            Case 0
                Ergebnis = 0.2
            Case 1
                Ergebnis = 0.255
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_Temp_LV"

    ''' <summary>
    ''' The pair 13 and 20 matches the q_h_s_Temp values that Berechnung_q_h_s assigns for
    ''' Aufstellung 0 and 1.
    ''' </summary>
    Public Function Berechnung_q_h_d_Temp_LV(ByVal Verteilung As Integer)

        Dim Ergebnis As Single

        Select Case Verteilung
            Case 0
                Ergebnis = 13
            Case 1
                Ergebnis = 20
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_Verlust_LV"

    ''' <summary>
    ''' The pair 1 and 0.15 matches the q_h_s_fa factors that Berechnung_q_h_s assigns for
    ''' Aufstellung 0 and 1.
    ''' </summary>
    Public Function Berechnung_q_h_d_Verlust_LV(ByVal Verteilung As Integer)

        Dim Ergebnis As Single

        Select Case Verteilung
            Case 0
                Ergebnis = 1
            Case 1
                Ergebnis = 0.15
        End Select

        Return Ergebnis

    End Function

#End Region

#Region "Berechnung q_h_d_UWert_LS"

    ''' <summary>
    ''' Constant with no inputs. The literal is a Double, so the Object result holds a Double rather
    ''' than a Single like the indexed lookups.
    ''' </summary>
    Public Function Berechnung_q_h_d_UWert_LS()

        Berechnung_q_h_d_UWert_LS = 0.255

    End Function

#End Region

#Region "Berechnung q_h_d_Temp_LS"

    Public Function Berechnung_q_h_d_Temp_LS()

        Berechnung_q_h_d_Temp_LS = 20

    End Function

#End Region

#Region "Berechnung q_h_d_Verlust_LS"

    Public Function Berechnung_q_h_d_Verlust_LS()

        Berechnung_q_h_d_Verlust_LS = 0.15

    End Function

#End Region

#Region "Berechnung q_h_d_UWert_LA"

    Public Function Berechnung_q_h_d_UWert_LA()

        Berechnung_q_h_d_UWert_LA = 0.255

    End Function

#End Region

#Region "Berechnung q_h_d_Temp_LA"

    Public Function Berechnung_q_h_d_Temp_LA()

        Berechnung_q_h_d_Temp_LA = 20

    End Function

#End Region

#Region "Berechnung q_h_d_Verlust_LA"

    Public Function Berechnung_q_h_d_Verlust_LA()

        ' Unlike the LS loss constant of 0.15, the LA loss is 0.1, while the LA U-value and
        ' temperature equal the LS ones.
        Berechnung_q_h_d_Verlust_LA = 0.1

    End Function

#End Region

#End Region

#Region "Allgemeine Funktionen q_h_s"

#Region "Berechnung q_h_s"

    ''' <summary>
    ''' Writes only the fields of Ergebnisse.Q_H(Anlagennummer) and returns Ergebnisse. An unmatched
    ''' q_h_s_verfahren leaves q_H_s and q_H_s_HE as they were.
    ''' </summary>
    Public Function Berechnung_q_h_s(ByVal Heizung As Var4701Heizung, ByVal Ergebnisse As VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As VarWohnbauErgebnisse
        ' The area is read before the Try, so an exception from this lookup reaches the caller
        ' instead of the message box below.
        Dim Wohnflaeche As Single = Ergebnisse.Q_H(Anlagennummer).Nutzflaeche

        Try

            '*********************************************************************************************************
            '* Berechnung Wärmespeicher                                                                              *
            '*********************************************************************************************************

            Select Case Heizung.q_h_s_verfahren
                Case 0
                    '*********************************************************************************************************
                    '* SIA - Verfahren                                                                                       *
                    '*********************************************************************************************************

                    If Heizung.q_h_s_kein_Speicher = True Then

                        ' Standard formulas. With Wohnflaeche 100 the volume is 4 * 100^0.7 ≈
                        ' 100.5, then q_B_S ≈ 0.5 + 0.25 * 100.5^0.4 ≈ 2.08, and Nennleistung is
                        ' 40 + 3 = 43.
                        Ergebnisse.Q_H(Anlagennummer).q_h_s_Volumen_Hauptspeicher = 4 * Wohnflaeche ^ 0.7
                        ' Depends on the volume stored on the previous line, so these two
                        ' assignments must stay in this order.
                        Ergebnisse.Q_H(Anlagennummer).q_h_s_q_B_S = 0.5 + 0.25 * Ergebnisse.Q_H(Anlagennummer).q_h_s_Volumen_Hauptspeicher ^ 0.4
                        Ergebnisse.Q_H(Anlagennummer).q_h_s_Nennleistung = 40 + 0.03 * Wohnflaeche

                        ' An Aufstellung other than 0 or 1 assigns nothing, and the loss formula
                        ' then uses whatever q_h_s_Temp and q_h_s_fa the entry already holds.
                        Select Case Heizung.q_h_s_Aufstellung
                            Case 0
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp = 13
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_fa = 1

                            Case 1
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp = 20
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_fa = 0.15

                        End Select

                        ' Same rule as above: a Systemtemperatur outside 0 and 1 keeps the entry's
                        ' earlier q_h_s_Temp_Rohr.
                        Select Case Heizung.q_h_s_Systemtemperatur
                            Case 0
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp_Rohr = 38

                            Case 1
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp_Rohr = 26
                        End Select

                        ' Pump running time scales with Konstante.Dauer_Heizperiode_4701_10,
                        ' called D here. With q_h_s_Pufferspeicher True the time is 0, which later
                        ' zeroes q_H_s_HE.
                        Select Case Heizung.q_h_s_Pufferspeicher
                            Case False
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_z_Pumpe = 7.92 * Konstante.Dauer_Heizperiode_4701_10

                            Case True
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_z_Pumpe = 0
                        End Select

                        ' Loss per area from the temperature difference over 45, fa, D and q_B_S.
                        ' With the values above, Aufstellung 1 (20, 0.15) and Rohr 38: 1.2 * 0.4 *
                        ' 0.15 * D * 2.08 / 100 ≈ 0.0015 * D.
                        Ergebnisse.Q_H(Anlagennummer).q_H_s = 1.2 * ((Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp) / 45) * Ergebnisse.Q_H(Anlagennummer).q_h_s_fa * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_s_q_B_S / Wohnflaeche

                        ' Applied after the base loss is stored, so for q_h_g_Erzeuger_1 of 26, 27
                        ' or 28 the result becomes 2.6 times the value just computed.
                        Select Case Heizung.q_h_g_Erzeuger_1
                            Case 26, 27, 28
                                Ergebnisse.Q_H(Anlagennummer).q_H_s = Ergebnisse.Q_H(Anlagennummer).q_H_s * 2.6
                        End Select

                        ' Auxiliary energy per area, where the 1000 scales Nennleistung down. With
                        ' 43 and z = 7.92 * D over area 100, this gives 43 * 7.92 * D / 100000 ≈
                        ' 0.0034 * D.
                        Ergebnisse.Q_H(Anlagennummer).q_H_s_HE = Ergebnisse.Q_H(Anlagennummer).q_h_s_Nennleistung * Ergebnisse.Q_H(Anlagennummer).q_h_s_z_Pumpe / (1000 * Wohnflaeche)

                    Else

                        ' With q_h_s_kein_Speicher False, both results are zero and none of the
                        ' intermediate fields is touched.
                        Ergebnisse.Q_H(Anlagennummer).q_H_s = 0
                        Ergebnisse.Q_H(Anlagennummer).q_H_s_HE = 0

                    End If


                ' Repeats the standard chain with the same steps in the same order. Only volume,
                ' q_B_S and Nennleistung may come from detail inputs instead of formulas.
                Case 1
                    '*********************************************************************************************************
                    '* Bessere Werte als Standard                                                                            *
                    '*********************************************************************************************************

                    If Heizung.q_h_s_kein_Speicher = True Then

                        ' definiert
                        '*********************************************************************************************************
                        '*Berechnung Speicherinhalt Hauptteil                                                                    *
                        '*********************************************************************************************************
                        If Heizung.q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil = True Then

                            ' A detail volume set here also feeds the q_B_S formula below whenever
                            ' the loss itself has no detail value.
                            Ergebnisse.Q_H(Anlagennummer).q_h_s_Volumen_Hauptspeicher = Heizung.q_h_s_Detailwert_Speicherinhalt_Hauptteil

                        Else

                            'Formel:Berechnung_q_h_s_Speicherinhalt_Hauptteil
                            Ergebnisse.Q_H(Anlagennummer).q_h_s_Volumen_Hauptspeicher = Berechnung_q_h_s_Speicherinhalt_Hauptteil(Wohnflaeche)

                        End If

                        ' definiert
                        '*********************************************************************************************************
                        '*Berechnung Bereitschaftswärmeverlust                                                                    *
                        '*********************************************************************************************************
                        If Heizung.q_h_s_Detailwert_Check_Bereitschaftswaermeverlust = True Then

                            Ergebnisse.Q_H(Anlagennummer).q_h_s_q_B_S = Heizung.q_h_s_Detailwert_Bereitschaftswaermeverlust

                        Else
                            'Formel:Berechnung_q_h_s_Bereitschaftswaermverlust
                            Ergebnisse.Q_H(Anlagennummer).q_h_s_q_B_S = Berechnung_q_h_s_Bereitschaftswaermeverlust(Ergebnisse.Q_H(Anlagennummer).q_h_s_Volumen_Hauptspeicher)

                        End If

                        ' definiert
                        '*********************************************************************************************************
                        '*Berechnung Nennleistungsaufnahme                                                                        *
                        '*********************************************************************************************************
                        If Heizung.q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = True Then

                            Ergebnisse.Q_H(Anlagennummer).q_h_s_Nennleistung = Heizung.q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe

                        Else

                            'Formel:Berechnung_q_h_s_Nennleistungsaufnahme
                            Ergebnisse.Q_H(Anlagennummer).q_h_s_Nennleistung = Berechnung_q_h_s_Nennleistungsaufnahme(Wohnflaeche)

                        End If

                        Select Case Heizung.q_h_s_Aufstellung
                            Case 0
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp = 13
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_fa = 1

                            Case 1
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp = 20
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_fa = 0.15

                        End Select

                        Select Case Heizung.q_h_s_Systemtemperatur
                            Case 0
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp_Rohr = 38

                            Case 1
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp_Rohr = 26
                        End Select

                        Select Case Heizung.q_h_s_Pufferspeicher
                            Case False
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_z_Pumpe = 7.92 * Konstante.Dauer_Heizperiode_4701_10

                            Case True
                                Ergebnisse.Q_H(Anlagennummer).q_h_s_z_Pumpe = 0
                        End Select

                        ' Uses the same loss formula and Erzeuger factor as the standard method,
                        ' so edits to one copy need the same edit in the other.
                        Ergebnisse.Q_H(Anlagennummer).q_H_s = 1.2 * ((Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_s_Temp) / 45) * Ergebnisse.Q_H(Anlagennummer).q_h_s_fa * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_s_q_B_S / Wohnflaeche

                        Select Case Heizung.q_h_g_Erzeuger_1
                            Case 26, 27, 28
                                Ergebnisse.Q_H(Anlagennummer).q_H_s = Ergebnisse.Q_H(Anlagennummer).q_H_s * 2.6
                        End Select

                        Ergebnisse.Q_H(Anlagennummer).q_H_s_HE = Ergebnisse.Q_H(Anlagennummer).q_h_s_Nennleistung * Ergebnisse.Q_H(Anlagennummer).q_h_s_z_Pumpe / (1000 * Wohnflaeche)
                    Else

                        Ergebnisse.Q_H(Anlagennummer).q_H_s = 0
                        Ergebnisse.Q_H(Anlagennummer).q_H_s_HE = 0

                    End If

                ' This method stores zero loss and zero auxiliary energy without reading any other
                ' input.
                Case 2

                    Ergebnisse.Q_H(Anlagennummer).q_H_s = 0
                    Ergebnisse.Q_H(Anlagennummer).q_H_s_HE = 0

                Case 3

                    ' Manufacturer values are copied as given, without division by area or the
                    ' Erzeuger factor.
                    Ergebnisse.Q_H(Anlagennummer).q_H_s = Heizung.q_h_s_Hersteller_Verlust
                    Ergebnisse.Q_H(Anlagennummer).q_H_s_HE = Heizung.q_h_s_Hersteller_Hilfsenergie

            End Select

            Return Ergebnisse

        Catch ex As Exception
            ' After the message the caller gets Ergebnisse as filled so far.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try

    End Function

#End Region

#Region "Berechnung q_h_s_Speicherinhalt_Hauptteil"

    ''' <summary>
    ''' Matches the inline volume of the standard method: Nutzflaeche 100 gives about 100.5. The
    ''' result is an Object holding a Double.
    ''' </summary>
    Function Berechnung_q_h_s_Speicherinhalt_Hauptteil(ByVal Nutzflaeche As Single)

        Berechnung_q_h_s_Speicherinhalt_Hauptteil = 4 * Nutzflaeche ^ 0.7

    End Function

#End Region

#Region "Berechnung q_h_s_Bereitschaftswaermeverlust"

    Function Berechnung_q_h_s_Bereitschaftswaermeverlust(ByVal Volumen_Hauptspeicher As Single)

        ' Grows sublinearly with volume: 100.5 gives about 2.08, and a volume of 0 gives 0.5.
        Berechnung_q_h_s_Bereitschaftswaermeverlust = 0.5 + 0.25 * Volumen_Hauptspeicher ^ 0.4

    End Function

#End Region

#Region "Berechnung q_h_s_Nennleistungsaufnahme"

    Function Berechnung_q_h_s_Nennleistungsaufnahme(ByVal Nutzflaeche As Single)

        ' Linear in area: 100 gives 43 and 0 gives 40.
        Berechnung_q_h_s_Nennleistungsaufnahme = 40 + 0.03 * Nutzflaeche

    End Function

#End Region

#End Region

End Class
