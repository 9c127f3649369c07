' Fills the in-memory component arrays while a saved project is read back. Each routine takes one
' stored value as text, together with its running number, layer number, subtype and component
' number, and writes it into one field of one element of a module-level array for walls, floor
' slabs, ceilings, roofs, basement parts or Abseite parts. Only subtype "00" is handled. Any other
' subtype, or a running number with no Case, leaves the element untouched, so the order of records
' does not matter. A running number means the same field in all six routines, and each array must
' already be large enough before its records arrive.
Imports System.Math
Imports System.Windows.Forms
Imports System.Data.OleDb
Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Wall reader. BauteilNr is a Single used as an array index, so it is implicitly converted to
    ''' Integer with round-half-to-even: 2.0 and 2.5 both address element 2. An index outside the
    ''' array bounds throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Wand(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_BT_Wand(BauteilNr)
            ' Any subtype other than "00" falls through without a Case Else, so the record is
            ' silently skipped.
            Select Case UnterTyp
                Case "00"
                    ' LaufendeNr is a Single matched against whole-number cases. A value of 3.0
                    ' selects field 3, while 3.5 matches nothing and is dropped.
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        ' CBool accepts "True" or "False", and numeric text where zero gives False
                        ' and any other number gives True. Any other text throws
                        ' InvalidCastException.
                        Case 2 : .Aktiv = CBool(Wert)
                        ' Area, U-value and slope are parsed through XML_Laden_Single, while the
                        ' code-like fields below use CSng, which parses with the current culture.
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .UWert = XML_Laden_Single(Wert)
                        Case 5 : .Neigung = XML_Laden_Single(Wert)
                        ' CSng throws InvalidCastException on empty or non-numeric text, which
                        ' ends the handling of this record with an exception.
                        Case 6 : .Nutzungsart = CSng(Wert)
                        Case 7 : .Himmelsrichtung = CSng(Wert)
                        Case 8 : .Opak = CSng(Wert)
                        Case 9 : .Opak_Material = CSng(Wert)
                        Case 10 : .Zone_Bauteillage = CSng(Wert)
                        Case 11 : .Zone1 = CSng(Wert)
                        Case 12 : .Zone2 = CSng(Wert)
                        Case 13 : .Bauteilaufbauten = CSng(Wert)
                        Case 14 : .Bemerkung = Wert
                        Case 15 : .Flaeche_Formel = Wert
                        Case 16 : .Berechnung_Fensterflaechenanteil = CBool(Wert)
                        Case 17 : .Wintergarten = CSng(Wert)
                        ' Numbers 18 and 19 have no Case for walls. Bauteilverfahren goes through
                        ' CInt, which rounds half to even, so 2.5 would become 2 and 3.5 would
                        ' become 4.
                        Case 20 : .Bauteilverfahren = CInt(Wert)

                    End Select
            End Select
        End With
    End Sub



    ''' <summary>
    ''' Floor slab reader. It shares fields 1 to 17 and 20 with walls, and adds a correction area
    ''' (18), correction switch and U-value (21, 22), slab area and perimeter (23 to 26) and two
    ''' thermal resistance values (30, 31).
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Sohle(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_BT_Sohle(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = CBool(Wert)
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .UWert = XML_Laden_Single(Wert)
                        Case 5 : .Neigung = XML_Laden_Single(Wert)
                        Case 6 : .Nutzungsart = CSng(Wert)
                        Case 7 : .Himmelsrichtung = CSng(Wert)
                        Case 8 : .Opak = CSng(Wert)
                        Case 9 : .Opak_Material = CSng(Wert)
                        Case 10 : .Zone_Bauteillage = CSng(Wert)
                        Case 11 : .Zone1 = CSng(Wert)
                        Case 12 : .Zone2 = CSng(Wert)
                        Case 13 : .Bauteilaufbauten = CSng(Wert)
                        Case 14 : .Bemerkung = Wert
                        Case 15 : .Flaeche_Formel = Wert
                        Case 16 : .Berechnung_Fensterflaechenanteil = CBool(Wert)
                        Case 17 : .Wintergarten = CSng(Wert)
                        ' For slabs, number 18 holds the correction area. Number 19 has no Case
                        ' here either.
                        Case 18 : .Korrekturflaeche = XML_Laden_Single(Wert)

                        Case 20 : .Bauteilverfahren = CInt(Wert)
                        Case 21 : .Korrekturwerte_anwenden = CBool(Wert)
                        Case 22 : .Korrektur_UWert = XML_Laden_Single(Wert)
                        ' Slab area and perimeter each come as a value and its formula text under
                        ' separate numbers (23/24 and 25/26). Both are taken from the file as
                        ' stored, and nothing is recomputed here.
                        Case 23 : .Bodenplattenmass_Flaeche = XML_Laden_Single(Wert)
                        Case 24 : .Bodenplattenmass_Flaeche_Formel = Wert

                        Case 25 : .Bodenplattenmass_Umfang = XML_Laden_Single(Wert)
                        Case 26 : .Bodenplattenmass_Umfang_Formel = Wert

                        ' Both resistance fields go through CInt, so any fractional part in the
                        ' stored text is rounded to a whole number.
                        Case 30 : .Waermedurchlasswiderstand_Randdaemmung = CInt(Wert)
                        Case 31 : .Waermedurchlasswiderstand_erdberuehrter_Waende = CInt(Wert)

                    End Select
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Ceiling reader. It handles only the common fields 1 to 16 and 20, so numbers 17, 18 and 21
    ''' onward are ignored for ceilings.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Decke(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        With VB_BT_Decke(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = CBool(Wert)
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .UWert = XML_Laden_Single(Wert)
                        Case 5 : .Neigung = XML_Laden_Single(Wert)
                        Case 6 : .Nutzungsart = CSng(Wert)
                        Case 7 : .Himmelsrichtung = CSng(Wert)
                        Case 8 : .Opak = CSng(Wert)
                        Case 9 : .Opak_Material = CSng(Wert)
                        Case 10 : .Zone_Bauteillage = CSng(Wert)
                        Case 11 : .Zone1 = CSng(Wert)
                        Case 12 : .Zone2 = CSng(Wert)
                        Case 13 : .Bauteilaufbauten = CSng(Wert)
                        Case 14 : .Bemerkung = Wert
                        Case 15 : .Flaeche_Formel = Wert
                        Case 16 : .Berechnung_Fensterflaechenanteil = CBool(Wert)

                        Case 20 : .Bauteilverfahren = CInt(Wert)

                    End Select
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Roof reader, with the same field layout as ceilings: 1 to 16 and 20.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Dach(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        With VB_BT_Dach(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = CBool(Wert)
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .UWert = XML_Laden_Single(Wert)
                        Case 5 : .Neigung = XML_Laden_Single(Wert)
                        Case 6 : .Nutzungsart = CSng(Wert)
                        Case 7 : .Himmelsrichtung = CSng(Wert)
                        Case 8 : .Opak = CSng(Wert)
                        Case 9 : .Opak_Material = CSng(Wert)
                        Case 10 : .Zone_Bauteillage = CSng(Wert)
                        Case 11 : .Zone1 = CSng(Wert)
                        Case 12 : .Zone2 = CSng(Wert)
                        Case 13 : .Bauteilaufbauten = CSng(Wert)
                        Case 14 : .Bemerkung = Wert
                        Case 15 : .Flaeche_Formel = Wert
                        Case 16 : .Berechnung_Fensterflaechenanteil = CBool(Wert)

                        Case 20 : .Bauteilverfahren = CInt(Wert)

                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Basement reader. It has the common block 1 to 16 and 20, plus the slab-style fields 23 to 26
    ''' and 30 to 31. It has no Case for 17, 18, 21 or 22.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Keller(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_BT_Keller(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = CBool(Wert)
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .UWert = XML_Laden_Single(Wert)
                        Case 5 : .Neigung = XML_Laden_Single(Wert)
                        Case 6 : .Nutzungsart = CSng(Wert)
                        Case 7 : .Himmelsrichtung = CSng(Wert)
                        Case 8 : .Opak = CSng(Wert)
                        Case 9 : .Opak_Material = CSng(Wert)
                        Case 10 : .Zone_Bauteillage = CSng(Wert)
                        Case 11 : .Zone1 = CSng(Wert)
                        Case 12 : .Zone2 = CSng(Wert)
                        Case 13 : .Bauteilaufbauten = CSng(Wert)
                        Case 14 : .Bemerkung = Wert
                        Case 15 : .Flaeche_Formel = Wert
                        Case 16 : .Berechnung_Fensterflaechenanteil = CBool(Wert)


                        Case 20 : .Bauteilverfahren = CInt(Wert)

                        ' The numbers here match those used for floor slabs, so the same record
                        ' numbering serves both component kinds.
                        Case 23 : .Bodenplattenmass_Flaeche = XML_Laden_Single(Wert)
                        Case 24 : .Bodenplattenmass_Flaeche_Formel = Wert

                        Case 25 : .Bodenplattenmass_Umfang = XML_Laden_Single(Wert)
                        Case 26 : .Bodenplattenmass_Umfang_Formel = Wert

                        Case 30 : .Waermedurchlasswiderstand_Randdaemmung = CInt(Wert)
                        Case 31 : .Waermedurchlasswiderstand_erdberuehrter_Waende = CInt(Wert)

                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Abseite reader, with the same layout as ceilings and roofs: 1 to 16 and 20.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Abseite(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        With VB_BT_Abseite(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = CBool(Wert)
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .UWert = XML_Laden_Single(Wert)
                        Case 5 : .Neigung = XML_Laden_Single(Wert)
                        Case 6 : .Nutzungsart = CSng(Wert)
                        Case 7 : .Himmelsrichtung = CSng(Wert)
                        Case 8 : .Opak = CSng(Wert)
                        Case 9 : .Opak_Material = CSng(Wert)
                        Case 10 : .Zone_Bauteillage = CSng(Wert)
                        Case 11 : .Zone1 = CSng(Wert)
                        Case 12 : .Zone2 = CSng(Wert)
                        Case 13 : .Bauteilaufbauten = CSng(Wert)
                        Case 14 : .Bemerkung = Wert
                        Case 15 : .Flaeche_Formel = Wert
                        Case 16 : .Berechnung_Fensterflaechenanteil = CBool(Wert)

                        ' This is the last handled number for Abseite. Anything above it, like any
                        ' gap below it, is skipped without error.
                        Case 20 : .Bauteilverfahren = CInt(Wert)

                    End Select
            End Select
        End With
    End Sub


End Module
