' Restores one saved field of a heating entry in the residential building data held in
' Modul_Variablen.VB_Allgemein.Wohnbau.Heizung. The caller passes the saved text, a sequence
' number that names the field, a subtype code and the component number that picks the entry. The
' entry is chosen by component number, then the sequence number chooses which single property
' receives the value. Plain text fields are stored as given, numbers go through XML_Laden_Single
' and flags through CBool. Records with another subtype or an unlisted sequence number leave the
' entry unchanged.
Imports System.IO.File
Imports System.Reflection
Imports System.Math

Partial Module Modul_Speichern_Laden

#Region "Datensatz lesen"

    ''' <summary>
    ''' Private to Modul_Speichern_Laden, so it can be called from any partial part of that module.
    ''' It is called once per saved record, so it fills one property per call, and a fully restored
    ''' entry needs one call per stored field.
    ''' </summary>
    Private Sub Datensatz_Lesen_Heizung_4701(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' CInt rounds a fractional Single to the nearest even whole number, so 2.5 selects entry 2
        ' and 3.5 selects entry 4. Whole numbers pass through unchanged, so 3.0 selects entry 3.
        ' The resulting index must exist in Heizung, otherwise the lookup throws before any field
        ' is set.
        With Modul_Variablen.VB_Allgemein.Wohnbau.Heizung(CInt(BauteilNr))

            ' Only subtype "00" is mapped. A record with any other subtype falls through both
            ' Select blocks and is ignored without an error.
            Select Case UnterTyp
                Case "00"
                    ' LaufendeNr is compared as a number, so a fractional value such as 1.5
                    ' matches no case. The numbers come in blocks: 1 to 9 for the q_h_ce fields,
                    ' 20 to 32 for q_h_d, 50 to 56 for q_h_s, 70 to 93 for q_h_g, then detail
                    ' blocks from 100 upward. A number in a gap, such as 10 or 40, is skipped
                    ' without an error, and a record is applied only when its number is listed
                    ' here.
                    Select Case LaufendeNr
                        ' The name is copied as raw text with no conversion, so an empty string
                        ' becomes an empty name.
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .q_h_Anteil = XML_Laden_Single(Wert)
                        Case 3 : .q_h_ce_verfahren = XML_Laden_Single(Wert)
                        Case 4 : .q_h_ce_Uebergabesystem = XML_Laden_Single(Wert)
                        Case 5 : .q_h_ce_Regelung = XML_Laden_Single(Wert)
                        Case 6 : .q_h_ce_Anordnung = XML_Laden_Single(Wert)
                        ' CBool on a string accepts "True" or "False" in any letter case and also
                        ' numeric text, so "0" gives False and "1" gives True. Any other text
                        ' throws InvalidCastException and stops the current call.
                        Case 7 : .q_h_ce_Ventilator = CBool(Wert)
                        Case 8 : .q_h_ce_Hersteller_Verlust = XML_Laden_Single(Wert)
                        Case 9 : .q_h_ce_Hersteller_Hilfsenergie = XML_Laden_Single(Wert)
                        ' From here to 32 the q_h_d fields are read. All of them, including the
                        ' Bestand entries, are stored through XML_Laden_Single.
                        Case 20 : .q_h_d_verfahren = XML_Laden_Single(Wert)
                        Case 21 : .q_h_d_Versorgung = XML_Laden_Single(Wert)
                        Case 22 : .q_h_d_Verteilung = XML_Laden_Single(Wert)
                        Case 23 : .q_h_d_Verteilungsstraenge = XML_Laden_Single(Wert)
                        Case 24 : .q_h_d_Systemtemperatur = XML_Laden_Single(Wert)
                        Case 25 : .q_h_d_Pumpenregelung_Art = XML_Laden_Single(Wert)
                        Case 26 : .q_h_d_Bestand_Baujahr_Umwaelzpumpe = XML_Laden_Single(Wert)
                        Case 27 : .q_h_d_Bestand_Zustand_Verteilung = XML_Laden_Single(Wert)
                        Case 28 : .q_h_d_Bestand_Verteilsysteme_V = XML_Laden_Single(Wert)
                        Case 29 : .q_h_d_Bestand_Verteilsysteme_S = XML_Laden_Single(Wert)
                        Case 30 : .q_h_d_Bestand_Verteilsysteme_SL = XML_Laden_Single(Wert)
                        Case 31 : .q_h_d_Hersteller_Verlust = XML_Laden_Single(Wert)
                        Case 32 : .q_h_d_Hersteller_Hilfsenergie = XML_Laden_Single(Wert)
                        ' Storage block 50 to 56. It mixes two flags, at 50 and 54, with numeric
                        ' fields, so each number must keep its own converter.
                        Case 50 : .q_h_s_kein_Speicher = CBool(Wert)
                        Case 51 : .q_h_s_verfahren = XML_Laden_Single(Wert)
                        Case 52 : .q_h_s_Aufstellung = XML_Laden_Single(Wert)
                        Case 53 : .q_h_s_Systemtemperatur = XML_Laden_Single(Wert)
                        Case 54 : .q_h_s_Pufferspeicher = CBool(Wert)
                        Case 55 : .q_h_s_Hersteller_Verlust = XML_Laden_Single(Wert)
                        Case 56 : .q_h_s_Hersteller_Hilfsenergie = XML_Laden_Single(Wert)
                        ' Generator block 70 to 93. Most generator fields come in three numbered
                        ' slots, for example Erzeuger_1 to Erzeuger_3 at 72 to 74, and slot n sits
                        ' at the base number plus n minus 1. Deckungsanteil exists only for slots
                        ' 2 and 3, at 80 and 81.
                        Case 70 : .q_h_g_verfahren = XML_Laden_Single(Wert)
                        Case 71 : .q_h_g_Raumluftunabhaengige_Betriebsweise = CBool(Wert)
                        Case 72 : .q_h_g_Erzeuger_1 = XML_Laden_Single(Wert)
                        Case 73 : .q_h_g_Erzeuger_2 = XML_Laden_Single(Wert)
                        Case 74 : .q_h_g_Erzeuger_3 = XML_Laden_Single(Wert)
                        Case 75 : .q_h_g_Energietraeger_1 = XML_Laden_Single(Wert)
                        Case 76 : .q_h_g_Energietraeger_2 = XML_Laden_Single(Wert)
                        Case 77 : .q_h_g_Energietraeger_3 = XML_Laden_Single(Wert)
                        Case 78 : .q_h_g_Berechnung_Deckungsanteil_2 = XML_Laden_Single(Wert)
                        Case 79 : .q_h_g_Bivalenztemperatur_2 = XML_Laden_Single(Wert)
                        Case 80 : .q_h_g_Deckungsanteil_2 = XML_Laden_Single(Wert)
                        Case 81 : .q_h_g_Deckungsanteil_3 = XML_Laden_Single(Wert)
                        Case 82 : .q_h_g_Hersteller_Deckungsgrad_1 = XML_Laden_Single(Wert)
                        Case 83 : .q_h_g_Hersteller_Deckungsgrad_2 = XML_Laden_Single(Wert)
                        Case 84 : .q_h_g_Hersteller_Deckungsgrad_3 = XML_Laden_Single(Wert)
                        Case 85 : .q_h_g_Hersteller_Aufwandszahl_1 = XML_Laden_Single(Wert)
                        Case 86 : .q_h_g_Hersteller_Aufwandszahl_2 = XML_Laden_Single(Wert)
                        Case 87 : .q_h_g_Hersteller_Aufwandszahl_3 = XML_Laden_Single(Wert)
                        Case 88 : .q_h_g_Hersteller_Hilfsenergie_1 = XML_Laden_Single(Wert)
                        Case 89 : .q_h_g_Hersteller_Hilfsenergie_2 = XML_Laden_Single(Wert)
                        Case 90 : .q_h_g_Hersteller_Hilfsenergie_3 = XML_Laden_Single(Wert)
                        Case 91 : .q_h_g_Hersteller_Energietraeger_1 = XML_Laden_Single(Wert)
                        Case 92 : .q_h_g_Hersteller_Energietraeger_2 = XML_Laden_Single(Wert)
                        Case 93 : .q_h_g_Hersteller_Energietraeger_3 = XML_Laden_Single(Wert)
                        ' Detail values 100 to 113 each have a matching Check flag exactly 14
                        ' numbers later. For example, Leistungsaufnahme at 100 pairs with its flag
                        ' at 114, and Stichleitung_Waermeverlustfaktor at 113 pairs with 127.
                        Case 100 : .q_h_d_Detailwert_Leistungsaufnahme = XML_Laden_Single(Wert)
                        Case 101 : .q_h_d_Detailwert_Laufzeit = XML_Laden_Single(Wert)
                        Case 102 : .q_h_d_Detailwert_Horizontal_Laenge = XML_Laden_Single(Wert)
                        Case 103 : .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = XML_Laden_Single(Wert)
                        Case 104 : .q_h_d_Detailwert_Horizontal_Umgebungstemperatur = XML_Laden_Single(Wert)
                        Case 105 : .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor = XML_Laden_Single(Wert)
                        Case 106 : .q_h_d_Detailwert_Strangleitung_Laenge = XML_Laden_Single(Wert)
                        Case 107 : .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = XML_Laden_Single(Wert)
                        Case 108 : .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur = XML_Laden_Single(Wert)
                        Case 109 : .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor = XML_Laden_Single(Wert)
                        Case 110 : .q_h_d_Detailwert_Stichleitung_Laenge = XML_Laden_Single(Wert)
                        Case 111 : .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = XML_Laden_Single(Wert)
                        Case 112 : .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur = XML_Laden_Single(Wert)
                        Case 113 : .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor = XML_Laden_Single(Wert)
                        Case 114 : .q_h_d_Detailwert_Check_Leistungsaufnahme = CBool(Wert)
                        Case 115 : .q_h_d_Detailwert_Check_Laufzeit = CBool(Wert)
                        Case 116 : .q_h_d_Detailwert_Check_Horizontal_Laenge = CBool(Wert)
                        Case 117 : .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = CBool(Wert)
                        Case 118 : .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur = CBool(Wert)
                        Case 119 : .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = CBool(Wert)
                        Case 120 : .q_h_d_Detailwert_Check_Strangleitung_Laenge = CBool(Wert)
                        Case 121 : .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = CBool(Wert)
                        Case 122 : .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = CBool(Wert)
                        Case 123 : .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = CBool(Wert)
                        Case 124 : .q_h_d_Detailwert_Check_Stichleitung_Laenge = CBool(Wert)
                        Case 125 : .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = CBool(Wert)
                        Case 126 : .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = CBool(Wert)
                        Case 127 : .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = CBool(Wert)
                        ' Storage detail block: the name at 139 is copied as text. The three
                        ' values at 140 to 142 have their Check flags 3 numbers later, so 140
                        ' pairs with 143.
                        Case 139 : .q_h_s_Detailwert_Bezeichnung = Wert
                        Case 140 : .q_h_s_Detailwert_Bereitschaftswaermeverlust = XML_Laden_Single(Wert)
                        Case 141 : .q_h_s_Detailwert_Speicherinhalt_Hauptteil = XML_Laden_Single(Wert)
                        Case 142 : .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = XML_Laden_Single(Wert)
                        Case 143 : .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust = CBool(Wert)
                        Case 144 : .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil = CBool(Wert)
                        Case 145 : .q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = CBool(Wert)
                        ' Generator detail names for slots 1 and 2 are copied as text at 158 and
                        ' 159. In the numeric block that follows, slot 1 takes the even number and
                        ' slot 2 the odd one.
                        Case 158 : .q_h_g_Detailwert_Bezeichnung_1 = Wert
                        Case 159 : .q_h_g_Detailwert_Bezeichnung_2 = Wert
                        ' Values 160 to 165 have their Check flags 6 numbers later. For example,
                        ' Teillastwirkungsgrad_1 at 162 pairs with 168, and
                        ' Bereitschaftswaermeverlust_2 at 165 pairs with 171.
                        Case 160 : .q_h_g_Detailwert_Nennwaermeleistung_1 = XML_Laden_Single(Wert)
                        Case 161 : .q_h_g_Detailwert_Nennwaermeleistung_2 = XML_Laden_Single(Wert)
                        Case 162 : .q_h_g_Detailwert_Teillastwirkungsgrad_1 = XML_Laden_Single(Wert)
                        Case 163 : .q_h_g_Detailwert_Teillastwirkungsgrad_2 = XML_Laden_Single(Wert)
                        Case 164 : .q_h_g_Detailwert_Bereitschaftswaermeverlust_1 = XML_Laden_Single(Wert)
                        Case 165 : .q_h_g_Detailwert_Bereitschaftswaermeverlust_2 = XML_Laden_Single(Wert)
                        Case 166 : .q_h_g_Detailwert_Check_Nennwaermeleistung_1 = CBool(Wert)
                        Case 167 : .q_h_g_Detailwert_Check_Nennwaermeleistung_2 = CBool(Wert)
                        Case 168 : .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 = CBool(Wert)
                        Case 169 : .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 = CBool(Wert)
                        Case 170 : .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 = CBool(Wert)
                        Case 171 : .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 = CBool(Wert)
                        ' From 172 the pairing distance shrinks to 2. Jahresarbeitszahl_1 at 172
                        ' pairs with its flag at 174, and slot 2 at 173 pairs with 175.
                        Case 172 : .q_h_g_Detailwert_Jahresarbeitszahl_1 = XML_Laden_Single(Wert)
                        Case 173 : .q_h_g_Detailwert_Jahresarbeitszahl_2 = XML_Laden_Single(Wert)
                        Case 174 : .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 = CBool(Wert)
                        Case 175 : .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 = CBool(Wert)
                        ' Heat pump power input follows the same 2-step pattern: values at 176 and
                        ' 177, flags at 178 and 179.
                        Case 176 : .q_h_g_Detailwert_WP_Leistungsaufnahme_1 = XML_Laden_Single(Wert)
                        Case 177 : .q_h_g_Detailwert_WP_Leistungsaufnahme_2 = XML_Laden_Single(Wert)
                        Case 178 : .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 = CBool(Wert)
                        Case 179 : .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 = CBool(Wert)
                        ' Flow and return temperature exist only for slot 1: values at 180 and
                        ' 181, with their Check flags 2 numbers later at 182 and 183.
                        Case 180 : .q_h_g_Detailwert_Vorlauf_1 = XML_Laden_Single(Wert)
                        Case 181 : .q_h_g_Detailwert_Ruecklauf_1 = XML_Laden_Single(Wert)
                        Case 182 : .q_h_g_Detailwert_Check_Vorlauf_1 = CBool(Wert)
                        Case 183 : .q_h_g_Detailwert_Check_Ruecklauf_1 = CBool(Wert)

                    End Select


            End Select

        End With

    End Sub

#End Region

End Module
