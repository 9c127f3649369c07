' Turns already-computed cooling results into printable text rows. A single method reads yearly
' and monthly values from shared calculation objects and appends one row object per printed line
' to the newest entry of Druck_18599_WB(0).KlimaListWB. The caller must have added that entry
' first, because the method writes only to the last entry and never creates one. The heading, the
' building totals and two closing rows are always written. The Nutzkaeltebedarf, Waerme and
' Hilfsenergie sections are added only when VB_Wohnbau_18599.Klima_Nr is greater than zero. Option
' Strict Off lets the result fields pass to FormatNumber without explicit conversions.
Option Strict Off
Option Explicit On
Imports combit.ListLabel27
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the cooling result rows to the last entry of Druck_18599_WB(0).KlimaListWB. Rows are
    ''' added in print order, so reordering the blocks below reorders the printed report. Each row
    ''' is built from a label, a row code passed as Zeilenart, a formula symbol and thirteen cells: the
    ''' year first, then January to December.
    ''' </summary>
    Private Sub Liste_Klima_Ergebnisse_18599_WB_anmelden(Zone As Integer)
        ' Any exception jumps to the Catch, for example the out-of-range index raised when
        ' KlimaListWB is empty (Count 0 gives index -1). Rows added before the failure stay in the
        ' list, so the printed table can end early instead of being missing entirely.
        Try
            ' Nachkommastellen is not assigned before the value rows, so it keeps the Integer
            ' default of 0. Every FormatNumber call there therefore rounds to whole numbers:
            ' 1234.56 prints as 1235, with the culture's thousands separator. It becomes 1 only at
            ' the end of the conditional block.
            Dim Nachkommastellen, Zeilenart As Integer
            Dim Anzahl_Typen As Integer
            Dim Rubrik As String
            Dim Einheit As String
            Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
            ' Read once at the start, so every row goes to index Anzahl_Typen - 1, the entry that
            ' was last when the method began. With three entries in KlimaListWB, all rows land in
            ' KlimaListWB(2).
            Anzahl_Typen = Druck_18599_WB(0).KlimaListWB.Count
            Zeilenart = 0
            Rubrik = ""
            Einheit = ""
            Ergebnisse = Modul_Berechnung_Nichtwohnbau_18599.Nullnummer(0)
            Zeilenart = 0
            ' The top heading row uses Zeilenart 0 and a label translated by MySprache from a
            ' settings key. Its thirteen cells are literal column titles, not numbers. Ergebnisse
            ' is set here but is not used by rows built from these literal strings.
            Rubrik = MySprache(My.Settings.Beschriftung_Kuehlung)
            Einheit = ""
            Ergebnisse = Nullnummer(0)
            Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                                                                                                     "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            ' The header for the building totals uses Zeilenart 1. Its label is a fixed German
            ' string with the unit in brackets. Because it is not passed through MySprache, it
            ' stays the same whatever the language setting is.
            Zeilenart = 1
            Rubrik = "Gesamtergebnisse - [kWh]"
            Einheit = ""
            Ergebnisse = Nullnummer(0)
            Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                                                                                                     "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            ' Value rows use Zeilenart 5 and carry the formula symbol in Einheit. The thirteen
            ' cells are the VarErgebnisse fields Jahr, Januar through Dezember, each formatted
            ' with Nachkommastellen. Their argument order must match the column titles of the
            ' header row above, or the figures print under the wrong month.
            Zeilenart = 5
            Rubrik = MySprache(My.Settings.Beschriftung_Endenergie)
            Einheit = "Q_c_f"
            ' The building totals come from VB_Allgemein.Wohnbau_18599, not from a zone record.
            ' That is why these two rows are printed even when the conditional block below is
            ' skipped.
            Ergebnisse = VB_Allgemein.Wohnbau_18599.Q_c_f_HW
            Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                     FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                     FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                     FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
            Zeilenart = 5
            Rubrik = MySprache(My.Settings.Beschriftung_Primaerenergie)
            Einheit = "Q_c_p"
            ' This row has the same layout as the final energy row above. Only the label, the
            ' symbol and the source field differ.
            Ergebnisse = VB_Allgemein.Wohnbau_18599.Q_c_p
            Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                     FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                     FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                     FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
            '-----------------------------------------------------------
            If VB_Wohnbau_18599.Klima_Nr > 0 Then
                ' Values prefixed with a dot inside this With come from
                ' VB_Zonen_Ergebnisse_Klima(1). The block adds eight rows, three section headers
                ' and five value rows. A run with Klima_Nr above zero therefore appends 14 rows,
                ' and a run without it appends 6.
                With VB_Zonen_Ergebnisse_Klima(1)
                    ' Each section follows the same pattern: a Zeilenart 1 header row with the
                    ' thirteen column titles, followed by one or more Zeilenart 5 value rows.
                    Zeilenart = 1
                    Rubrik = MySprache(My.Settings.Beschriftung_Nutzkaeltebedarf)
                    Einheit = ""
                    Ergebnisse = Nullnummer(0)
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                                                                                                             "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    Zeilenart = 5
                    Rubrik = MySprache(My.Settings.Beschriftung_Nutzkaeltebedarf)
                    Einheit = "Q_c_b"
                    ' This value is read from VB_Wohnbau_18599.Q_c_b_Normal through its full
                    ' qualifier, not from the With record. It shows whatever that object holds,
                    ' even though it is printed inside this section.
                    Ergebnisse = VB_Wohnbau_18599.Q_c_b_Normal
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
                    ' The Waerme section header repeats the literal column titles, so in print
                    ' each section stands as its own small table.
                    Zeilenart = 1
                    Rubrik = MySprache(My.Settings.Beschriftung_Waerme)
                    Einheit = ""
                    Ergebnisse = Nullnummer(0)
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                                                                                                            "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    Zeilenart = 5
                    Rubrik = MySprache(My.Settings.Beschriftung_Endenergie)
                    Einheit = "Q_c_f"
                    ' These rows use the _Normal fields of the With record. Their labels and
                    ' symbols repeat those of the building totals, so in print only the section
                    ' header tells the two pairs apart.
                    Ergebnisse = .Q_c_f_HW_Normal
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
                    Zeilenart = 5
                    Rubrik = MySprache(My.Settings.Beschriftung_Primaerenergie)
                    Einheit = "Q_c_p"
                    Ergebnisse = .Q_c_p_Normal
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
                    ' The Hilfsenergie section reuses the Endenergie and Primaerenergie labels.
                    ' Its symbols carry an _aux suffix, and its values come from the _aux_Normal
                    ' fields of the same record.
                    Zeilenart = 1
                    Rubrik = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                    Einheit = ""
                    Ergebnisse = Nullnummer(0)
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                                                                                                            "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    Zeilenart = 5
                    Rubrik = MySprache(My.Settings.Beschriftung_Endenergie)
                    Einheit = "Q_c_f_aux"
                    Ergebnisse = .Q_c_f_HW_aux_Normal
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
                    Zeilenart = 5
                    Rubrik = MySprache(My.Settings.Beschriftung_Primaerenergie)
                    Einheit = "Q_c_p_aux"
                    Ergebnisse = .Q_c_p_aux_Normal
                    Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen), FormatNumber(Ergebnisse.Februar, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen), FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.August, Nachkommastellen), FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                             FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
                    ' This is set after the last value row of the block. It therefore changes only
                    ' the formatting of the two closing rows, and only when Klima_Nr is greater
                    ' than zero. Otherwise those rows are formatted with 0 decimals.
                    Nachkommastellen = 1
                End With
            End If
            ' The first closing row has Zeilenart 20 and an empty label and symbol. Its cells are
            ' Nullnummer(0) formatted with the current Nachkommastellen, which is 1 digit after
            ' the block has run and 0 digits when it was skipped.
            Zeilenart = 20
            Rubrik = ""
            Einheit = ""
            Ergebnisse = Nullnummer(0)
            Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.Februar, Nachkommastellen), FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen), FormatNumber(Ergebnisse.August, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
            ' The second closing row matches the previous one except for Zeilenart 21. Both
            ' closing rows are appended on every run that reaches this point, with or without the
            ' conditional block.
            Zeilenart = 21
            Rubrik = ""
            Einheit = ""
            Ergebnisse = Nullnummer(0)
            Druck_18599_WB(0).KlimaListWB(Anzahl_Typen - 1).KlimaErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Rubrik, Zeilenart, Einheit, FormatNumber(Ergebnisse.Jahr, Nachkommastellen), FormatNumber(Ergebnisse.Januar, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.Februar, Nachkommastellen), FormatNumber(Ergebnisse.Maerz, Nachkommastellen), FormatNumber(Ergebnisse.April, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.Mai, Nachkommastellen), FormatNumber(Ergebnisse.Juni, Nachkommastellen), FormatNumber(Ergebnisse.Juli, Nachkommastellen), FormatNumber(Ergebnisse.August, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.September, Nachkommastellen), FormatNumber(Ergebnisse.Oktober, Nachkommastellen), FormatNumber(Ergebnisse.November, Nachkommastellen),
                                                                                                                 FormatNumber(Ergebnisse.Dezember, Nachkommastellen)))
        Catch ex As Exception
            ' The message and stack trace are shown in a modal box, and the method then returns
            ' normally without rethrowing. The caller goes on with whatever rows had already been
            ' added to the entry.
            MsgBox(ex.Message + ex.StackTrace)
        End Try
    End Sub

End Class
