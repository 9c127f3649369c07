Imports System.Math
Imports DLL_Structure.Class_Eingabedaten_all

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Stores one saved value, Wert, into the field of VB_Allgemein chosen by the pair UnterTyp and
    ''' LaufendeNr. Each group has its own numbering, so a number means nothing without its group.
    ''' For example, 100 is Rechtsstand_Grund under "00", Wesentliche_Energietraeger under "01",
    ''' Bruttovolumen_Formelberechnung under "02" and the tenth recommendation's Beschreibung under
    ''' "04". A pair that no case names is dropped without an error, and the field keeps whatever it
    ''' held before the call. Each call sets exactly one field and reads no other, so records may
    ''' arrive in any order. When the same pair comes twice, the later record overwrites the earlier
    ''' one. The case numbers are the keys stored in project files. Renumbering a case, or giving a
    ''' number to a different field, sends values already saved under that number into the new
    ''' field.
    ''' </summary>
    Private Sub Datensatz_Lesen_Allgemein(Wert As String, LaufendeNr As Single,
                                          SchichtNr As Single, UnterTyp As String,
                                          BauteilNr As Single)
        ' The With target is evaluated once, before either Select Case runs, and every member path
        ' below that starts with a dot is taken from it. Each record walks at most two chains of
        ' comparisons: one on the group code, then one on the number. There is no loop, so the
        ' work for one record does not grow with the number of records in the file.
        With VB_Allgemein
            ' Group codes are compared as text. They must be exactly two characters with the
            ' leading zero: "1" or " 01" matches no group, and the whole record is ignored.
            Select Case UnterTyp
                ' Group "00" holds identification, addresses and certificate texts. Numbers 0-23
                ' cover project and object data and 30-69 the contacts. Numbers 100-105 and
                ' 120-127 hold certificate settings. Numbers 24-29, 70-99, 106-119 and 128-998 are
                ' not read.
                Case "00"
                    ' LaufendeNr is a Single compared against whole numbers. A fractional value
                    ' such as 1.5 equals no case, so that record is ignored.
                    Select Case LaufendeNr

                        ' Single holds every whole number up to 16,777,216 exactly, so testing
                        ' LaufendeNr against labels such as 0, 23 or 999 is an exact equality with
                        ' no rounding. A value read as 23.0 lands on Registriernummer_drucken just
                        ' as 23 does.
                        Case 0
                            .Energieausweis.Registriernummer = Wert
                        Case 1
                            ' No case in group "00" goes through XML_Laden_Single. Every value
                            ' here reaches its field as the exact text of the record, the postal
                            ' code at 11 included. For a String target that keeps leading zeros
                            ' and any comma as they were saved.
                            .Projektadressen.Bezeichnung = Wert
                        Case 2
                            ' Numbers 2 and 9 write directly onto VB_Allgemein, not onto
                            ' Projektadressen or Energieausweis. The numbering therefore does not
                            ' follow the target member: 1, 3 and 4 go to Projektadressen, while 2,
                            ' between them, does not.
                            .Vorbemerkung = Wert
                        Case 3
                            .Projektadressen.Bauvorhaben = Wert
                        Case 4
                            .Projektadressen.Kurzbezeichnung = Wert
                        Case 5
                            .Projektadressen.Bearbeiter = Wert
                        Case 6
                            .Projektadressen.ProjektNr = Wert
                        Case 7
                            ' Datum_Erstellt at 7 and Datum_Bearbeitet at 8 are separate records.
                            ' This method does not derive one from the other or compare them, so a
                            ' file can restore an edit date older than the creation date without
                            ' any complaint here.
                            .Projektadressen.Datum_Erstellt = Wert
                        Case 8
                            .Projektadressen.Datum_Bearbeitet = Wert
                        Case 9
                            .Vorbemerkung_Ausdruck = Wert
                        Case 10
                            ' Street and house number are not neighbours: the street is at 10,
                            ' postal code 11 and town 12, but the house number comes only at 17.
                            ' Gemarkung, Flurstueck, Gebaeudeteil and Bemerkung sit between them.
                            .Projektadressen.Objekt_Strasse = Wert
                        Case 11
                            .Projektadressen.Objekt_PLZ = Wert
                        Case 12
                            .Projektadressen.Objekt_Ort = Wert
                        Case 13
                            .Projektadressen.Objekt_Gemarkung = Wert
                        Case 14
                            .Projektadressen.Objekt_Flurstueck = Wert
                        Case 15
                            .Projektadressen.Objekt_Gebaeudeteil = Wert
                        Case 16
                            .Projektadressen.Objekt_Bemerkung = Wert
                        Case 17
                            .Projektadressen.Objekt_Hausnummer = Wert
                        Case 18
                            ' Objekt_Bundesland at 18 and Objekt_Bundesland_Text at 19 are
                            ' restored independently. This method does not look one up from the
                            ' other, so a file holding only 18 leaves the text form as it was
                            ' before the call.
                            .Projektadressen.Objekt_Bundesland = Wert
                        Case 19
                            .Projektadressen.Objekt_Bundesland_Text = Wert
                        Case 20
                            ' Objekt_Foto here and VB_Bilddatei at 999 are two different targets
                            ' fed by two different numbers. Setting one never changes the other.
                            .Projektadressen.Objekt_Foto = Wert
                        Case 21
                            .Projektadressen.Bild_Unterschrift = Wert
                        Case 22
                            ' Objekt_Bemerkung_Start at 22 is its own field, distinct from
                            ' Objekt_Bemerkung at 16. Each of the two texts needs its own record.
                            .Projektadressen.Objekt_Bemerkung_Start = Wert
                        Case 23
                            ' Registriernummer_drucken sits at 23, far from Registriernummer at 0,
                            ' although both write Energieausweis. Numbers 1 to 22 between them go
                            ' only to Projektadressen and to the two direct fields at 2 and 9.
                            .Energieausweis.Registriernummer_drucken = Wert

                        Case 30
                            ' Owner and architect share one layout at 30 and 40, from Name_1 at x0
                            ' to Email at x8, so Eigentuemer_Ort is 34 and Architekt_Ort is 44.
                            ' The planners put Bezeichnung at x0, which shifts their other fields
                            ' up by one: Fachplaner_1_Email is 59, not 58. Planner 2 mirrors
                            ' planner 1 at +10, so Fachplaner_1_Ort is 55 and Fachplaner_2_Ort is
                            ' 65. Numbers 39 and 49 are not read.
                            .Projektadressen.Eigentuemer_Name_1 = Wert
                        Case 31
                            .Projektadressen.Eigentuemer_Name_2 = Wert
                        Case 32
                            .Projektadressen.Eigentuemer_Strasse = Wert
                        Case 33
                            ' The postal code is copied as text, so a code that starts with 0
                            ' keeps that digit for a String target. Passing it through
                            ' XML_Laden_Single would instead turn it into a number and drop the
                            ' leading zero.
                            .Projektadressen.Eigentuemer_PLZ = Wert
                        Case 34
                            .Projektadressen.Eigentuemer_Ort = Wert
                        Case 35
                            .Projektadressen.Eigentuemer_Telefon = Wert
                        Case 36
                            .Projektadressen.Eigentuemer_Fax = Wert
                        Case 37
                            .Projektadressen.Eigentuemer_Handy = Wert
                        Case 38
                            .Projektadressen.Eigentuemer_Email = Wert

                        ' Any architect number is the owner number for the same field plus 10. For
                        ' example, Eigentuemer_Handy at 37 gives Architekt_Handy at 47.
                        Case 40
                            .Projektadressen.Architekt_Name_1 = Wert
                        Case 41
                            .Projektadressen.Architekt_Name_2 = Wert
                        Case 42
                            .Projektadressen.Architekt_Strasse = Wert
                        Case 43
                            .Projektadressen.Architekt_PLZ = Wert
                        Case 44
                            .Projektadressen.Architekt_Ort = Wert
                        Case 45
                            .Projektadressen.Architekt_Telefon = Wert
                        Case 46
                            .Projektadressen.Architekt_Fax = Wert
                        Case 47
                            .Projektadressen.Architekt_Handy = Wert
                        Case 48
                            .Projektadressen.Architekt_Email = Wert

                        ' The two planner blocks hold ten entries each, 50-59 and 60-69. Each ends
                        ' with its Email exactly at the end of its decade, so no spare number is
                        ' left inside either block.
                        Case 50
                            .Projektadressen.Fachplaner_1_Bezeichnung = Wert
                        Case 51
                            .Projektadressen.Fachplaner_1_Name_1 = Wert
                        Case 52
                            .Projektadressen.Fachplaner_1_Name_2 = Wert
                        Case 53
                            .Projektadressen.Fachplaner_1_Strasse = Wert
                        Case 54
                            .Projektadressen.Fachplaner_1_PLZ = Wert
                        Case 55
                            .Projektadressen.Fachplaner_1_Ort = Wert
                        Case 56
                            .Projektadressen.Fachplaner_1_Telefon = Wert
                        Case 57
                            .Projektadressen.Fachplaner_1_Fax = Wert
                        Case 58
                            .Projektadressen.Fachplaner_1_Handy = Wert
                        Case 59
                            .Projektadressen.Fachplaner_1_Email = Wert

                        Case 60
                            .Projektadressen.Fachplaner_2_Bezeichnung = Wert
                        Case 61
                            .Projektadressen.Fachplaner_2_Name_1 = Wert
                        Case 62
                            .Projektadressen.Fachplaner_2_Name_2 = Wert
                        Case 63
                            .Projektadressen.Fachplaner_2_Strasse = Wert
                        Case 64
                            .Projektadressen.Fachplaner_2_PLZ = Wert
                        Case 65
                            .Projektadressen.Fachplaner_2_Ort = Wert
                        Case 66
                            .Projektadressen.Fachplaner_2_Telefon = Wert
                        Case 67
                            .Projektadressen.Fachplaner_2_Fax = Wert
                        Case 68
                            .Projektadressen.Fachplaner_2_Handy = Wert
                        Case 69
                            .Projektadressen.Fachplaner_2_Email = Wert
                            '--------------------------------------------------------------------------------------

                        Case 100
                            ' Certificate settings continue at 100, after the contact blocks.
                            ' Numbers 120-127 hold the cooling and air-conditioning entries.
                            .Energieausweis.Rechtsstand_Grund = Wert
                        Case 101
                            .Energieausweis.Randbedingung_Gebaudeteil = Wert
                        Case 102
                            ' Check_Innovationsklausel at 102 and Check_Quartierregelung at 103
                            ' are assigned as text. If such a check field is a Boolean, Visual
                            ' Basic's string conversion accepts "True" or "False" in any letter
                            ' case and also numeric text. There "0" gives False and any other
                            ' number gives True.
                            .Energieausweis.Check_Innovationsklausel = Wert
                        Case 103
                            .Energieausweis.Check_Quartierregelung = Wert
                        Case 104
                            ' Heizung at 104 and Warmwasser at 105 here are different fields from
                            ' Wesentliche_Energietraeger at 100 in group "01". A record under "01"
                            ' with number 104 is not read at all, so the group code decides which
                            ' field a saved value reaches.
                            .Energieausweis.Wesentliche_Energietraeger_Heizung = Wert
                        Case 105
                            .Energieausweis.Wesentliche_Energietraeger_Warmwasser = Wert

                        Case 120
                            ' The four Kuehlungsart entries at 120-123 are separate fields with
                            ' one record each, so any combination of them can be restored. Setting
                            ' one does not clear the other three.
                            .Energieausweis.Kuehlungsart_passive_kuehlung = Wert
                        Case 121
                            .Energieausweis.Kuehlungsart_Strom = Wert
                        Case 122
                            .Energieausweis.Kuehlungsart_Waerme = Wert
                        Case 123
                            .Energieausweis.Kuehlungsart_gelieferte_Kaelte = Wert
                        Case 124
                            .Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage = Wert
                        Case 125
                            .Energieausweis.Klimaanlage_Art = Wert
                        Case 126
                            ' Klimaanlage_Anzahl is assigned as raw text like its neighbours, not
                            ' through XML_Laden_Single. A comma in it is therefore not turned into
                            ' a point on this path.
                            .Energieausweis.Klimaanlage_Anzahl = Wert
                        Case 127
                            .Energieausweis.Klimaanlage_faelligkeit_Inspektion = Wert


                        Case 999
                            ' This is the only case that writes outside VB_Allgemein. The With
                            ' block does not apply to VB_Bilddatei.
                            VB_Bilddatei = Wert
                    End Select
                ' Group "01" has no number 0, so a record with number 0 under "01" is ignored.
                ' Under "00" the same number sets Registriernummer.
                Case "01"
                    Select Case LaufendeNr
                        Case 1
                            ' Group "01" mixes Energieausweis, Nichtwohnbau and
                            ' Nichtwohnbau_Allgemein fields in one number space. Numbers 22,
                            ' 24-28, 30-37, 41-87 and 104 are not read. Only the two
                            ' Waermebrueckenfaktor entries here go through XML_Laden_Single.
                            .Energieausweis.Randbedingung_Anlass = Wert
                        Case 2
                            ' Only the cases that call XML_Laden_Single pass Wert through that
                            ' helper. Every other case assigns the raw text. If such a target is
                            ' not a String, Visual Basic's implicit conversion applies: it reads
                            ' numbers by the current culture and throws InvalidCastException on
                            ' text it cannot read, an empty string included.
                            .Nichtwohnbau.Waermebrueckenfaktor = XML_Laden_Single(Wert)
                        ' Waermebrueckenfaktor_Wert at 3 follows its factor at 2, and both pass
                        ' through XML_Laden_Single. Example: a saved "0,05" becomes "0.05" and is
                        ' parsed as 0.05 under the invariant culture, whatever culture the program
                        ' runs in.
                        Case 3
                            .Nichtwohnbau.Waermebrueckenfaktor_Wert = XML_Laden_Single(Wert)
                        Case 4
                            .Energieausweis.Randbedingung_Baujahr_Gebaeude = Wert
                        Case 5
                            .Energieausweis.Randbedingung_Baujahr_Anlage = Wert
                        Case 6
                            ' Randbedingung_Anzahl_Wohneinheiten is assigned as raw text and is
                            ' not range-checked here. A text of 0 or a negative number reaches the
                            ' field unchanged if the field type accepts it.
                            .Energieausweis.Randbedingung_Anzahl_Wohneinheiten = Wert
                        Case 7
                            .Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition = Wert
                        Case 8
                            .Energieausweis.Randbedingung_Gebaeudetyp = Wert
                        Case 9
                            ' Gueltig_bis at 9 and Ausstellungsdatum at 10 arrive as separate
                            ' records and are stored as given. This method does not itself parse
                            ' them as dates, and it does not check that Gueltig_bis lies after
                            ' Ausstellungsdatum.
                            .Energieausweis.Gueltig_bis = Wert
                        Case 10
                            .Energieausweis.Ausstellungsdatum = Wert
                        Case 11
                            .Energieausweis.Randbedingung_Datenerhebung = Wert
                        Case 12
                            .Energieausweis.Lueftungskonzept = Wert
                        Case 13
                            .Energieausweis.Check_alternative_Energien = Wert
                        Case 14
                            ' The six Check fields at 13-18 are independent flags. Each is written
                            ' only by its own number, so the file decides every one of them
                            ' separately.
                            .Energieausweis.Check_Heizung = Wert
                        Case 15
                            .Energieausweis.Check_Lueftung = Wert
                        Case 16
                            .Energieausweis.Check_Warmwasser = Wert
                        Case 17
                            .Energieausweis.Check_Kuehlung = Wert
                        Case 18
                            .Energieausweis.Check_Beleuchtung = Wert
                        Case 19
                            .Energieausweis.Randbedingung_Baujahr_Klima = Wert
                        Case 20
                            ' Randbedingung_Gebaeudetyp_Wert at 20 is twelve numbers away from
                            ' Randbedingung_Gebaeudetyp at 8, while the _WB pair sits side by side
                            ' at 39 and 40. No fixed offset leads from a field to its _Wert.
                            .Energieausweis.Randbedingung_Gebaeudetyp_Wert = Wert

                        Case 21
                            .Nichtwohnbau.Randbedingung_Berechnungsart = Wert
                        ' Anlass_der_Berechnung at 23 and its _Typ at 102 both write Nichtwohnbau.
                        ' Group "02" keeps the Wohnbau pair at 11 and 42.
                        Case 23
                            .Nichtwohnbau.Anlass_der_Berechnung = Wert
                        Case 29
                            .Nichtwohnbau.Foerderbedingungen = Wert
                        Case 38
                            .Nichtwohnbau.Anbau_P9_A4 = Wert
                        Case 39
                            .Energieausweis.Randbedingung_Gebaeudetyp_WB = Wert
                        Case 40
                            .Energieausweis.Randbedingung_Gebaeudetyp_WB_Wert = Wert

                        Case 88
                            ' Numbers 88 to 101 all write Energieausweis again, after the mixed
                            ' entries at 21-40. From 102 upward the targets are Nichtwohnbau and
                            ' Nichtwohnbau_Allgemein.
                            .Energieausweis.Erneuerbare_Energien_Text = Wert
                        Case 89
                            .Energieausweis.Lueftung_Text = Wert
                        Case 90
                            .Energieausweis.Check_Sommerlicher_WS = Wert
                        Case 91
                            .Energieausweis.Check_Weitere_Informationen = Wert
                        Case 92
                            .Energieausweis.Erneuerbare_Energien_Anwendung = Wert
                        Case 93
                            .Energieausweis.Randbedingung_Altersklasse_Gebaeude = Wert
                        Case 94
                            .Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = Wert
                        Case 95
                            .Energieausweis.Randbedingung_Altersklasse_Anlage = Wert
                        Case 96
                            .Energieausweis.Randbedingung_Altersklasse_Anlage_Text = Wert
                        Case 97
                            .Energieausweis.Angaben_erhaeltlich = Wert
                        Case 98
                            ' Randbedingung_Anbaugrad at 98 and its _Wert at 99 are adjacent and
                            ' both raw text. By contrast, Waermebrueckenfaktor_Wert at 3 does go
                            ' through XML_Laden_Single.
                            .Energieausweis.Randbedingung_Anbaugrad = Wert
                        Case 99
                            .Energieausweis.Randbedingung_Anbaugrad_Wert = Wert
                        Case 100
                            .Energieausweis.Wesentliche_Energietraeger = Wert
                        Case 101
                            .Energieausweis.Check_Vereinfachte_Datenaufnahme = Wert
                        Case 102
                            ' Select Case runs only the first label that matches. If a number were
                            ' listed twice within one group, the lower of the two cases would
                            ' never be reached, and its saved values would all go to the upper
                            ' case's field.
                            .Nichtwohnbau.Anlass_der_Berechnung_Typ = Wert
                        Case 103
                            ' This writes Nichtwohnbau_Allgemein, not Nichtwohnbau.
                            .Nichtwohnbau_Allgemein.Energiegesetzgebung = Wert
                        ' The classes here run EE, NH, Plus, WPB, KFN, KNN at 105-110. Group "02"
                        ' keeps only the Plus, EE and NH classes, at 28, 43 and 44.
                        Case 105
                            .Nichtwohnbau.Foerderbedingungen_EE_Klasse = Wert
                        Case 106
                            .Nichtwohnbau.Foerderbedingungen_NH_Klasse = Wert
                        Case 107
                            .Nichtwohnbau.Foerderbedingungen_Plus_Klasse = Wert
                        Case 108
                            .Nichtwohnbau.Foerderbedingungen_WPB_Klasse = Wert
                        Case 109
                            .Nichtwohnbau.Foerderbedingungen_KFN_Klasse = Wert
                        Case 110
                            .Nichtwohnbau.Foerderbedingungen_KNN_Klasse = Wert

                    End Select
                Case "02"
                    Select Case LaufendeNr
                        Case 1
                            ' Group "02" holds the residential settings at 1-44, the formula
                            ' blocks at 100-176 and the photovoltaics at 200-244. Numbers 26 and
                            ' 27 are not read.
                            .Wohnbau.Berechnungsverfahren = Wert
                        Case 2
                            ' Number 2 goes through XML_Laden_Single in groups "01" and "05", but
                            ' here Wohnbau.Waermebrueckenfaktor is assigned as raw text. Its _Wert
                            ' at 3, right below, is converted. The comma-to-point step therefore
                            ' applies to 3 but not to 2 in this group.
                            .Wohnbau.Waermebrueckenfaktor = Wert
                        Case 3
                            .Wohnbau.Waermebrueckenfaktor_Wert = XML_Laden_Single(Wert)
                        Case 4
                            ' Bruttovolumen at 4 is stored as its own value and is not computed
                            ' here from the parts at 101-105. Any mismatch between the total and
                            ' its parts stays as it was saved. Nettovolumen at 21 and Wohnflaeche
                            ' at 22 relate in the same way to 121-125 and 141-145.
                            .Wohnbau.Bruttovolumen = XML_Laden_Single(Wert)
                        Case 5
                            .Wohnbau.ANutz = XML_Laden_Single(Wert)
                        Case 6
                            .Wohnbau.GEOLage = Wert
                        Case 7
                            .Wohnbau.Sohlenumfang = XML_Laden_Single(Wert)
                        Case 8
                            .Wohnbau.Bauart = Wert
                        Case 9
                            .Wohnbau.Geschosshoehe = XML_Laden_Single(Wert)
                        Case 10
                            .Wohnbau.Dichtheitspruefung = Wert
                        Case 11
                            .Wohnbau.Anlass_der_Berechnung = Wert
                        Case 12
                            .Wohnbau.Warmwasserbereitung_Strom = Wert
                        Case 13
                            .Wohnbau.Nachtabschaltung = Wert
                        Case 14
                            ' Nachtabschaltung at 13 is taken as text, and
                            ' Nachtabschaltung_Stunden at 14 is parsed as a Single. For example, a
                            ' saved "7,5" becomes 7.5.
                            .Wohnbau.Nachtabschaltung_Stunden = XML_Laden_Single(Wert)
                        Case 15
                            .Wohnbau.CWirk = Wert
                        Case 16
                            ' The CWirk pair at 15 and 16 and the CWirk_NA pair at 23 and 24
                            ' follow the same pattern: text first, then the value converted
                            ' through XML_Laden_Single.
                            .Wohnbau.CWirk_Wert = XML_Laden_Single(Wert)
                        Case 17
                            .Wohnbau.Be_Entlueftung = Wert
                        Case 18
                            .Wohnbau.Be_Entlueftung_Anteil = XML_Laden_Single(Wert)
                        Case 19
                            .Wohnbau.Gebaeude_Vollgeschosse = Wert
                        Case 20
                            .Wohnbau.Gebaeudetyp = Wert
                        Case 21
                            .Wohnbau.Nettovolumen = XML_Laden_Single(Wert)
                        Case 22
                            .Wohnbau.Wohnflaeche = XML_Laden_Single(Wert)
                        Case 23
                            .Wohnbau.CWirk_NA = Wert
                        Case 24
                            .Wohnbau.CWirk_NA_Wert = XML_Laden_Single(Wert)
                        Case 25
                            ' This writes Wohnbau_Allgemein, a member separate from Wohnbau,
                            ' although the number lies inside the Wohnbau range.
                            .Wohnbau_Allgemein.Energiegesetz = Wert

                        Case 28
                            ' The Wohnbau support classes are scattered. Plus sits at 28, just
                            ' before the base Foerderbedingungen at 29, while EE and NH sit at 43
                            ' and 44. Number 42 between them holds Anlass_der_Berechnung_Typ,
                            ' whose base entry is at 11.
                            .Wohnbau.Foerderbedingungen_Plus_Klasse = Wert
                        Case 29
                            .Wohnbau.Foerderbedingungen = Wert
                        Case 30
                            ' Numbers 30 to 41 pair a manual value with its check flag. The value
                            ' sits at the even number and its flag at the next odd one, e.g.
                            ' Innentemperatur at 34 and 35. The values go through
                            ' XML_Laden_Single, while the flags are assigned as text.
                            .Wohnbau.Manuell_Heizwaermebedarf_Wert = XML_Laden_Single(Wert)
                        Case 31
                            .Wohnbau.Manuell_Heizwaermebedarf_Check = Wert
                        Case 32
                            .Wohnbau.Manuell_Trinwasserwaermebedarf_Wert = XML_Laden_Single(Wert)
                        Case 33
                            .Wohnbau.Manuell_Trinwasserwaermebedarf_Check = Wert
                        Case 34
                            .Wohnbau.Manuell_Innentemperatur_Wert = XML_Laden_Single(Wert)
                        Case 35
                            .Wohnbau.Manuell_Innentemperatur_Check = Wert
                        Case 36
                            .Wohnbau.Manuell_Heizperiode_Neubau_Wert = XML_Laden_Single(Wert)
                        Case 37
                            .Wohnbau.Manuell_Heizperiode_Neubau_Check = Wert
                        Case 38
                            .Wohnbau.Manuell_Heizperiode_Bestand_Wert = XML_Laden_Single(Wert)
                        Case 39
                            .Wohnbau.Manuell_Heizperiode_Bestand_Check = Wert
                        Case 40
                            .Wohnbau.Manuell_Trinkwasserperiode_Wert = XML_Laden_Single(Wert)
                        Case 41
                            .Wohnbau.Manuell_Trinkwasserperiode_Check = Wert

                        Case 42
                            .Wohnbau.Anlass_der_Berechnung_Typ = Wert

                        Case 43
                            .Wohnbau.Foerderbedingungen_EE_Klasse = Wert
                        Case 44
                            .Wohnbau.Foerderbedingungen_NH_Klasse = Wert

                        Case 100
                            ' Each formula block has a flag at its base B, five values at B+1 to
                            ' B+5 and their formula texts at B+10 to B+14. The bases are
                            ' Bruttovolumen 100, Nettovolumen 120 and Wohnflaeche 140. Example:
                            ' Wohnflaeche_3 is 140 + 3 = 143 and its formula is 140 + 12 = 152.
                            ' The values go through XML_Laden_Single, while the flags and formula
                            ' texts are assigned as text.
                            .Wohnbau.Bruttovolumen_Formelberechnung = Wert
                        Case 101
                            ' The comma is replaced before parsing, so "2,5" reads as 2.5. A saved
                            ' "1.200,5" becomes "1.200.5", which Single.Parse rejects with a
                            ' FormatException. The assignment never happens, and Bruttovolumen_1
                            ' keeps its earlier value.
                            .Wohnbau.Bruttovolumen_1 = XML_Laden_Single(Wert)
                        Case 102
                            .Wohnbau.Bruttovolumen_2 = XML_Laden_Single(Wert)
                        Case 103
                            .Wohnbau.Bruttovolumen_3 = XML_Laden_Single(Wert)
                        Case 104
                            .Wohnbau.Bruttovolumen_4 = XML_Laden_Single(Wert)
                        Case 105
                            .Wohnbau.Bruttovolumen_5 = XML_Laden_Single(Wert)
                        Case 110
                            ' Formula texts are stored as written and are not evaluated here.
                            ' Bruttovolumen_1 at 101 and its formula at 110 can therefore disagree
                            ' after loading, because this method recomputes nothing.
                            .Wohnbau.Bruttovolumen_Formel_1 = Wert
                        Case 111
                            .Wohnbau.Bruttovolumen_Formel_2 = Wert
                        Case 112
                            .Wohnbau.Bruttovolumen_Formel_3 = Wert
                        Case 113
                            .Wohnbau.Bruttovolumen_Formel_4 = Wert
                        Case 114
                            .Wohnbau.Bruttovolumen_Formel_5 = Wert

                        ' Applied to this block, Nettovolumen_5 is 120 + 5 = 125 and its formula
                        ' is 120 + 14 = 134, the block's last number. Numbers 126-129 and 135-139
                        ' are not read.
                        Case 120
                            .Wohnbau.Nettovolumen_Formelberechnung = Wert
                        Case 121
                            .Wohnbau.Nettovolumen_1 = XML_Laden_Single(Wert)
                        Case 122
                            .Wohnbau.Nettovolumen_2 = XML_Laden_Single(Wert)
                        Case 123
                            .Wohnbau.Nettovolumen_3 = XML_Laden_Single(Wert)
                        Case 124
                            .Wohnbau.Nettovolumen_4 = XML_Laden_Single(Wert)
                        Case 125
                            .Wohnbau.Nettovolumen_5 = XML_Laden_Single(Wert)
                        Case 130
                            .Wohnbau.Nettovolumen_Formel_1 = Wert
                        Case 131
                            .Wohnbau.Nettovolumen_Formel_2 = Wert
                        Case 132
                            .Wohnbau.Nettovolumen_Formel_3 = Wert
                        Case 133
                            .Wohnbau.Nettovolumen_Formel_4 = Wert
                        Case 134
                            .Wohnbau.Nettovolumen_Formel_5 = Wert

                        Case 140
                            .Wohnbau.Wohnflaeche_Formelberechnung = Wert
                        Case 141
                            .Wohnbau.Wohnflaeche_1 = XML_Laden_Single(Wert)
                        Case 142
                            .Wohnbau.Wohnflaeche_2 = XML_Laden_Single(Wert)
                        Case 143
                            .Wohnbau.Wohnflaeche_3 = XML_Laden_Single(Wert)
                        Case 144
                            .Wohnbau.Wohnflaeche_4 = XML_Laden_Single(Wert)
                        Case 145
                            .Wohnbau.Wohnflaeche_5 = XML_Laden_Single(Wert)
                        Case 150
                            .Wohnbau.Wohnflaeche_Formel_1 = Wert
                        Case 151
                            .Wohnbau.Wohnflaeche_Formel_2 = Wert
                        Case 152
                            .Wohnbau.Wohnflaeche_Formel_3 = Wert
                        Case 153
                            .Wohnbau.Wohnflaeche_Formel_4 = Wert
                        Case 154
                            .Wohnbau.Wohnflaeche_Formel_5 = Wert

                        Case 160
                            ' Sohlenumfang and Geschosshoehe keep one value each. Their formula
                            ' text sits at base + 6 (166 and 176), not at base + 10 as in the
                            ' three blocks above, so it cannot be derived from that pattern.
                            ' Numbers 162-165, 167-169 and 172-175 are not read.
                            .Wohnbau.Sohlenumfang_Formelberechnung = Wert
                        Case 161
                            ' Sohlenumfang_1 at 161 and Geschosshoehe_1 at 171 are separate from
                            ' Wohnbau.Sohlenumfang at 7 and Wohnbau.Geschosshoehe at 9. Loading
                            ' one does not set the other.
                            .Wohnbau.Sohlenumfang_1 = XML_Laden_Single(Wert)
                        Case 166
                            .Wohnbau.Sohlenumfang_Formel_1 = Wert

                        Case 170
                            .Wohnbau.Geschosshoehe_Formelberechnung = Wert
                        Case 171
                            .Wohnbau.Geschosshoehe_1 = XML_Laden_Single(Wert)
                        Case 176
                            .Wohnbau.Geschosshoehe_Formel_1 = Wert

                            '-----------------------------------------------------

                        Case 200
                            ' Month m of the manual PV yields is stored at 199 + m: January is
                            ' 200, October 209 and December 211.
                            .Strom_PV_Manuell.Januar = XML_Laden_Single(Wert)
                        Case 201
                            .Strom_PV_Manuell.Februar = XML_Laden_Single(Wert)
                        Case 202
                            .Strom_PV_Manuell.Maerz = XML_Laden_Single(Wert)
                        Case 203
                            .Strom_PV_Manuell.April = XML_Laden_Single(Wert)
                        Case 204
                            .Strom_PV_Manuell.Mai = XML_Laden_Single(Wert)
                        Case 205
                            .Strom_PV_Manuell.Juni = XML_Laden_Single(Wert)
                        Case 206
                            .Strom_PV_Manuell.Juli = XML_Laden_Single(Wert)
                        Case 207
                            .Strom_PV_Manuell.August = XML_Laden_Single(Wert)
                        Case 208
                            .Strom_PV_Manuell.September = XML_Laden_Single(Wert)
                        Case 209
                            .Strom_PV_Manuell.Oktober = XML_Laden_Single(Wert)
                        Case 210
                            .Strom_PV_Manuell.November = XML_Laden_Single(Wert)
                        Case 211
                            ' All twelve months pass through XML_Laden_Single. A month whose text
                            ' cannot be parsed throws before its field is assigned, and the later
                            ' months still depend on their own records.
                            .Strom_PV_Manuell.Dezember = XML_Laden_Single(Wert)

                        Case 220
                            ' Photovoltaic arrays 1 to 3 each have Anzahl_Module, Himmelsrichtung,
                            ' Neigung and Gebaeudeintegration. Array 1 uses 222 and 225-227, with
                            ' the shared module, cell and storage settings placed after it up to
                            ' 235. Array 2 uses 236-239 and array 3 uses 241-244. Number 240 is
                            ' not read. Only Flaeche_Modul, Peakleistung_Modul and
                            ' Speicherleistung go through XML_Laden_Single.
                            .Photovoltaikanlage.Aktiv = Wert
                        Case 221
                            .Photovoltaikanlage.Bezeichnung = Wert
                        Case 222
                            .Photovoltaikanlage.Anzahl_Module_1 = Wert
                        Case 223
                            .Photovoltaikanlage.Flaeche_Modul = XML_Laden_Single(Wert)
                        Case 224
                            .Photovoltaikanlage.Peakleistung_Modul = XML_Laden_Single(Wert)
                        Case 225
                            .Photovoltaikanlage.Himmelsrichtung_1 = Wert
                        Case 226
                            .Photovoltaikanlage.Neigung_1 = Wert
                        Case 227
                            .Photovoltaikanlage.Gebaeudeintegration_1 = Wert
                        Case 228
                            .Photovoltaikanlage.Zelltyp = Wert
                        Case 229
                            .Photovoltaikanlage.Berechnung_Peakleistung = Wert
                        Case 230
                            .Photovoltaikanlage.Technologie = Wert
                        Case 231
                            .Photovoltaikanlage.Art_Verrechnung = Wert
                        Case 232
                            .Photovoltaikanlage.Manuell_EE_PE = Wert
                        Case 233
                            .Photovoltaikanlage.Speicher_vorhanden = Wert
                        Case 234
                            .Photovoltaikanlage.Speicherleistung = XML_Laden_Single(Wert)
                        Case 235
                            ' Anzahl_Geschosse at 235 ends the shared settings, and array 2 begins
                            ' directly after it at 236.
                            .Photovoltaikanlage.Anzahl_Geschosse = Wert
                        Case 236
                            .Photovoltaikanlage.Anzahl_Module_2 = Wert
                        Case 237
                            .Photovoltaikanlage.Himmelsrichtung_2 = Wert
                        Case 238
                            .Photovoltaikanlage.Neigung_2 = Wert
                        Case 239
                            .Photovoltaikanlage.Gebaeudeintegration_2 = Wert
                        ' Array 3 starts five numbers above array 2, so each of its fields is
                        ' array 2's number plus 5: Neigung_2 at 238 gives Neigung_3 at 243. Array
                        ' 1 does not follow this step. Its count at 222 is separated from its
                        ' other fields at 225-227 by Flaeche_Modul and Peakleistung_Modul.
                        Case 241
                            .Photovoltaikanlage.Anzahl_Module_3 = Wert
                        Case 242
                            .Photovoltaikanlage.Himmelsrichtung_3 = Wert
                        Case 243
                            .Photovoltaikanlage.Neigung_3 = Wert
                        Case 244
                            .Photovoltaikanlage.Gebaeudeintegration_3 = Wert

                    End Select
                ' Group "03" reads only 1 to 15, so a cost saved under 0 or 16 is ignored. Because
                ' every comma becomes a decimal point, a saved "1,500" reads as 1.5, not as 1500.
                Case "03"
                    Select Case LaufendeNr
                        Case 1
                            ' Component costs take 1 to 9 and system costs 10 to 15. Every cost
                            ' goes through XML_Laden_Single.
                            .Investitionskosten.Bauteil_Wand = XML_Laden_Single(Wert)
                        Case 2
                            .Investitionskosten.Bauteil_Fenster = XML_Laden_Single(Wert)
                        Case 3
                            .Investitionskosten.Bauteil_Sohle = XML_Laden_Single(Wert)
                        Case 4
                            .Investitionskosten.Bauteil_Decke = XML_Laden_Single(Wert)
                        Case 5
                            .Investitionskosten.Bauteil_Dach = XML_Laden_Single(Wert)
                        Case 6
                            .Investitionskosten.Bauteil_Dachfenster = XML_Laden_Single(Wert)
                        Case 7
                            .Investitionskosten.Bauteil_Abseite = XML_Laden_Single(Wert)
                        Case 8
                            .Investitionskosten.Bauteil_Keller = XML_Laden_Single(Wert)
                        Case 9
                            ' Bauteil_Umlage at 9 and Anlage_Umlage at 15 are stored exactly as
                            ' read. No sum over the component or system costs is formed here.
                            .Investitionskosten.Bauteil_Umlage = XML_Laden_Single(Wert)

                        Case 10
                            .Investitionskosten.Anlage_Warmwasser = XML_Laden_Single(Wert)
                        Case 11
                            .Investitionskosten.Anlage_Heizung = XML_Laden_Single(Wert)
                        Case 12
                            .Investitionskosten.Anlage_Lueftung = XML_Laden_Single(Wert)
                        Case 13
                            .Investitionskosten.Anlage_Klima = XML_Laden_Single(Wert)
                        Case 14
                            .Investitionskosten.Anlage_Beleuchtung = XML_Laden_Single(Wert)
                        Case 15
                            .Investitionskosten.Anlage_Umlage = XML_Laden_Single(Wert)
                    End Select
                Case "04"
                    Select Case LaufendeNr
                        Case 1
                            ' EEWaermeG takes 1 to 30 in sequence. The numbering inside the member
                            ' names does not follow the case numbers, e.g. Anforderung_3_1_2 is
                            ' case 11.
                            .EEWaermeG.Anforderung_1 = Wert
                        Case 2
                            .EEWaermeG.Anforderung_1_1 = Wert
                        Case 3
                            .EEWaermeG.Anforderung_1_2 = Wert
                        Case 4
                            .EEWaermeG.Anforderung_2 = Wert
                        Case 5
                            .EEWaermeG.Anforderung_2_1 = Wert
                        Case 6
                            .EEWaermeG.Anforderung_2_2 = Wert
                        Case 7
                            .EEWaermeG.Anforderung_2_3 = Wert
                        Case 8
                            .EEWaermeG.Anforderung_3 = Wert
                        Case 9
                            .EEWaermeG.Anforderung_3_1 = Wert
                        Case 10
                            .EEWaermeG.Anforderung_3_1_1 = Wert
                        Case 11
                            .EEWaermeG.Anforderung_3_1_2 = Wert
                        Case 12
                            .EEWaermeG.Anforderung_3_1_3 = Wert
                        Case 13
                            .EEWaermeG.Anforderung_3_2 = Wert
                        Case 14
                            .EEWaermeG.Anforderung_3_3 = Wert
                        Case 15
                            .EEWaermeG.Anforderung_4 = Wert
                        Case 16
                            .EEWaermeG.Anforderung_4_1 = Wert
                        Case 17
                            .EEWaermeG.Anforderung_5 = Wert
                        Case 18
                            .EEWaermeG.Anforderung_6 = Wert
                        Case 19
                            .EEWaermeG.Anforderung_6_1 = Wert
                        Case 20
                            .EEWaermeG.Anforderung_7 = Wert
                        Case 21
                            .EEWaermeG.Energieausweis_Art_1 = Wert
                        Case 22
                            .EEWaermeG.Energieausweis_Art_2 = Wert
                        Case 23
                            .EEWaermeG.Energieausweis_Art_3 = Wert
                        Case 24
                            ' Each share sits three numbers after its kind: Energieausweis_Art_2
                            ' at 22 pairs with Energieausweis_Anteil_2 at 25. The kinds are text,
                            ' and the shares are converted through XML_Laden_Single.
                            .EEWaermeG.Energieausweis_Anteil_1 = XML_Laden_Single(Wert)
                        Case 25
                            .EEWaermeG.Energieausweis_Anteil_2 = XML_Laden_Single(Wert)
                        Case 26
                            .EEWaermeG.Energieausweis_Anteil_3 = XML_Laden_Single(Wert)
                        Case 27
                            ' Number 27 is the only entry from 24 to 30 taken as text. Numbers
                            ' 24-26 and 28-30 are all converted.
                            .EEWaermeG.Energieausweis_verschaerft_nach_7_1_2 = Wert
                        Case 28
                            .EEWaermeG.Energieausweis_verschaerft_nach_8 = XML_Laden_Single(Wert)
                        Case 29
                            .EEWaermeG.Energieausweis_PE_verschaerft = XML_Laden_Single(Wert)
                        Case 30
                            .EEWaermeG.Energieausweis_HT_verschaerft = XML_Laden_Single(Wert)

                        Case 31
                            ' Recommendations use seven blocks of ten numbers, each block starting
                            ' 30 after the previous one. The blocks are Bauteile 31-40,
                            ' Bauteile_Text 61-70, Beschreibung 91-100, Durchfuehrung 121-130,
                            ' Durchfuehrung_Text 151-160, Amortisierung 181-190 and Kosten
                            ' 211-220. The entry index is the number minus the block base, e.g.
                            ' 214 - 210 gives entry 4's Kosten. Only indexes 1 to 10 are written
                            ' and index 0 is never set here. Modernisierungsempfehlungen must
                            ' already reach index 10 before these records are read, or the
                            ' assignment fails. The numbers between the blocks (41-60, 71-90 and
                            ' so on) are not read.
                            .Modernisierungsempfehlungen(1).Bauteile = Wert
                        Case 32
                            .Modernisierungsempfehlungen(2).Bauteile = Wert
                        Case 33
                            .Modernisierungsempfehlungen(3).Bauteile = Wert
                        Case 34
                            .Modernisierungsempfehlungen(4).Bauteile = Wert
                        Case 35
                            .Modernisierungsempfehlungen(5).Bauteile = Wert
                        Case 36
                            .Modernisierungsempfehlungen(6).Bauteile = Wert
                        Case 37
                            .Modernisierungsempfehlungen(7).Bauteile = Wert
                        Case 38
                            .Modernisierungsempfehlungen(8).Bauteile = Wert
                        Case 39
                            .Modernisierungsempfehlungen(9).Bauteile = Wert
                        Case 40
                            .Modernisierungsempfehlungen(10).Bauteile = Wert
                        Case 61
                            .Modernisierungsempfehlungen(1).Bauteile_Text = Wert
                        Case 62
                            .Modernisierungsempfehlungen(2).Bauteile_Text = Wert
                        Case 63
                            .Modernisierungsempfehlungen(3).Bauteile_Text = Wert
                        Case 64
                            .Modernisierungsempfehlungen(4).Bauteile_Text = Wert
                        Case 65
                            .Modernisierungsempfehlungen(5).Bauteile_Text = Wert
                        Case 66
                            .Modernisierungsempfehlungen(6).Bauteile_Text = Wert
                        Case 67
                            .Modernisierungsempfehlungen(7).Bauteile_Text = Wert
                        Case 68
                            .Modernisierungsempfehlungen(8).Bauteile_Text = Wert
                        Case 69
                            .Modernisierungsempfehlungen(9).Bauteile_Text = Wert
                        Case 70
                            .Modernisierungsempfehlungen(10).Bauteile_Text = Wert
                        Case 91
                            .Modernisierungsempfehlungen(1).Beschreibung = Wert
                        Case 92
                            .Modernisierungsempfehlungen(2).Beschreibung = Wert
                        Case 93
                            .Modernisierungsempfehlungen(3).Beschreibung = Wert
                        Case 94
                            .Modernisierungsempfehlungen(4).Beschreibung = Wert
                        Case 95
                            .Modernisierungsempfehlungen(5).Beschreibung = Wert
                        Case 96
                            .Modernisierungsempfehlungen(6).Beschreibung = Wert
                        Case 97
                            .Modernisierungsempfehlungen(7).Beschreibung = Wert
                        Case 98
                            .Modernisierungsempfehlungen(8).Beschreibung = Wert
                        Case 99
                            .Modernisierungsempfehlungen(9).Beschreibung = Wert
                        Case 100
                            .Modernisierungsempfehlungen(10).Beschreibung = Wert
                        Case 121
                            ' Durchfuehrung and Durchfuehrung_Text are thirty apart, like Bauteile
                            ' and Bauteile_Text. For entry 7 the numbers are 127 and 157, matching
                            ' 37 and 67.
                            .Modernisierungsempfehlungen(1).Durchfuehrung = Wert
                        Case 122
                            .Modernisierungsempfehlungen(2).Durchfuehrung = Wert
                        Case 123
                            .Modernisierungsempfehlungen(3).Durchfuehrung = Wert
                        Case 124
                            .Modernisierungsempfehlungen(4).Durchfuehrung = Wert
                        Case 125
                            .Modernisierungsempfehlungen(5).Durchfuehrung = Wert
                        Case 126
                            .Modernisierungsempfehlungen(6).Durchfuehrung = Wert
                        Case 127
                            .Modernisierungsempfehlungen(7).Durchfuehrung = Wert
                        Case 128
                            .Modernisierungsempfehlungen(8).Durchfuehrung = Wert
                        Case 129
                            .Modernisierungsempfehlungen(9).Durchfuehrung = Wert
                        Case 130
                            .Modernisierungsempfehlungen(10).Durchfuehrung = Wert
                        Case 151
                            .Modernisierungsempfehlungen(1).Durchfuehrung_Text = Wert
                        Case 152
                            .Modernisierungsempfehlungen(2).Durchfuehrung_Text = Wert
                        Case 153
                            .Modernisierungsempfehlungen(3).Durchfuehrung_Text = Wert
                        Case 154
                            .Modernisierungsempfehlungen(4).Durchfuehrung_Text = Wert
                        Case 155
                            .Modernisierungsempfehlungen(5).Durchfuehrung_Text = Wert
                        Case 156
                            .Modernisierungsempfehlungen(6).Durchfuehrung_Text = Wert
                        Case 157
                            .Modernisierungsempfehlungen(7).Durchfuehrung_Text = Wert
                        Case 158
                            .Modernisierungsempfehlungen(8).Durchfuehrung_Text = Wert
                        Case 159
                            .Modernisierungsempfehlungen(9).Durchfuehrung_Text = Wert
                        Case 160
                            .Modernisierungsempfehlungen(10).Durchfuehrung_Text = Wert
                        Case 181
                            ' Amortisierung is assigned as text, while Kosten for the same entry,
                            ' thirty numbers later, is converted. For entry 3 these are 183 and
                            ' 213.
                            .Modernisierungsempfehlungen(1).Amortisierung = Wert
                        Case 182
                            .Modernisierungsempfehlungen(2).Amortisierung = Wert
                        Case 183
                            .Modernisierungsempfehlungen(3).Amortisierung = Wert
                        Case 184
                            .Modernisierungsempfehlungen(4).Amortisierung = Wert
                        Case 185
                            .Modernisierungsempfehlungen(5).Amortisierung = Wert
                        Case 186
                            .Modernisierungsempfehlungen(6).Amortisierung = Wert
                        Case 187
                            .Modernisierungsempfehlungen(7).Amortisierung = Wert
                        Case 188
                            .Modernisierungsempfehlungen(8).Amortisierung = Wert
                        Case 189
                            .Modernisierungsempfehlungen(9).Amortisierung = Wert
                        Case 190
                            .Modernisierungsempfehlungen(10).Amortisierung = Wert
                        Case 211
                            ' Among the recommendation fields, only Kosten goes through
                            ' XML_Laden_Single.
                            .Modernisierungsempfehlungen(1).Kosten = XML_Laden_Single(Wert)
                        Case 212
                            .Modernisierungsempfehlungen(2).Kosten = XML_Laden_Single(Wert)
                        Case 213
                            .Modernisierungsempfehlungen(3).Kosten = XML_Laden_Single(Wert)
                        Case 214
                            .Modernisierungsempfehlungen(4).Kosten = XML_Laden_Single(Wert)
                        Case 215
                            .Modernisierungsempfehlungen(5).Kosten = XML_Laden_Single(Wert)
                        Case 216
                            .Modernisierungsempfehlungen(6).Kosten = XML_Laden_Single(Wert)
                        Case 217
                            .Modernisierungsempfehlungen(7).Kosten = XML_Laden_Single(Wert)
                        Case 218
                            .Modernisierungsempfehlungen(8).Kosten = XML_Laden_Single(Wert)
                        Case 219
                            .Modernisierungsempfehlungen(9).Kosten = XML_Laden_Single(Wert)
                        Case 220
                            .Modernisierungsempfehlungen(10).Kosten = XML_Laden_Single(Wert)

                        ' Group "04" is one number space shared by EEWaermeG, the recommendations
                        ' and both renewable-energy members. The numbers from 300 upward lie above
                        ' the last recommendation number, 220.
                        Case 300
                            ' Numbers 300 and 301 write ErneuerbareEnergien, not EEWaermeG,
                            ' although EEWaermeG has fields of the same names at 21 and 22. A
                            ' record at 21 never fills the ErneuerbareEnergien field, and one at
                            ' 300 never fills the EEWaermeG field.
                            .ErneuerbareEnergien.Energieausweis_Art_1 = Wert
                        Case 301
                            .ErneuerbareEnergien.Energieausweis_Art_2 = Wert
                        Case 302
                            ' The shares and limits at 302-305 and 308-311 go through
                            ' XML_Laden_Single. The entries at 300, 301, 306, 307 and 312 are
                            ' assigned as text.
                            .ErneuerbareEnergien.Energieausweis_Anteil_1 = XML_Laden_Single(Wert)
                        Case 303
                            .ErneuerbareEnergien.Energieausweis_Anteil_2 = XML_Laden_Single(Wert)
                        Case 304
                            .ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1 = XML_Laden_Single(Wert)
                        Case 305
                            .ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2 = XML_Laden_Single(Wert)
                        Case 306
                            .ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten = Wert
                        Case 307
                            .ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten = Wert
                        Case 308
                            .ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34 = XML_Laden_Single(Wert)
                        Case 309
                            .ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten = XML_Laden_Single(Wert)
                        Case 310
                            .ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_19_unterschritten = XML_Laden_Single(Wert)
                        Case 311
                            .ErneuerbareEnergien.Energieausweis_spezifischer_Transmissionswaermeverlust_verschaerft = XML_Laden_Single(Wert)
                        Case 312
                            .ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_52_Renovierung_eingehalten = Wert

                        Case 320
                            ' Berechnungsart at 320 starts the paragraph entries. Para_35 is at
                            ' 321, with Para_35_1 and Para_35_2 at 322 and 323. From Para_36 on,
                            ' the number is the paragraph plus 288: Para_40 is at 328 and Para_45
                            ' at 333. Para_45_1 then takes 334.
                            .ErneuerbareEnergien.Berechnungsart = Wert
                        Case 321
                            .ErneuerbareEnergien.Para_35 = Wert
                        Case 322
                            .ErneuerbareEnergien.Para_35_1 = Wert
                        Case 323
                            .ErneuerbareEnergien.Para_35_2 = Wert
                        Case 324
                            .ErneuerbareEnergien.Para_36 = Wert
                        Case 325
                            .ErneuerbareEnergien.Para_37 = Wert
                        Case 326
                            .ErneuerbareEnergien.Para_38 = Wert
                        Case 327
                            .ErneuerbareEnergien.Para_39 = Wert
                        Case 328
                            .ErneuerbareEnergien.Para_40 = Wert
                        Case 329
                            .ErneuerbareEnergien.Para_41 = Wert
                        Case 330
                            .ErneuerbareEnergien.Para_42 = Wert
                        Case 331
                            .ErneuerbareEnergien.Para_43 = Wert
                        Case 332
                            .ErneuerbareEnergien.Para_44 = Wert
                        Case 333
                            .ErneuerbareEnergien.Para_45 = Wert
                        Case 334
                            .ErneuerbareEnergien.Para_45_1 = Wert
                            '---------------------------------------------------------------------
                        Case 339
                            ' ErneuerbareEnergien_ab_2024 occupies 339 to 360, right after
                            ' ErneuerbareEnergien's last number, 334. Numbers 335 to 338 are not
                            ' read. Each number writes only one of the two members and leaves the
                            ' other unchanged.
                            .ErneuerbareEnergien_ab_2024.Art_der_Erfuellung = Wert
                        Case 340
                            .ErneuerbareEnergien_ab_2024.fuer_Heizung = Wert
                        Case 341
                            .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = Wert
                        Case 342
                            ' Erfuellung_65_EE_Regel at 342 and Erfuellung_ohne_65_EE_Regel at 353
                            ' are separate fields. Nothing here prevents both from being restored
                            ' with the same value.
                            .ErneuerbareEnergien_ab_2024.Erfuellung_65_EE_Regel = Wert
                        Case 343
                            .ErneuerbareEnergien_ab_2024.Erfuellung_pauschal = Wert
                        Case 344
                            .ErneuerbareEnergien_ab_2024.Hausuebergabestation = Wert
                        Case 345
                            .ErneuerbareEnergien_ab_2024.Waermepumpe = Wert
                        Case 346
                            .ErneuerbareEnergien_ab_2024.Stromdirektheizung = Wert
                        Case 347
                            .ErneuerbareEnergien_ab_2024.Solarthermische_Anlage = Wert
                        Case 348
                            .ErneuerbareEnergien_ab_2024.Heizungsanlage_Biomasse = Wert
                        Case 349
                            .ErneuerbareEnergien_ab_2024.Waermepumpe_Hybrid = Wert
                        Case 350
                            .ErneuerbareEnergien_ab_2024.Solarthermie_Hybrid = Wert
                        Case 351
                            .ErneuerbareEnergien_ab_2024.dezentrale_elektr_Warmwasser = Wert
                        Case 352
                            .ErneuerbareEnergien_ab_2024.Erfuellung_Berechnung = Wert
                        Case 353
                            .ErneuerbareEnergien_ab_2024.Erfuellung_ohne_65_EE_Regel = Wert
                        Case 354
                            .ErneuerbareEnergien_ab_2024.weitere_Eintraege_in_der_Anlage = Wert
                        Case 355
                            .ErneuerbareEnergien_ab_2024.Ergaenzende_Erlaeuterungen_EE = Wert
                        Case 356
                            ' The Zusatz entries at 356-360 are the last numbers read in group
                            ' "04", so anything above 360 in this group is ignored.
                            .ErneuerbareEnergien_ab_2024.Zusatz_Waermepumpe = Wert
                        Case 357
                            .ErneuerbareEnergien_ab_2024.Zusatz_Solaranlage = Wert
                        Case 358
                            .ErneuerbareEnergien_ab_2024.Zusatz_Stromdirektheizung = Wert
                        Case 359
                            .ErneuerbareEnergien_ab_2024.Zusatz_Solarthermie_Hybridheizung = Wert
                        Case 360
                            .ErneuerbareEnergien_ab_2024.Zusatz_Waermepumpen_Hybridheizung = Wert


                    End Select

                Case "05"
                    Select Case LaufendeNr
                        Case 2
                            ' Numbers 2, 3, 23 and 29 name the same fields as in group "01", but
                            ' here they land on Wohnbau_18599. The classes that "01" keeps at 105
                            ' to 110 sit at 31 to 36 here. Anlass_der_Berechnung_Typ is at 30 here
                            ' instead of 102. Number 24 (Gebaeudetyp) has no counterpart in "01".
                            .Wohnbau_18599.Waermebrueckenfaktor = XML_Laden_Single(Wert)
                        Case 3
                            .Wohnbau_18599.Waermebrueckenfaktor_Wert = XML_Laden_Single(Wert)
                        Case 23
                            ' Apart from the two factors at 2 and 3, all ten remaining entries of
                            ' group "05" are assigned to Wohnbau_18599 as raw text.
                            .Wohnbau_18599.Anlass_der_Berechnung = Wert
                        Case 24
                            .Wohnbau_18599.Gebaeudetyp = Wert
                        Case 29
                            .Wohnbau_18599.Foerderbedingungen = Wert
                        Case 30
                            .Wohnbau_18599.Anlass_der_Berechnung_Typ = Wert
                        Case 31
                            ' The class order here is Plus, EE, NH, WPB, KFN, KNN, whereas "01"
                            ' orders them EE, NH, Plus, WPB, KFN, KNN. No single offset maps one
                            ' group onto the other. KNN moves from 110 to 36, a difference of 74,
                            ' but Plus moves from 107 to 31, a difference of 76.
                            .Wohnbau_18599.Foerderbedingungen_Plus_Klasse = Wert
                        Case 32
                            .Wohnbau_18599.Foerderbedingungen_EE_Klasse = Wert
                        Case 33
                            .Wohnbau_18599.Foerderbedingungen_NH_Klasse = Wert
                        Case 34
                            .Wohnbau_18599.Foerderbedingungen_WPB_Klasse = Wert
                        Case 35
                            .Wohnbau_18599.Foerderbedingungen_KFN_Klasse = Wert
                        Case 36
                            .Wohnbau_18599.Foerderbedingungen_KNN_Klasse = Wert
                    End Select

                Case "06"
                    Select Case LaufendeNr
                        Case 0
                            ' KfW numbers run without gaps from 0 to 53. Apart from "00", this is
                            ' the only group that starts at 0.
                            .KfW.Strasseundhausnummer = Wert
                        ' KfW keeps its own PLZ and Ort at 1 and 2, separate from Objekt_PLZ and
                        ' Objekt_Ort at 11 and 12 in group "00". Loading one pair does not copy it
                        ' into the other.
                        Case 1
                            .KfW.PLZ = Wert
                        Case 2
                            .KfW.Ort = Wert
                        Case 3
                            .KfW.Berechnungsart = Wert
                        Case 4
                            .KfW.Bauart = Wert
                        Case 5
                            .KfW.Gebaeudetyp = Wert
                        Case 6
                            ' The five area and volume values at 6-10 all pass through
                            ' XML_Laden_Single. The entries at 0-5 before them are assigned as
                            ' text.
                            .KfW.Gebaeudevolumen = XML_Laden_Single(Wert)
                        Case 7
                            .KfW.Gebaeudenutzflaeche = XML_Laden_Single(Wert)
                        Case 8
                            .KfW.Umfassungsflaeche = XML_Laden_Single(Wert)
                        Case 9
                            .KfW.Fensterflaeche = XML_Laden_Single(Wert)
                        Case 10
                            .KfW.Aussentuerflaeche = XML_Laden_Single(Wert)
                        Case 11
                            ' Effizienzhausniveau at 11 is text, placed between the converted
                            ' values at 6-10 and the converted results at 12-18.
                            .KfW.Effizienzhausniveau = Wert
                        Case 12
                            ' Object and reference values alternate. The object value is at the
                            ' even number and its reference at the next odd one, so
                            ' Transmissionswaermeverlust_Objekt is at 14 and _Referenz at 15.
                            .KfW.Jahresprimaerenergiebedarf_Objekt = XML_Laden_Single(Wert)
                        Case 13
                            .KfW.Jahresprimaerenergiebedarf_Referenz = XML_Laden_Single(Wert)
                        Case 14
                            .KfW.Transmissionswaermeverlust_Objekt = XML_Laden_Single(Wert)
                        Case 15
                            .KfW.Transmissionswaermeverlust_Referenz = XML_Laden_Single(Wert)
                        Case 16
                            ' The three Einsparungen values at 16-18 are stored as read. Nothing
                            ' here derives them from the object and reference values at 12-15.
                            .KfW.Einsparungen_Endenergie = XML_Laden_Single(Wert)
                        Case 17
                            .KfW.Einsparungen_Primaerenergie = XML_Laden_Single(Wert)
                        Case 18
                            .KfW.Einsparungen_CO2 = XML_Laden_Single(Wert)
                        Case 19
                            ' Of the two Waermebrueckenansatz entries, the one at 19 is text and
                            ' the one at 20 is converted.
                            .KfW.Waermebrueckenansatz_Pauschalerwert = Wert
                        Case 20
                            .KfW.Waermebrueckenansatz_Differenzierterwert = XML_Laden_Single(Wert)

                        Case 21
                            ' Each solar use pairs a text flag with a converted share: 21 and 22,
                            ' then 23 and 24. Kollektorengroesse at 27 and Waermeabgabe at 28 are
                            ' converted, while Kollektorenart at 26 and Heizkreistemperatur at 29
                            ' are text.
                            .KfW.Solarthermischeanlage_Trinkwasserbereitung_vorhanden = Wert
                        Case 22
                            .KfW.Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil = XML_Laden_Single(Wert)
                        Case 23
                            .KfW.Solarthermischeanlage_Heizungsunterstuetzung_vorhanden = Wert
                        Case 24
                            .KfW.Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil = XML_Laden_Single(Wert)
                        Case 25
                            .KfW.Solarthermischeanlage_Heizungsunterstuetzung_Simulation = Wert
                        Case 26
                            .KfW.Solarthermischeanlage_Kollektoren_Kollektorenart = Wert
                        Case 27
                            .KfW.Solarthermischeanlage_Kollektoren_Kollektorengroesse = XML_Laden_Single(Wert)
                        Case 28
                            .KfW.Solarthermischeanlage_Waermeabgabe = XML_Laden_Single(Wert)
                        Case 29
                            .KfW.Solarthermischeanlage_Heizkreistemperatur = Wert
                        Case 30
                            ' The generator entries follow the same pattern of text flag, then
                            ' converted value. Photovoltaikanlage uses 30 and 31 as text and 32-34
                            ' as numbers, Windkraftanlage uses 35 and 36, and KWKanlage uses 37
                            ' and 38. Stromspeicherkapazitaet at 39 stands alone.
                            .KfW.Anlagenstromerzeugung_Photovoltaikanlage_vorhanden = Wert
                        Case 31
                            .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Simulation = Wert
                        Case 32
                            .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag = XML_Laden_Single(Wert)
                        Case 33
                            .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Flaeche = XML_Laden_Single(Wert)
                        Case 34
                            .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung = XML_Laden_Single(Wert)
                        Case 35
                            .KfW.Anlagenstromerzeugung_Windkraftanlage_vorhanden = Wert
                        Case 36
                            .KfW.Anlagenstromerzeugung_Windkraftanlage_Jahresertrag = XML_Laden_Single(Wert)
                        Case 37
                            .KfW.Anlagenstromerzeugung_KWKanlage_vorhanden = Wert
                        Case 38
                            .KfW.Anlagenstromerzeugung_KWKanlage_Jahresertrag = XML_Laden_Single(Wert)
                        Case 39
                            .KfW.Anlagenstromerzeugung_Stromspeicherkapazitaet = XML_Laden_Single(Wert)
                        Case 40
                            ' The eight EEdeckungsanteile at 40-47 are all converted, so a saved
                            ' "12,5" reads as 12.5. Nothing here checks that the shares add up to
                            ' any total.
                            .KfW.EEdeckungsanteile_Solarthermie = XML_Laden_Single(Wert)
                        Case 41
                            .KfW.EEdeckungsanteile_Eigenerzeugungstrom = XML_Laden_Single(Wert)
                        Case 42
                            .KfW.EEdeckungsanteile_Geothermie = XML_Laden_Single(Wert)
                        Case 43
                            .KfW.EEdeckungsanteile_Umweltwaerme = XML_Laden_Single(Wert)
                        Case 44
                            .KfW.EEdeckungsanteile_Abwaermeabwasser = XML_Laden_Single(Wert)
                        Case 45
                            .KfW.EEdeckungsanteile_Verfeuerungfesterbiomasse = XML_Laden_Single(Wert)
                        Case 46
                            .KfW.EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = XML_Laden_Single(Wert)
                        Case 47
                            .KfW.EEdeckungsanteile_Fernwaerme = XML_Laden_Single(Wert)
                        Case 48
                            ' The Antragstellerangaben at 48-53 end the KfW numbers and are all
                            ' text. That includes Anzahlwohnungen at 52, so a count there does not
                            ' go through XML_Laden_Single.
                            .KfW.Antragstellerangaben_Anrede = Wert
                        Case 49
                            .KfW.Antragstellerangaben_Vorname = Wert
                        Case 50
                            .KfW.Antragstellerangaben_Name = Wert
                        Case 51
                            .KfW.Antragstellerangaben_Antragstellertyp = Wert
                        Case 52
                            .KfW.Antragstellerangaben_Anzahlwohnungen = Wert
                        Case 53
                            .KfW.Antragstellerangaben_Wohnungsbestand = Wert
                    End Select
            End Select
        End With
    End Sub

End Module
