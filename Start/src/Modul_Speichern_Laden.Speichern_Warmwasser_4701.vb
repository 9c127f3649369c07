' Writes one hot-water entry of the building data into an XML document as part of the save routine
' of Modul_Speichern_Laden. The entry is read from VB_Allgemein.Wohnbau.Warmwasser at the given
' index and becomes a single Warmwasser element tagged with that index. Each field goes through
' XML_Schreiben under a key built from the fixed section prefix, the index and a numeric field
' code. The caller owns the XmlTextWriter and must have it positioned where the element may
' appear, because this routine only opens and closes its own element.
Imports DLL_6946
Imports System.Xml
Imports DevComponents.DotNetBar
Imports System
Imports System.Drawing.Imaging

Partial Module Modul_Speichern_Laden
#Region "Auslagerung"
    ''' <summary>
    ''' Private, so it can be reached only from inside Modul_Speichern_Laden, including its other
    ''' partial files. WertZZ serves three roles: it selects the record, it becomes the Nr attribute
    ''' and it is embedded in every key. Xw is written to but never flushed or closed here, so that
    ''' stays the caller's job.
    ''' </summary>
    Private Sub Daten_Speichern_Warmwasser_4701(ByVal WertZZ As Single, ByVal Xw As Xml.XmlTextWriter)
        '--------------------------------------------------------------------------------------------------
        '                       WARMWASSER
        '--------------------------------------------------------------------------------------------------
        Dim Bereich As String = "W2"
        ' The With block evaluates the indexed record once, so every dotted member below reads
        ' from the same record.
        With VB_Allgemein.Wohnbau.Warmwasser(WertZZ)
            ' A record without a title is treated as empty and leaves no trace in the file: the
            ' check comes before WriteStartElement, so no half-open element is left behind on the
            ' writer.
            If .Bezeichnung = "" Then Exit Sub 'Beenden, wenn Hauptüberschrift nicht vorhanden ist
            ' Everything written until WriteEndElement lands inside this element, so the start and
            ' end calls must stay paired within the same pass of the routine.
            Xw.WriteStartElement("Warmwasser")
            ' The index is stored as an attribute and again under field code 00 on the next line,
            ' so both carry the same number.
            Xw.WriteAttributeString("Nr", WertZZ)
            '------------------------------------------------------EN 4701 Trinkwarmwasser -3.2----------------------------------------
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-00-x", WertZZ) 'Wert-Nummer
            ' The title is written even though it was just checked, so a saved record always
            ' carries a non-empty title under code 01.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-01-x", .Bezeichnung) 'Bezeichnung
            ' Codes 02 to 16 hold the distribution group, the fields named q_tw_d. Codes 03 and 04
            ' are not written at all, so a new field must take a code that appears nowhere in this
            ' list to keep keys unique.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-02-x", .q_tw_Anteil) 'q_tw_g  (Anteil)
            ' The choice of method, system, circulation, placement and inventory fields come
            ' first; the manufacturer values for loss, credit and auxiliary energy follow at codes
            ' 14 to 16.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-05-x", .q_tw_d_verfahren) 'q_tw_d_verfahren
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-06-x", .q_tw_d_system) 'q_tw_d_system
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-07-x", .q_tw_d_Zirkulation) 'q_tw_d_Zirkulation
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-08-x", .q_tw_d_thermischer_huelle) 'q_tw_d_thermischer_huelle
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-09-x", .q_tw_d_Installationswand) 'q_tw_d_Installationswand
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-10-x", .q_tw_d_system_pro_Strang) 'q_tw_d_system_pro_Strang
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-11-x", .q_tw_d_Bestand_Verteilsysteme_V) 'q_tw_d_Bestand_Verteilsysteme_V
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-12-x", .q_tw_d_Bestand_Verteilsysteme_S) 'q_tw_d_Bestand_Verteilsysteme_S
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-13-x", .q_tw_d_Bestand_Verteilsysteme_SL) 'q_tw_d_Bestand_Verteilsysteme_SL
            ' Manufacturer values are stored as three separate fields, loss, credit and auxiliary
            ' energy, each under its own code, not as one combined value.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-14-x", .q_tw_d_Hersteller_Verlust) 'q_tw_d_Hersteller_Verlust
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-15-x", .q_tw_d_Hersteller_Gutschrift) 'q_tw_d_Hersteller_Gutschrift 
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-16-x", .q_tw_d_Hersteller_Hilfsenergie) 'q_tw_d_Hersteller_Hilfsenergie
            ' Codes 50 to 57 hold the storage group, q_tw_s, in the same layout as the
            ' distribution group: method and type first, manufacturer loss, credit and auxiliary
            ' energy last.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-50-x", .q_tw_s_verfahren) 'q_tw_s_verfahren
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-51-x", .q_tw_s_kein_Speicher) 'q_tw_s_kein_Speicher
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-52-x", .q_tw_s_Speicherart) 'q_tw_s_Speicherart
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-53-x", .q_tw_s_thermischer_huelle) 'q_tw_s_thermischer_huelle
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-54-x", .q_tw_s_Nachheizung) 'q_tw_s_Nachheizung
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-55-x", .q_tw_s_Hersteller_Verlust) 'q_tw_s_Hersteller_Verlust
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-56-x", .q_tw_s_Hersteller_Gutschrift) 'q_tw_s_Hersteller_Gutschrift
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-57-x", .q_tw_s_Hersteller_Hilfsenergie) 'q_tw_s_Hersteller_Hilfsenergie 
            ' Codes 101 to 119 hold the generation group, q_tw_g. After the method come three
            ' parallel slots numbered 1 to 3, written in blocks of three per property: generator,
            ' energy carrier, coverage share, expenditure factor, auxiliary energy and
            ' manufacturer energy carrier.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-101-x", .q_tw_g_verfahren) 'q_tw_g_verfahren
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-102-x", .q_tw_g_Erzeuger_1) 'q_tw_g_Erzeuger_1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-103-x", .q_tw_g_Erzeuger_2) 'q_tw_g_Erzeuger_2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-104-x", .q_tw_g_Erzeuger_3) 'q_tw_g_Erzeuger_3
            ' Within each block the slot number rises with the code, so slot n of a block sits at
            ' the block's first code plus n minus 1; for energy carriers, slot 2 is 105 + 1 = 106.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-105-x", .q_tw_g_Energietraeger_1) 'q_tw_g_Energietraeger_1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-106-x", .q_tw_g_Energietraeger_2) 'q_tw_g_Energietraeger_2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-107-x", .q_tw_g_Energietraeger_3) 'q_tw_g_Energietraeger_3
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-108-x", .q_tw_g_Hersteller_Deckungsgrad_1) 'q_tw_g_Hersteller_Deckungsgrad_1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-109-x", .q_tw_g_Hersteller_Deckungsgrad_2) 'q_tw_g_Hersteller_Deckungsgrad_2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-110-x", .q_tw_g_Hersteller_Deckungsgrad_3) 'q_tw_g_Hersteller_Deckungsgrad_3
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-111-x", .q_tw_g_Hersteller_Aufwandszahl_1) 'q_tw_g_Hersteller_Aufwandszahl_1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-112-x", .q_tw_g_Hersteller_Aufwandszahl_2) 'q_tw_g_Hersteller_Aufwandszahl_2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-113-x", .q_tw_g_Hersteller_Aufwandszahl_3) 'q_tw_g_Hersteller_Aufwandszahl_3
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-114-x", .q_tw_g_Hersteller_Hilfsenergie_1) 'q_tw_g_Hersteller_Hilfsenergie_1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-115-x", .q_tw_g_Hersteller_Hilfsenergie_2) 'q_tw_g_Hersteller_Hilfsenergie_2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-116-x", .q_tw_g_Hersteller_Hilfsenergie_3) 'q_tw_g_Hersteller_Hilfsenergie_3
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-117-x", .q_tw_g_Hersteller_Energietraeger_1) 'q_tw_g_Hersteller_Energietraeger_1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-118-x", .q_tw_g_Hersteller_Energietraeger_2) 'q_tw_g_Hersteller_Energietraeger_2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-119-x", .q_tw_g_Hersteller_Energietraeger_3) 'q_tw_g_Hersteller_Energietraeger_3
            ' Codes 151 to 155 describe generator 2 only. Code 153 is skipped, so this group has
            ' four entries, not five.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-151-x", .q_tw_g_Erz_2_Art) 'q_tw_g_Erz_2_Art
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-152-x", .q_tw_g_Erz_2_Kollektortyp) 'q_tw_g_Erz_2_Kollektortyp
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-154-x", .q_tw_g_Erz_2_Neigung) 'q_tw_g_Erz_2_Neigung
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-155-x", .q_tw_g_Erz_2_Ausrichtung) 'q_tw_g_Erz_2_Ausrichtung
            ' Codes 200 to 227 hold the detailed distribution values. The plain values at 200 to
            ' 213 are mirrored by their Check counterparts at 214 to 227, an offset of 14; for
            ' example horizontal length at 202 pairs with its check at 216.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-200-x", .q_tw_d_Detailwert_Leistungsaufnahme) 'q_tw_d_Detailwert_Leistungsaufnahme
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-201-x", .q_tw_d_Detailwert_Laufzeit) 'q_tw_d_Detailwert_Laufzeit
            ' Each of the three pipe sections, horizontal, riser and branch, carries the same four
            ' values in the same order: length, heat transfer coefficient, ambient temperature and
            ' heat loss factor.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-202-x", .q_tw_d_Detailwert_Horizontal_Laenge) 'q_tw_d_Detailwert_Horizontal_Laenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-203-x", .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient) 'q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-204-x", .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur) 'q_tw_d_Detailwert_Horizontal_Umgebungstemperatur
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-205-x", .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor) 'q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-206-x", .q_tw_d_Detailwert_Strangleitung_Laenge) 'q_tw_d_Detailwert_Strangleitung_Laenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-207-x", .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient) 'q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-208-x", .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur) 'q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-209-x", .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor) 'q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-210-x", .q_tw_d_Detailwert_Stichleitung_Laenge) 'q_tw_d_Detailwert_Stichleitung_Laenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-211-x", .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient) 'q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-212-x", .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur) 'q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-213-x", .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor) 'q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor
            ' The Check entries repeat the order of the plain detail values exactly, so a field
            ' added to one list keeps the pairing intact only if its partner is added at the
            ' matching place in the other.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-214-x", .q_tw_d_Detailwert_Check_Leistungsaufnahme) 'q_tw_d_Detailwert_Check_Leistungsaufnahme
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-215-x", .q_tw_d_Detailwert_Check_Laufzeit) 'q_tw_d_Detailwert_Check_Laufzeit
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-216-x", .q_tw_d_Detailwert_Check_Horizontal_Laenge) 'q_tw_d_Detailwert_Check_Horizontal_Laenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-217-x", .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient) 'q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-218-x", .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur) 'q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-219-x", .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor) 'q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-220-x", .q_tw_d_Detailwert_Check_Strangleitung_Laenge) 'q_tw_d_Detailwert_Check_Strangleitung_Laenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-221-x", .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient) 'q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-222-x", .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur) 'q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-223-x", .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor) 'q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-224-x", .q_tw_d_Detailwert_Check_Stichleitung_Laenge) 'q_tw_d_Detailwert_Check_Stichleitung_Laenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-225-x", .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient) 'q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-226-x", .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur) 'q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-227-x", .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor) 'q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor
            ' Codes 249 to 257 hold the storage detail values. The title at 249 has no Check
            ' partner; the four numeric values at 250 to 253 pair with checks at 254 to 257, an
            ' offset of 4.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-249-x", .q_tw_s_Detailwert_Bezeichnung) 'q_tw_s_Detailwert_Bezeichnung 
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-250-x", .q_tw_s_Detailwert_Bereitschaftswaermeverlust) 'q_tw_s_Detailwert_Bereitschaftswaermeverlust
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-251-x", .q_tw_s_Detailwert_Speicherinhalt_Hauptteil) 'q_tw_s_Detailwert_Speicherinhalt_Hauptteil
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-252-x", .q_tw_s_Detailwert_Speicherinhalt_Solarteil) 'q_tw_s_Detailwert_Speicherinhalt_Solarteil
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-253-x", .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe) 'q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-254-x", .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust) 'q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-255-x", .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil) 'q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-256-x", .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil) 'q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-257-x", .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe) 'q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe
            ' Codes 300 to 315 hold the detail values of generator 1: eight plain values at 300 to
            ' 307 and their checks at 308 to 315, an offset of 8, so boiler efficiency at 301
            ' pairs with 309.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-300-x", .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung) 'q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-301-x", .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad) 'q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-302-x", .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust) 'q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-303-x", .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme) 'q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-304-x", .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad) 'q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-305-x", .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl) 'q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-306-x", .q_tw_g_Erz_1_Detailwert_Leistungszahl) 'q_tw_g_Erz_1_Detailwert_Leistungszahl
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-307-x", .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur) 'q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur
            ' The Check block for generator 1 starts here and keeps the same order as codes 300 to
            ' 307.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-308-x", .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung) 'q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-309-x", .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad) 'q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-310-x", .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust) 'q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-311-x", .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme) 'q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-312-x", .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad) 'q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-313-x", .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl) 'q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-314-x", .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl) 'q_tw_g_Erz_1_Detailwert_Check_Leistungszahl
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-315-x", .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur) 'q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur
            ' Codes 316 to 329 belong to generator 2: seven plain values at 316 to 322 and their
            ' checks at 323 to 329, an offset of 7; collector area at 316 pairs with 323.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-316-x", .q_tw_g_Erz_2_Detailwert_Kollektorflaeche) 'q_tw_g_Erz_2_Detailwert_Kollektorflaeche
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-317-x", .q_tw_g_Erz_2_Detailwert_Rohrlaenge) 'q_tw_g_Erz_2_Detailwert_Rohrlaenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-318-x", .q_tw_g_Erz_2_Detailwert_Konversionsfaktor) 'q_tw_g_Erz_2_Detailwert_Konversionsfaktor
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-319-x", .q_tw_g_Erz_2_Detailwert_Koeffizient_k1) 'q_tw_g_Erz_2_Detailwert_Koeffizient_k1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-320-x", .q_tw_g_Erz_2_Detailwert_Koeffizient_k2) 'q_tw_g_Erz_2_Detailwert_Koeffizient_k2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-321-x", .q_tw_g_Erz_2_Detailwert_Waermekapazitaet) 'q_tw_g_Erz_2_Detailwert_Waermekapazitaet
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-322-x", .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50) 'q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50
            ' The Check block for generator 2 starts here, in the same order as codes 316 to 322.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-323-x", .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche) 'q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-324-x", .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge) 'q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-325-x", .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor) 'q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-326-x", .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1) 'q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-327-x", .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2) 'q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-328-x", .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet) 'q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-329-x", .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50) 'q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50
            ' Generator 3 has a single detail value, its coverage share, with the check directly
            ' after it at 331.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-330-x", .q_tw_g_Erz_3_Detailwert_Deckungsanteil) 'q_tw_g_Erz_3_Detailwert_Deckungsanteil
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-331-x", .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil) 'q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil
            ' The detail titles of generators 1 and 2 sit at the end under codes 332 and 333
            ' rather than next to their groups, and neither has a Check partner. Generator 3 has
            ' no title entry at all in this list.
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-332-x", .q_tw_g_Erz_1_Detailwert_Bezeichnung) 'q_tw_g_Erz_1_Detailwert_Bezeichnung
            XML_Schreiben(Xw, Bereich & "-" & WertZZ & "-00-00-333-x", .q_tw_g_Erz_2_Detailwert_Bezeichnung) 'q_tw_g_Erz_2_Detailwert_Bezeichnung
            ' Closes the Warmwasser element opened above; it is reached only when the title check
            ' passed, so every opened element is closed and the next record written by the caller
            ' becomes a sibling, not a child.
            Xw.WriteEndElement()
        End With
    End Sub
#End Region
End Module
