' Provides the editing actions behind the building model's numbered record lists: moving an entry
' up or down, deleting, copying, pasting, and saving or loading it to a file. These actions cover
' zones, usage profiles, build-ups, reference windows, thermal and inner components, plant
' systems, summer heat-protection rooms and investment costs. Each list is a shared array whose
' used rows run from 1 to its matching VB_Anzahl count, and for most lists slot 0 holds the blank
' record that a deletion writes back. Where other records refer to a list by row number, a move
' calls a private Tausch routine that exchanges the two numbers through the parking value 30000,
' and a delete calls a Zuordnung routine that redirects those references before the slot is reset.
' Copy and paste use the module's clipboard fields, except for build-ups and reference windows,
' which go through a temporary XML file.
Imports DLL_Structure.Class_Structure
Imports System.Xml
Module Modul_Bauteilaktionen
    ''' <summary>
    ''' Module-level clipboards, one per record type. Each Kopieren_ routine stores a record here,
    ''' and the matching Einfuegen_ routine assigns it back into a chosen slot. If nothing was
    ''' copied, a paste assigns the field's uninitialised default.
    ''' </summary>
    Dim ZwischenablageBauteilWand As VarBT
    Dim ZwischenablageBauteilSohle As VarBT
    Dim ZwischenablageBauteilDecke As VarBT
    Dim ZwischenablageBauteilDach As VarBT
    Dim ZwischenablageBauteilKeller As VarBT
    Dim ZwischenablageBauteilAbseite As VarBT
    Dim ZwischenablageBauteilRaum As VarBTRaum
    ''' <summary>
    ''' Windows and skylights share the VarBTFenster type but have separate clipboards. A window
    ''' copied with Kopieren_Fenster is therefore only pasted by Einfuegen_Fenster, never by
    ''' Einfuegen_Dachfenster.
    ''' </summary>
    Dim ZwischenablageBauteilFenster As VarBTFenster
    Dim ZwischenablageBauteilDachfenster As VarBTFenster
    Dim ZwischenablageBauelement As VarBauteilaufbauten
    ''' <summary>
    ''' Clipboard for usage profiles. Einfuegen_Nutzungsprofile changes some of the pasted fields
    ''' after assigning it.
    ''' </summary>
    Dim ZwischenablageNutzungsprofile As VarZonenNutzungsprofil
    ''' <summary>
    ''' Clipboard for whole zone records. Einfuegen_Zone fills it back into any slot without
    ''' touching component references.
    ''' </summary>
    Dim ZwischenablageZone As VarZonen
    Dim Zwischenablage_EB_Investitionskosten As VarEBInvestitionskosten
#Region "1. Zone Nutzungsbereich (29.12.2016)"
    ''' <summary>
    ''' Moves zone Nr one row up by swapping it with Nr - 1, then renumbers every component
    ''' reference so each element keeps pointing at the same zone data. Example: with Nr = 3, slots
    ''' 3 and 2 trade places, elements that referred to 3 now hold 2, and those that referred to 2
    ''' hold 3. With Nr = 1 or lower nothing happens, so slot 0 never moves.
    ''' </summary>
    Public Sub Hochschieben_Zone(ByVal Nr As Single)
        ' Row numbers arrive as Single and are converted implicitly when used as array subscripts.
        ' Only whole values inside the used range give meaningful rows.
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarZonen
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the row above, meaning the smaller index, because the list counts downward from
        ' 1.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Zonen(Nummer_Unter)
            VB_Zonen(Nummer_Unter) = VB_Zonen(Nummer_Ober)
            VB_Zonen(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Bauteil_bei_Zone(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Mirror of Hochschieben_Zone that swaps Nr with Nr + 1. The guard Nr &lt; VB_Anzahl_Zonen
    ''' keeps the last zone from trading with the unused slot past the count. Example: with 4 zones,
    ''' Nr = 4 does nothing and Nr = 3 trades with 4.
    ''' </summary>
    Public Sub Runterschieben_Zone(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarZonen
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the row below, one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Zonen Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Zonen(Nummer_Oben)
            VB_Zonen(Nummer_Oben) = VB_Zonen(Nummer_Unten)
            VB_Zonen(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Bauteil_bei_Zone(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Exchanges two zone numbers in every component that stores zone references. Each field runs
    ''' through three ordered tests: park Alte_Nummer at 30000, turn Neue_Nummer into Alte_Nummer,
    ''' then turn the parked value into Neue_Nummer. Example with Alte_Nummer = 3 and Neue_Nummer =
    ''' 2: a field holding 3 becomes 30000, skips the second test, and ends as 2. A field holding 2
    ''' becomes 3, which the third test leaves alone. Any other value stays. Without parking, a 3
    ''' changed to 2 would at once be changed back to 3.
    ''' </summary>
    Private Sub Tausch_Bauteil_bei_Zone(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        ' Loop counters are Single like the row numbers. The bounds are whole counts, so each step
        ' lands exactly on a row.
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Wand
        For i = 1 To VB_Anzahl_BT_Wand
            ' Walls carry two zone fields, Zone1 and Zone2, and each is exchanged on its own. A
            ' field that already holds 30000 would be read as parked and end as Neue_Nummer, so
            ' real zone numbers must stay below that value.
            With VB_BT_Wand(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                ' The same three steps for Zone2. They run after Zone1 is finished, and the two
                ' fields never affect each other.
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Fenster
        For i = 1 To VB_Anzahl_BT_Fenster
            ' Windows hold their own Zone1 and Zone2 and are renumbered the same way as walls.
            With VB_BT_Fenster(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Sohle
        For i = 1 To VB_Anzahl_BT_Sohle
            ' Floor slabs follow the same two-field exchange.
            With VB_BT_Sohle(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Decke
        For i = 1 To VB_Anzahl_BT_Decke
            ' Ceilings follow the same two-field exchange.
            With VB_BT_Decke(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Dach
        For i = 1 To VB_Anzahl_BT_Dach
            ' Roofs follow the same two-field exchange.
            With VB_BT_Dach(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Dachfenster
        For i = 1 To VB_Anzahl_BT_Dachfenster
            ' Skylights carry Zone1 and Zone2 like windows and are renumbered the same way.
            With VB_BT_Dachfenster(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Keller
        For i = 1 To VB_Anzahl_BT_Keller
            ' Basement elements follow the same two-field exchange.
            With VB_BT_Keller(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Abseite
        For i = 1 To VB_Anzahl_BT_Abseite
            ' Abseite elements follow the same two-field exchange.
            With VB_BT_Abseite(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
                'Schrittwiederholung für Zone2
                If .Zone2 = Alte_Nummer Then .Zone2 = 30000
                If .Zone2 = Neue_Nummer Then .Zone2 = Alte_Nummer
                If .Zone2 = 30000 Then .Zone2 = Neue_Nummer
            End With
        Next
        'Raum
        For i = 1 To VB_Anzahl_BT_Raum
            ' Rooms have only Zone1, so only that field goes through the three steps.
            With VB_BT_Raum(i)
                'Zwischenspeicher
                If .Zone1 = Alte_Nummer Then .Zone1 = 30000
                'kurzschluss/renummerieren
                If .Zone1 = Neue_Nummer Then .Zone1 = Alte_Nummer
                'zwischenspeicher setzen
                If .Zone1 = 30000 Then .Zone1 = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes zone Nr after a Yes/No prompt. References to it are redirected first, then the slot
    ''' is overwritten with the slot 0 record. Nr = 0 is refused, so the template itself is never
    ''' deleted. VB_Anzahl_Zonen is not changed and later zones keep their numbers, so the deleted
    ''' row stays in place holding the blank record.
    ''' </summary>
    Public Sub Loeschen_Zone(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            ' MsgBox returns the button clicked, and only vbNo stops the deletion. The prompt and
            ' title texts are looked up through MySprache with keys from My.Settings.
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Bauteil_nach_Loeschen_Zone(Nr, 1)
            'neuen Datensatz bearbeiten
            VB_Zonen(Nr) = VB_Zonen(0)
        End If
    End Sub
    ''' <summary>
    ''' Points every wall, window, floor, ceiling, roof, skylight, basement, Abseite and room
    ''' reference to the deleted zone at AusweichNr. The caller passes 1, so these elements fall back to the
    ''' first zone rather than to an empty slot. When zone 1 itself is deleted, its references stay
    ''' at 1, which then holds the reset record.
    ''' </summary>
    Private Sub Zuordnung_Bauteil_nach_Loeschen_Zone(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Wand
        For i = 1 To VB_Anzahl_BT_Wand
            ' Zone1 and Zone2 are tested independently. For an element whose two fields hold Nr
            ' and another zone, only the matching field is changed.
            With VB_BT_Wand(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Fenster
        For i = 1 To VB_Anzahl_BT_Fenster
            With VB_BT_Fenster(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Sohle
        For i = 1 To VB_Anzahl_BT_Sohle
            With VB_BT_Sohle(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Decke
        For i = 1 To VB_Anzahl_BT_Decke
            With VB_BT_Decke(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Dach
        For i = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Dachfenster
        For i = 1 To VB_Anzahl_BT_Dachfenster
            With VB_BT_Dachfenster(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Keller
        For i = 1 To VB_Anzahl_BT_Keller
            With VB_BT_Keller(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Abseite
        For i = 1 To VB_Anzahl_BT_Abseite
            With VB_BT_Abseite(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
                If .Zone2 = Nr Then .Zone2 = AusweichNr
            End With
        Next
        'Raum
        For i = 1 To VB_Anzahl_BT_Raum
            ' Rooms have a single zone field, so only Zone1 can be redirected.
            With VB_BT_Raum(i)
                If .Zone1 = Nr Then .Zone1 = AusweichNr
            End With
        Next
    End Sub
    ''' <summary>
    ''' Stores zone Nr in ZwischenablageZone without a prompt. The list itself does not change.
    ''' </summary>
    Public Sub Kopieren_Zone(ByVal Nr As Single)
        ZwischenablageZone = VB_Zonen(Nr)
    End Sub
    ''' <summary>
    ''' Unlike most paste routines here, zones always ask before overwriting, even when the target
    ''' slot is empty. No component reference is rewritten, so elements that pointed at zone Nr now
    ''' see the pasted zone data.
    ''' </summary>
    Public Sub Einfuegen_Zone(ByVal Nr As Single)
        Dim Antwort As Single
        ' Antwort receives the button result, and only vbNo cancels the paste.
        Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_Zonen(Nr) = ZwischenablageZone
    End Sub
#End Region
#Region "Zonen Nutzungsprofile"
    ''' <summary>
    ''' Resets usage profile Nr through Variablen_Nutzungsprofil_Neu, passing Nr as both arguments,
    ''' instead of copying a slot 0 record. No other records are redirected here, and Nr = 0 is
    ''' refused.
    ''' </summary>
    Public Sub Loeschen_Nutzungsprofile(ByVal Nr As Single)
        If Nr > 0 Then
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            ' The reset runs only after the user did not answer No.
            Variablen_Nutzungsprofil_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Stores profile Nr in ZwischenablageNutzungsprofile for a later Einfuegen_Nutzungsprofile.
    ''' </summary>
    Public Sub Kopieren_Nutzungsprofile(ByVal Nr As Single)
        ZwischenablageNutzungsprofile = VB_Zonen_Nutzungsprofil(Nr)
    End Sub
    ''' <summary>
    ''' Always asks, then pastes the clipboard profile into slot Nr and marks it as user defined.
    ''' DIN is cleared, and the 2018 and 2023 profile labels and numbers are replaced with fixed
    ''' user-specific entries. A pasted standard profile therefore keeps its values but loses its
    ''' original classification.
    ''' </summary>
    Public Sub Einfuegen_Nutzungsprofile(ByVal Nr As Single)
        Dim Antwort As Single

        Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_Zonen_Nutzungsprofil(Nr) = ZwischenablageNutzungsprofile
        ' These assignments run after the whole-record assignment, so they win over whatever the
        ' clipboard record carried in the same fields.
        VB_Zonen_Nutzungsprofil(Nr).DIN = False
        VB_Zonen_Nutzungsprofil(Nr).Nutzungsprofil_XML_2018 = "44:Anwenderspezifische Nutzung"
        VB_Zonen_Nutzungsprofil(Nr).Nutzungsprofil_XML_2023 = "46:Anwenderspezifische Nutzung"
        VB_Zonen_Nutzungsprofil(Nr).Nummer_2018 = "A.44"
        VB_Zonen_Nutzungsprofil(Nr).Nummer_2023 = "A.46"
    End Sub
#End Region
#Region "Bauteilaufbauten (22.01.2017)"
    ''' <summary>
    ''' Moves build-up Nr one row up by swapping it with Nr - 1. It then exchanges the two numbers
    ''' in every component's Bauteilaufbauten field, so each element still refers to the same
    ''' build-up data. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Bauteilaufbauten(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBauteilaufbauten
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the smaller index directly above Nr.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Bauteilaufbauten(Nummer_Unter)
            VB_Bauteilaufbauten(Nummer_Unter) = VB_Bauteilaufbauten(Nummer_Ober)
            VB_Bauteilaufbauten(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Bauteil_bei_Bauteilaufbauten(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps build-up Nr with Nr + 1 unless Nr is already the last counted row. The references are
    ''' then exchanged the same way as for an upward move.
    ''' </summary>
    Public Sub Runterschieben_Bauteilaufbauten(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBauteilaufbauten
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the next higher index, which must not exceed VB_Anzahl_Bauteilaufbauten.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Bauteilaufbauten Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Bauteilaufbauten(Nummer_Oben)
            VB_Bauteilaufbauten(Nummer_Oben) = VB_Bauteilaufbauten(Nummer_Unten)
            VB_Bauteilaufbauten(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Bauteil_bei_Bauteilaufbauten(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Applies the three-step exchange through 30000 to the single Bauteilaufbauten field of walls,
    ''' floor slabs, ceilings, roofs, basements and Abseite elements. Windows, skylights and rooms
    ''' are not scanned. Example: moving build-up 5 down calls this with 5 and 6, so references to 5
    ''' become 6 and references to 6 become 5.
    ''' </summary>
    Private Sub Tausch_Bauteil_bei_Bauteilaufbauten(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Wand
        For i = 1 To VB_Anzahl_BT_Wand
            ' Parking at 30000 keeps a value changed in the first test from being caught by the
            ' second one.
            With VB_BT_Wand(i)
                'Zwischenspeicher
                If .Bauteilaufbauten = Alte_Nummer Then .Bauteilaufbauten = 30000
                'kurzschluss/renummerieren
                If .Bauteilaufbauten = Neue_Nummer Then .Bauteilaufbauten = Alte_Nummer
                'zwischenspeicher setzen
                If .Bauteilaufbauten = 30000 Then .Bauteilaufbauten = Neue_Nummer
            End With
        Next
        'Sohle
        For i = 1 To VB_Anzahl_BT_Sohle
            ' Floor slabs get the same exchange.
            With VB_BT_Sohle(i)
                'Zwischenspeicher
                If .Bauteilaufbauten = Alte_Nummer Then .Bauteilaufbauten = 30000
                'kurzschluss/renummerieren
                If .Bauteilaufbauten = Neue_Nummer Then .Bauteilaufbauten = Alte_Nummer
                'zwischenspeicher setzen
                If .Bauteilaufbauten = 30000 Then .Bauteilaufbauten = Neue_Nummer
            End With
        Next
        'Decke
        For i = 1 To VB_Anzahl_BT_Decke
            ' Ceilings get the same exchange.
            With VB_BT_Decke(i)
                'Zwischenspeicher
                If .Bauteilaufbauten = Alte_Nummer Then .Bauteilaufbauten = 30000
                'kurzschluss/renummerieren
                If .Bauteilaufbauten = Neue_Nummer Then .Bauteilaufbauten = Alte_Nummer
                'zwischenspeicher setzen
                If .Bauteilaufbauten = 30000 Then .Bauteilaufbauten = Neue_Nummer
            End With
        Next
        'Dach
        For i = 1 To VB_Anzahl_BT_Dach
            ' Roofs get the same exchange.
            With VB_BT_Dach(i)
                'Zwischenspeicher
                If .Bauteilaufbauten = Alte_Nummer Then .Bauteilaufbauten = 30000
                'kurzschluss/renummerieren
                If .Bauteilaufbauten = Neue_Nummer Then .Bauteilaufbauten = Alte_Nummer
                'zwischenspeicher setzen
                If .Bauteilaufbauten = 30000 Then .Bauteilaufbauten = Neue_Nummer
            End With
        Next
        'Keller
        For i = 1 To VB_Anzahl_BT_Keller
            ' Basement elements get the same exchange.
            With VB_BT_Keller(i)
                'Zwischenspeicher
                If .Bauteilaufbauten = Alte_Nummer Then .Bauteilaufbauten = 30000
                'kurzschluss/renummerieren
                If .Bauteilaufbauten = Neue_Nummer Then .Bauteilaufbauten = Alte_Nummer
                'zwischenspeicher setzen
                If .Bauteilaufbauten = 30000 Then .Bauteilaufbauten = Neue_Nummer
            End With
        Next
        'Abseite
        For i = 1 To VB_Anzahl_BT_Abseite
            ' Abseite elements get the same exchange, which ends the scan.
            With VB_BT_Abseite(i)
                'Zwischenspeicher
                If .Bauteilaufbauten = Alte_Nummer Then .Bauteilaufbauten = 30000
                'kurzschluss/renummerieren
                If .Bauteilaufbauten = Neue_Nummer Then .Bauteilaufbauten = Alte_Nummer
                'zwischenspeicher setzen
                If .Bauteilaufbauten = 30000 Then .Bauteilaufbauten = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes build-up Nr after confirmation. Elements that used it are pointed at 0, the blank
    ''' template slot, rather than at another build-up, unlike zones, which fall back to 1. The slot
    ''' is then reset from slot 0, and higher numbers are not shifted.
    ''' </summary>
    Public Sub Loeschen_Bauteilaufbauten(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            ' Only an explicit No keeps the build-up. Any other result goes on to redirect and
            ' reset.
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Bauteil_nach_Loeschen_Bauteilaufbauten(Nr, 0)
            'neuen Datensatz bearbeiten
            VB_Bauteilaufbauten(Nr) = VB_Bauteilaufbauten(0)
        End If
    End Sub
    ''' <summary>
    ''' Sets every Bauteilaufbauten field equal to Nr to AusweichNr across the six component lists
    ''' that carry one. Values other than Nr are not touched.
    ''' </summary>
    Private Sub Zuordnung_Bauteil_nach_Loeschen_Bauteilaufbauten(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Wand
        For i = 1 To VB_Anzahl_BT_Wand
            With VB_BT_Wand(i)
                ' One comparison per element is enough because each element holds a single
                ' build-up reference.
                If .Bauteilaufbauten = Nr Then .Bauteilaufbauten = AusweichNr
            End With
        Next
        'Sohle
        For i = 1 To VB_Anzahl_BT_Sohle
            With VB_BT_Sohle(i)
                If .Bauteilaufbauten = Nr Then .Bauteilaufbauten = AusweichNr
            End With
        Next
        'Decke
        For i = 1 To VB_Anzahl_BT_Decke
            With VB_BT_Decke(i)
                If .Bauteilaufbauten = Nr Then .Bauteilaufbauten = AusweichNr
            End With
        Next
        'Dach
        For i = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(i)
                If .Bauteilaufbauten = Nr Then .Bauteilaufbauten = AusweichNr
            End With
        Next
        'Keller
        For i = 1 To VB_Anzahl_BT_Keller
            With VB_BT_Keller(i)
                If .Bauteilaufbauten = Nr Then .Bauteilaufbauten = AusweichNr
            End With
        Next
        'Abseite
        For i = 1 To VB_Anzahl_BT_Abseite
            With VB_BT_Abseite(i)
                If .Bauteilaufbauten = Nr Then .Bauteilaufbauten = AusweichNr
            End With
        Next
    End Sub
    ''' <summary>
    ''' Copies build-up Nr through a file rather than a clipboard field. It writes an XML document
    ''' with root element Referenzbauteil to Temp.RBT in the temp folder under
    ''' VB_Version.DatenPfadTemp, replacing any earlier copy. The file stays on disk after the run,
    ''' so a paste can find it later as long as the file is still there.
    ''' </summary>
    Public Sub Kopieren_Bauteilaufbauten(ByVal Nr As Single)
        Dim writer As XmlTextWriter
        ' The writer uses the platform's default text encoding, and the path is built by appending
        ' the fixed folder and file name to DatenPfadTemp.
        writer = New XmlTextWriter(VB_Version.DatenPfadTemp & "\temp\Temp.RBT", System.Text.Encoding.Default)
        writer.WriteStartDocument()
        writer.WriteStartElement("Referenzbauteil")
        ' Bauteilaufbauten_XML_Speichern writes the record's content inside the open root element.
        ' The end calls must follow it, so the document closes around that content.
        Bauteilaufbauten_XML_Speichern(Nr, writer)
        writer.WriteEndElement()
        writer.WriteEndDocument()
        ' Close flushes the writer and releases the file, so a later paste or another copy can
        ' open it.
        writer.Close()
    End Sub
    ''' <summary>
    ''' Pastes from Temp.RBT into slot Nr through Bauteilaufbauten_XML_Laden. It asks only when the
    ''' target already has a Bezeichnung. Antwort otherwise stays 0, which is not vbNo, so an empty
    ''' slot is filled without a prompt. No component references are renumbered.
    ''' </summary>
    Public Sub Einfuegen_Bauteilaufbauten(ByVal Nr As Single)
        Dim Antwort As Single
        ' In Visual Basic, a Nothing string also compares equal to "", so a slot whose Bezeichnung
        ' was never set counts as empty here.
        If VB_Bauteilaufbauten(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        Bauteilaufbauten_XML_Laden(VB_Version.DatenPfadTemp & "\temp\Temp.RBT", Nr)
    End Sub
    ''' <summary>
    ''' Saves build-up Nr to a .RBT file the user chooses. It uses the same root element and writer
    ''' calls as Kopieren_Bauteilaufbauten, so a saved file and Temp.RBT share one layout, and
    ''' Bauteilaufbauten_XML_Laden reads both.
    ''' </summary>
    Public Sub BauteilSpeichern_Bauteilaufbauten(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dim writer As XmlTextWriter
        Dateidialog = New SaveFileDialog
        ' The dialog opens in the build-up save folder from VB_Konstante.Verzeichnisse.
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        ' OverwritePrompt makes the dialog itself ask before an existing file is replaced. This
        ' routine has no prompt of its own.
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' With AddExtension and DefaultExt, a name typed without an extension gets .RBT appended.
        Dateidialog.DefaultExt = "RBT"
        ' The suggested file name is the build-up's Bezeichnung plus .RBT, and an empty
        ' Bezeichnung suggests only the extension. ToString on the string returns it unchanged.
        Dateidialog.FileName = (VB_Bauteilaufbauten(Nr).Bezeichnung & ".RBT").ToString
        ' The filter pairs a localised description with the *.RBT pattern, and FilterIndex 1
        ' selects it.
        Dateidialog.Filter = MySprache(My.Settings.Meldung_RBT_Dateibezeichnung) & "|*.RBT"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Nothing is written unless the user confirms with OK.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is created or overwritten by the writer, with the same default
            ' encoding as the clipboard file.
            writer = New XmlTextWriter(Dateidialog.FileName, System.Text.Encoding.Default)
            writer.WriteStartDocument()
            writer.WriteStartElement("Referenzbauteil")
            Bauteilaufbauten_XML_Speichern(Nr, writer)
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
        End If
    End Sub
    ''' <summary>
    ''' Loads a .RBT file the user picks into slot Nr through Bauteilaufbauten_XML_Laden. Unlike the
    ''' paste, it does not check whether the slot already has a Bezeichnung.
    ''' </summary>
    Public Sub BauteilLaden_Bauteilaufbauten(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden
        ' CheckFileExists and CheckPathExists make the dialog accept only an existing file.
        Dateidialog.CheckFileExists = True
        Dateidialog.CheckPathExists = True
        Dateidialog.DefaultExt = "RBT"
        ' DereferenceLinks makes a chosen shortcut return the path of its target file.
        Dateidialog.DereferenceLinks = True
        ' Only one file can be picked, since a single slot is filled.
        Dateidialog.Multiselect = False
        ' RestoreDirectory puts the process's current directory back after browsing. The save
        ' dialog above leaves this setting at its default.
        Dateidialog.RestoreDirectory = True
        Dateidialog.ShowHelp = False
        Dateidialog.ShowReadOnly = False
        Dateidialog.ReadOnlyChecked = False
        Dateidialog.ValidateNames = True
        Dateidialog.Filter = MySprache(My.Settings.Meldung_RBT_Dateibezeichnung) & "|*.RBT"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Laden_Titel)
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Runs only after OK, with the full path of the chosen file.
            Bauteilaufbauten_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#Region "Referenzfenster (22.01.2017)"
    ''' <summary>
    ''' Moves reference window Nr one row up by swapping it with Nr - 1. It then exchanges the two
    ''' numbers in the Referenzfenster field of windows and skylights. Nr of 1 or lower does
    ''' nothing.
    ''' </summary>
    Public Sub Hochschieben_Referenzfenster(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarReferenzfenster
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the row above, one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Referenzfenster(Nummer_Unter)
            VB_Referenzfenster(Nummer_Unter) = VB_Referenzfenster(Nummer_Ober)
            VB_Referenzfenster(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Bauteil_bei_Referenzfenster(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps reference window Nr with Nr + 1 while Nr is below VB_Anzahl_Referenzfenster, then
    ''' renumbers the window and skylight references.
    ''' </summary>
    Public Sub Runterschieben_Referenzfenster(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarReferenzfenster
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the row below, one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Referenzfenster Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Referenzfenster(Nummer_Oben)
            VB_Referenzfenster(Nummer_Oben) = VB_Referenzfenster(Nummer_Unten)
            VB_Referenzfenster(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Bauteil_bei_Referenzfenster(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange through 30000 on the Referenzfenster field of windows and skylights, the
    ''' two lists that refer to reference windows here. Example: swapping rows 2 and 3 turns
    ''' references 2 into 3 and 3 into 2, and leaves all others unchanged.
    ''' </summary>
    Private Sub Tausch_Bauteil_bei_Referenzfenster(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Fenster
        For i = 1 To VB_Anzahl_BT_Fenster
            ' Windows are handled first. Each window holds one Referenzfenster number, so one pass
            ' of three tests is enough.
            With VB_BT_Fenster(i)
                'Zwischenspeicher
                If .Referenzfenster = Alte_Nummer Then .Referenzfenster = 30000
                'kurzschluss/renummerieren
                If .Referenzfenster = Neue_Nummer Then .Referenzfenster = Alte_Nummer
                'zwischenspeicher setzen
                If .Referenzfenster = 30000 Then .Referenzfenster = Neue_Nummer
            End With
        Next
        'Dachfenster
        For i = 1 To VB_Anzahl_BT_Dachfenster
            ' Skylights get the same exchange after the windows.
            With VB_BT_Dachfenster(i)
                'Zwischenspeicher
                If .Referenzfenster = Alte_Nummer Then .Referenzfenster = 30000
                'kurzschluss/renummerieren
                If .Referenzfenster = Neue_Nummer Then .Referenzfenster = Alte_Nummer
                'zwischenspeicher setzen
                If .Referenzfenster = 30000 Then .Referenzfenster = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes reference window Nr after confirmation. Windows and skylights that used it are
    ''' pointed at 0, the template slot, then slot Nr is reset from slot 0. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Referenzfenster(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            ' Only vbNo stops the deletion.
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Bauteil_nach_Loeschen_Referenzfenster(Nr, 0)
            'neuen Datensatz bearbeiten
            VB_Referenzfenster(Nr) = VB_Referenzfenster(0)
        End If
    End Sub
    ''' <summary>
    ''' Replaces Referenzfenster = Nr with AusweichNr in every window and skylight. Other numbers
    ''' are left as they are.
    ''' </summary>
    Private Sub Zuordnung_Bauteil_nach_Loeschen_Referenzfenster(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Fenster
        For i = 1 To VB_Anzahl_BT_Fenster
            With VB_BT_Fenster(i)
                ' A direct replacement suffices, since nothing is exchanged in the other
                ' direction.
                If .Referenzfenster = Nr Then .Referenzfenster = AusweichNr
            End With
        Next
        'Dachfenster
        For i = 1 To VB_Anzahl_BT_Dachfenster
            With VB_BT_Dachfenster(i)
                ' Skylights are redirected the same way.
                If .Referenzfenster = Nr Then .Referenzfenster = AusweichNr
            End With
        Next
    End Sub
    ''' <summary>
    ''' Copies reference window Nr to Temp.RF in the temp folder under VB_Version.DatenPfadTemp, as
    ''' XML with root element Referenzfenster. It replaces any earlier copy, and the file outlives
    ''' the run.
    ''' </summary>
    Public Sub Kopieren_Referenzfenster(ByVal Nr As Single)
        Dim writer As XmlTextWriter
        ' Same writer setup as the build-up copy, with a different file name so the two clipboards
        ' do not overwrite each other.
        writer = New XmlTextWriter(VB_Version.DatenPfadTemp & "\temp\Temp.RF", System.Text.Encoding.Default)
        writer.WriteStartDocument()
        writer.WriteStartElement("Referenzfenster")
        ' Referenzfenster_XML_Speichern writes the record inside the open root. The end calls and
        ' Close must follow it.
        Referenzfenster_XML_Speichern(Nr, writer)
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()
    End Sub
    ''' <summary>
    ''' Pastes Temp.RF into slot Nr through Referenzfenster_XML_Laden. It asks only when the slot
    ''' already has a Bezeichnung, and an empty slot leaves Antwort at 0 and is filled without a
    ''' prompt.
    ''' </summary>
    Public Sub Einfuegen_Referenzfenster(ByVal Nr As Single)
        Dim Antwort As Single
        ' A Nothing Bezeichnung compares equal to "" here, so a slot that was never named is not
        ' asked about.
        If VB_Referenzfenster(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        Referenzfenster_XML_Laden(VB_Version.DatenPfadTemp & "\temp\Temp.RF", Nr)
    End Sub
#End Region
#Region "2. Thermische Bauteile"
#Region "2.1 Bauteil Wand"
    ''' <summary>
    ''' Moves wall Nr one row up by swapping it with Nr - 1. It then renumbers windows whose
    ''' Himmelsrichtung equals one of the two wall indices, because windows store the wall's row
    ''' number in that field. Example: moving wall 2 up makes windows holding 2 hold 1, and those
    ''' holding 1 hold 2.
    ''' </summary>
    Public Sub Hochschieben_Wand(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the wall directly above, one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Wand(Nummer_Unter)
            VB_BT_Wand(Nummer_Unter) = VB_BT_Wand(Nummer_Ober)
            VB_BT_Wand(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Fenster_bei_Wand(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps wall Nr with Nr + 1 while Nr is below VB_Anzahl_BT_Wand, then renumbers the windows'
    ''' Himmelsrichtung values the same way.
    ''' </summary>
    Public Sub Runterschieben_Wand(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the next wall row.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Wand Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Wand(Nummer_Oben)
            VB_BT_Wand(Nummer_Oben) = VB_BT_Wand(Nummer_Unten)
            VB_BT_Wand(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Fenster_bei_Wand(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange through 30000 on the windows' Himmelsrichtung field only. Skylights are
    ''' not scanned here; they follow roofs in Tausch_Dachfenster_bei_Dach.
    ''' </summary>
    Private Sub Tausch_Fenster_bei_Wand(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Fenster
        For i = 1 To VB_Anzahl_BT_Fenster
            With VB_BT_Fenster(i)
                'Zwischenspeicher
                If .Himmelsrichtung = Alte_Nummer Then .Himmelsrichtung = 30000
                'kurzschluss/renummerieren
                If .Himmelsrichtung = Neue_Nummer Then .Himmelsrichtung = Alte_Nummer
                'zwischenspeicher setzen
                If .Himmelsrichtung = 30000 Then .Himmelsrichtung = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes wall Nr after confirmation. Windows that referred to it through Himmelsrichtung
    ''' receive the deleted wall's own Himmelsrichtung value, not 0. Example: deleting wall 4 whose
    ''' Himmelsrichtung is 7 changes windows holding 4 to 7. The wall's value is read as a call
    ''' argument before slot Nr is reset. Reversing those two steps would pass slot 0's value
    ''' instead.
    ''' </summary>
    Public Sub Loeschen_Wand(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Fenster_nach_Loeschen_Wand(Nr, VB_BT_Wand(Nr).Himmelsrichtung)
            'neuen Datensatz bearbeiten
            VB_BT_Wand(Nr) = VB_BT_Wand(0)
        End If
    End Sub
    ''' <summary>
    ''' The parameter Himmelsrichtung has the same name as the field. Inside the With block,
    ''' .Himmelsrichtung with a dot is the window's field, and the bare name is the parameter
    ''' holding the deleted wall's value.
    ''' </summary>
    Private Sub Zuordnung_Fenster_nach_Loeschen_Wand(ByVal Nr As Single, ByVal Himmelsrichtung As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Fenster
        For i = 1 To VB_Anzahl_BT_Fenster
            With VB_BT_Fenster(i)
                ' Only windows that held exactly Nr are changed. Windows on other walls keep their
                ' numbers, and walls above Nr are not shifted.
                If .Himmelsrichtung = Nr Then .Himmelsrichtung = Himmelsrichtung
            End With
        Next
    End Sub
    ''' <summary>
    ''' Stores wall Nr in ZwischenablageBauteilWand. Window links are not part of this copy, since
    ''' they live on the window records.
    ''' </summary>
    Public Sub Kopieren_Wand(ByVal Nr As Single)
        ZwischenablageBauteilWand = VB_BT_Wand(Nr)
    End Sub
    ''' <summary>
    ''' Pastes the wall clipboard into slot Nr. It asks only when the slot already has a
    ''' Bezeichnung; otherwise Antwort stays 0 and the paste goes ahead without a prompt.
    ''' </summary>
    Public Sub Einfuegen_Wand(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Wand(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Wand(Nr) = ZwischenablageBauteilWand
    End Sub
#End Region
#Region "2.2 Bauteil Fenster (Ist auch innere Bedienung)"
    ''' <summary>
    ''' Swaps window Nr with Nr - 1. Only the two window rows trade places, and nothing else is
    ''' renumbered. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Fenster(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBTFenster
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller than Nr.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Fenster(Nummer_Unter)
            VB_BT_Fenster(Nummer_Unter) = VB_BT_Fenster(Nummer_Ober)
            VB_BT_Fenster(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps window Nr with Nr + 1 while Nr is below VB_Anzahl_BT_Fenster. No references are
    ''' renumbered.
    ''' </summary>
    Public Sub Runterschieben_Fenster(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBTFenster
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the next window row.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Fenster Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Fenster(Nummer_Oben)
            VB_BT_Fenster(Nummer_Oben) = VB_BT_Fenster(Nummer_Unten)
            VB_BT_Fenster(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets window Nr from the slot 0 record after confirmation, with no references redirected.
    ''' Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Fenster(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Fenster(Nr) = VB_BT_Fenster(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores window Nr in ZwischenablageBauteilFenster, including its zone, wall and
    ''' reference-window numbers.
    ''' </summary>
    Public Sub Kopieren_Fenster(ByVal Nr As Single)
        ZwischenablageBauteilFenster = VB_BT_Fenster(Nr)
    End Sub
    ''' <summary>
    ''' Pastes the window clipboard into slot Nr. It prompts only when the target is named, and the
    ''' pasted record keeps the zone, wall and reference-window numbers it was copied with.
    ''' </summary>
    Public Sub Einfuegen_Fenster(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Fenster(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Fenster(Nr) = ZwischenablageBauteilFenster
    End Sub
#End Region
#Region "2.3 Bauteil Sohle"
    ''' <summary>
    ''' Swaps floor slab Nr with the row above. Floor slabs are only rearranged, with no references
    ''' renumbered.
    ''' </summary>
    Public Sub Hochschieben_Sohle(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Sohle(Nummer_Unter)
            VB_BT_Sohle(Nummer_Unter) = VB_BT_Sohle(Nummer_Ober)
            VB_BT_Sohle(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps floor slab Nr with the row below while Nr is below VB_Anzahl_BT_Sohle.
    ''' </summary>
    Public Sub Runterschieben_Sohle(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Sohle Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Sohle(Nummer_Oben)
            VB_BT_Sohle(Nummer_Oben) = VB_BT_Sohle(Nummer_Unten)
            VB_BT_Sohle(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets floor slab Nr from slot 0 after confirmation. Nr = 0 is refused, and nothing else is
    ''' redirected.
    ''' </summary>
    Public Sub Loeschen_Sohle(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Sohle(Nr) = VB_BT_Sohle(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores floor slab Nr in ZwischenablageBauteilSohle.
    ''' </summary>
    Public Sub Kopieren_Sohle(ByVal Nr As Single)
        ZwischenablageBauteilSohle = VB_BT_Sohle(Nr)
    End Sub
    ''' <summary>
    ''' Pastes into floor slab Nr. It asks only when the slot is already named; an empty slot keeps
    ''' Antwort at 0 and is filled directly.
    ''' </summary>
    Public Sub Einfuegen_Sohle(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Sohle(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Sohle(Nr) = ZwischenablageBauteilSohle
    End Sub
#End Region
#Region "2.4 Bauteil Decke"
    ''' <summary>
    ''' Swaps ceiling Nr with the row above, with no references renumbered. Nr of 1 or lower does
    ''' nothing.
    ''' </summary>
    Public Sub Hochschieben_Decke(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the previous ceiling row.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Decke(Nummer_Unter)
            VB_BT_Decke(Nummer_Unter) = VB_BT_Decke(Nummer_Ober)
            VB_BT_Decke(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps ceiling Nr with the next row while Nr is below VB_Anzahl_BT_Decke.
    ''' </summary>
    Public Sub Runterschieben_Decke(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the next ceiling row.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Decke Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Decke(Nummer_Oben)
            VB_BT_Decke(Nummer_Oben) = VB_BT_Decke(Nummer_Unten)
            VB_BT_Decke(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets ceiling Nr from slot 0 after confirmation. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Decke(ByVal Nr As Single)
        Dim Antwort As Single

        If Nr > 0 Then

            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Decke(Nr) = VB_BT_Decke(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores ceiling Nr in ZwischenablageBauteilDecke.
    ''' </summary>
    Public Sub Kopieren_Decke(ByVal Nr As Single)
        ZwischenablageBauteilDecke = VB_BT_Decke(Nr)
    End Sub
    ''' <summary>
    ''' Pastes into ceiling Nr, asking first only if the slot has a Bezeichnung.
    ''' </summary>
    Public Sub Einfuegen_Decke(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Decke(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Decke(Nr) = ZwischenablageBauteilDecke
    End Sub
#End Region
#Region "2.5 Bauteil Dach"
    ''' <summary>
    ''' Moves roof Nr one row up by swapping it with Nr - 1. It then renumbers skylights whose
    ''' Himmelsrichtung equals one of the two roof indices, just as windows follow walls.
    ''' </summary>
    Public Sub Hochschieben_Dach(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the roof row above, one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Dach(Nummer_Unter)
            VB_BT_Dach(Nummer_Unter) = VB_BT_Dach(Nummer_Ober)
            VB_BT_Dach(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Dachfenster_bei_Dach(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps roof Nr with Nr + 1 while Nr is below VB_Anzahl_BT_Dach, then renumbers the skylights'
    ''' Himmelsrichtung values.
    ''' </summary>
    Public Sub Runterschieben_Dach(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the next roof row.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Dach Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Dach(Nummer_Oben)
            VB_BT_Dach(Nummer_Oben) = VB_BT_Dach(Nummer_Unten)
            VB_BT_Dach(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Dachfenster_bei_Dach(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange through 30000 on the skylights' Himmelsrichtung field. Example: swapping
    ''' roofs 1 and 2 changes skylights holding 2 to 1 and those holding 1 to 2.
    ''' </summary>
    Private Sub Tausch_Dachfenster_bei_Dach(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Fenster
        For i = 1 To VB_Anzahl_BT_Dachfenster
            ' Each skylight holds one Himmelsrichtung number, so one pass of three tests handles
            ' it.
            With VB_BT_Dachfenster(i)
                'Zwischenspeicher
                If .Himmelsrichtung = Alte_Nummer Then .Himmelsrichtung = 30000
                'kurzschluss/renummerieren
                If .Himmelsrichtung = Neue_Nummer Then .Himmelsrichtung = Alte_Nummer
                'zwischenspeicher setzen
                If .Himmelsrichtung = 30000 Then .Himmelsrichtung = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes roof Nr after confirmation. Skylights that referred to it receive the deleted roof's
    ''' own Himmelsrichtung value, read as an argument before slot Nr is reset from slot 0.
    ''' Reversing these steps would hand over slot 0's value.
    ''' </summary>
    Public Sub Loeschen_Dach(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Dachfenster_nach_Loeschen_Dach(Nr, VB_BT_Dach(Nr).Himmelsrichtung)
            'neuen Datensatz bearbeiten
            VB_BT_Dach(Nr) = VB_BT_Dach(0)
        End If
    End Sub
    ''' <summary>
    ''' Inside the With block, .Himmelsrichtung is the skylight's field, and the bare name is the
    ''' parameter carrying the deleted roof's value.
    ''' </summary>
    Private Sub Zuordnung_Dachfenster_nach_Loeschen_Dach(ByVal Nr As Single, ByVal Himmelsrichtung As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Fenster
        For i = 1 To VB_Anzahl_BT_Dachfenster
            With VB_BT_Dachfenster(i)
                ' Only skylights that held exactly Nr change, and roofs above Nr are not shifted.
                If .Himmelsrichtung = Nr Then .Himmelsrichtung = Himmelsrichtung
            End With
        Next
    End Sub
    ''' <summary>
    ''' Stores roof Nr in ZwischenablageBauteilDach.
    ''' </summary>
    Public Sub Kopieren_Dach(ByVal Nr As Single)
        ZwischenablageBauteilDach = VB_BT_Dach(Nr)
    End Sub
    ''' <summary>
    ''' Pastes into roof Nr, asking first only when the slot is already named.
    ''' </summary>
    Public Sub Einfuegen_Dach(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Dach(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Dach(Nr) = ZwischenablageBauteilDach
    End Sub
#End Region
#Region "2.6 Bauteil Dachfenster (Ist auch innere Bedienung)"
    ''' <summary>
    ''' Swaps skylight Nr with Nr - 1, and no other list is renumbered. Nr of 1 or lower does
    ''' nothing.
    ''' </summary>
    Public Sub Hochschieben_Dachfenster(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBTFenster
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller than Nr.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Dachfenster(Nummer_Unter)
            VB_BT_Dachfenster(Nummer_Unter) = VB_BT_Dachfenster(Nummer_Ober)
            VB_BT_Dachfenster(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps skylight Nr with Nr + 1 while Nr is below VB_Anzahl_BT_Dachfenster.
    ''' </summary>
    Public Sub Runterschieben_Dachfenster(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBTFenster
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Dachfenster Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Dachfenster(Nummer_Oben)
            VB_BT_Dachfenster(Nummer_Oben) = VB_BT_Dachfenster(Nummer_Unten)
            VB_BT_Dachfenster(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets skylight Nr from slot 0 after confirmation. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Dachfenster(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Dachfenster(Nr) = VB_BT_Dachfenster(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores skylight Nr in its own clipboard, separate from the window clipboard.
    ''' </summary>
    Public Sub Kopieren_Dachfenster(ByVal Nr As Single)
        ZwischenablageBauteilDachfenster = VB_BT_Dachfenster(Nr)
    End Sub
    ''' <summary>
    ''' Pastes the skylight clipboard into slot Nr, asking only when the slot has a Bezeichnung.
    ''' </summary>
    Public Sub Einfuegen_Dachfenster(ByVal Nr As Single)
        Dim Antwort As Single

        If VB_BT_Dachfenster(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Dachfenster(Nr) = ZwischenablageBauteilDachfenster
    End Sub
#End Region
#Region "2.7 Bauteil Keller (Ist auch innere Bedienung)"
    ''' <summary>
    ''' Swaps basement element Nr with the row above. Basement rows are only rearranged, with no
    ''' references renumbered.
    ''' </summary>
    Public Sub Hochschieben_Keller(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Keller(Nummer_Unter)
            VB_BT_Keller(Nummer_Unter) = VB_BT_Keller(Nummer_Ober)
            VB_BT_Keller(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps basement element Nr with the next row while Nr is below VB_Anzahl_BT_Keller.
    ''' </summary>
    Public Sub Runterschieben_Keller(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Keller Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Keller(Nummer_Oben)
            VB_BT_Keller(Nummer_Oben) = VB_BT_Keller(Nummer_Unten)
            VB_BT_Keller(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets basement element Nr from slot 0 after confirmation. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Keller(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Keller(Nr) = VB_BT_Keller(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores basement element Nr in ZwischenablageBauteilKeller.
    ''' </summary>
    Public Sub Kopieren_Keller(ByVal Nr As Single)
        ZwischenablageBauteilKeller = VB_BT_Keller(Nr)
    End Sub
    ''' <summary>
    ''' Pastes into basement element Nr, with a prompt only when the slot is already named.
    ''' </summary>
    Public Sub Einfuegen_Keller(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Keller(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Keller(Nr) = ZwischenablageBauteilKeller
    End Sub
#End Region
#Region "2.8 Bauteil Abseite (Ist auch innere Bedienung)"
    ''' <summary>
    ''' Swaps Abseite element Nr with the row above, with no references renumbered.
    ''' </summary>
    Public Sub Hochschieben_Abseite(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Abseite(Nummer_Unter)
            VB_BT_Abseite(Nummer_Unter) = VB_BT_Abseite(Nummer_Ober)
            VB_BT_Abseite(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps Abseite element Nr with the next row while Nr is below VB_Anzahl_BT_Abseite.
    ''' </summary>
    Public Sub Runterschieben_Abseite(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBT
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Abseite Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Abseite(Nummer_Oben)
            VB_BT_Abseite(Nummer_Oben) = VB_BT_Abseite(Nummer_Unten)
            VB_BT_Abseite(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets Abseite element Nr from slot 0 after confirmation. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Abseite(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Abseite(Nr) = VB_BT_Abseite(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores Abseite element Nr in ZwischenablageBauteilAbseite.
    ''' </summary>
    Public Sub Kopieren_Abseite(ByVal Nr As Single)
        ZwischenablageBauteilAbseite = VB_BT_Abseite(Nr)
    End Sub
    ''' <summary>
    ''' Pastes into Abseite element Nr, prompting only for a named slot.
    ''' </summary>
    Public Sub Einfuegen_Abseite(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Abseite(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Abseite(Nr) = ZwischenablageBauteilAbseite
    End Sub
#End Region
#End Region
#Region "3. Innere Bauteile"
#Region "3.1 Bauteil Raum"
    ''' <summary>
    ''' Swaps room Nr with the row above. Rooms refer to zones, but nothing here refers to rooms by
    ''' number, so only the two rows trade places.
    ''' </summary>
    Public Sub Hochschieben_Raum(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBTRaum
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is the previous room row.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Raum(Nummer_Unter)
            VB_BT_Raum(Nummer_Unter) = VB_BT_Raum(Nummer_Ober)
            VB_BT_Raum(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps room Nr with the next row while Nr is below VB_Anzahl_BT_Raum.
    ''' </summary>
    Public Sub Runterschieben_Raum(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBTRaum
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is the next room row.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_BT_Raum Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_BT_Raum(Nummer_Oben)
            VB_BT_Raum(Nummer_Oben) = VB_BT_Raum(Nummer_Unten)
            VB_BT_Raum(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets room Nr from slot 0 after confirmation. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Raum(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Raum(Nr) = VB_BT_Raum(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores room Nr in ZwischenablageBauteilRaum.
    ''' </summary>
    Public Sub Kopieren_Raum(ByVal Nr As Single)
        ZwischenablageBauteilRaum = VB_BT_Raum(Nr)
    End Sub
    ''' <summary>
    ''' Pastes into room Nr, asking only when the slot already has a Bezeichnung.
    ''' </summary>
    Public Sub Einfuegen_Raum(ByVal Nr As Single)
        Dim Antwort As Single
        If VB_BT_Raum(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_BT_Raum(Nr) = ZwischenablageBauteilRaum
    End Sub
#End Region
#Region "3.2 Bauteil Wintergarten"
    ''' <summary>
    ''' Winter gardens support only deletion here: confirm, then reset slot Nr from slot 0. Nr = 0
    ''' is refused.
    ''' </summary>
    Public Sub Loeschen_Wintergarten(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_Wintergarten(Nr) = VB_BT_Wintergarten(0)
        End If
    End Sub
#End Region
#Region "3.3 Bauteil Thermisch wirksame Decke"
    ''' <summary>
    ''' TWD entries support only deletion here, resetting slot Nr from slot 0 after confirmation. Nr
    ''' = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_TWD(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_BT_TWD(Nr) = VB_BT_TWD(0)
        End If
    End Sub
#End Region
#End Region
#Region "4. Anlagentechnik"
#Region "1. Warmwasser"
#Region "1.1 Makro"
    ''' <summary>
    ''' Moves hot-water system Nr one row up by swapping it with Nr - 1. It then renumbers the
    ''' zones' hot-water references so each zone keeps the same systems. Nr of 1 or lower does
    ''' nothing.
    ''' </summary>
    Public Sub Hochschieben_Warmwasser(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarWarmwasser
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Warmwasser(Nummer_Unter)
            VB_Warmwasser(Nummer_Unter) = VB_Warmwasser(Nummer_Ober)
            VB_Warmwasser(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Warmwasser(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps hot-water system Nr with Nr + 1 while Nr is below VB_Anzahl_Anlage_Warmwasser, then
    ''' renumbers zone references.
    ''' </summary>
    Public Sub Runterschieben_Warmwasser(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarWarmwasser
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_Warmwasser Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Warmwasser(Nummer_Oben)
            VB_Warmwasser(Nummer_Oben) = VB_Warmwasser(Nummer_Unten)
            VB_Warmwasser(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Warmwasser(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Each zone holds five hot-water references, Warmwasser_Nr(0) to Warmwasser_Nr(4), and every
    ''' entry goes through the three-step exchange. A zone listing both swapped systems keeps both,
    ''' with their numbers traded. Example with Alte_Nummer = 3 and Neue_Nummer = 2: entries (2, 3,
    ''' 0, 0, 0) become (3, 2, 0, 0, 0).
    ''' </summary>
    Private Sub Tausch_Zone_bei_Warmwasser(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim j As Single
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                ' The inner loop covers the five fixed positions, whether or not they are in use.
                For j = 0 To 4
                    'Zwischenspeicher
                    If .Warmwasser_Nr(j) = Alte_Nummer Then .Warmwasser_Nr(j) = 30000
                    'kurzschluss/renummerieren
                    If .Warmwasser_Nr(j) = Neue_Nummer Then .Warmwasser_Nr(j) = Alte_Nummer
                    'zwischenspeicher setzen
                    If .Warmwasser_Nr(j) = 30000 Then .Warmwasser_Nr(j) = Neue_Nummer
                Next
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes hot-water system Nr after confirmation. Zone entries that held Nr are set to 0, then
    ''' the slot is reset through Variablen_Anlage_Warmwasser_Neu with Nr as both arguments rather
    ''' than from slot 0. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Warmwasser(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_Warmwasser(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_Warmwasser_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Checks all five Warmwasser_Nr entries of each zone. Every entry equal to Nr becomes
    ''' AusweichNr, so duplicates are all cleared.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_Warmwasser(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim j As Single
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                For j = 0 To 4
                    If .Warmwasser_Nr(j) = Nr Then .Warmwasser_Nr(j) = AusweichNr
                Next
            End With
        Next
    End Sub
#End Region
#Region "1.2 Untermakro: Warmwasser-/ Trinwasserbereitung"
    ''' <summary>
    ''' Saves hot-water system Nr to a .NWBW file. The chosen path goes to Warmwasser_XML_Speichern,
    ''' which writes the file itself, unlike the build-up save, which opens its writer here.
    ''' Overwrite confirmation comes from the dialog.
    ''' </summary>
    Public Sub Anlage_Speichern_Warmwasser(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dateidialog = New SaveFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        Dateidialog.DefaultExt = "NWBW"
        ' The default name is the system's Bezeichnung plus .NWBW.
        Dateidialog.FileName = (VB_Warmwasser(Nr).Bezeichnung & ".NWBW").ToString
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBW"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Nothing is saved if the dialog is cancelled.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Warmwasser_XML_Speichern(Dateidialog.FileName, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Loads a .NWBW file into slot Nr through Warmwasser_XML_Laden, with no check on what the slot
    ''' held before.
    ''' </summary>
    Public Sub Anlage_Laden_Warmwasser(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' DefaultExt and the filter restrict the dialog to .NWBW files.
        Dateidialog.DefaultExt = "NWBW"
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBW"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Runs only on OK, with the chosen path.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Warmwasser_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#End Region
#Region "2. Heizung"
#Region "2.1 Makro"
    ''' <summary>
    ''' Moves heating system Nr one row up by swapping it with Nr - 1, then renumbers the zones'
    ''' Heizung_Nr entries. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Heizung(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarHeizung
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Heizung(Nummer_Unter)
            VB_Heizung(Nummer_Unter) = VB_Heizung(Nummer_Ober)
            VB_Heizung(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Heizung(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps heating system Nr with Nr + 1 while Nr is below VB_Anzahl_Anlage_Heizung.
    ''' </summary>
    Public Sub Runterschieben_Heizung(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarHeizung
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_Heizung Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Heizung(Nummer_Oben)
            VB_Heizung(Nummer_Oben) = VB_Heizung(Nummer_Unten)
            VB_Heizung(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Heizung(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Like hot water, each zone has five heating references, Heizung_Nr(0) to Heizung_Nr(4). Each
    ''' one goes through the 30000 parking exchange, so two swapped systems in one zone simply trade
    ''' numbers.
    ''' </summary>
    Private Sub Tausch_Zone_bei_Heizung(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim j As Single
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                ' All five positions are scanned for every zone.
                For j = 0 To 4
                    'Zwischenspeicher
                    If .Heizung_Nr(j) = Alte_Nummer Then .Heizung_Nr(j) = 30000
                    'kurzschluss/renummerieren
                    If .Heizung_Nr(j) = Neue_Nummer Then .Heizung_Nr(j) = Alte_Nummer
                    'zwischenspeicher setzen
                    If .Heizung_Nr(j) = 30000 Then .Heizung_Nr(j) = Neue_Nummer
                Next
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes heating system Nr after confirmation. Zone entries holding Nr are set to 0, then
    ''' Variablen_Anlage_Heizung_Neu resets slot Nr. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Heizung(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_Heizung(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_Heizung_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Clears every Heizung_Nr entry equal to Nr across all zones by setting it to AusweichNr.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_Heizung(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim j As Single
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                For j = 0 To 4
                    If .Heizung_Nr(j) = Nr Then .Heizung_Nr(j) = AusweichNr
                Next
            End With
        Next
    End Sub
#End Region
#Region "2.2 Untermakro: Heizung"
    ''' <summary>
    ''' Saves heating system Nr to a .NWBH file chosen by the user. Heizung_XML_Speichern writes the
    ''' file.
    ''' </summary>
    Public Sub Anlage_Speichern_Heizung(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dateidialog = New SaveFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        Dateidialog.DefaultExt = "NWBH"
        ' The suggested name is the system's Bezeichnung plus .NWBH.
        Dateidialog.FileName = (VB_Heizung(Nr).Bezeichnung & ".NWBH").ToString
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBH"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Only OK leads to a save.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Heizung_XML_Speichern(Dateidialog.FileName, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Loads a .NWBH file into heating slot Nr through Heizung_XML_Laden.
    ''' </summary>
    Public Sub Anlage_Laden_Heizung(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' The dialog offers only .NWBH files.
        Dateidialog.DefaultExt = "NWBH"
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBH"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Laden_Titel)
        ' Runs only after OK.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Heizung_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#End Region
#Region "3. Luftaufbereitung"
#Region "3.1 Makro"
    ''' <summary>
    ''' Moves air-handling system Nr one row up by swapping it with Nr - 1, then renumbers the
    ''' zones' Luftaufbereitung_Nr. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Luftaufbereitung(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarLuftaufbereitung
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Luftaufbereitung(Nummer_Unter)
            VB_Luftaufbereitung(Nummer_Unter) = VB_Luftaufbereitung(Nummer_Ober)
            VB_Luftaufbereitung(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Luftaufbereitung(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps air-handling system Nr with Nr + 1 while Nr is below
    ''' VB_Anzahl_Anlage_Luftaufbereitung.
    ''' </summary>
    Public Sub Runterschieben_Luftaufbereitung(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarLuftaufbereitung
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_Luftaufbereitung Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Luftaufbereitung(Nummer_Oben)
            VB_Luftaufbereitung(Nummer_Oben) = VB_Luftaufbereitung(Nummer_Unten)
            VB_Luftaufbereitung(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Luftaufbereitung(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Zones hold a single air-handling reference, so one three-step exchange per zone is enough,
    ''' unlike the five-entry hot-water and heating lists.
    ''' </summary>
    Private Sub Tausch_Zone_bei_Luftaufbereitung(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            ' Parking the old number at 30000 keeps it from being caught by the second test.
            With VB_Zonen(i)
                'Zwischenspeicher
                If .Luftaufbereitung_Nr = Alte_Nummer Then .Luftaufbereitung_Nr = 30000
                'kurzschluss/renummerieren
                If .Luftaufbereitung_Nr = Neue_Nummer Then .Luftaufbereitung_Nr = Alte_Nummer
                'zwischenspeicher setzen
                If .Luftaufbereitung_Nr = 30000 Then .Luftaufbereitung_Nr = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes air-handling system Nr after confirmation. Zones that used it get 0, then
    ''' Variablen_Anlage_Luftaufbereitung_Neu resets the slot. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Luftaufbereitung(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_Luftaufbereitung(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_Luftaufbereitung_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Sets Luftaufbereitung_Nr = Nr to AusweichNr in every zone.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_Luftaufbereitung(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                If .Luftaufbereitung_Nr = Nr Then .Luftaufbereitung_Nr = AusweichNr
            End With
        Next
    End Sub
#End Region
#Region "3.2 Untermakro: Luftaufbereitung"
    ''' <summary>
    ''' Saves air-handling system Nr to a .NWBV file through Luftaufbereitung_XML_Speichern.
    ''' </summary>
    Public Sub Anlage_Speichern_Luftaufbereitung(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dateidialog = New SaveFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        Dateidialog.DefaultExt = "NWBV"
        ' The suggested name is the Bezeichnung plus .NWBV.
        Dateidialog.FileName = (VB_Luftaufbereitung(Nr).Bezeichnung & ".NWBV").ToString
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBV"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Nothing is saved on cancel.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Luftaufbereitung_XML_Speichern(Dateidialog.FileName, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Loads a .NWBV file into air-handling slot Nr through Luftaufbereitung_XML_Laden.
    ''' </summary>
    Public Sub Anlage_Laden_Luftaufbereitung(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' The dialog offers only .NWBV files.
        Dateidialog.DefaultExt = "NWBV"
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBV"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Runs only after OK.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Luftaufbereitung_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#End Region
#Region "4. Beleuchtung"
#Region "4.1 Makro"
    ''' <summary>
    ''' Moves lighting system Nr one row up by swapping it with Nr - 1, then renumbers each zone's
    ''' Beleuchtung_Nr. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Beleuchtung(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarBeleuchtung
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Beleuchtung(Nummer_Unter)
            VB_Beleuchtung(Nummer_Unter) = VB_Beleuchtung(Nummer_Ober)
            VB_Beleuchtung(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Beleuchtung(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps lighting system Nr with Nr + 1 while Nr is below VB_Anzahl_Anlage_Beleuchtung.
    ''' </summary>
    Public Sub Runterschieben_Beleuchtung(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarBeleuchtung
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_Beleuchtung Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Beleuchtung(Nummer_Oben)
            VB_Beleuchtung(Nummer_Oben) = VB_Beleuchtung(Nummer_Unten)
            VB_Beleuchtung(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Beleuchtung(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange on each zone's single Beleuchtung_Nr. Example: moving lighting 4 up
    ''' turns zone references 4 into 3 and 3 into 4.
    ''' </summary>
    Private Sub Tausch_Zone_bei_Beleuchtung(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            ' One field per zone, checked in the park, rename, unpark order.
            With VB_Zonen(i)
                'Zwischenspeicher
                If .Beleuchtung_Nr = Alte_Nummer Then .Beleuchtung_Nr = 30000
                'kurzschluss/renummerieren
                If .Beleuchtung_Nr = Neue_Nummer Then .Beleuchtung_Nr = Alte_Nummer
                'zwischenspeicher setzen
                If .Beleuchtung_Nr = 30000 Then .Beleuchtung_Nr = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes lighting system Nr after confirmation. Zones that used it get 0, then
    ''' Variablen_Anlage_Beleuchtung_Neu resets the slot.
    ''' </summary>
    Public Sub Loeschen_Beleuchtung(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_Beleuchtung(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_Beleuchtung_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Replaces Beleuchtung_Nr = Nr with AusweichNr in every zone.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_Beleuchtung(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                If .Beleuchtung_Nr = Nr Then .Beleuchtung_Nr = AusweichNr
            End With
        Next
    End Sub
#End Region
#Region "4.2 Untermakro: Beleuchtung"
    ''' <summary>
    ''' Saves lighting system Nr to a .NWBL file through Beleuchtung_XML_Speichern.
    ''' </summary>
    Public Sub Anlage_Speichern_Beleuchtung(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dateidialog = New SaveFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        Dateidialog.DefaultExt = "NWBL"
        ' The suggested name is the Bezeichnung plus .NWBL.
        Dateidialog.FileName = (VB_Beleuchtung(Nr).Bezeichnung & ".NWBL").ToString
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBL"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Only OK leads to a save.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Beleuchtung_XML_Speichern(Dateidialog.FileName, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Loads a .NWBL file into lighting slot Nr through Beleuchtung_XML_Laden.
    ''' </summary>
    Public Sub Anlage_Laden_Beleuchtung(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' The dialog offers only .NWBL files.
        Dateidialog.DefaultExt = "NWBL"
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBL"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Runs only after OK.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Beleuchtung_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#End Region
#Region "5. Klima"
#Region "5.1 Makro"
    ''' <summary>
    ''' Moves cooling system Nr one row up by swapping it with Nr - 1, then renumbers each zone's
    ''' Klima_Nr. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Klima(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarKlima
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Klima(Nummer_Unter)
            VB_Klima(Nummer_Unter) = VB_Klima(Nummer_Ober)
            VB_Klima(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Klima(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps cooling system Nr with Nr + 1 while Nr is below VB_Anzahl_Anlage_Klima.
    ''' </summary>
    Public Sub Runterschieben_Klima(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarKlima
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_Klima Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Klima(Nummer_Oben)
            VB_Klima(Nummer_Oben) = VB_Klima(Nummer_Unten)
            VB_Klima(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Klima(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange through 30000 on each zone's single Klima_Nr.
    ''' </summary>
    Private Sub Tausch_Zone_bei_Klima(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            ' Park, rename, then unpark, so the two numbers do not overwrite each other.
            With VB_Zonen(i)
                'Zwischenspeicher
                If .Klima_Nr = Alte_Nummer Then .Klima_Nr = 30000
                'kurzschluss/renummerieren
                If .Klima_Nr = Neue_Nummer Then .Klima_Nr = Alte_Nummer
                'zwischenspeicher setzen
                If .Klima_Nr = 30000 Then .Klima_Nr = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes cooling system Nr after confirmation. Zones that used it get 0, then
    ''' Variablen_Anlage_Klima_Neu resets the slot.
    ''' </summary>
    Public Sub Loeschen_Klima(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_Klima(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_Klima_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Replaces Klima_Nr = Nr with AusweichNr in every zone.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_Klima(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                If .Klima_Nr = Nr Then .Klima_Nr = AusweichNr
            End With
        Next
    End Sub
#End Region
#Region "5.2 Untermakro: Klima"
    ''' <summary>
    ''' Saves cooling system Nr to a .NWBC file through Klima_XML_Speichern.
    ''' </summary>
    Public Sub Anlage_Speichern_Klima(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dateidialog = New SaveFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        Dateidialog.DefaultExt = "NWBC"
        ' The suggested name is the Bezeichnung plus .NWBC.
        Dateidialog.FileName = (VB_Klima(Nr).Bezeichnung & ".NWBC").ToString
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBC"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Only OK leads to a save.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Klima_XML_Speichern(Dateidialog.FileName, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Loads a .NWBC file into cooling slot Nr through Klima_XML_Laden.
    ''' </summary>
    Public Sub Anlage_Laden_Klima(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' The dialog offers only .NWBC files.
        Dateidialog.DefaultExt = "NWBC"
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWBC"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Runs only after OK.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Klima_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#End Region
#Region "6. KWK"
#Region "6.1 Makro"
    ''' <summary>
    ''' Moves KWK system Nr one row up by swapping it with Nr - 1, then renumbers each zone's
    ''' KWK_Nr. Nr of 1 or lower does nothing. KWK has no save or load routines here.
    ''' </summary>
    Public Sub Hochschieben_KWK(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarKWK
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_KWK(Nummer_Unter)
            VB_KWK(Nummer_Unter) = VB_KWK(Nummer_Ober)
            VB_KWK(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_KWK(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps KWK system Nr with Nr + 1 while Nr is below VB_Anzahl_Anlage_KWK.
    ''' </summary>
    Public Sub Runterschieben_KWK(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarKWK
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_KWK Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_KWK(Nummer_Oben)
            VB_KWK(Nummer_Oben) = VB_KWK(Nummer_Unten)
            VB_KWK(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_KWK(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange through 30000 on each zone's single KWK_Nr.
    ''' </summary>
    Private Sub Tausch_Zone_bei_KWK(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            ' Each zone is checked once, with the three tests in fixed order.
            With VB_Zonen(i)
                'Zwischenspeicher
                If .KWK_Nr = Alte_Nummer Then .KWK_Nr = 30000
                'kurzschluss/renummerieren
                If .KWK_Nr = Neue_Nummer Then .KWK_Nr = Alte_Nummer
                'zwischenspeicher setzen
                If .KWK_Nr = 30000 Then .KWK_Nr = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes KWK system Nr after confirmation. Zones that used it get 0, then
    ''' Variablen_Anlage_KWK_Neu resets the slot.
    ''' </summary>
    Public Sub Loeschen_KWK(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_KWK(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_KWK_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Replaces KWK_Nr = Nr with AusweichNr in every zone.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_KWK(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                If .KWK_Nr = Nr Then .KWK_Nr = AusweichNr
            End With
        Next
    End Sub
#End Region
#End Region
#Region "7. Lüftung"
#Region "7.1 Makro"
    ''' <summary>
    ''' Moves ventilation system Nr one row up by swapping it with Nr - 1, then renumbers each
    ''' zone's Wohnungslueftung_Nr. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Wohnungslueftung(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarWohnungslueftung
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Wohnungslueftung(Nummer_Unter)
            VB_Wohnungslueftung(Nummer_Unter) = VB_Wohnungslueftung(Nummer_Ober)
            VB_Wohnungslueftung(Nummer_Ober) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Wohnungslueftung(Nummer_Unter, Nummer_Ober)
        End If
    End Sub
    ''' <summary>
    ''' Swaps ventilation system Nr with Nr + 1 while Nr is below VB_Anzahl_Anlage_Wohnungslueftung.
    ''' </summary>
    Public Sub Runterschieben_Wohnungslueftung(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarWohnungslueftung
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Anlage_Wohnungslueftung Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Wohnungslueftung(Nummer_Oben)
            VB_Wohnungslueftung(Nummer_Oben) = VB_Wohnungslueftung(Nummer_Unten)
            VB_Wohnungslueftung(Nummer_Unten) = Zwischenspeicher
            'Nun die anderen Bauteile überprüfen bzw. umbenennen
            Tausch_Zone_bei_Wohnungslueftung(Nummer_Oben, Nummer_Unten)
        End If
    End Sub
    ''' <summary>
    ''' Three-step exchange through 30000 on each zone's single Wohnungslueftung_Nr.
    ''' </summary>
    Private Sub Tausch_Zone_bei_Wohnungslueftung(ByVal Alte_Nummer As Single, ByVal Neue_Nummer As Single)
        Dim i As Single
        'durchsuchen jedes Bauteiles
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            ' Park, rename, unpark, applied once per zone.
            With VB_Zonen(i)
                'Zwischenspeicher
                If .Wohnungslueftung_Nr = Alte_Nummer Then .Wohnungslueftung_Nr = 30000
                'kurzschluss/renummerieren
                If .Wohnungslueftung_Nr = Neue_Nummer Then .Wohnungslueftung_Nr = Alte_Nummer
                'zwischenspeicher setzen
                If .Wohnungslueftung_Nr = 30000 Then .Wohnungslueftung_Nr = Neue_Nummer
            End With
        Next
    End Sub
    ''' <summary>
    ''' Deletes ventilation system Nr after confirmation. Zones that used it get 0, then
    ''' Variablen_Anlage_Wohnungslueftung_Neu resets the slot.
    ''' </summary>
    Public Sub Loeschen_Wohnungslueftung(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'Bauteile renummerieren
            Zuordnung_Zone_nach_Loeschen_Wohnungslueftung(Nr, 0)
            'neuen Datensatz bearbeiten
            Variablen_Anlage_Wohnungslueftung_Neu(Nr, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Replaces Wohnungslueftung_Nr = Nr with AusweichNr in every zone.
    ''' </summary>
    Private Sub Zuordnung_Zone_nach_Loeschen_Wohnungslueftung(ByVal Nr As Single, ByVal AusweichNr As Single)
        Dim i As Single
        'Jedes Bauteil prüfen
        'Zone
        For i = 1 To VB_Anzahl_Zonen
            With VB_Zonen(i)
                If .Wohnungslueftung_Nr = Nr Then .Wohnungslueftung_Nr = AusweichNr
            End With
        Next
    End Sub
#End Region
#Region "7.2 Untermakro: Wohnungslüftung"
    ''' <summary>
    ''' Saves ventilation system Nr to a .WBWL file through Wohnungslueftung_XML_Speichern.
    ''' </summary>
    Public Sub Anlage_Speichern_Wohnungslueftung(ByVal Nr As Single)
        Dim Dateidialog As SaveFileDialog
        Dateidialog = New SaveFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.CreatePrompt = False
        Dateidialog.OverwritePrompt = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        Dateidialog.DefaultExt = "WBWL"
        ' The suggested name is the Bezeichnung plus .WBWL.
        Dateidialog.FileName = (VB_Wohnungslueftung(Nr).Bezeichnung & ".WBWL").ToString
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.WBWL"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Only OK leads to a save.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Wohnungslueftung_XML_Speichern(Dateidialog.FileName, Nr)
        End If
    End Sub
    ''' <summary>
    ''' Loads a .WBWL file into ventilation slot Nr through Wohnungslueftung_XML_Laden.
    ''' </summary>
    Public Sub Anlage_Laden_Wohnungslueftung(ByVal Nr As Single)
        Dim Dateidialog As OpenFileDialog
        Dateidialog = New OpenFileDialog
        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Dateidialog.AddExtension = True
        Dateidialog.CheckPathExists = True
        Dateidialog.ValidateNames = True
        Dateidialog.ShowHelp = False
        ' The dialog offers only .WBWL files.
        Dateidialog.DefaultExt = "WBWL"
        Dateidialog.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.WBWL"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Speichern_Titel)
        ' Runs only after OK.
        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Wohnungslueftung_XML_Laden(Dateidialog.FileName, Nr)
        End If
    End Sub
#End Region
#End Region
#Region "8. Sommerlicher Wärmeschutz (16.01.2017)"
    'Jede Einheit wird hier einzeln geprüft, da der Parameter Typ unterschiedlich sein kann
    Public Sub Hochschieben_Sommerlicher_Waermeschutz(ByVal Nr As Single)
        ' Rows live in the Raum array inside VB_Sommerlicher_Waermeschutz rather than in a
        ' top-level array. No other records are renumbered, so only the two rows trade places. Nr
        ' of 1 or lower does nothing.
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarSommerlicherWaermeschutzRaum
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Sommerlicher_Waermeschutz.Raum(Nummer_Unter)
            VB_Sommerlicher_Waermeschutz.Raum(Nummer_Unter) = VB_Sommerlicher_Waermeschutz.Raum(Nummer_Ober)
            VB_Sommerlicher_Waermeschutz.Raum(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps row Nr with Nr + 1 while Nr is below VB_Anzahl_Sommerlicher_Waermeschutz_Raum.
    ''' </summary>
    Public Sub Runterschieben_Sommerlicher_Waermeschutz(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarSommerlicherWaermeschutzRaum
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_Sommerlicher_Waermeschutz_Raum Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_Sommerlicher_Waermeschutz.Raum(Nummer_Oben)
            VB_Sommerlicher_Waermeschutz.Raum(Nummer_Oben) = VB_Sommerlicher_Waermeschutz.Raum(Nummer_Unten)
            VB_Sommerlicher_Waermeschutz.Raum(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets row Nr after confirmation through Variablen_Sommerlicher_Waermeschutz_Neu, passing Nr
    ''' twice and False. Nr = 0 is refused, and nothing is redirected.
    ''' </summary>
    Public Sub Loeschen_Sommerlicher_Waermeschutz(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            Variablen_Sommerlicher_Waermeschutz_Neu(Nr, Nr, False)
        End If
    End Sub
#End Region
#Region "9. Investitionskosten Einfamilienhaus (19.05.2017)"
    ''' <summary>
    ''' Swaps investment-cost entry Nr with the row above. Nothing refers to these rows by number
    ''' here, so only the swap happens. Nr of 1 or lower does nothing.
    ''' </summary>
    Public Sub Hochschieben_Investitionskosten(ByVal Nr As Single)
        Dim Nummer_Ober As Single
        Dim Nummer_Unter As Single
        Dim Zwischenspeicher As VarEBInvestitionskosten
        'Neue Zone erhöhen
        Nummer_Unter = Nr
        ' Ober is one index smaller.
        Nummer_Ober = Nummer_Unter - 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Unter > 1 Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_EB_Investitionskosten(Nummer_Unter)
            VB_EB_Investitionskosten(Nummer_Unter) = VB_EB_Investitionskosten(Nummer_Ober)
            VB_EB_Investitionskosten(Nummer_Ober) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Swaps entry Nr with the next row while Nr is below VB_Anzahl_EB_Investitionskosten.
    ''' </summary>
    Public Sub Runterschieben_Investitionskosten(ByVal Nr As Single)
        Dim Nummer_Oben As Single
        Dim Nummer_Unten As Single
        Dim Zwischenspeicher As VarEBInvestitionskosten
        'Neue Zone erhöhen
        Nummer_Oben = Nr
        ' Unten is one index higher.
        Nummer_Unten = Nummer_Oben + 1
        'Punktumbenennung nur zwischen 2 Zonen möglich
        If Nummer_Oben < VB_Anzahl_EB_Investitionskosten Then
            'Punktumbenennung durchführen
            Zwischenspeicher = VB_EB_Investitionskosten(Nummer_Oben)
            VB_EB_Investitionskosten(Nummer_Oben) = VB_EB_Investitionskosten(Nummer_Unten)
            VB_EB_Investitionskosten(Nummer_Unten) = Zwischenspeicher
        End If
    End Sub
    ''' <summary>
    ''' Resets investment-cost entry Nr from slot 0 after confirmation. Nr = 0 is refused.
    ''' </summary>
    Public Sub Loeschen_Investitionskosten(ByVal Nr As Single)
        Dim Antwort As Single
        If Nr > 0 Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Loeschen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = vbNo Then
                Exit Sub
            End If
            'neuen Datensatz bearbeiten
            VB_EB_Investitionskosten(Nr) = VB_EB_Investitionskosten(0)
        End If
    End Sub
    ''' <summary>
    ''' Stores entry Nr in Zwischenablage_EB_Investitionskosten.
    ''' </summary>
    Public Sub Kopieren_Investitionskosten(ByVal Nr As Single)
        Zwischenablage_EB_Investitionskosten = VB_EB_Investitionskosten(Nr)
    End Sub
    ''' <summary>
    ''' Pastes the stored entry into slot Nr. It asks only when the slot already has a Bezeichnung;
    ''' otherwise Antwort stays 0 and the paste goes ahead.
    ''' </summary>
    Public Sub Einfuegen_Investitionskosten(ByVal Nr As Single)
        Dim Antwort As Single

        If VB_EB_Investitionskosten(Nr).Bezeichnung <> "" Then
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        End If
        If Antwort = vbNo Then
            Exit Sub
        End If
        'neuen Datensatz bearbeiten
        VB_EB_Investitionskosten(Nr) = Zwischenablage_EB_Investitionskosten
    End Sub
#End Region
#End Region

End Module
