' Fills the ventilation part of the print data held in Druck_18599_WB(0) from the shared
' residential ventilation inputs and computed results. Liste_Lueftung_anmelden clears
' LueftungList. Only when a residential ventilation system number greater than zero is set does it
' append one Class_Druck_Lueftung entry and then call the input and result builders. Both builders
' write into the last entry of LueftungList, so they need that entry to exist already. Every row
' carries a label, an integer activation code, a unit and text values, and numbers are turned into
' strings here, so the rows hold text only.
Imports System.Drawing.Printing
Imports combit.ListLabel27
Imports DLL_Structure
Imports Start.Modul_Berechnung_Nichtwohnbau_18599
Imports Start.Modul_Druck_18599_WB
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Lüftung"
    ''' <summary>
    ''' Anmeldung der Inhalte Lüftung
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Liste_Lueftung_anmelden()
        ' Rebuilds the ventilation list from scratch on each call, so printing again does not add
        ' duplicate entries. When no ventilation system is set, the list stays empty and neither
        ' builder runs.
        Try
            ' Only index 0 of this 101-element array is used; it holds the system designation
            ' passed to the new entry.
            Dim Kennzeichnung(100) As String
            ' Clears only LueftungList of the first print data element; other lists in
            ' Druck_18599_WB(0) are left as they are.
            Druck_18599_WB(0).LueftungList.Clear()
            ' A number of zero or less means no residential ventilation system, and the section is
            ' then left empty.
            If VB_Wohnbau_18599.Wohnungslueftung_Nr > 0 Then
                ' The designation is read from the shared ventilation inputs here; the builders
                ' below read the same object again on their own.
                With Modul_Variablen.VB_Wohnbau_18599.Wohnungslueftung
                    Kennzeichnung(0) = .Bezeichnung
                    ' The entry must be added before the two builders run, because each reads
                    ' LueftungList.Count and writes into the element at Count - 1. With an empty
                    ' list that index would be -1 and the builder would fail.
                    Druck_18599_WB(0).LueftungList.Add(New Class_Druck_Lueftung(Kennzeichnung(0)))
                    ' Inputs are built before results, and both go into separate lists of the same
                    ' entry. The argument 0 + 1 evaluates to 1.
                    Liste_Lueftung_Eingaben_18599_WB_anmelden(0 + 1)
                    Liste_Lueftung_Ergebnisse_18599_WB_anmelden(0 + 1)
                End With
            End If
        Catch ex As Exception
            ' Any exception is shown to the user with its stack trace and then swallowed. Rows
            ' added before the failure stay in the list, so the printed section can be incomplete.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#Region "Lüftung Eingabe"
    ''' <summary>
    ''' Appends the input rows for the ventilation system to the last LueftungList entry, in the
    ''' fixed order they are added. That order is an opening row, the system description heading,
    ''' four descriptive rows, up to two type-dependent rows, the reference system heading, the
    ''' reference text and a closing row.
    ''' </summary>
    Private Sub Liste_Lueftung_Eingaben_18599_WB_anmelden(ByVal Zone As Integer)
        Try
            ' Count is read once, and all rows target LueftungList(Count - 1), the entry
            ' Liste_Lueftung_anmelden just appended. If the list were empty, Count - 1 would be
            ' -1, the first Add would throw, and the Catch below would report it.
            Dim Count As Integer = Druck_18599_WB(0).LueftungList.Count
            ' Nothing for an Integer is 0; the value is overwritten before every row.
            Dim enableBedingung As Integer = Nothing
            Dim Name_Bezeichnung_Eingabe As String = ""
            Dim Einheit_Eingabe As String = ""
            Dim Wert_Eingabe As String = ""
            Dim Standard_Eingabe As String = ""
            Dim Ursprung_Eingabe As String = ""
            With Modul_Variablen.VB_Wohnbau_18599.Wohnungslueftung
                ' A row with activation keine and every text empty opens the block.
                enableBedingung = DLL_Aktivierung.Aktivierung.keine
                Name_Bezeichnung_Eingabe = ""
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                Standard_Eingabe = ""
                Ursprung_Eingabe = ""
                ' Each row is a new Class_Druck_Eingaben with six arguments in the order label,
                ' activation, unit, value, standard, origin. All six locals are reset before every
                ' row so no text carries over from the previous one.
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' Heading row with activation immer, carrying only the translated label taken from
                ' the settings through MySprache.
                enableBedingung = DLL_Aktivierung.Aktivierung.immer
                Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Anlagenbeschreibung)
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                Standard_Eingabe = ""
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' Activation code 3 is passed as a plain integer. The descriptive values go into
                ' the Standard column while the Wert column stays empty.
                enableBedingung = 3
                Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Anlagentyp)
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                ' The system type index is turned into display text by a Drucken_LL_Strings lookup
                ' instead of being printed as a number.
                Standard_Eingabe = Drucken_LL_Strings.String_WLA_Anlagentyp(.WLA_Anlagentyp)
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' WLA_Ventilatortyp
                enableBedingung = 3
                Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Ventilatortyp)
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                ' Fan type, operating mode and year are read from the WLA_1_ fields, while the
                ' system type above comes from WLA_Anlagentyp.
                Standard_Eingabe = Drucken_LL_Strings.String_WLA_Ventilatortyp(.WLA_1_Ventilatortyp)
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' WLA_Betriebsart_Ventilator
                enableBedingung = 3
                Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Betriebsart)
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                Standard_Eingabe = Drucken_LL_Strings.String_WLA_Betriebsart(.WLA_1_Betriebsart)
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                enableBedingung = 3
                Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Baujahr)
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                ' The year is also converted through a Drucken_LL_Strings lookup rather than
                ' printed as a number.
                Standard_Eingabe = Drucken_LL_Strings.String_WLA_Baujahr(.WLA_1_Baujahr)
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' Types 4 and 5 add the heat recovery row, type 5 alone also adds the volume share
                ' row, and any other type adds neither. For type 5 both rows appear, with heat
                ' recovery first.
                Select Case .WLA_Anlagentyp
                    Case 4, 5
                        enableBedingung = 3
                        Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Grad_Waermerueckgewinnung)
                        Einheit_Eingabe = ""
                        Wert_Eingabe = ""
                        ' Two decimals with culture-dependent separators: a stored 0.8 prints as
                        ' 0.80, or 0,80 under a German culture.
                        Standard_Eingabe = FormatNumber(.n_exch_mth, 2)
                        Ursprung_Eingabe = ""
                        Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))
                End Select
                Select Case .WLA_Anlagentyp
                    Case 5
                        enableBedingung = 3
                        Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Anteil_Gesamtvolumen)
                        ' The unit is the literal percent sign and the value is rounded to a whole
                        ' number; for example, 62.4 prints as 62.
                        Einheit_Eingabe = "%"
                        Wert_Eingabe = ""
                        Standard_Eingabe = FormatNumber(.Anteil_Gesamtvolumen, 0)
                        Ursprung_Eingabe = ""
                        Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))
                End Select

                ' Reference system heading, placed after the type-dependent rows so it follows
                ' them whatever the type.
                enableBedingung = DLL_Aktivierung.Aktivierung.immer
                Name_Bezeichnung_Eingabe = MySprache(My.Settings.Beschriftung_Referenzanlage)
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                Standard_Eingabe = ""
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' Code 5 row whose only text, in the Standard column, is the translated reference
                ' description from the settings.
                enableBedingung = 5
                Name_Bezeichnung_Eingabe = ""
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                Standard_Eingabe = MySprache(My.Settings.Beschriftung_Referenzgebaeude_Lueftung_18599)
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

                ' Closing row with code 10 and all texts empty; it is the last input row of the
                ' entry.
                enableBedingung = 10
                Name_Bezeichnung_Eingabe = ""
                Einheit_Eingabe = ""
                Wert_Eingabe = ""
                Standard_Eingabe = ""
                Ursprung_Eingabe = ""
                Druck_18599_WB(0).LueftungList(Count - 1).LueftungEingaben.Add(New Class_Druck_Eingaben(Name_Bezeichnung_Eingabe, enableBedingung, Einheit_Eingabe, Wert_Eingabe, Standard_Eingabe, Ursprung_Eingabe))

            End With
        Catch ex As Exception
            ' Errors are shown and swallowed as in the caller. The caller then still calls the
            ' results builder, because that call does not depend on this method succeeding.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region
#Region "Lüftung Ergebnis"
    ''' <summary>
    ''' Appends the result rows to the last LueftungList entry. These are two caption rows, then
    ''' final and primary energy from the general residential results. When a ventilation system
    ''' number is set, an auxiliary energy caption follows with its final and primary energy from
    ''' the ventilation zone results, and two closing rows end the list. Each data row holds the
    ''' annual value followed by the twelve monthly values.
    ''' </summary>
    Private Sub Liste_Lueftung_Ergebnisse_18599_WB_anmelden(ByVal Zone As Integer)
        Try
            ' Decimal places for FormatNumber. The value starts at 0 for all energy rows and is
            ' raised to 1 only after the auxiliary block, which affects the two closing rows
            ' alone.
            Dim Nachkommastellen As Integer = 0
            ' Same rule as for the inputs: rows go to the entry at Count - 1, which must already
            ' exist.
            Dim Count As Integer = Druck_18599_WB(0).LueftungList.Count
            Dim enableBedingung As Integer = Nothing
            Dim Name_Bezeichnung_Ergebnis As String = ""
            Dim Einheit_Ergebnis As String = ""
            ' Holds the annual and monthly values of the current row. Nullnummer(0) is the
            ' starting value, and data rows replace it with a result before formatting.
            Dim Ergebnisse_Rechts_Zone As Class_Structure.VarErgebnisse = Nullnummer(0)
            enableBedingung = DLL_Aktivierung.Aktivierung.keine
            Name_Bezeichnung_Ergebnis = MySprache(My.Settings.Beschriftung_Lueftung)
            Einheit_Ergebnis = ""
            Ergebnisse_Rechts_Zone = Nullnummer(0)
            ' Caption row: instead of numbers, the thirteen value columns receive the literal
            ' labels Jahr and the abbreviated German month names, so the same row type serves as
            ' the column heading.
            Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            enableBedingung = DLL_Aktivierung.Aktivierung.immer
            Name_Bezeichnung_Ergebnis = "Gesamtergebnisse - [kWh]"
            Einheit_Ergebnis = ""
            Ergebnisse_Rechts_Zone = Nullnummer(0)
            ' Second caption row with the fixed label Gesamtergebnisse - [kWh] and the same column
            ' labels.
            Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

            enableBedingung = 5
            Name_Bezeichnung_Ergebnis = MySprache(My.Settings.Beschriftung_Endenergie)
            ' The Einheit argument carries the symbol name Q_v_f for this row.
            Einheit_Ergebnis = "Q_v_f"
            ' Final energy comes from Q_v_f_HW of the general residential results. With zero
            ' decimals an annual value of 1234.6 prints as 1235, plus any group separator of the
            ' current culture.
            Ergebnisse_Rechts_Zone = VB_Allgemein.Wohnbau_18599.Q_v_f_HW
            Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis,
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Jahr, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Januar, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Februar, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Maerz, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.April, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Mai, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Juni, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Juli, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.August, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.September, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Oktober, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.November, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Dezember, Nachkommastellen)))

            enableBedingung = 5
            Name_Bezeichnung_Ergebnis = MySprache(My.Settings.Beschriftung_Primaerenergie)
            Einheit_Ergebnis = "Q_v_p"
            ' Primary energy is read from Q_v_p and formatted the same way, with zero decimals for
            ' the year and each month.
            Ergebnisse_Rechts_Zone = VB_Allgemein.Wohnbau_18599.Q_v_p
            Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis,
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Jahr, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Januar, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Februar, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Maerz, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.April, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Mai, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Juni, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Juli, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.August, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.September, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Oktober, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.November, Nachkommastellen),
                                                                                           FormatNumber(Ergebnisse_Rechts_Zone.Dezember, Nachkommastellen)))
            ' Repeats the check from Liste_Lueftung_anmelden. On that path it is always true, so
            ' the auxiliary block runs whenever this method is called from there.
            If VB_Wohnbau_18599.Wohnungslueftung_Nr > 0 Then
                ' The ventilation zone results are addressed with index 1 (0 + 1), the same index
                ' the caller passes as its argument.
                With Modul_Variablen.VB_Zonen_Ergebnisse_Wohnungslueftung(0 + 1)
                    enableBedingung = DLL_Aktivierung.Aktivierung.immer
                    Name_Bezeichnung_Ergebnis = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                    Einheit_Ergebnis = ""
                    Ergebnisse_Rechts_Zone = Nullnummer(0)
                    ' Auxiliary energy caption row with the same Jahr and month labels.
                    Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis, "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
                    enableBedingung = 5
                    Name_Bezeichnung_Ergebnis = MySprache(My.Settings.Beschriftung_Endenergie)
                    Einheit_Ergebnis = "Q_rv_f_aux"
                    ' Takes the Normal variant of the auxiliary final energy results from the
                    ' zone.
                    Ergebnisse_Rechts_Zone = .Q_rv_f_HW_aux_Normal
                    Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis,
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Jahr, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Januar, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Februar, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Maerz, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.April, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Mai, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Juni, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Juli, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.August, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.September, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Oktober, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.November, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Dezember, Nachkommastellen)))
                    enableBedingung = 5
                    Name_Bezeichnung_Ergebnis = MySprache(My.Settings.Beschriftung_Primaerenergie)
                    Einheit_Ergebnis = "Q_rv_p_aux"
                    ' Auxiliary primary energy, also the Normal variant, formatted with zero
                    ' decimals.
                    Ergebnisse_Rechts_Zone = .Q_rv_p_aux_Normal
                    Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis,
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Jahr, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Januar, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Februar, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Maerz, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.April, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Mai, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Juni, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Juli, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.August, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.September, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Oktober, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.November, Nachkommastellen),
                                                                                               FormatNumber(Ergebnisse_Rechts_Zone.Dezember, Nachkommastellen)))
                End With
                ' Raised after the auxiliary rows are built, so it never changes them. Only the
                ' two closing rows below then print with one decimal, for example 12.34 as 12.3.
                ' When the check above fails, the closing rows keep zero decimals.
                Nachkommastellen = 1
            End If

            ' Closing row with code 20. Its values come from Nullnummer(0), formatted with the
            ' current value of Nachkommastellen.
            enableBedingung = 20
            Name_Bezeichnung_Ergebnis = ""
            Einheit_Ergebnis = ""
            Ergebnisse_Rechts_Zone = Nullnummer(0)
            Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis,
FormatNumber(Ergebnisse_Rechts_Zone.Jahr, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Januar, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Februar, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Maerz, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.April, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Mai, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Juni, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Juli, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.August, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.September, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Oktober, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.November, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Dezember, Nachkommastellen)))

            ' Second closing row with code 21, built exactly like the code 20 row; these two rows
            ' are the last result rows of the entry.
            enableBedingung = 21
            Name_Bezeichnung_Ergebnis = ""
            Einheit_Ergebnis = ""
            Ergebnisse_Rechts_Zone = Nullnummer(0)
            Druck_18599_WB(0).LueftungList(Count - 1).LueftungErgebnisse.Add(New Class_Druck_Ergebnisse_Zone(Name_Bezeichnung_Ergebnis, enableBedingung, Einheit_Ergebnis,
FormatNumber(Ergebnisse_Rechts_Zone.Jahr, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Januar, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Februar, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Maerz, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.April, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Mai, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Juni, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Juli, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.August, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.September, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Oktober, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.November, Nachkommastellen),
FormatNumber(Ergebnisse_Rechts_Zone.Dezember, Nachkommastellen)))

        Catch ex As Exception
            ' The exception is shown and swallowed, and result rows added before the error remain
            ' in the entry.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region
#End Region
End Class
