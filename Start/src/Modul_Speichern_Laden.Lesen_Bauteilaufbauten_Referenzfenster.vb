' Takes one saved text value at a time and stores it in a construction entry of
' VB_Bauteilaufbauten or a reference window entry of VB_Referenzfenster, chosen by BauteilNr. The
' subtype code and the running number LaufendeNr pick the field. Subtype "00" holds the general
' properties, and "S1" to "S4" hand the value to Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau
' with layer area 1 to 4. Each call writes at most one field, so records can come in any order,
' but the array entries must already exist. Subtype or running numbers without a case are skipped
' and leave the entry unchanged.
Partial Module Modul_Speichern_Laden
    Private Sub Datensatz_Lesen_Bauteilaufbauten(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        ' BauteilNr is a Single used as the array index, so the entry must already be in range of
        ' VB_Bauteilaufbauten, or indexing throws.
        With VB_Bauteilaufbauten(BauteilNr)
            Select Case UnterTyp
                Case "00" ' Bauteilmerkmale
                    ' Running numbers outside 1 to 45 match no case and are ignored rather than
                    ' rejected, so such a record changes nothing.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' CBool converts the stored text, and text that is neither a boolean
                            ' word nor a number throws InvalidCastException, which ends the read
                            ' of this value.
                            .Aktiv = CBool(Wert)
                        Case 3
                            ' Most numeric fields go through XML_Laden_Single, but the type codes
                            ' at 4 and 23 use CSng directly, which parses with the current
                            ' culture.
                            .UWert = XML_Laden_Single(Wert)
                        Case 4
                            .Typ = CSng(Wert)
                        Case 5
                            .RSIWert = XML_Laden_Single(Wert)
                        Case 6
                            .RSEWert = XML_Laden_Single(Wert)
                        Case 7
                            ' Running numbers 7 to 9 fill Prozent(2) to Prozent(4), and no running
                            ' number here sets Prozent(1).
                            .Prozent(2) = XML_Laden_Single(Wert)
                        Case 8
                            .Prozent(3) = XML_Laden_Single(Wert)
                        Case 9
                            .Prozent(4) = XML_Laden_Single(Wert)
                        Case 10
                            .Bemerkung = Wert
                        Case 11
                            ' Numbers 11 to 20 and 24 to 29 fill Klima, and 30 to 45 fill
                            ' Klima_2010 in a different order: condensation values (Tau) first,
                            ' then evaporation values (Dunst), with the durations last in each
                            ' group.
                            .Klima.Dunst_Temp_Innen = XML_Laden_Single(Wert)
                        Case 12
                            .Klima.Dunst_Temp_Aussen = XML_Laden_Single(Wert)
                        Case 13
                            .Klima.Dunst_Feucht_Innen = XML_Laden_Single(Wert)
                        Case 14
                            .Klima.Dunst_Feucht_Aussen = XML_Laden_Single(Wert)
                        Case 15
                            .Klima.Dunst_Dauer = XML_Laden_Single(Wert)
                        Case 16
                            .Klima.Tau_Temp_Innen = XML_Laden_Single(Wert)
                        Case 17
                            .Klima.Tau_Temp_Aussen = XML_Laden_Single(Wert)
                        Case 18
                            .Klima.Tau_Feucht_Innen = XML_Laden_Single(Wert)
                        Case 19
                            .Klima.Tau_Feucht_Aussen = XML_Laden_Single(Wert)
                        Case 20
                            .Klima.Tau_Dauer = XML_Laden_Single(Wert)
                        Case 21
                            .Check_ohne_Glaserdiagram = CBool(Wert)
                        Case 22
                            .UWert_Zuschlag = XML_Laden_Single(Wert)
                        Case 23
                            .DIN_Norm_4108_3 = CSng(Wert)
                        Case 24
                            .Klima.Tau_Wasserdampfteildruck_Innen = XML_Laden_Single(Wert)
                        Case 25
                            .Klima.Tau_Wasserdampfteildruck_Aussen = XML_Laden_Single(Wert)
                        Case 26
                            .Klima.Dunst_Wasserdampfteildruck_Innen = XML_Laden_Single(Wert)
                        Case 27
                            .Klima.Dunst_Wasserdampfteildruck_Aussen = XML_Laden_Single(Wert)
                        Case 28
                            .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand = XML_Laden_Single(Wert)
                        Case 29
                            .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach = XML_Laden_Single(Wert)
                        Case 30
                            .Klima_2010.Tau_Temp_Innen = XML_Laden_Single(Wert)
                        Case 31
                            .Klima_2010.Tau_Temp_Aussen = XML_Laden_Single(Wert)
                        Case 32
                            .Klima_2010.Tau_Feucht_Innen = XML_Laden_Single(Wert)
                        Case 33
                            .Klima_2010.Tau_Feucht_Aussen = XML_Laden_Single(Wert)
                        Case 34
                            .Klima_2010.Tau_Wasserdampfteildruck_Innen = XML_Laden_Single(Wert)
                        Case 35
                            .Klima_2010.Tau_Wasserdampfteildruck_Aussen = XML_Laden_Single(Wert)
                        Case 36
                            .Klima_2010.Tau_Dauer = XML_Laden_Single(Wert)
                        Case 37
                            .Klima_2010.Dunst_Temp_Innen = XML_Laden_Single(Wert)
                        Case 38
                            .Klima_2010.Dunst_Temp_Aussen = XML_Laden_Single(Wert)
                        Case 39
                            .Klima_2010.Dunst_Feucht_Innen = XML_Laden_Single(Wert)
                        Case 40
                            .Klima_2010.Dunst_Feucht_Aussen = XML_Laden_Single(Wert)
                        Case 41
                            .Klima_2010.Dunst_Wasserdampfteildruck_Innen = XML_Laden_Single(Wert)
                        Case 42
                            .Klima_2010.Dunst_Wasserdampfteildruck_Aussen = XML_Laden_Single(Wert)
                        Case 43
                            .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand = XML_Laden_Single(Wert)
                        Case 44
                            .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach = XML_Laden_Single(Wert)
                        Case 45
                            .Klima_2010.Dunst_Dauer = XML_Laden_Single(Wert)
                    End Select
                ' Each layer subtype maps to its area number: "S3" with LaufendeNr 5 and SchichtNr
                ' 2 sets Schichtaufbau(3, 2).Dicke. Any other subtype matches no case and is
                ' ignored.
                Case "S1"   ' Bauteilschichtaufbau
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, 1, SchichtNr)
                Case "S2"   ' Bauteilschichtaufbau
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, 2, SchichtNr)
                Case "S3"   ' Bauteilschichtaufbau
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, 3, SchichtNr)
                Case "S4"   ' Bauteilschichtaufbau
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, 4, SchichtNr)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Stores one layer value of construction BauteilNr, in layer area Bereich (1 to 4) and layer
    ''' SchichtNr. LaufendeNr picks the field in the order Bauteilaufbau_Schreiben writes them.
    ''' </summary>
    Public Sub Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(ByVal Wert As String, ByVal BauteilNr As Single, ByVal LaufendeNr As Single, ByVal Bereich As Single, ByVal SchichtNr As Single)
        ' Both indexes are Singles used on the two-dimensional Schichtaufbau array, so area and
        ' layer must lie within its bounds, or indexing throws.
        With VB_Bauteilaufbauten(BauteilNr).Schichtaufbau(Bereich, SchichtNr)
            ' Running numbers outside 1 to 8 are ignored. Apart from Material, every field is
            ' converted with XML_Laden_Single.
            Select Case LaufendeNr
                Case 1 : .Material = Wert
                Case 2 : .Dichte = XML_Laden_Single(Wert)
                Case 3 : .Lambda = XML_Laden_Single(Wert)
                Case 4 : .CWirk = XML_Laden_Single(Wert)
                Case 5 : .Dicke = XML_Laden_Single(Wert)
                Case 6 : .Muster = XML_Laden_Single(Wert)
                Case 7 : .MueMin = XML_Laden_Single(Wert)
                Case 8 : .MueMax = XML_Laden_Single(Wert)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Uses the same record layout as constructions but for reference windows, and SchichtNr is not
    ''' used because windows have no layers.
    ''' </summary>
    Private Sub Datensatz_Lesen_Referenzfenster(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        With VB_Referenzfenster(BauteilNr)
            ' Only subtype "00" is handled, so layer subtypes sent here change nothing.
            Select Case UnterTyp
                Case "00" ' Fenstermerkmale
                    ' Running numbers 6 to 9 have no case, so those records are skipped. Bemerkung
                    ' still sits at 10, the same slot the construction reader uses.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            .Aktiv = CBool(Wert)
                        Case 3
                            .UWert = XML_Laden_Single(Wert)
                        Case 4
                            .GWert = XML_Laden_Single(Wert)
                        Case 5
                            .TD65 = XML_Laden_Single(Wert)
                        Case 10
                            .Bemerkung = Wert
                    End Select
            End Select
        End With
    End Sub

End Module
