' Restores the domestic hot water settings of one building component while saved data is read
' back. Each call gets one stored value as text, plus its record number and subtype, and writes it
' into the matching field of the Warmwasser entry chosen by the component number. Text fields are
' taken unchanged, numbers pass through XML_Laden_Single and flags through CBool. Each call sets
' at most one field, so a full entry needs one call per stored record. Records may come in any
' order, but a later record that targets the same field overwrites the earlier one.
Partial Module Modul_Speichern_Laden


    ''' <summary>
    ''' Wert$ is declared as String and the parameters with the ! suffix are Single, so the record
    ''' and component numbers arrive as floating-point values and are converted or compared below.
    ''' </summary>
    Private Sub Datensatz_Lesen_Warmwasser_4701(ByVal Wert$, ByVal LaufendeNr!, ByVal SchichtNr!, ByVal UnterTyp$, ByVal BauteilNr!)

        ' CInt rounds the Single to the nearest Integer, and exact halves go to the even
        ' neighbour, so 2.5 selects entry 2 and 3.5 selects entry 4. An index outside the bounds
        ' of Warmwasser raises an exception before anything is written.
        With VB_Allgemein.Wohnbau.Warmwasser(CInt(BauteilNr))
            ' Only subtype "00" is handled. A record with any other subtype passes through without
            ' changing the entry.
            Select Case UnterTyp
                Case "00"
                    ' The Single record number is compared with whole-number cases. 12.0 matches
                    ' case 12, while 12.5 matches nothing. Numbers with no case, such as 4, 17 to
                    ' 49 or 153, are dropped silently.
                    Select Case LaufendeNr
                        ' Text fields such as this name are copied as given, with no conversion,
                        ' so an empty string is stored as empty.
                        Case 1 : .Bezeichnung = Wert
                        ' Numeric fields go through XML_Laden_Single instead of a direct
                        ' conversion, so the parsing rules for stored numbers are set in that one
                        ' helper for every numeric case here.
                        Case 2 : .q_tw_Anteil = XML_Laden_Single(Wert)
                        ' Record 3 ends the routine without storing anything, which has the same
                        ' effect as a record number with no case.
                        Case 3 : Exit Sub
                            '----- Rohrsystem -----
                        Case 5 : .q_tw_d_verfahren = XML_Laden_Single(Wert)
                        Case 6 : .q_tw_d_system = XML_Laden_Single(Wert)
                        Case 7 : .q_tw_d_Zirkulation = XML_Laden_Single(Wert)
                        Case 8 : .q_tw_d_thermischer_huelle = XML_Laden_Single(Wert)
                        ' CBool accepts "True" or "False" in any letter case, or numeric text
                        ' where zero gives False and any other number gives True. Other text
                        ' raises an InvalidCastException, which this routine does not catch, so it
                        ' reaches the caller.
                        Case 9 : .q_tw_d_Installationswand = CBool(Wert)
                        Case 10 : .q_tw_d_system_pro_Strang = XML_Laden_Single(Wert)
                        Case 11 : .q_tw_d_Bestand_Verteilsysteme_V = XML_Laden_Single(Wert)
                        Case 12 : .q_tw_d_Bestand_Verteilsysteme_S = XML_Laden_Single(Wert)
                        Case 13 : .q_tw_d_Bestand_Verteilsysteme_SL = XML_Laden_Single(Wert)
                        Case 14 : .q_tw_d_Hersteller_Verlust = XML_Laden_Single(Wert)
                        Case 15 : .q_tw_d_Hersteller_Gutschrift = XML_Laden_Single(Wert)
                        Case 16 : .q_tw_d_Hersteller_Hilfsenergie = XML_Laden_Single(Wert)
                            '----- Speicher -----
                        Case 50 : .q_tw_s_verfahren = XML_Laden_Single(Wert)
                        Case 51 : .q_tw_s_kein_Speicher = CBool(Wert)
                        Case 52 : .q_tw_s_Speicherart = XML_Laden_Single(Wert)
                        Case 53 : .q_tw_s_thermischer_huelle = XML_Laden_Single(Wert)
                        Case 54 : .q_tw_s_Nachheizung = XML_Laden_Single(Wert)
                        Case 55 : .q_tw_s_Hersteller_Verlust = XML_Laden_Single(Wert)
                        Case 56 : .q_tw_s_Hersteller_Gutschrift = XML_Laden_Single(Wert)
                        Case 57 : .q_tw_s_Hersteller_Hilfsenergie = XML_Laden_Single(Wert)
                            '----- Erzeuger -----
                        Case 101 : .q_tw_g_verfahren = XML_Laden_Single(Wert)
                        ' The three generator slots use consecutive numbers inside each attribute
                        ' group, so slot n lies at the group start plus n minus 1. For example,
                        ' Aufwandszahl starts at 111, so slot 2 is 112, and Hilfsenergie starts at
                        ' 114, so slot 3 is 116.
                        Case 102 : .q_tw_g_Erzeuger_1 = XML_Laden_Single(Wert)
                        Case 103 : .q_tw_g_Erzeuger_2 = XML_Laden_Single(Wert)
                        Case 104 : .q_tw_g_Erzeuger_3 = XML_Laden_Single(Wert)
                        Case 105 : .q_tw_g_Energietraeger_1 = XML_Laden_Single(Wert)
                        Case 106 : .q_tw_g_Energietraeger_2 = XML_Laden_Single(Wert)
                        Case 107 : .q_tw_g_Energietraeger_3 = XML_Laden_Single(Wert)
                        Case 108 : .q_tw_g_Hersteller_Deckungsgrad_1 = XML_Laden_Single(Wert)
                        Case 109 : .q_tw_g_Hersteller_Deckungsgrad_2 = XML_Laden_Single(Wert)
                        Case 110 : .q_tw_g_Hersteller_Deckungsgrad_3 = XML_Laden_Single(Wert)
                        Case 111 : .q_tw_g_Hersteller_Aufwandszahl_1 = XML_Laden_Single(Wert)
                        Case 112 : .q_tw_g_Hersteller_Aufwandszahl_2 = XML_Laden_Single(Wert)
                        Case 113 : .q_tw_g_Hersteller_Aufwandszahl_3 = XML_Laden_Single(Wert)
                        Case 114 : .q_tw_g_Hersteller_Hilfsenergie_1 = XML_Laden_Single(Wert)
                        Case 115 : .q_tw_g_Hersteller_Hilfsenergie_2 = XML_Laden_Single(Wert)
                        Case 116 : .q_tw_g_Hersteller_Hilfsenergie_3 = XML_Laden_Single(Wert)
                        Case 117 : .q_tw_g_Hersteller_Energietraeger_1 = XML_Laden_Single(Wert)
                        Case 118 : .q_tw_g_Hersteller_Energietraeger_2 = XML_Laden_Single(Wert)
                        Case 119 : .q_tw_g_Hersteller_Energietraeger_3 = XML_Laden_Single(Wert)
                            '----- neue Zuordnung -----
                            '----- solarthermisch betrieben -----
                        Case 151 : .q_tw_g_Erz_2_Art = XML_Laden_Single(Wert)
                        Case 152 : .q_tw_g_Erz_2_Kollektortyp = XML_Laden_Single(Wert)
                        Case 154 : .q_tw_g_Erz_2_Neigung = XML_Laden_Single(Wert)
                        Case 155 : .q_tw_g_Erz_2_Ausrichtung = XML_Laden_Single(Wert)
                            '----- Wärmepumpe -----
                        Case 171 : .q_tw_g_Erz_3_Detailwert_Deckungsanteil = XML_Laden_Single(Wert)
                            '----- Detailwerte -----
                        Case 200 : .q_tw_d_Detailwert_Leistungsaufnahme = XML_Laden_Single(Wert)
                        Case 201 : .q_tw_d_Detailwert_Laufzeit = XML_Laden_Single(Wert)
                        Case 202 : .q_tw_d_Detailwert_Horizontal_Laenge = XML_Laden_Single(Wert)
                        Case 203 : .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = XML_Laden_Single(Wert)
                        Case 204 : .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur = XML_Laden_Single(Wert)
                        Case 205 : .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor = XML_Laden_Single(Wert)
                        Case 206 : .q_tw_d_Detailwert_Strangleitung_Laenge = XML_Laden_Single(Wert)
                        Case 207 : .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = XML_Laden_Single(Wert)
                        Case 208 : .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur = XML_Laden_Single(Wert)
                        Case 209 : .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor = XML_Laden_Single(Wert)
                        Case 210 : .q_tw_d_Detailwert_Stichleitung_Laenge = XML_Laden_Single(Wert)
                        Case 211 : .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = XML_Laden_Single(Wert)
                        Case 212 : .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur = XML_Laden_Single(Wert)
                        Case 213 : .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor = XML_Laden_Single(Wert)

                        ' The Check flags are read with CBool like the other flags, so each must
                        ' be stored as a recognisable boolean or numeric text.
                        Case 214 : .q_tw_d_Detailwert_Check_Leistungsaufnahme = CBool(Wert)
                        Case 215 : .q_tw_d_Detailwert_Check_Laufzeit = CBool(Wert)
                        Case 216 : .q_tw_d_Detailwert_Check_Horizontal_Laenge = CBool(Wert)
                        Case 217 : .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = CBool(Wert)
                        Case 218 : .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur = CBool(Wert)
                        Case 219 : .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = CBool(Wert)
                        Case 220 : .q_tw_d_Detailwert_Check_Strangleitung_Laenge = CBool(Wert)
                        Case 221 : .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = CBool(Wert)
                        Case 222 : .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = CBool(Wert)
                        Case 223 : .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = CBool(Wert)
                        Case 224 : .q_tw_d_Detailwert_Check_Stichleitung_Laenge = CBool(Wert)
                        Case 225 : .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = CBool(Wert)
                        Case 226 : .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = CBool(Wert)
                        Case 227 : .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = CBool(Wert)
                        ' The storage detail name at 249 is kept as plain text. The four storage
                        ' detail values follow at 250 to 253, and their Check flags sit four
                        ' numbers later, so Speicherinhalt_Hauptteil at 251 pairs with 255.
                        Case 249 : .q_tw_s_Detailwert_Bezeichnung = Wert
                        Case 250 : .q_tw_s_Detailwert_Bereitschaftswaermeverlust = XML_Laden_Single(Wert)
                        Case 251 : .q_tw_s_Detailwert_Speicherinhalt_Hauptteil = XML_Laden_Single(Wert)
                        Case 252 : .q_tw_s_Detailwert_Speicherinhalt_Solarteil = XML_Laden_Single(Wert)
                        Case 253 : .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = XML_Laden_Single(Wert)

                        Case 254 : .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust = CBool(Wert)
                        Case 255 : .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil = CBool(Wert)
                        Case 256 : .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil = CBool(Wert)
                        Case 257 : .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = CBool(Wert)
                        ' The generator slot 1 detail values run from 300 to 307, and their Check
                        ' flags sit eight numbers later at 308 to 315. For example,
                        ' Jahresarbeitszahl is 305 and its check is 313.
                        Case 300 : .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung = XML_Laden_Single(Wert)
                        Case 301 : .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad = XML_Laden_Single(Wert)
                        Case 302 : .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust = XML_Laden_Single(Wert)
                        Case 303 : .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme = XML_Laden_Single(Wert)
                        Case 304 : .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad = XML_Laden_Single(Wert)
                        Case 305 : .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl = XML_Laden_Single(Wert)
                        Case 306 : .q_tw_g_Erz_1_Detailwert_Leistungszahl = XML_Laden_Single(Wert)
                        Case 307 : .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur = XML_Laden_Single(Wert)

                        Case 308 : .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung = CBool(Wert)
                        Case 309 : .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad = CBool(Wert)
                        Case 310 : .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust = CBool(Wert)
                        Case 311 : .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme = CBool(Wert)
                        Case 312 : .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad = CBool(Wert)
                        Case 313 : .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl = CBool(Wert)
                        Case 314 : .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl = CBool(Wert)
                        Case 315 : .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur = CBool(Wert)
                        ' The generator slot 2 detail values run from 316 to 322, and their Check
                        ' flags sit seven numbers later at 323 to 329. For example, Koeffizient_k1
                        ' is 319 and its check is 326.
                        Case 316 : .q_tw_g_Erz_2_Detailwert_Kollektorflaeche = XML_Laden_Single(Wert)
                        Case 317 : .q_tw_g_Erz_2_Detailwert_Rohrlaenge = XML_Laden_Single(Wert)
                        Case 318 : .q_tw_g_Erz_2_Detailwert_Konversionsfaktor = XML_Laden_Single(Wert)
                        Case 319 : .q_tw_g_Erz_2_Detailwert_Koeffizient_k1 = XML_Laden_Single(Wert)
                        Case 320 : .q_tw_g_Erz_2_Detailwert_Koeffizient_k2 = XML_Laden_Single(Wert)
                        Case 321 : .q_tw_g_Erz_2_Detailwert_Waermekapazitaet = XML_Laden_Single(Wert)
                        Case 322 : .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50 = XML_Laden_Single(Wert)
                        Case 323 : .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche = CBool(Wert)
                        Case 324 : .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge = CBool(Wert)
                        Case 325 : .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor = CBool(Wert)
                        Case 326 : .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 = CBool(Wert)
                        Case 327 : .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 = CBool(Wert)
                        Case 328 : .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet = CBool(Wert)
                        Case 329 : .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 = CBool(Wert)
                        ' Generator slot 3 has a single detail value, and its Check flag follows
                        ' directly at 331.
                        Case 330 : .q_tw_g_Erz_3_Detailwert_Deckungsanteil = XML_Laden_Single(Wert)
                            'Neu
                        Case 331 : .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil = CBool(Wert)
                        ' The detail names of generator slots 1 and 2 are stored as text and come
                        ' after every numeric and flag record, at 332 and 333.
                        Case 332 : .q_tw_g_Erz_1_Detailwert_Bezeichnung = Wert
                        Case 333 : .q_tw_g_Erz_2_Detailwert_Bezeichnung = Wert
                    End Select
            End Select
        End With
    End Sub


End Module
