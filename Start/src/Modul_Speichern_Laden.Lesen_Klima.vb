' Restores one saved field of a room-cooling component from its stored text into the in-memory
' entry `VB_Klima(BauteilNr)`. The caller passes the raw text together with a subtype code and a
' running number, and the routine is called once per stored value. Only subtype "00" is handled,
' and the running number picks exactly one target field. Numbers 1 to 41 fill the detailed plant
' description, mostly through `XML_Laden_Single`, while numbers 50 to 79 fill the `WB_` fields
' using `CInt`, `XML_Laden_Single` or a direct assignment of the text. The entry at `BauteilNr`
' must already exist in `VB_Klima` before any record for it is read.
Imports C1.Win.C1FlexGrid
Imports DLL_6946
Partial Module Modul_Speichern_Laden

#Region "Klima"

    ''' <summary>
    ''' Writes a single field per call, so loading a whole component takes one call for each stored
    ''' record. An unknown subtype or running number leaves the entry unchanged without raising an
    ''' error. `LaufendeNr` is a `Single` compared against integer cases, so a value such as 3.5
    ''' matches no case. `BauteilNr` is also a `Single` used as the index, and Visual Basic rounds
    ''' it to the nearest even integer, so 2.5 selects entry 2.
    ''' </summary>
    Private Sub Datensatz_Lesen_Klima(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' The entry is looked up once here, and every assignment below writes to that same entry.
        With VB_Klima(BauteilNr)


            ' Subtype "00" is the room-cooling record, and any other subtype string falls through
            ' both `Select` blocks and is ignored.
            Select Case UnterTyp
                Case "00"
                    ''Raumkühlung
                    Select Case LaufendeNr

                        ' The description text is stored exactly as read, with no conversion.
                        Case 1
                            ' Bezeichnung
                            .Bezeichnung = Wert
                        ' Assigned straight from the text rather than through `XML_Laden_Single`,
                        ' so any conversion is the implicit one for the field's declared type.
                        Case 2
                            ' Aktiv
                            .Aktiv = Wert
                        ' From here to number 41, values are passed through `XML_Laden_Single`,
                        ' the shared reader for stored numbers, before being assigned.
                        Case 3
                            ' Referenzanlage
                            .Referenzanlage = XML_Laden_Single(Wert)
                        Case 4
                            ' Art des Kühlsystem
                            .Kuehlsystem_Art = XML_Laden_Single(Wert)


                        Case 5
                            ' Kälteerzeugung direkte Kühlung
                            .Kaeltemaschine_Art_Direkt = XML_Laden_Single(Wert)
                        Case 6
                            ' Kälteerzeugung indirekte Kühlung
                            .Kaeltemaschine_Art_Indirekt = XML_Laden_Single(Wert)

                        ' The shared transfer/distribution setting (7) and the transfer type (8)
                        ' sit between the direct/indirect pairs. Most of the numbers from 5 to 18
                        ' come in pairs, with the odd number for direct cooling and the even one
                        ' for indirect cooling.
                        Case 7
                            ' Übergabe- und Verteilungs- System Kälteerzeugung
                            .Uebergabe_Verteilung_Kaeltesystem = XML_Laden_Single(Wert)

                        Case 8
                            ' Übergabe art
                            .Uebergabe_Art = XML_Laden_Single(Wert)


                        Case 9
                            ' Teillastregelung direkte Kühlung
                            .Teillastregelung_Direkt = XML_Laden_Single(Wert)
                        Case 10
                            ' Teillastregelung indirekte Kühlung
                            .Teillastregelung_Indirekt = XML_Laden_Single(Wert)

                        Case 11
                            ' Kühlwassereintritt direkte Kühlung
                            .Kuehlwassereintritt_Direkt = XML_Laden_Single(Wert)
                        Case 12
                            ' Kühlwassereintritt indirekte Kühlung
                            .Kuehlwassereintritt_Indirekt = XML_Laden_Single(Wert)

                        Case 13
                            ' Kältemittel direkte Kühlung
                            .Kaeltemittel_Direkt = XML_Laden_Single(Wert)
                        Case 14
                            ' Kältemittel indirekte Kühlung
                            .Kaeltemittel_Indirekt = XML_Laden_Single(Wert)

                        Case 15
                            ' Kühlwasser Ein- Austritt direkte Kühlung
                            .Kuehlwasser_Ein_Austritt_Direkt = XML_Laden_Single(Wert)
                        Case 16
                            ' Kühlwasser Ein- Austritt indirekte Kühlung
                            .Kuehlwasser_Ein_Austritt_Indirekt = XML_Laden_Single(Wert)

                        Case 17
                            ' Kaltwasseraustrittstemperatur direkte Kühlung " Soll- Verteilt 
                            .Kaltwasseraustrittstemperatur_Direkt = XML_Laden_Single(Wert)
                        Case 18
                            ' Kaltwasseraustrittstemperatur indirekte Kühlung "Soll- Verteilt 
                            .Kaltwasseraustrittstemperatur_Indirekt = XML_Laden_Single(Wert)

                        ' Only the indirect variant has a heating-medium temperature, so there is
                        ' no direct counterpart.
                        Case 19
                            ' Heizmedientemperatur indirekte Kühlung
                            .Heizmedientemperatur_Indirekt = XML_Laden_Single(Wert)

                        Case 20
                            'Betriebsart der Pumpen 
                            .Betriebsart_Pumpen = XML_Laden_Single(Wert)

                        ' No statement follows, so a record with number 21 is accepted and
                        ' discarded. A `Case` in Visual Basic never falls through into the next
                        ' one, so the value does not reach `Betriebszeit_Pumpen`.
                        Case 21
                            'AC- Pumpen
                        Case 22
                            'Betriebszeit der AC- Pumpe
                            .Betriebszeit_Pumpen = XML_Laden_Single(Wert)

                        ' Number 23 is discarded in the same way as number 21.
                        Case 23
                            'DC- Pumpen
                        Case 24
                            ' Kreislauf direkte Kühlung
                            .Kreislauf_Direkt = XML_Laden_Single(Wert)
                        Case 25
                            ' Kreislauf indirekte Kühlung
                            .Kreislauf_Indirekt = XML_Laden_Single(Wert)

                        ' The year of construction is read as a numeric value through the same
                        ' reader as the other technical settings.
                        Case 26
                            ' Baujahr
                            .Baujahr = XML_Laden_Single(Wert)
                        Case 27
                            ' Erzeuger- Zone
                            .Erzeuger_Zone = XML_Laden_Single(Wert)

                        Case 28
                            'Adaption der Pumpen
                            .Adaption_Pumpen = XML_Laden_Single(Wert)

                        Case 29
                            'Hydraulischer Abgleich 
                            .Hydraulischer_Abgleich = XML_Laden_Single(Wert)

                        Case 30
                            'Überstromeinrichtung
                            .Ueberstromeinrichtung = XML_Laden_Single(Wert)

                        Case 31
                            'Hydraulische Entkopplung
                            .Hydraulische_Entkopplung = XML_Laden_Single(Wert)

                        Case 32
                            'Pumpe Neu oder Altbau 
                            .Pumpe_Neu_Altbau = XML_Laden_Single(Wert)

                        Case 33
                            'Druckverluste Erzeuger
                            .Druckverluste_Erzeuger = XML_Laden_Single(Wert)

                        Case 34
                            'Druckverluste Verbraucher
                            .Druckverluste_Verbraucher = XML_Laden_Single(Wert)

                        Case 35
                            'Druckverluste Übergabe 
                            .Druckverluste_Uebergabe = XML_Laden_Single(Wert)

                        Case 36
                            'Druckverluste Uebergabeart
                            .Druckverluste_Uebergabeart = XML_Laden_Single(Wert)

                        Case 37
                            'Druckverluste Kühlturm
                            .Druckverluste_Kuehlturm = XML_Laden_Single(Wert)

                        Case 38
                            'Druckverluste Ventile
                            .Druckverluste_Ventile = XML_Laden_Single(Wert)

                        Case 39
                            'Druckverluste Regelventile
                            .Druckverluste_Regelventile = XML_Laden_Single(Wert)

                        Case 40
                            'Temperaturspreizung des Kähltekreislaufes 
                            .Temperaturspreizung = XML_Laden_Single(Wert)

                        Case 41
                            'Kaeltetraeger
                            .Kaeltetraeger = XML_Laden_Single(Wert)

                        ' Numbers 42 to 49 have no case and are ignored. From 50 on, selection
                        ' codes go through `CInt`, which rounds halves to even (for example "2.5"
                        ' becomes 2 and "3.5" becomes 4). `CInt` parses using the current culture
                        ' and throws `InvalidCastException` on empty or non-numeric text.
                        Case 50
                            ' Art des Kühlsystem
                            .WB_Kuehlsystem_Art = CInt(Wert)
                        Case 51
                            ' Gebaeudetyp, Waermeschutz
                            .WB_Gebaeudetyp_Waermeschutz = CInt(Wert)
                        Case 52
                            ' Erzeuger- Zone
                            .WB_Erzeuger_Zone = CInt(Wert)
                        Case 53
                            ' Baujahr
                            .WB_Baujahr = CInt(Wert)
                        Case 54
                            ' Flags such as this one are assigned from the raw text, so they rely
                            ' on the field type's implicit conversion rather than `CInt`.
                            .WB_gesamte_Flaeche_kuehlen = Wert
                        Case 55
                            ' The cooled area is a measured quantity, so it goes through
                            ' `XML_Laden_Single` instead of `CInt` like the neighbouring selection
                            ' codes.
                            .WB_Gekuehlte_Flaeche = XML_Laden_Single(Wert)

                        Case 56
                            ' Uebergabe Art
                            .WB_Uebergabe_Art = CInt(Wert)
                        Case 57
                            ' Verteilungs Art
                            .WB_Verteilung_Art = CInt(Wert)

                        ' Numbers 58 and 59 describe the active cooling generator, while 60 covers
                        ' the passive one. Each is stored as an integer selection code.
                        Case 58
                            ' Kaeltemaschine Art
                            .WB_Kaeltemaschine_Art_Aktive_Kuehlung = CInt(Wert)
                        Case 59
                            ' Regelung
                            .WB_Regelung_Aktive_Kuehlung = CInt(Wert)
                        Case 60
                            ' Kaeltemaschine Art
                            .WB_Kaeltemaschine_Art_Passive_Kuehlung = CInt(Wert)
                        ' The rated cooling capacity is a measured value, so it is read through
                        ' `XML_Laden_Single` rather than `CInt`.
                        Case 61
                            ' Nennkaelteleistung
                            .WB_Nennkaelteleistung = XML_Laden_Single(Wert)

                        ' Numbers 62 to 66 describe distribution: the location is a code,
                        ' "vorhanden" flags are raw text, and power values are numeric. Each power
                        ' value follows its flag, so the file keeps the flag/value order.
                        Case 62
                            .WB_Lage_Verteilung = CInt(Wert)
                        Case 63
                            .WB_Verteilung_Pumpe_vorhanden = Wert
                        Case 64
                            .WB_Verteilung_Pumpenleistung = XML_Laden_Single(Wert)

                        Case 65
                            .WB_Verteilung_Ventilator_vorhanden = Wert
                        Case 66
                            .WB_Verteilung_Ventilatorleistung = XML_Laden_Single(Wert)


                        ' Numbers 67 to 71 form the active-generation group: a control-present
                        ' flag, control power in operation and in standby, then a pump flag and
                        ' its power.
                        Case 67
                            .WB_Erzeugung_Aktiv_Regelung_vorhanden = Wert
                        Case 68
                            .WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = XML_Laden_Single(Wert)
                        Case 69
                            .WB_Erzeugung_Aktiv_Regelung_Leistung_Standby = XML_Laden_Single(Wert)
                        Case 70
                            .WB_Erzeuger_Aktiv_Pumpe_vorhanden = Wert
                        Case 71
                            .WB_Erzeuger_Aktiv_Pumpenleistung = XML_Laden_Single(Wert)


                        ' Numbers 72 to 76 repeat the active layout for passive generation.
                        ' Numbers 77 to 79 add a ventilator flag, its power and the air-change
                        ' rate, which exist only for the passive case.
                        Case 72
                            .WB_Erzeugung_Passiv_Regelung_vorhanden = Wert
                        Case 73
                            .WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit = XML_Laden_Single(Wert)
                        Case 74
                            .WB_Erzeugung_Passiv_Regelung_Leistung_Standby = XML_Laden_Single(Wert)
                        Case 75
                            .WB_Erzeuger_Passiv_Pumpe_vorhanden = Wert
                        Case 76
                            .WB_Erzeuger_Passiv_Pumpenleistung = XML_Laden_Single(Wert)
                        Case 77
                            .WB_Erzeuger_Passiv_Ventilator_vorhanden = Wert
                        Case 78
                            .WB_Erzeuger_Passiv_Ventilatorleistung = XML_Laden_Single(Wert)
                        Case 79
                            ' Number 79 is the highest number read, and any larger number leaves
                            ' the entry unchanged.
                            .WB_Erzeuger_Passiv_Anlagenluftwechsel = XML_Laden_Single(Wert)

                    End Select


            End Select

        End With


    End Sub

#End Region

End Module
