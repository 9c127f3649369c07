Partial Public Class Class_18599_5_2018


    ' Punkt 7.4.6.0 Heizenergiebedarf via Heizgrenztemperaturverfahren

    Function Function_WP_Anzahl_Stunden_nur_Grenzwert(Wert_Monat As Integer, Wert_theta As Single, Halber_Grenzwert As Boolean) As Single

        ' Temperaturdifferenz wird bei Bedarf (Halber_Grenzwert) halbiert? -> Table_7.3
        '
        ' Punkt 4.13 Anzahl der Stunden pro Quartal und Hoeheneinordnung
        ' Wert_theta muss im Bereich der theta_Anzahl_WP liegen

        Dim z As Integer

        Dim Anzahl_Stunden As Single = 0

        ' Summieren aller Stunden = Anzahl_Stunden
        For z = 1 To 51

            ' Column 0 of theta_Anzahl_WP holds the temperature and Wert_Monat picks the hours
            ' column. If no row is at or below Wert_theta, the result stays 0.
            If theta_Anzahl_WP(z, 0) <= Wert_theta Then

                ' so lange theta_Anzahl_WP(z,0) kleiner dann die Anzahl an Stunden summieren
                ' ###### Gr13_7300
                Anzahl_Stunden = theta_Anzahl_WP(z, Wert_Monat)

                ' Halving needs an exact Single match, so Wert_theta must equal a table
                ' temperature for the limit row to be halved.
                If theta_Anzahl_WP(z, 0) = Wert_theta Then

                    ' bei Halber_Grenzwert Faktor 0.5
                    If Halber_Grenzwert = vbTrue Then Anzahl_Stunden /= 2

                End If

            End If

        Next z

        ' This returns the hours of the last matching row in table order, not a sum, because
        ' Anzahl_Stunden is overwritten on each match.
        Function_WP_Anzahl_Stunden_nur_Grenzwert = Anzahl_Stunden

    End Function

    Function Function_WP_Anzahl_Stunden_von_Grenzwert1_bis_Grenzwert2(Wert_Monat As Integer, Wert_theta_1 As Single, Wert_theta_2 As Single, Wert_theta_HG As Single, Halber_Grenzwert As Boolean) As Single

        ' Temperaturdifferenz wird bei Bedarf (Halber_Grenzwert) halbiert? -> Table_7.3
        '
        ' Punkt 4.13 Anzahl der Stunden pro Quartal und Hoeheneinordnung
        ' Wert_theta muss im Bereich der theta_Anzahl_WP liegen

        Dim z As Integer

        Dim Anzahl_Stunden As Single = 0
        Dim Summe_Anzahl_Stunden As Single = 0 ' Summe der Anzahl der Stunden

        ' Summieren aller Stunden = Anzahl_Stunden
        For z = 1 To 51

            ' so lange theta_Anzahl_WP(z,0) groesser oder gleich theta_1 und kleiner oder gleich theta_2 = Heizzeitraum
            ' ###### Gr13_7300
            Anzahl_Stunden = theta_Anzahl_WP(z, Wert_Monat)

            ' Every test is joined by Or, so only rows from theta_1 to the lower of theta_2 and
            ' theta_HG count.
            If theta_Anzahl_WP(z, 0) < Wert_theta_1 Or theta_Anzahl_WP(z, 0) > Wert_theta_2 Or theta_Anzahl_WP(z, 0) > Wert_theta_HG Then

                Anzahl_Stunden = 0

            End If

            ' One flag halves both limits. A row equal to both is halved only once, and halving an
            ' already zeroed row leaves 0.
            If theta_Anzahl_WP(z, 0) = Wert_theta_1 Or theta_Anzahl_WP(z, 0) = Wert_theta_2 Then

                ' bei Halber_Grenzwert Faktor 0.5
                If Halber_Grenzwert = vbTrue Then Anzahl_Stunden /= 2

            End If

            Summe_Anzahl_Stunden += Anzahl_Stunden

        Next z

        Function_WP_Anzahl_Stunden_von_Grenzwert1_bis_Grenzwert2 = Summe_Anzahl_Stunden

    End Function

    Function Function_WP_Gradtagstunden_bis_Grenzwert(Wert_Monat As Integer, Wert_theta As Single, Wert_theta_i_soll As Single, Halber_Grenzwert As Boolean) As Single

        ' Temperaturdifferenz wird bei Bedarf (Halber_Grenzwert) halbiert? -> Table_7.3
        '
        ' Punkt 4.13 Anzahl der Stunden pro Quartal und Hoeheneinordnung
        ' Wert_theta muss im Bereich der theta_Anzahl_WP liegen

        Dim z As Integer

        Dim Anzahl_Stunden As Single = 0
        Dim Anzahl_Grad_Stunden As Single = 0 ' Gradtagstunden
        Dim Summe_Anzahl_Grad_Stunden As Single = 0 ' Summe der Gradtagstunden

        ' Summieren aller Gradtagstunden = Anzahl_Stunden * (Wert_theta_i_soll - theta_Anzahl_WP(z,0))
        For z = 1 To 51

            ' so lange theta_Anzahl_WP(z,0) groesser oder gleich theta_1 und kleiner oder gleich theta_2 = Heizzeitraum

            ' ###### Gr13_7300
            Anzahl_Stunden = theta_Anzahl_WP(z, Wert_Monat)

            ' Degree-hours are (set temperature minus row temperature) times hours, e.g. (20 -
            ' (-5)) * 10 h = 250. Rows warmer than the set temperature but at or below Wert_theta
            ' give negative values.
            Anzahl_Grad_Stunden = (Wert_theta_i_soll - theta_Anzahl_WP(z, 0)) * Anzahl_Stunden

            If theta_Anzahl_WP(z, 0) > Wert_theta Then

                Anzahl_Grad_Stunden = 0

            End If

            ' Only a row exactly equal to Wert_theta is halved. Rows above it were already zeroed.
            If theta_Anzahl_WP(z, 0) = Wert_theta Then

                ' bei Halber_Grenzwert Faktor 0.5
                If Halber_Grenzwert = vbTrue Then Anzahl_Grad_Stunden /= 2

            End If

            Summe_Anzahl_Grad_Stunden += Anzahl_Grad_Stunden

        Next z

        Function_WP_Gradtagstunden_bis_Grenzwert = Summe_Anzahl_Grad_Stunden

    End Function

    Function Function_WP_Gradtagstunden_nur_Grenzwert(Wert_Monat As Integer, Wert_theta As Single, Wert_theta_i_soll As Single, Halber_Grenzwert As Boolean) As Single
        ' Temperaturdifferenz wird bei Bedarf (Halber_Grenzwert) halbiert? -> Table_7.3
        '
        ' Punkt 4.13 Anzahl der Stunden pro Quartal und Hoeheneinordnung
        ' Wert_theta muss im Bereich der theta_Anzahl_WP liegen

        Dim z As Integer

        Dim Anzahl_Stunden As Single = 0
        Dim Anzahl_Grad_Stunden As Single = 0 ' Gradtagstunden

        ' Summieren aller Gradtagstunden = Anzahl_Stunden * (Wert_theta_i_soll - theta_Anzahl_WP(z,0))
        For z = 1 To 51

            If theta_Anzahl_WP(z, 0) <= Wert_theta Then
                ' so lange theta_Anzahl_WP(z,0) kleiner dann die Anzahl an Stunden summieren

                ' ###### Gr13_7300
                Anzahl_Stunden = theta_Anzahl_WP(z, Wert_Monat)
                Anzahl_Grad_Stunden = (Wert_theta_i_soll - theta_Anzahl_WP(z, 0)) * Anzahl_Stunden

                If theta_Anzahl_WP(z, 0) = Wert_theta Then
                    ' bei Halber_Grenzwert Faktor 0.5
                    If Halber_Grenzwert = vbTrue Then Anzahl_Grad_Stunden /= 2
                End If
            End If

        Next z

        ' As with the hours version, this is the degree-hours of the last matching row, not a sum.
        Function_WP_Gradtagstunden_nur_Grenzwert = Anzahl_Grad_Stunden

    End Function


    Function Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Wert_Monat As Integer, Wert_theta_1 As Single, Wert_theta_2 As Single, Wert_theta_HG As Single, Wert_theta_i_soll As Single, Halber_Grenzwert_1 As Boolean, Halber_Grenzwert_2 As Boolean) As Single

        ' Temperaturdifferenz wird bei Bedarf (Halber_Grenzwert) halbiert? -> Table_7.3
        ' Punkt 4.13 Anzahl der Stunden pro Quartal und Hoeheneinordnung
        ' Wert_theta muss im Bereich der theta_Anzahl_WP liegen

        Dim x As Integer

        Dim Anzahl_Stunden As Single = 0
        Dim Anzahl_Grad_Stunden As Single = 0 ' Gradtagstunden
        Dim Summe_Anzahl_Grad_Stunden As Single = 0 ' Summe der Gradtagstunden

        ' Summieren aller Gradtagstunden = Anzahl_Stunden * (Wert_theta_i_soll - theta_Anzahl_WP(z,0))
        For x = 1 To 51

            ' so lange theta_Anzahl_WP(z,0) groesser oder gleich theta_1 und kleiner oder gleich theta_2 = Heizzeitraum

            ' ###### Gr13_7300
            Anzahl_Stunden = theta_Anzahl_WP(x, Wert_Monat)
            Anzahl_Grad_Stunden = (Wert_theta_i_soll - theta_Anzahl_WP(x, 0)) * Anzahl_Stunden

            ' As in the hours version, every test is joined by Or, so only rows from theta_1 to
            ' the lower of theta_2 and theta_HG count.
            If theta_Anzahl_WP(x, 0) < Wert_theta_1 Or theta_Anzahl_WP(x, 0) > Wert_theta_2 Or theta_Anzahl_WP(x, 0) > Wert_theta_HG Then

                Anzahl_Grad_Stunden = 0

            ElseIf theta_Anzahl_WP(x, 0) = Wert_theta_1 And Halber_Grenzwert_1 = vbTrue Then

                ' bei Halber_Grenzwert 1 Faktor 0.5
                Anzahl_Grad_Stunden /= 2

            ElseIf theta_Anzahl_WP(x, 0) = Wert_theta_2 And Halber_Grenzwert_2 = vbTrue Then

                ' bei Halber_Grenzwert 2 Faktor 0.5
                Anzahl_Grad_Stunden /= 2

            ElseIf theta_Anzahl_WP(x, 0) = Wert_theta_HG Then

                ' A row equal to theta_HG is halved whatever the flags are, unless an earlier
                ' branch already halved it. The ElseIf chain halves a row at most once.
                Anzahl_Grad_Stunden /= 2

            End If

            Summe_Anzahl_Grad_Stunden += Anzahl_Grad_Stunden

        Next x

        Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2 = Summe_Anzahl_Grad_Stunden

    End Function

    Function Function_beta_h_hp_a(Wert_Q_h_max As Single, Wert_theta_i_h_soll As Single, Wert_theta_e_min As Single, Wert_Q_h_outg As Single) As Single

        ' Punkt 7.4.4.6.3 Verlustleistung des Waermepumpenkreislaufs im Auslegungspunkt

        ' h_hp_a [7.22]
        ' Q_h_max die maximale Heizleistung in kW fuer den jeweilig betrachteten Monat
        ' theta_i_h_soll in °C ist die Solltemperatur im Heizfall
        ' theta_e_min ist die Auslegungstemperatur des Aussenklimas(7.4.7)
        ' Q_h_outg ist der Uebergabewaermeverlust fuer Raumheizung nach 7.4.9.1.2

        Dim y As Integer

        ' theta_e ist ein Laufindex und die Aussentemperatur, zu der Kondensator und Verdampfer gehoeren
        Dim theta_e As Single
        ' P22 ist ein Funktionswert, nicht kleiner als 0
        Dim P22 As Single = 0

        ' P2_Hmax ist ein Funktionswert
        ' sum_P2_Hmax die Summe von P22
        Dim P2_Hmax As Single = 0
        Dim sum_P2_Hmax As Single = 0

        ' beta_hp_a 7.4.4.6.3 [7.22] ist das Verhaeltnis von Leistungsaufnahme zu Heizleistung, die als Aussentemperatur Theta_e Mittelwert zwischen Auslegungs und Heizgrenztemperatur haelt.
        Dim beta_hp_a As Single

        For y = 1 To 51

            ' [7.24]
            theta_e = theta_Anzahl_WP(y, 0)
            ' This scales linearly from Q_h_max at theta_e_min down to 0 at the set temperature,
            ' e.g. set 20, min -12, 10 kW, theta_e 4 gives 16/32*10 = 5 kW. If the set temperature
            ' equals theta_e_min, this divides by zero.
            P2_Hmax = (Wert_theta_i_h_soll - theta_e) / (Wert_theta_i_h_soll - Wert_theta_e_min) * Wert_Q_h_max
            ' Each row's load is weighted by column 13 of the table before summing.
            P22 = Math_Max(0, P2_Hmax * theta_Anzahl_WP(y, 13))

            sum_P2_Hmax = sum_P2_Hmax + P22

        Next y

        ' Ergebnis h_hp_a [7.22]

        beta_hp_a = Wert_Q_h_outg / sum_P2_Hmax
        ' A zero sum gives Infinity, or NaN when Q_h_outg is also 0, since Single division does
        ' not throw.
        Function_beta_h_hp_a = beta_hp_a

    End Function

End Class
