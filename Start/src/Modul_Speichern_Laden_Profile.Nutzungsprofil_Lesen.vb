' Copies one saved setting into one entry of the zone usage profile array. The caller passes the
' entry index, a code such as R01 and the value as text, and the matching field of that entry is
' set. Each call handles one field, so loading a whole profile takes one call per stored code, in
' any order. Codes not listed leave the entry unchanged.
Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Nr arrives as Single and becomes an index through CInt, which rounds to the nearest integer
    ''' and, on a tie, to the even one, so 2.5 selects entry 2 and 3.5 selects entry 4. An index the
    ''' profile collection does not have fails at the With line before any field is set.
    ''' </summary>
    Public Sub Nutzungsprofil_Lesen(Nr As Single, Typ As String, Wert As String)

        With VB_Zonen_Nutzungsprofil(CInt(Nr))

            ' Codes without a Case, such as R09, R23 to R29, R49 or R65 to R69, fall through the
            ' Select without error and change nothing.
            Select Case Typ
                Case "R01"
                    .Bezeichnung = Wert
                Case "R02"
                    ' CBool accepts True or False text and numeric text, where 0 gives False and
                    ' any other number gives True; other text raises an InvalidCastException, and
                    ' fields set by earlier calls stay as they were.
                    .Aktiv = CBool(Wert)
                Case "R03"
                    .Beschreibung = Wert
                Case "R04"
                    .DIN = CBool(Wert)
                Case "R05"
                    .Nummer_2018 = Wert
                Case "R06"
                    .Nutzungsprofil_XML_2018 = Wert
                Case "R07"
                    .Nummer_2023 = Wert
                Case "R08"
                    .Nutzungsprofil_XML_2023 = Wert

                ' The R10 to R22 block holds the daily and yearly time values, including the RLT
                ' and heating operating times. Each is assigned from Wert with no explicit
                ' conversion, so any change to a number or time follows the field's declared type.
                Case "R10"
                    .Taegliche_Nutzungszeit_von = Wert
                Case "R11"
                    .Taegliche_Nutzungszeit_bis = Wert
                Case "R12"
                    .Taegliche_Nutzungszeit_Summe = Wert
                Case "R13"
                    .Jaehrliche_Nutzungstage = Wert
                Case "R14"
                    .Jaehrliche_Nutzungsstunden_Tag = Wert
                Case "R15"
                    .Jaehrliche_Nutzungsstunden_Nacht = Wert
                Case "R16"
                    .Taegliche_Betriebszeit_RLT_von = Wert
                Case "R17"
                    .Taegliche_Betriebszeit_RLT_bis = Wert
                Case "R18"
                    .Taegliche_Betriebszeit_RLT_Summe = Wert
                Case "R19"
                    .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = Wert
                Case "R20"
                    .Taegliche_Betriebszeit_Heizung_von = Wert
                Case "R21"
                    .Taegliche_Betriebszeit_Heizung_bis = Wert
                Case "R22"
                    .Taegliche_Betriebszeit_Heizung_Summe = Wert
                ' The R30 to R35 block holds the target and design temperatures, the
                ' reduced-operation setback and the humidity requirement.
                Case "R30"
                    .Raum_Solltemperatur_Heizung = Wert
                Case "R31"
                    .Raum_Solltemperatur_Kuehlung = Wert
                Case "R32"
                    .Minimaltemperatur_Auslegung_Heizung = Wert
                Case "R33"
                    .Maximaltemperatur_Auslegung_Kuehlung = Wert
                Case "R34"
                    .Temperaturabsenkung_reduzierter_Betrieb = Wert
                Case "R35"
                    .Feuchteanforderung = Wert
                Case "R36"
                    ' Unlike its neighbours, this selector is converted with CInt, so numeric text
                    ' such as 2.5 becomes 2 and non-numeric text raises an error.
                    .Klimakennwerttabelle_2018 = CInt(Wert)
                Case "R37"
                    .keine_Kuehlfunktion_Referenzgebaeude = CBool(Wert)
                Case "R38"
                    ' The 2023 climate tables use two separate codes, R38 and R39, where the 2018
                    ' table uses only R36.
                    .Klimakennwerttabelle_1_2023 = CInt(Wert)
                Case "R39"
                    .Klimakennwerttabelle_2_2023 = CInt(Wert)
                Case "R40"
                    ' The R40 to R48 block holds the air-flow values, with each range split into a
                    ' from code and a to code.
                    .Luftvolumenstrom_personenbezogen = Wert
                Case "R41"
                    .Luftvolumenstrom_flaechenbezogen = Wert
                Case "R42"
                    .Luftvolumenstrom_Luftwechsel_von = Wert
                Case "R43"
                    .Luftvolumenstrom_Luftwechsel_bis = Wert
                Case "R44"
                    .Luftvolumenstrom_Luftwechsel_Luft_von = Wert
                Case "R45"
                    .Luftvolumenstrom_Luftwechsel_Luft_bis = Wert
                Case "R46"
                    .Mindestaußenluftvolumenstrom_Gebaeude = Wert
                Case "R47"
                    .Relative_Abwesenheit_RLT = Wert
                Case "R48"
                    .Teilbetriebsfaktor_Gebaeudebetriebszeit = Wert

                ' The R50 to R64 block holds the lighting values and the occupancy density levels.
                Case "R50"
                    .Wartungswert_der_Beleuchtung_erforderlich = Wert
                Case "R51"
                    .Hoehe_der_Nutzebene = Wert
                Case "R52"
                    .Minderungsfaktor = Wert
                Case "R53"
                    .relative_Abwesenheit = Wert
                Case "R54"
                    .Raumindex = Wert
                Case "R55"
                    .Minderungsfaktor_Betriebszeit = Wert
                Case "R56"
                    .Uebergeordnete_Nutzung = Wert
                Case "R57"
                    .Wartungswert_minus_1_Stufe_der_Beleuchtung = Wert
                Case "R58"
                    .Wartungswert_plus_1_Stufe_der_Beleuchtung = Wert
                Case "R59"
                    .Wartungswert_plus_2_Stufe_der_Beleuchtung = Wert
                Case "R60"
                    .Belegungsdichte_gering = Wert
                Case "R61"
                    .Belegungsdichte_mittel = Wert
                Case "R62"
                    .Belegungsdichte_hoch = Wert
                Case "R63"
                    .Anpassungsfaktor_vertikaler_Flaechen = Wert
                Case "R64"
                    .Nutzung_niedrige_Innentemperatur = Wert

                ' The R70 to R83 block holds the internal gains from persons and work equipment,
                ' at full use and at low, medium and high levels.
                Case "R70"
                    .Intern_Personen_Vollnutzung = Wert
                Case "R71"
                    .Intern_Personen_tief = Wert
                Case "R72"
                    .Intern_Personen_mittel = Wert
                Case "R73"
                    .Intern_Personen_hoch = Wert
                Case "R74"
                    .Intern_Arbeitshilfen_Vollnutzung = Wert
                Case "R75"
                    .Intern_Arbeitshilfen_tief = Wert
                Case "R76"
                    .Intern_Arbeitshilfen_mittel = Wert
                Case "R77"
                    .Intern_Arbeitshilfen_hoch = Wert
                Case "R78"
                    .Intern_Waermezufuhr_Personen_tief = Wert
                Case "R79"
                    .Intern_Waermezufuhr_Personen_mittel = Wert
                Case "R80"
                    .Intern_Waermezufuhr_Personen_hoch = Wert
                Case "R81"
                    .Intern_Waermezufuhr_Arbeitshilfen_tief = Wert
                Case "R82"
                    .Intern_Waermezufuhr_Arbeitshilfen_mittel = Wert
                Case "R83"
                    .Intern_Waermezufuhr_Arbeitshilfen_hoch = Wert
                Case "R84"
                    ' The four letter grades use ascending codes in the order D, C, B, A, so R84
                    ' sets the D summand and R87 sets the A summand. The f_adapt codes R88 to R91
                    ' follow the same order.
                    .Summand_Automationsgrad_D = Wert
                Case "R85"
                    .Summand_Automationsgrad_C = Wert
                Case "R86"
                    .Summand_Automationsgrad_B = Wert
                Case "R87"
                    .Summand_Automationsgrad_A = Wert
                Case "R88"
                    .f_adapt_D = Wert
                Case "R89"
                    .f_adapt_C = Wert
                Case "R90"
                    .f_adapt_B = Wert
                Case "R91"
                    .f_adapt_A = Wert
                Case "R92"
                    ' R92 to R94 are the last codes handled, so any code from R95 on is ignored.
                    .Intern_Waermezufuhr_tief = Wert
                Case "R93"
                    .Intern_Waermezufuhr_mittel = Wert
                Case "R94"
                    .Intern_Waermezufuhr_hoch = Wert

            End Select

        End With

    End Sub

End Module
