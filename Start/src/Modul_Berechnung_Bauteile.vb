' Runs the component calculation for three calculation paths: NWB 18599, WB 4108 and WB 18599.
' Each path calls the same fixed sequence: language setup, the window and roof-window passes, then
' the deduction of opening areas from walls and roofs. After that come the per-element passes for
' rooms, each opaque component group and TWD, then group sums, then average U-values, and last the
' construction-usage lists. The two helpers shown here work on the shared module-level arrays
' VB_BT_* and VB_Bauteilaufbauten, indexed from 1 up to the matching VB_Anzahl_* count. The usage
' lists copy element names and areas, so they are built after every other pass.
Partial Module Modul_Berechnung_Bauteile

    ' NWB 
    Public Sub Bauteile_NWB_18599_Berechnen()

        ' Bauteildaten Sprache
        Call Bauteil_DLL_Sprache()

        ' Bauteilwerte berechnen

        Call Bauteil_Fenster_NWB_18599_Berechnen()
        ' The window and roof-window passes run before Bauteil_Abzugsflaeche, which sums window
        ' and roof-window areas; both passes are called again after the opaque elements.
        Call Bauteil_Dachfenster_NWB_18599_Berechnen()
        Call Bauteil_Abzugsflaeche()
        Call Bauteil_Raum_NWB_18599_Berechnen()
        Call Bauteil_Wand_NWB_18599_Berechnen()
        Call Bauteil_Sohle_NWB_18599_Berechnen()
        Call Bauteil_Decke_NWB_18599_Berechnen()
        Call Bauteil_Dach_NWB_18599_Berechnen()
        Call Bauteil_Abseite_NWB_18599_Berechnen()
        Call Bauteil_Keller_NWB_18599_Berechnen()
        Call Bauteil_Fenster_NWB_18599_Berechnen()
        Call Bauteil_Dachfenster_NWB_18599_Berechnen()
        Call Bauteil_TWD_NWB_18599_Berechnen()
        ' Group sums follow all per-element passes, and the U-value averages follow the sums, in
        ' the same order in all three paths.
        Call Bauteil_Wand_Summen_Berechnen()
        Call Bauteil_Sohle_Summen_Berechnen()
        Call Bauteil_Decke_Summen_Berechnen()
        Call Bauteil_Dach_Summen_Berechnen()
        Call Bauteil_Abseite_Summen_Berechnen()
        Call Bauteil_Keller_Summen_Berechnen()
        Call Bauteil_Fenster_Summen_Berechnen()
        Call Bauteil_Dachfenster_Summen_Berechnen()
        Call Bauteil_Wand_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Sohle_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Decke_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Dach_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Abseite_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Keller_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Fenster_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Dachfenster_U_Wert_Durchschnitt_Berechnen()

        ' Bauteilaufbauten der einzelnen Bauelemente aus DLL 4108 auf die eigene Datenstruktur hinzufügen              
        Call Bauteilaufbauten_Zuordnung()

    End Sub

    ' WB
    Public Sub Bauteile_WB_4108_Berechnen()

        Call Bauteil_DLL_Sprache()


        ' Bauteilwerte diverser Bauelemente für den Norm-Winterbetrieb (rPH für alle Bauelemente > 0,5) bis 
        ' zum Endergebnis aus DLL 4108 auf die eigene Datenstruktur hinzufügen              
        Call Bauteil_Fenster_WB_4108_Berechnen()
        Call Bauteil_Dachfenster_WB_4108_Berechnen()

        Call Bauteil_Abzugsflaeche()

        ' Bauteilwerte berechnen
        Call Bauteil_Raum_WB_4108_Berechnen()
        Call Bauteil_Wand_WB_4108_Berechnen()
        Call Bauteil_Sohle_WB_4108_Berechnen()
        Call Bauteil_Decke_WB_4108_Berechnen()
        Call Bauteil_Dach_WB_4108_Berechnen()
        Call Bauteil_Abseite_WB_4108_Berechnen()
        Call Bauteil_Keller_WB_4108_Berechnen()
        Call Bauteil_Fenster_WB_4108_Berechnen()
        Call Bauteil_Dachfenster_WB_4108_Berechnen()
        Call Bauteil_TWD_WB_4108_Berechnen()

        Call Bauteil_Wand_Summen_Berechnen()
        Call Bauteil_Sohle_Summen_Berechnen()
        Call Bauteil_Decke_Summen_Berechnen()
        Call Bauteil_Dach_Summen_Berechnen()
        Call Bauteil_Abseite_Summen_Berechnen()
        Call Bauteil_Keller_Summen_Berechnen()
        Call Bauteil_Fenster_Summen_Berechnen()
        Call Bauteil_Dachfenster_Summen_Berechnen()

        Call Bauteil_Wand_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Sohle_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Decke_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Dach_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Abseite_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Keller_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Fenster_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Dachfenster_U_Wert_Durchschnitt_Berechnen()

        ' Bauteilaufbauten der einzelnen Bauelemente aus DLL 4108 auf die eigene Datenstruktur hinzufügen              
        Call Bauteilaufbauten_Zuordnung()

    End Sub

    ' WB
    Public Sub Bauteile_WB_18599_Berechnen()

        ' Bauteilwerte diverser Bauelemente für den Norm-Winterbetrieb (rPH für alle Bauelemente > 0,5) bis 
        ' zum Endergebnis aus DLL 4108 auf die eigene Datenstruktur hinzufügen              
        Call Bauteil_DLL_Sprache()
        Call Bauteil_Fenster_WB_18599_Berechnen()
        Call Bauteil_Dachfenster_WB_18599_Berechnen()

        Call Bauteil_Abzugsflaeche()


        ' Bauteilwerte berechnen
        Call Bauteil_Raum_WB_18599_Berechnen()
        Call Bauteil_Wand_WB_18599_Berechnen()
        Call Bauteil_Sohle_WB_18599_Berechnen()
        Call Bauteil_Decke_WB_18599_Berechnen()
        Call Bauteil_Dach_WB_18599_Berechnen()
        Call Bauteil_Abseite_WB_18599_Berechnen()
        Call Bauteil_Keller_WB_18599_Berechnen()
        Call Bauteil_Fenster_WB_18599_Berechnen()
        Call Bauteil_Dachfenster_WB_18599_Berechnen()
        Call Bauteil_TWD_WB_18599_Berechnen()

        Call Bauteil_Wand_Summen_Berechnen()
        Call Bauteil_Sohle_Summen_Berechnen()
        Call Bauteil_Decke_Summen_Berechnen()
        Call Bauteil_Dach_Summen_Berechnen()
        Call Bauteil_Abseite_Summen_Berechnen()
        Call Bauteil_Keller_Summen_Berechnen()
        Call Bauteil_Fenster_Summen_Berechnen()
        Call Bauteil_Dachfenster_Summen_Berechnen()

        Call Bauteil_Wand_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Sohle_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Decke_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Dach_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Abseite_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Keller_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Fenster_U_Wert_Durchschnitt_Berechnen()
        Call Bauteil_Dachfenster_U_Wert_Durchschnitt_Berechnen()

        ' Bauteilaufbauten der einzelnen Bauelemente aus DLL 4108 auf die eigene Datenstruktur hinzufügen              
        Call Bauteilaufbauten_Zuordnung()

    End Sub

    ''' <summary>
    ''' Recomputes each wall's and each roof's Abzugsflaeche. It sums Flaeche over the active, named
    ''' windows (for walls) or roof windows (for roofs) whose Himmelsrichtung equals that wall's or
    ''' roof's index. Example: active windows with Himmelsrichtung 2 and areas 1.5 and 2.0 give wall
    ''' 2 an Abzugsflaeche of 3.5.
    ''' </summary>
    Public Sub Bauteil_Abzugsflaeche()

        For Wand As Single = 1 To VB_Anzahl_BT_Wand

            ' Reset before summing, so repeated calculation runs do not accumulate area.
            VB_BT_Wand(Wand).Abzugsflaeche = 0

            For Fenster As Single = 1 To VB_Anzahl_BT_Fenster
                With VB_BT_Fenster(Fenster)
                    ' Unnamed or inactive windows are skipped and deduct nothing.
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' Himmelsrichtung serves as the index of the host wall; a window whose
                        ' value matches no wall index from 1 to VB_Anzahl_BT_Wand is deducted from
                        ' no wall.
                        If .Himmelsrichtung = Wand Then
                            VB_BT_Wand(Wand).Abzugsflaeche += .Flaeche
                        End If
                    End If
                End With
            Next Fenster
        Next Wand
        For Dach As Single = 1 To VB_Anzahl_BT_Dach
            VB_BT_Dach(Dach).Abzugsflaeche = 0
            For DachFenster As Single = 1 To VB_Anzahl_BT_Dachfenster
                With VB_BT_Dachfenster(DachFenster)
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        ' Roof windows are matched against roof indices in the same way.
                        If .Himmelsrichtung = Dach Then
                            VB_BT_Dach(Dach).Abzugsflaeche += .Flaeche
                        End If
                    End If
                End With
            Next DachFenster
        Next Dach
    End Sub

    ''' <summary>
    ''' Lists for each construction the walls, floor slabs, ceilings, roofs, cellar walls and knee
    ''' walls that use it, from Zuweisung slot 1 on, for the assignment table of the construction
    ''' dialog. The lists of the previous run are cleared first.
    ''' </summary>
    Public Sub Bauteilaufbauten_Zuordnung()
        ' Emptying every list lets the free-slot search below start over at slot 1; constructions
        ' without a Zuweisung array are left as they are.
        For Nr As Integer = 1 To CInt(VB_Anzahl_Bauteilaufbauten)
            With VB_Bauteilaufbauten(Nr)
                If .Zuweisung IsNot Nothing Then Array.Clear(.Zuweisung, 0, .Zuweisung.Length)
            End With
        Next
        ' Groups are processed in this fixed order, so a construction's slots fill with walls
        ' first, then floor slabs, ceilings, roofs, cellar walls and knee walls; once a list is
        ' full, elements of later groups are not listed.
        Bauteilaufbauten_Zuordnung_Gruppe("Wand", VB_BT_Wand, VB_Anzahl_BT_Wand)
        Bauteilaufbauten_Zuordnung_Gruppe("Sohle", VB_BT_Sohle, VB_Anzahl_BT_Sohle)
        Bauteilaufbauten_Zuordnung_Gruppe("Decke", VB_BT_Decke, VB_Anzahl_BT_Decke)
        Bauteilaufbauten_Zuordnung_Gruppe("Dach", VB_BT_Dach, VB_Anzahl_BT_Dach)
        Bauteilaufbauten_Zuordnung_Gruppe("Keller", VB_BT_Keller, VB_Anzahl_BT_Keller)
        Bauteilaufbauten_Zuordnung_Gruppe("Abseite", VB_BT_Abseite, VB_Anzahl_BT_Abseite)
    End Sub

    ''' <summary>
    ''' Adds every named element of one group whose Bauteilaufbauten index is above 0 to the first
    ''' free slot of that construction's Zuweisung list. Example: if wall 2 and roof 1 both use
    ''' construction 4, slot 1 holds Wand/2 and slot 2 holds Dach/1.
    ''' </summary>
    Private Sub Bauteilaufbauten_Zuordnung_Gruppe(ByVal Gruppe As String, ByVal Bauteile() As VarBT, ByVal Anzahl As Single)
        For i As Integer = 1 To CInt(Anzahl)
            If Bauteile(i).Bezeichnung <> "" And Bauteile(i).Bauteilaufbauten > 0 Then
                ' Arrays are reference types, so Liste refers to the stored list and the writes
                ' below change it directly.
                Dim Liste() As VarZuweisung = VB_Bauteilaufbauten(CInt(Bauteile(i).Bauteilaufbauten)).Zuweisung
                If Liste Is Nothing Then Continue For
                ' A slot whose Gruppe is Nothing after the clearing also counts as free, because
                ' VB's string = treats Nothing as equal to "".
                Dim Frei As Integer = Array.FindIndex(Liste, 1, Function(z) z.Gruppe = "")
                ' FindIndex returns -1 when no slot from 1 on is free; the element is then left
                ' out of this construction's list.
                If Frei < 1 Then Continue For
                Liste(Frei).Gruppe = Gruppe
                ' Nummer is the element's 1-based index within its group array.
                Liste(Frei).Nummer = i
                Liste(Frei).Bezeichnung = Bauteile(i).Bezeichnung
                Liste(Frei).Flaeche = Bauteile(i).Flaeche
                Liste(Frei).Himmelsrichtung = Bauteile(i).Himmelsrichtung_Lang
            End If
        Next
    End Sub

End Module
