' Adds up the reference-building FXUA_Referenz values of every component group into one grand
' total and one total per group. It then derives the envelope-to-volume ratio, picks a thermal
' bridge surcharge and combines both into HT and HT per envelope area. All input comes from
' DLL_Wohnbau, the DLL_Bauteil_* arrays and the DLL_Anzahl_* counts, so those FXUA_Referenz values
' must be filled before this runs. Every result is written to
' DLL_Wohnbau.Ergebnisse_Referenzgebaeude.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_4108_6

#Region "Berechnung EnEV Allgemein"

    Public Sub Berechnung_Allgemein_Referenzgebaeude()
        Dim i As Single

        With DLL_Wohnbau
            ' All totals are reset first because the loops below only add with +=, so a repeated
            ' call would otherwise double every sum.
            .Ergebnisse_Referenzgebaeude.Gesamt_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Wand_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Sohle_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Decke_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Dach_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Keller_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Abseite_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Fenster_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_Dachfenster_FXUA = 0
            .Ergebnisse_Referenzgebaeude.Gesamt_TWD_FXUA = 0

            ' Each loop runs from 0 up to and including its DLL_Anzahl_* value, so that value is
            ' used as the highest index, not as a count.
            For i = 0 To DLL_Anzahl_Wand
                ' Entries of zero are skipped, and each nonzero value goes into both Gesamt_FXUA
                ' and its group total, so Gesamt_FXUA always equals the sum of the nine group
                ' totals.
                If DLL_Bauteil_Wand(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Wand(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Wand_FXUA += DLL_Bauteil_Wand(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Sohle
                If DLL_Bauteil_Sohle(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Sohle(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Sohle_FXUA += DLL_Bauteil_Sohle(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Decke
                If DLL_Bauteil_Decke(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Decke(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Decke_FXUA += DLL_Bauteil_Decke(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Dach
                If DLL_Bauteil_Dach(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Dach(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Dach_FXUA += DLL_Bauteil_Dach(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Abseite
                If DLL_Bauteil_Abseite(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Abseite(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Abseite_FXUA += DLL_Bauteil_Abseite(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Keller
                If DLL_Bauteil_Keller(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Keller(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Keller_FXUA += DLL_Bauteil_Keller(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_TWD
                If DLL_Bauteil_TWD(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_TWD(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_TWD_FXUA += DLL_Bauteil_TWD(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Fenster
                If DLL_Bauteil_Fenster(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Fenster(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Fenster_FXUA += DLL_Bauteil_Fenster(i).FXUA_Referenz
            Next i

            For i = 0 To DLL_Anzahl_Dachfenster
                If DLL_Bauteil_Dachfenster(i).FXUA_Referenz <> 0 Then .Ergebnisse_Referenzgebaeude.Gesamt_FXUA += DLL_Bauteil_Dachfenster(i).FXUA_Referenz : .Ergebnisse_Referenzgebaeude.Gesamt_Dachfenster_FXUA += DLL_Bauteil_Dachfenster(i).FXUA_Referenz
            Next i

            ' This guards the division. When Bruttovolumen is zero or negative, A_VE and VE_A are
            ' not reset and keep whatever they held before. Example: 400 / 800 gives A_VE 0.5 and
            ' VE_A 2.
            If .Bruttovolumen > 0 Then
                .Ergebnisse_Referenzgebaeude.A_VE = .Umfassungsflaeche / .Bruttovolumen
                If .Ergebnisse_Referenzgebaeude.A_VE > 0 Then
                    .Ergebnisse_Referenzgebaeude.VE_A = 1 / .Ergebnisse_Referenzgebaeude.A_VE
                End If
            End If

            ' The 0.05 default stays in effect when DLL_Referenz_Anbau is false or when
            ' Waermebrueckenfaktor matches none of the cases below. Example: an area of 400 gives
            ' UWB_A 20.
            .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * 0.05
            .Ergebnisse_Referenzgebaeude.UWB_Wert = 0.05

            If DLL_Referenz_Anbau = True Then
                Select Case .Waermebrueckenfaktor
                    Case 0 'Genaue Berechnung
                        .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * 0
                        .Ergebnisse_Referenzgebaeude.UWB_Wert = 0

                    Case 1 'unbekannt
                        .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * 0.05
                        .Ergebnisse_Referenzgebaeude.UWB_Wert = 0.05

                    Case 2 'geplant mit Herstellerangaben
                        .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * 0.1
                        .Ergebnisse_Referenzgebaeude.UWB_Wert = 0.1

                    Case 3 'andere
                        .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * 0.15
                        .Ergebnisse_Referenzgebaeude.UWB_Wert = 0.15

                    Case 4 'Normdatenblatt
                        ' Only case 4 takes the user's Waermebrueckenfaktor_Wert. With an area of
                        ' zero or less, the 0.05 default set above is kept as UWB_Wert.
                        If .Umfassungsflaeche > 0 Then
                            .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * .Waermebrueckenfaktor_Wert
                            .Ergebnisse_Referenzgebaeude.UWB_Wert = .Waermebrueckenfaktor_Wert
                        End If

                    Case 5 'DIN V 4108-6
                        .Ergebnisse_Referenzgebaeude.UWB_A = .Umfassungsflaeche * 0.03
                        .Ergebnisse_Referenzgebaeude.UWB_Wert = 0.03

                End Select
            End If

            ' HT is the thermal bridge surcharge plus all component FXUA. Example: 20 + 180 = 200.
            .Ergebnisse_Referenzgebaeude.HT = .Ergebnisse_Referenzgebaeude.UWB_A + .Ergebnisse_Referenzgebaeude.Gesamt_FXUA

            ' HT_vorh is zeroed first so that it reads 0 rather than a stale value when there is
            ' no envelope area.
            .Ergebnisse_Referenzgebaeude.HT_vorh = 0

            If .Umfassungsflaeche > 0 Then
                ' Example: HT 200 over an area of 400 gives HT_vorh 0.5.
                .Ergebnisse_Referenzgebaeude.HT_vorh = .Ergebnisse_Referenzgebaeude.HT / .Umfassungsflaeche
            End If
        End With

    End Sub

#End Region

End Class
