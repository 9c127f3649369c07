' Runs three building-energy calculations through a fresh DLL_18599.Class_18599_4_2025 object: a
' reference building for each zone, the actual building as a single zone, and that single zone as
' a reference building. Each method follows the same order: set Konstante, call Clear(), fill a
' module-level zone record with usage profiles and plant systems, hand it to DLL_Zone, and put
' every window and roof window with nonzero area into DLL_Bauteil_Fenster. It then runs
' Berechnung(1) and Berechnung(2) and writes the lighting inputs, the results and the computed
' zone back into module-level variables. When Anbau_P9_A4 is False, the reference calculations set
' DLL_Referenzgebaeude and use reference plant systems. Otherwise they reuse the actual building's
' systems.
Partial Module Modul_Berechnung_Nichtwohnbau_18599


    ''' <summary>
    ''' Each active zone that has a name gets its own calculation object, so nothing carries over
    ''' from one zone to the next. Inactive or unnamed zones keep their earlier reference entries.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_4_2025_Referenzgebaeude()

        ' This is the next free index in C.DLL_Bauteil_Fenster, starting at 0 for each zone.
        Dim Zaehler_BT As Single

        'Referenzgebäude 
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv Then
                If Not (VB_Zonen(i).Bezeichnung = "") Then

                    Dim C As New DLL_18599.Class_18599_4_2025
                    C.Konstante = VB_Konstante

                    C.Clear()

                    ' The reference flag is set only in this case. When Anbau_P9_A4 is True, this
                    ' method does not touch it.
                    If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                        C.DLL_Referenzgebaeude = True
                    End If


                    'Richtwerte übergeben
                    VB_Zonen_Referenzgebaeude(i).Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Zonen_Referenzgebaeude(i).Nutzungsprofil_Normal_Nr)
                    ' The profile numbers come from the reference record itself. The usage
                    ' condition numbers passed further down come from the actual zone VB_Zonen(i).
                    VB_Zonen_Referenzgebaeude(i).Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Zonen_Referenzgebaeude(i).Nutzungsprofil_WE_Nr)
                    ' The hot-water guideline values are picked by RichtwerteWW_Nutzung from
                    ' VB_Richtwerte_WW_2023.
                    VB_Zonen_Referenzgebaeude(i).Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2023(VB_Zonen_Referenzgebaeude(i).RichtwerteWW_Nutzung)

                    If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                        'Anlagen bzw. Hausbezogene Ergebnisse
                        VB_Zonen_Referenzgebaeude(i).Beleuchtung = VB_Beleuchtung_Referenzgebaeude(VB_Beleuchtung(VB_Zonen(i).Beleuchtung_Nr).Referenzanlage)
                        ' This is a two-step lookup: the actual zone's system number selects an
                        ' entry in VB_Heizung, and that entry's Referenzanlage selects the
                        ' reference system. For example, Heizung_Nr(0)=3 with
                        ' VB_Heizung(3).Referenzanlage=1 gives VB_Heizung_Referenzgebaeude(1). All
                        ' five heating and hot-water slots, 0 to 4, are mapped this way.
                        VB_Zonen_Referenzgebaeude(i).Heizung(0) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(i).Heizung_Nr(0)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Heizung(1) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(i).Heizung_Nr(1)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Heizung(2) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(i).Heizung_Nr(2)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Heizung(3) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(i).Heizung_Nr(3)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Heizung(4) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(i).Heizung_Nr(4)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(0) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(i).Warmwasser_Nr(0)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(1) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(i).Warmwasser_Nr(1)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(2) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(i).Warmwasser_Nr(2)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(3) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(i).Warmwasser_Nr(3)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(4) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(i).Warmwasser_Nr(4)).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Luftaufbereitung = VB_Luftaufbereitung_Referenzgebaeude(VB_Luftaufbereitung(VB_Zonen(i).Luftaufbereitung_Nr).Referenzanlage)
                        VB_Zonen_Referenzgebaeude(i).Klima = VB_Klima_Referenzgebaeude(VB_Klima(VB_Zonen(i).Klima_Nr).Referenzanlage)
                    Else
                        ' In the Anbau_P9_A4 case, the reference zone keeps the actual zone's own
                        ' systems in all slots.
                        VB_Zonen_Referenzgebaeude(i).Beleuchtung = VB_Zonen(i).Beleuchtung
                        VB_Zonen_Referenzgebaeude(i).Heizung(0) = VB_Zonen(i).Heizung(0)
                        VB_Zonen_Referenzgebaeude(i).Heizung(1) = VB_Zonen(i).Heizung(1)
                        VB_Zonen_Referenzgebaeude(i).Heizung(2) = VB_Zonen(i).Heizung(2)
                        VB_Zonen_Referenzgebaeude(i).Heizung(3) = VB_Zonen(i).Heizung(3)
                        VB_Zonen_Referenzgebaeude(i).Heizung(4) = VB_Zonen(i).Heizung(4)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(0) = VB_Zonen(i).Warmwasser(0)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(1) = VB_Zonen(i).Warmwasser(1)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(2) = VB_Zonen(i).Warmwasser(2)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(3) = VB_Zonen(i).Warmwasser(3)
                        VB_Zonen_Referenzgebaeude(i).Warmwasser(4) = VB_Zonen(i).Warmwasser(4)
                        VB_Zonen_Referenzgebaeude(i).Luftaufbereitung = VB_Zonen(i).Luftaufbereitung
                        VB_Zonen_Referenzgebaeude(i).Klima = VB_Zonen(i).Klima

                    End If

                    ' The zone is handed over only after its profiles and systems are filled in,
                    ' so the calculation sees them.
                    C.DLL_Zone = VB_Zonen_Referenzgebaeude(i)


                    'Bauteile suchen die zu der Zone gehören
                    Zaehler_BT = 0
                    ' A window counts for the zone if Zone1 or Zone2 equals i, so a window between
                    ' two zones is passed to both. A window with zero area is skipped and uses no
                    ' slot.
                    For k = 1 To VB_Anzahl_BT_Fenster
                        If VB_BT_Fenster(k).Zone1 = i Or VB_BT_Fenster(k).Zone2 = i Then
                            If Not (VB_BT_Fenster(k).Flaeche = 0) Then
                                C.DLL_Bauteil_Fenster(Zaehler_BT) = VB_BT_Fenster(k)
                                Zaehler_BT += 1
                            End If
                        End If
                    Next

                    ' Roof windows go into the same array and continue the counter. For example, 3
                    ' windows and 2 roof windows fill indices 0 to 4.
                    For k = 1 To VB_Anzahl_BT_Dachfenster
                        If VB_BT_Dachfenster(k).Zone1 = i Or VB_BT_Dachfenster(k).Zone2 = i Then
                            If Not (VB_BT_Dachfenster(k).Flaeche = 0) Then
                                C.DLL_Bauteil_Fenster(Zaehler_BT) = VB_BT_Dachfenster(k)
                                Zaehler_BT += 1
                            End If
                        End If
                    Next

                    C.DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                    C.DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr


                    'Berechnung durch einen Sprung, da Verschattung sonst das Ergebnis beeinflusst
                    C.Berechnung(1)

                    ' Both steps have to run, in this order, before DLL_Zone and
                    ' DLL_Zone_Ergebnisse are read.
                    C.Berechnung(2)


                    ' 16.01.2017 - hier die Beleuchtungsergebnisse als Zonenvariable mit speichern

                    VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(i) = C.DLL_Zone.Beleuchtung
                    ' The lighting inputs and results are stored under the same zone index i.
                    ' After that, the computed zone replaces the reference record.
                    VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(i) = C.DLL_Zone_Ergebnisse


                    'übergabe an VB zurück
                    VB_Zonen_Referenzgebaeude(i) = C.DLL_Zone

                    ' The object is released here, and the next zone creates a new one.
                    C = Nothing

                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' This calculates the actual building as one zone. It uses no reference flag and no
    ''' Referenzanlage mapping.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_4_2025_Einzonengebaeude()

        Dim Zaehler_BT As Single

        Dim C As New DLL_18599.Class_18599_4_2025
        C.Konstante = VB_Konstante

        C.Clear()

        'Richtwerte übergeben
        VB_Einzonengebaeude.Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
        ' The normal and WE profiles both come from the single Nutzungsprofil_Ein_Zonen_Modell
        ' number.
        VB_Einzonengebaeude.Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
        VB_Einzonengebaeude.Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2023(VB_Einzonengebaeude.RichtwerteWW_Nutzung)

        'Anlagen bzw. Hausbezogene Ergebnisse
        VB_Einzonengebaeude.Beleuchtung = VB_Beleuchtung(VB_Einzonengebaeude.Beleuchtung_Nr)
        ' Only slot 0 of heating and hot water is filled, straight from the actual system lists.
        VB_Einzonengebaeude.Heizung(0) = VB_Heizung(VB_Einzonengebaeude.Heizung_Nr(0))
        VB_Einzonengebaeude.Warmwasser(0) = VB_Warmwasser(VB_Einzonengebaeude.Warmwasser_Nr(0))

        C.DLL_Zone = VB_Einzonengebaeude

        'Bauteile suchen die zu der Zone gehören
        Zaehler_BT = 0
        For k = 1 To VB_Anzahl_BT_Fenster

            ' There is no zone filter here: every window of the building with nonzero area goes
            ' into the one zone.
            If Not (VB_BT_Fenster(k).Flaeche = 0) Then
                C.DLL_Bauteil_Fenster(Zaehler_BT) = VB_BT_Fenster(k)
                Zaehler_BT += 1

            End If

        Next
        ' Roof windows are appended after the windows, continuing the same counter.
        For k = 1 To VB_Anzahl_BT_Dachfenster

            If Not (VB_BT_Dachfenster(k).Flaeche = 0) Then
                C.DLL_Bauteil_Fenster(Zaehler_BT) = VB_BT_Dachfenster(k)
                Zaehler_BT += 1

            End If

        Next


        C.DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
        C.DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr


        'Berechnung durch einen Sprung, da Verschattung sonst das Ergebnis beeinflusst
        C.Berechnung(1)

        ' Results are read only after both calculation steps have run.
        C.Berechnung(2)


        ' 16.01.2017 - hier die Beleuchtungsergebnisse als Zonenvariable mit speichern

        VB_Zonen_Eingaben_Beleuchtung(1) = C.DLL_Zone.Beleuchtung
        ' The single-zone results go into slot 1 of the per-zone lighting arrays.
        VB_Zonen_Ergebnisse_Beleuchtung(1) = C.DLL_Zone_Ergebnisse


        'übergabe an VB zurück
        VB_Einzonengebaeude = C.DLL_Zone

        ' The calculation object is released once its results have been copied.
        C = Nothing

    End Sub
''' <summary>
''' This follows the same flow as the single-zone calculation, but with the reference flag and
''' reference systems applied to VB_Einzonengebaeude_Referenzgebaeude.
''' </summary>
Public Sub Berechnen_NWB_18599_4_2025_Einzonengebaeude_Referenzgebaeude()

Dim Zaehler_BT As Single

Dim C As New DLL_18599.Class_18599_4_2025
C.Konstante = VB_Konstante

C.Clear()

If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
  C.DLL_Referenzgebaeude = True
End If


'Richtwerte übergeben
VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
' The profile numbers are read from the actual single-zone record VB_Einzonengebaeude, not from
' the reference record.
VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2023(VB_Einzonengebaeude.RichtwerteWW_Nutzung)

If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
  'Anlagen bzw. Hausbezogene Ergebnisse
  VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung = VB_Beleuchtung_Referenzgebaeude(VB_Beleuchtung(VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung_Nr).Referenzanlage)
  ' The system numbers come from the reference record's own _Nr fields and are mapped through
  ' Referenzanlage. Only slot 0 is used.
  VB_Einzonengebaeude_Referenzgebaeude.Heizung(0) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Einzonengebaeude_Referenzgebaeude.Heizung_Nr(0)).Referenzanlage)
  VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser_Nr(0)).Referenzanlage)
Else
  ' In the Anbau_P9_A4 case, this takes the systems that the actual single-zone calculation last
  ' wrote into VB_Einzonengebaeude.
  VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung = VB_Einzonengebaeude.Beleuchtung
  VB_Einzonengebaeude_Referenzgebaeude.Heizung(0) = VB_Einzonengebaeude.Heizung(0)
  VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0) = VB_Einzonengebaeude.Warmwasser(0)
End If

' The reference record is handed over only after its profiles and systems are assigned.
C.DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude


'Bauteile suchen die zu der Zone gehören
Zaehler_BT = 0
' Every window with nonzero area is included, whatever its zone.
For k = 1 To VB_Anzahl_BT_Fenster

  If Not (VB_BT_Fenster(k).Flaeche = 0) Then
    C.DLL_Bauteil_Fenster(Zaehler_BT) = VB_BT_Fenster(k)
    Zaehler_BT += 1

  End If

Next
' Roof windows continue the same index sequence after the windows.
For k = 1 To VB_Anzahl_BT_Dachfenster

  If Not (VB_BT_Dachfenster(k).Flaeche = 0) Then
    C.DLL_Bauteil_Fenster(Zaehler_BT) = VB_BT_Dachfenster(k)
    Zaehler_BT += 1

  End If

Next


' The usage condition numbers come from the actual single-zone record.
C.DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
C.DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr


'Berechnung durch einen Sprung, da Verschattung sonst das Ergebnis beeinflusst
C.Berechnung(1)

' Both calculation steps have to run before the results below are read.
C.Berechnung(2)


' 16.01.2017 - hier die Beleuchtungsergebnisse als Zonenvariable mit speichern

VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(1) = C.DLL_Zone.Beleuchtung
' These are stored in slot 1 of the per-zone reference lighting arrays, the same slot that the
' reference calculation for zone 1 writes.
VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1) = C.DLL_Zone_Ergebnisse


'übergabe an VB zurück
VB_Einzonengebaeude_Referenzgebaeude = C.DLL_Zone

' The calculation object is released after the computed zone has been written back.
C = Nothing

End Sub


End Module
