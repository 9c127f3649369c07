Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Applies one saved entry to heating component BauteilNr. Each call sets at most one property
    ''' and leaves all others as they were. Only UnterTyp "00" is read; any other subtype changes
    ''' nothing. Conversion errors from CBool or CInt on malformed text are not caught here
    ''' and reach the caller.
    ''' </summary>
    Private Sub Datensatz_Lesen_Heizung(ByVal Wert As String,
                                        ByVal LaufendeNr As Single,
                                        ByVal SchichtNr As Single,
                                        ByVal UnterTyp As String,
                                        ByVal BauteilNr As Single)

        ' BauteilNr is a Single used as an index, so it is rounded to an integer first (2.5
        ' becomes 2, 3.5 becomes 4). A number outside the array bounds throws.
        With VB_Heizung(BauteilNr)
            ' The With expression indexes VB_Heizung before UnterTyp is checked, so an
            ' out-of-range BauteilNr throws even for a record whose subtype would otherwise be
            ' ignored.
            Select Case UnterTyp

                Case "00"
                    ' LaufendeNr is compared as a number, so 7.0 matches Case 7, while a
                    ' fractional value such as 7.5 matches nothing and is skipped.
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        ' CBool accepts "True" or "False" and numeric text, where any non-zero
                        ' number gives True. Other text throws an InvalidCastException.
                        Case 2 : .Aktiv = CBool(Wert)

                        ' Records 3 to 5 are presence flags, while Uebergabe_Typ in record 6 is a
                        ' number read through XML_Laden_Single.
                        Case 3 : .Verteilung_vorhanden = CBool(Wert)
                        Case 4 : .Speicher_vorhanden = CBool(Wert)
                        Case 5 : .Solaranlage_vorhanden = CBool(Wert)
                        Case 6 : .Uebergabe_Typ = XML_Laden_Single(Wert)

                        ' Records 7 to 50 form five blocks whose field names end in _1 to _5:
                        ' block 1 is 7 to 12, block 2 is 13 to 21, block 3 is 22 to 29, block 4 is
                        ' 31 to 36 and block 5 is 37 to 50.
                        Case 7 : .Heizkreisanordnung_1 = XML_Laden_Single(Wert)
                        Case 8 : .Regelung_Art_1 = XML_Laden_Single(Wert)
                        ' Blocks 1 to 4 each end with the same four fields, Anzahl_Antriebe,
                        ' Antriebe_Art, Anzahl_Ventilatoren and Anzahl_Pumpen. They sit at 9 to 12
                        ' here, then at 18 to 21, 26 to 29 and 33 to 36. Block 5 has none of them.
                        Case 9 : .Anzahl_Antriebe_1 = XML_Laden_Single(Wert)
                        Case 10 : .Antriebe_Art_1 = XML_Laden_Single(Wert)
                        Case 11 : .Anzahl_Ventilatoren_1 = XML_Laden_Single(Wert)
                        Case 12 : .Anzahl_Pumpen_1 = XML_Laden_Single(Wert)

                        ' Block 2 keeps separate control fields for water and electric systems in
                        ' records 15 and 16. Loading one leaves the other as it was.
                        Case 13 : .Waermetraegermedium_2 = XML_Laden_Single(Wert)
                        Case 14 : .Flaechenheizung_System_2 = XML_Laden_Single(Wert)
                        Case 15 : .Regelung_Art_Wasser_2 = XML_Laden_Single(Wert)
                        Case 16 : .Regelung_Art_Elektro_2 = XML_Laden_Single(Wert)
                        Case 17 : .Daemmung_Art_2 = XML_Laden_Single(Wert)
                        Case 18 : .Anzahl_Antriebe_2 = XML_Laden_Single(Wert)
                        Case 19 : .Antriebe_Art_2 = XML_Laden_Single(Wert)
                        Case 20 : .Anzahl_Ventilatoren_2 = XML_Laden_Single(Wert)
                        Case 21 : .Anzahl_Pumpen_2 = XML_Laden_Single(Wert)

                        Case 22 : .Heizkreisanordnung_3 = XML_Laden_Single(Wert)
                        Case 23 : .Elektroheizung_Art_3 = XML_Laden_Single(Wert)
                        Case 24 : .Regelung_Art_Direktheizung_3 = XML_Laden_Single(Wert)
                        Case 25 : .Regelung_Art_Speicherheizung_3 = XML_Laden_Single(Wert)

                        Case 26 : .Anzahl_Antriebe_3 = XML_Laden_Single(Wert)
                        Case 27 : .Antriebe_Art_3 = XML_Laden_Single(Wert)
                        Case 28 : .Anzahl_Ventilatoren_3 = XML_Laden_Single(Wert)
                        Case 29 : .Anzahl_Pumpen_3 = XML_Laden_Single(Wert)

                        ' Reserved number. The branch does nothing, so a file that still carries
                        ' entry 30 loads without effect. Giving it a property again would change
                        ' how such files load.
                        Case 30 : ' frei Luftheizung_Heizkreisanzahl_4
                        Case 31 : .Luftheizung_Art_4 = XML_Laden_Single(Wert)
                        Case 32 : .Regelguete_4 = XML_Laden_Single(Wert)

                        Case 33 : .Anzahl_Antriebe_4 = XML_Laden_Single(Wert)
                        Case 34 : .Antriebe_Art_4 = XML_Laden_Single(Wert)
                        Case 35 : .Anzahl_Ventilatoren_4 = XML_Laden_Single(Wert)
                        Case 36 : .Anzahl_Pumpen_4 = XML_Laden_Single(Wert)

                        ' Block 5 is read with XML_Laden_Single throughout. Its later additions
                        ' are the CBool flag 129 and the values 130 to 132.
                        Case 37 : .Hallenheizung_Art_5 = XML_Laden_Single(Wert)
                        Case 38 : .Raumhoehe_5 = XML_Laden_Single(Wert)
                        Case 39 : .Hallenheizung_System_5 = XML_Laden_Single(Wert)
                        Case 40 : .Anordnung_Luftauslaesse_5 = XML_Laden_Single(Wert)
                        Case 41 : .Luftverteilung_Art_5 = XML_Laden_Single(Wert)
                        Case 42 : .indirektes_System_Art_5 = XML_Laden_Single(Wert)
                        Case 43 : .direktes_System_Art_5 = XML_Laden_Single(Wert)
                        Case 44 : .Anzahl_Geraete_5 = XML_Laden_Single(Wert)

                        Case 48 : .Waermestrahlers_Art_5 = XML_Laden_Single(Wert)
                        Case 49 : .Fussbodenheizung_Art_5 = XML_Laden_Single(Wert)
                        Case 50 : .Regelung_Art_5 = XML_Laden_Single(Wert)

                        ' Only blocks 1 to 3 have an intermittierende_Betriebsweise flag. Record
                        ' 68 holds a flag without suffix and record 105 its Art as an integer, and
                        ' these are separate fields.
                        Case 51 : .intermittierende_Betriebsweise_1 = CBool(Wert)
                        Case 52 : .intermittierende_Betriebsweise_2 = CBool(Wert)
                        Case 53 : .intermittierende_Betriebsweise_3 = CBool(Wert)
                        ' Record 54 stores Uebertemperatur only for block 1.
                        Case 54 : .Uebertemperatur_1 = XML_Laden_Single(Wert)

                        ' Records 60 to 65 describe the distribution network, all converted with
                        ' XML_Laden_Single. Verteilleitungen_Zone follows much later, at 83.
                        Case 60 : .Netzform = XML_Laden_Single(Wert)
                        Case 61 : .Verteilleitungen = XML_Laden_Single(Wert)
                        Case 62 : .Strangleitungen = XML_Laden_Single(Wert)
                        Case 63 : .Anbindeleitungen = XML_Laden_Single(Wert)
                        Case 64 : .Auslegung_Heizungspumpe = XML_Laden_Single(Wert)
                        Case 65 : .Pumpenregelung = XML_Laden_Single(Wert)

                        Case 66 : .Ueberstromventiele_vorhanden = CBool(Wert)
                        Case 68 : .intermittierende_Betriebsweise = CBool(Wert)
                        Case 69 : .Wasserinhalt_kleiner_150 = CBool(Wert)
                        Case 70 : .Speicher_selber_Raum = CBool(Wert)
                        Case 72 : .Uebergabe_vorhanden = CBool(Wert)
                        ' Records 74 and 75 are stored as read. Nothing here checks that the flow
                        ' temperature exceeds the return temperature, or that either matches the
                        ' selection in record 73.
                        Case 73 : .Auswahl_Auslegungstemperaturen = XML_Laden_Single(Wert)

                        Case 74 : .Vorlauftemperatur = XML_Laden_Single(Wert)
                        Case 75 : .Ruecklauftemperatur = XML_Laden_Single(Wert)

                        Case 76 : .Pumpenmanagement = XML_Laden_Single(Wert)
                        Case 77 : .Speicher_Zone = XML_Laden_Single(Wert)

                        ' Generator records 79 to 85 are all read with XML_Laden_Single, while the
                        ' later district-heating records 117 and 118 use CInt, so the two groups
                        ' convert their text differently.
                        Case 79 : .Erzeuger_Typ = XML_Laden_Single(Wert)
                        Case 80 : .Erzeuger_Energietraeger = XML_Laden_Single(Wert)
                        Case 81 : .Erzeuger_Zone = XML_Laden_Single(Wert)
                        Case 82 : .Referenzanlage = XML_Laden_Single(Wert)
                        Case 83 : .Verteilleitungen_Zone = XML_Laden_Single(Wert)

                        Case 84 : .Erzeuger_Fernwaerme_Hausstation = XML_Laden_Single(Wert)
                        Case 85 : .Erzeuger_Fernwaerme_Daemmklasse = XML_Laden_Single(Wert)

                        ' Reserved number, matched and ignored like entry 30.
                        Case 86 ' frei Erzeuger_Zentralheizung_Nennleistung

                        Case 87 : .Geblaeseunterstuetzte_Feuerung = CBool(Wert)
                        ' CInt rounds half to even, so "2.5" gives 2 and "3.5" gives 4. Text
                        ' outside the Integer range throws an OverflowException.
                        Case 88 : .hydraulischer_Abgleich_Auswahl = CInt(Wert)
                        ' Heat pump records 89 to 99 use CInt except 97, which goes through
                        ' XML_Laden_Single, and 96, which is reserved. Further heat pump fields
                        ' are spread over 109, 133 to 134 and 138 to 140 plus 150.
                        Case 89 : .WP_Art_Beheizung = CInt(Wert)
                        Case 90 : .WP_Heizgrenztemperatur = CInt(Wert)
                        Case 91 : .WP_Baujahr = CInt(Wert)
                        Case 92 : .WP_Warmeverteilsystem = CInt(Wert)
                        Case 93 : .WP_Eigenschaften_Flaechenheizung = CInt(Wert)
                        Case 94 : .WP_Verlegeabstand = CInt(Wert)
                        Case 95 : .WP_Wassergehalt = CInt(Wert)
                        ' Reserved number, matched and ignored like entry 30.
                        Case 96 'frei WP_Regelung
                        Case 97 : .WP_Betriebsmodus = XML_Laden_Single(Wert)
                        Case 98 : .WP_Bivalenztemperatur = CInt(Wert)
                        Case 99 : .WP_Abschalttemperatur = CInt(Wert)
                        ' Entries 100 to 102 are reserved in the same way and change nothing.
                        Case 100
                        Case 101
                        Case 102
                        ' Records 103 to 108 mix CBool flags and CInt selections, so each record
                        ' must keep its own conversion.
                        Case 103 : .Waermemengenzaehler_vorhanden = CBool(Wert)
                        Case 104 : .Strangamaturen_vorhanden = CBool(Wert)
                        Case 105 : .intermittierende_Betriebsweise_Art = CInt(Wert)
                        Case 106 : .Speicher_Typ = CInt(Wert)
                        Case 107 : .Kesselregulierung = CBool(Wert)
                        Case 108 : .gleicher_Erzeuger_wie_Trinkwarmwasser = CInt(Wert)
                        Case 109 : .WP_EVU_Abschaltzeit = XML_Laden_Single(Wert)
                        ' Solar records 110 to 114 and 119 all use CInt. The solar presence flag
                        ' is record 5.
                        Case 110 : .Solar_Anlagengroesse = CInt(Wert)
                        Case 111 : .Solar_Neigung = CInt(Wert)
                        Case 112 : .Solar_Ausrichtung = CInt(Wert)
                        Case 113 : .Solar_Kollektortyp = CInt(Wert)
                        Case 114 : .Solar_Baujahr = CInt(Wert)

                        Case 115 : .Verteilung_Art_Berechnung = CInt(Wert)
                        Case 116 : .Verteilung_Gruppe_Berechnung = CInt(Wert)
                        Case 117 : .Erzeuger_Fernwaerme_Hausuebergabestation = CInt(Wert)
                        Case 118 : .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = CInt(Wert)
                        Case 119 : .Solar_Anlagenart = CInt(Wert)

                        ' Records 120 to 125 repeat three fields for blocks 1 and 2. Each block 2
                        ' record is its block 1 record plus 3, e.g. 122 and 125 are
                        ' erhoehte_Strahlung_1 and erhoehte_Strahlung_2.
                        Case 120 : .Einzelraumregelsystem_1 = CInt(Wert)
                        Case 121 : .Zertifizierte_Produkte_1 = CBool(Wert)
                        Case 122 : .erhoehte_Strahlung_1 = CBool(Wert)
                        Case 123 : .Einzelraumregelsystem_2 = CInt(Wert)
                        Case 124 : .Zertifizierte_Produkte_2 = CBool(Wert)
                        Case 125 : .erhoehte_Strahlung_2 = CBool(Wert)

                        ' Hydraulic balancing fields are split between 88 and 126 to 128, all read
                        ' with CInt.
                        Case 126 : .hydraulischer_Abgleich_Ein_Rohr_System = CInt(Wert)
                        Case 127 : .hydraulischer_Abgleich_Zwei_Rohr_System = CInt(Wert)
                        Case 128 : .hydraulischer_Anzahl_Heizkoerper = CInt(Wert)
                        ' Records 129 to 132 extend block 5 beyond its earlier range of 37 to 50.
                        Case 129 : .Zertifizierte_Produkte_5 = CBool(Wert)
                        Case 130 : .Hilfsenergie_System_5 = XML_Laden_Single(Wert)
                        Case 131 : .Hilfsenergie_Art_System_dezentral_5 = XML_Laden_Single(Wert)
                        Case 132 : .Hilfsenergie_Art_System_zentral_5 = XML_Laden_Single(Wert)
                        Case 133 : .WP_Heizleistung_Aktiv = CBool(Wert)
                        Case 134 : .WP_Heizleistung = XML_Laden_Single(Wert)
                        ' Zu_Abluft_vorhanden exists for blocks 1 and 2 (135 and 137), while
                        ' Induktionsgeraete_vorhanden exists only for block 1.
                        Case 135 : .Zu_Abluft_vorhanden_1 = CBool(Wert)
                        Case 136 : .Induktionsgeraete_vorhanden_1 = CBool(Wert)
                        Case 137 : .Zu_Abluft_vorhanden_2 = CBool(Wert)

                        Case 138 : .WP_Berechnungsart = CInt(Wert)
                        Case 139 : .WP_Regelung = CInt(Wert)
                        Case 140 : .WP_Baujahr_2026_Luft_Wasser = CInt(Wert)
                        ' Select Case runs only the first matching branch, so entry 150 always
                        ' sets this property. The Case 150 further down is never reached while
                        ' this one stays above it.
                        Case 150 : .WP_Baujahr_2026_alle_anderen = CInt(Wert)

                        ' EE2024 records form two groups, solar 141 to 144 and generator 145 to
                        ' 149, each starting with a CBool Aktiv flag. The generator share in 148
                        ' uses XML_Laden_Single; the group's other non-flag records use CInt.
                        Case 141 : .EE2024_Aktiv_Solaranlage = CBool(Wert)
                        Case 142 : .EE2024_Heizwaermeerzeuger_Solaranlage = CInt(Wert)
                        Case 143 : .EE2024_Energietraeger_Solaranlage = CInt(Wert)
                        Case 144 : .EE2024_Zuordnung_Solaranlage = CInt(Wert)

                        Case 145 : .EE2024_Aktiv_Waermeerzeuger = CBool(Wert)
                        Case 146 : .EE2024_Heizwaermeerzeuger_Waermeerzeuger = CInt(Wert)
                        Case 147 : .EE2024_Energietraeger_Waermeerzeuger = CInt(Wert)
                        Case 148 : .EE2024_Energietraeger_Anteil_Waermeerzeuger = XML_Laden_Single(Wert)
                        Case 149 : .EE2024_Zuordnung_Waermeerzeuger = CInt(Wert)

                        Case 150 'frei:
                        ' Records 151 to 159 have no Case. Record 161 keeps the EEI value as raw
                        ' text, so unlike the CBool flag in 160 it cannot fail to convert here.
                        Case 160 : .Energieeffizienzindex_Pumpe_EEI = CBool(Wert)
                        Case 161 : .Energieeffizienzindex_Pumpe_EEI_Wert = Wert
                        ' Numbers with no branch, such as 45 to 47, 55 to 59, 67, 71 and 78, are
                        ' skipped and leave the component unchanged.
                        Case Else

                    End Select


            End Select
        End With
    End Sub


End Module
