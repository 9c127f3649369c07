' Calculates each Fenster entry through a calculation class and totals the Keller and Fenster
' entries into the shared VB_Allgemein.BauteilErgebnisse record. Each of the three window routines
' copies one VB_BT_Fenster entry into a new calculation object, sets project-wide settings and
' values looked up from the reference window, wall and zone tables, calls Berechnung and writes
' the returned element back into the array slot. The summing routines zero every total and then
' add the values of each entry with a non-empty Bezeichnung and Aktiv set. The averaging routines
' divide by the area total, so the matching summing routine must run first.
Imports DLL_4108
Imports DLL_6946
Imports DLL_18599
Imports Glaserdiagramm
Imports Start.Modul_Allgemein
Imports Start.Modul_Allgemeine_Berechnungen
Imports Start.Modul_Variablen
Imports Start.Modul_Variablen_Ausgabetexte
Imports Steuerelement_Formelberechnung
Imports Steuerelement_Grafik_Anlage
Imports Steuerelement_Grafik_EPass
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit

Partial Module Modul_Berechnung_Bauteile

#Region "Keller"
    ''' <summary>
    ''' Builds the Keller totals for the building and the reference building, and splits them into
    ''' outer and inner parts plus wall and door areas for the window area share.
    ''' </summary>
    Public Sub Bauteil_Keller_Summen_Berechnen()
        Try

            ' Every total is reset before the loop, so repeated calls recompute the totals instead
            ' of adding to the previous results.
            VB_Allgemein.BauteilErgebnisse.Keller.Flaeche = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Keller.UA = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.FXUA = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.UWB = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Keller.Umfassungsflaeche = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Keller.Aussenwandflaeche = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Keller.Tuerflaeche = 0 'm²

            VB_Allgemein.BauteilErgebnisse.Keller.UA_Aussenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.FXUA_Aussenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_Aussenbauteile = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Keller.Flaeche_Innenbauteile = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Keller.UA_Innenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.FXUA_Innenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_Innenbauteile = 0 'W/K

            ' Reference building totals get their own record and are reset together with the
            ' building totals, so both stay in step.
            VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.UWB = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_Aussenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_HT_EnEV = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0 'W/K

            ' The counter runs from 1 to VB_Anzahl_BT_Keller, so slot 0 is never read; with a
            ' count of zero the loop does not run and every total stays at zero.
            For i As Single = 1 To VB_Anzahl_BT_Keller
                With VB_BT_Keller(i)
                    ' Entries without a Bezeichnung or with Aktiv off are skipped entirely and add
                    ' nothing to any total.
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' Net area is Flaeche minus Abzugsflaeche: a 20 m² entry with 4 m²
                        ' deducted adds 16 m² here and in every area total below.
                        VB_Allgemein.BauteilErgebnisse.Keller.Flaeche += (.Flaeche - .Abzugsflaeche)
                        VB_Allgemein.BauteilErgebnisse.Keller.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Keller.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Keller.UWB += .UWB

                        ' The reference values are added for every counted entry, whatever its
                        ' Zone_Bauteillage.
                        VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.UWB += .UWB_Referenz


                        ' Zone_Bauteillage 1 and 3 feed the outer totals and the HT_EnEV sums, and
                        ' 2 feeds the inner totals. Any other value adds only to the overall
                        ' totals above.
                        Select Case .Zone_Bauteillage
                            'Außenbauteile
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Keller.Umfassungsflaeche += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Keller.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Keller.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_Aussenbauteile += .FXUA_UWB
                                VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz

                                ' The HT_EnEV sums are collected only for outer entries, for the
                                ' building and for the reference building.
                                VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Keller_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV

                            Case 2
                                'Innenbauteile
                                VB_Allgemein.BauteilErgebnisse.Keller.Flaeche_Innenbauteile += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Keller.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Keller.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Keller.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' Only entries flagged for the window area share count here. Nutzungsart 0
                        ' to 2 and 5 go to the wall area, and 3, 4 and 6 go to the door area. Any
                        ' other value adds to neither, and this is independent of the outer or
                        ' inner split.
                        If .Berechnung_Fensterflaechenanteil = True Then
                            Select Case .Nutzungsart
                                Case 0 To 2, 5
                                    VB_Allgemein.BauteilErgebnisse.Keller.Aussenwandflaeche += (.Flaeche - .Abzugsflaeche)
                                Case 3 To 4, 6
                                    VB_Allgemein.BauteilErgebnisse.Keller.Tuerflaeche += (.Flaeche - .Abzugsflaeche)
                            End Select
                        End If
                    End If
                End With
            Next
        Catch ex As Exception
            ' An exception shows a message box and ends the loop early, leaving the totals partly
            ' summed for the entries read so far.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Area-weighted mean U-value over the counted Keller entries, using the net area and the
    ''' Keller.Flaeche total from Bauteil_Keller_Summen_Berechnen, which must run first. Example: 10
    ''' m² at 0.3 and 30 m² at 0.5 with a 40 m² total give 0.3*10/40 + 0.5*30/40 = 0.075 + 0.375 =
    ''' 0.45.
    ''' </summary>
    Public Sub Bauteil_Keller_U_Wert_Durchschnitt_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Keller.U_Wert_Durchschnitt = 0 'W/m²
            For i As Single = 1 To VB_Anzahl_BT_Keller
                With VB_BT_Keller(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' The total area stays constant throughout the loop, so adding each
                        ' entry's weighted share gives the same result as dividing one sum at the
                        ' end.
                        VB_Allgemein.BauteilErgebnisse.Keller.U_Wert_Durchschnitt += (.UWert * (.Flaeche - .Abzugsflaeche) / VB_Allgemein.BauteilErgebnisse.Keller.Flaeche)
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "Fenster"

    ''' <summary>
    ''' Calculates each counted Fenster entry with Class_NWB_Bauteil_Fenster, using the Nichtwohnbau
    ''' settings and zone temperatures.
    ''' </summary>
    Public Sub Bauteil_Fenster_NWB_18599_Berechnen()
        Try
            For i As Single = 1 To VB_Anzahl_BT_Fenster

                ' A new calculation object is created for every index. Clear is also called before
                ' use, so nothing carries over from one window to the next.
                Dim Klasse As New Class_NWB_Bauteil_Fenster
                Klasse.Konstante = VB_Konstante

                With VB_BT_Fenster(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Klasse.Clear()

                        ' The Referenzfenster index selects the reference window whose U, g and
                        ' TD65 values are copied onto the entry before it is handed to the class.
                        .UWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).UWert
                        .GWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).GWert
                        .TD65_Referenzfenster = VB_Referenzfenster(.Referenzfenster).TD65

                        ' A Himmelsrichtung greater than zero is used as an index into VB_BT_Wand,
                        ' and that wall's orientation and tilt are copied to the window. With
                        ' zero, Himmelsrichtung_Wand and Neigung_Wand are not changed here.
                        If .Himmelsrichtung > 0 Then
                            .Himmelsrichtung_Wand = VB_BT_Wand(.Himmelsrichtung).Himmelsrichtung
                            .Neigung_Wand = VB_BT_Wand(.Himmelsrichtung).Neigung
                        End If

                        Klasse.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        Klasse.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert
                        ' The target temperature comes from the zone in Zone1 for mode 0, from the
                        ' single-zone building for mode 1 and from the Anbau for mode 3. Any other
                        ' mode leaves DLL_Gebaeude_Solltemperatur unassigned here.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0 'Zonenweise
                                Klasse.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1 'Einzonenmodell
                                Klasse.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3 'Anbau
                                Klasse.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        ' DLL_Anbau is only ever set to True here and never to False, so the
                        ' default comes from the new object and Clear.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then
                            Klasse.DLL_Anbau = True
                        End If

                        ' Heating and cooling setpoints for both adjacent zones come from the
                        ' normal usage profile that each zone points to. Zone1 and Zone2 must
                        ' therefore be valid indices into VB_Zonen.
                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung

                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung


                        ' The fully prepared entry is passed in, Berechnung fills in its results,
                        ' and assigning DLL_Bauteil back is what stores them in VB_BT_Fenster(i).
                        Klasse.DLL_Bauteil = VB_BT_Fenster(i)
                        Klasse.Berechnung()
                        VB_BT_Fenster(i) = Klasse.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Calculates each counted Fenster entry with Class_Fenster, using the Wohnbau settings:
    ''' calculation method, location, thermal bridge factor and winter garden g-factor.
    ''' </summary>
    Public Sub Bauteil_Fenster_WB_4108_Berechnen()
        Try
            For i As Single = 1 To VB_Anzahl_BT_Fenster
                Dim Klasse As New Class_Fenster
                Klasse.Konstante = VB_Konstante
                With VB_BT_Fenster(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Klasse.Clear()

                        .UWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).UWert
                        .GWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).GWert
                        .TD65_Referenzfenster = VB_Referenzfenster(.Referenzfenster).TD65

                        If .Himmelsrichtung > 0 Then
                            .Himmelsrichtung_Wand = VB_BT_Wand(.Himmelsrichtung).Himmelsrichtung
                            .Neigung_Wand = VB_BT_Wand(.Himmelsrichtung).Neigung
                        End If

                        Klasse.DLL_Berechnungsverfahren = VB_Allgemein.Wohnbau.Berechnungsverfahren
                        ' The Wintergarten index of the window is always used to look up
                        ' Faktor_g_e, so it must be a valid index into VB_BT_Wintergarten even for
                        ' windows that do not border a winter garden.
                        Klasse.DLL_GWert_Wintergarten = VB_BT_Wintergarten(VB_BT_Fenster(i).Wintergarten).Faktor_g_e
                        Klasse.DLL_GEOLage = VB_Allgemein.Wohnbau.GEOLage
                        Klasse.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        ' As in the other window routines, the result only reaches the array
                        ' through the assignment back after Berechnung.
                        Klasse.DLL_Bauteil = VB_BT_Fenster(i)
                        Klasse.Berechnung()
                        VB_BT_Fenster(i) = Klasse.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Calculates each counted Fenster entry with Class_WB_Bauteil_Fenster. The only settings
    ''' passed are the Energiegesetz and the Wohnbau_18599 thermal bridge factor, on top of the
    ''' reference window and wall values copied onto the entry.
    ''' </summary>
    Public Sub Bauteil_Fenster_WB_18599_Berechnen()
        Try
            For i As Single = 1 To VB_Anzahl_BT_Fenster

                Dim Klasse As New Class_WB_Bauteil_Fenster
                Klasse.Konstante = VB_Konstante

                With VB_BT_Fenster(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Klasse.Clear()

                        .UWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).UWert
                        .GWert_Referenzfenster = VB_Referenzfenster(.Referenzfenster).GWert
                        .TD65_Referenzfenster = VB_Referenzfenster(.Referenzfenster).TD65

                        If .Himmelsrichtung > 0 Then
                            .Himmelsrichtung_Wand = VB_BT_Wand(.Himmelsrichtung).Himmelsrichtung
                            .Neigung_Wand = VB_BT_Wand(.Himmelsrichtung).Neigung
                        End If

                        Klasse.DLL_Energieeinsparverordnung = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        Klasse.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        Klasse.DLL_Bauteil = VB_BT_Fenster(i)
                        Klasse.Berechnung()
                        VB_BT_Fenster(i) = Klasse.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Fenster totals the same way as the Keller totals, but with the gross Flaeche of
    ''' each entry, because no deduction area is subtracted.
    ''' </summary>
    Public Sub Bauteil_Fenster_Summen_Berechnen()
        Try

            VB_Allgemein.BauteilErgebnisse.Fenster.Flaeche = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Fenster.UA = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.UWB = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Fenster.Umfassungsflaeche = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Fenster.Fensterflaeche = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Fenster.Tuerflaeche = 0 'm²

            VB_Allgemein.BauteilErgebnisse.Fenster.UA_Aussenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_Aussenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_Aussenbauteile = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Fenster.Flaeche_Innenbauteile = 0 'm²
            VB_Allgemein.BauteilErgebnisse.Fenster.UA_Innenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_Innenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_Innenbauteile = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.UWB = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_Aussenbauteile = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0 'W/K

            VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_HT_EnEV = 0 'W/K
            VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0 'W/K


            ' Only slots 1 to VB_Anzahl_BT_Fenster are visited, and only counted entries
            ' contribute. With a zero count every total stays at zero.
            For i As Single = 1 To VB_Anzahl_BT_Fenster
                With VB_BT_Fenster(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        VB_Allgemein.BauteilErgebnisse.Fenster.Flaeche += .Flaeche
                        VB_Allgemein.BauteilErgebnisse.Fenster.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Fenster.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Fenster.UWB += .UWB

                        VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.UWB += .UWB_Referenz

                        ' Zone_Bauteillage 1 and 3 are outer, 2 is inner, and other values add
                        ' only to the overall and reference totals above.
                        Select Case .Zone_Bauteillage
                            'Außenbauteile
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Fenster.Umfassungsflaeche += .Flaeche
                                VB_Allgemein.BauteilErgebnisse.Fenster.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_Aussenbauteile += .FXUA_UWB
                                VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz

                                VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Fenster_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV

                            Case 2
                                'Innenbauteile
                                VB_Allgemein.BauteilErgebnisse.Fenster.Flaeche_Innenbauteile += .Flaeche
                                VB_Allgemein.BauteilErgebnisse.Fenster.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Fenster.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' For flagged entries, Nutzungsart 0 to 3 counts as window area and 5 as
                        ' door area. Nutzungsart 4 and any other value add to neither.
                        If .Berechnung_Fensterflaechenanteil = True Then
                            Select Case .Nutzungsart
                                Case 0 To 3
                                    VB_Allgemein.BauteilErgebnisse.Fenster.Fensterflaeche += .Flaeche
                                Case 5
                                    VB_Allgemein.BauteilErgebnisse.Fenster.Tuerflaeche += .Flaeche
                            End Select
                        End If
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Area-weighted mean of UWert_Gesamt over the counted Fenster entries, divided by the
    ''' Fenster.Flaeche total from Bauteil_Fenster_Summen_Berechnen, which must run first. Example:
    ''' 2 m² at 1.1 and 6 m² at 1.3 with an 8 m² total give 0.275 + 0.975 = 1.25.
    ''' </summary>
    Public Sub Bauteil_Fenster_U_Wert_Durchschnitt_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Fenster.U_Wert_Durchschnitt = 0 'W/m²
            For i As Single = 1 To VB_Anzahl_BT_Fenster
                With VB_BT_Fenster(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' UWert_Gesamt is used here, not a plain UWert, and it is weighted by
                        ' gross Flaeche to match the way the area total was summed.
                        VB_Allgemein.BauteilErgebnisse.Fenster.U_Wert_Durchschnitt += (.UWert_Gesamt * .Flaeche / VB_Allgemein.BauteilErgebnisse.Fenster.Flaeche)
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

#End Region

End Module
