' Builds a fixed sample building in the shared VB_BT_* component arrays. A construction code picks
' the U-values, g-values and glass type, and a building code then writes walls, floor slabs,
' basement parts, ceilings, roofs, Abseiten, windows, doors and roof windows with their areas,
' orientations and usage codes. The main routine runs the Variablen_BT_*_Neu reset calls first and
' then passes each element to one small setter per component kind. Each setter writes into the
' slot given by its number and marks that slot active. The setters keep no state of their own;
' everything goes into the VB_BT_* arrays.
Imports DLL_Structure.Class_Structure
Partial Module Modul_WIKI_INI_erstellen

#Region "Bauteile erstellen"
    ''' <summary>
    ''' Two Select Case blocks run in a fixed order. The first fills the local U-values, g-values
    ''' and Glastyp from the construction code, and the second passes them to the setters for the
    ''' chosen building, so the locals must be set before any setter runs. A construction code other
    ''' than REF, NB or BB leaves every local at its default of 0, and the building is then written
    ''' with U-values, g-values and Glastyp of 0. A building code other than EFH, MFH, REH or RMH
    ''' writes nothing after the reset calls.
    ''' </summary>
    Private Sub Wiki_INI_WB_Bauteile_erstellen(ByVal Welches_Gebaeude As String, ByVal Welcher_Bauteilaufbau As String, ByVal Welche_Variante As String)
        ' Platzhalter für Bemaßungen die von der aktuellen Bauweise abhängig sind
        Dim UWert_Winter_Wand_aussen As Single
        Dim UWert_Winter_Sohle As Single
        Dim UWert_Winter_Decke_DG As Single
        Dim UWert_Winter_Dach_geneigt As Single
        Dim UWert_Winter_Abseite As Single
        ' The window, front door and roof window values are far above the opaque ones. The front
        ' door value is also used for the basement door (Kellertür) in EFH and MFH.
        Dim UWert_Winter_Fenster As Single
        Dim UWert_Winter_Haustuer As Single
        Dim UWert_Winter_Dachfenster As Single
        Dim UWert_Winter_Wand_Keller As Single
        Dim UWert_Winter_Decke_Keller As Single
        ' g-values are used only by windows and roof windows; the door calls pass a literal 0 in
        ' their place.
        Dim GWert_Fenster As Single
        Dim GWert_Dachfenster As Single
        ' Passed unchanged to Verglasung.Glastyp of every window, door and roof window; REF and BB
        ' both use 1, NB uses 2.
        Dim Glastyp As Integer

        ' Bauteilaufbau
        Select Case Welcher_Bauteilaufbau

            ' Example: with REF the EFH wall W1 is stored with area 22.61 and UWert 0.28, while BB
            ' gives the same wall 0.6.
            Case "REF" ' Referenzgebäude
                UWert_Winter_Wand_aussen = 0.28
                UWert_Winter_Wand_Keller = 0.35
                UWert_Winter_Sohle = 0.35
                UWert_Winter_Decke_DG = 0.2
                UWert_Winter_Decke_Keller = 0.35
                UWert_Winter_Dach_geneigt = 0.2
                UWert_Winter_Abseite = 0.2
                UWert_Winter_Fenster = 1.3
                UWert_Winter_Haustuer = 1.8
                UWert_Winter_Dachfenster = 1.4
                GWert_Fenster = 0.6
                GWert_Dachfenster = 0.6
                Glastyp = 1

            ' NB has the lowest of the three values for every U-value but keeps the REF g-values
            ' of 0.6.
            Case "NB" 'Standardneubaustandard
                UWert_Winter_Wand_aussen = 0.2
                UWert_Winter_Wand_Keller = 0.25
                UWert_Winter_Sohle = 0.25
                UWert_Winter_Decke_DG = 0.14
                UWert_Winter_Decke_Keller = 0.25
                UWert_Winter_Dach_geneigt = 0.14
                UWert_Winter_Abseite = 0.14
                UWert_Winter_Fenster = 0.95
                UWert_Winter_Haustuer = 1.3
                UWert_Winter_Dachfenster = 1.0
                GWert_Fenster = 0.6
                GWert_Dachfenster = 0.6
                Glastyp = 2

            ' BB is the only standard with g-values above 0.6 (0.75), and its windows and roof
            ' windows at 3.0 lie above its front door at 2.9.
            Case "BB" 'Bestandsbau
                UWert_Winter_Wand_aussen = 0.6
                UWert_Winter_Wand_Keller = 0.6
                UWert_Winter_Sohle = 0.6
                UWert_Winter_Decke_DG = 0.4
                UWert_Winter_Decke_Keller = 0.6
                UWert_Winter_Dach_geneigt = 0.4
                UWert_Winter_Abseite = 0.4
                UWert_Winter_Fenster = 3.0
                UWert_Winter_Haustuer = 2.9
                UWert_Winter_Dachfenster = 3.0
                GWert_Fenster = 0.75
                GWert_Dachfenster = 0.75
                Glastyp = 1

        End Select

        ' Bauteile zurücksetzen, löschen
        Variablen_BT_Wand_Neu(0, VB_Anzahl_BT_Wand, True)
        ' Each reset call gets start index 0, the matching VB_Anzahl_BT_* count and True, for all
        ' eight component kinds. They stay ahead of the building switch because slot counts differ
        ' between buildings: MFH sets walls 1 to 7, while a later EFH run rewrites only 1 to 4.
        Variablen_BT_Sohle_Neu(0, VB_Anzahl_BT_Sohle, True)
        Variablen_BT_Decke_Neu(0, VB_Anzahl_BT_Decke, True)
        Variablen_BT_Dach_Neu(0, VB_Anzahl_BT_Dach, True)
        Variablen_BT_Keller_Neu(0, VB_Anzahl_BT_Keller, True)
        Variablen_BT_Abseite_Neu(0, VB_Anzahl_BT_Abseite, True)
        Variablen_BT_Fenster_Neu(0, VB_Anzahl_BT_Fenster, True)
        Variablen_BT_Dachfenster_Neu(0, VB_Anzahl_BT_Dachfenster, True)

        'gebäudescharfe Bemaßung
        Select Case Welches_Gebaeude

            ' EFH is the only building type that calls all eight setters, including basement
            ' entries, roofs, Abseiten and a roof window.
            Case "EFH" 'Einfamilienhaus
                ' Wände
                Bauteil_Wand_setzen(1, "W1", 22.61, UWert_Winter_Wand_aussen, -7, 0)
                ' Wall slots count up from 1 without gaps, and slot 0 is never written here. The
                ' orientation codes -7, -6, -5 and -4 match the windows labelled Nord, West, Süd
                ' and Ost further down.
                Bauteil_Wand_setzen(2, "W2", 34.97, UWert_Winter_Wand_aussen, -6, 0)
                Bauteil_Wand_setzen(3, "W3", 20.03, UWert_Winter_Wand_aussen, -5, 0)
                Bauteil_Wand_setzen(4, "W4", 39.57, UWert_Winter_Wand_aussen, -4, 0)

                ' Sohle
                Bauteil_Sohle_setzen(1, "Kellerfußboden Treppenhaus", 8.61, UWert_Winter_Sohle, 8.61, 11.74, 3)

                ' Keller
                Bauteil_Keller_setzen(1, "W5", 7.81, UWert_Winter_Wand_Keller, 8.61, 11.74, 0)
                ' W6 to W8 and the basement door reuse the slab's area 8.61 and perimeter 11.74 as
                ' their Bodenplatte measures; usage is 0 only for W5 and 3 for the door.
                Bauteil_Keller_setzen(2, "W6", 7.57, UWert_Winter_Wand_Keller, 8.61, 11.74, 1)
                Bauteil_Keller_setzen(3, "W7", 6.03, UWert_Winter_Wand_Keller, 8.61, 11.74, 1)
                Bauteil_Keller_setzen(4, "W8", 7.57, UWert_Winter_Wand_Keller, 8.61, 11.74, 1)
                ' The basement ceiling passes its own area 81.31 as Bodenplatte area, with
                ' perimeter 35.05, and takes the Decke_Keller U-value instead of the basement wall
                ' value.
                Bauteil_Keller_setzen(5, "Decke 1 EG-KG", 81.31, UWert_Winter_Decke_Keller, 81.31, 35.05, 1)
                ' The basement door reuses the front door U-value.
                Bauteil_Keller_setzen(6, "Kellertür", 1.78, UWert_Winter_Haustuer, 8.61, 11.74, 3)

                ' Decke
                Bauteil_Decke_setzen(1, "Decke 2 DG-EG", 6.0, UWert_Winter_Decke_DG, 3)
                ' All four EFH ceilings share UWert_Winter_Decke_DG and usage 3, whichever
                ' standard is chosen.
                Bauteil_Decke_setzen(2, "Decke 3 DG-EG", 3.14, UWert_Winter_Decke_DG, 3)
                Bauteil_Decke_setzen(3, "Decke 4 DG-EG", 2.21, UWert_Winter_Decke_DG, 3)
                Bauteil_Decke_setzen(4, "Decke 2 SB-DG", 42.66, UWert_Winter_Decke_DG, 3)

                ' Dach
                Bauteil_Dach_setzen(1, "Dach 1", 25.0, UWert_Winter_Dach_geneigt, 45, -5, 0)
                ' Both roof faces get slope 45, and the setter adds the fixed material code. Dach
                ' 1 uses -5, like the Süd windows, and Dach 2 uses -7, like Nord.
                Bauteil_Dach_setzen(2, "Dach 2", 24.66, UWert_Winter_Dach_geneigt, 45, -7, 0)

                'Abseite
                Bauteil_Abseite_setzen(1, "Abseite 1", 10.33, UWert_Winter_Abseite, 0)
                ' Abseite entries carry no orientation or slope, only area, U-value and usage 0.
                Bauteil_Abseite_setzen(2, "Abseite 2", 5.29, UWert_Winter_Abseite, 0)
                Bauteil_Abseite_setzen(3, "Abseite 3", 0.44, UWert_Winter_Abseite, 0)
                Bauteil_Abseite_setzen(4, "Abseite 4", 0.44, UWert_Winter_Abseite, 0)
                Bauteil_Abseite_setzen(5, "Abseite 5", 3.69, UWert_Winter_Abseite, 0)

                ' Fenster
                Bauteil_Fenster_setzen(1, "Fenster Nord", 2.67, UWert_Winter_Fenster, GWert_Fenster, -7, 0, Glastyp)
                ' Facade windows pass no slope, because the window setter fixes it at 90. The area
                ' goes directly into the Herstellerwerte fields.
                Bauteil_Fenster_setzen(2, "Fenster West", 9.13, UWert_Winter_Fenster, GWert_Fenster, -6, 0, Glastyp)
                Bauteil_Fenster_setzen(3, "Fenster Süd", 8.17, UWert_Winter_Fenster, GWert_Fenster, -5, 0, Glastyp)
                Bauteil_Fenster_setzen(4, "Fenster Ost", 4.52, UWert_Winter_Fenster, GWert_Fenster, -4, 0, Glastyp)

                ' Tür
                Bauteil_Fenster_setzen(5, "Haustür", 4.09, UWert_Winter_Haustuer, 0, -7, 5, Glastyp)

                ' Dachfenster
                Bauteil_Dachfenster_setzen(1, "Dachfenster Nord", 1.44, UWert_Winter_Dachfenster, GWert_Dachfenster, -7, 45, 0, Glastyp)

            ' MFH writes no roof, Abseite or roof window entries, so after the reset those arrays
            ' receive nothing for this building type.
            Case "MFH" ' Mehrfamilienhaus
                ' Wände
                Bauteil_Wand_setzen(1, "W1", 108.4, UWert_Winter_Wand_aussen, -7, 0) ' Nord Neubauteil
                Bauteil_Wand_setzen(2, "W2", 90.78, UWert_Winter_Wand_aussen, -6, 0)  ' West Neubauteil
                Bauteil_Wand_setzen(3, "W3", 90.15, UWert_Winter_Wand_aussen, -5, 0)  ' Süd Neubauteil
                Bauteil_Wand_setzen(4, "W4", 4.32, UWert_Winter_Wand_aussen, -6, 0)  ' Westwand Bestand
                Bauteil_Wand_setzen(5, "W5", 15.23, UWert_Winter_Wand_aussen, -5, 0)  ' Südwand Bestand
                Bauteil_Wand_setzen(6, "W6", 4.32, UWert_Winter_Wand_aussen, -4, 0)  ' Ostwand Bestand
                Bauteil_Wand_setzen(7, "W7", 90.78, UWert_Winter_Wand_aussen, -4, 0)  ' Ost Neubauteil

                ' Sohle
                ' SD1
                ' - Wohnung Neubauteil
                ' SD2
                ' - Wohnung Bestand
                Bauteil_Sohle_setzen(1, "Sohle 1", 16.53, UWert_Winter_Sohle, 16.53, 17.3, 3) ' Kellerfußboden über Bodenplatte
                ' In every building each slab repeats its own area as Bodenplatte area; here Sohle
                ' 1 has usage 3 and Sohle 2 has usage 0.
                Bauteil_Sohle_setzen(2, "Sohle 2", 12.9, UWert_Winter_Sohle, 12.9, 11.6, 0) ' Kellerfußboden über Fundamentstreifen

                ' Keller
                Bauteil_Keller_setzen(1, "W8", 7.47, UWert_Winter_Wand_Keller, 16.53, 17.3, 0)
                ' W8 takes the measures of Sohle 1 (16.53, 17.3). W9 to W11, the ceiling and the
                ' door use 181.47 and 68.6, and 181.47 equals the KG-EG ceiling area.
                Bauteil_Keller_setzen(2, "W9", 15.2, UWert_Winter_Wand_Keller, 181.47, 68.6, 1)
                Bauteil_Keller_setzen(3, "W10", 5.66, UWert_Winter_Wand_Keller, 181.47, 68.6, 1)
                Bauteil_Keller_setzen(4, "W11", 15.2, UWert_Winter_Wand_Keller, 181.47, 68.6, 1)
                Bauteil_Keller_setzen(5, "Decke 1 KG-EG", 181.47, UWert_Winter_Decke_Keller, 181.47, 68.6, 1)
                Bauteil_Keller_setzen(6, "Kellertür", 1.81, UWert_Winter_Haustuer, 181.47, 68.6, 3)

                ' Decke
                Bauteil_Decke_setzen(1, "Decke 2 EG", 12.9, UWert_Winter_Decke_DG, 4) ' Kellerdecke im Bestand(oberer Gebäudeabschluss)
                ' Both MFH ceilings use UWert_Winter_Decke_DG; they differ only in usage, 4 for
                ' Decke 1 and 3 here.
                Bauteil_Decke_setzen(2, "Decke 3 OG-DG", 198.0, UWert_Winter_Decke_DG, 3) 'Zwischendecke

                ' Fenster
                Bauteil_Fenster_setzen(1, "Fenster Nord", 26.12, UWert_Winter_Fenster, GWert_Fenster, -7, 0, Glastyp)
                Bauteil_Fenster_setzen(2, "Fenster West", 11.07, UWert_Winter_Fenster, GWert_Fenster, -6, 0, Glastyp)
                Bauteil_Fenster_setzen(3, "Fenster Süd", 34.68, UWert_Winter_Fenster, GWert_Fenster, -5, 0, Glastyp)
                Bauteil_Fenster_setzen(4, "Fenster Ost", 11.07, UWert_Winter_Fenster, GWert_Fenster, -4, 0, Glastyp)

                ' The front door is stored as window slot 5, right after the four windows, with
                ' g-value 0, usage 5 and the door U-value; adding a window before it would require
                ' moving the door to the next slot.
                Bauteil_Fenster_setzen(5, "Haustür", 5.57, UWert_Winter_Haustuer, 0, -7, 5, Glastyp)

            ' REH writes three walls and no basement entries; roofs, Abseiten and roof windows
            ' come in equal south and north pairs.
            Case "REH" ' Reihenhaus
                ' Wände
                Bauteil_Wand_setzen(1, "Wand Nord", 15.89, UWert_Winter_Wand_aussen, -7, 0)
                Bauteil_Wand_setzen(2, "Wand Süd", 14.5, UWert_Winter_Wand_aussen, -5, 0)
                Bauteil_Wand_setzen(3, "Wand Ost", 54.73, UWert_Winter_Wand_aussen, -4, 0)

                ' Sohle
                Bauteil_Sohle_setzen(1, "Sohle", 85.5, UWert_Winter_Sohle, 85.5, 26.4, 0)

                ' Decke
                Bauteil_Decke_setzen(1, "Decke Kehlbalkenlage", 61.54, UWert_Winter_Decke_DG, 3)

                ' Dach
                Bauteil_Dach_setzen(1, "Dach Süd", 15.85, UWert_Winter_Dach_geneigt, 45, -5, 0)
                ' The two roof halves have the same area, 15.85, and differ only in orientation.
                Bauteil_Dach_setzen(2, "Dach Nord", 15.85, UWert_Winter_Dach_geneigt, 45, -7, 0)

                ' Abseite
                Bauteil_Abseite_setzen(1, "Abseite 1", 8.18, UWert_Winter_Abseite, 0)
                Bauteil_Abseite_setzen(2, "Abseite 2", 8.18, UWert_Winter_Abseite, 0)

                ' Fenster
                Bauteil_Fenster_setzen(1, "Fenster Nord", 2.9, UWert_Winter_Fenster, GWert_Fenster, -7, 0, Glastyp)
                Bauteil_Fenster_setzen(2, "Fenster Süd", 6.77, UWert_Winter_Fenster, GWert_Fenster, -5, 0, Glastyp)
                ' With three windows in slots 1 to 3, the door below moves up to slot 4.
                Bauteil_Fenster_setzen(3, "Fenster Ost", 6.96, UWert_Winter_Fenster, GWert_Fenster, -4, 0, Glastyp)

                ' Tür
                Bauteil_Fenster_setzen(4, "Haustür", 2.48, UWert_Winter_Haustuer, 0, -7, 5, Glastyp)

                ' Dachfenster
                Bauteil_Dachfenster_setzen(1, "Dachfenster Süd", 1.1, UWert_Winter_Dachfenster, GWert_Dachfenster, -5, 45, 0, Glastyp)
                ' Roof windows get slope 45, the same as the roofs they belong to.
                Bauteil_Dachfenster_setzen(2, "Dachfenster Nord", 1.1, UWert_Winter_Dachfenster, GWert_Dachfenster, -7, 45, 0, Glastyp)

            ' RMH writes only the north and south walls, one slab with perimeter 12.0 and no
            ' basement entries; with two windows the door takes slot 3.
            Case "RMH" ' Reihenendhaus
                ' Wände
                Bauteil_Wand_setzen(1, "Wand Nord", 12.08, UWert_Winter_Wand_aussen, -7, 0)
                Bauteil_Wand_setzen(2, "Wand Süd", 10.25, UWert_Winter_Wand_aussen, -5, 0)

                ' Sohle
                Bauteil_Sohle_setzen(1, "Sohle", 68.4, UWert_Winter_Sohle, 68.4, 12.0, 0)

                ' Decke
                Bauteil_Decke_setzen(1, "Decke Kehlbalkenlage", 49.23, UWert_Winter_Decke_DG, 3)

                ' Dach
                Bauteil_Dach_setzen(1, "Dach Süd", 11.35, UWert_Winter_Dach_geneigt, 45, -5, 0)
                Bauteil_Dach_setzen(2, "Dach Nord", 11.35, UWert_Winter_Dach_geneigt, 45, -7, 0)

                ' Abseite
                Bauteil_Abseite_setzen(1, "Abseite 1", 6.54, UWert_Winter_Abseite, 0)
                Bauteil_Abseite_setzen(2, "Abseite 2", 6.54, UWert_Winter_Abseite, 0)

                ' Fenster
                Bauteil_Fenster_setzen(1, "Fenster Nord", 2.46, UWert_Winter_Fenster, GWert_Fenster, -7, 0, Glastyp)
                Bauteil_Fenster_setzen(2, "Fenster Süd", 6.77, UWert_Winter_Fenster, GWert_Fenster, -5, 0, Glastyp)

                ' Tür
                Bauteil_Fenster_setzen(3, "Haustür", 2.48, UWert_Winter_Haustuer, 0, -7, 5, Glastyp)

                ' Dachfenster
                Bauteil_Dachfenster_setzen(1, "Dachfenster Süd", 2.21, UWert_Winter_Dachfenster, GWert_Dachfenster, -5, 45, 0, Glastyp)
                Bauteil_Dachfenster_setzen(2, "Dachfenster Nord", 2.21, UWert_Winter_Dachfenster, GWert_Dachfenster, -7, 45, 0, Glastyp)

        End Select

    End Sub

    ''' <summary>
    ''' Writes one wall at index Nummer of VB_BT_Wand, so Nummer must be a valid index there. The
    ''' area is stored twice: as a number and as its ToString text in Flaeche_Formel.
    ''' Single.ToString follows the current culture, so 22.61 becomes "22,61" under a German
    ''' culture. Opak and the material code are fixed, not taken from the caller.
    ''' </summary>
    Private Sub Bauteil_Wand_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Himmelsrichtung As Single, ByVal Nutzungsart As Integer)
        With VB_BT_Wand(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Flaeche = Flaeche
            .Flaeche_Formel = Flaeche.ToString
            .UWert = UWert
            .Himmelsrichtung = Himmelsrichtung
            .Nutzungsart = Nutzungsart
            .Opak = 1 'true
            .Opak_Material = 0 'Dachziegel
        End With
    End Sub

    ''' <summary>
    ''' Floor slab setter. Besides the area it stores the Bodenplatte area and perimeter, each with
    ''' a text copy in the same culture-dependent format, and it sets both Waermedurchlasswiderstand
    ''' fields to 0 on every call.
    ''' </summary>
    Private Sub Bauteil_Sohle_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Flaeche_Bodenplatte As Single, ByVal Umfang_Bodenplatte As Single, ByVal Nutzungsart As Integer)
        With VB_BT_Sohle(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Flaeche = Flaeche
            .Flaeche_Formel = Flaeche.ToString
            .UWert = UWert
            .Nutzungsart = Nutzungsart
            .Bodenplattenmass_Flaeche = Flaeche_Bodenplatte
            .Bodenplattenmass_Flaeche_Formel = Flaeche_Bodenplatte.ToString
            .Bodenplattenmass_Umfang = Umfang_Bodenplatte
            .Bodenplattenmass_Umfang_Formel = Umfang_Bodenplatte.ToString
            .Waermedurchlasswiderstand_Randdaemmung = 0
            .Waermedurchlasswiderstand_erdberuehrter_Waende = 0
        End With
    End Sub

    ''' <summary>
    ''' Same body as the slab setter but writes into VB_BT_Keller, so basement walls, the basement
    ''' ceiling and the basement door all carry Bodenplatte measures and zero resistances.
    ''' </summary>
    Private Sub Bauteil_Keller_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Flaeche_Bodenplatte As Single, ByVal Umfang_Bodenplatte As Single, ByVal Nutzungsart As Integer)
        With VB_BT_Keller(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Flaeche = Flaeche
            .Flaeche_Formel = Flaeche.ToString
            .UWert = UWert
            .Nutzungsart = Nutzungsart
            .Bodenplattenmass_Flaeche = Flaeche_Bodenplatte
            .Bodenplattenmass_Flaeche_Formel = Flaeche_Bodenplatte.ToString
            .Bodenplattenmass_Umfang = Umfang_Bodenplatte
            .Bodenplattenmass_Umfang_Formel = Umfang_Bodenplatte.ToString
            .Waermedurchlasswiderstand_Randdaemmung = 0
            .Waermedurchlasswiderstand_erdberuehrter_Waende = 0
        End With
    End Sub

    ''' <summary>
    ''' Ceiling setter: no orientation or slope is stored, and Opak is forced to 1 together with
    ''' material code 0, as for walls.
    ''' </summary>
    Private Sub Bauteil_Decke_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Nutzungsart As Integer)
        With VB_BT_Decke(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Flaeche = Flaeche
            .Flaeche_Formel = Flaeche.ToString
            .UWert = UWert
            .Nutzungsart = Nutzungsart
            .Opak = 1 'true
            .Opak_Material = 0 'Dachziegel
        End With
    End Sub

    ''' <summary>
    ''' Roof setter: the only opaque setter that stores a slope, and it uses material code 5 where
    ''' walls and ceilings use 0.
    ''' </summary>
    Private Sub Bauteil_Dach_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Nutzungsart As Integer)
        With VB_BT_Dach(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Flaeche = Flaeche
            .Flaeche_Formel = Flaeche.ToString
            .UWert = UWert
            .Himmelsrichtung = Himmelsrichtung
            .Nutzungsart = Nutzungsart
            .Opak = 1 'true
            .Opak_Material = 5 'Zinkblech
            .Neigung = Neigung
        End With
    End Sub

    ''' <summary>
    ''' Abseite setter: unlike the wall, ceiling and roof setters it sets Opak to 0, and it uses
    ''' material code 10.
    ''' </summary>
    Private Sub Bauteil_Abseite_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Nutzungsart As Integer)
        With VB_BT_Abseite(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Flaeche = Flaeche
            .Flaeche_Formel = Flaeche.ToString
            .UWert = UWert
            .Nutzungsart = Nutzungsart
            .Opak = 0
            .Opak_Material = 10 'Dichtungsbänder
        End With
    End Sub

    ''' <summary>
    ''' Window setter. Area, U-value and g-value go into the Herstellerwerte_* fields next to
    ''' Berechnungsart 2, not into Flaeche and UWert as in the opaque setters. Neigung is always 90
    ''' here, so a different slope needs the roof window setter.
    ''' </summary>
    Private Sub Bauteil_Fenster_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal GWert As Single, ByVal Himmelsrichtung As Single, ByVal Nutzungsart As Integer, ByVal Glastyp As Integer)
        With VB_BT_Fenster(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Berechnungsart = 2
            .Herstellerwerte_Flaeche = Flaeche
            .Herstellerwerte_Flaeche_Formel = Flaeche.ToString
            .Herstellerwerte_UWert = UWert
            .Herstellerwerte_GWert = GWert
            .Nutzungsart = Nutzungsart
            .Himmelsrichtung = Himmelsrichtung
            .Neigung = 90
            .Verglasung.Glastyp = Glastyp
        End With
    End Sub

    ''' <summary>
    ''' Roof window setter: same as the window setter except that the caller passes Neigung, which
    ''' is 45 in every call in this module.
    ''' </summary>
    Private Sub Bauteil_Dachfenster_setzen(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal GWert As Single, ByVal Himmelsrichtung As Single, ByVal Neigung As Single, ByVal Nutzungsart As Integer, ByVal Glastyp As Integer)
        With VB_BT_Dachfenster(Nummer)
            .Bezeichnung = Bezeichnung
            .Aktiv = True
            .Berechnungsart = 2
            .Herstellerwerte_Flaeche = Flaeche
            .Herstellerwerte_Flaeche_Formel = Flaeche.ToString
            .Herstellerwerte_UWert = UWert
            .Herstellerwerte_GWert = GWert
            .Nutzungsart = Nutzungsart
            .Himmelsrichtung = Himmelsrichtung
            .Neigung = Neigung
            .Verglasung.Glastyp = Glastyp
        End With
    End Sub
#End Region 'Bauteile erstellen

End Module
