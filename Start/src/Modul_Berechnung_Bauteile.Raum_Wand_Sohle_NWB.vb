' Collects per-element results for rooms, walls and floor slabs from module-level arrays
' (VB_BT_Raum, VB_BT_Wand, VB_BT_Sohle, indexed 1 to their VB_Anzahl_ counts) into
' VB_Allgemein.BauteilErgebnisse. For walls and slabs, each active named element first gets values
' from its assigned buildup and zone data. It is then passed to a fresh calculation-library
' object, and the element returned after Berechnung replaces the array slot. The wall summing and
' averaging routines read the fields that calculation left.
' Bauteil_Wand_U_Wert_Durchschnitt_Berechnen divides by the total written by
' Bauteil_Wand_Summen_Berechnen, so the sums must run first. Each routine shows any exception in a
' message box and stops its loop there, keeping whatever was already written.
Partial Module Modul_Berechnung_Bauteile
#Region "1.4 Raum"


#Region "1.4.2 Raum Nichtwohnbau"
#Region "1.4.2.1 Raum Nichtwohnbau nach DIN 18599"

    ''' <summary>
    ''' Sums area and volume of all active, named rooms into BauteilErgebnisse.Raum. Nutzflaeche is
    ''' reset here together with the other totals.
    ''' </summary>
    Sub Bauteil_Raum_NWB_18599_Berechnen()
        ' Totals are zeroed before summing, so repeated runs do not accumulate. An element counts
        ' only with a non-empty Bezeichnung and Aktiv True, and only slots 1 to VB_Anzahl_BT_Raum
        ' are scanned, so index 0 is never read.
        Try
            VB_Allgemein.BauteilErgebnisse.Raum.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Bruttovolumen = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nettovolumen = 0

            For i = 1 To VB_Anzahl_BT_Raum
                With VB_BT_Raum(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        VB_Allgemein.BauteilErgebnisse.Raum.Flaeche += .Bruttoflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche += .Nettoflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche += .Nutzflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Bruttovolumen += .Bruttovolumen
                        ' The Nettovolumen total is built from each room's Lueftungsvolumen, so
                        ' anything reading this total gets the summed ventilation volume.
                        VB_Allgemein.BauteilErgebnisse.Raum.Nettovolumen += .Lueftungsvolumen
                    End If
                End With
            Next
        Catch ex As Exception
            ' On any exception the message and stack trace are shown and the routine returns; the
            ' totals then hold only the rooms summed before the failure.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "1.4.2.2 Raum Wohnbau nach DIN 4108 und EnEV 2009"
    ''' <summary>
    ''' Same reset-and-sum as the non-residential 18599 routine, including Nutzflaeche and the
    ''' Lueftungsvolumen-based Nettovolumen. The three room routines have identical bodies, so a
    ''' change to one needs the same change in the others to keep modes consistent.
    ''' </summary>
    Sub Bauteil_Raum_WB_4108_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Raum.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Bruttovolumen = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nettovolumen = 0

            For i = 1 To VB_Anzahl_BT_Raum
                With VB_BT_Raum(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        VB_Allgemein.BauteilErgebnisse.Raum.Flaeche += .Bruttoflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche += .Nettoflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche += .Nutzflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Bruttovolumen += .Bruttovolumen
                        VB_Allgemein.BauteilErgebnisse.Raum.Nettovolumen += .Lueftungsvolumen
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "1.4.2.3 Raum Wohnbau nach EnEV 2014 und DIN 18599"
    ''' <summary>
    ''' Identical reset-and-sum for the residential 18599 mode; all three room routines write the
    ''' same BauteilErgebnisse.Raum fields.
    ''' </summary>
    Sub Bauteil_Raum_WB_18599_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Raum.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Bruttovolumen = 0
            VB_Allgemein.BauteilErgebnisse.Raum.Nettovolumen = 0

            For i = 1 To VB_Anzahl_BT_Raum
                With VB_BT_Raum(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        VB_Allgemein.BauteilErgebnisse.Raum.Flaeche += .Bruttoflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche += .Nettoflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche += .Nutzflaeche
                        VB_Allgemein.BauteilErgebnisse.Raum.Bruttovolumen += .Bruttovolumen
                        VB_Allgemein.BauteilErgebnisse.Raum.Nettovolumen += .Lueftungsvolumen
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

#End Region

#End Region

#Region "1.5 Wand"

#Region "1.5.2 Wand Nichtwohnbau"
#Region "1.5.2.1 Wand Nichtwohnbau nach DIN 18599"

    ''' <summary>
    ''' For each active named wall, copies U-value and surface resistances from the buildup at index
    ''' .Bauteilaufbauten. It passes regulation, thermal-bridge value, setpoint and zone
    ''' temperatures to a fresh library object, runs Berechnung and stores the returned element in
    ''' slot i.
    ''' </summary>
    Sub Bauteil_Wand_NWB_18599_Berechnen()
        Try
            Dim InstanzBauteilWand As DLL_18599.Class_NWB_Bauteil_Wand

            For i = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' A new instance per wall keeps settings such as the Anbau flag from
                        ' carrying over to the next wall. Konstante is set before Clear, so Clear
                        ' runs with the constants in place.
                        InstanzBauteilWand = New DLL_18599.Class_NWB_Bauteil_Wand()
                        InstanzBauteilWand.Konstante = VB_Konstante
                        InstanzBauteilWand.Clear()

                        ' These copies go into the element before it is handed to the library
                        ' below, so Berechnung sees the buildup's current U, Rsi and Rse. An index
                        ' outside VB_Bauteilaufbauten throws and ends the loop.
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert

                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        InstanzBauteilWand.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        InstanzBauteilWand.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        ' The setpoint source follows the calculation mode: 0 takes the wall's
                        ' first zone, 1 the single-zone building, 3 the annex. For any other value
                        ' no setpoint is assigned and the instance keeps what Clear left.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                InstanzBauteilWand.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1
                                InstanzBauteilWand.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3
                                InstanzBauteilWand.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        ' Only ever sets the flag; when Anbau_P9_A4 is False the fresh instance's
                        ' own value stands.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then InstanzBauteilWand.DLL_Anbau = True

                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        ' Cooling temperatures are stored 2 below the profile setpoint, so a
                        ' profile value of 26 gives 24, while heating temperatures are taken
                        ' unchanged. Both zones are looked up through the zone's normal usage
                        ' profile number, so Zone1 and Zone2 must index valid zones.
                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung - 2
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung - 2

                        ' The element, with the fields set above, goes into the library and the
                        ' calculated element replaces slot i. UA, FXUA, UWB and UWert read later
                        ' by the summing routines come from this result.
                        InstanzBauteilWand.DLL_Bauteil = VB_BT_Wand(i)
                        InstanzBauteilWand.Berechnung()
                        VB_BT_Wand(i) = InstanzBauteilWand.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "1.5.2.2 Wand Wohnbau nach DIN 4108 und EnEV 2009"

    ''' <summary>
    ''' Residential DIN 4108 variant: fills the buildup values as above but passes only the
    ''' residential thermal-bridge value. No regulation, setpoint or zone temperatures are set.
    ''' </summary>
    Sub Bauteil_Wand_WB_4108_Berechnen()
        Try
            Dim InstanzBauteilWand As DLL_4108.Class_Wand

            For i = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        InstanzBauteilWand = New DLL_4108.Class_Wand()
                        InstanzBauteilWand.Konstante = VB_Konstante
                        InstanzBauteilWand.Clear()

                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert

                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        InstanzBauteilWand.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert


                        InstanzBauteilWand.DLL_Bauteil = VB_BT_Wand(i)
                        InstanzBauteilWand.Berechnung()
                        VB_BT_Wand(i) = InstanzBauteilWand.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "1.5.2.3 Wand nach EnEV 2014 und DIN 18599"
    ''' <summary>
    ''' Residential DIN 18599 variant: passes the residential regulation setting and the
    ''' thermal-bridge value from the residential 18599 settings, with no setpoint or zone
    ''' temperatures.
    ''' </summary>
    Sub Bauteil_Wand_WB_18599_Berechnen()
        Try
            Dim InstanzBauteilWand As DLL_18599.Class_WB_Bauteil_Wand

            For i = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        InstanzBauteilWand = New DLL_18599.Class_WB_Bauteil_Wand()
                        InstanzBauteilWand.Konstante = VB_Konstante
                        InstanzBauteilWand.Clear()

                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert

                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        InstanzBauteilWand.DLL_Energieeinsparverordnung = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        InstanzBauteilWand.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        InstanzBauteilWand.DLL_Bauteil = VB_BT_Wand(i)
                        InstanzBauteilWand.Berechnung()
                        VB_BT_Wand(i) = InstanzBauteilWand.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

#End Region




#Region "1.5.5 Wand Zusammenfassung"

    ''' <summary>
    ''' Totals over active named walls, all on net area (Flaeche minus Abzugsflaeche). The actual
    ''' and Referenzgebaeude sums are reset together so both describe the same set of walls.
    ''' </summary>
    Public Sub Bauteil_Wand_Summen_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Wand.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Wand.UA = 0
            VB_Allgemein.BauteilErgebnisse.Wand.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Wand.UWB = 0

            VB_Allgemein.BauteilErgebnisse.Wand.Umfassungsflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Wand.Aussenwandflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Wand.UA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand.Flaeche_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand.UA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand.FXUA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_Innenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.UWB = 0
            VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_HT_EnEV = 0
            VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0

            For i = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' A wall with Flaeche 20 and Abzugsflaeche 5 adds 15; every active wall
                        ' counts here whatever its Zone_Bauteillage.
                        VB_Allgemein.BauteilErgebnisse.Wand.Flaeche += (.Flaeche - .Abzugsflaeche)

                        VB_Allgemein.BauteilErgebnisse.Wand.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Wand.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Wand.UWB += .UWB

                        ' Reference sums collect only FXUA, FXUA_UWB and UWB; no reference UA or
                        ' area is kept.
                        VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.UWB += .UWB_Referenz

                        ' Zone_Bauteillage 1 and 3 go to the Aussenbauteile totals,
                        ' Umfassungsflaeche and the EnEV HT sums, while 2 goes to the
                        ' Innenbauteile totals. Any other value adds only to the overall totals
                        ' above.
                        Select Case .Zone_Bauteillage
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Wand.Umfassungsflaeche += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Wand.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Wand.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_Aussenbauteile += .FXUA_UWB

                                VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz

                                VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Wand_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV
                            Case 2
                                VB_Allgemein.BauteilErgebnisse.Wand.Flaeche_Innenbauteile += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Wand.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Wand.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Wand.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' Aussenwandflaeche depends only on this flag, not on Zone_Bauteillage, so
                        ' a wall can count here while also counted under Innenbauteile, or be left
                        ' out though its lage is 1 or 3.
                        If .Berechnung_Fensterflaechenanteil = True Then
                            VB_Allgemein.BauteilErgebnisse.Wand.Aussenwandflaeche += (.Flaeche - .Abzugsflaeche)
                        End If

                    End If
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Area-weighted mean U-value: each wall adds UWert times its net area divided by Wand.Flaeche.
    ''' With walls of U 0.2 on 30 m² and U 0.5 on 10 m², and a total of 40, the result is 0.15 +
    ''' 0.125 = 0.275.
    ''' </summary>
    Public Sub Bauteil_Wand_U_Wert_Durchschnitt_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Wand.U_Wert_Durchschnitt = 0
            For i = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' Wand.Flaeche must already hold the net total from
                        ' Bauteil_Wand_Summen_Berechnen for the same walls, or every term is
                        ' scaled by a stale total. Walls of every Zone_Bauteillage are included,
                        ' matching that total.
                        VB_Allgemein.BauteilErgebnisse.Wand.U_Wert_Durchschnitt += .UWert * (.Flaeche - .Abzugsflaeche) / VB_Allgemein.BauteilErgebnisse.Wand.Flaeche
                    End If
                End With
            Next

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region
#End Region
#Region "1.6 Sohle"
#Region "1.6.2 Sohle Nichtwohnbau"
#Region "1.6.2.1 Sohle Nichtwohnbau nach DIN 18599"
    ''' <summary>
    ''' Slab counterpart of the non-residential wall routine: besides the buildup values and
    ''' setpoint, it sets the slab perimeter Umfang from the same mode-dependent source before
    ''' calculating.
    ''' </summary>
    Sub Bauteil_Sohle_NWB_18599_Berechnen()
        Try
            For i = 1 To VB_Anzahl_BT_Sohle
                ' Declared with New inside the loop, so each slot, skipped or not, gets a fresh
                ' instance.
                Dim InstanzBauteilSohle As New DLL_18599.Class_NWB_Bauteil_Sohle
                With VB_BT_Sohle(i)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        InstanzBauteilSohle.Clear()
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert

                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        ' For modes 0, 1 and 3, perimeter and setpoint come from the first zone,
                        ' the single-zone building or the annex. For other values Umfang keeps
                        ' whatever the element already held.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                .Umfang = VB_Zonen(.Zone1).Sohlenumfang
                                InstanzBauteilSohle.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1
                                .Umfang = VB_Einzonengebaeude.Sohlenumfang
                                InstanzBauteilSohle.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3
                                .Umfang = VB_Anbau.Sohlenumfang
                                InstanzBauteilSohle.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        InstanzBauteilSohle.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        InstanzBauteilSohle.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then InstanzBauteilSohle.DLL_Anbau = True

                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        ' Cooling temperatures are taken from the profile as they stand, without
                        ' the 2-degree reduction the wall routine applies.
                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung

                        ' The slab goes into the library with Umfang and temperatures already set,
                        ' and the calculated result replaces slot i.
                        InstanzBauteilSohle.DLL_Bauteil = VB_BT_Sohle(i)
                        InstanzBauteilSohle.Berechnung()
                        VB_BT_Sohle(i) = InstanzBauteilSohle.DLL_Bauteil
                    End If
                End With
            Next
        Catch ex As Exception
            ' On failure, slabs before the failing one are already recalculated and later ones
            ' keep their previous results.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region
#End Region

#End Region

End Module
