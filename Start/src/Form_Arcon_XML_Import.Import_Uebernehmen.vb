' Copies building data read from a CAD export file into the program's component arrays and then
' recalculates. Choosing a file runs Import_Daten, which calls Variablen_Zuruecksetzen,
' ArCon_Import_Laden, Bauteile_Zusammenfassen, Bauteile_UWert_Berechnen and Tabellen_Aktualisieren
' in turn, advancing the progress bar after each step. The import button then walks each
' VB_Importbauteil_* array from 1 to VB_Importbauteil_Anzahl, skips slots with an empty ID, and
' packs the rest from index 1 into the matching VB_BT_* array. Walls and the other surface types
' point to a build-up by its packed position, and windows and roof windows point to a wall or roof
' by matching CAD_ID, so build-ups, walls and roofs must be copied before the components that
' refer to them.
Imports System.Xml

Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every import array in a fixed order and then calls Alles_Berechnen. Any exception
    ''' shows its message and stack trace and skips Alles_Berechnen, but the form still closes,
    ''' because Me.Close sits after the Try block. Rows already copied before the failure stay in
    ''' the target arrays.
    ''' </summary>
    Private Sub Button_Import_Click(sender As Object, e As EventArgs) Handles Button_Import.Click
        Try

            ' Stores the imported gross volume and switches off the formula-calculation flag for
            ' it before any component is copied.
            VB_Allgemein.Wohnbau.Bruttovolumen = VB_Import_Bruttovolumen
            VB_Allgemein.Wohnbau.Bruttovolumen_Formelberechnung = False

            'Allgemein importieren

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Bauteilaufbauten importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim VL_Zaehler As Single = 0
            ' Each import array is scanned over the same range, 1 to VB_Importbauteil_Anzahl, so
            ' this count bounds every category below. Index 0 of each target array is never
            ' written.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Bauteil(VL_Self)

                    ' A Bauteil_ID of 0 marks an unused slot. Skipped slots do not advance
                    ' VL_Zaehler, so the target array has no gaps. For example, IDs 5, 0, 7 fill
                    ' targets 1 and 2.
                    If .Bauteil_ID = 0 Then Continue For
                    VL_Zaehler += 1
                    ' The whole import record is assigned to the packed slot, and then the slot's
                    ' CAD_ID is set to the ID as text, so the source ID can still be found after
                    ' packing.
                    VB_Bauteilaufbauten(VL_Zaehler) = VB_Importbauteil_Bauteil(VL_Self)
                    VB_Bauteilaufbauten(VL_Zaehler).CAD_ID = .Bauteil_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Räume importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' VL_Zaehler is reset before each category, so every target array is packed again from
            ' index 1.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Raum(VL_Self)

                    ' In VB, comparing with Nothing matches the type's default value, so a zero or
                    ' empty Raum_ID counts as an unused slot.
                    If .Raum_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Raum(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Raum(VL_Zaehler).Aktiv = True
                    ' Each area and volume is written to both the value field and its _Formel
                    ' field with the same imported number. The net volume goes into
                    ' Lueftungsvolumen.
                    VB_BT_Raum(VL_Zaehler).Bruttoflaeche = .Bruttoflaeche
                    VB_BT_Raum(VL_Zaehler).Nettoflaeche = .Nettoflaeche
                    VB_BT_Raum(VL_Zaehler).Bruttovolumen = .Bruttovolumen
                    VB_BT_Raum(VL_Zaehler).Lueftungsvolumen = .Nettovolumen
                    VB_BT_Raum(VL_Zaehler).Bruttoflaeche_Formel = .Bruttoflaeche
                    VB_BT_Raum(VL_Zaehler).Nettoflaeche_Formel = .Nettoflaeche
                    VB_BT_Raum(VL_Zaehler).Bruttovolumen_Formel = .Bruttovolumen
                    VB_BT_Raum(VL_Zaehler).Lueftungsvolumen_Formel = .Nettovolumen
                    VB_BT_Raum(VL_Zaehler).Zone1 = .Zone
                    VB_BT_Raum(VL_Zaehler).CAD_ID = .Raum_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Wände importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Wand(VL_Self)

                    If .Wand_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Wand(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Wand(VL_Zaehler).Aktiv = True
                    VB_BT_Wand(VL_Zaehler).Flaeche = .Flaeche
                    VB_BT_Wand(VL_Zaehler).Flaeche_Formel = .Flaeche
                    VB_BT_Wand(VL_Zaehler).UWert = .UWert
                    VB_BT_Wand(VL_Zaehler).Himmelsrichtung = .Himmelsrichtung

                    ' Aussenbauteil 1 sets Nutzungsart to 0 and 3 sets it to 1. A value of 2, or
                    ' any value not listed, leaves Nutzungsart at whatever the slot already held.
                    Select Case .Aussenbauteil
                        Case 1 : VB_BT_Wand(VL_Zaehler).Nutzungsart = 0
                        Case 2
                        Case 3 : VB_BT_Wand(VL_Zaehler).Nutzungsart = 1
                    End Select

                    ' The raw Aussenbauteil code is kept as Zone_Bauteillage, whichever branch of
                    ' the Select Case ran above.
                    VB_BT_Wand(VL_Zaehler).Zone_Bauteillage = .Aussenbauteil
                    VB_BT_Wand(VL_Zaehler).Zone1 = .Zone_1
                    VB_BT_Wand(VL_Zaehler).Zone2 = .Zone_2

                    Dim Zaehler2 As Integer = 0
                    For Self2 As Single = 1 To VB_Importbauteil_Anzahl Step 1
                        ' The first build-up whose Bauteil_ID equals the wall's Bauteilaufbau
                        ' wins. The stored link is the packed position, Zaehler2, counted the same
                        ' way as VL_Zaehler above. If nothing matches, Bauteilaufbauten is left
                        ' unchanged.
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = 0 Then Continue For
                        ' Zaehler2 skips the same zero IDs as the build-up loop, so it equals the
                        ' packed index there. For example, with import IDs 5, 0, 7, a wall whose
                        ' Bauteilaufbau is 7 gets link 2.
                        Zaehler2 += 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = .Bauteilaufbau Then
                            VB_BT_Wand(VL_Zaehler).Bauteilaufbauten = Zaehler2
                            Exit For
                        End If
                    Next

                    ' Windows find their wall through this CAD_ID, so walls have to be copied
                    ' before windows.
                    VB_BT_Wand(VL_Zaehler).CAD_ID = .Wandsegment_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Fenster importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' Window rows are packed exactly like the earlier categories, with an empty Fenster_ID
            ' marking an unused slot.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Fenster(VL_Self)

                    If .Fenster_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Fenster(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Fenster(VL_Zaehler).Aktiv = True
                    ' Windows are always imported with Berechnungsart 2, and the manufacturer
                    ' fields receive the imported area, U-value and g-value.
                    VB_BT_Fenster(VL_Zaehler).Berechnungsart = 2

                    VB_BT_Fenster(VL_Zaehler).Herstellerwerte_Flaeche = .Flaeche
                    VB_BT_Fenster(VL_Zaehler).Herstellerwerte_Flaeche_Formel = .Flaeche
                    VB_BT_Fenster(VL_Zaehler).Herstellerwerte_UWert = .UWert
                    VB_BT_Fenster(VL_Zaehler).Herstellerwerte_GWert = .GWert

                    VB_BT_Fenster(VL_Zaehler).Fensterbreite = .Breite
                    VB_BT_Fenster(VL_Zaehler).Fensterhoehe = .Hoehe
                    ' Each imported window counts as a single unit, and Bruestungshoehe takes the
                    ' imported sill height.
                    VB_BT_Fenster(VL_Zaehler).Fensteranzahl = 1
                    VB_BT_Fenster(VL_Zaehler).Bruestungshoehe = .Bruestung


                    ' Typ 1 maps to Nutzungsart 0 and Typ 2 maps to 5. Any other Typ leaves the
                    ' previous Nutzungsart in place.
                    Select Case .Typ
                        Case 1 : VB_BT_Fenster(VL_Zaehler).Nutzungsart = 0
                        Case 2 : VB_BT_Fenster(VL_Zaehler).Nutzungsart = 5
                    End Select

                    ' Finds the first wall whose CAD_ID equals the window's Wandsegment_ID and
                    ' stores that wall's array index in Himmelsrichtung. If no wall matches,
                    ' Himmelsrichtung keeps its old value. The loop bound comes from
                    ' VB_Anzahl_BT_Wand, not from the VL_Zaehler count reached in the wall loop.
                    For Self2 As Single = 1 To VB_Anzahl_BT_Wand Step 1
                        If VB_BT_Wand(Self2).CAD_ID = .Wandsegment_ID Then
                            VB_BT_Fenster(VL_Zaehler).Himmelsrichtung = Self2
                            Exit For
                        End If
                    Next

                    VB_BT_Fenster(VL_Zaehler).CAD_ID = .Fenster_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Sohlen importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' Floor slabs are copied with a fixed Nutzungsart of 0 and Zone_Bauteillage of 1,
            ' unlike walls, which take these values from the import data.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Sohle(VL_Self)

                    If .Sohle_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Sohle(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Sohle(VL_Zaehler).Aktiv = True
                    VB_BT_Sohle(VL_Zaehler).Flaeche = .Flaeche
                    VB_BT_Sohle(VL_Zaehler).Flaeche_Formel = .Flaeche
                    VB_BT_Sohle(VL_Zaehler).UWert = .UWert
                    VB_BT_Sohle(VL_Zaehler).Nutzungsart = 0
                    VB_BT_Sohle(VL_Zaehler).Zone_Bauteillage = 1
                    VB_BT_Sohle(VL_Zaehler).Zone1 = .Zone_1
                    VB_BT_Sohle(VL_Zaehler).Zone2 = .Zone_2

                    Dim Zaehler2 As Integer = 0
                    ' Same packed-index lookup as for walls. Zaehler2 counts only non-zero
                    ' build-up IDs, and the first match sets Bauteilaufbauten.
                    For Self2 As Single = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = 0 Then Continue For
                        Zaehler2 += 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = .Bauteilaufbau Then
                            VB_BT_Sohle(VL_Zaehler).Bauteilaufbauten = Zaehler2
                            Exit For
                        End If
                    Next

                    VB_BT_Sohle(VL_Zaehler).CAD_ID = .Sohle_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Decken importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' Ceilings follow the same pattern as floor slabs: fixed Nutzungsart 0 and
            ' Zone_Bauteillage 1, two zones, and a packed build-up link.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Decke(VL_Self)

                    If .Decke_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Decke(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Decke(VL_Zaehler).Aktiv = True
                    VB_BT_Decke(VL_Zaehler).Flaeche = .Flaeche
                    VB_BT_Decke(VL_Zaehler).Flaeche_Formel = .Flaeche
                    VB_BT_Decke(VL_Zaehler).UWert = .UWert
                    VB_BT_Decke(VL_Zaehler).Nutzungsart = 0
                    VB_BT_Decke(VL_Zaehler).Zone_Bauteillage = 1
                    VB_BT_Decke(VL_Zaehler).Zone1 = .Zone_1
                    VB_BT_Decke(VL_Zaehler).Zone2 = .Zone_2

                    Dim Zaehler2 As Integer = 0
                    ' The build-up link is resolved the same way as for walls, so an unmatched
                    ' Bauteilaufbau leaves Bauteilaufbauten unchanged.
                    For Self2 As Single = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = 0 Then Continue For
                        Zaehler2 += 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = .Bauteilaufbau Then
                            VB_BT_Decke(VL_Zaehler).Bauteilaufbauten = Zaehler2
                            Exit For
                        End If
                    Next

                    VB_BT_Decke(VL_Zaehler).CAD_ID = .Decke_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Dächer importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' Roofs also carry Neigung and Himmelsrichtung from the import, and they have only one
            ' zone, taken from .Zone.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Dach(VL_Self)

                    If .Dach_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Dach(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Dach(VL_Zaehler).Aktiv = True
                    VB_BT_Dach(VL_Zaehler).Flaeche = .Flaeche
                    VB_BT_Dach(VL_Zaehler).Flaeche_Formel = .Flaeche
                    VB_BT_Dach(VL_Zaehler).UWert = .UWert
                    VB_BT_Dach(VL_Zaehler).Neigung = .Neigung
                    VB_BT_Dach(VL_Zaehler).Himmelsrichtung = .Himmelsrichtung
                    VB_BT_Dach(VL_Zaehler).Nutzungsart = 0
                    VB_BT_Dach(VL_Zaehler).Zone_Bauteillage = 1
                    VB_BT_Dach(VL_Zaehler).Zone1 = .Zone

                    Dim Zaehler2 As Integer = 0
                    ' Build-up link for the roof, found by the same zero-skipping packed count.
                    For Self2 As Single = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = 0 Then Continue For
                        Zaehler2 += 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = .Bauteilaufbau Then
                            VB_BT_Dach(VL_Zaehler).Bauteilaufbauten = Zaehler2
                            Exit For
                        End If
                    Next

                    ' Roof windows find their roof through this CAD_ID, so roofs have to be copied
                    ' before roof windows.
                    VB_BT_Dach(VL_Zaehler).CAD_ID = .Dach_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Dachfenster importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' Roof windows reuse the window settings: Berechnungsart 2, manufacturer values, one
            ' unit, and a fixed Nutzungsart of 0.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Dachfenster(VL_Self)

                    If .Fenster_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Dachfenster(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Dachfenster(VL_Zaehler).Aktiv = True
                    VB_BT_Dachfenster(VL_Zaehler).Berechnungsart = 2
                    VB_BT_Dachfenster(VL_Zaehler).Herstellerwerte_Flaeche = .Flaeche
                    VB_BT_Dachfenster(VL_Zaehler).Herstellerwerte_Flaeche_Formel = .Flaeche
                    VB_BT_Dachfenster(VL_Zaehler).Herstellerwerte_UWert = .UWert
                    VB_BT_Dachfenster(VL_Zaehler).Herstellerwerte_GWert = .GWert
                    VB_BT_Dachfenster(VL_Zaehler).Fensterbreite = .Breite
                    VB_BT_Dachfenster(VL_Zaehler).Fensterhoehe = .Hoehe
                    VB_BT_Dachfenster(VL_Zaehler).Fensteranzahl = 1
                    VB_BT_Dachfenster(VL_Zaehler).Bruestungshoehe = .Bruestung
                    VB_BT_Dachfenster(VL_Zaehler).Nutzungsart = 0

                    ' Stores the index of the first roof whose CAD_ID equals the roof window's
                    ' Dach_ID in Himmelsrichtung, bounded by VB_Anzahl_BT_Dach. If no roof
                    ' matches, the field is left unchanged.
                    For Self2 As Single = 1 To VB_Anzahl_BT_Dach Step 1
                        If VB_BT_Dach(Self2).CAD_ID = .Dach_ID Then
                            VB_BT_Dachfenster(VL_Zaehler).Himmelsrichtung = Self2
                            Exit For
                        End If
                    Next

                    VB_BT_Dachfenster(VL_Zaehler).CAD_ID = .Fenster_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Abseite importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' This category is keyed by Wand_ID and takes the same fixed usage, layer and zone
            ' handling as floor slabs.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Abseite(VL_Self)

                    If .Wand_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Abseite(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Abseite(VL_Zaehler).Aktiv = True
                    VB_BT_Abseite(VL_Zaehler).Flaeche = .Flaeche
                    VB_BT_Abseite(VL_Zaehler).Flaeche_Formel = .Flaeche
                    VB_BT_Abseite(VL_Zaehler).UWert = .UWert
                    VB_BT_Abseite(VL_Zaehler).Nutzungsart = 0
                    VB_BT_Abseite(VL_Zaehler).Zone_Bauteillage = 1
                    VB_BT_Abseite(VL_Zaehler).Zone1 = .Zone_1
                    VB_BT_Abseite(VL_Zaehler).Zone2 = .Zone_2

                    Dim Zaehler2 As Integer = 0
                    ' Build-up link, resolved as for walls.
                    For Self2 As Single = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = 0 Then Continue For
                        Zaehler2 += 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = .Bauteilaufbau Then
                            VB_BT_Abseite(VL_Zaehler).Bauteilaufbauten = Zaehler2
                            Exit For
                        End If
                    Next

                    ' CAD_ID comes from Wand_ID here, not from a segment ID as it does for walls.
                    VB_BT_Abseite(VL_Zaehler).CAD_ID = .Wand_ID.ToString

                End With
            Next VL_Self


            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Keller importieren
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            VL_Zaehler = 0
            ' Basement components also use Wand_ID both as the empty-slot test and as the CAD_ID
            ' source, with fixed Nutzungsart 0 and Zone_Bauteillage 1.
            For VL_Self As Single = 1 To VB_Importbauteil_Anzahl Step 1
                With VB_Importbauteil_Keller(VL_Self)

                    If .Wand_ID = Nothing Then Continue For
                    VL_Zaehler += 1

                    VB_BT_Keller(VL_Zaehler).Bezeichnung = .Bezeichnung
                    VB_BT_Keller(VL_Zaehler).Aktiv = True
                    VB_BT_Keller(VL_Zaehler).Flaeche = .Flaeche
                    VB_BT_Keller(VL_Zaehler).Flaeche_Formel = .Flaeche
                    VB_BT_Keller(VL_Zaehler).UWert = .UWert
                    VB_BT_Keller(VL_Zaehler).Nutzungsart = 0
                    VB_BT_Keller(VL_Zaehler).Zone_Bauteillage = 1
                    VB_BT_Keller(VL_Zaehler).Zone1 = .Zone_1
                    VB_BT_Keller(VL_Zaehler).Zone2 = .Zone_2

                    Dim Zaehler2 As Integer = 0
                    ' Build-up link, resolved as for walls.
                    For Self2 As Single = 1 To VB_Importbauteil_Anzahl Step 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = 0 Then Continue For
                        Zaehler2 += 1
                        If VB_Importbauteil_Bauteil(Self2).Bauteil_ID = .Bauteilaufbau Then
                            VB_BT_Keller(VL_Zaehler).Bauteilaufbauten = Zaehler2
                            Exit For
                        End If
                    Next

                    VB_BT_Keller(VL_Zaehler).CAD_ID = .Wand_ID.ToString

                End With
            Next VL_Self

            ' Runs only when every category above was copied without an exception.
            Alles_Berechnen()

        Catch ex As Exception
            ' The stack trace is appended to the message with a hyphen, so the user sees both in
            ' one box.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form without copying anything into the component arrays. Data already loaded by
    ''' Import_Daten stays in the import arrays.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a single existing file and, on OK, loads it and switches to the "Raum"
    ''' tab. The progress bar is reset to 0 first, so a cancelled dialog leaves it at 0.
    ''' </summary>
    Private Sub Button_Projekt_einlesen_Click(sender As Object, e As EventArgs) Handles Button_Projekt_einlesen.Click
        ProgressBar_Import.Value = 0
        Dim openFile As New OpenFileDialog
        With openFile
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = "XML"
            .DereferenceLinks = True
            .Multiselect = False
            .RestoreDirectory = True
            .ShowHelp = False
            .ShowReadOnly = False
            .ReadOnlyChecked = False
            .ValidateNames = True
            ' Three filter entries: two extensions under the same label, then XML. FilterIndex 1
            ' is one-based, so the first entry, *.e41, is preselected.
            .Filter = "EnEV Datei|*.e41|EnEV Datei|*.e18|XML (*.XML)|*.XML"
            .FilterIndex = 1
            ' The dialog title is the text MySprache returns for the key stored in the setting.
            .Title = MySprache(My.Settings.Meldung_Laden_Titel)

            If .ShowDialog() = DialogResult.OK Then
                Import_Daten(.FileName)
                ' Selecting a different tab raises SelectedTabChanged, which refreshes the tables
                ' once more.
                Tabcontrol.Tabs("Raum").Selected = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' The reset must come before loading, so that data from an earlier file does not mix with the
    ''' new one. Each later step works on what ArCon_Import_Laden filled in. The progress values 10,
    ''' 40, 60, 80 and 100 are set after each stage and are not measured progress.
    ''' </summary>
    Private Sub Import_Daten(Dateiname As String)

        ProgressBar_Import.Value = 10
        Variablen_Zuruecksetzen()
        ArCon_Import_Laden(Dateiname)
        ProgressBar_Import.Value = 40

        Bauteile_Zusammenfassen()
        ProgressBar_Import.Value = 60

        Bauteile_UWert_Berechnen()
        ProgressBar_Import.Value = 80

        Tabellen_Aktualisieren()
        ProgressBar_Import.Value = 100

    End Sub

    ''' <summary>
    ''' Refreshes the tables on every tab change, so the visible grid reflects the current import
    ''' data.
    ''' </summary>
    Private Sub Tabcontrol_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles Tabcontrol.SelectedTabChanged

        Tabellen_Aktualisieren()
    End Sub

End Class
