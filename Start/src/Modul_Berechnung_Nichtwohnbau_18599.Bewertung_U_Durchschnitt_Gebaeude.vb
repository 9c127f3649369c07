' Prepares the building-level rating of mean U-values for a non-residential building by moving
' figures from VB_Allgemein.Nichtwohnbau_U_Durchschnitt into VB_Allgemein.Bewertung. The figures
' come in three Solltemp groups, each split into opaque, transparent and Lichtband components.
' Each of these nine groups carries a zone count, a component area, a permitted value (zul), an
' existing value (vorh), a percentage and a text. The routine first blanks all nine groups. Only
' when the area passed in is positive does it copy the source figures, derive each percentage and
' then call the text routine. Both structures are shared globals, and the source is read here
' without any check, so it must already hold this run's figures when the routine is called.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    'Gewichteter Mittelwert der U-Werte für Gebäudehülle (U' = HT(f)' / A HT(f))
    ' beheizt
    '  Opake und Transparente Bauteile
    '	(U' = HTD,f' / A HT(f),BEHEIZT) [W / (m²·K)]
    'unbeheizt
    '  Opake und Transparente Bauteile
    '	(U' = HT(U)' / A HT(U,unbeheizt)) [W / (m²·K)]


    Public Sub Berechnen_NWB_18599_Bewertung_U_Durchschnitt_Gebaeude(ByVal Flaeche As Single)
        ' The flag is set to True at the start and is never set to False anywhere in this routine,
        ' so a call with Flaeche of zero or less leaves it True.
        VB_Allgemein.Bewertung.U_Durchschnitt_Erfuellt = True
        ' All fields of the nine groups are reset before anything is copied. A call with Flaeche
        ' <= 0 therefore ends with zeros and empty texts rather than the results of an earlier
        ' call. Dropping a reset line would let that field's stale value survive such a call.
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text = ""

        ' The transparent group of Solltemp 1 is reset with the same six fields in the same order:
        ' count, area, zul, vorh, Prozent, text. The copy block below repeats that order.
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text = ""

        ' Lichtband is the third component kind in every Solltemp group and is reset the same way
        ' as the other two.
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text = ""

        ' The Solltemp 2 fields follow the same naming pattern as Solltemp 1, with only the number
        ' changed. A new field therefore has to be added to all three Solltemp blocks here and
        ' again in the copy block.
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text = ""

        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text = ""

        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text = ""

        ' Solltemp 3 completes the reset of all nine groups. Nothing below this point clears any
        ' field, so every field left out here would keep its old value when Flaeche is not
        ' positive.
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text = ""

        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text = ""

        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_zul = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Prozent = 0
        VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text = ""


        ' Flaeche only acts as a gate; it is not stored and enters no formula. For Flaeche <= 0,
        ' or a NaN Single, which also fails this comparison, the routine ends with the reset
        ' values and never calls the text routine.
        If Flaeche > 0 Then

            ' Count, area, zul and vorh are copied one-to-one from the source field of the same
            ' name. The percentage below is computed from these copies in Bewertung, so the four
            ' assignments must stay above the division.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh
            ' Prozent expresses vorh as a share of zul. For example, vorh 0.35 and zul 0.50 give
            ' 0.35 / 0.50 * 100 = 70, while vorh 0.60 against the same zul gives 120. VB's /
            ' operator always divides in floating point, and Option Strict Off lets that result be
            ' assigned to the field without an explicit conversion.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_zul * 100

            ' The transparent components of Solltemp 1 follow the same copy-then-divide order as
            ' the opaque ones, using their own zul and vorh.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh
            ' Equal values give exactly 100: vorh 1.9 against zul 1.9 yields 1.9 / 1.9 * 100 =
            ' 100.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_zul * 100

            ' The Lichtband group of Solltemp 1 is filled the same way. Its area and count are
            ' kept separate from the transparent group and are not added to it here.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh
            ' For example, vorh 2.4 and zul 3.0 give 2.4 / 3.0 * 100 = 80.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_zul * 100


            ' The Solltemp 2 block mirrors Solltemp 1 field for field. Each target reads the
            ' source field whose name differs only in the structure prefix.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh
            ' The percentage is taken from the Solltemp 2 opaque copies just assigned, so it
            ' reflects only this group's zul and vorh.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_zul * 100

            ' The Solltemp 2 transparent fields are copied first and then divided, as in the other
            ' groups.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_zul * 100

            ' The Solltemp 2 Lichtband fields are handled identically, which gives the sixth of
            ' the nine percentages.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_zul * 100


            ' The Solltemp 3 block repeats the same four copies and one division per component
            ' kind. It completes all nine groups before the text step.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh
            ' For example, vorh 0.20 against zul 0.25 gives 0.20 / 0.25 * 100 = 80.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_zul * 100

            ' The Solltemp 3 transparent values come from the same-named source fields, and the
            ' percentage follows them.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_zul * 100

            ' The last group, Solltemp 3 Lichtband, is copied in the same order as all the others.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh
            ' This is the ninth and final percentage. After this line, every count, area, zul,
            ' vorh and Prozent in Bewertung holds this call's figures.
            VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Prozent = VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh / VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_zul * 100

            ' The text routine runs last and only inside the Flaeche > 0 branch, once all nine
            ' groups are filled. Moving the call above the copy block would run it while the
            ' groups still hold the reset zeros and empty texts.
            Berechnen_NWB_18599_Bewertung_U_Durchschnitt_Gebaeude_Bewertung_Text()

        End If

    End Sub

End Module
