Imports DLL_Structure.Class_Structure

Partial Public Class Class_4701_Warmwasser

    ''' <summary>
    ''' Generation step (g) of hot-water system Anlagennummer: coverage shares, expenditure figures
    ''' e_TW_g, auxiliary energy q_TW_g_HE and primary energy factors of generators 1 to 3. The
    ''' solar generator 2 runs through Berechnung_q_TW_g_sol, the electric booster 3 (code 1)
    ''' covers q_tw_g_Erz_3_Detailwert_Deckungsanteil with expenditure 1, generator 1 the rest.
    ''' Procedure 3 takes the Hersteller values. A generator code without a standard value sets
    ''' Fehler_q_TW_g.
    ''' </summary>
    Function Berechnung_q_TW_g(ByVal Warmwasser As Var4701Warmwasser, ByVal Ergebnisse As VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As VarWohnbauErgebnisse
        With Ergebnisse.Q_W(Anlagennummer)
            If Warmwasser.q_tw_g_verfahren = 3 Then
                .Anteil_TW_g_1 = Warmwasser.q_tw_g_Hersteller_Deckungsgrad_1
                .Anteil_TW_g_2 = Warmwasser.q_tw_g_Hersteller_Deckungsgrad_2
                .Anteil_TW_g_3 = Warmwasser.q_tw_g_Hersteller_Deckungsgrad_3
                .e_TW_g_1 = Warmwasser.q_tw_g_Hersteller_Aufwandszahl_1
                .e_TW_g_2 = Warmwasser.q_tw_g_Hersteller_Aufwandszahl_2
                .e_TW_g_3 = Warmwasser.q_tw_g_Hersteller_Aufwandszahl_3
                .q_TW_g_HE_1 = Warmwasser.q_tw_g_Hersteller_Hilfsenergie_1
                .q_TW_g_HE_2 = Warmwasser.q_tw_g_Hersteller_Hilfsenergie_2
                .q_TW_g_HE_3 = Warmwasser.q_tw_g_Hersteller_Hilfsenergie_3
                .q_TW_fP_1 = Konstante.Primaerenergiefaktor(Warmwasser.q_tw_g_Hersteller_Energietraeger_1).PE_Faktor_Erneuerbarer_Anteil
                .q_TW_fP_2 = Konstante.Primaerenergiefaktor(Warmwasser.q_tw_g_Hersteller_Energietraeger_2).PE_Faktor_Erneuerbarer_Anteil
                .q_TW_fP_3 = Konstante.Primaerenergiefaktor(Warmwasser.q_tw_g_Hersteller_Energietraeger_3).PE_Faktor_Erneuerbarer_Anteil
                Return Ergebnisse
            End If
        End With

        Ergebnisse = Berechnung_q_TW_g_sol(Warmwasser, Ergebnisse, Anlagennummer)

        With Ergebnisse.Q_W(Anlagennummer)
            .Anteil_TW_g_3 = 0 : .e_TW_g_3 = 0 : .q_TW_g_HE_3 = 0 : .q_TW_fP_3 = 0
            If Warmwasser.q_tw_g_Erzeuger_3 = 1 Then
                .Anteil_TW_g_3 = Warmwasser.q_tw_g_Erz_3_Detailwert_Deckungsanteil
                .e_TW_g_3 = 1
                .q_TW_fP_3 = Konstante.Primaerenergiefaktor(Warmwasser.q_tw_g_Energietraeger_3).PE_Faktor_Erneuerbarer_Anteil
            End If

            .Anteil_TW_g_1 = 1 - .Anteil_TW_g_2 - .Anteil_TW_g_3
            .q_TW_fP_1 = Konstante.Primaerenergiefaktor(Warmwasser.q_tw_g_Energietraeger_1).PE_Faktor_Erneuerbarer_Anteil

            ' A heat pump with a given annual performance factor gets its reciprocal.
            Select Case Warmwasser.q_tw_g_Erzeuger_1
                Case 6 To 14
                    If Warmwasser.q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl And Warmwasser.q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl > 0 Then
                        .q_tw_g_Erz_1_Jahresarbeitszahl = Warmwasser.q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl
                        .e_TW_g_1 = 1 / .q_tw_g_Erz_1_Jahresarbeitszahl
                    Else
                        .e_TW_g_1 = Aufwandszahl_Erzeuger(Warmwasser.q_tw_g_Erzeuger_1, .Fehler_q_TW_g)
                    End If
                Case Else
                    .e_TW_g_1 = Aufwandszahl_Erzeuger(Warmwasser.q_tw_g_Erzeuger_1, .Fehler_q_TW_g)
            End Select

            ' Burners and heat pumps draw fan, control and charging-pump power that falls with
            ' the area, 0.3 + 30 / A_N (150 m² gives 0.5); electric heaters and district heating
            ' need none.
            Select Case Warmwasser.q_tw_g_Erzeuger_1
                Case 15, 16, 17, 19, 90, 98 : .q_TW_g_HE_1 = 0
                Case Else : .q_TW_g_HE_1 = 0.3 + 30 / .Nutzflaeche
            End Select
        End With
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Standard expenditure figure of the hot-water generator type (codes 0 to 26 new systems,
    ''' 30 to 99 existing systems). Existing systems follow the kind and age of their caption; the
    ''' codes from 72 on without a caption of their own follow the order of the list and the same
    ''' codes of the heating list: 72, 73 the oil condensing boilers after 1978, 80 to 85 heat
    ''' pumps, 90 district heating, 98 electric, 78 and 99 gas water heaters. An unknown code
    ''' gives 0 and sets Fehler.
    ''' </summary>
    Private Function Aufwandszahl_Erzeuger(ByVal Erzeuger As Single, ByRef Fehler As Boolean) As Single
        Select Case Erzeuger
            Case 0 : Return 1.42                    ' Konstanttemperaturkessel
            Case 1, 3 : Return 1.23                 ' Niedertemperaturkessel, Kombikessel NT KSp
            Case 25 : Return 1.18                   ' Kombikessel NT DL
            Case 2, 4 : Return 1.14                 ' Brennwertkessel, Kombikessel Brennwert
            Case 18 : Return 1.12                   ' Brennwertkessel verbessert
            Case 26 : Return 1.1                    ' Kombikessel Brennwert DL
            Case 5, 78, 99 : Return 1.3             ' Gas-Speicherwassererwärmer
            Case 6 : Return 0.3                     ' Heizungs-Wärmepumpe Wasser/Wasser
            Case 7 : Return 0.34                    ' Heizungs-Wärmepumpe Sole/Wasser
            Case 8 : Return 0.42                    ' Heizungs-Wärmepumpe Luft/Wasser
            Case 9, 14 : Return 0.37                ' Abluft/Wasser, elektrische Heizungs-WP
            Case 10 : Return 0.38                   ' TW-Wärmepumpe Abluft
            Case 11 : Return 0.4                    ' TW-Wärmepumpe Abluft/Zuluft
            Case 12 : Return 0.45                   ' mit WÜT 0,6
            Case 13 : Return 0.5                    ' mit WÜT 0,8
            Case 15, 16, 17, 98 : Return 1          ' Elektro-Speicher, Durchlauferhitzer
            Case 19, 90 : Return 1.14               ' Fern-/Nahwärme
            Case 22 : Return 1.6                    ' Biomasse Stückholz
            Case 23, 24 : Return 1.45               ' Biomasse Pellets
            Case 30, 33, 36, 39, 42, 45, 48 : Return 1.6  ' Bestandskessel vor 1978
            Case 31, 34, 37, 40, 43, 46, 49 : Return 1.5  ' Bestandskessel 1978-1986
            Case 32, 35, 38, 41, 44, 47, 50 : Return 1.4  ' Bestandskessel 1987-1994
            Case 51 To 67 : Return 1.27             ' NT-Bestandskessel, NT-Umlaufwasserheizer
            Case 68 To 73 : Return 1.16             ' Brennwert-Bestandskessel
            Case 80, 81 : Return 0.36               ' Bestands-Wärmepumpe Wasser/Wasser
            Case 82, 83 : Return 0.41               ' Bestands-Wärmepumpe Erdreich/Wasser
            Case 84, 85 : Return 0.5                ' Bestands-Wärmepumpe Luft/Wasser
            Case Else
                Fehler = True
                Return 0
        End Select
    End Function

End Class
