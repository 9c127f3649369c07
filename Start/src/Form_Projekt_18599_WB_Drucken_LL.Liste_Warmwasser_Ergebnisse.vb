' Builds the hot-water result table for a printout by appending rows to the last entry of
' Druck_18599_WB(0).WarmwasserList. Every row is a Class_Druck_Ergebnisse_Zone made from a
' caption, a row-type code, a symbol and thirteen column strings: the year, then January to
' December. The building-wide final and primary energy rows come first. When Warmwasser_Nr(0) is
' above zero, the zone results at VB_Zonen_Ergebnisse_Warmwasser(Zone, Nummer) follow, and two
' closing rows end the table. The caller must add the target entry to WarmwasserList beforehand,
' because the method writes only to the entry that is last when it starts.
Imports DLL_Structure.Classe_Statusueberpruefung
Imports DLL_Structure.Class_Bauteile_Einbindung_in_Wand_Dach_Decke_Boden
Imports DLL_Structure.Class_LL_Druck_Fehler
Imports DLL_Structure.Class_LL_Druck_Projektdaten
Imports DLL_Structure.Class_Neubau_Gebaeudedaten
Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Transmissionswaermesenke_Waermeleitfaehigkeiten
Imports DLL_Structure.Drag_and_Drop_Reihenfolge
Imports DLL_Structure.Druck_Fehler
Imports DLL_Structure.Norm_Luftwechsel
Imports DLL_Structure.Struktur_Anschlussebenen_Luftheizung
Imports DLL_Structure.Struktur_Waermemengenzaehler
Imports Start.Modul_18599_2023_Wohnbau
Imports Start.Modul_18599_2023_Wohnbau_Heizung
Imports Start.Modul_Berechnung_Nichtwohnbau_18599
Imports Start.Modul_Variablen.VB_Allgemein
Imports Start.Modul_Variablen.VB_Wohnbau_18599
Imports DLL_Structure
Imports Infragistics.Win.UltraWinTree

Partial Public Class Form_Projekt_18599_WB_Drucken_LL

    ''' <summary>
    ''' Zone and Nummer are read only inside the Warmwasser_Nr(0) branch, where they are the two
    ''' indexes into VB_Zonen_Ergebnisse_Warmwasser. The method returns nothing; its result is the
    ''' rows it appends. That is 16 rows when the branch runs (4 before it, 10 inside and 2 after)
    ''' and 6 rows when it does not.
    ''' </summary>
    Private Sub Liste_Warmwasser_Ergebnisse_18599_WB_anmelden(Zone As Integer, Nummer As Integer)

        ' Any exception lands in the Catch below instead of reaching the caller. This includes an
        ' index error from an empty WarmwasserList or from Zone or Nummer lying outside the result
        ' array.
        Try

            'Für Formatierung
            Dim Nachkommastellen As Integer = 0

            ' Nachkommastellen is the digit count passed to FormatNumber. With 0, a value of 1234.6 prints
            ' as "1,235" or "1.235", depending on the current culture.

            'Für die Zonenbezeichnung
            Dim Letzte As Integer = Druck_18599_WB(0).WarmwasserList.Count

            'Methode 2: Class_Druck_Ergebnisse_Zone 
            Dim Zeilenart As Integer = 0
            ' Wert_Beschriftung, Einheit and Wert are reused for every row, and each block sets
            ' all three before its Add. A new block that left one of them unset would carry the
            ' previous row's text or values into its own row.
            Dim Wert_Beschriftung As String = ""
            Dim Einheit As String = ""

            'Nullnummer
            Dim Wert As VarErgebnisse = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)


            'Methode: Class_Druck_Ergebnisse_Zone 


            Zeilenart = 0
            'als Überschrift verwenden
            Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Warmwasser)
            ' Header rows pass an empty symbol and fill the thirteen column slots with the
            ' captions Jahr, Jan … Dez instead of numbers. This makes a header and the value rows
            ' under it line up column by column.
            Einheit = ""
            'Nullnummer 
            Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' Letzte - 1 is the last entry as counted at the start of the method. With an empty
            ' WarmwasserList it is -1, so this first Add throws and no row is written. Nothing in
            ' this method adds entries to WarmwasserList, so every later Add targets the same
            ' entry.
            Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

            '--------------------------------------------------------------
            Zeilenart = 1
            'als Überschrift verwenden
            Wert_Beschriftung = "Gesamtergebnisse - [kWh]"
            Einheit = ""
            'Nullnummer 
            Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' This header uses a fixed German caption rather than a MySprache lookup, so its text
            ' does not change with the selected language. It opens the building-wide totals that
            ' follow.
            Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            '--------------------------------------------------------------

            '--------------------------------------------------------------
            Zeilenart = 5
            'als Überschrift verwenden
            Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Endenergie)   '"Endenergiebedarf [kWh]"
            ' The Einheit argument carries a formula symbol such as Q_w_f in the value rows, not a
            ' unit. Real units appear only in the pipe-length rows further down.
            Einheit = "Q_w_f"
            ' The building-wide totals come from VB_Allgemein.Wohnbau_18599, not from the
            ' Zone/Nummer entry. As a result, this row and the primary energy row are identical
            ' whichever zone is passed.
            Wert = VB_Allgemein.Wohnbau_18599.Q_w_f_HW


            ' The column order is Jahr, then Januar to Dezember, matching the caption order of the
            ' header rows. Swapping any two arguments would print a value under the wrong month.
            Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))
            '--------------------------------------------------------------

            Zeilenart = 5
            'als Überschrift verwenden
            Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Primaerenergie)   '"Primärenergiebedarf [kWh]"
            Einheit = "Q_w_p"
            ' This is primary energy for the whole building, printed under the same columns and
            ' with the same zero-digit formatting as the final energy row above.
            Wert = VB_Allgemein.Wohnbau_18599.Q_w_p

            Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))
            '--------------------------------------------------------------

            '--------------------------------------------------------------
            If VB_Wohnbau_18599.Warmwasser_Nr(0) > 0 Then

                ' This block runs only when Warmwasser_Nr(0) is above zero. Otherwise Zone and
                ' Nummer are never used and the table jumps straight to the closing rows 20 and
                ' 21. Zone and Nummer must lie within the bounds of
                ' VB_Zonen_Ergebnisse_Warmwasser. If they do not, the index error reaches the
                ' Catch after the four rows above have already been added.
                With VB_Zonen_Ergebnisse_Warmwasser(Zone, Nummer)

                    ' This is the section header for the selected entry's heat results. It uses
                    ' the same row type 1 as the totals header and repeats the month captions.
                    Zeilenart = 1
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Waerme)  'Wärme/HNE-HNS
                    Einheit = ""
                    'Nullnummer 
                    Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    '------------------------------------

                    Zeilenart = 5
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Endenergie)   '"Endenergiebedarf [kWh]"
                    Einheit = "Q_w_f"
                    ' Zone values come from the ..._Normal members of the selected result entry,
                    ' while the totals above read members of the building-wide object.
                    Wert = .Q_w_f_HW_Normal

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                    '------------------------------------

                    Zeilenart = 5
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Primaerenergie)   '"Primärenergiebedarf [kWh]"
                    Einheit = "Q_w_p"
                    ' Primary energy for the selected entry uses the same formatting and column
                    ' layout as its final energy row.
                    Wert = .Q_w_p_Normal

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))


                    '--------------------------------------------------------------

                    Zeilenart = 1
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Hilfsenergie)  'Hilfsenergiebedarf 
                    ' Auxiliary energy gets its own header followed by one final energy row and
                    ' one primary energy row, the same three-row pattern as the heat section.
                    Einheit = ""
                    'Nullnummer 
                    Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    '------------------------------------

                    Zeilenart = 5
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Endenergie)   '"Endenergiebedarf [kWh]"
                    Einheit = "Q_w_f_aux"
                    ' The heat and aux rows share the same translated captions for final and
                    ' primary energy. The symbols Q_w_f_aux and Q_w_p_aux are the only text that
                    ' tells the aux rows apart from the heat rows.
                    Wert = .Q_w_f_HW_aux_Normal

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))
                    '------------------------------------

                    Zeilenart = 5
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Primaerenergie)   '"Primärenergiebedarf [kWh]"
                    Einheit = "Q_w_p_aux"
                    Wert = .Q_w_p_aux_Normal

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                    ' From here on, values get one decimal place, and nothing resets the change.
                    ' Rows 20 and 21 at the end therefore use 1 digit when this branch has run and
                    ' 0 when it has not. For example, a value of 2.46 prints as 2.5 in the first
                    ' case and 2 in the second.
                    Nachkommastellen = 1

                    ' Row type 2 opens the calculated quantities. Its month captions are added
                    ' even though the three rows beneath it fill only the Jahr column.
                    Zeilenart = 2
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)   '"Berechnungsergebnisse"
                    Einheit = ""
                    'Nullnummer 
                    Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    '------------------------------------

                    '------------------------------------

                    Zeilenart = 6
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Leitungslaenge) & " " & MySprache(My.Settings.Beschriftung_Steigleitung)   '"Leitungslänge Steigleitung"
                    ' Here Einheit holds a real unit. It is not passed as the symbol argument; it
                    ' is appended to the formatted number instead.
                    Einheit = "m"
                    'Nullnummer 
                    Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
                    ' Only Jahr is filled. The month fields of Wert are not read for this row,
                    ' because the Add below writes empty strings into all twelve month slots.
                    Wert.Jahr = .Leitungslaenge_Steigleitung

                    ' The symbol argument is empty, and the Jahr slot holds the number and unit
                    ' together. A Leitungslaenge_Steigleitung of 12.34 becomes "12.3 m", with the
                    ' decimal sign set by the culture, and the twelve month slots stay blank.
                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, "", FormatNumber(Wert.Jahr, Nachkommastellen) & " " & Einheit, "", "", "", "", "", "", "", "", "", "", "", ""))

                    '----------------------------------------

                    Zeilenart = 6
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Leitungslaenge) & " " & MySprache(My.Settings.Beschriftung_Strangleitung)   '"Leitungslänge Strangleitung"
                    Einheit = "m"
                    'Nullnummer 
                    Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
                    ' This row takes the same single-value path as the Steigleitung row: one
                    ' length in Wert.Jahr, formatted with one decimal place.
                    Wert.Jahr = .Leitungslaenge_Strangleitung

                    ' The Jahr slot holds the formatted length followed by " m", and the months
                    ' are empty strings. The symbol column is left blank.
                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, "", FormatNumber(Wert.Jahr, Nachkommastellen) & " " & Einheit, "", "", "", "", "", "", "", "", "", "", "", ""))
                    '------------------------------------

                    Zeilenart = 6
                    'als Überschrift verwenden
                    Wert_Beschriftung = MySprache(My.Settings.Beschriftung_Leitungslaenge) & " " & MySprache(My.Settings.Beschriftung_Anbindeleitung)   '"Leitungslänge Anbindeleitung"
                    Einheit = "m"
                    'Nullnummer 
                    Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
                    ' The Anbindeleitung length is the last of the three pipe lengths and closes
                    ' the zone section.
                    Wert.Jahr = .Leitungslaenge_Anbindeleitung

                    ' This is the last row inside the branch; the two closing rows after End If
                    ' are added in both cases.
                    Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, "", FormatNumber(Wert.Jahr, Nachkommastellen) & " " & Einheit, "", "", "", "", "", "", "", "", "", "", "", ""))
                    '------------------------------------


                End With

            End If


            '--------------------------------------------------------------

            Zeilenart = 20
            'als Überschrift verwenden
            Wert_Beschriftung = ""
            ' Rows 20 and 21 have no label and no symbol. Their values are whatever Nullnummer(0)
            ' holds, formatted with the current value of Nachkommastellen.
            Einheit = ""
            Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' Row type 20 passes all thirteen fields of Wert through FormatNumber, so its columns
            ' hold formatted numbers rather than captions or blanks.
            Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))
            '--------------------------------------------------------------

            Zeilenart = 21
            'als Überschrift verwenden
            Wert_Beschriftung = ""
            Einheit = ""
            ' Wert is loaded from Nullnummer(0) again instead of reusing the previous value.
            Wert = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)

            ' Row type 21 is built exactly like row 20 and differs only in its row code. It is the
            ' last row this method appends.
            Druck_18599_WB(0).WarmwasserList(Letzte - 1).WarmwasserErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Wert_Beschriftung, Zeilenart, Einheit, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

        Catch ex As Exception

            ' The message and the stack trace are joined with no separator into one dialog. The
            ' method then returns normally. Rows appended before the failure stay in
            ' WarmwasserList, so a failure midway leaves a partial table.
            MsgBox(ex.Message & ex.StackTrace)

        End Try

    End Sub

End Class
