Imports DLL_Structure.Class_Structure

Partial Public Class Class_4701_Heizung

    ''' <summary>
    ''' Generation step (g) of heating system Anlagennummer: coverage shares, expenditure figures
    ''' e_H_g, auxiliary energy q_H_g_HE and primary energy factors of generators 1 to 3.
    ''' Generator 2 takes q_h_g_Deckungsanteil_2 (code 1000 = none), generator 3 the solar share
    ''' q_h_g_Deckungsanteil_3 (code 1 = solar, no expenditure), generator 1 the rest. Procedure 3
    ''' takes the Hersteller values. A generator code without a standard value sets Fehler_q_H_g.
    ''' </summary>
    Function Berechnung_q_h_g(ByVal Heizung As Var4701Heizung, ByVal Ergebnisse As VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As VarWohnbauErgebnisse
        With Ergebnisse.Q_H(Anlagennummer)
            If Heizung.q_h_g_verfahren = 2 Then
                .Dauer_Heizperiode = Konstante.Dauer_Heizperiode_4701_12
            Else
                .Dauer_Heizperiode = Konstante.Dauer_Heizperiode_4701_10
            End If

            If Heizung.q_h_g_verfahren = 3 Then
                .Anteil_H_g_1 = Heizung.q_h_g_Hersteller_Deckungsgrad_1
                .Anteil_H_g_2 = Heizung.q_h_g_Hersteller_Deckungsgrad_2
                .Anteil_H_g_3 = Heizung.q_h_g_Hersteller_Deckungsgrad_3
                .e_H_g_1 = Heizung.q_h_g_Hersteller_Aufwandszahl_1
                .e_H_g_2 = Heizung.q_h_g_Hersteller_Aufwandszahl_2
                .e_H_g_3 = Heizung.q_h_g_Hersteller_Aufwandszahl_3
                .q_H_g_HE_1 = Heizung.q_h_g_Hersteller_Hilfsenergie_1
                .q_H_g_HE_2 = Heizung.q_h_g_Hersteller_Hilfsenergie_2
                .q_H_g_HE_3 = Heizung.q_h_g_Hersteller_Hilfsenergie_3
                .q_H_fP_1 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Hersteller_Energietraeger_1).PE_Faktor_Erneuerbarer_Anteil
                .q_H_fP_2 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Hersteller_Energietraeger_2).PE_Faktor_Erneuerbarer_Anteil
                .q_H_fP_3 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Hersteller_Energietraeger_3).PE_Faktor_Erneuerbarer_Anteil
                Return Ergebnisse
            End If

            .Anteil_H_g_2 = 0 : .e_H_g_2 = 0 : .q_H_g_HE_2 = 0 : .q_H_fP_2 = 0
            .Anteil_H_g_3 = 0 : .e_H_g_3 = 0 : .q_H_g_HE_3 = 0 : .q_H_fP_3 = 0

            If Heizung.q_h_g_Erzeuger_2 <> 1000 Then
                .Anteil_H_g_2 = Heizung.q_h_g_Deckungsanteil_2
                .e_H_g_2 = Aufwandszahl_Erzeuger(Heizung.q_h_g_Erzeuger_2, Heizung.q_h_g_Detailwert_Check_Jahresarbeitszahl_2, Heizung.q_h_g_Detailwert_Jahresarbeitszahl_2, .Fehler_q_H_g)
                .q_H_g_HE_2 = Hilfsenergie_Erzeuger(Heizung.q_h_g_Erzeuger_2, .Nutzflaeche)
                .q_H_fP_2 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Energietraeger_2).PE_Faktor_Erneuerbarer_Anteil
            End If
            If Heizung.q_h_g_Erzeuger_3 = 1 Then
                .Anteil_H_g_3 = Heizung.q_h_g_Deckungsanteil_3
                .q_H_fP_3 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Energietraeger_3).PE_Faktor_Erneuerbarer_Anteil
            End If

            .Anteil_H_g_1 = 1 - .Anteil_H_g_2 - .Anteil_H_g_3
            .e_H_g_1 = Aufwandszahl_Erzeuger(Heizung.q_h_g_Erzeuger_1, Heizung.q_h_g_Detailwert_Check_Jahresarbeitszahl_1, Heizung.q_h_g_Detailwert_Jahresarbeitszahl_1, .Fehler_q_H_g)
            .q_H_g_HE_1 = Hilfsenergie_Erzeuger(Heizung.q_h_g_Erzeuger_1, .Nutzflaeche)
            .q_H_fP_1 = Konstante.Primaerenergiefaktor(Heizung.q_h_g_Energietraeger_1).PE_Faktor_Erneuerbarer_Anteil

            If Heizung.q_h_g_Detailwert_Check_Jahresarbeitszahl_1 Then .q_h_g_Jahresarbeitszahl_1 = Heizung.q_h_g_Detailwert_Jahresarbeitszahl_1
            If Heizung.q_h_g_Detailwert_Check_Jahresarbeitszahl_2 Then .q_h_g_Jahresarbeitszahl_2 = Heizung.q_h_g_Detailwert_Jahresarbeitszahl_2
        End With
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Expenditure figure of one heating generator. A heat pump with a given annual performance
    ''' factor gets its reciprocal; otherwise the standard value of the generator type applies
    ''' (codes 0 to 28 new systems, 30 to 112 existing systems). An unknown code gives 0 and sets
    ''' Fehler.
    ''' </summary>
    Private Function Aufwandszahl_Erzeuger(ByVal Erzeuger As Single, ByVal Check_JAZ As Boolean, ByVal JAZ As Single, ByRef Fehler As Boolean) As Single
        Select Case Erzeuger
            Case 5 To 12, 80 To 85
                If Check_JAZ And JAZ > 0 Then Return 1 / JAZ
        End Select
        Select Case Erzeuger
            Case 0 : Return 1.2                         ' Konstanttemperaturkessel
            Case 1 : Return 1.11                        ' NT-Kessel 70/55
            Case 15 : Return 1.09                       ' NT-Kessel 55/45
            Case 16 : Return 1.08                       ' NT-Kessel 35/28
            Case 2 : Return 1.04                        ' Brennwertkessel 70/55
            Case 3 : Return 1.01                        ' Brennwertkessel 55/45
            Case 4 : Return 0.99                        ' Brennwertkessel 35/28
            Case 17 : Return 1.02                       ' Brennwertkessel verbessert 70/55
            Case 18 : Return 0.99                       ' Brennwertkessel verbessert 55/45
            Case 19 : Return 0.97                       ' Brennwertkessel verbessert 35/28
            Case 5 : Return 0.25                        ' Wärmepumpe Wasser/Wasser 55/45
            Case 6 : Return 0.21                        ' Wärmepumpe Wasser/Wasser 35/28
            Case 7 : Return 0.29                        ' Wärmepumpe Erdreich/Wasser 55/45
            Case 8 : Return 0.25                        ' Wärmepumpe Erdreich/Wasser 35/28
            Case 9 : Return 0.37                        ' Wärmepumpe Luft/Wasser 55/45
            Case 10 : Return 0.31                       ' Wärmepumpe Luft/Wasser 35/28
            Case 11 : Return 0.33                       ' Wärmepumpe Abluft/Wasser 55/45
            Case 12 : Return 0.29                       ' Wärmepumpe Abluft/Wasser 35/28
            Case 13, 14, 95, 96, 97 : Return 1          ' elektrische Direkt- und Speicherheizung
            Case 20, 90 : Return 1.01                   ' Fern-/Nahwärme
            Case 24 : Return 1.4                        ' Einzelfeuerstelle
            Case 26 : Return 1.4                        ' Biomasse Stückholz
            Case 27, 28 : Return 1.3                    ' Biomasse Pellets
            Case 30, 33, 36, 39, 42 : Return 1.4        ' Bestandskessel vor 1978
            Case 31, 34, 37, 40, 43 : Return 1.33       ' Bestandskessel 1978-1986
            Case 110, 111, 112, 41, 44 : Return 1.27    ' Bestandskessel 1987-1994
            Case 45, 48 : Return 1.34                   ' mit Brennertausch vor 1978
            Case 46, 49 : Return 1.29                   ' mit Brennertausch 1978-1986
            Case 47, 50 : Return 1.24                   ' mit Brennertausch 1987-1994
            Case 51, 53, 55 To 66 : Return 1.15         ' NT-Bestandskessel
            Case 67 To 72 : Return 1.06                 ' Brennwert-Bestandskessel
            Case 80, 81 : Return 0.3                    ' Bestands-Wärmepumpe Wasser/Wasser
            Case 82, 83 : Return 0.35                   ' Bestands-Wärmepumpe Erdreich/Wasser
            Case 84, 85 : Return 0.45                   ' Bestands-Wärmepumpe Luft/Wasser
            Case 99 To 104 : Return 1.35                ' Gasraumheizer, Ölöfen
            Case 105, 106 : Return 1.6                  ' Kachelofen, Kohleofen
            Case Else
                Fehler = True
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Auxiliary energy of one heating generator per m² (kWh/(m²a)): burners and heat pumps draw
    ''' fan and control power that falls with the area, 0.5 + 50 / A_N (150 m² gives 0.83);
    ''' electric heating, district heating and single stoves need none.
    ''' </summary>
    Private Function Hilfsenergie_Erzeuger(ByVal Erzeuger As Single, ByVal Nutzflaeche As Single) As Single
        Select Case Erzeuger
            Case 13, 14, 20, 24, 90, 95 To 97, 99 To 106 : Return 0
            Case Else : Return 0.5 + 50 / Nutzflaeche
        End Select
    End Function

End Class
