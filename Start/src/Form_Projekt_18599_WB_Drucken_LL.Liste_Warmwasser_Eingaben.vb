' Adds the printable domestic hot water inputs of one zone record to the print data: it reads
' VB_Zonen_Eingaben_Warmwasser(Zone, Nummer) and appends Class_Druck_Eingaben rows to the
' WarmwasserEingaben list of the last entry in Druck_18599_WB(0).WarmwasserList. The rows come in
' a fixed order of sections: transfer, distribution, storage, solar, generator and reference. Each
' section opens with a heading row, and selection codes in the record decide which detail rows it
' gets. Stored codes become text through Drucken_LL_Strings functions, and most labels come from
' MySprache applied to settings. The caller must add the target list entry first, because rows
' always go to the last one, and any exception is caught and shown in a message box.
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zone and Nummer index the two-dimensional record array VB_Zonen_Eingaben_Warmwasser. The
    ''' method returns nothing; its whole result is the rows appended to the shared structure
    ''' Druck_18599_WB(0). Calling it twice for the same list entry appends the same rows twice,
    ''' because nothing here checks for existing rows.
    ''' </summary>
    Private Sub Liste_Warmwasser_Eingaben_18599_WB_anmelden(Zone As Integer, Nummer As Integer)

        ' The Try covers every Add below. An exception at any step stops the remaining rows for
        ' this entry, but rows already appended are not removed.
        Try

            ' Listindex is read once, before any row is added, and every Add below writes to
            ' element Listindex - 1, the last entry of WarmwasserList. The caller must therefore
            ' have appended the entry for this zone first. With an empty list the index is -1, so
            ' the first Add throws and the Catch reports it.
            Dim Listindex As Integer = Druck_18599_WB(0).WarmwasserList.Count()
            Dim Spalte As Integer = 0
            ' Only indices 0 to 4 are passed to Class_Druck_Eingaben. Wert(0) holds the label and,
            ' in detail rows, Wert(3) holds the displayed value, while Wert(1), Wert(2) and
            ' Wert(4) stay empty in every row this method builds.
            Dim Wert(5) As String
            Wert(0) = ""
            Wert(1) = ""
            Wert(2) = ""
            Wert(3) = ""
            Wert(4) = ""

            ' Every dotted member below reads the record chosen by Zone and Nummer. The indices
            ' are not checked here, so an out-of-range pair throws when the With expression is
            ' evaluated and ends in the Catch before any row is added.
            With VB_Zonen_Eingaben_Warmwasser(Zone, Nummer)

                'Überschrift 


                Spalte = 0
                ' Each row resets all five values before its Add, so no text from the previous row
                ' can carry over into the next one.
                Wert(0) = ""
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                ' This first row has Spalte 0 and only empty values, and it is added before any
                ' section for every record.
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))


                ' Heading rows use Spalte 1 and carry only a label in Wert(0). The detail rows
                ' under them use Spalte 3 and add the value in Wert(3).
                Spalte = 1
                Wert(0) = MySprache(My.Settings.Beschriftung_Uebergabe)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                Spalte = 3
                Wert(0) = MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf)
                Wert(1) = ""
                Wert(2) = ""
                ' Drucken_LL_Strings turns the stored code into display text. The transfer section
                ' has exactly this one detail row, whatever the code.
                Wert(3) = Drucken_LL_Strings.String_Warmwasser_Korrektur_Waermebedarf(.Uebergabe_Korrektur_Waermebedarf)
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                Spalte = 1
                Wert(0) = MySprache(My.Settings.Beschriftung_Verteilung)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                ' These texts are written literally here instead of going through MySprache. The
                ' mapping is not in numeric order: code 0 prints I, code 2 prints II and code 1
                ' prints III. Any other code matches no Case and adds no type row.
                Select Case .Verteilung_Art_Berechnung
                    Case 0

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Art_Verteilung)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = "I Steigstrangtyp"
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Case 2
                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Art_Verteilung)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = "II Ebenentyp"
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                    Case 1
                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Art_Verteilung)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = "III Dezentrale Versorgung"
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                End Select

                ' The same code is tested again to choose the detail rows: codes 0 and 2 share the
                ' central branch and code 1 takes the decentral branch. For example, code 2 with
                ' circulation code 1 adds the group row, one circulation row and the four pipe
                ' rows, seven rows in all counting the type row above. A code outside 0 to 2 adds
                ' no rows in either Select.
                Select Case .Verteilung_Art_Berechnung
                    Case 0, 2

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Gruppe)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Gruppe_Zentral(.Verteilung_Gruppe_Berechnung)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        ' A pump row follows only under circulation code 0. Codes 1 and 2 each add
                        ' just a circulation row with their own label, and any other code adds
                        ' neither row.
                        Select Case .Verteilung_Zirkulation
                            Case 0
                                Spalte = 3
                                Wert(0) = MySprache(My.Settings.Beschriftung_Zirkulation)
                                Wert(1) = ""
                                Wert(2) = ""
                                Wert(3) = MySprache(My.Settings.Beschriftung_Verteilung_Zirkulation_1)
                                Wert(4) = ""
                                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                                Spalte = 3
                                Wert(0) = MySprache(My.Settings.Beschriftung_Zirkulationspumpe)
                                Wert(1) = ""
                                Wert(2) = ""
                                Wert(3) = Drucken_LL_Strings.String_Warmwasser_Zirkulationspumpe(.Verteilung_Zirkulationspumpe)
                                Wert(4) = ""
                                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                            Case 1
                                Spalte = 3
                                Wert(0) = MySprache(My.Settings.Beschriftung_Zirkulation)
                                Wert(1) = ""
                                Wert(2) = ""
                                Wert(3) = MySprache(My.Settings.Beschriftung_Verteilung_Zirkulation_2)
                                Wert(4) = ""
                                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                            Case 2
                                Spalte = 3
                                Wert(0) = MySprache(My.Settings.Beschriftung_Zirkulation)
                                Wert(1) = ""
                                Wert(2) = ""
                                Wert(3) = MySprache(My.Settings.Beschriftung_Verteilung_Zirkulation_3)
                                Wert(4) = ""
                                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                        End Select

                        ' The four rows from here to the end of the branch follow the circulation
                        ' Select whatever its result, so they appear for distribution codes 0 and
                        ' 2 alike.
                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Verteilleitungen)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Verteilleitungen_Typ(.Verteilleitungen_Typ)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Strangleitungen)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Strangleitungen_Typ(.Strangleitungen_Typ)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Stichleitungen)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Stichleitungen_Typ(.Stichleitungen_Typ)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Leitungsverlegung)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Leitungsverlegung(.Leitungsverlegung)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                    ' The decentral branch prints only two rows. Its group text comes from
                    ' String_Warmwasser_Gruppe_Dezentral applied to Verteilung_Dezentral_Typ, not
                    ' from Verteilung_Gruppe_Berechnung.
                    Case 1

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Gruppe)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Gruppe_Dezentral(.Verteilung_Dezentral_Typ)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        ' This row uses the same label and conversion as in the central branch, so
                        ' the stub-line type is printed for all three distribution codes.
                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Stichleitungen)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Stichleitungen_Typ(.Stichleitungen_Typ)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                End Select


                ' The storage heading is always added. The If that follows chooses between the
                ' detailed storage rows and a single row stating that there is no storage.
                Spalte = 1
                Wert(0) = MySprache(My.Settings.Beschriftung_Speicherung)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                'Speicher vorhanden

                If .Speicher_vorhanden Then

                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Speicher_Typ)
                    Wert(1) = ""
                    Wert(2) = ""
                    ' The type text depends on two fields, Speicher_Typ and
                    ' Speicher_Elektrospeichertyp, and both are passed to the conversion. The type
                    ' code alone drives the Select below.
                    Wert(3) = Drucken_LL_Strings.String_Warmwasser_Speicher_Typ(.Speicher_Typ, .Speicher_Elektrospeichertyp)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Speicher_Zone)
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = Drucken_LL_Strings.String_Warmwasser_Speicher_Zone(.Speicher_Zone)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    ' Each storage type prints its own construction-year field through its own
                    ' conversion. Type 0 uses Speicher_Baujahr_1, type 2 uses Speicher_Baujahr_2
                    ' plus a placement row, and type 3 uses Speicher_Baujahr_3.
                    Select Case .Speicher_Typ
                        Case 0

                            Spalte = 3
                            Wert(0) = MySprache(My.Settings.Beschriftung_Baujahr)
                            Wert(1) = ""
                            Wert(2) = ""
                            Wert(3) = Drucken_LL_Strings.String_Warmwasser_Indirekt_beheizter_Speicher_Baujahr(.Speicher_Baujahr_1)
                            Wert(4) = ""
                            Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        ' Visual Basic Case blocks do not fall through. This empty Case therefore
                        ' means type 1 adds no rows here and does not reach the rows under Case 2.
                        Case 1
                        Case 2
                            Spalte = 3
                            Wert(0) = MySprache(My.Settings.Beschriftung_Baujahr)
                            Wert(1) = ""
                            Wert(2) = ""
                            Wert(3) = Drucken_LL_Strings.String_Warmwasser_Elektrisch_beheizter_Speicher_Baujahr(.Speicher_Baujahr_2)
                            Wert(4) = ""
                            Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                            Spalte = 3
                            Wert(0) = MySprache(My.Settings.Beschriftung_Aufstellung_Speicher)
                            Wert(1) = ""
                            Wert(2) = ""
                            Wert(3) = Drucken_LL_Strings.String_Warmwasser_Speicher_Aufstellung(.Speicher_Aufstellung)
                            Wert(4) = ""
                            Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Case 3
                            Spalte = 3
                            Wert(0) = MySprache(My.Settings.Beschriftung_Baujahr)
                            Wert(1) = ""
                            Wert(2) = ""
                            Wert(3) = Drucken_LL_Strings.String_Warmwasser_Gasbeheizter_Speicher_Baujahr(.Speicher_Baujahr_3)
                            Wert(4) = ""
                            Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                    End Select

                    ' This row is added after the type Select for every storage type, including
                    ' type 1 and codes that match no Case.
                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Speicher_selber_Raum)
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = Drucken_LL_Strings.String_Warmwasser_Ja_Nein(.Speicher_selber_Raum)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))
                Else
                    ' Without storage the whole section shrinks to this one row, with the no label
                    ' as its value, and none of the storage fields are read.
                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Speicher_vorhanden)
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = MySprache(My.Settings.Beschriftung_Nein)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                End If

                Spalte = 1
                Wert(0) = MySprache(My.Settings.Beschriftung_Solaranlage)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))


                ' The solar section follows the same pattern as storage. A present solar system
                ' adds five detail rows; otherwise a single row with the no label is added.
                If .Solaranlage_vorhanden Then

                    Spalte = 3
                    ' This label is a literal string and is not passed through MySprache, unlike
                    ' most labels in this method.
                    Wert(0) = "Anlagenart"
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = Drucken_LL_Strings.String_Warmwasser_Solar_Anlagenart(.Solar_Anlagenart)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Solar_Kollektortyp)
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = Drucken_LL_Strings.String_Warmwasser_Solar_Kollektortyp(.Solar_Kollektortyp)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Baujahr)
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = Drucken_LL_Strings.String_Warmwasser_Solar_Baujahr(.Solar_Baujahr)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Neigung)
                    Wert(1) = ""
                    Wert(2) = ""
                    ' FormatNumber with zero decimal places rounds the angle and formats it with
                    ' the current regional settings before the degree sign is appended. For
                    ' example, a slope of 30.4 prints as "30 °".
                    Wert(3) = FormatNumber(.Solar_Neigung, 0).ToString & " °"
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Ausrichtung)
                    Wert(1) = ""
                    Wert(2) = ""
                    ' Orientation uses the same zero-decimal formatting, so 182.7 prints as "183
                    ' °". The angle is not range-checked or normalised here.
                    Wert(3) = FormatNumber(.Solar_Ausrichtung, 0).ToString & " °"
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                Else
                    Spalte = 3
                    Wert(0) = MySprache(My.Settings.Beschriftung_Solaranlage_vorhanden)
                    Wert(1) = ""
                    Wert(2) = ""
                    Wert(3) = MySprache(My.Settings.Beschriftung_Nein)
                    Wert(4) = ""
                    Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                End If

                ' The generator heading and the type and energy carrier rows are added for every
                ' record, before any type-specific rows.
                Spalte = 1
                Wert(0) = MySprache(My.Settings.Beschriftung_Erzeuger)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                Spalte = 3
                Wert(0) = MySprache(My.Settings.Beschriftung_Erzeugertyp)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Typ(.Erzeuger_Typ)
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))


                Spalte = 3
                Wert(0) = MySprache(My.Settings.Beschriftung_Energietraeger)
                Wert(1) = ""
                Wert(2) = ""
                ' The energy carrier code is converted with CInt and used directly as an index
                ' into VB_Konstante.Primaerenergiefaktor, and that element's Name becomes the
                ' printed value. An index outside the array throws, and the method ends in the
                ' Catch without the rest of the generator section or the reference section.
                Wert(3) = VB_Konstante.Primaerenergiefaktor(CInt(.Erzeuger_Energietraeger)).Name
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                ' Ranges of the generator type code pick the extra rows: 1 to 49 add three rows,
                ' 60 and 61 add one zone row, 100 to 124 add four district-heating rows, and 125
                ' to 149 add one heat-pump row. Codes 0, 50 to 59, 62 to 99, codes above 149 and
                ' negative codes match nothing and add no extra rows. For example, type 130 adds
                ' only the operating-mode row after the energy carrier row.
                Select Case .Erzeuger_Typ

                    Case 1 To 49

                        Spalte = 3
                        ' Several labels in this Select, including this one, are literal German
                        ' strings rather than MySprache lookups, so they do not change with the
                        ' selected language.
                        Wert(0) = "Gleicher Erzeuger wie Heizung"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Gleicher_Erzeuger_Heizung(.Gleicher_Erzeuger_Heizung)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Erzeuger_Zone)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Zone(.Erzeuger_Zone)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = "Elektrisch betriebene Kesselregelung"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Ja_Nein(.Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    ' Types 60 and 61 share only the zone row with the 1 to 49 range. The
                    ' same-generator and boiler-control rows are not printed for them.
                    Case 60, 61

                        Spalte = 3
                        Wert(0) = MySprache(My.Settings.Beschriftung_Erzeuger_Zone)
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Zone(.Erzeuger_Zone)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    ' Each of these four rows reads its own Erzeuger_Fernwaerme field. The order
                    ' of the Adds is the order in which the rows appear in the list.
                    Case 100 To 124

                        Spalte = 3
                        Wert(0) = "Art der Fernwärme-Hausstation"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Fernwaerme_Art_Hausstation(.Erzeuger_Fernwaerme_Art_Hausstation)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = "Dämmklasse nach DIN EN 12828"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Fernwaerme_Daemmklasse(.Erzeuger_Fernwaerme_Daemmklasse)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = "Aufstellung Hausübergabestation"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Fernwaerme_Hausstation_Aufstellung(.Erzeuger_Fernwaerme_Hausstation_Aufstellung)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                        Spalte = 3
                        Wert(0) = "Vorlauftemperaturregelung"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_Fernwaerme_Vorlauftemperaturregelung(.Erzeuger_Fernwaerme_Vorlauftemperaturregelung)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                    Case 125 To 149

                        Spalte = 3
                        Wert(0) = "Betriebsmodus Wärmepumpe"
                        Wert(1) = ""
                        Wert(2) = ""
                        Wert(3) = Drucken_LL_Strings.String_Warmwasser_Erzeuger_WP_Betriebsmodus(.Erzeuger_WP_Betriebsmodus)
                        Wert(4) = ""
                        Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                End Select

                ' The reference section closes every record. It has a heading, then a Spalte 5 row
                ' whose only text is a localized label in Wert(3), then the final row.
                Spalte = 1
                Wert(0) = MySprache(My.Settings.Beschriftung_Referenzanlage)
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                Spalte = 5
                Wert(0) = ""
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = MySprache(My.Settings.Beschriftung_Referenzgebaeude_Warmwasser_18599)
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

                ' The last row has Spalte 10 and only empty values, matching the empty Spalte 0
                ' row that opened the record. It is appended only when no step above threw.
                Spalte = 10
                Wert(0) = ""
                Wert(1) = ""
                Wert(2) = ""
                Wert(3) = ""
                Wert(4) = ""
                Druck_18599_WB(0).WarmwasserList(Listindex - 1).WarmwasserEingaben.Add(New Class_Druck_Eingaben(Wert(0), Spalte, Wert(1), Wert(2), Wert(3), Wert(4)))

            End With

        Catch ex As Exception
            ' Any exception is shown to the user with its message and stack trace joined directly,
            ' and the method then returns normally. The caller is not told, and the entry keeps
            ' whatever rows were added before the failure, so it may lack its closing Spalte 10
            ' row.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub
End Class
