' Builds the climate section of a report's print list from the single cooling record in
' VB_Wohnbau_18599. Liste_Klima_anmelden empties the print entry's climate list, adds one entry
' named after the cooling system's description, and then calls the input-row builder followed by
' the results builder. Liste_Klima_Eingaben_18599_WB_anmelden appends report rows to the last
' entry in that list, so it relies on that entry having just been added. Each row pairs a level
' number (0, 1, 3, 5 or 10) with label, unit and result text.
Option Strict Off
Option Explicit On
Imports Start.Modul_Sprache
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Klima"
    Private Sub Liste_Klima_anmelden()
        Try

            Dim Klimatext(100) As String   'Strings für die Beschreibung im Bericht

            ' Clearing first means that calling this again rebuilds the climate list instead of
            ' stacking duplicate entries.
            Druck_18599_WB(0).KlimaListWB.Clear()   'Klima die bereits in der Druckliste sind löschen

            'Wenn eine Klima gibt
            If VB_Wohnbau_18599.Klima_Nr > 0 Then
                ' When Klima_Nr is zero or negative, this block is skipped and the climate list
                ' stays empty after the clear above.
                With VB_Wohnbau_18599.Klima
                    Klimatext(0) = .Bezeichnung
                    Druck_18599_WB(0).KlimaListWB.Add(New Class_Druck_Klima_WB(Klimatext(0)))   'Der KlimaListWB wird einmal angemeldet mit dem Namen
                    ' The input rows must be added before the results so that they come first
                    ' under the same entry.
                    Call Liste_Klima_Eingaben_18599_WB_anmelden(1)    'Eingabe der Klima speichern
                    Call Liste_Klima_Ergebnisse_18599_WB_anmelden(1)    'Ergebnisse der Klima speichern
                End With
            End If




        Catch ex As Exception
            ' Any exception is shown to the user in a message box and not rethrown, so rows added
            ' before the failure stay in the list.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    Private Sub Liste_Klima_Eingaben_18599_WB_anmelden(ByVal Zone As Integer)


        Try
            ' Anzahl - 1 points at the most recently added entry, for example index 0 after the
            ' single Add in Liste_Klima_anmelden. If the list were empty the index would be -1,
            ' and the exception would end in the message box below.
            Dim Anzahl As Integer = Druck_18599_WB(0).KlimaListWB.Count
            Dim StufeEbene As Integer = 0
            Dim Beschriftung As String = ""
            Dim Einheit As String = ""
            Dim Bezeichnung As String = ""
            Dim Ergebnis As String = ""
            Dim Bemerkung As String = ""
            With VB_Wohnbau_18599.Klima


                StufeEbene = 0
                Beschriftung = ""
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = ""
                Bemerkung = ""
                ' This row has level 0 and every text field empty, and it opens the section.
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 1
                Beschriftung = MySprache(My.Settings.Beschriftung_Anlagenbeschreibung)
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = ""
                Bemerkung = ""
                ' Rows at level 1 carry only a label and head the level-3 rows that follow them.
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 3
                Beschriftung = MySprache(My.Settings.Beschriftung_Anlagentyp)
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = String_Klima_Anlagentyp(.WB_Kuehlsystem_Art)
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 3
                Beschriftung = MySprache(My.Settings.Beschriftung_Aufstellung)
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = String_Klima_Zone(.WB_Erzeuger_Zone)
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 3
                Beschriftung = MySprache(My.Settings.Beschriftung_gekuelte_Flaeche)
                Einheit = "m²"
                Bezeichnung = ""
                ' CStr formats with the current culture, so under a German culture 120.5 prints as
                ' "120,5".
                Ergebnis = CStr(.WB_Gekuehlte_Flaeche)
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 3
                Beschriftung = MySprache(My.Settings.Beschriftung_Baujahr)
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = String_Klima_Baujahr(.WB_Baujahr)
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 3
                Beschriftung = MySprache(My.Settings.Beschriftung_Kaeltemaschine_Art)
                Einheit = ""
                Bezeichnung = ""
                ' Only system types 0 and 1 set Ergebnis here. For any other value the variable
                ' keeps the construction-year text from the row above.
                Select Case .WB_Kuehlsystem_Art
                    Case 0 : Ergebnis = String_Klima_Kaeltemaschine_Art(.WB_Kuehlsystem_Art, .WB_Kaeltemaschine_Art_Aktive_Kuehlung)
                    Case 1 : Ergebnis = String_Klima_Kaeltemaschine_Art(.WB_Kuehlsystem_Art, .WB_Kaeltemaschine_Art_Passive_Kuehlung)
                End Select
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                StufeEbene = 1
                Beschriftung = MySprache(My.Settings.Beschriftung_Referenzanlage)
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = ""
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))


                ' This fixed sentence is written at level 5 without going through MySprache, so it
                ' appears the same whatever the report language.
                StufeEbene = 5
                Beschriftung = ""
                Einheit = ""
                Bezeichnung = ""
                Ergebnis = "Das Referenzgebäude hat keine Kühlung."
                Bemerkung = ""
                Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))
            End With


            ' The level-10 row is added after the With block and closes the section after the
            ' reference-system text.
            StufeEbene = 10
            Beschriftung = ""
            Einheit = ""
            Bezeichnung = ""
            Ergebnis = ""
            Bemerkung = ""
            Druck_18599_WB(0).KlimaListWB(Anzahl - 1).KlimaEingaben.Add(New Class_Druck_Eingaben(Beschriftung, StufeEbene, Einheit, Bezeichnung, Ergebnis, Bemerkung))

        Catch ex As Exception
            ' The message shows the stack trace as well, and the entry keeps every row that was
            ' added before the exception.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
