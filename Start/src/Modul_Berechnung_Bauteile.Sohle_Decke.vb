' Runs the per-component heat-transfer calculations for floor slabs (Sohle) and ceilings (Decke),
' then builds totals and an average U-value from the slab results. Each calculation routine walks
' the global component list from index 1 and skips entries that have no name or are not marked
' active. For each remaining entry it copies the U-value and surface resistances of the referenced
' layer build-up onto the record. It then passes the record and project-wide settings to a
' calculation object from DLL_4108 or DLL_18599 and stores the returned record back in the same
' slot. The slab summation rebuilds the totals in VB_Allgemein.BauteilErgebnisse from those stored
' results, and the average routine divides by the total slab area found there, so it must run
' after the summation.
Option Strict Off
Option Explicit On

Partial Module Modul_Berechnung_Bauteile


    Public Sub Bauteil_Sohle_WB_4108_Berechnen()

        Try

            ' The counter is a Single that CInt converts at every array access; the loop covers
            ' indices 1 through the component count, so slot 0 is never read here.
            Dim i As Single

            For i = 1 To VB_Anzahl_BT_Sohle

                ' A new calculation object is created on every pass, even for entries that are
                ' then skipped, and Clear is called before it is used.
                Dim Class_Sohle_DLL As New DLL_4108.Class_Sohle

                With VB_BT_Sohle(CInt(i))

                    ' Entries with an empty name or with Aktiv set to False are left untouched and
                    ' keep whatever results they held before.
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Class_Sohle_DLL.Clear()

                        ' Bauteilaufbauten holds the index of the layer build-up; its U-value and
                        ' its inner and outer surface resistances are copied onto the component so
                        ' they travel with the record into the calculation.
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSEWert

                        'Umfang eintragen
                        .Umfang = VB_Allgemein.Wohnbau.Sohlenumfang

                        ' Every active slab gets the same perimeter from the residential settings,
                        ' set just above; the calculation method and the thermal bridge surcharge
                        ' also come from the Wohnbau block.
                        Class_Sohle_DLL.DLL_Berechnungsverfahren = VB_Allgemein.Wohnbau.Berechnungsverfahren
                        Class_Sohle_DLL.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert
                        ' The record is handed over only after the layer values and perimeter are
                        ' filled in, so the calculation starts from the updated entry.
                        Class_Sohle_DLL.DLL_Bauteil = VB_BT_Sohle(CInt(i))
                        Class_Sohle_DLL.Berechnung()
                        ' Writing DLL_Bauteil back into the array slot is how the results reach
                        ' the list that the summation routines read later.
                        VB_BT_Sohle(CInt(i)) = Class_Sohle_DLL.DLL_Bauteil

                    End If

                End With


            Next



        Catch ex As Exception

            ' An exception in any entry ends the whole loop, so later entries keep their previous
            ' results.
            MsgBox(ex.Message + "-" + ex.StackTrace)


        End Try


    End Sub


    ''' <summary>
    ''' Follows the same flow as the 4108 slab routine, but takes the perimeter from
    ''' VB_Wohnbau_18599 and passes the energy regulation setting instead of a calculation method.
    ''' </summary>
    Public Sub Bauteil_Sohle_WB_18599_Berechnen()


        Try

            Dim i As Single

            For i = 1 To VB_Anzahl_BT_Sohle

                Dim Class_Sohle_DLL As New DLL_18599.Class_WB_Bauteil_Sohle

                With VB_BT_Sohle(CInt(i))

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Class_Sohle_DLL.Clear()

                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSEWert

                        'Umfang eintragen
                        .Umfang = VB_Wohnbau_18599.Sohlenumfang

                        ' Energiegesetz is converted with CInt before it is passed on; the
                        ' surcharge comes from Wohnbau_18599, not from Wohnbau.
                        Class_Sohle_DLL.DLL_Energieeinsparverordnung = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
                        Class_Sohle_DLL.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert
                        Class_Sohle_DLL.DLL_Bauteil = VB_BT_Sohle(CInt(i))
                        Class_Sohle_DLL.Berechnung()
                        VB_BT_Sohle(CInt(i)) = Class_Sohle_DLL.DLL_Bauteil

                    End If

                End With

            Next


        Catch ex As Exception

            MsgBox(ex.Message + "-" + ex.StackTrace)

        End Try


    End Sub

    Public Sub Bauteil_Sohle_Summen_Berechnen()

        Try
            Dim i As Single

            ' All totals are reset first so that a repeated call rebuilds them instead of adding
            ' to the previous run.
            With VB_Allgemein.BauteilErgebnisse

                .Sohle.Flaeche = 0
                .Sohle.UA = 0
                .Sohle.FXUA = 0
                .Sohle.FXUA_UWB = 0
                .Sohle.UWB = 0
                .Sohle.Umfassungsflaeche = 0
                .Sohle.Aussenwandflaeche = 0

                .Sohle.UA_Aussenbauteile = 0
                .Sohle.FXUA_Aussenbauteile = 0
                .Sohle.FXUA_UWB_Aussenbauteile = 0
                .Sohle.Flaeche_Innenbauteile = 0
                .Sohle.UA_Innenbauteile = 0
                .Sohle.FXUA_Innenbauteile = 0
                .Sohle.FXUA_UWB_Innenbauteile = 0

                .Sohle_Referenzgebaeude.FXUA = 0
                .Sohle_Referenzgebaeude.FXUA_UWB = 0
                .Sohle_Referenzgebaeude.UWB = 0
                .Sohle_Referenzgebaeude.FXUA_Aussenbauteile = 0
                .Sohle_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0

                .Sohle.FXUA_UWB_HT_EnEV = 0
                .Sohle_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0

            End With

            For i = 1 To VB_Anzahl_BT_Sohle

                With VB_BT_Sohle(CInt(i))

                    ' Net area is Flaeche minus Abzugsflaeche; for example, 80 with 5 deducted
                    ' adds 75 to Flaeche and, depending on Zone_Bauteillage, also to
                    ' Umfassungsflaeche or Flaeche_Innenbauteile.
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        'Summe bilden
                        VB_Allgemein.BauteilErgebnisse.Sohle.Flaeche += (.Flaeche - .Abzugsflaeche)

                        ' U·A, the area-weighted sums with and without thermal bridge surcharge,
                        ' and the reference-building values are summed over every active slab,
                        ' whatever its position.
                        VB_Allgemein.BauteilErgebnisse.Sohle.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Sohle.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Sohle.UWB += .UWB

                        VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.UWB += .UWB_Referenz

                        ' Positions 1 and 3 count as exterior and 2 as interior; any other value
                        ' adds only to the overall totals above.
                        Select Case .Zone_Bauteillage
                            Case 1, 3
                                'Außenbauteile
                                VB_Allgemein.BauteilErgebnisse.Sohle.Umfassungsflaeche += (.Flaeche - .Abzugsflaeche)

                                VB_Allgemein.BauteilErgebnisse.Sohle.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_UWB_Aussenbauteile += .FXUA_UWB

                                VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz

                                ' The FXUA_UWB_HT_EnEV sums for the design and the reference
                                ' building are collected only for positions 1 and 3.
                                VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Sohle_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV

                            Case 2
                                'Innenbauteile

                                VB_Allgemein.BauteilErgebnisse.Sohle.Flaeche_Innenbauteile += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Sohle.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Sohle.FXUA_UWB_Innenbauteile += .FXUA_UWB

                        End Select

                        ' This total depends only on the flag and not on the position, so a slab
                        ' can count here and in either position group.
                        If .Berechnung_Fensterflaechenanteil = True Then

                            VB_Allgemein.BauteilErgebnisse.Sohle.Aussenwandflaeche += (.Flaeche - .Abzugsflaeche)

                        End If

                    End If

                End With

            Next


        Catch ex As Exception

            MsgBox(ex.Message + "-" + ex.StackTrace)

        End Try


    End Sub

    Public Sub Bauteil_Sohle_U_Wert_Durchschnitt_Berechnen()


        Try

            Dim i As Single

            ' Sohle.Flaeche must already hold the net total from Bauteil_Sohle_Summen_Berechnen,
            ' which uses the same active filter, so the weights add up to one. Example: U 0.3 on
            ' 60 and U 0.5 on 40 with a total of 100 give 0.18 + 0.20 = 0.38.
            VB_Allgemein.BauteilErgebnisse.Sohle.U_Wert_Durchschnitt = 0

            For i = 1 To VB_Anzahl_BT_Sohle

                With VB_BT_Sohle(CInt(i))

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        'Summe bilden
                        VB_Allgemein.BauteilErgebnisse.Sohle.U_Wert_Durchschnitt += (.UWert * (.Flaeche - .Abzugsflaeche) / VB_Allgemein.BauteilErgebnisse.Sohle.Flaeche)

                    End If

                End With

            Next


        Catch ex As Exception

            MsgBox(ex.Message + "-" + ex.StackTrace)

        End Try

    End Sub
    Public Sub Bauteil_Decke_NWB_18599_Berechnen()


        Try

            Dim i As Single

            For i = 1 To VB_Anzahl_BT_Decke

                Dim Class_Decke_DLL As New DLL_18599.Class_NWB_Bauteil_Decke

                ' Konstante is set on each new object before the active check, so skipped entries
                ' get it as well.
                Class_Decke_DLL.Konstante = VB_Konstante

                With VB_BT_Decke(CInt(i))

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Class_Decke_DLL.Clear()

                        'Bauteilaufbauten eintragen
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSEWert

                        ' The non-residential energy law setting is passed without a CInt
                        ' conversion, unlike in the residential routines.
                        Class_Decke_DLL.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                        Class_Decke_DLL.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        ' The source of the set temperature depends on the calculation mode: 0
                        ' uses the component's first zone, 1 the single-zone building and 3 the
                        ' annex; any other value assigns nothing here.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                Class_Decke_DLL.DLL_Gebaeude_Solltemperatur = VB_Zonen(CInt(.Zone1)).Raum_Solltemperatur
                            Case 1
                                Class_Decke_DLL.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3
                                Class_Decke_DLL.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select


                        ' DLL_Anbau is only ever set to True here; when the flag is off, the value
                        ' left by Clear applies.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then

                            Class_Decke_DLL.DLL_Anbau = True

                        End If

                        ' The heating and cooling set points for both adjacent zones are looked up
                        ' through each zone's normal usage profile number and stored on the record
                        ' before it is handed over. Zone1 and Zone2 must therefore index existing
                        ' zones, and those zones must point to existing profiles.
                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(CInt(VB_Zonen(CInt(.Zone1)).Nutzungsprofil_Normal_Nr)).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(CInt(VB_Zonen(CInt(.Zone2)).Nutzungsprofil_Normal_Nr)).Raum_Solltemperatur_Heizung

                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(CInt(VB_Zonen(CInt(.Zone1)).Nutzungsprofil_Normal_Nr)).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(CInt(VB_Zonen(CInt(.Zone2)).Nutzungsprofil_Normal_Nr)).Raum_Solltemperatur_Kuehlung


                        Class_Decke_DLL.DLL_Bauteil = VB_BT_Decke(CInt(i))
                        Class_Decke_DLL.Berechnung()
                        ' The returned record, with its results, replaces the entry in the list.
                        VB_BT_Decke(CInt(i)) = Class_Decke_DLL.DLL_Bauteil

                    End If

                End With

            Next

        Catch ex As Exception

            MsgBox(ex.Message + "-" + ex.StackTrace)

        End Try

    End Sub
    ''' <summary>
    ''' The residential 4108 ceiling calculation passes only the thermal bridge surcharge from the
    ''' Wohnbau block, with no calculation method or energy regulation setting.
    ''' </summary>
    Public Sub Bauteil_Decke_WB_4108_Berechnen()


        Try

            Dim i As Single

            For i = 1 To VB_Anzahl_BT_Decke

                Dim Class_Decke_DLL As New DLL_4108.Class_Decke

                Class_Decke_DLL.Konstante = VB_Konstante

                With VB_BT_Decke(CInt(i))

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Class_Decke_DLL.Clear()

                        'Bauteilaufbauten eintragen
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSEWert

                        Class_Decke_DLL.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        Class_Decke_DLL.DLL_Bauteil = VB_BT_Decke(CInt(i))
                        Class_Decke_DLL.Berechnung()
                        VB_BT_Decke(CInt(i)) = Class_Decke_DLL.DLL_Bauteil

                    End If

                End With

            Next

        Catch ex As Exception

            MsgBox(ex.Message + "-" + ex.StackTrace)

        End Try


    End Sub
    ''' <summary>
    ''' The residential 18599 ceiling calculation uses the Wohnbau_18599 surcharge and the
    ''' residential energy law, converted with CInt, and otherwise matches the 4108 ceiling routine.
    ''' </summary>
    Public Sub Bauteil_Decke_WB_18599_Berechnen()


        Try

            Dim i As Single

            For i = 1 To VB_Anzahl_BT_Decke

                Dim Class_Decke_DLL As New DLL_18599.Class_WB_Bauteil_Decke

                Class_Decke_DLL.Konstante = VB_Konstante

                With VB_BT_Decke(CInt(i))

                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Class_Decke_DLL.Clear()

                        'Bauteilaufbauten eintragen
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(CInt(.Bauteilaufbauten)).RSEWert

                        Class_Decke_DLL.DLL_Energieeinsparverordnung = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)

                        Class_Decke_DLL.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        Class_Decke_DLL.DLL_Bauteil = VB_BT_Decke(CInt(i))
                        Class_Decke_DLL.Berechnung()
                        VB_BT_Decke(CInt(i)) = Class_Decke_DLL.DLL_Bauteil

                    End If

                End With

            Next

        Catch ex As Exception

            MsgBox(ex.Message + "-" + ex.StackTrace)

        End Try


    End Sub


End Module
