' Writes the project data part of an energy certificate export as a fixed sequence of
' XML_Schreiben calls on one XmlWriter. Every value comes from the shared VB_Allgemein state:
' Energieausweis, Projektadressen, ErneuerbareEnergien_ab_2024 and Bewertung. Stored integer
' selections are turned into fixed German text values or into groups of true/false flags. The
' renewable-energy block is added only when the GEG argument is 2024 or later, and everything else
' is written for every year. The writer receives the fields in call order, so reordering calls
' changes the order of the output.
Imports System.Xml

Partial Module Modul_Speichern_Laden
    ''' <summary>
    ''' GEG is read only by the Select Case near the end, so any value below 2024 gives the same
    ''' output as the 2020/2023 layout. Nothing here opens or closes an enclosing element, so the
    ''' caller must have Xw positioned where these fields belong.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Projektdaten_Schreiben(ByVal Xw As XmlWriter, ByVal GEG As Integer)
#Region "GEG 2020 ESA,GM 2023 ESA"

        ' The registration number is always written with empty text and is not taken from any
        ' project state.
        XML_Schreiben(Xw, "n1:Registriernummer", "")
        ' ToShortDateString formats with the current culture, so Datum_XML receives date text
        ' whose format depends on that culture.
        XML_Schreiben(Xw, "n1:Ausstellungsdatum", Datum_XML(VB_Allgemein.Energieausweis.Ausstellungsdatum.ToShortDateString))
        XML_Schreiben(Xw, "n1:Bundesland", VB_Allgemein.Projektadressen.Objekt_Bundesland_Text.ToString)
        ' The postal code is passed through PLZ_Anonym rather than being written directly.
        XML_Schreiben(Xw, "n1:Postleitzahl", PLZ_Anonym(VB_Allgemein.Projektadressen.Objekt_PLZ.ToString))
        ' None of these Select Case blocks has a Case Else. An index outside the listed cases
        ' writes no element at all, so the field is missing from the output instead of falling
        ' back to a default.
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Gebaudeteil
            Case 0 : XML_Schreiben(Xw, "n1:Gebaeudeteil", "Ganzes Gebäude")
            Case 1 : XML_Schreiben(Xw, "n1:Gebaeudeteil", "Teil des Wohngebäudes")
            Case 2 : XML_Schreiben(Xw, "n1:Gebaeudeteil", "Teil des Nichtwohngebäudes")
        End Select
        XML_Schreiben(Xw, "n1:Baujahr-Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude.ToString)
        ' Indices 0 to 10 map to age class text, so a stored 6 writes "1984...1994". The same
        ' table is repeated below for the heat generator, and any change to the ranges has to be
        ' made in both places.
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude
            Case 0 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "bis 1918")
            Case 1 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1919...1948")
            Case 2 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1949...1957")
            Case 3 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1958...1968")
            Case 4 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1969...1978")
            Case 5 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1979...1983")
            Case 6 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1984...1994")
            Case 7 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "1995...2002")
            Case 8 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "2003...2009")
            Case 9 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "2010...2016")
            Case 10 : XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", "ab 2017")
        End Select
        XML_Schreiben(Xw, "n1:Baujahr-Waermeerzeuger", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage.ToString)
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage
            Case 0 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "bis 1918")
            Case 1 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1919...1948")
            Case 2 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1949...1957")
            Case 3 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1958...1968")
            Case 4 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1969...1978")
            Case 5 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1979...1983")
            Case 6 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1984...1994")
            Case 7 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "1995...2002")
            Case 8 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "2003...2009")
            Case 9 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "2010...2016")
            Case 10 : XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", "ab 2017")
        End Select
        XML_Schreiben(Xw, "n1:wesentliche-Energietraeger-Heizung", String_Schreiben(VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Heizung, 1, 94))
        XML_Schreiben(Xw, "n1:wesentliche-Energietraeger-Warmwasser", String_Schreiben(VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Warmwasser, 1, 94))
        XML_Schreiben(Xw, "n1:Erneuerbare-Art", String_Schreiben(VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text, 1, 63))
        XML_Schreiben(Xw, "n1:Erneuerbare-Verwendung", String_Schreiben(VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung, 1, 74))
        ' One ventilation index is written as four flags, with exactly one set to true. For
        ' example, 2 sets only the Anlage-o-WRG flag. An index outside 0 to 3 writes none of the
        ' four flags.
        Select Case VB_Allgemein.Energieausweis.Lueftungskonzept
            Case 0
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "true")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "false")
            Case 1
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "true")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "false")
            Case 2
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "true")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "false")
            Case 3
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "true")
        End Select
        ' The four cooling flags are independent booleans, so any combination, including all
        ' false, is possible. Each of the four elements is always present in the output.
        If VB_Allgemein.Energieausweis.Kuehlungsart_passive_kuehlung = True Then XML_Schreiben(Xw, "n1:Kuehlungsart-passive-Kuehlung", "true") Else XML_Schreiben(Xw, "n1:Kuehlungsart-passive-Kuehlung", "false")
        If VB_Allgemein.Energieausweis.Kuehlungsart_Strom = True Then XML_Schreiben(Xw, "n1:Kuehlungsart-Strom", "true") Else XML_Schreiben(Xw, "n1:Kuehlungsart-Strom", "false")
        If VB_Allgemein.Energieausweis.Kuehlungsart_Waerme = True Then XML_Schreiben(Xw, "n1:Kuehlungsart-Waerme", "true") Else XML_Schreiben(Xw, "n1:Kuehlungsart-Waerme", "false")
        If VB_Allgemein.Energieausweis.Kuehlungsart_gelieferte_Kaelte = True Then XML_Schreiben(Xw, "n1:Kuehlungsart-gelieferte-Kaelte", "true") Else XML_Schreiben(Xw, "n1:Kuehlungsart-gelieferte-Kaelte", "false")

        ' When the system is flagged as not subject to inspection, only that one element is
        ' written. Otherwise that element is left out, and the count, the size flags and the
        ' inspection due date are written in its place.
        If VB_Allgemein.Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage = True Then
            XML_Schreiben(Xw, "n1:Keine-inspektionspflichtige-Anlage", "true")
        Else
            XML_Schreiben(Xw, "n1:Anzahl-Klimanlagen", Wert_Schreiben(VB_Allgemein.Energieausweis.Klimaanlage_Anzahl, 0))
            ' Klimaanlage_Art values 0 to 2 set exactly one of the three size flags. Any other
            ' value writes no size flags, but the count and the due date are still written.
            Select Case VB_Allgemein.Energieausweis.Klimaanlage_Art
                Case 0
                    XML_Schreiben(Xw, "n1:Anlage-groesser-12kW-ohneGA", "true")
                    XML_Schreiben(Xw, "n1:Anlage-groesser-12kW-mitGA", "false")
                    XML_Schreiben(Xw, "n1:Anlage-groesser-70kW", "false")
                Case 1
                    XML_Schreiben(Xw, "n1:Anlage-groesser-12kW-ohneGA", "false")
                    XML_Schreiben(Xw, "n1:Anlage-groesser-12kW-mitGA", "true")
                    XML_Schreiben(Xw, "n1:Anlage-groesser-70kW", "false")
                Case 2
                    XML_Schreiben(Xw, "n1:Anlage-groesser-12kW-ohneGA", "false")
                    XML_Schreiben(Xw, "n1:Anlage-groesser-12kW-mitGA", "false")
                    XML_Schreiben(Xw, "n1:Anlage-groesser-70kW", "true")
            End Select
            XML_Schreiben(Xw, "n1:Faelligkeitsdatum-Inspektion", Datum_XML(VB_Allgemein.Energieausweis.Klimaanlage_faelligkeit_Inspektion.ToShortDateString))
        End If

#End Region 'GEG 2020 ESA,GM 2023 ESA                  ' GEG 2020 ESA , GM 2023 ESA -> Projektdaten

#Region "ab 2024 ESA"
        ' Because of Case Is >= 2024, a GEG of 2023 or lower skips this whole block, while every
        ' later year gets the same fields.
        Select Case GEG
            Case Is >= 2024
                If VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_65_EE_Regel = True Then XML_Schreiben(Xw, "n1:Nutzung-zur-Erfuellung-von-EE-neue-Anlage", "true") Else XML_Schreiben(Xw, "n1:Nutzung-zur-Erfuellung-von-EE-neue-Anlage", "false")
                If VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Warmwasser = True Then XML_Schreiben(Xw, "n1:EE-Angabe-Warmwasser", "true") Else XML_Schreiben(Xw, "n1:EE-Angabe-Warmwasser", "false")
                If VB_Allgemein.ErneuerbareEnergien_ab_2024.fuer_Heizung = True Then XML_Schreiben(Xw, "n1:EE-Angabe-Heizung", "true") Else XML_Schreiben(Xw, "n1:EE-Angabe-Heizung", "false")
                ' Art_der_Erfuellung 1 writes the eight system-type flags. The values 0, 2 and 3
                ' write only the "no flat-rate option" element, and any other value writes
                ' neither.
                Select Case VB_Allgemein.ErneuerbareEnergien_ab_2024.Art_der_Erfuellung
                    Case 0, 2, 3
                        XML_Schreiben(Xw, "n1:Keine-Pauschale-Erfuellungsoptionen-Anlagentyp", "true")
                    Case 1
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Hausuebergabestation = True Then XML_Schreiben(Xw, "n1:Hausuebergabestation", "true") Else XML_Schreiben(Xw, "n1:Hausuebergabestation", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Waermepumpe = True Then XML_Schreiben(Xw, "n1:Waermepumpe", "true") Else XML_Schreiben(Xw, "n1:Waermepumpe", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Stromdirektheizung = True Then XML_Schreiben(Xw, "n1:Stromdirektheizung", "true") Else XML_Schreiben(Xw, "n1:Stromdirektheizung", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Solarthermische_Anlage = True Then XML_Schreiben(Xw, "n1:Solarthermische-Anlage", "true") Else XML_Schreiben(Xw, "n1:Solarthermische-Anlage", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Heizungsanlage_Biomasse = True Then XML_Schreiben(Xw, "n1:Heizungsanlage-Biomasse-Wasserstoff-Wasserstoffderivale", "true") Else XML_Schreiben(Xw, "n1:Heizungsanlage-Biomasse-Wasserstoff-Wasserstoffderivale", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Waermepumpe_Hybrid = True Then XML_Schreiben(Xw, "n1:Waermepumpen-Hybridheizung", "true") Else XML_Schreiben(Xw, "n1:Waermepumpen-Hybridheizung", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.Solarthermie_Hybrid = True Then XML_Schreiben(Xw, "n1:Solarthermie-Hybridheizung", "true") Else XML_Schreiben(Xw, "n1:Solarthermie-Hybridheizung", "false")
                        If VB_Allgemein.ErneuerbareEnergien_ab_2024.dezentrale_elektr_Warmwasser = True Then XML_Schreiben(Xw, "n1:Dezentral-elektrische-Warmwasserbereitung", "true") Else XML_Schreiben(Xw, "n1:Dezentral-elektrische-Warmwasserbereitung", "false")
                End Select
                ' This line sits outside the Select Case, so it runs for every Art_der_Erfuellung
                ' value. For example, 3 gives both Keine-Pauschale… and
                ' Nutzung-bei-Bestandsanlagen as true. A value of 1 gives the eight flags followed
                ' by Nutzung-bei-Bestandsanlagen as false.
                If VB_Allgemein.ErneuerbareEnergien_ab_2024.Art_der_Erfuellung = 3 Then XML_Schreiben(Xw, "n1:Nutzung-bei-Bestandsanlagen", "true") Else XML_Schreiben(Xw, "n1:Nutzung-bei-Bestandsanlagen", "false")
        End Select
#End Region 'ab 2024

        ' Written for every GEG value, after the optional 2024 block. It is read from the
        ' evaluation results, not from the certificate settings.
        XML_Schreiben(Xw, "n1:Treibhausgasemissionen", Wert_Schreiben(VB_Allgemein.Bewertung.CO2_vorh_Jahr, 2))

        ' Anlass indices 0 to 4 map to the text for the reason the certificate was issued, so 2
        ' writes "Vermietung-Verkauf".
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Anlass
            Case 0 : XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Neubau")
            Case 1 : XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Modernisierung-Erweiterung")
            Case 2 : XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Vermietung-Verkauf")
            Case 3 : XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Sonstiges")
            Case 4 : XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Aushangpflicht")
        End Select
        ' The two data-collection flags are written as a pair with opposite values. A value of 0
        ' marks the owner, while 1 and -1 both mark the issuer, so -1 behaves exactly like 1. Any
        ' other value writes neither flag.
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung
            Case 0 : XML_Schreiben(Xw, "n1:Datenerhebung-Aussteller", "false") : XML_Schreiben(Xw, "n1:Datenerhebung-Eigentuemer", "true")
            Case 1, -1 : XML_Schreiben(Xw, "n1:Datenerhebung-Aussteller", "true") : XML_Schreiben(Xw, "n1:Datenerhebung-Eigentuemer", "false")
        End Select
    End Sub
End Module
