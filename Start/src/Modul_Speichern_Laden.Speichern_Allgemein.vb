Option Strict Off
Option Explicit On

Imports System.Xml

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Writes the general project data as one "Allgemein" element, with each value under a fixed
    ''' key string. These key strings end up in the saved file, so renaming or renumbering a key
    ''' leaves files already written with the old one. Every key appears only once in this method,
    ''' and a new value needs a key not already used here. Option Strict Off allows narrowing
    ''' conversions implicitly, so changing a member's type may still compile here without error.
    ''' </summary>
    Private Sub Daten_Speichern_Allgemein(ByVal Xw As XmlTextWriter)
        ' Every member read with a leading dot below belongs to VB_Allgemein, and nothing in this
        ' block assigns to it. A value held outside VB_Allgemein has to be named without the dot,
        ' as VB_Bilddatei is further down. Every key here has the form AG-00-BB-00-NN-x. Only the
        ' block BB (00 to 06) and the number NN change; the second field, the fourth field and the
        ' trailing x are the same in every key.
        With VB_Allgemein

            ' Every XML_Schreiben call below writes inside this element. The WriteEndElement at
            ' the end closes it, so a new value has to be written between the two calls.
            Xw.WriteStartElement("Allgemein")
            ' Registriernummer is written at key 00, while its print switch
            ' Registriernummer_drucken comes much later at key 23.
            XML_Schreiben(Xw, "AG-00-00-00-00-x", .Energieausweis.Registriernummer)
            ' Bezeichnung is key 01 of block 00 and is stored as AG-00-00-00-01-x. The first run
            ' of block 00 covers 00 to 23 without gaps, so no free number is left inside that run.
            XML_Schreiben(Xw, "AG-00-00-00-01-x", .Projektadressen.Bezeichnung)
            ' Vorbemerkung, like Vorbemerkung_Ausdruck at key 09, is read straight from
            ' VB_Allgemein and not from Projektadressen. The key number does not show which
            ' sub-structure a value comes from.
            XML_Schreiben(Xw, "AG-00-00-00-02-x", .Vorbemerkung)
            ' Bauvorhaben and Kurzbezeichnung at 03 and 04 are separate keys from Bezeichnung at
            ' 01, so each of the three texts is saved on its own.
            XML_Schreiben(Xw, "AG-00-00-00-03-x", .Projektadressen.Bauvorhaben)
            XML_Schreiben(Xw, "AG-00-00-00-04-x", .Projektadressen.Kurzbezeichnung)
            ' Keys 05 and 06 hold the editor and the project number. A key is fixed by its string,
            ' so swapping the order of these calls would not change the saved file.
            XML_Schreiben(Xw, "AG-00-00-00-05-x", .Projektadressen.Bearbeiter)
            XML_Schreiben(Xw, "AG-00-00-00-06-x", .Projektadressen.ProjektNr)
            ' The creation date and the last-edited date sit next to each other at 07 and 08. They
            ' are passed on as they are held, with no conversion in this method.
            XML_Schreiben(Xw, "AG-00-00-00-07-x", .Projektadressen.Datum_Erstellt)
            XML_Schreiben(Xw, "AG-00-00-00-08-x", .Projektadressen.Datum_Bearbeitet)
            ' Vorbemerkung_Ausdruck at 09 sits apart from Vorbemerkung at 02, because the
            ' Projektadressen values at 03 to 08 come between them.
            XML_Schreiben(Xw, "AG-00-00-00-09-x", .Vorbemerkung_Ausdruck)
            ' The object address starts at 10 with the street. The house number is not at 11 but
            ' at 17, after Bemerkung, so the address fields do not follow the order of a printed
            ' address.
            XML_Schreiben(Xw, "AG-00-00-00-10-x", .Projektadressen.Objekt_Strasse)
            XML_Schreiben(Xw, "AG-00-00-00-11-x", .Projektadressen.Objekt_PLZ)
            XML_Schreiben(Xw, "AG-00-00-00-12-x", .Projektadressen.Objekt_Ort)
            ' Gemarkung and Flurstueck at 13 and 14 come after the Ort at 12. Gebaeudeteil and
            ' Bemerkung follow at 15 and 16.
            XML_Schreiben(Xw, "AG-00-00-00-13-x", .Projektadressen.Objekt_Gemarkung)
            XML_Schreiben(Xw, "AG-00-00-00-14-x", .Projektadressen.Objekt_Flurstueck)
            XML_Schreiben(Xw, "AG-00-00-00-15-x", .Projektadressen.Objekt_Gebaeudeteil)
            XML_Schreiben(Xw, "AG-00-00-00-16-x", .Projektadressen.Objekt_Bemerkung)
            ' Objekt_Hausnummer is key 17, seven numbers after Objekt_Strasse at 10, even though
            ' the two are normally shown together.
            XML_Schreiben(Xw, "AG-00-00-00-17-x", .Projektadressen.Objekt_Hausnummer)
            ' The federal state is written twice, as a value at 18 and as text at 19. Neither is
            ' derived from the other here, so both have to be set before saving for the file to
            ' hold matching entries.
            XML_Schreiben(Xw, "AG-00-00-00-18-x", .Projektadressen.Objekt_Bundesland)
            XML_Schreiben(Xw, "AG-00-00-00-19-x", .Projektadressen.Objekt_Bundesland_Text)
            ' Objekt_Foto (20) and Bild_Unterschrift (21) are Projektadressen members. The
            ' separate image file VB_Bilddatei is stored much later under key 999.
            XML_Schreiben(Xw, "AG-00-00-00-20-x", .Projektadressen.Objekt_Foto)
            XML_Schreiben(Xw, "AG-00-00-00-21-x", .Projektadressen.Bild_Unterschrift)
            ' Objekt_Bemerkung_Start at 22 is a separate value from Objekt_Bemerkung at 16, under
            ' its own key.
            XML_Schreiben(Xw, "AG-00-00-00-22-x", .Projektadressen.Objekt_Bemerkung_Start)
            ' Block 00 writes nothing between 24 and 29. The owner data that follows starts at 30.
            XML_Schreiben(Xw, "AG-00-00-00-23-x", .Energieausweis.Registriernummer_drucken)
            ' ------ Baudaten
            XML_Schreiben(Xw, "AG-00-00-00-30-x", .Projektadressen.Eigentuemer_Name_1)
            ' Owner data uses keys 30 to 38, architect data 40 to 48, and the two specialist
            ' planners 50 to 59 and 60 to 69. Only the planners have a Bezeichnung, at the round
            ' number, which shifts their remaining fields up by one compared with the owner and
            ' the architect.
            XML_Schreiben(Xw, "AG-00-00-00-31-x", .Projektadressen.Eigentuemer_Name_2)
            ' The owner's contact fields run Strasse, PLZ, Ort, Telefon, Fax, Handy, Email on keys
            ' 32 to 38. The architect uses the same order ten numbers higher. For example,
            ' Eigentuemer_Ort is 34 and Architekt_Ort is 44.
            XML_Schreiben(Xw, "AG-00-00-00-32-x", .Projektadressen.Eigentuemer_Strasse)
            XML_Schreiben(Xw, "AG-00-00-00-33-x", .Projektadressen.Eigentuemer_PLZ)
            XML_Schreiben(Xw, "AG-00-00-00-34-x", .Projektadressen.Eigentuemer_Ort)
            ' Telefon, Fax and Handy are three separate keys (35 to 37), followed by Email at 38.
            ' Key 39 stays unused before the architect block.
            XML_Schreiben(Xw, "AG-00-00-00-35-x", .Projektadressen.Eigentuemer_Telefon)
            XML_Schreiben(Xw, "AG-00-00-00-36-x", .Projektadressen.Eigentuemer_Fax)
            XML_Schreiben(Xw, "AG-00-00-00-37-x", .Projektadressen.Eigentuemer_Handy)
            XML_Schreiben(Xw, "AG-00-00-00-38-x", .Projektadressen.Eigentuemer_Email)

            ' The architect block starts at 40 and mirrors the owner block at 30 exactly, with
            ' each key being the owner key plus 10.
            XML_Schreiben(Xw, "AG-00-00-00-40-x", .Projektadressen.Architekt_Name_1)
            XML_Schreiben(Xw, "AG-00-00-00-41-x", .Projektadressen.Architekt_Name_2)
            XML_Schreiben(Xw, "AG-00-00-00-42-x", .Projektadressen.Architekt_Strasse)
            XML_Schreiben(Xw, "AG-00-00-00-43-x", .Projektadressen.Architekt_PLZ)
            XML_Schreiben(Xw, "AG-00-00-00-44-x", .Projektadressen.Architekt_Ort)
            ' Architekt_Telefon is 45, matching Eigentuemer_Telefon at 35 plus 10. Key 49 after
            ' Architekt_Email at 48 is not written.
            XML_Schreiben(Xw, "AG-00-00-00-45-x", .Projektadressen.Architekt_Telefon)
            XML_Schreiben(Xw, "AG-00-00-00-46-x", .Projektadressen.Architekt_Fax)
            XML_Schreiben(Xw, "AG-00-00-00-47-x", .Projektadressen.Architekt_Handy)
            XML_Schreiben(Xw, "AG-00-00-00-48-x", .Projektadressen.Architekt_Email)

            ' Fachplaner_1 starts with its Bezeichnung at 50. Each of its remaining fields is the
            ' owner key plus 21. For example, Eigentuemer_Ort 34 becomes Fachplaner_1_Ort 55.
            XML_Schreiben(Xw, "AG-00-00-00-50-x", .Projektadressen.Fachplaner_1_Bezeichnung)
            XML_Schreiben(Xw, "AG-00-00-00-51-x", .Projektadressen.Fachplaner_1_Name_1)
            XML_Schreiben(Xw, "AG-00-00-00-52-x", .Projektadressen.Fachplaner_1_Name_2)
            XML_Schreiben(Xw, "AG-00-00-00-53-x", .Projektadressen.Fachplaner_1_Strasse)
            XML_Schreiben(Xw, "AG-00-00-00-54-x", .Projektadressen.Fachplaner_1_PLZ)
            ' Fachplaner_1_Ort at 55 follows the +21 offset from the owner data. Telefon is at 56
            ' and Email closes this planner at 59.
            XML_Schreiben(Xw, "AG-00-00-00-55-x", .Projektadressen.Fachplaner_1_Ort)
            XML_Schreiben(Xw, "AG-00-00-00-56-x", .Projektadressen.Fachplaner_1_Telefon)
            XML_Schreiben(Xw, "AG-00-00-00-57-x", .Projektadressen.Fachplaner_1_Fax)
            XML_Schreiben(Xw, "AG-00-00-00-58-x", .Projektadressen.Fachplaner_1_Handy)
            XML_Schreiben(Xw, "AG-00-00-00-59-x", .Projektadressen.Fachplaner_1_Email)

            ' Fachplaner_2 repeats Fachplaner_1 ten numbers higher, from Bezeichnung at 60 to
            ' Email at 69. For example, Fachplaner_2_Ort is 65.
            XML_Schreiben(Xw, "AG-00-00-00-60-x", .Projektadressen.Fachplaner_2_Bezeichnung)
            XML_Schreiben(Xw, "AG-00-00-00-61-x", .Projektadressen.Fachplaner_2_Name_1)
            XML_Schreiben(Xw, "AG-00-00-00-62-x", .Projektadressen.Fachplaner_2_Name_2)
            XML_Schreiben(Xw, "AG-00-00-00-63-x", .Projektadressen.Fachplaner_2_Strasse)
            XML_Schreiben(Xw, "AG-00-00-00-64-x", .Projektadressen.Fachplaner_2_PLZ)
            ' Fachplaner_2_Ort is 65, which is Fachplaner_1_Ort at 55 plus 10, and Email ends the
            ' contact data at 69. Block 00 then leaves 70 to 99 unused before the Energieausweis
            ' values.
            XML_Schreiben(Xw, "AG-00-00-00-65-x", .Projektadressen.Fachplaner_2_Ort)
            XML_Schreiben(Xw, "AG-00-00-00-66-x", .Projektadressen.Fachplaner_2_Telefon)
            XML_Schreiben(Xw, "AG-00-00-00-67-x", .Projektadressen.Fachplaner_2_Fax)
            XML_Schreiben(Xw, "AG-00-00-00-68-x", .Projektadressen.Fachplaner_2_Handy)
            XML_Schreiben(Xw, "AG-00-00-00-69-x", .Projektadressen.Fachplaner_2_Email)

            ' ---------------------------------------------------------------
            XML_Schreiben(Xw, "AG-00-00-00-100-x", .Energieausweis.Rechtsstand_Grund)
            ' The Energieausweis values in block 00 run from 100 to 105. Key 100 is reused in
            ' blocks 01, 02 and 04 for unrelated values, so only the block field tells these
            ' entries apart.
            XML_Schreiben(Xw, "AG-00-00-00-101-x", .Energieausweis.Randbedingung_Gebaudeteil)
            ' The two check values for Innovationsklausel and Quartierregelung take 102 and 103.
            ' They are written like every other entry, with no condition around them.
            XML_Schreiben(Xw, "AG-00-00-00-102-x", .Energieausweis.Check_Innovationsklausel)
            XML_Schreiben(Xw, "AG-00-00-00-103-x", .Energieausweis.Check_Quartierregelung)
            ' The main energy carriers for heating and for hot water are separate keys, 104 and
            ' 105. A third, general Wesentliche_Energietraeger is stored in block 01 at 100.
            XML_Schreiben(Xw, "AG-00-00-00-104-x", .Energieausweis.Wesentliche_Energietraeger_Heizung)
            XML_Schreiben(Xw, "AG-00-00-00-105-x", .Energieausweis.Wesentliche_Energietraeger_Warmwasser)
            ' The cooling and air-conditioning values start at key 120. Keys 106 to 119 are not
            ' written in this block.
            XML_Schreiben(Xw, "AG-00-00-00-120-x", .Energieausweis.Kuehlungsart_passive_kuehlung)
            ' The four Kuehlungsart values (passive, electricity, heat, delivered cold) take 120
            ' to 123 in that order. All four are written, whichever of them applies.
            XML_Schreiben(Xw, "AG-00-00-00-121-x", .Energieausweis.Kuehlungsart_Strom)
            XML_Schreiben(Xw, "AG-00-00-00-122-x", .Energieausweis.Kuehlungsart_Waerme)
            XML_Schreiben(Xw, "AG-00-00-00-123-x", .Energieausweis.Kuehlungsart_gelieferte_Kaelte)
            ' The air-conditioning group starts at 124 with the flag for no system subject to
            ' inspection, followed by type, count and inspection due date at 125 to 127.
            XML_Schreiben(Xw, "AG-00-00-00-124-x", .Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage)
            XML_Schreiben(Xw, "AG-00-00-00-125-x", .Energieausweis.Klimaanlage_Art)
            XML_Schreiben(Xw, "AG-00-00-00-126-x", .Energieausweis.Klimaanlage_Anzahl)
            ' Key 127 ends the cooling group. Block 00 writes nothing else until the image file at
            ' 999.
            XML_Schreiben(Xw, "AG-00-00-00-127-x", .Energieausweis.Klimaanlage_faelligkeit_Inspektion)


            ' VB_Bilddatei is the only value in this section that is not read from VB_Allgemein.
            ' Key 999 sits well apart from the numbered groups, so general keys added below 999 do
            ' not collide with it.
            XML_Schreiben(Xw, "AG-00-00-00-999-x", VB_Bilddatei)

            ' --------------------------------------------------------

            XML_Schreiben(Xw, "AG-00-01-00-01-x", .Energieausweis.Randbedingung_Anlass)
            ' The 01 block mixes members of Energieausweis, Nichtwohnbau and
            ' Nichtwohnbau_Allgemein. A key's number does not show which structure its value comes
            ' from.
            XML_Schreiben(Xw, "AG-00-01-00-02-x", .Nichtwohnbau.Waermebrueckenfaktor)
            ' Waermebrueckenfaktor and its value are the pair 02/03. The same pair of numbers is
            ' used for Wohnbau in block 02 and for Wohnbau_18599 in block 05.
            XML_Schreiben(Xw, "AG-00-01-00-03-x", .Nichtwohnbau.Waermebrueckenfaktor_Wert)

            ' The construction years of the building and of the plant are 04 and 05. The
            ' climate-system construction year is not next to them but at 19.
            XML_Schreiben(Xw, "AG-00-01-00-04-x", .Energieausweis.Randbedingung_Baujahr_Gebaeude)
            XML_Schreiben(Xw, "AG-00-01-00-05-x", .Energieausweis.Randbedingung_Baujahr_Anlage)
            ' Randbedingung_Anzahl_Wohneinheiten at 06 closes the first run of consecutive
            ' Energieausweis keys in block 01.
            XML_Schreiben(Xw, "AG-00-01-00-06-x", .Energieausweis.Randbedingung_Anzahl_Wohneinheiten)


            ' The free definition of the building type (07) is saved before the type itself (08).
            ' The related Randbedingung_Gebaeudetyp_Wert is at 20, and the WB variants are at 39
            ' and 40.
            XML_Schreiben(Xw, "AG-00-01-00-07-x", .Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition)
            XML_Schreiben(Xw, "AG-00-01-00-08-x", .Energieausweis.Randbedingung_Gebaeudetyp)

            ' The expiry date at 09 and the issue date at 10 are two independent values. This
            ' method saves both and computes neither from the other.
            XML_Schreiben(Xw, "AG-00-01-00-09-x", .Energieausweis.Gueltig_bis)
            XML_Schreiben(Xw, "AG-00-01-00-10-x", .Energieausweis.Ausstellungsdatum)
            ' Randbedingung_Datenerhebung at 11 records how the data was collected.
            ' Check_Vereinfachte_Datenaufnahme is stored much later, at 101.
            XML_Schreiben(Xw, "AG-00-01-00-11-x", .Energieausweis.Randbedingung_Datenerhebung)

            ' Lueftungskonzept at 12 is a single value. The related Lueftung_Text is stored far
            ' away at 89.
            XML_Schreiben(Xw, "AG-00-01-00-12-x", .Energieausweis.Lueftungskonzept)
            ' The six Check_ switches at 13 to 18 follow the order alternative energies, heating,
            ' ventilation, hot water, cooling, lighting. Moving one to another key breaks the link
            ' to files already saved.
            XML_Schreiben(Xw, "AG-00-01-00-13-x", .Energieausweis.Check_alternative_Energien)
            XML_Schreiben(Xw, "AG-00-01-00-14-x", .Energieausweis.Check_Heizung)
            XML_Schreiben(Xw, "AG-00-01-00-15-x", .Energieausweis.Check_Lueftung)
            XML_Schreiben(Xw, "AG-00-01-00-16-x", .Energieausweis.Check_Warmwasser)
            XML_Schreiben(Xw, "AG-00-01-00-17-x", .Energieausweis.Check_Kuehlung)
            XML_Schreiben(Xw, "AG-00-01-00-18-x", .Energieausweis.Check_Beleuchtung)
            ' Randbedingung_Baujahr_Klima is 19. It belongs with the construction years at 04 and
            ' 05 but uses the next free number after the check switches.
            XML_Schreiben(Xw, "AG-00-01-00-19-x", .Energieausweis.Randbedingung_Baujahr_Klima)
            ' Randbedingung_Gebaeudetyp_Wert at 20 goes with Randbedingung_Gebaeudetyp at 08. The
            ' pair is twelve numbers apart.
            XML_Schreiben(Xw, "AG-00-01-00-20-x", .Energieausweis.Randbedingung_Gebaeudetyp_Wert)

            ' Randbedingung_Berechnungsart at 21 is read from Nichtwohnbau, not Energieausweis.
            ' Key 22 of block 01 is not written.
            XML_Schreiben(Xw, "AG-00-01-00-21-x", .Nichtwohnbau.Randbedingung_Berechnungsart)

            ' Keys 23, 29 and 38 leave gaps (22, 24 to 28 and 30 to 37 are unused in block 01).
            ' Anlass_der_Berechnung_Typ, which goes with 23, is stored at 102.
            XML_Schreiben(Xw, "AG-00-01-00-23-x", .Nichtwohnbau.Anlass_der_Berechnung)
            ' Foerderbedingungen at 29 is the base value. Its six class values EE, NH, Plus, WPB,
            ' KFN and KNN follow at 105 to 110.
            XML_Schreiben(Xw, "AG-00-01-00-29-x", .Nichtwohnbau.Foerderbedingungen)
            XML_Schreiben(Xw, "AG-00-01-00-38-x", .Nichtwohnbau.Anbau_P9_A4)
            ' The WB building type and its value are 39 and 40, directly after Anbau_P9_A4 at 38.
            XML_Schreiben(Xw, "AG-00-01-00-39-x", .Energieausweis.Randbedingung_Gebaeudetyp_WB)
            XML_Schreiben(Xw, "AG-00-01-00-40-x", .Energieausweis.Randbedingung_Gebaeudetyp_WB_Wert)

            ' The text keys 88 and 89 start a run that continues without gaps up to 103, with 104
            ' being the first unused number after it.
            XML_Schreiben(Xw, "AG-00-01-00-88-x", .Energieausweis.Erneuerbare_Energien_Text)
            XML_Schreiben(Xw, "AG-00-01-00-89-x", .Energieausweis.Lueftung_Text)
            ' The summer heat protection check (90) and the further-information check (91) are
            ' separate switches, each written even when not set.
            XML_Schreiben(Xw, "AG-00-01-00-90-x", .Energieausweis.Check_Sommerlicher_WS)
            XML_Schreiben(Xw, "AG-00-01-00-91-x", .Energieausweis.Check_Weitere_Informationen)

            ' Erneuerbare_Energien_Anwendung at 92 is separate from Erneuerbare_Energien_Text at
            ' 88.
            XML_Schreiben(Xw, "AG-00-01-00-92-x", .Energieausweis.Erneuerbare_Energien_Anwendung)

            ' The age class appears as two value/text pairs: building at 93/94 and plant at 95/96.
            ' Value and text are saved independently.
            XML_Schreiben(Xw, "AG-00-01-00-93-x", .Energieausweis.Randbedingung_Altersklasse_Gebaeude)
            XML_Schreiben(Xw, "AG-00-01-00-94-x", .Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text)
            XML_Schreiben(Xw, "AG-00-01-00-95-x", .Energieausweis.Randbedingung_Altersklasse_Anlage)
            XML_Schreiben(Xw, "AG-00-01-00-96-x", .Energieausweis.Randbedingung_Altersklasse_Anlage_Text)
            ' Angaben_erhaeltlich at 97 sits between the age classes and the Anbaugrad pair at
            ' 98/99.
            XML_Schreiben(Xw, "AG-00-01-00-97-x", .Energieausweis.Angaben_erhaeltlich)
            XML_Schreiben(Xw, "AG-00-01-00-98-x", .Energieausweis.Randbedingung_Anbaugrad)
            ' Randbedingung_Anbaugrad_Wert at 99 is the last two-digit key of block 01, just
            ' before the three-digit numbers begin.
            XML_Schreiben(Xw, "AG-00-01-00-99-x", .Energieausweis.Randbedingung_Anbaugrad_Wert)
            ' The numbers in the keys are not zero-padded. This block holds both "-10-x" and
            ' "-100-x", and in text order "-100-x" sorts before "-11-x". Keys only match as whole
            ' strings, and their text order differs from their numeric order.
            XML_Schreiben(Xw, "AG-00-01-00-100-x", .Energieausweis.Wesentliche_Energietraeger)
            ' Check_Vereinfachte_Datenaufnahme at 101 is the Energieausweis value that completes
            ' the 100 to 101 pair with Wesentliche_Energietraeger.
            XML_Schreiben(Xw, "AG-00-01-00-101-x", .Energieausweis.Check_Vereinfachte_Datenaufnahme)
            ' Nichtwohnbau.Anlass_der_Berechnung_Typ at 102 goes with Anlass_der_Berechnung at 23.
            ' The Wohnbau version uses 42 in block 02 and the Wohnbau_18599 version uses 30 in
            ' block 05.
            XML_Schreiben(Xw, "AG-00-01-00-102-x", .Nichtwohnbau.Anlass_der_Berechnung_Typ)
            ' Energiegesetzgebung is read from Nichtwohnbau_Allgemein. The residential counterpart
            ' Wohnbau_Allgemein.Energiegesetz has a different member name and key 25 of block 02.
            XML_Schreiben(Xw, "AG-00-01-00-103-x", .Nichtwohnbau_Allgemein.Energiegesetzgebung)
            ' Key 104 of block 01 is not written. The six class values run EE, NH, Plus, WPB, KFN,
            ' KNN at 105 to 110, while block 05 stores the same six names in the order Plus, EE,
            ' NH, WPB, KFN, KNN at 31 to 36.
            XML_Schreiben(Xw, "AG-00-01-00-105-x", .Nichtwohnbau.Foerderbedingungen_EE_Klasse)
            XML_Schreiben(Xw, "AG-00-01-00-106-x", .Nichtwohnbau.Foerderbedingungen_NH_Klasse)
            XML_Schreiben(Xw, "AG-00-01-00-107-x", .Nichtwohnbau.Foerderbedingungen_Plus_Klasse)
            XML_Schreiben(Xw, "AG-00-01-00-108-x", .Nichtwohnbau.Foerderbedingungen_WPB_Klasse)
            XML_Schreiben(Xw, "AG-00-01-00-109-x", .Nichtwohnbau.Foerderbedingungen_KFN_Klasse)
            ' Foerderbedingungen_KNN_Klasse at 110 is the last key of block 01.
            XML_Schreiben(Xw, "AG-00-01-00-110-x", .Nichtwohnbau.Foerderbedingungen_KNN_Klasse)

            '-------------------------------------------------------------------------------------------------------

            XML_Schreiben(Xw, "AG-00-02-00-01-x", .Wohnbau.Berechnungsverfahren)
            ' Besides the residential values, the 02 block also carries
            ' Wohnbau_Allgemein.Energiegesetz (key 25), the monthly manual PV figures (200 to 211)
            ' and the PV system data (220 onward).
            XML_Schreiben(Xw, "AG-00-02-00-02-x", .Wohnbau.Waermebrueckenfaktor)
            ' Wohnbau.Waermebrueckenfaktor and its value use 02 and 03 of block 02, the same
            ' numbers as the Nichtwohnbau pair in block 01.
            XML_Schreiben(Xw, "AG-00-02-00-03-x", .Wohnbau.Waermebrueckenfaktor_Wert)
            ' Bruttovolumen at 04 is the resulting volume. Its five input values and formulas are
            ' stored separately under 100 to 114.
            XML_Schreiben(Xw, "AG-00-02-00-04-x", .Wohnbau.Bruttovolumen)
            XML_Schreiben(Xw, "AG-00-02-00-05-x", .Wohnbau.ANutz)
            ' GEOLage (06) and Sohlenumfang (07) are consecutive. Sohlenumfang's own input and
            ' formula are at 160, 161 and 166.
            XML_Schreiben(Xw, "AG-00-02-00-06-x", .Wohnbau.GEOLage)
            XML_Schreiben(Xw, "AG-00-02-00-07-x", .Wohnbau.Sohlenumfang)
            XML_Schreiben(Xw, "AG-00-02-00-08-x", .Wohnbau.Bauart)
            ' Geschosshoehe at 09 has its formula switch, input and formula under 170, 171 and
            ' 176.
            XML_Schreiben(Xw, "AG-00-02-00-09-x", .Wohnbau.Geschosshoehe)
            XML_Schreiben(Xw, "AG-00-02-00-10-x", .Wohnbau.Dichtheitspruefung)
            XML_Schreiben(Xw, "AG-00-02-00-11-x", .Wohnbau.Anlass_der_Berechnung)
            XML_Schreiben(Xw, "AG-00-02-00-12-x", .Wohnbau.Warmwasserbereitung_Strom)
            ' Nachtabschaltung (13) is followed by its hours (14), CWirk (15) by its value (16)
            ' and Be_Entlueftung (17) by its share (18). Each switch has its number directly
            ' before the value it goes with.
            XML_Schreiben(Xw, "AG-00-02-00-13-x", .Wohnbau.Nachtabschaltung)
            XML_Schreiben(Xw, "AG-00-02-00-14-x", .Wohnbau.Nachtabschaltung_Stunden)
            ' CWirk and CWirk_Wert are 15 and 16. The CWirk_NA pair uses the same
            ' switch-then-value order at 23 and 24.
            XML_Schreiben(Xw, "AG-00-02-00-15-x", .Wohnbau.CWirk)
            XML_Schreiben(Xw, "AG-00-02-00-16-x", .Wohnbau.CWirk_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-17-x", .Wohnbau.Be_Entlueftung)
            ' Be_Entlueftung_Anteil at 18 completes the ventilation pair begun at 17.
            XML_Schreiben(Xw, "AG-00-02-00-18-x", .Wohnbau.Be_Entlueftung_Anteil)

            ' The number of full storeys at 19 is not the same value as
            ' Photovoltaikanlage.Anzahl_Geschosse, which is saved at 235.
            XML_Schreiben(Xw, "AG-00-02-00-19-x", .Wohnbau.Gebaeude_Vollgeschosse)

            ' Wohnbau.Gebaeudetyp at 20 is a separate value from Wohnbau_18599.Gebaeudetyp (block
            ' 05, key 24) and from the Energieausweis building type in block 01.
            XML_Schreiben(Xw, "AG-00-02-00-20-x", .Wohnbau.Gebaeudetyp)

            ' Nettovolumen (21) and Wohnflaeche (22) are results whose five-slot inputs sit at 120
            ' and 140.
            XML_Schreiben(Xw, "AG-00-02-00-21-x", .Wohnbau.Nettovolumen)
            XML_Schreiben(Xw, "AG-00-02-00-22-x", .Wohnbau.Wohnflaeche)
            ' The CWirk_NA pair at 23/24 repeats the switch-then-value layout of CWirk at 15/16.
            XML_Schreiben(Xw, "AG-00-02-00-23-x", .Wohnbau.CWirk_NA)
            XML_Schreiben(Xw, "AG-00-02-00-24-x", .Wohnbau.CWirk_NA_Wert)
            ' Energiegesetz is the only Wohnbau_Allgemein value in this method, and it sits among
            ' the Wohnbau keys of block 02.
            XML_Schreiben(Xw, "AG-00-02-00-25-x", .Wohnbau_Allgemein.Energiegesetz)

            ' Keys 26 and 27 are not written. Key order here does not follow field grouping:
            ' Foerderbedingungen_Plus_Klasse (28) comes before Foerderbedingungen (29), and the EE
            ' and NH classes come later at 43 and 44.
            XML_Schreiben(Xw, "AG-00-02-00-28-x", .Wohnbau.Foerderbedingungen_Plus_Klasse)
            ' Foerderbedingungen is 29. Its Plus class is at 28 and its EE and NH classes at 43
            ' and 44. Block 02 stores no WPB, KFN or KNN class, unlike blocks 01 and 05.
            XML_Schreiben(Xw, "AG-00-02-00-29-x", .Wohnbau.Foerderbedingungen)
            ' Each manual override is a value at an even key followed by its check switch at the
            ' next odd key, from 30/31 to 40/41. For example, Manuell_Innentemperatur_Wert is 34
            ' and its check is 35.
            XML_Schreiben(Xw, "AG-00-02-00-30-x", .Wohnbau.Manuell_Heizwaermebedarf_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-31-x", .Wohnbau.Manuell_Heizwaermebedarf_Check)
            ' The domestic hot water demand pair is 32/33. The member name is spelled Trinwasser,
            ' and since keys are matched, not names, that spelling has no effect on the file.
            XML_Schreiben(Xw, "AG-00-02-00-32-x", .Wohnbau.Manuell_Trinwasserwaermebedarf_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-33-x", .Wohnbau.Manuell_Trinwasserwaermebedarf_Check)
            XML_Schreiben(Xw, "AG-00-02-00-34-x", .Wohnbau.Manuell_Innentemperatur_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-35-x", .Wohnbau.Manuell_Innentemperatur_Check)
            ' The heating period has one pair for new buildings (36/37) and one for existing
            ' buildings (38/39). Both pairs are saved regardless of which applies.
            XML_Schreiben(Xw, "AG-00-02-00-36-x", .Wohnbau.Manuell_Heizperiode_Neubau_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-37-x", .Wohnbau.Manuell_Heizperiode_Neubau_Check)
            XML_Schreiben(Xw, "AG-00-02-00-38-x", .Wohnbau.Manuell_Heizperiode_Bestand_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-39-x", .Wohnbau.Manuell_Heizperiode_Bestand_Check)
            ' The hot water period pair at 40/41 is the last manual override. It is followed by
            ' Anlass_der_Berechnung_Typ at 42.
            XML_Schreiben(Xw, "AG-00-02-00-40-x", .Wohnbau.Manuell_Trinkwasserperiode_Wert)
            XML_Schreiben(Xw, "AG-00-02-00-41-x", .Wohnbau.Manuell_Trinkwasserperiode_Check)
            ' Wohnbau.Anlass_der_Berechnung_Typ at 42 goes with Anlass_der_Berechnung at 11.
            XML_Schreiben(Xw, "AG-00-02-00-42-x", .Wohnbau.Anlass_der_Berechnung_Typ)
            ' The EE and NH classes at 43 and 44 are the last keys below 100 in block 02. Nothing
            ' is written from 45 to 99.
            XML_Schreiben(Xw, "AG-00-02-00-43-x", .Wohnbau.Foerderbedingungen_EE_Klasse)
            XML_Schreiben(Xw, "AG-00-02-00-44-x", .Wohnbau.Foerderbedingungen_NH_Klasse)

            ' Each five-slot measurement group uses its base key for the formula switch, base+1 to
            ' base+5 for the values and base+10 to base+14 for the formulas. Here the base is 100,
            ' so value 3 is key 103 and formula 3 is key 112. Nettovolumen (base 120) and
            ' Wohnflaeche (base 140) follow the same layout.
            XML_Schreiben(Xw, "AG-00-02-00-100-x", .Wohnbau.Bruttovolumen_Formelberechnung)
            ' Bruttovolumen_n is key 100+n and Bruttovolumen_Formel_n is key 109+n, so each
            ' formula is nine numbers above its value. For example, slot 5 has value 105 and
            ' formula 114.
            XML_Schreiben(Xw, "AG-00-02-00-101-x", .Wohnbau.Bruttovolumen_1)
            XML_Schreiben(Xw, "AG-00-02-00-102-x", .Wohnbau.Bruttovolumen_2)
            XML_Schreiben(Xw, "AG-00-02-00-103-x", .Wohnbau.Bruttovolumen_3)
            XML_Schreiben(Xw, "AG-00-02-00-104-x", .Wohnbau.Bruttovolumen_4)
            XML_Schreiben(Xw, "AG-00-02-00-105-x", .Wohnbau.Bruttovolumen_5)
            ' Keys 106 to 109 between the values and the formulas are not written. Formula 1
            ' starts at base+10.
            XML_Schreiben(Xw, "AG-00-02-00-110-x", .Wohnbau.Bruttovolumen_Formel_1)
            XML_Schreiben(Xw, "AG-00-02-00-111-x", .Wohnbau.Bruttovolumen_Formel_2)
            XML_Schreiben(Xw, "AG-00-02-00-112-x", .Wohnbau.Bruttovolumen_Formel_3)
            XML_Schreiben(Xw, "AG-00-02-00-113-x", .Wohnbau.Bruttovolumen_Formel_4)
            ' Formula slot 5 at 114 ends the Bruttovolumen group. Keys 115 to 119 are unused
            ' before Nettovolumen at 120.
            XML_Schreiben(Xw, "AG-00-02-00-114-x", .Wohnbau.Bruttovolumen_Formel_5)

            ' The Nettovolumen group repeats the Bruttovolumen layout twenty numbers higher. For
            ' example, Nettovolumen_Formel_2 is 131, Bruttovolumen_Formel_2 plus 20.
            XML_Schreiben(Xw, "AG-00-02-00-120-x", .Wohnbau.Nettovolumen_Formelberechnung)
            XML_Schreiben(Xw, "AG-00-02-00-121-x", .Wohnbau.Nettovolumen_1)
            XML_Schreiben(Xw, "AG-00-02-00-122-x", .Wohnbau.Nettovolumen_2)
            XML_Schreiben(Xw, "AG-00-02-00-123-x", .Wohnbau.Nettovolumen_3)
            XML_Schreiben(Xw, "AG-00-02-00-124-x", .Wohnbau.Nettovolumen_4)
            XML_Schreiben(Xw, "AG-00-02-00-125-x", .Wohnbau.Nettovolumen_5)
            ' Nettovolumen_Formel_1 at 130 is base 120 plus 10, following the same five-slot
            ' layout.
            XML_Schreiben(Xw, "AG-00-02-00-130-x", .Wohnbau.Nettovolumen_Formel_1)
            XML_Schreiben(Xw, "AG-00-02-00-131-x", .Wohnbau.Nettovolumen_Formel_2)
            XML_Schreiben(Xw, "AG-00-02-00-132-x", .Wohnbau.Nettovolumen_Formel_3)
            XML_Schreiben(Xw, "AG-00-02-00-133-x", .Wohnbau.Nettovolumen_Formel_4)
            XML_Schreiben(Xw, "AG-00-02-00-134-x", .Wohnbau.Nettovolumen_Formel_5)

            ' Wohnflaeche uses base 140, so Wohnflaeche_4 is 144 and Wohnflaeche_Formel_4 is 153.
            XML_Schreiben(Xw, "AG-00-02-00-140-x", .Wohnbau.Wohnflaeche_Formelberechnung)
            XML_Schreiben(Xw, "AG-00-02-00-141-x", .Wohnbau.Wohnflaeche_1)
            XML_Schreiben(Xw, "AG-00-02-00-142-x", .Wohnbau.Wohnflaeche_2)
            XML_Schreiben(Xw, "AG-00-02-00-143-x", .Wohnbau.Wohnflaeche_3)
            XML_Schreiben(Xw, "AG-00-02-00-144-x", .Wohnbau.Wohnflaeche_4)
            XML_Schreiben(Xw, "AG-00-02-00-145-x", .Wohnbau.Wohnflaeche_5)
            ' The Wohnflaeche formulas at 150 to 154 end the five-slot groups. The single-slot
            ' groups start at 160.
            XML_Schreiben(Xw, "AG-00-02-00-150-x", .Wohnbau.Wohnflaeche_Formel_1)
            XML_Schreiben(Xw, "AG-00-02-00-151-x", .Wohnbau.Wohnflaeche_Formel_2)
            XML_Schreiben(Xw, "AG-00-02-00-152-x", .Wohnbau.Wohnflaeche_Formel_3)
            XML_Schreiben(Xw, "AG-00-02-00-153-x", .Wohnbau.Wohnflaeche_Formel_4)
            XML_Schreiben(Xw, "AG-00-02-00-154-x", .Wohnbau.Wohnflaeche_Formel_5)

            ' Sohlenumfang_Formelberechnung takes base 160. The next base is 170, for
            ' Geschosshoehe.
            XML_Schreiben(Xw, "AG-00-02-00-160-x", .Wohnbau.Sohlenumfang_Formelberechnung)
            ' Sohlenumfang has a single slot: its value is at base+1 (161) and its formula at
            ' base+6 (166). Keys 162 to 165 are not written.
            XML_Schreiben(Xw, "AG-00-02-00-161-x", .Wohnbau.Sohlenumfang_1)
            ' Under the five-slot layout a first formula would sit at base+10, key 170, which is
            ' already Geschosshoehe_Formelberechnung. Extra Sohlenumfang keys can only use 162 to
            ' 165 or 167 to 169.
            XML_Schreiben(Xw, "AG-00-02-00-166-x", .Wohnbau.Sohlenumfang_Formel_1)

            ' Geschosshoehe_Formelberechnung at 170 is the base of the second single-slot group.
            XML_Schreiben(Xw, "AG-00-02-00-170-x", .Wohnbau.Geschosshoehe_Formelberechnung)
            ' Geschosshoehe uses the same single-slot layout with base 170, so its value is key
            ' 171 and its formula key 176.
            XML_Schreiben(Xw, "AG-00-02-00-171-x", .Wohnbau.Geschosshoehe_1)
            ' Geschosshoehe_Formel_1 at 176 is the last measurement key. Block 02 writes nothing
            ' from 177 to 199.
            XML_Schreiben(Xw, "AG-00-02-00-176-x", .Wohnbau.Geschosshoehe_Formel_1)


            ' Each month's key is 199 plus the month number, running from January at 200 to
            ' December at 211. For example, July is 199 + 7 = 206.
            XML_Schreiben(Xw, "AG-00-02-00-200-x", .Strom_PV_Manuell.Januar)
            ' The months are read one member at a time from Strom_PV_Manuell. All twelve are saved
            ' whether or not manual PV values are in use.
            XML_Schreiben(Xw, "AG-00-02-00-201-x", .Strom_PV_Manuell.Februar)
            XML_Schreiben(Xw, "AG-00-02-00-202-x", .Strom_PV_Manuell.Maerz)
            XML_Schreiben(Xw, "AG-00-02-00-203-x", .Strom_PV_Manuell.April)
            XML_Schreiben(Xw, "AG-00-02-00-204-x", .Strom_PV_Manuell.Mai)
            XML_Schreiben(Xw, "AG-00-02-00-205-x", .Strom_PV_Manuell.Juni)
            XML_Schreiben(Xw, "AG-00-02-00-206-x", .Strom_PV_Manuell.Juli)
            XML_Schreiben(Xw, "AG-00-02-00-207-x", .Strom_PV_Manuell.August)
            XML_Schreiben(Xw, "AG-00-02-00-208-x", .Strom_PV_Manuell.September)
            XML_Schreiben(Xw, "AG-00-02-00-209-x", .Strom_PV_Manuell.Oktober)
            XML_Schreiben(Xw, "AG-00-02-00-210-x", .Strom_PV_Manuell.November)
            ' December at 211 ends the monthly values. Keys 212 to 219 are unused before the PV
            ' system data.
            XML_Schreiben(Xw, "AG-00-02-00-211-x", .Strom_PV_Manuell.Dezember)

            ' The PV system starts with its active switch at 220 and its name at 221. The
            ' remaining PV values are saved whether or not Aktiv is set.
            XML_Schreiben(Xw, "AG-00-02-00-220-x", .Photovoltaikanlage.Aktiv)
            XML_Schreiben(Xw, "AG-00-02-00-221-x", .Photovoltaikanlage.Bezeichnung)
            ' The first module group is spread over key 222 (count) and keys 225 to 227
            ' (direction, tilt, integration). Keys 223 and 224 between them hold the module area
            ' and peak power, which are shared by all groups.
            XML_Schreiben(Xw, "AG-00-02-00-222-x", .Photovoltaikanlage.Anzahl_Module_1)
            ' Module area (223) and peak power (224) are single values for the whole system, not
            ' per module group.
            XML_Schreiben(Xw, "AG-00-02-00-223-x", .Photovoltaikanlage.Flaeche_Modul)
            XML_Schreiben(Xw, "AG-00-02-00-224-x", .Photovoltaikanlage.Peakleistung_Modul)
            XML_Schreiben(Xw, "AG-00-02-00-225-x", .Photovoltaikanlage.Himmelsrichtung_1)
            XML_Schreiben(Xw, "AG-00-02-00-226-x", .Photovoltaikanlage.Neigung_1)
            XML_Schreiben(Xw, "AG-00-02-00-227-x", .Photovoltaikanlage.Gebaeudeintegration_1)
            ' Cell type, peak-power calculation and technology take 228 to 230, between the first
            ' module group and the billing type.
            XML_Schreiben(Xw, "AG-00-02-00-228-x", .Photovoltaikanlage.Zelltyp)
            XML_Schreiben(Xw, "AG-00-02-00-229-x", .Photovoltaikanlage.Berechnung_Peakleistung)
            XML_Schreiben(Xw, "AG-00-02-00-230-x", .Photovoltaikanlage.Technologie)

            ' Art_Verrechnung at 231 is the way the PV electricity is credited. Manuell_EE_PE
            ' follows at 232.
            XML_Schreiben(Xw, "AG-00-02-00-231-x", .Photovoltaikanlage.Art_Verrechnung)

            XML_Schreiben(Xw, "AG-00-02-00-232-x", .Photovoltaikanlage.Manuell_EE_PE)
            ' The storage flag (233) and the storage capacity (234) are separate keys. The
            ' capacity is saved even when no storage is present.
            XML_Schreiben(Xw, "AG-00-02-00-233-x", .Photovoltaikanlage.Speicher_vorhanden)

            XML_Schreiben(Xw, "AG-00-02-00-234-x", .Photovoltaikanlage.Speicherleistung)
            ' Photovoltaikanlage.Anzahl_Geschosse at 235 is separate from
            ' Wohnbau.Gebaeude_Vollgeschosse at 19.
            XML_Schreiben(Xw, "AG-00-02-00-235-x", .Photovoltaikanlage.Anzahl_Geschosse)
            ' The second module group uses keys 236 to 239, in the same field order as the first
            ' group.
            XML_Schreiben(Xw, "AG-00-02-00-236-x", .Photovoltaikanlage.Anzahl_Module_2)
            ' Group 2's direction at 237 is group 1's 225 plus 12, and group 3's at 242 is group
            ' 2's plus 5. There is no single offset that gets from one group to the next.
            XML_Schreiben(Xw, "AG-00-02-00-237-x", .Photovoltaikanlage.Himmelsrichtung_2)
            XML_Schreiben(Xw, "AG-00-02-00-238-x", .Photovoltaikanlage.Neigung_2)
            XML_Schreiben(Xw, "AG-00-02-00-239-x", .Photovoltaikanlage.Gebaeudeintegration_2)
            ' Key 240 is not written. The third module group uses keys 241 to 244.
            XML_Schreiben(Xw, "AG-00-02-00-241-x", .Photovoltaikanlage.Anzahl_Module_3)
            ' Anzahl_Module_3 at 241 starts the third group after the unused 240.
            XML_Schreiben(Xw, "AG-00-02-00-242-x", .Photovoltaikanlage.Himmelsrichtung_3)
            XML_Schreiben(Xw, "AG-00-02-00-243-x", .Photovoltaikanlage.Neigung_3)
            ' Gebaeudeintegration_3 at 244 is the last key of block 02.
            XML_Schreiben(Xw, "AG-00-02-00-244-x", .Photovoltaikanlage.Gebaeudeintegration_3)
            ' ----------------------------------------------------------------------------------------------------------
            XML_Schreiben(Xw, "AG-00-03-00-01-x", .Investitionskosten.Bauteil_Wand)
            ' Building-part costs use keys 01 to 09 and plant costs 10 to 15. Each run ends with
            ' its own Umlage value.
            XML_Schreiben(Xw, "AG-00-03-00-02-x", .Investitionskosten.Bauteil_Fenster)
            ' Each building part has its own key, 02 to 08, ahead of its Umlage at 09. A new
            ' building part cannot take 10, because that is the first plant key.
            XML_Schreiben(Xw, "AG-00-03-00-03-x", .Investitionskosten.Bauteil_Sohle)
            XML_Schreiben(Xw, "AG-00-03-00-04-x", .Investitionskosten.Bauteil_Decke)
            XML_Schreiben(Xw, "AG-00-03-00-05-x", .Investitionskosten.Bauteil_Dach)
            XML_Schreiben(Xw, "AG-00-03-00-06-x", .Investitionskosten.Bauteil_Dachfenster)
            XML_Schreiben(Xw, "AG-00-03-00-07-x", .Investitionskosten.Bauteil_Abseite)
            XML_Schreiben(Xw, "AG-00-03-00-08-x", .Investitionskosten.Bauteil_Keller)
            ' Bauteil_Umlage at 09 ends the building-part run, and the plant run starts directly
            ' at 10.
            XML_Schreiben(Xw, "AG-00-03-00-09-x", .Investitionskosten.Bauteil_Umlage)
            ' The plant costs run hot water, heating, ventilation, climate, lighting at 10 to 14,
            ' with Anlage_Umlage at 15.
            XML_Schreiben(Xw, "AG-00-03-00-10-x", .Investitionskosten.Anlage_Warmwasser)
            XML_Schreiben(Xw, "AG-00-03-00-11-x", .Investitionskosten.Anlage_Heizung)
            XML_Schreiben(Xw, "AG-00-03-00-12-x", .Investitionskosten.Anlage_Lueftung)
            XML_Schreiben(Xw, "AG-00-03-00-13-x", .Investitionskosten.Anlage_Klima)
            XML_Schreiben(Xw, "AG-00-03-00-14-x", .Investitionskosten.Anlage_Beleuchtung)
            ' Anlage_Umlage at 15 is the last key of block 03, so new cost entries there would
            ' start at 16.
            XML_Schreiben(Xw, "AG-00-03-00-15-x", .Investitionskosten.Anlage_Umlage)
            ' ----------------------------------------------------------------------------------------------------------
            XML_Schreiben(Xw, "AG-00-04-00-01-x", .EEWaermeG.Anforderung_1)
            ' The EEWaermeG values use keys 01 to 30 of the 04 block. The modernisation
            ' recommendations continue in the same block from key 31 onward.
            XML_Schreiben(Xw, "AG-00-04-00-02-x", .EEWaermeG.Anforderung_1_1)
            ' The requirement numbers in the member names are not the keys. Anforderung_1_2 is 03,
            ' and the three-level Anforderung_3_1_1 is 10.
            XML_Schreiben(Xw, "AG-00-04-00-03-x", .EEWaermeG.Anforderung_1_2)
            XML_Schreiben(Xw, "AG-00-04-00-04-x", .EEWaermeG.Anforderung_2)
            XML_Schreiben(Xw, "AG-00-04-00-05-x", .EEWaermeG.Anforderung_2_1)
            XML_Schreiben(Xw, "AG-00-04-00-06-x", .EEWaermeG.Anforderung_2_2)
            XML_Schreiben(Xw, "AG-00-04-00-07-x", .EEWaermeG.Anforderung_2_3)
            XML_Schreiben(Xw, "AG-00-04-00-08-x", .EEWaermeG.Anforderung_3)
            XML_Schreiben(Xw, "AG-00-04-00-09-x", .EEWaermeG.Anforderung_3_1)
            ' The sub-items of Anforderung_3_1 take 10 to 12, and Anforderung_3_2 and 3_3 follow
            ' at 13 and 14.
            XML_Schreiben(Xw, "AG-00-04-00-10-x", .EEWaermeG.Anforderung_3_1_1)
            XML_Schreiben(Xw, "AG-00-04-00-11-x", .EEWaermeG.Anforderung_3_1_2)
            XML_Schreiben(Xw, "AG-00-04-00-12-x", .EEWaermeG.Anforderung_3_1_3)
            XML_Schreiben(Xw, "AG-00-04-00-13-x", .EEWaermeG.Anforderung_3_2)
            XML_Schreiben(Xw, "AG-00-04-00-14-x", .EEWaermeG.Anforderung_3_3)

            ' Anforderung_4 to Anforderung_7 with their sub-items take 15 to 20. Anforderung_5 and
            ' Anforderung_7 have no sub-item.
            XML_Schreiben(Xw, "AG-00-04-00-15-x", .EEWaermeG.Anforderung_4)
            XML_Schreiben(Xw, "AG-00-04-00-16-x", .EEWaermeG.Anforderung_4_1)
            XML_Schreiben(Xw, "AG-00-04-00-17-x", .EEWaermeG.Anforderung_5)
            XML_Schreiben(Xw, "AG-00-04-00-18-x", .EEWaermeG.Anforderung_6)
            XML_Schreiben(Xw, "AG-00-04-00-19-x", .EEWaermeG.Anforderung_6_1)
            XML_Schreiben(Xw, "AG-00-04-00-20-x", .EEWaermeG.Anforderung_7)
            ' Energieausweis_Art_n is 20+n and Energieausweis_Anteil_n is 23+n. For example, Art_3
            ' is 23 and Anteil_3 is 26.
            XML_Schreiben(Xw, "AG-00-04-00-21-x", .EEWaermeG.Energieausweis_Art_1)
            XML_Schreiben(Xw, "AG-00-04-00-22-x", .EEWaermeG.Energieausweis_Art_2)
            XML_Schreiben(Xw, "AG-00-04-00-23-x", .EEWaermeG.Energieausweis_Art_3)
            XML_Schreiben(Xw, "AG-00-04-00-24-x", .EEWaermeG.Energieausweis_Anteil_1)
            XML_Schreiben(Xw, "AG-00-04-00-25-x", .EEWaermeG.Energieausweis_Anteil_2)
            XML_Schreiben(Xw, "AG-00-04-00-26-x", .EEWaermeG.Energieausweis_Anteil_3)
            ' The four tightened-requirement values take 27 to 30 and end the EEWaermeG run. Key
            ' 31 starts the recommendations.
            XML_Schreiben(Xw, "AG-00-04-00-27-x", .EEWaermeG.Energieausweis_verschaerft_nach_7_1_2)
            XML_Schreiben(Xw, "AG-00-04-00-28-x", .EEWaermeG.Energieausweis_verschaerft_nach_8)
            XML_Schreiben(Xw, "AG-00-04-00-29-x", .EEWaermeG.Energieausweis_PE_verschaerft)
            XML_Schreiben(Xw, "AG-00-04-00-30-x", .EEWaermeG.Energieausweis_HT_verschaerft)

            ' --------------------------------------------------------------------
            XML_Schreiben(Xw, "AG-00-04-00-31-x", .Modernisierungsempfehlungen(1).Bauteile)
            ' Together with slot 1 on the line above, recommendation slots 1 to 10 are written.
            ' Each key is its group base plus the slot number: Bauteile 30+n, Bauteile_Text 60+n,
            ' Beschreibung 90+n, Durchfuehrung 120+n, Durchfuehrung_Text 150+n, Amortisierung
            ' 180+n and Kosten 210+n. For example, Kosten of slot 7 is key 217 and Beschreibung of
            ' slot 10 is key 100. A slot 0, or any slot past 10, is never saved by this method.
            XML_Schreiben(Xw, "AG-00-04-00-32-x", .Modernisierungsempfehlungen(2).Bauteile)
            ' Bauteile of slot n is 30+n. The groups are 30 apart, so slots up to 30 would fit
            ' before a group ran into the next one; for example Bauteile slot 30 would be 60, and
            ' Bauteile_Text starts at 61.
            XML_Schreiben(Xw, "AG-00-04-00-33-x", .Modernisierungsempfehlungen(3).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-34-x", .Modernisierungsempfehlungen(4).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-35-x", .Modernisierungsempfehlungen(5).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-36-x", .Modernisierungsempfehlungen(6).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-37-x", .Modernisierungsempfehlungen(7).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-38-x", .Modernisierungsempfehlungen(8).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-39-x", .Modernisierungsempfehlungen(9).Bauteile)
            XML_Schreiben(Xw, "AG-00-04-00-40-x", .Modernisierungsempfehlungen(10).Bauteile)

            ' Bauteile_Text of slot n is 60+n. It is written separately from Bauteile at 30+n.
            XML_Schreiben(Xw, "AG-00-04-00-61-x", .Modernisierungsempfehlungen(1).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-62-x", .Modernisierungsempfehlungen(2).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-63-x", .Modernisierungsempfehlungen(3).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-64-x", .Modernisierungsempfehlungen(4).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-65-x", .Modernisierungsempfehlungen(5).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-66-x", .Modernisierungsempfehlungen(6).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-67-x", .Modernisierungsempfehlungen(7).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-68-x", .Modernisierungsempfehlungen(8).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-69-x", .Modernisierungsempfehlungen(9).Bauteile_Text)
            XML_Schreiben(Xw, "AG-00-04-00-70-x", .Modernisierungsempfehlungen(10).Bauteile_Text)

            ' Beschreibung of slot n is 90+n. Slot 10 lands on 100, which in block 04 is used by
            ' nothing else, although 100 is used in blocks 00, 01 and 02.
            XML_Schreiben(Xw, "AG-00-04-00-91-x", .Modernisierungsempfehlungen(1).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-92-x", .Modernisierungsempfehlungen(2).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-93-x", .Modernisierungsempfehlungen(3).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-94-x", .Modernisierungsempfehlungen(4).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-95-x", .Modernisierungsempfehlungen(5).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-96-x", .Modernisierungsempfehlungen(6).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-97-x", .Modernisierungsempfehlungen(7).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-98-x", .Modernisierungsempfehlungen(8).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-99-x", .Modernisierungsempfehlungen(9).Beschreibung)
            XML_Schreiben(Xw, "AG-00-04-00-100-x", .Modernisierungsempfehlungen(10).Beschreibung)

            ' Durchfuehrung of slot n is 120+n. Slot 1 is 121 and slot 10 is 130.
            XML_Schreiben(Xw, "AG-00-04-00-121-x", .Modernisierungsempfehlungen(1).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-122-x", .Modernisierungsempfehlungen(2).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-123-x", .Modernisierungsempfehlungen(3).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-124-x", .Modernisierungsempfehlungen(4).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-125-x", .Modernisierungsempfehlungen(5).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-126-x", .Modernisierungsempfehlungen(6).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-127-x", .Modernisierungsempfehlungen(7).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-128-x", .Modernisierungsempfehlungen(8).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-129-x", .Modernisierungsempfehlungen(9).Durchfuehrung)
            XML_Schreiben(Xw, "AG-00-04-00-130-x", .Modernisierungsempfehlungen(10).Durchfuehrung)


            ' Durchfuehrung_Text of slot n is 150+n, so it is always 30 above the Durchfuehrung of
            ' the same slot.
            XML_Schreiben(Xw, "AG-00-04-00-151-x", .Modernisierungsempfehlungen(1).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-152-x", .Modernisierungsempfehlungen(2).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-153-x", .Modernisierungsempfehlungen(3).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-154-x", .Modernisierungsempfehlungen(4).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-155-x", .Modernisierungsempfehlungen(5).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-156-x", .Modernisierungsempfehlungen(6).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-157-x", .Modernisierungsempfehlungen(7).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-158-x", .Modernisierungsempfehlungen(8).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-159-x", .Modernisierungsempfehlungen(9).Durchfuehrung_Text)
            XML_Schreiben(Xw, "AG-00-04-00-160-x", .Modernisierungsempfehlungen(10).Durchfuehrung_Text)


            ' Amortisierung of slot n is 180+n. For example, slot 4 is 184.
            XML_Schreiben(Xw, "AG-00-04-00-181-x", .Modernisierungsempfehlungen(1).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-182-x", .Modernisierungsempfehlungen(2).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-183-x", .Modernisierungsempfehlungen(3).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-184-x", .Modernisierungsempfehlungen(4).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-185-x", .Modernisierungsempfehlungen(5).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-186-x", .Modernisierungsempfehlungen(6).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-187-x", .Modernisierungsempfehlungen(7).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-188-x", .Modernisierungsempfehlungen(8).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-189-x", .Modernisierungsempfehlungen(9).Amortisierung)
            XML_Schreiben(Xw, "AG-00-04-00-190-x", .Modernisierungsempfehlungen(10).Amortisierung)

            ' Kosten of slot n is 210+n. With slot 10 at 220, the numbers 221 to 299 stay unused
            ' before the ErneuerbareEnergien keys at 300.
            XML_Schreiben(Xw, "AG-00-04-00-211-x", .Modernisierungsempfehlungen(1).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-212-x", .Modernisierungsempfehlungen(2).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-213-x", .Modernisierungsempfehlungen(3).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-214-x", .Modernisierungsempfehlungen(4).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-215-x", .Modernisierungsempfehlungen(5).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-216-x", .Modernisierungsempfehlungen(6).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-217-x", .Modernisierungsempfehlungen(7).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-218-x", .Modernisierungsempfehlungen(8).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-219-x", .Modernisierungsempfehlungen(9).Kosten)
            XML_Schreiben(Xw, "AG-00-04-00-220-x", .Modernisierungsempfehlungen(10).Kosten)
            ' ----------------------------------------------------------------------------------------------------------

            XML_Schreiben(Xw, "AG-00-04-00-300-x", .ErneuerbareEnergien.Energieausweis_Art_1)
            ' These members have the same names as the EEWaermeG members Energieausweis_Art_1/2
            ' and Energieausweis_Anteil_1/2 above (keys 21 to 25). They are separate values stored
            ' under separate keys.
            XML_Schreiben(Xw, "AG-00-04-00-301-x", .ErneuerbareEnergien.Energieausweis_Art_2)
            ' ErneuerbareEnergien has only two Art/Anteil pairs (300 to 303), while EEWaermeG has
            ' three. The numbering runs Art_1, Art_2, Anteil_1, Anteil_2.
            XML_Schreiben(Xw, "AG-00-04-00-302-x", .ErneuerbareEnergien.Energieausweis_Anteil_1)
            XML_Schreiben(Xw, "AG-00-04-00-303-x", .ErneuerbareEnergien.Energieausweis_Anteil_2)
            ' The two Pflichterfuellung values at 304 and 305 have no counterpart in EEWaermeG.
            XML_Schreiben(Xw, "AG-00-04-00-304-x", .ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1)
            XML_Schreiben(Xw, "AG-00-04-00-305-x", .ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2)
            ' Keys 306 to 312 hold the individual GEG conditions as separate values. Each
            ' condition has its own key, and the paragraph number in a member name is not part of
            ' that key.
            XML_Schreiben(Xw, "AG-00-04-00-306-x", .ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten)
            XML_Schreiben(Xw, "AG-00-04-00-307-x", .ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten)
            XML_Schreiben(Xw, "AG-00-04-00-308-x", .ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34)
            XML_Schreiben(Xw, "AG-00-04-00-309-x", .ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten)
            XML_Schreiben(Xw, "AG-00-04-00-310-x", .ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_19_unterschritten)
            XML_Schreiben(Xw, "AG-00-04-00-311-x", .ErneuerbareEnergien.Energieausweis_spezifischer_Transmissionswaermeverlust_verschaerft)
            ' The GEG 52 renovation condition at 312 ends this group. Keys 313 to 319 of block 04
            ' are unused.
            XML_Schreiben(Xw, "AG-00-04-00-312-x", .ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_52_Renovierung_eingehalten)

            ' Nachweise nach EE nach GeG ------------------------------------------------------------------------------ 
            XML_Schreiben(Xw, "AG-00-04-00-320-x", .ErneuerbareEnergien.Berechnungsart)
            ' Keys 321 to 334 run consecutively. The paragraph number in each member name is not
            ' part of its key; for example, Para_40 is stored as 328.
            XML_Schreiben(Xw, "AG-00-04-00-321-x", .ErneuerbareEnergien.Para_35)
            ' Para_35 is followed by its sub-items Para_35_1 and Para_35_2 at 322 and 323, so from
            ' Para_36 onward the key is 288 plus the paragraph number. For example, Para_44 is
            ' 332.
            XML_Schreiben(Xw, "AG-00-04-00-322-x", .ErneuerbareEnergien.Para_35_1)
            XML_Schreiben(Xw, "AG-00-04-00-323-x", .ErneuerbareEnergien.Para_35_2)
            XML_Schreiben(Xw, "AG-00-04-00-324-x", .ErneuerbareEnergien.Para_36)
            XML_Schreiben(Xw, "AG-00-04-00-325-x", .ErneuerbareEnergien.Para_37)
            XML_Schreiben(Xw, "AG-00-04-00-326-x", .ErneuerbareEnergien.Para_38)
            XML_Schreiben(Xw, "AG-00-04-00-327-x", .ErneuerbareEnergien.Para_39)
            XML_Schreiben(Xw, "AG-00-04-00-328-x", .ErneuerbareEnergien.Para_40)
            XML_Schreiben(Xw, "AG-00-04-00-329-x", .ErneuerbareEnergien.Para_41)
            XML_Schreiben(Xw, "AG-00-04-00-330-x", .ErneuerbareEnergien.Para_42)
            XML_Schreiben(Xw, "AG-00-04-00-331-x", .ErneuerbareEnergien.Para_43)
            XML_Schreiben(Xw, "AG-00-04-00-332-x", .ErneuerbareEnergien.Para_44)
            XML_Schreiben(Xw, "AG-00-04-00-333-x", .ErneuerbareEnergien.Para_45)
            ' Para_45_1 at 334 follows Para_45 at 333 and ends this run.
            XML_Schreiben(Xw, "AG-00-04-00-334-x", .ErneuerbareEnergien.Para_45_1)

            '-------------------------------------------------------------------------------------------------------------
            XML_Schreiben(Xw, "AG-00-04-00-339-x", .ErneuerbareEnergien_ab_2024.Art_der_Erfuellung)
            ' This group starts at key 339, just below the 340 run. Keys 313 to 319 and 335 to 338
            ' are not written.
            XML_Schreiben(Xw, "AG-00-04-00-340-x", .ErneuerbareEnergien_ab_2024.fuer_Heizung)
            ' Heating and hot water are separate flags at 340 and 341. Both are written whatever
            ' Art_der_Erfuellung says.
            XML_Schreiben(Xw, "AG-00-04-00-341-x", .ErneuerbareEnergien_ab_2024.fuer_Warmwasser)
            ' The way the requirement is met is saved as several separate flags: the 65 percent
            ' rule at 342, flat-rate fulfilment at 343, by calculation at 352, and without the 65
            ' percent rule at 353.
            XML_Schreiben(Xw, "AG-00-04-00-342-x", .ErneuerbareEnergien_ab_2024.Erfuellung_65_EE_Regel)
            XML_Schreiben(Xw, "AG-00-04-00-343-x", .ErneuerbareEnergien_ab_2024.Erfuellung_pauschal)
            ' The system types at 344 to 351 each have their own key, so several can be saved
            ' together.
            XML_Schreiben(Xw, "AG-00-04-00-344-x", .ErneuerbareEnergien_ab_2024.Hausuebergabestation)
            XML_Schreiben(Xw, "AG-00-04-00-345-x", .ErneuerbareEnergien_ab_2024.Waermepumpe)
            XML_Schreiben(Xw, "AG-00-04-00-346-x", .ErneuerbareEnergien_ab_2024.Stromdirektheizung)
            XML_Schreiben(Xw, "AG-00-04-00-347-x", .ErneuerbareEnergien_ab_2024.Solarthermische_Anlage)
            XML_Schreiben(Xw, "AG-00-04-00-348-x", .ErneuerbareEnergien_ab_2024.Heizungsanlage_Biomasse)
            XML_Schreiben(Xw, "AG-00-04-00-349-x", .ErneuerbareEnergien_ab_2024.Waermepumpe_Hybrid)
            XML_Schreiben(Xw, "AG-00-04-00-350-x", .ErneuerbareEnergien_ab_2024.Solarthermie_Hybrid)
            XML_Schreiben(Xw, "AG-00-04-00-351-x", .ErneuerbareEnergien_ab_2024.dezentrale_elektr_Warmwasser)
            XML_Schreiben(Xw, "AG-00-04-00-352-x", .ErneuerbareEnergien_ab_2024.Erfuellung_Berechnung)
            XML_Schreiben(Xw, "AG-00-04-00-353-x", .ErneuerbareEnergien_ab_2024.Erfuellung_ohne_65_EE_Regel)
            ' Further entries at 354 and supplementary explanations at 355 are separate values.
            XML_Schreiben(Xw, "AG-00-04-00-354-x", .ErneuerbareEnergien_ab_2024.weitere_Eintraege_in_der_Anlage)
            XML_Schreiben(Xw, "AG-00-04-00-355-x", .ErneuerbareEnergien_ab_2024.Ergaenzende_Erlaeuterungen_EE)
            ' The five Zusatz_ entries at 356 to 360 go with system types listed earlier, but each
            ' is a separate key that is not derived from its type flag.
            XML_Schreiben(Xw, "AG-00-04-00-356-x", .ErneuerbareEnergien_ab_2024.Zusatz_Waermepumpe)
            XML_Schreiben(Xw, "AG-00-04-00-357-x", .ErneuerbareEnergien_ab_2024.Zusatz_Solaranlage)
            XML_Schreiben(Xw, "AG-00-04-00-358-x", .ErneuerbareEnergien_ab_2024.Zusatz_Stromdirektheizung)
            XML_Schreiben(Xw, "AG-00-04-00-359-x", .ErneuerbareEnergien_ab_2024.Zusatz_Solarthermie_Hybridheizung)
            ' Zusatz_Waermepumpen_Hybridheizung at 360 is the last key of block 04.
            XML_Schreiben(Xw, "AG-00-04-00-360-x", .ErneuerbareEnergien_ab_2024.Zusatz_Waermepumpen_Hybridheizung)


            ' The Wohnbau_18599 group reuses the suffixes 02, 03, 23 and 29, which the 01 block
            ' gives to Nichtwohnbau's Waermebrueckenfaktor, Waermebrueckenfaktor_Wert,
            ' Anlass_der_Berechnung and Foerderbedingungen. Only the 05 prefix keeps these keys
            ' apart.
            XML_Schreiben(Xw, "AG-00-05-00-02-x", .Wohnbau_18599.Waermebrueckenfaktor)
            ' Wohnbau_18599 does not use key 01 of block 05. Its first value is
            ' Waermebrueckenfaktor at 02.
            XML_Schreiben(Xw, "AG-00-05-00-03-x", .Wohnbau_18599.Waermebrueckenfaktor_Wert)
            XML_Schreiben(Xw, "AG-00-05-00-23-x", .Wohnbau_18599.Anlass_der_Berechnung)
            ' Wohnbau_18599.Gebaeudetyp takes 24, between Anlass_der_Berechnung at 23 and
            ' Foerderbedingungen at 29. Keys 25 to 28 are unused.
            XML_Schreiben(Xw, "AG-00-05-00-24-x", .Wohnbau_18599.Gebaeudetyp)
            XML_Schreiben(Xw, "AG-00-05-00-29-x", .Wohnbau_18599.Foerderbedingungen)
            ' Anlass_der_Berechnung_Typ at 30 goes with Anlass_der_Berechnung at 23 of the same
            ' block.
            XML_Schreiben(Xw, "AG-00-05-00-30-x", .Wohnbau_18599.Anlass_der_Berechnung_Typ)
            ' The six class values here run Plus, EE, NH, WPB, KFN, KNN at 31 to 36. In block 01
            ' the same names are in a different order, so a class has a different suffix in each
            ' block.
            XML_Schreiben(Xw, "AG-00-05-00-31-x", .Wohnbau_18599.Foerderbedingungen_Plus_Klasse)
            XML_Schreiben(Xw, "AG-00-05-00-32-x", .Wohnbau_18599.Foerderbedingungen_EE_Klasse)
            XML_Schreiben(Xw, "AG-00-05-00-33-x", .Wohnbau_18599.Foerderbedingungen_NH_Klasse)
            XML_Schreiben(Xw, "AG-00-05-00-34-x", .Wohnbau_18599.Foerderbedingungen_WPB_Klasse)
            XML_Schreiben(Xw, "AG-00-05-00-35-x", .Wohnbau_18599.Foerderbedingungen_KFN_Klasse)
            ' Foerderbedingungen_KNN_Klasse at 36 is the last key of block 05.
            XML_Schreiben(Xw, "AG-00-05-00-36-x", .Wohnbau_18599.Foerderbedingungen_KNN_Klasse)

            '--------------------------------------------------------------------------
            XML_Schreiben(Xw, "AG-00-06-00-00-x", .KfW.Strasseundhausnummer)
            ' Unlike the other groups, the KfW group starts at key 00 and runs without gaps to 53.
            ' The trailing comments name the matching entry for each value.
            XML_Schreiben(Xw, "AG-00-06-00-01-x", .KfW.PLZ)
            ' The KfW address at 00 to 02 is a separate copy. Block 00 holds the object address
            ' under 10 to 12 and the house number separately at 17, and this method does not
            ' compare the two.
            XML_Schreiben(Xw, "AG-00-06-00-02-x", .KfW.Ort)
            XML_Schreiben(Xw, "AG-00-06-00-03-x", .KfW.Berechnungsart)                      'KBS-Auswertung
            XML_Schreiben(Xw, "AG-00-06-00-04-x", .KfW.Bauart)                              'KBS-Auswertung
            XML_Schreiben(Xw, "AG-00-06-00-05-x", .KfW.Gebaeudetyp)                         'KBS-Auswertung
            ' The area and volume values at 06 to 10 are taken from the KfW structure as they are.
            ' This method does not compute them from the Wohnbau values in block 02.
            XML_Schreiben(Xw, "AG-00-06-00-06-x", .KfW.Gebaeudevolumen)                     'Gebaeudedaten-Energiebezugsflaechen-Volumen
            XML_Schreiben(Xw, "AG-00-06-00-07-x", .KfW.Gebaeudenutzflaeche)                 'Gebaeudedaten-Energiebezugsflaechen-Nutzflaeche
            XML_Schreiben(Xw, "AG-00-06-00-08-x", .KfW.Umfassungsflaeche)                   'Gebaeudedaten-Energiebezugsflaechen-Umfassungsflaeche
            XML_Schreiben(Xw, "AG-00-06-00-09-x", .KfW.Fensterflaeche)                      'Gebaeudedaten-Energiebezugsflaechen-Fensterflaeche
            XML_Schreiben(Xw, "AG-00-06-00-10-x", .KfW.Aussentuerflaeche)                   'Gebaeudedaten-Energiebezugsflaechen-Aussentuerflaeche
            ' Effizienzhausniveau (11) is followed by object and reference pairs: primary energy
            ' at 12/13 and transmission heat loss at 14/15.
            XML_Schreiben(Xw, "AG-00-06-00-11-x", .KfW.Effizienzhausniveau)                 'Ergebnis_KBS-Auswertung
            XML_Schreiben(Xw, "AG-00-06-00-12-x", .KfW.Jahresprimaerenergiebedarf_Objekt)   'Jahresprimaerenergiebedarf-Gebaeude
            XML_Schreiben(Xw, "AG-00-06-00-13-x", .KfW.Jahresprimaerenergiebedarf_Referenz) 'Jahresprimaerenergiebedarf-Referenzgebaeude
            XML_Schreiben(Xw, "AG-00-06-00-14-x", .KfW.Transmissionswaermeverlust_Objekt)   'Transmissionswaermeverlust-Gebaeude
            XML_Schreiben(Xw, "AG-00-06-00-15-x", .KfW.Transmissionswaermeverlust_Referenz) 'Transmissionswaermeverlust-Referenzgebaeude
            ' The three savings values for final energy, primary energy and CO2 take 16 to 18.
            XML_Schreiben(Xw, "AG-00-06-00-16-x", .KfW.Einsparungen_Endenergie)             'Einsparungen-Endenergie
            XML_Schreiben(Xw, "AG-00-06-00-17-x", .KfW.Einsparungen_Primaerenergie)         'Einsparungen-Primaerenergie
            XML_Schreiben(Xw, "AG-00-06-00-18-x", .KfW.Einsparungen_CO2)                    'Einsparungen-CO2
            ' The two thermal-bridge approaches, flat-rate and differentiated, are separate keys,
            ' 19 and 20.
            XML_Schreiben(Xw, "AG-00-06-00-19-x", .KfW.Waermebrueckenansatz_Pauschalerwert) 'Einsparungen-Waermebrueckenansatz-Pauschalerwert
            XML_Schreiben(Xw, "AG-00-06-00-20-x", .KfW.Waermebrueckenansatz_Differenzierterwert)    'Einsparungen-Waermebrueckenansatz-Differenzierterwert
            ' The solar thermal data take 21 to 29, each value under its own key: hot water
            ' (21/22), heating support (23 to 25), collectors (26/27), heat output (28) and
            ' circuit temperature (29).
            XML_Schreiben(Xw, "AG-00-06-00-21-x", .KfW.Solarthermischeanlage_Trinkwasserbereitung_vorhanden)    'Solarthermische Anlage-Trinkwasserbereitung-Anlage vorhanden
            XML_Schreiben(Xw, "AG-00-06-00-22-x", .KfW.Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil) 'Solarthermische Anlage-Trinkwasserbereitung-Deckungsanteil
            XML_Schreiben(Xw, "AG-00-06-00-23-x", .KfW.Solarthermischeanlage_Heizungsunterstuetzung_vorhanden) 'Solarthermische Anlage-Heizungsunterstuetzung-Anlage vorhanden
            XML_Schreiben(Xw, "AG-00-06-00-24-x", .KfW.Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil)    'Solarthermische Anlage-Heizungsunterstuetzung-Deckungsanteil
            XML_Schreiben(Xw, "AG-00-06-00-25-x", .KfW.Solarthermischeanlage_Heizungsunterstuetzung_Simulation)  'Solarthermische Anlage-Heizungsunterstuetzung-Simulation
            XML_Schreiben(Xw, "AG-00-06-00-26-x", .KfW.Solarthermischeanlage_Kollektoren_Kollektorenart)  'Solarthermische Anlage-Kollektoren-Kollektorenart
            XML_Schreiben(Xw, "AG-00-06-00-27-x", .KfW.Solarthermischeanlage_Kollektoren_Kollektorengroesse)  'Solarthermische Anlage-Kollektoren-Kollektorengrosse
            XML_Schreiben(Xw, "AG-00-06-00-28-x", .KfW.Solarthermischeanlage_Waermeabgabe)  'Solarthermische Anlage-Waermeabgabe
            XML_Schreiben(Xw, "AG-00-06-00-29-x", .KfW.Solarthermischeanlage_Heizkreistemperatur)   'Solarthermische Anlage-Heizkreistemperatur
            ' The PV data at 30 to 34 are separate from Photovoltaikanlage in block 02. Both sets
            ' are written, and neither is copied from the other here.
            XML_Schreiben(Xw, "AG-00-06-00-30-x", .KfW.Anlagenstromerzeugung_Photovoltaikanlage_vorhanden)    'Anlagenstromerzeugung-Photovoltaikanlage-Anlage vorhanden
            XML_Schreiben(Xw, "AG-00-06-00-31-x", .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Simulation)  'Anlagenstromerzeugung-Photovoltaikanlage-Simulation
            XML_Schreiben(Xw, "AG-00-06-00-32-x", .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag) 'Anlagenstromerzeugung-Photovoltaikanlage-Jahresertrag PV-Anlage
            XML_Schreiben(Xw, "AG-00-06-00-33-x", .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Flaeche) 'Anlagenstromerzeugung-Photovoltaikanlage-Flaeche
            XML_Schreiben(Xw, "AG-00-06-00-34-x", .KfW.Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung)  'Anlagenstromerzeugung-Photovoltaikanlage-Peakleistung
            ' Wind power (35/36) and CHP (37/38) each store a present flag followed by an annual
            ' yield. The storage capacity at 39 ends the generation group.
            XML_Schreiben(Xw, "AG-00-06-00-35-x", .KfW.Anlagenstromerzeugung_Windkraftanlage_vorhanden)    'Anlagenstromerzeugung-Windkraftanlage-Anlage vorhanden
            XML_Schreiben(Xw, "AG-00-06-00-36-x", .KfW.Anlagenstromerzeugung_Windkraftanlage_Jahresertrag) 'Anlagenstromerzeugung-Windkraftanlage-Jahresertrag Windkraftanlage
            XML_Schreiben(Xw, "AG-00-06-00-37-x", .KfW.Anlagenstromerzeugung_KWKanlage_vorhanden)    'Anlagenstromerzeugung-KWKanlage-Anlage vorhanden
            XML_Schreiben(Xw, "AG-00-06-00-38-x", .KfW.Anlagenstromerzeugung_KWKanlage_Jahresertrag) 'Anlagenstromerzeugung-KWKanlage-Jahresertrag KWK-Anlage
            XML_Schreiben(Xw, "AG-00-06-00-39-x", .KfW.Anlagenstromerzeugung_Stromspeicherkapazitaet)  'Anlagenstromerzeugung-Stromspeicherkapazitaet
            ' The eight coverage shares take 40 to 47, one key per energy source.
            XML_Schreiben(Xw, "AG-00-06-00-40-x", .KfW.EEdeckungsanteile_Solarthermie)  'EErzeugung-Deckungsanteile-Solarthermie
            XML_Schreiben(Xw, "AG-00-06-00-41-x", .KfW.EEdeckungsanteile_Eigenerzeugungstrom)   'EErzeugung-Deckungsanteile-Eigenerzeugungstrom
            XML_Schreiben(Xw, "AG-00-06-00-42-x", .KfW.EEdeckungsanteile_Geothermie)    'EErzeugung-Deckungsanteile-Geothermie
            XML_Schreiben(Xw, "AG-00-06-00-43-x", .KfW.EEdeckungsanteile_Umweltwaerme)  'EErzeugung-Deckungsanteile-Umweltwaerme
            XML_Schreiben(Xw, "AG-00-06-00-44-x", .KfW.EEdeckungsanteile_Abwaermeabwasser) 'EErzeugung-Deckungsanteile-Abwaermeabwasser
            XML_Schreiben(Xw, "AG-00-06-00-45-x", .KfW.EEdeckungsanteile_Verfeuerungfesterbiomasse)    'EErzeugung-Deckungsanteile-Verfeuerung fester Biomasse
            XML_Schreiben(Xw, "AG-00-06-00-46-x", .KfW.EEdeckungsanteile_Verfeuerunggasfoermigebiomasse)    'EErzeugung-Deckungsanteile-Verfeuerung gasfoermiger Biomasse
            XML_Schreiben(Xw, "AG-00-06-00-47-x", .KfW.EEdeckungsanteile_Fernwaerme)    'EErzeugung-Deckungsanteile-Fernwaerme
            ' The applicant data take 48 to 53, from salutation through to housing stock.
            XML_Schreiben(Xw, "AG-00-06-00-48-x", .KfW.Antragstellerangaben_Anrede)  'Antragsteller-Anrede
            XML_Schreiben(Xw, "AG-00-06-00-49-x", .KfW.Antragstellerangaben_Vorname) 'Antragsteller-Vorname
            XML_Schreiben(Xw, "AG-00-06-00-50-x", .KfW.Antragstellerangaben_Name) 'Antragsteller-Nachname
            XML_Schreiben(Xw, "AG-00-06-00-51-x", .KfW.Antragstellerangaben_Antragstellertyp)    'Antragsteller-Antragstellertyp
            XML_Schreiben(Xw, "AG-00-06-00-52-x", .KfW.Antragstellerangaben_Anzahlwohnungen) 'Antragsteller-Anzahl der Wohnungen
            ' Antragstellerangaben_Wohnungsbestand at 53 is the last value written. A new value
            ' has to go before the WriteEndElement call that follows.
            XML_Schreiben(Xw, "AG-00-06-00-53-x", .KfW.Antragstellerangaben_Wohnungsbestand) 'Antragsteller-Wohnungsbestand
            ' Closes the "Allgemein" element opened at the start. Anything written after this line
            ' no longer belongs to this section.
            Xw.WriteEndElement()
        End With

    End Sub

End Module
