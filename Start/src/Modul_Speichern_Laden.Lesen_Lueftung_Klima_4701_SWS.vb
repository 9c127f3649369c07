' Loads saved data records for the ventilation, air-conditioning and summer heat protection parts
' of a residential building into the program's in-memory model, one value per call. Each routine
' receives a value as text, a running number naming the field, a subtype code naming the
' sub-record and a component number naming which entry to fill. Nested Select Case blocks pick the
' target field, and the text is converted to that field's type. Every case writes a different
' field, so the records for one component can arrive in any order, and a repeated key overwrites
' the earlier value. Keys that match no case change nothing.
Imports Start.Modul_Allgemein
Imports System.Xml.XPath
Imports DLL_Structure

Partial Module Modul_Speichern_Laden


#Region "Laden"


    'eingelesene Datensätze bearbeiten
#Region "Datensatz bearbeiten"

#Region "4701"

#Region "Lueftung"
    ''' <summary>
    ''' Fills one field of the ventilation entry chosen by BauteilNr. Numeric fields go through
    ''' XML_Laden_Single, yes/no flags through CBool, and the two names are stored as given. CBool
    ''' accepts "True" or "False", or a number where any nonzero value gives True. Any other text
    ''' throws InvalidCastException, so a malformed flag ends the call without setting that field.
    ''' </summary>
    Private Sub Datensatz_Lesen_Lueftung_4701(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' BauteilNr is a Single but serves as the array index, so it is converted to an Integer. A
        ' whole number such as 3 selects Lueftung(3), and an index outside the array bounds raises
        ' an exception before any field is written.
        With VB_Allgemein.Wohnbau.Lueftung(BauteilNr)

            ' The subtype is compared as text, so only the exact string "00" matches. Variants
            ' such as "0" or " 00" and every other subtype leave the entry untouched.
            Select Case UnterTyp
                Case "00"
                    ' LaufendeNr is compared numerically with the integer case labels. A value of
                    ' 2.0 therefore matches Case 2, while a fractional value such as 2.5 matches
                    ' nothing and is ignored. The numbering has gaps: 19 to 29 and anything above
                    ' 61 have no case and leave the entry unchanged.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            .q_l_Anteil = XML_Laden_Single(Wert)
                        Case 3
                            .q_l_verfahren = XML_Laden_Single(Wert)
                        Case 4
                            .q_l_Abluftanlage = CBool(Wert)
                        Case 5
                            .q_l_WRG = CBool(Wert)
                        Case 6
                            .q_l_WP = CBool(Wert)
                        Case 7
                            .q_l_HR = CBool(Wert)
                        Case 8
                            .q_l_Anlagenluftwechsel = XML_Laden_Single(Wert)
                        Case 9
                            .q_l_Waermebereitstellungsgrad = XML_Laden_Single(Wert)
                        Case 10
                            .q_l_Versorgung = XML_Laden_Single(Wert)
                        Case 11
                            .q_l_Ventilator = XML_Laden_Single(Wert)
                        Case 12
                            .q_l_Auslegungstemperatur = XML_Laden_Single(Wert)
                        Case 13
                            .q_l_Waermeverlust = XML_Laden_Single(Wert)
                        Case 14
                            .q_l_Anordnung = XML_Laden_Single(Wert)
                        Case 15
                            .q_l_Regelung = XML_Laden_Single(Wert)
                        Case 16
                            .q_l_WP_Typ = XML_Laden_Single(Wert)
                        Case 17
                            .q_L_g_Energietraeger_WP = XML_Laden_Single(Wert)
                        Case 18
                            .q_L_g_Energietraeger_HR = XML_Laden_Single(Wert)

                        ' Numbers 30 to 32 and 33 to 35 each form a triple in the order WRG, WP,
                        ' HR, first for the q_L_g values and then for the e_L_g values. Numbers 36
                        ' and 37 continue the energy-carrier values for WP and HR only.
                        Case 30
                            .q_L_g_Hersteller_WRG = XML_Laden_Single(Wert)
                        Case 31
                            .q_L_g_Hersteller_WP = XML_Laden_Single(Wert)
                        Case 32
                            .q_L_g_Hersteller_HR = XML_Laden_Single(Wert)

                        Case 33
                            .e_L_g_Hersteller_WRG = XML_Laden_Single(Wert)
                        Case 34
                            .e_L_g_Hersteller_WP = XML_Laden_Single(Wert)
                        Case 35
                            .e_L_g_Hersteller_HR = XML_Laden_Single(Wert)

                        Case 36
                            .q_L_g_Hersteller_Energietraeger_WP = XML_Laden_Single(Wert)
                        Case 37
                            .q_L_g_Hersteller_Energietraeger_HR = XML_Laden_Single(Wert)

                        Case 38
                            .q_L_d_Hersteller = XML_Laden_Single(Wert)
                        Case 39
                            .q_L_ce_Hersteller = XML_Laden_Single(Wert)
                        Case 40
                            .q_h_n_Hersteller = XML_Laden_Single(Wert)

                        ' Numbers 41 to 45 repeat the layout of 30 to 32 and 38 to 39 for the _HE
                        ' variants, in the same WRG, WP, HR order, so the two groups must be kept
                        ' aligned when fields are added.
                        Case 41
                            .q_L_g_Hersteller_HE_WRG = XML_Laden_Single(Wert)
                        Case 42
                            .q_L_g_Hersteller_HE_WP = XML_Laden_Single(Wert)
                        Case 43
                            .q_L_g_Hersteller_HE_HR = XML_Laden_Single(Wert)

                        Case 44
                            .q_L_d_Hersteller_HE = XML_Laden_Single(Wert)
                        Case 45
                            .q_L_ce_Hersteller_HE = XML_Laden_Single(Wert)

                        ' Numbers 46 to 48 are converted like the other numeric settings, and no
                        ' range check is applied at this point.
                        Case 46
                            .fG_Hersteller = XML_Laden_Single(Wert)
                        Case 47
                            .nA_Hersteller = XML_Laden_Single(Wert)
                        Case 48
                            .FGT_Hersteller = XML_Laden_Single(Wert)

                        ' The detailed values from 49 onward are separate fields from
                        ' q_l_Anlagenluftwechsel and q_l_Waermebereitstellungsgrad at numbers 8
                        ' and 9, so loading one does not change the other.
                        Case 49
                            .q_l_Anlagenluftwechsel_Detailliert = XML_Laden_Single(Wert)
                        Case 50
                            .q_l_Waermebereitstellungsgrad_Detailliert = XML_Laden_Single(Wert)

                        ' In the detail block, boolean switches (51, 56, 57, 60) sit alongside
                        ' numeric settings and are read through CBool. A switch and its matching
                        ' value are independent records and may arrive in either order.
                        Case 51
                            .q_l_Detail_Frostbetrieb_beruecksichtigt = CBool(Wert)
                        Case 52
                            .q_l_Detail_Schutz_Einfrieren = XML_Laden_Single(Wert)
                        Case 53
                            .q_l_Detail_Grenz_Temperatur = XML_Laden_Single(Wert)
                        Case 54
                            .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator = XML_Laden_Single(Wert)
                        Case 55
                            .q_l_Detail_Volumenbezogene_Ventilatorleistung = XML_Laden_Single(Wert)
                        Case 56
                            .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = CBool(Wert)
                        Case 57
                            .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt = CBool(Wert)
                        Case 58
                            .q_l_Detail_Leistungsbedarf_Regelung = XML_Laden_Single(Wert)
                        Case 59

                        Case 60
                            .q_l_Detail_Grenz_Temperatur_Check = CBool(Wert)
                        Case 61
                            ' The detail name at 61 is kept as raw text, like Bezeichnung at 1, so
                            ' no conversion can fail for it.
                            .q_l_Detail_Bezeichnung = Wert
                    End Select

            End Select

        End With

    End Sub
#End Region

#Region "Klima"
    ''' <summary>
    ''' Uses the same scheme as the ventilation loader for the air-conditioning entry chosen by
    ''' BauteilNr. Only subtype "00" with numbers 1 to 3 is recognised, and anything else leaves the
    ''' entry unchanged.
    ''' </summary>
    Private Sub Datensatz_Lesen_klima_4701(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Allgemein.Wohnbau.Klima(BauteilNr)

            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' Klimaanlage_Art is read as a number through XML_Laden_Single, so the
                            ' kind of system is held as a numeric code rather than as text.
                            .Klimaanlage_Art = XML_Laden_Single(Wert)
                        Case 3
                            .Gekuehlte_Nutzflaeche = XML_Laden_Single(Wert)
                    End Select

            End Select

        End With

    End Sub
#End Region

#Region "Sommerlicher Wärmeschutz"
    ''' <summary>
    ''' Loads the summer heat protection data, where BauteilNr decides the level. A value of 0
    ''' addresses the overall settings, a positive number addresses that room, and a negative number
    ''' matches neither branch, so the call does nothing. Within a room the subtype picks the
    ''' sub-record: "F0" to "F4" are windows 0 to 4, "B0" to "B9" are building components 0 to 9,
    ''' and "00" is the room itself. For example, UnterTyp "F3" with LaufendeNr 5 stores the
    ''' converted value in Raum(BauteilNr).Fenster(3).g_Wert.
    ''' </summary>
    Private Sub Datensatz_Lesen_Sommerlicher_Waermeschutz(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)


        ' Component number 0 is reserved for the settings of the whole calculation. Room data
        ' therefore starts at index 1, and this routine never writes Raum(0).
        If BauteilNr = 0 Then
            With VB_Sommerlicher_Waermeschutz
                Select Case UnterTyp
                    Case "00"
                        Select Case LaufendeNr
                            Case 1
                                .Aktiv = CBool(Wert)
                            Case 2
                                ' Klimaregion is converted with CSng, which parses with the
                                ' current culture's number format, while other numeric values in
                                ' this module go through XML_Laden_Single. A whole-number region
                                ' such as 2 converts the same either way.
                                .Klimaregion = CSng(Wert)

                        End Select

                End Select

            End With

        End If


        If BauteilNr > 0 Then

            'massen + verschattungsdaten
            With VB_Sommerlicher_Waermeschutz.Raum(BauteilNr)

                ' Each window or component subtype maps to a fixed array slot. The loader can
                ' therefore fill at most five windows and ten components per room, and a subtype
                ' such as "F5" or "B10" has no case and is dropped.
                Select Case UnterTyp
                    ' Window fields 1 to 10 use the same order in every F block: flag, name, area,
                    ' area formula, g value, orientation, tilt, sun shading, glazing and user
                    ' independence. A change to one block has to be repeated in the other four to
                    ' keep the slots consistent.
                    Case "F0"
                        Select Case LaufendeNr
                            Case 1
                                .Fenster(0).Aktiv = CBool(Wert)
                            Case 2
                                .Fenster(0).Bezeichnung = Wert
                            Case 3
                                .Fenster(0).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                ' Formel_Flaeche keeps the formula text exactly as saved, while
                                ' the area value arrives separately at number 3. The two are not
                                ' checked against each other here.
                                .Fenster(0).Formel_Flaeche = Wert
                            Case 5
                                .Fenster(0).g_Wert = XML_Laden_Single(Wert)
                            Case 6
                                .Fenster(0).Himmelsrichtung = XML_Laden_Single(Wert)
                            Case 7
                                .Fenster(0).Neigung = XML_Laden_Single(Wert)

                            Case 8
                                .Fenster(0).Sonnenschutz = XML_Laden_Single(Wert)
                            Case 9
                                ' Verglasung is read with CInt rather than XML_Laden_Single, so
                                ' the text must be numeric or the call throws. A fractional value
                                ' is rounded to the nearest integer with halves going to the even
                                ' neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
                                .Fenster(0).Verglasung = CInt(Wert)
                            Case 10
                                .Fenster(0).Nutzerunabhaengig = CBool(Wert)
                        End Select

                    Case "F1"
                        Select Case LaufendeNr
                            Case 1
                                .Fenster(1).Aktiv = CBool(Wert)
                            Case 2
                                .Fenster(1).Bezeichnung = Wert
                            Case 3
                                .Fenster(1).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Fenster(1).Formel_Flaeche = Wert
                            Case 5
                                .Fenster(1).g_Wert = XML_Laden_Single(Wert)
                            Case 6
                                .Fenster(1).Himmelsrichtung = XML_Laden_Single(Wert)
                            Case 7
                                .Fenster(1).Neigung = XML_Laden_Single(Wert)

                            Case 8
                                .Fenster(1).Sonnenschutz = XML_Laden_Single(Wert)
                            Case 9
                                .Fenster(1).Verglasung = CInt(Wert)
                            Case 10
                                .Fenster(1).Nutzerunabhaengig = CBool(Wert)
                        End Select

                    Case "F2"
                        Select Case LaufendeNr
                            Case 1
                                .Fenster(2).Aktiv = CBool(Wert)
                            Case 2
                                .Fenster(2).Bezeichnung = Wert
                            Case 3
                                .Fenster(2).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Fenster(2).Formel_Flaeche = Wert
                            Case 5
                                .Fenster(2).g_Wert = XML_Laden_Single(Wert)
                            Case 6
                                .Fenster(2).Himmelsrichtung = XML_Laden_Single(Wert)
                            Case 7
                                .Fenster(2).Neigung = XML_Laden_Single(Wert)

                            Case 8
                                .Fenster(2).Sonnenschutz = XML_Laden_Single(Wert)
                            Case 9
                                .Fenster(2).Verglasung = CInt(Wert)
                            Case 10
                                .Fenster(2).Nutzerunabhaengig = CBool(Wert)
                        End Select

                    Case "F3"
                        Select Case LaufendeNr
                            Case 1
                                .Fenster(3).Aktiv = CBool(Wert)
                            Case 2
                                .Fenster(3).Bezeichnung = Wert
                            Case 3
                                .Fenster(3).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Fenster(3).Formel_Flaeche = Wert
                            Case 5
                                .Fenster(3).g_Wert = XML_Laden_Single(Wert)
                            Case 6
                                .Fenster(3).Himmelsrichtung = XML_Laden_Single(Wert)
                            Case 7
                                .Fenster(3).Neigung = XML_Laden_Single(Wert)

                            Case 8
                                .Fenster(3).Sonnenschutz = XML_Laden_Single(Wert)
                            Case 9
                                .Fenster(3).Verglasung = CInt(Wert)
                            Case 10
                                .Fenster(3).Nutzerunabhaengig = CBool(Wert)
                        End Select

                    Case "F4"
                        Select Case LaufendeNr
                            Case 1
                                .Fenster(4).Aktiv = CBool(Wert)
                            Case 2
                                .Fenster(4).Bezeichnung = Wert
                            Case 3
                                .Fenster(4).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Fenster(4).Formel_Flaeche = Wert
                            Case 5
                                .Fenster(4).g_Wert = XML_Laden_Single(Wert)
                            Case 6
                                .Fenster(4).Himmelsrichtung = XML_Laden_Single(Wert)
                            Case 7
                                .Fenster(4).Neigung = XML_Laden_Single(Wert)

                            Case 8
                                .Fenster(4).Sonnenschutz = XML_Laden_Single(Wert)
                            Case 9
                                .Fenster(4).Verglasung = CInt(Wert)
                            Case 10
                                .Fenster(4).Nutzerunabhaengig = CBool(Wert)
                        End Select

                    ' Component blocks carry only four fields: flag, name, area and Cwirk, with
                    ' Cwirk read through XML_Laden_Single. Numbers above 4 are ignored.
                    Case "B0"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(0).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(0).Bezeichnung = Wert
                            Case 3
                                .Bauteil(0).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(0).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B1"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(1).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(1).Bezeichnung = Wert
                            Case 3
                                .Bauteil(1).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(1).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B2"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(2).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(2).Bezeichnung = Wert
                            Case 3
                                .Bauteil(2).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(2).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B3"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(3).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(3).Bezeichnung = Wert
                            Case 3
                                .Bauteil(3).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(3).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B4"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(4).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(4).Bezeichnung = Wert
                            Case 3
                                .Bauteil(4).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(4).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B5"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(5).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(5).Bezeichnung = Wert
                            Case 3
                                .Bauteil(5).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(5).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B6"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(6).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(6).Bezeichnung = Wert
                            Case 3
                                .Bauteil(6).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(6).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B7"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(7).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(7).Bezeichnung = Wert
                            Case 3
                                .Bauteil(7).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(7).Cwirk = XML_Laden_Single(Wert)

                        End Select


                    Case "B8"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(8).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(8).Bezeichnung = Wert
                            Case 3
                                .Bauteil(8).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(8).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    Case "B9"
                        Select Case LaufendeNr
                            Case 1
                                .Bauteil(9).Aktiv = CBool(Wert)
                            Case 2
                                .Bauteil(9).Bezeichnung = Wert
                            Case 3
                                .Bauteil(9).Flaeche = XML_Laden_Single(Wert)
                            Case 4
                                .Bauteil(9).Cwirk = XML_Laden_Single(Wert)

                        End Select

                    ' Subtype "00" holds the room's own data. The areas at 5, 7 and 9 each have a
                    ' matching formula string at 6, 8 and 10, and those strings are stored
                    ' unconverted.
                    Case "00"
                        Select Case LaufendeNr
                            Case 1
                                .Bezeichnung = Wert
                            Case 2
                                .Aktiv = CBool(Wert)
                            Case 3
                                .Bemerkung = Wert
                            Case 4
                                .Nachtlueftung = CBool(Wert)
                            Case 5
                                .Grundflaeche = XML_Laden_Single(Wert)
                            Case 6
                                .Formel_Grundflaeche = Wert
                            Case 7
                                .Aussenwandflaeche = XML_Laden_Single(Wert)
                            Case 8
                                .Formel_Aussenwandflaeche = Wert
                            Case 9
                                .Boden_Deckenflaeche = XML_Laden_Single(Wert)
                            Case 10
                                .Formel_Boden_Deckenflaeche = Wert
                            Case 11
                                .Sonnenschutzverglasung = CBool(Wert)
                            Case 12
                                ' Bauart_Typ and Bauart_Typ_Auswahl are separate numeric fields
                                ' loaded independently, and this routine does not derive one from
                                ' the other.
                                .Bauart_Typ = XML_Laden_Single(Wert)
                            Case 13
                                .Bauart_Typ_Auswahl = XML_Laden_Single(Wert)
                            Case 14
                                ' Nachtlueftung_Typ_Auswahl uses CInt, while the related selection
                                ' at number 13 uses XML_Laden_Single, so the same rounding and
                                ' exception rules as for Verglasung apply here.
                                .Nachtlueftung_Typ_Auswahl = CInt(Wert)
                            Case 15
                                .Passive_Kuehlung_Aktiv = CBool(Wert)
                        End Select

                End Select

            End With


        End If


    End Sub
#End Region

#End Region

#End Region

#End Region


End Module
