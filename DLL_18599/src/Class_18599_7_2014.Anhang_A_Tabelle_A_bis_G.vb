Partial Public Class Class_18599_7_2014

    ''' <summary>
    ''' Abrufen der Anhang A Tabelle A bis G
    ''' </summary>
    Public Function Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle As Single, Teillastregelung As Single) As Single

        ' Klimakennwerttabelle is a Single matched against whole numbers, so only the exact values
        ' 2 to 15 reach a table. The values 1 or 16, or a computed value such as 3.0000002, fall
        ' through to Case Else.
        Select Case Klimakennwerttabelle

            '02 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 2
                ' This inner Select has no Case Else. A Teillastregelung outside 11 to 17 assigns
                ' nothing, so the function returns the default 0 of its Single return variable,
                ' the same result as an unknown table. Callers get no error, only a factor of 0.
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        ' Each factor is stored as the nearest Single value. A returned 1.32
                        ' compared against the Double literal 1.32 is therefore not equal; compare
                        ' against a Single or within a tolerance.
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.43
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        ' The CO2-signal type 15 is the only control type below 1 in all fourteen
                        ' tables, from 0.81 to 0.93; every other type here is at least 1.11.
                        Anhang_A_Tabelle_A_bis_G = 0.85
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.37
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.33

                End Select

                '03 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 3
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.44
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.38
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.34

                End Select

                '04 Winter:  TLaD1 = trocken kalt, TLaD2/TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 4
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.33
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.45
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.12
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.38
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.28

                End Select

                '05 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 5
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.33
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.45
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.39
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.33

                End Select

                '06 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 6
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.44
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.11
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.37
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.26

                End Select

                '07 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 7
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.36
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.49
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.11
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.26
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.81
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.42
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.25

                End Select

                '08 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 8
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.33
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.46
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.39
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.33

                End Select

                '09 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 9
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.34
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.46
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.13
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.4
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.31

                End Select

                '10 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 10
                ' Table 10 has the smallest factors of all tables for types 11, 12, 14 and 16, and
                ' the largest for type 15. Each table stands on its own, so neighbouring table
                ' numbers are no guide to its values.
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.22
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.29
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.11
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.15
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.93
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.21
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.31

                End Select

                '11 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 11
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.34
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.46
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.15
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.85
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.4
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.33

                End Select

                '12 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 12
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.36
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.49
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.12
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.27
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.41
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.3

                End Select

                '13 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 13
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.29
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.39
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.13
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.21
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.87
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.28

                End Select

                '14 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 14
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.35
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.47
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.27
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.41
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.32

                End Select

                '15 Winter: TLaD = trocken kalt, TLaF = trocken feucht, TMF = maritim feucht, TMS = maritim sommertrocken ,TWD = warm feucht, Sommer : TSD = trocken warm, TSF = trocken feucht 
            Case 15
                Select Case Teillastregelung
                    Case 11 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung Unbedingt mit Klappen)
                        Anhang_A_Tabelle_A_bis_G = 1.34
                    Case 12 'Variabler Volumenstrom FCM (Konstantmengenregler)
                        Anhang_A_Tabelle_A_bis_G = 1.47
                    Case 13 'Konstanter Volumenstrom FCst +  zeitgesteuert  (Ventilator) Zeit an/aus
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14 'Konstanter Volumenstrom FCst + Temperaturgesteuert (Ventilator) Außenluft geregelt
                        Anhang_A_Tabelle_A_bis_G = 1.26
                    Case 15 'Variabler Volumenstrom FTM (intelligente Regelung/Speicherung mit CO²-Signal) mit Ablufterfluftung 
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16 'Variabler Volumenstrom FCM (Konstantmengenregler) mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.41
                    Case 17 'Konstanter Volumenstrom Fcst + zeitgesteuert mit Ablufterfassung
                        Anhang_A_Tabelle_A_bis_G = 1.32

                End Select
            ' Table numbers other than 2 to 15 yield 0 rather than an exception, so a caller
            ' multiplying by this factor silently gets 0.
            Case Else : Anhang_A_Tabelle_A_bis_G = 0
        End Select

        ' Returns the function's own variable; if neither Select assigned it, it is still 0.
        Return Anhang_A_Tabelle_A_bis_G


    End Function
    ''' <summary>
    ''' Alle 12 Monate und das Jahr auf den Wert setzen
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Every month and Jahr get the same Wert, so Jahr is Wert itself and not twelve times
        ' Wert. The result's Jahr therefore agrees with Jahressumme only for Wert 0: Wert 5 gives
        ' months of 5 and Jahr 5, but Jahressumme 60.
        With Nullnummer
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = Wert
        End With

        Return Nullnummer

    End Function
    ''' <summary>
    ''' Sums only the twelve months; the Jahr field of Wert is neither read nor included. Twelve
    ''' months of 10 give 120. The sum is kept in Single precision, so very large monthly values
    ''' lose their low digits.
    ''' </summary>
    Public Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single

        Jahressumme = 0

        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz +
                       Wert.April + Wert.Mai + Wert.Juni +
                       Wert.Juli + Wert.August + Wert.September +
                       Wert.Oktober + Wert.November + Wert.Dezember

        Return Jahressumme

    End Function
    ''' <summary>
    ''' Heizwert errechnen
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As DLL_Structure.Class_Structure.VarErgebnisse, Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Each month is divided by the same Faktor, e.g. a Januar of 200 with Faktor 2 gives 100.
        ' Faktor 0 raises no exception: Single division yields Infinity, or NaN where a month is
        ' 0, and that value carries into Jahr.
        With Berechnung_Heizwert
            .Januar = Wert.Januar / Faktor
            .Februar = Wert.Februar / Faktor
            .Maerz = Wert.Maerz / Faktor
            .April = Wert.April / Faktor
            .Mai = Wert.Mai / Faktor
            .Juni = Wert.Juni / Faktor
            .Juli = Wert.Juli / Faktor
            .August = Wert.August / Faktor
            .September = Wert.September / Faktor
            .Oktober = Wert.Oktober / Faktor
            .November = Wert.November / Faktor
            .Dezember = Wert.Dezember / Faktor
            ' Jahr is rebuilt from the twelve divided months, not by dividing Wert.Jahr, so the
            ' incoming Jahr is never read. This line has to stay after all month assignments,
            ' because Jahressumme reads the result being built here; moved earlier, it would sum
            ' months that are not yet divided.
            .Jahr = Jahressumme(Berechnung_Heizwert)
        End With

        Return Berechnung_Heizwert

    End Function

    ''' <summary>
    ''' Scales all thirteen fields, the months and Jahr, by the same factor.
    ''' </summary>
    Public Function Prozent(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Prozent_Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Prozent_Wert is applied as a plain multiplier, so it must be a fraction. Passing 0.25
        ' for 25 percent turns a Januar of 200 into 50, while passing 25 gives 5000. Jahr is
        ' scaled from Wert_1.Jahr rather than re-summed, so it matches the new months only if it
        ' matched the old ones.
        With Prozent
            .Januar = Wert_1.Januar * Prozent_Wert
            .Februar = Wert_1.Februar * Prozent_Wert
            .Maerz = Wert_1.Maerz * Prozent_Wert
            .April = Wert_1.April * Prozent_Wert
            .Mai = Wert_1.Mai * Prozent_Wert
            .Juni = Wert_1.Juni * Prozent_Wert
            .Juli = Wert_1.Juli * Prozent_Wert
            .August = Wert_1.August * Prozent_Wert
            .September = Wert_1.September * Prozent_Wert
            .Oktober = Wert_1.Oktober * Prozent_Wert
            .November = Wert_1.November * Prozent_Wert
            .Dezember = Wert_1.Dezember * Prozent_Wert
            .Jahr = Wert_1.Jahr * Prozent_Wert
        End With

        Return Prozent

    End Function

    ''' <summary>
    ''' Adds two result sets field by field. Jahr is the sum of the inputs' Jahr values, not a
    ''' re-summation of the new months. A set whose Jahr disagrees with its months passes that gap
    ''' straight through; a set from Nullnummer with Wert 5 adds 5 to Jahr but 60 across the months.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        With Addition
            .Januar = Wert_1.Januar + Wert_2.Januar
            .Februar = Wert_1.Februar + Wert_2.Februar
            .Maerz = Wert_1.Maerz + Wert_2.Maerz
            .April = Wert_1.April + Wert_2.April
            .Mai = Wert_1.Mai + Wert_2.Mai
            .Juni = Wert_1.Juni + Wert_2.Juni
            .Juli = Wert_1.Juli + Wert_2.Juli
            .August = Wert_1.August + Wert_2.August
            .September = Wert_1.September + Wert_2.September
            .Oktober = Wert_1.Oktober + Wert_2.Oktober
            .November = Wert_1.November + Wert_2.November
            .Dezember = Wert_1.Dezember + Wert_2.Dezember
            .Jahr = Wert_1.Jahr + Wert_2.Jahr
        End With

        Return Addition

    End Function

    ''' <summary>
    ''' Same field-by-field rule for three sets, with Jahr again taken from the inputs. The
    ''' overloads stop at five sets, so more sets need nesting, e.g. Addition(Addition(a, b, c, d,
    ''' e), f).
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        With Addition
            .Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
            .Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
            .Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
            .April = Wert_1.April + Wert_2.April + Wert_3.April
            .Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
            .Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
            .Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
            .August = Wert_1.August + Wert_2.August + Wert_3.August
            .September = Wert_1.September + Wert_2.September + Wert_3.September
            .Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
            .November = Wert_1.November + Wert_2.November + Wert_3.November
            .Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
            .Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr
        End With

        Return Addition

    End Function
    ''' <summary>
    ''' Four-set version of the same rule; Jahr is the sum of the four input Jahr values.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        With Addition
            .Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
            .Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
            .Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
            .April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
            .Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
            .Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
            .Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
            .August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
            .September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
            .Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
            .November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
            .Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
            .Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr
        End With

        Return Addition

    End Function
    ''' <summary>
    ''' Five-set version of the same rule. The sums run left to right in Single precision, so the
    ''' same sets regrouped through nested calls can differ in the last digits.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse,
                              Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        With Addition
            .Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
            .Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
            .Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
            .April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
            .Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
            .Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
            .Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
            .August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
            .September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
            .Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
            .November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
            .Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
            .Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr
        End With

        Return Addition

    End Function
    ''' <summary>
    ''' The members start at 1, so a VarNutzung left at its default value 0 matches neither Nutz nor
    ''' WE.
    ''' </summary>
    Public Enum VarNutzung As Long
        ''' <summary>
        ''' Das ist die Nutzungs-Definition
        ''' </summary>
        Nutz = 1
        ''' <summary>
        ''' Das ist die Werte-Definition
        ''' </summary>
        WE = 2

    End Enum

End Class
