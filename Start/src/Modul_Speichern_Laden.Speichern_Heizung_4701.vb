' Writes one heating entry from the shared Wohnbau data as an XML element through an XmlTextWriter
' that the caller supplies. The entry is picked by the index WertZZ and skipped entirely when its
' Bezeichnung is empty. Otherwise a "Heizung" element carrying an Nr attribute is opened, every
' field is handed to XML_Schreiben under a key built from the prefix "H2", the index and a fixed
' field code, and the element is closed again. The element is written at the writer's current
' position, so the caller decides where it lands in the document and handles everything around it.
Imports System.Xml

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' WertZZ is a Single but serves both as the collection index (through CInt) and as the text
    ''' inside every key (through CStr). For WertZZ = 3 the entry is Heizung(3) and the keys read
    ''' "H2-3-00-00-NN-x". CInt rounds half to even, so a fractional value such as 2.5 selects
    ''' Heizung(2) while CStr still puts "2.5" into the keys.
    ''' </summary>
    Private Sub Daten_Speichern_Heizung_4701(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)
        ' Every key starts with this prefix, so all values of this entry share the "H2" family of
        ' keys.
        Dim Ordner As String = "H2"
        ' An index outside the bounds of Heizung throws here, before the writer receives anything,
        ' so no half-written element is left behind.
        With Modul_Variablen.VB_Allgemein.Wohnbau.Heizung(CInt(WertZZ))
            ' An empty Bezeichnung marks an unused slot, and nothing at all is written for it,
            ' which lets a caller pass every slot without checking first. Because VB treats
            ' Nothing as equal to "", an entry whose Bezeichnung was never set is skipped as well.
            If Not .Bezeichnung = "" Then
                Xw.WriteStartElement("Heizung")
                ' The index is stored twice, once as this attribute and once as the value under
                ' field code 00 on the next line.
                Xw.WriteAttributeString("Nr", CStr(WertZZ))
                ' Key layout is prefix, index, then "-00-00-", a field code and "-x". For index 3
                ' this line produces "H2-3-00-00-00-x" with the value "3". The field code is what
                ' identifies each value in the output, so renumbering a code changes the stored
                ' format, and a new field needs a code that is still free.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-00-x", CStr(WertZZ))
                ' Text fields are passed unchanged, while numeric and flag fields go through CStr,
                ' which formats with the current culture. A Single such as 1.5 therefore becomes
                ' "1,5" under a German culture, and whatever reads the value back must parse it
                ' with the same culture.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                ' Codes 01 to 09 hold the q_h_ce group, and the gap up to 20 is left unused.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-02-x", CStr(.q_h_Anteil))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-03-x", CStr(.q_h_ce_verfahren))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-04-x", CStr(.q_h_ce_Uebergabesystem))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-05-x", CStr(.q_h_ce_Regelung))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-06-x", CStr(.q_h_ce_Anordnung))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-07-x", CStr(.q_h_ce_Ventilator))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-08-x", CStr(.q_h_ce_Hersteller_Verlust))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-09-x", CStr(.q_h_ce_Hersteller_Hilfsenergie))
                ' Codes 20 to 32 hold the q_h_d group, starting fresh at 20 and leaving 33 to 49
                ' unused.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-20-x", CStr(.q_h_d_verfahren))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-21-x", CStr(.q_h_d_Versorgung))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-22-x", CStr(.q_h_d_Verteilung))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-23-x", CStr(.q_h_d_Verteilungsstraenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-24-x", CStr(.q_h_d_Systemtemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-25-x", CStr(.q_h_d_Pumpenregelung_Art))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-26-x", CStr(.q_h_d_Bestand_Baujahr_Umwaelzpumpe))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-27-x", CStr(.q_h_d_Bestand_Zustand_Verteilung))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-28-x", CStr(.q_h_d_Bestand_Verteilsysteme_V))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-29-x", CStr(.q_h_d_Bestand_Verteilsysteme_S))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-30-x", CStr(.q_h_d_Bestand_Verteilsysteme_SL))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-31-x", CStr(.q_h_d_Hersteller_Verlust))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-32-x", CStr(.q_h_d_Hersteller_Hilfsenergie))
                ' Codes 50 to 56 hold the q_h_s group, starting with the flag for having no
                ' storage.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-50-x", CStr(.q_h_s_kein_Speicher))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-51-x", CStr(.q_h_s_verfahren))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-52-x", CStr(.q_h_s_Aufstellung))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-53-x", CStr(.q_h_s_Systemtemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-54-x", CStr(.q_h_s_Pufferspeicher))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-55-x", CStr(.q_h_s_Hersteller_Verlust))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-56-x", CStr(.q_h_s_Hersteller_Hilfsenergie))
                ' Codes 70 to 93 hold the q_h_g group. Fields that exist per generator come in
                ' runs of three (_1, _2, _3) with consecutive codes, for example Energietraeger at
                ' 75, 76 and 77.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-70-x", CStr(.q_h_g_verfahren))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-71-x", CStr(.q_h_g_Raumluftunabhaengige_Betriebsweise))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-72-x", CStr(.q_h_g_Erzeuger_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-73-x", CStr(.q_h_g_Erzeuger_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-74-x", CStr(.q_h_g_Erzeuger_3))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-75-x", CStr(.q_h_g_Energietraeger_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-76-x", CStr(.q_h_g_Energietraeger_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-77-x", CStr(.q_h_g_Energietraeger_3))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-78-x", CStr(.q_h_g_Berechnung_Deckungsanteil_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-79-x", CStr(.q_h_g_Bivalenztemperatur_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-80-x", CStr(.q_h_g_Deckungsanteil_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-81-x", CStr(.q_h_g_Deckungsanteil_3))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-82-x", CStr(.q_h_g_Hersteller_Deckungsgrad_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-83-x", CStr(.q_h_g_Hersteller_Deckungsgrad_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-84-x", CStr(.q_h_g_Hersteller_Deckungsgrad_3))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-85-x", CStr(.q_h_g_Hersteller_Aufwandszahl_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-86-x", CStr(.q_h_g_Hersteller_Aufwandszahl_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-87-x", CStr(.q_h_g_Hersteller_Aufwandszahl_3))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-88-x", CStr(.q_h_g_Hersteller_Hilfsenergie_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-89-x", CStr(.q_h_g_Hersteller_Hilfsenergie_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-90-x", CStr(.q_h_g_Hersteller_Hilfsenergie_3))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-91-x", CStr(.q_h_g_Hersteller_Energietraeger_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-92-x", CStr(.q_h_g_Hersteller_Energietraeger_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-93-x", CStr(.q_h_g_Hersteller_Energietraeger_3))
                ' Codes 100 to 113 hold detail values for q_h_d, and codes 114 to 127 hold their
                ' Check counterparts in the same order, offset by 14. For example,
                ' Horizontal_Laenge at 102 pairs with Check_Horizontal_Laenge at 116.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-100-x", CStr(.q_h_d_Detailwert_Leistungsaufnahme))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-101-x", CStr(.q_h_d_Detailwert_Laufzeit))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-102-x", CStr(.q_h_d_Detailwert_Horizontal_Laenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-103-x", CStr(.q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-104-x", CStr(.q_h_d_Detailwert_Horizontal_Umgebungstemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-105-x", CStr(.q_h_d_Detailwert_Horizontal_Waermeverlustfaktor))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-106-x", CStr(.q_h_d_Detailwert_Strangleitung_Laenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-107-x", CStr(.q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-108-x", CStr(.q_h_d_Detailwert_Strangleitung_Umgebungstemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-109-x", CStr(.q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-110-x", CStr(.q_h_d_Detailwert_Stichleitung_Laenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-111-x", CStr(.q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-112-x", CStr(.q_h_d_Detailwert_Stichleitung_Umgebungstemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-113-x", CStr(.q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor))
                ' These Check fields line up with the value at the code 14 lower, so adding a
                ' detail value here means adding its Check partner at the matching position.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-114-x", CStr(.q_h_d_Detailwert_Check_Leistungsaufnahme))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-115-x", CStr(.q_h_d_Detailwert_Check_Laufzeit))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-116-x", CStr(.q_h_d_Detailwert_Check_Horizontal_Laenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-117-x", CStr(.q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-118-x", CStr(.q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-119-x", CStr(.q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-120-x", CStr(.q_h_d_Detailwert_Check_Strangleitung_Laenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-121-x", CStr(.q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-122-x", CStr(.q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-123-x", CStr(.q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-124-x", CStr(.q_h_d_Detailwert_Check_Stichleitung_Laenge))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-125-x", CStr(.q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-126-x", CStr(.q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-127-x", CStr(.q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor))
                ' Code 139 is a text field written without CStr. The storage detail values follow
                ' at 140 to 142, with their Check counterparts at 143 to 145, offset by 3.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-139-x", .q_h_s_Detailwert_Bezeichnung)
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-140-x", CStr(.q_h_s_Detailwert_Bereitschaftswaermeverlust))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-141-x", CStr(.q_h_s_Detailwert_Speicherinhalt_Hauptteil))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-142-x", CStr(.q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-143-x", CStr(.q_h_s_Detailwert_Check_Bereitschaftswaermeverlust))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-144-x", CStr(.q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-145-x", CStr(.q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe))
                ' Codes 158 and 159 are text names for two generators. The paired values at 160 to
                ' 165 have Check counterparts at 166 to 171, offset by 6, so Nennwaermeleistung_1
                ' at 160 matches Check_Nennwaermeleistung_1 at 166.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-158-x", .q_h_g_Detailwert_Bezeichnung_1)
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-159-x", .q_h_g_Detailwert_Bezeichnung_2)
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-160-x", CStr(.q_h_g_Detailwert_Nennwaermeleistung_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-161-x", CStr(.q_h_g_Detailwert_Nennwaermeleistung_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-162-x", CStr(.q_h_g_Detailwert_Teillastwirkungsgrad_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-163-x", CStr(.q_h_g_Detailwert_Teillastwirkungsgrad_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-164-x", CStr(.q_h_g_Detailwert_Bereitschaftswaermeverlust_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-165-x", CStr(.q_h_g_Detailwert_Bereitschaftswaermeverlust_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-166-x", CStr(.q_h_g_Detailwert_Check_Nennwaermeleistung_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-167-x", CStr(.q_h_g_Detailwert_Check_Nennwaermeleistung_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-168-x", CStr(.q_h_g_Detailwert_Check_Teillastwirkungsgrad_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-169-x", CStr(.q_h_g_Detailwert_Check_Teillastwirkungsgrad_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-170-x", CStr(.q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-171-x", CStr(.q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2))
                ' Jahresarbeitszahl at 172 and 173 has its Check pair at 174 and 175, and
                ' WP_Leistungsaufnahme at 176 and 177 has its Check pair at 178 and 179.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-172-x", CStr(.q_h_g_Detailwert_Jahresarbeitszahl_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-173-x", CStr(.q_h_g_Detailwert_Jahresarbeitszahl_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-174-x", CStr(.q_h_g_Detailwert_Check_Jahresarbeitszahl_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-175-x", CStr(.q_h_g_Detailwert_Check_Jahresarbeitszahl_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-176-x", CStr(.q_h_g_Detailwert_WP_Leistungsaufnahme_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-177-x", CStr(.q_h_g_Detailwert_WP_Leistungsaufnahme_2))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-178-x", CStr(.q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-179-x", CStr(.q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2))
                ' Only generator 1 has Vorlauf and Ruecklauf values, at 180 and 181, with their
                ' Check fields at 182 and 183. This is the highest code the entry uses.
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-180-x", CStr(.q_h_g_Detailwert_Vorlauf_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-181-x", CStr(.q_h_g_Detailwert_Ruecklauf_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-182-x", CStr(.q_h_g_Detailwert_Check_Vorlauf_1))
                XML_Schreiben(Xw, Ordner & "-" & CStr(WertZZ) & "-00-00-183-x", CStr(.q_h_g_Detailwert_Check_Ruecklauf_1))
                ' Closes the "Heizung" element opened above. Every value call sits between the
                ' start and this end, so all of them become children of this entry's element. It
                ' runs only inside the If, so the start and end calls always stay balanced.
                Xw.WriteEndElement()
            End If
        End With
    End Sub

End Module
