' Builds the heating results section of a printed energy report by appending rows to the last
' heating entry of the first print record, Druck_18599_WB(0). Each row is a
' Class_Druck_Ergebnisse_Zone holding a caption, an entry code (i_Eintrag), a unit symbol and
' thirteen text cells: the year, then January to December. Header rows fill those cells with month
' labels, and value rows fill them with a VarErgebnisse formatted through FormatNumber.
' Building-wide end and primary energy are always written. Zone heat, auxiliary energy and pipe
' lengths follow only when the first heating number is positive, and two closing rows end the list
' either way. The caller must add the heating entry to HeizungList before calling this, because
' every row lands on the last one.
Imports DLL_Structure.Class_Structure

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Listen"
    ''' <summary>
    ''' Zone and Nummer are read only inside the conditional block below, where they select which
    ''' zone's heating results to print. On the other path they have no effect.
    ''' </summary>
    Private Sub Liste_Heizung_Ergebnisse_18599_WB_anmelden(ByVal Zone As Integer, ByVal Nummer As Integer)
        Try
            ' Decimal count passed to every FormatNumber call. It starts at 0 and is changed only
            ' once, further down, so rows written before that change print rounded whole numbers.
            Dim Nachkommastellen As Integer = 0

            ' Rows are always added at index i1 - 1, the entry most recently put into HeizungList.
            ' If the list is empty, that index is -1, the indexer throws, and the Catch below
            ' reports it before any row is written.
            Dim i1 As Integer = Druck_18599_WB(0).HeizungList.Count

            Dim i_Eintrag As Integer = 0
            Dim Beschriftung As String = ""
            Dim Einheit1 As String = ""
            ' Wert is reset with Nullnummer before each row. In header rows it is never read. It
            ' matters only where it is formatted, in the value rows and the two closing rows.
            Dim Wert As VarErgebnisse = Nullnummer()
            With Druck_18599_WB(0)

                i_Eintrag = 0
                ' The top header row uses entry code 0 and a translated caption. Its thirteen
                ' cells are the fixed month abbreviations, not numbers.
                Beschriftung = MySprache(My.Settings.Beschriftung_Heizung)
                Einheit1 = ""
                Wert = Nullnummer()
                .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

                i_Eintrag = 1
                ' Unlike the other captions, this second header's caption is a literal string and
                ' is not passed through MySprache.
                Beschriftung = "Gesamtergebnisse - [kWh]"
                Einheit1 = ""
                Wert = Nullnummer()
                .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

                '----- Endenergie -----
                i_Eintrag = 5
                Beschriftung = MySprache(My.Settings.Beschriftung_Endenergie)
                Einheit1 = "Q_h_f"
                ' Building-wide final energy comes from the shared Wohnbau_18599 results, not from
                ' the Zone argument. With 0 decimals, a year value of 845.6 prints as 846.
                Wert = Modul_Variablen.VB_Allgemein.Wohnbau_18599.Q_h_f_HW
                .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                '----- Primärenergie -----
                i_Eintrag = 5
                Beschriftung = MySprache(My.Settings.Beschriftung_Primaerenergie)
                Einheit1 = "Q_h_p"
                ' Primary energy uses the same entry code 5 and the same formatting as the final
                ' energy row above.
                Wert = Modul_Variablen.VB_Allgemein.Wohnbau_18599.Q_h_p
                .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                ' Only element 0 of Heizung_Nr is tested, whatever Zone and Nummer are. If it is
                ' not positive, the section has six rows: two headers, two building values and the
                ' two closing rows. Otherwise nine more rows are inserted before the closing rows,
                ' fifteen in all.
                If VB_Wohnbau_18599.Heizung_Nr(0) > 0 Then
                    ' Looks up the zone's heating results by Zone and Nummer. An index outside the
                    ' stored range throws here, and the rows already added stay in the list.
                    Dim Heizung As VarHeizungErgebnisse = VB_Zonen_Ergebnisse_Heizung(Zone, Nummer)

                    i_Eintrag = 1
                    Beschriftung = MySprache(My.Settings.Beschriftung_Waerme)

                    Einheit1 = ""
                    Wert = Nullnummer()

                    ' Repeats the month-label header so the heat values below get their own column
                    ' titles.
                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

                    '----- Endenergie -----
                    i_Eintrag = 5
                    Beschriftung = MySprache(My.Settings.Beschriftung_Endenergie)
                    Einheit1 = "Q_h_f"
                    ' The zone rows use the _Normal result fields, whereas the building-wide rows
                    ' above read Q_h_f_HW and Q_h_p directly.
                    Wert = Heizung.Q_h_f_HW_Normal

                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                    '----- Primärenergie -----
                    i_Eintrag = 5
                    Beschriftung = MySprache(My.Settings.Beschriftung_Primaerenergie)
                    Einheit1 = "Q_h_p"
                    Wert = Heizung.Q_h_p_Normal

                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                    i_Eintrag = 1
                    Beschriftung = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                    Einheit1 = ""
                    Wert = Nullnummer()

                    ' A new header with month labels opens the auxiliary energy block, mirroring
                    ' the heat block above it.
                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

                    '----- Endenergie -----
                    i_Eintrag = 5
                    Beschriftung = MySprache(My.Settings.Beschriftung_Endenergie)
                    Einheit1 = "Q_h_f_aux"
                    ' Auxiliary final and primary energy are labelled with their own unit symbols,
                    ' Q_h_f_aux and Q_h_p_aux, under the same translated captions as the heat
                    ' rows.
                    Wert = Heizung.Q_h_f_HW_aux_Normal

                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                    '----- Primärenergie -----
                    i_Eintrag = 5
                    Beschriftung = MySprache(My.Settings.Beschriftung_Primaerenergie)
                    Einheit1 = "Q_h_p_aux"
                    Wert = Heizung.Q_h_p_aux_Normal

                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                    ' Nachkommastellen is the digits-after-decimal argument of FormatNumber. Every value row
                    ' above prints whole numbers (Nachkommastellen = 0). From here on it prints one decimal, so
                    ' a pipe length of 12.34 shows as "12.3 m". The switch also carries into the
                    ' two closing rows, but only when this branch ran.
                    Nachkommastellen = 1

                    i_Eintrag = 2
                    Beschriftung = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
                    Einheit1 = ""
                    Wert = Nullnummer()

                    ' Results header with entry code 2. It still carries month labels, although
                    ' the rows below fill only the year cell.
                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

                    i_Eintrag = 6
                    ' Each pipe-length caption joins two translated words with a space: the common
                    ' length label and the pipe type.
                    Beschriftung = MySprache(My.Settings.Beschriftung_Leitungslaenge) & " " & MySprache(My.Settings.Beschriftung_Steigleitung)
                    Einheit1 = "m"
                    Wert = Nullnummer()
                    ' Only the year field of the freshly reset Wert is set, because a pipe length
                    ' has no monthly breakdown.
                    Wert.Jahr = Heizung.Leitungslaenge_Steigleitung

                    ' Entry code 6 rows leave the unit argument empty and instead append the unit
                    ' to the year text. All twelve month cells are empty strings.
                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, "", FormatNumber(Wert.Jahr, Nachkommastellen) & " " & Einheit1, "", "", "", "", "", "", "", "", "", "", "", ""))

                    i_Eintrag = 6
                    Beschriftung = MySprache(My.Settings.Beschriftung_Leitungslaenge) & " " & MySprache(My.Settings.Beschriftung_Strangleitung)
                    Einheit1 = "m"
                    Wert = Nullnummer()
                    ' Same pattern as the row above, for the second pipe type.
                    Wert.Jahr = Heizung.Leitungslaenge_Strangleitung

                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, "", FormatNumber(Wert.Jahr, Nachkommastellen) & " " & Einheit1, "", "", "", "", "", "", "", "", "", "", "", ""))

                    i_Eintrag = 6
                    Beschriftung = MySprache(My.Settings.Beschriftung_Leitungslaenge) & " " & MySprache(My.Settings.Beschriftung_Anbindeleitung)
                    Einheit1 = "m"
                    Wert = Nullnummer()
                    ' Same pattern again for the third pipe type. It is the last row that depends
                    ' on the zone lookup.
                    Wert.Jahr = Heizung.Leitungslaenge_Anbindeleitung

                    .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, "", FormatNumber(Wert.Jahr, Nachkommastellen) & " " & Einheit1, "", "", "", "", "", "", "", "", "", "", "", ""))

                End If

                ' The two closing rows are appended on both paths. Their decimal count depends on
                ' whether the zone block set Nachkommastellen to 1.
                i_Eintrag = 20
                Beschriftung = ""
                Einheit1 = ""
                Wert = Nullnummer()
                ' The closing rows use codes 20 and 21 and have an empty caption. All thirteen
                ' cells are formatted from the Nullnummer value with whichever decimal count is
                ' current at this point.
                .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

                i_Eintrag = 21
                Beschriftung = ""
                Einheit1 = ""
                Wert = Nullnummer()
                .HeizungList(i1 - 1).HeizungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Beschriftung, i_Eintrag, Einheit1, FormatNumber(Wert.Jahr, Nachkommastellen), FormatNumber(Wert.Januar, Nachkommastellen), FormatNumber(Wert.Februar, Nachkommastellen), FormatNumber(Wert.Maerz, Nachkommastellen), FormatNumber(Wert.April, Nachkommastellen), FormatNumber(Wert.Mai, Nachkommastellen), FormatNumber(Wert.Juni, Nachkommastellen), FormatNumber(Wert.Juli, Nachkommastellen), FormatNumber(Wert.August, Nachkommastellen), FormatNumber(Wert.September, Nachkommastellen), FormatNumber(Wert.Oktober, Nachkommastellen), FormatNumber(Wert.November, Nachkommastellen), FormatNumber(Wert.Dezember, Nachkommastellen)))

            End With
        Catch ex As Exception
            ' Any exception shows its message and stack trace in a message box and ends the
            ' method. Rows added before the failure are not removed, so a partially filled section
            ' can still reach the printout.
            MsgBox(ex.Message + ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
