' Builds the print data for a report on the first entry of Druck_18599_WB. It fills two lists from
' values held in Modul_Variablen. Liste_Nutzungsrandbedingungen_anmelden clears the
' usage-conditions list, adds one header entry for the normal residential usage profile, and then
' hands that profile to Liste_Nutzungsrandbedingungen_Eingaben_18599_WB_anmelden, which appends
' the value rows to the last entry in the list. For that reason the header Add must run before the
' row-filling call. Liste_SommerlicherWaermeschutz_anmelden clears its list and adds one entry per
' named room, with that room's active windows nested under it. Every method catches its own
' exceptions and shows them in a message box instead of passing them up.
Imports DLL_Structure.Class_Structure

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Nutzungsrandbedingungen"

    ''' <summary>
    ''' Rebuilds the usage-conditions list from scratch, so calling it again replaces the old
    ''' content instead of adding a second copy. The result is exactly one header entry, taken from
    ''' Nutzungsprofil_Normal, which carries all the value rows.
    ''' </summary>
    Private Sub Liste_Nutzungsrandbedingungen_anmelden()
        Try
            ' Of the 101 slots, only indices 0 and 1 are written. They hold the profile label and
            ' number for the header constructor.
            Dim Text(100) As String

            'Liste leeren
            Druck_18599_WB(0).NutzungsrandbedingungenList.Clear()

            'Normnutzungsprofil
            With Modul_Variablen.VB_Wohnbau_18599.Nutzungsprofil_Normal
                Text(0) = .Bezeichnung
                Text(1) = .Nummer_2018
                ' The header entry has to exist before the next call. That method writes its rows
                ' into the last entry of this list, which is the one added here.
                Druck_18599_WB(0).NutzungsrandbedingungenList.Add(New Class_Druck_Nutzungsrandbedingungen(Text(0), Text(1)))

                'Nutzungsrandbedingungen füllen
                Liste_Nutzungsrandbedingungen_Eingaben_18599_WB_anmelden(Modul_Variablen.VB_Wohnbau_18599.Nutzungsprofil_Normal)
            End With


        Catch ex As Exception
            ' The error is shown and then swallowed, so the method returns normally. If the
            ' failure happened mid-way, the list keeps whatever was added before it.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Appends a fixed sequence of rows to the last entry of NutzungsrandbedingungenList, in the
    ''' order they are printed. Each row passes eight strings and a Zeile number to
    ''' Class_Druck_Eingaben_Nutzungsrandbedingungen in constructor order: Symbol, Zeile, Wert_1,
    ''' Einheit, Wert1 to Wert4. The Zeile value changes with how many value fields a row fills.
    ''' </summary>
    Private Sub Liste_Nutzungsrandbedingungen_Eingaben_18599_WB_anmelden(Zone As VarZonenNutzungsprofil)
        Try
            ' The count is read once, before any rows are added, and every row goes to index
            ' Anzahl - 1. If the list is empty, the index is -1, the first Add throws, and the
            ' Catch shows the error without adding anything.
            Dim Anzahl As Integer = Druck_18599_WB(0).NutzungsrandbedingungenList.Count
            Dim Zeile As Integer = 0
            Dim Symbol As String = ""
            Dim Wert_1 As String = ""
            Dim Einheit As String = ""
            Dim Wert1 As String = ""
            Dim Wert2 As String = ""
            Dim Wert3 As String = ""
            Dim Wert4 As String = ""

            ' Each block sets all eight variables before its Add. This keeps text from the
            ' previous row, such as a unit in Wert_1, out of the current one. If you add a new
            ' row, reset every field the same way.
            Zeile = 1
            Symbol = "Nutzungszeiten"
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig von
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            ' Rows with Zeile 1, like this one, carry only a Symbol text and leave every value
            ' field empty. Each group below starts with such a row.
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' Rows with Zeile 11 fill two values, Wert1 and Wert2, as a from/to pair. The unit
            ' text goes in Wert_1, while Einheit stays empty in every row of this method.
            Zeile = 11
            Symbol = "tägliche Nutzungszeit"
            Wert_1 = "Uhr"
            Einheit = ""
            ' FormatNumber follows the current regional settings for the decimal and grouping
            ' marks. For example, 6 with two digits prints as 6,00 under a German culture and as
            ' 6.00 under an English one.
            Wert1 = FormatNumber(Zone.Taegliche_Nutzungszeit_von, 2)
            Wert2 = FormatNumber(Zone.Taegliche_Nutzungszeit_bis, 2)
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' Rows with Zeile 10 fill only Wert1 and print it as a whole number.
            Zeile = 10
            Symbol = "jährliche Nutzungstage"
            Wert_1 = "d/a"
            Einheit = ""
            ' Zero decimals with regional grouping means a value such as 8760 may print as 8.760
            ' under a German culture.
            Wert1 = FormatNumber(Zone.Jaehrliche_Nutzungstage, 0)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 10
            Symbol = "jährliche Nutzungsstunden zur Tagzeit"
            Wert_1 = "h/a"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Jaehrliche_Nutzungsstunden_Tag, 0)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 10
            Symbol = "jährliche Nutzungsstunden zur Nachtzeit"
            Wert_1 = "h/a"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Jaehrliche_Nutzungsstunden_Nacht, 0)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 11
            Symbol = "tägliche Betriebszeit WLA"
            Wert_1 = "Uhr"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Taegliche_Betriebszeit_WLA_von, 2)
            Wert2 = FormatNumber(Zone.Taegliche_Betriebszeit_WLA_bis, 2)
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 11
            Symbol = "tägliche Betriebszeit Heizung"
            Wert_1 = "Uhr"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Taegliche_Betriebszeit_Heizung_von, 2)
            Wert2 = FormatNumber(Zone.Taegliche_Betriebszeit_Heizung_bis, 2)
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' The label text and the profile property read below are paired only by their position
            ' in this block.
            Zeile = 10
            Symbol = "jährliche Betriebszeit WLA und Heizung"
            Wert_1 = "d/a"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung, 0)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' A row with Zeile 0 and all fields empty. One such row appears between the groups of
            ' this list.
            Zeile = 0
            Symbol = ""
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 1
            Symbol = "Raumkonditionen"
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' Rows with Zeile 12 fill only Wert1, here with one decimal. For example, 20 prints as
            ' 20,0 under a German culture.
            Zeile = 12
            Symbol = "Raum-Solltemperatur Heizung"
            Wert_1 = "°C"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Raum_Solltemperatur_Heizung, 1)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 12
            Symbol = "Temperaturabsenkung reduzierter Betrieb"
            Wert_1 = "K"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Temperaturabsenkung_reduzierter_Betrieb, 1)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 12
            Symbol = "Minimaltemperatur, Auslegung Heizfall"
            Wert_1 = "°C"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Minimaltemperatur_Auslegung_Heizung, 1)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' Wert_1 is left empty here, so this value is printed without any unit text.
            Zeile = 12
            Symbol = "Anteil mitbeheizte Fläche"
            Wert_1 = ""
            Einheit = ""
            Wert1 = FormatNumber(Zone.Anteil_mitbeheizte_Flaeche, 2)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))


            Zeile = 0
            Symbol = ""
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 1
            Symbol = "Interne Wärmequellen"
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' The same Symbol as the group row above. That row uses Zeile 1 and holds no value,
            ' while this one uses Zeile 12 and holds the number.
            Zeile = 12
            Symbol = "Interne Wärmequellen"
            Wert_1 = "Wh/(m²d)"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Intern_WB_Waermequelle, 1)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 0
            Symbol = ""
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 1
            Symbol = "Nutzungsbedingter Mindestaußenluftwechsel"
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 12
            Symbol = "nicht bedarfsgeführt"
            ' The unit is written as the plain text h-1, without superscript.
            Wert_1 = "h-1"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt, 2)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 12
            Symbol = "bedarfsgeführt"
            Wert_1 = "h-1"
            Einheit = ""
            Wert1 = FormatNumber(Zone.Mindestaussenluftwechsel_Bedarfsgefuehrt, 2)
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 0
            Symbol = ""
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 1
            Symbol = "Gebäudeautomation"
            Wert_1 = ""
            Einheit = ""
            Wert1 = ""
            Wert2 = "" 'Gültig bis
            Wert3 = "" 'Gültig bis
            Wert4 = ""
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            ' Rows with Zeile 6 use Wert1 to Wert4 for the column letters D, C, B and A, with no
            ' Symbol. The Zeile 15 rows that follow fill the same four fields in the same D-to-A
            ' order, so each number lines up under its letter.
            Zeile = 6
            Symbol = ""
            Wert_1 = ""
            Einheit = ""
            Wert1 = "D"
            Wert2 = "C"
            Wert3 = "B"
            Wert4 = "A"
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 15
            Symbol = "Summand"
            Wert_1 = ""
            Einheit = ""
            ' The fields are assigned in D, C, B, A order to match the letter row above. Swapping
            ' the order here would put the values under the wrong letters.
            Wert1 = FormatNumber(Zone.Summand_Automationsgrad_D, 1)
            Wert2 = FormatNumber(Zone.Summand_Automationsgrad_C, 1)
            Wert3 = FormatNumber(Zone.Summand_Automationsgrad_B, 1)
            Wert4 = FormatNumber(Zone.Summand_Automationsgrad_A, 1)
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

            Zeile = 15
            Symbol = "Faktor adaptiver Betrieb"
            Wert_1 = ""
            Einheit = ""
            ' These factors are printed with two decimals, while the sums above use one. For
            ' example, 0.9 prints as 0,90 under a German culture.
            Wert1 = FormatNumber(Zone.f_adapt_D, 2)
            Wert2 = FormatNumber(Zone.f_adapt_C, 2)
            Wert3 = FormatNumber(Zone.f_adapt_B, 2)
            Wert4 = FormatNumber(Zone.f_adapt_A, 2)
            Druck_18599_WB(0).NutzungsrandbedingungenList(Anzahl - 1).Nutzungsrandbedingungen.Add(New Class_Druck_Eingaben_Nutzungsrandbedingungen(Symbol, Zeile, Wert_1, Einheit, Wert1, Wert2, Wert3, Wert4))

        Catch ex As Exception
            ' As in the header method, the exception is swallowed. Rows added before the failure
            ' stay in the entry.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "Bauteile_Sommerlicher_Wärmeschutz"

    ''' <summary>
    ''' Clears the summer heat protection list and then adds one
    ''' Class_Druck_Sommerlicher_Waermeschutz entry per room that has a name. Each active window in
    ''' window slots 0 to 4 is added to the entry of the room it belongs to.
    ''' </summary>
    Private Sub Liste_SommerlicherWaermeschutz_anmelden()
        Try
            Dim i As Integer
            Dim Text(100) As String
            ' Text and Wert are refilled for every room before each constructor call. Text uses
            ' indices 0 to 4 and Wert uses 0 to 15.
            Dim Wert(100) As Single

            ' These window buffers are shared across all rooms and windows. That is why the text
            ' slots are reset for each window before the Select Case blocks fill them.
            Dim TextFenster(100) As String
            Dim WertFenster(100) As Single

            'Liste leeren
            Druck_18599_WB(0).BauteilListSommerlicherWaermeschutz.Clear()
            ' Room indices run from 1 to the converted room count, so slot 0 of Raum is never
            ' read. A count of zero or less skips the loop and leaves the list empty.
            For i = 1 To CInt(Modul_Variablen.VB_Anzahl_Sommerlicher_Waermeschutz_Raum)
                With Modul_Variablen.VB_Sommerlicher_Waermeschutz.Raum(i)
                    ' A room with an empty Bezeichnung is skipped entirely, windows included. This
                    ' means the list can hold fewer entries than the room count.
                    If .Bezeichnung <> "" Then
                        'Legende
                        Text(0) = .Bezeichnung
                        Text(1) = .S_Erfuellt
                        Text(2) = .Kennwert_Bauart_Text
                        Text(3) = .Kennwert_Nachtlueftung_Text
                        Text(4) = .Kennwert_Sonnenschutzverglasung_Text
                        Wert(0) = .S_vorh
                        Wert(1) = .S_zul
                        Wert(2) = .Grundflaeche
                        Wert(3) = .Aussenwandflaeche
                        Wert(4) = .Boden_Deckenflaeche
                        Wert(5) = .Kennwert_Bauart_Wert
                        Wert(6) = .Kennwert_Nachtlueftung_Wert
                        Wert(7) = .Kennwert_Sonnenschutzverglasung_Wert
                        Wert(8) = .Kennwert_Neigung_Wert
                        Wert(9) = .Kennwert_Orientierung_Wert
                        Wert(10) = .Kennwert_Fensterflaechenanteil_Wert
                        Wert(11) = .Kennwert_passive_Kuehlung_Wert
                        Wert(12) = .Fensterflaeche_Gesamt
                        Wert(13) = .Fensterflaeche_Geneigt_Gesamt
                        Wert(14) = .Fensterflaeche_Nord_Gesamt
                        ' EnEV comes from the shared container, not from the room, so every room
                        ' entry gets the same value. It is stored in the Single buffer here and
                        ' turned back into an Integer with CInt when the entry is built.
                        Wert(15) = Modul_Variablen.VB_Sommerlicher_Waermeschutz.EnEV

                        ' The constructor takes five texts, fifteen Singles and one Integer, in
                        ' this order. The window loop below relies on this entry being the last
                        ' one in the list.
                        Druck_18599_WB(0).BauteilListSommerlicherWaermeschutz.Add(New Class_Druck_Sommerlicher_Waermeschutz(Text(0), Text(1), Text(2), Text(3), Text(4), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6), Wert(7), Wert(8), Wert(9), Wert(10), Wert(11), Wert(12), Wert(13), Wert(14), CInt(Wert(15))))

                        'Fenster
                        For Fenster_Nr As Single = 0 To 4
                            ' Inactive window slots are skipped, so a room can end up with
                            ' anywhere from zero to five window entries.
                            If .Fenster(CInt(Fenster_Nr)).Aktiv = True Then
                                ' The reset is needed because the Select Case blocks below have no
                                ' Case Else. If a value matches no case, the field stays empty
                                ' here instead of keeping the previous window's text.
                                TextFenster(0) = "" 'Bez
                                TextFenster(1) = "" 'Ausrichtung
                                TextFenster(2) = "" 'SSV
                                TextFenster(3) = "" 'Verglasung
                                TextFenster(0) = .Fenster(CInt(Fenster_Nr)).Bezeichnung
                                'Ausrichtung
                                Select Case .Fenster(CInt(Fenster_Nr)).Himmelsrichtung
                                    Case -7
                                        TextFenster(1) = MySprache(My.Settings.HR_Nord) 'Nord
                                    Case -6
                                        TextFenster(1) = MySprache(My.Settings.HR_West) 'West
                                    Case -5
                                        TextFenster(1) = MySprache(My.Settings.HR_Sued) 'Süd
                                    Case -4
                                        TextFenster(1) = MySprache(My.Settings.HR_Ost) 'Ost
                                    Case -3
                                        TextFenster(1) = MySprache(My.Settings.HR_Nord_West) 'Nord-West
                                    Case -2
                                        TextFenster(1) = MySprache(My.Settings.HR_Sued_West) 'Süd-West
                                    Case -1
                                        TextFenster(1) = MySprache(My.Settings.HR_Nord_Ost) 'Nord-Ost
                                    Case 0
                                        TextFenster(1) = MySprache(My.Settings.HR_Sued_Ost) 'Süd-Ost
                                End Select
                                'Sonnenschutz
                                Select Case .Fenster(CInt(Fenster_Nr)).Sonnenschutz
                                    Case 0
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0)
                                    Case 1
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1)
                                    Case 2
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2)
                                    Case 3
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3)
                                    Case 4
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4)
                                    Case 5
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5)
                                    Case 6
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6)
                                    Case 7
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7)
                                    Case 8
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8)
                                    Case 9
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9)
                                    Case 10
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10)
                                    Case 12
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12)
                                    Case 13
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13)
                                    Case 14
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14)
                                    Case 15
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15)
                                    Case 16
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16)
                                    Case 17
                                        TextFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17)
                                End Select
                                'Verglasung
                                Select Case .Fenster(CInt(Fenster_Nr)).Verglasung
                                    Case 0
                                        TextFenster(3) = MySprache(My.Settings.Beschriftung_Verglasung_7)
                                    Case 1
                                        TextFenster(3) = MySprache(My.Settings.Beschriftung_Verglasung_8)
                                    Case 2
                                        TextFenster(3) = MySprache(My.Settings.Beschriftung_Verglasung_9)
                                End Select
                                ' The three numbers are copied without rounding. Any formatting of
                                ' area, g-value and tilt happens later, in the print class.
                                WertFenster(0) = .Fenster(CInt(Fenster_Nr)).Flaeche
                                WertFenster(1) = .Fenster(CInt(Fenster_Nr)).g_Wert
                                WertFenster(2) = .Fenster(CInt(Fenster_Nr)).Neigung

                                ' The count is read after the room's Add, so Anzahl - 1 always
                                ' points at the room entry added at 349. For example, after the
                                ' third named room Count is 3, and its windows go into index 2.
                                Dim Anzahl As Integer = Druck_18599_WB(0).BauteilListSommerlicherWaermeschutz.Count
                                Druck_18599_WB(0).BauteilListSommerlicherWaermeschutz(Anzahl - 1).BauteilListSommerlicherWaermeschutz.Add(New Class_Druck_Sommerlicher_Waermeschutz_Fenster(TextFenster(0), TextFenster(1), TextFenster(2), TextFenster(3), WertFenster(0), WertFenster(1), WertFenster(2)))
                            End If
                        Next
                    End If
                End With
            Next

        Catch ex As Exception
            ' An exception ends the loop over all rooms. Entries already added, including a room
            ' whose windows were only partly added, stay in the list.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
