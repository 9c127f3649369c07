Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2018

    ''' <summary>
    ''' For the profile given by Nutzung (Nutz or WE) and the plant DLL_Anlagennummer, this computes
    ''' the generator output with solar deduction. It splits that output per month into heat-pump
    ''' and backup heat and derives electricity from it. It then writes auxiliary energy, final
    ''' energy and the annual performance factor into that profile's result fields. Both profiles
    ''' run the same code and differ only in the inputs picked and the fields written.
    ''' </summary>
    Public Sub Berechnung_Heizung_Waermepumpe(ByVal Nutzung As VarNutzung)

        ' Control settings shared by every branch. f_Regelung_1 scales the output tables.
        ' f_Regelung_Leistungszahl scales COP and output in the monthly loops. In types 125 and
        ' 129, Modulationsgrad_1 to _3 are written in every month of a loop with the same value
        ' each time. After that loop they therefore hold one value for the whole year. With a
        ' Heizung_Regelung other than 0 or 1, type 125 leaves these grades at their zero default.
        Dim f_Regelung_1, Heizgrenztemperatur_aktuell, f_Regelung_Leistungszahl, Modulationsgrad_1, Modulationsgrad_2, Modulationsgrad_3 As Single
        ' Holders for whole result structures of the chosen profile. The Select on Nutzung below
        ' assigns them, and the blocks after it read them month by month into the numbered arrays.
        ' Normale_Arbeitszahl can be replaced afterwards when the generator has Erzeuger_Zone 0.
        Dim Normale_Arbeitszahl, WPHeizenVorlauf, WPHeizenRuecklauf, Anteil_Heizwaermeproduktion, Anteil_Trinkwasser_Speicher_Heizen, Anteil_Trinkwasser_Speicher_Combi As VarErgebnisse
        ' Loop counters shared by all branches. Monat runs 1 to 12. Zeile and Spalte walk the
        ' output, input and COP tables: rows 1 to 3 for most types, and rows 1 to 2 for the input
        ' table of type 128.
        Dim Monat, Zeile, Spalte As Integer
        ' f_Regelung_2 and f_Regelung_3 are set next to f_Regelung_1 in every control select. The
        ' two areas are read from the zone at the start of the With block.
        Dim f_Regelung_2, f_Regelung_3, Flaeche_Nutz, Flaeche_Netto As Single

        ' The whole calculation, including the write-back into the result fields, sits in one Try.
        ' An exception in any helper or branch therefore skips every step after it for this
        ' profile.
        Try

            'Verknüpfungen
            With DLL_Zone_Ergebnisse

                ' Zone areas are read from DLL_Zone before any result is computed. The heat-pump
                ' model below works on the energy values of DLL_Zone_Ergebnisse and the plant
                ' settings.
                Flaeche_Nutz = DLL_Zone.Nutzflaeche
                Flaeche_Netto = DLL_Zone.Nettoflaeche

                ' Scalar design inputs for the whole Sub. Plant values come from
                ' DLL_Zone.Heizung(DLL_Anlagennummer). Innentemperatur, Normaussentemperatur,
                ' Mindestleistung_Anteil and Stunden_je_Tag are set as literals a few lines down,
                ' and every type branch reads these same values.
                Dim WP_EVU_Abschaltzeit, Heizlast, WP_Heizleistung_Anlage, Innentemperatur, Normaussentemperatur, Bivalenztemperatur, Abschalttemperatur, Mindestleistung_Anteil, Stunden_je_Tag As Single
                ' Arrays declared with (12) have indexes 0 to 12. Months use 1 to 12. Index 0 is
                ' used only for annual values in Q_h_outg, Hilfsenergie_Summe and
                ' Endenergie_Summe.
                Dim Aussentemperatur_Monat(12), Arbeitszahl_Monat(12), t_h_Monat(12), t_h_rL_Monat(12), t_h_rL_Tag(12), Betriebsstunden_Monat(12) As Single
                ' Q_w_outg_Speicher_Heizen and Q_w_outg_Speicher_Combi are filled only for months
                ' 1 to 12. EVU_Abschaltstunden, Vorlauftemperatur and Ruecklauftemperatur are
                ' monthly too. Q_h_outg is the one array here that also carries an annual value at
                ' index 0.
                Dim Q_w_outg_Speicher_Heizen(12), Q_w_outg_Speicher_Combi(12), EVU_Abschaltstunden(12), Vorlauftemperatur(12), Ruecklauftemperatur(12), Q_h_outg(12) As Single
                ' Monthly time base: the days come from Konstante. The degree-hour and hour counts
                ' up to the heating limit and up to the bivalence point are filled by the helper
                ' functions inside each type branch.
                Dim Tage_je_Monat(12), Gradtagstunden_Heizgrenze(12), Gradtagstunden_Bivalenz(12), Stunden_Bivalenz(12) As Single
                ' beta_h_hp is computed once at the start of each type branch from Heizlast, the
                ' two design temperatures and the annual output. It feeds the derived heating
                ' limit for setting 0 and the corrected load at the bivalence point.
                Dim beta_h_hp As Single
                ' Degree-hour inputs of band S1: the counts up to −15 and up to −3, and the _nur_
                ' count at −15. Function_WP_Gleichung_B5 combines them into the mode-1 deduction
                ' of that band.
                Dim Gradtagstunden_bis_S1(12), Gradtagstunden_bis_S1_Ende(12), Gradtagstunden_nur_S1(12), Gleichung_B5_S1(12) As Single
                ' Same four degree-hour values for band S2. The helpers receive −2 as lower limit
                ' and 4 as upper limit.
                Dim Gradtagstunden_bis_S2(12), Gradtagstunden_bis_S2_Ende(12), Gradtagstunden_nur_S2(12), Gleichung_B5_S2(12) As Single
                ' Same four values for band S3, with 5 as lower limit. Its upper degree-hour count
                ' is capped at the heating limit, while the Gleichung_B5 call receives the literal
                ' 15.
                Dim Gradtagstunden_bis_S3(12), Gradtagstunden_bis_S3_Ende(12), Gradtagstunden_nur_S3(12), Gleichung_B5_S3(12) As Single
                ' Band hour counts passed to Gleichung_96 and Gleichung_101. The _bis_ counts
                ' start at each band's lower limit. The _Ende counts use one below the band's
                ' upper limit, capped at the heating limit minus 1.
                Dim Stunden_bis_S1(12), Stunden_bis_S2(12), Stunden_bis_S3(12), Stunden_bis_S1_Ende(12), Stunden_bis_S2_Ende(12), Stunden_bis_S3_Ende(12) As Single
                ' The _nur_ hour counts at each band's lower limit, and at its upper limit capped
                ' at the heating limit. They enter the same two deduction formulas.
                Dim Stunden_nur_S1(12), Stunden_nur_S2(12), Stunden_nur_S3(12), Stunden_nur_S1_Ende(12), Stunden_nur_S2_Ende(12), Stunden_nur_S3_Ende(12) As Single
                ' Upper band limits, set once after the first monthly loop. Grenze_S1 is fixed at
                ' −3. Grenze_S2 and Grenze_S3 follow the heating limit when it is lower than 4 or
                ' 15.
                Dim Grenze_S1, Grenze_S2, Grenze_S3 As Single
                ' Degree-hours within each band's own temperature range, and the Gleichung_96
                ' deduction per band for types 125 and 129.
                Dim Gradtagstunden_S1(12), Gradtagstunden_S2(12), Gradtagstunden_S3(12), Gleichung_96_S1(12), Gleichung_96_S2(12), Gleichung_96_S3(12) As Single
                ' Stunden_Abschaltung holds the hours up to Abschalttemperatur. Next to it are the
                ' Gleichung_101 values and the deduction Abzug_S1 to _S3 that the operating mode
                ' selects.
                Dim Stunden_Abschaltung(12), Gleichung_101_S1(12), Gleichung_101_S2(12), Gleichung_101_S3(12), Abzug_S1(12), Abzug_S2(12), Abzug_S3(12) As Single
                ' Gradtagstunden_Summe is the denominator of the band shares. Anteil_S1 to _S3 are
                ' the shares after the deduction, and Q_h_outg_S1 to _S3 are the band outputs
                ' derived from them.
                Dim Gradtagstunden_Summe(12), Anteil_S1(12), Anteil_S2(12), Anteil_S3(12), Q_h_outg_S1(12), Q_h_outg_S2(12), Q_h_outg_S3(12) As Single
                ' Candidate hour counts per band for operating modes 0 and 1. Stunden_Heizgrenze
                ' is the denominator of the hour shares.
                Dim Stunden_Heizgrenze(12), Stunden_S1_Modus0(12), Stunden_S2_Modus0(12), Stunden_S3_Modus0(12), Stunden_S1_Modus1(12), Stunden_S2_Modus1(12), Stunden_S3_Modus1(12) As Single
                ' Candidate hour counts per band for operating modes 2 and 3. The second Select on
                ' Heizung_Betriebsmodus copies one of the four sets into Stunden_S1 to _S3.
                Dim Stunden_S1_Modus2(12), Stunden_S2_Modus2(12), Stunden_S3_Modus2(12), Stunden_S1_Modus3(12), Stunden_S2_Modus3(12), Stunden_S3_Modus3(12) As Single
                ' Chosen band hours and their shares of Stunden_Heizgrenze. The shares split the
                ' hot-water values over the bands.
                Dim Stunden_S1(12), Stunden_S2(12), Stunden_S3(12), Stundenanteil_S1(12), Stundenanteil_S2(12), Stundenanteil_S3(12) As Single
                ' The bivalence-point chain: load at the bivalence temperature, that load
                ' corrected by beta_h_hp, output at the −7 reference, and a computed rated power.
                ' The computed power is used only when Heizung_Typ is 0.
                Dim Leistung_Bivalenzpunkt, Leistung_Bivalenzpunkt_korrigiert, Heizleistung_Norm, Nennleistung_berechnet As Single
                ' Only indexes from 1 upward are used. For types 125 and 129 a row belongs to one
                ' band S1 to S3. For types 126 to 128 a row is a source-temperature point, and the
                ' three columns are read as sink temperatures 35, 45 and 55.
                Dim Tabelle_COP(4, 3) As Single
                ' Faktor_Heizleistung holds one output factor per row. Only type 129 fills it, at
                ' indexes 1 to 4.
                Dim Faktor_Heizleistung(4) As Single
                ' Output and input tables with the same layout as Tabelle_COP. Types 125 and 129
                ' fill the _Kopie tables from them before their monthly loops read the values.
                Dim Tabelle_Heizleistung(4, 3), Tabelle_Leistungsaufnahme(4, 3), Tabelle_COP_Kopie(4, 3), Tabelle_Heizleistung_Kopie(4, 3), Tabelle_Leistungsaufnahme_Kopie(4, 3) As Single
                ' Per month and band: the sink temperature, and the output and electric input
                ' returned by Function_WP_Iteration_Senkentemperatur.
                Dim Senkentemperatur(12), Heizleistung_S1(12), Heizleistung_S2(12), Heizleistung_S3(12), Leistungsaufnahme_S1(12), Leistungsaufnahme_S2(12), Leistungsaufnahme_S3(12) As Single
                ' Raw COP per band is output over input. The _korr values multiply it by
                ' f_Regelung_Leistungszahl.
                Dim COP_S1(12), COP_S2(12), COP_S3(12), COP_S1_korr(12), COP_S2_korr(12), COP_S3_korr(12) As Single
                ' Output and input per band after the f_Regelung_Leistungszahl correction.
                Dim Heizleistung_S1_korr(12), Heizleistung_S2_korr(12), Heizleistung_S3_korr(12), Leistungsaufnahme_S1_korr(12), Leistungsaufnahme_S2_korr(12), Leistungsaufnahme_S3_korr(12) As Single
                ' Maximum and minimum output per band. The minimum decides whether a band cycles,
                ' and the maximum caps the mean power.
                Dim Heizleistung_max_S1(12), Heizleistung_max_S2(12), Heizleistung_max_S3(12), Heizleistung_min_S1(12), Heizleistung_min_S2(12), Heizleistung_min_S3(12) As Single
                ' Minimum modulation grades per band, derived once from the grades after the loop.
                Dim Modulationsgrad_min_1, Modulationsgrad_min_2, Modulationsgrad_min_3 As Single
                ' Full-load and part-load COP per band. The effective COP uses part-load times
                ' f_Pint when the runtime share is below 1.
                Dim COP_Volllast_S1(12), COP_Volllast_S2(12), COP_Volllast_S3(12), COP_Teillast_S1(12), COP_Teillast_S2(12), COP_Teillast_S3(12) As Single
                ' Modulation COP per band. It becomes the effective COP when the runtime share is
                ' 1 or more, or is not a number.
                Dim COP_Modulation_S1(12), COP_Modulation_S2(12), COP_Modulation_S3(12) As Single
                ' Maximum flow temperature, passed only to Function_WP_Gleichung_118.
                Dim Vorlauftemperatur_max As Single
                ' Deckungsanteil per month from Gleichung_118, the hours of each month, and the
                ' lockout hours split onto each band.
                Dim Deckungsanteil(12), Stunden_Monat(12), EVU_Stunden_S1(12), EVU_Stunden_S2(12), EVU_Stunden_S3(12) As Single
                ' Hot-water values per band, split by the band's hour share, for the storage
                ' heated by heating and for the combi storage.
                Dim Stunden_TW_Heizen_S1(12), Stunden_TW_Heizen_S2(12), Stunden_TW_Heizen_S3(12), Stunden_TW_Combi_S1(12), Stunden_TW_Combi_S2(12), Stunden_TW_Combi_S3(12) As Single
                ' Buffer hours, set to 0 in every branch, and the total hot-water value per band.
                Dim Stunden_Puffer_S1(12), Stunden_Puffer_S2(12), Stunden_Puffer_S3(12), Stunden_TW_S1(12), Stunden_TW_S2(12), Stunden_TW_S3(12) As Single
                ' Available heat-pump hours per band, and the heat at maximum power over those
                ' hours.
                Dim Stunden_verfuegbar_S1(12), Stunden_verfuegbar_S2(12), Stunden_verfuegbar_S3(12), Waerme_max_S1(12), Waerme_max_S2(12), Waerme_max_S3(12) As Single
                ' Heat at minimum power over the available hours, and the demand each band puts on
                ' the heat pump.
                Dim Waerme_min_S1(12), Waerme_min_S2(12), Waerme_min_S3(12), Waerme_Bedarf_S1(12), Waerme_Bedarf_S2(12), Waerme_Bedarf_S3(12) As Single
                ' Runtime per band, and runtime plus buffer hours.
                Dim Laufzeit_S1(12), Laufzeit_S2(12), Laufzeit_S3(12), Laufzeit_gesamt_S1(12), Laufzeit_gesamt_S2(12), Laufzeit_gesamt_S3(12) As Single
                ' Mean power per band and the heat it delivers over the runtime.
                Dim Leistung_mittel_S1(12), Leistung_mittel_S2(12), Leistung_mittel_S3(12), Waerme_WP_S1(12), Waerme_WP_S2(12), Waerme_WP_S3(12) As Single
                ' Share of usable heating hours the pump runs, the f_Pint factor derived from it,
                ' and the effective COP per band.
                Dim Laufzeitanteil(12), f_Pint(12), COP_wirksam_S1(12), COP_wirksam_S2(12), COP_wirksam_S3(12) As Single
                ' Monthly results read by the annual sums and the write-back: heat-pump heat,
                ' backup heat and the two electricity parts. Every type branch that has code fills
                ' all twelve months of Strom_WP and Strom_Zusatz.
                Dim Waerme_WP(12), Waerme_Zusatz(12), Strom_WP(12), Strom_Zusatz(12) As Single
                ' Single-band degree-hour counts for types 126 to 128: up to −15, up to
                ' Math_Min(15, limit), the correction term, and the mode-1 deduction computed
                ' inline.
                Dim Gradtagstunden_bis_Minimum(12), Gradtagstunden_bis_Grenze15(12), Gradtagstunden_Korrektur(12), Abzug_Modus1(12), Stunden_Korrektur(12) As Single
                ' Single-band hour counts up to Math_Min(14, limit) and up to −15, and the _nur_
                ' count at Math_Min(35, limit).
                Dim Stunden_bis_Grenze14(12), Stunden_bis_Minimum(12), Stunden_nur_Grenze35(12) As Single
                ' Upper limit of the single band, equal to the heating limit for limits of 35 or
                ' lower.
                Dim Grenze_35 As Single
                ' Single-band deduction chain: degree-hours up to Grenze_35, the Gleichung_96 and
                ' Gleichung_101 results, the chosen deduction, the remaining share and the
                ' resulting output.
                Dim Gradtagstunden_Grenze35(12), Gleichung_96_Mod(12), Gleichung_101_Mod(12), Abzug_Mod(12), Anteil_Mod(12), Q_h_outg_Mod(12) As Single
                ' Single-band hour candidates per operating mode, the chosen hours, and the
                ' hot-water share fixed at 1.
                Dim Stunden_Mod_Modus0(12), Stunden_Mod_Modus1(12), Stunden_Mod_Modus2(12), Stunden_Mod_Modus3(12), Stunden_Mod(12), Stundenanteil_Mod(12) As Single
                ' Computed rated power for types 126 to 128, used only when Heizung_Typ is 0.
                Dim Nennleistung_Mod As Single
                ' Source temperature per month and, per sink column 35, 45 and 55, the output and
                ' input interpolated at that source temperature.
                Dim Quellentemperatur(12), Heizleistung_VL35(12), Heizleistung_VL45(12), Heizleistung_VL55(12), Leistungsaufnahme_VL35(12), Leistungsaufnahme_VL45(12), Leistungsaufnahme_VL55(12) As Single
                ' COP per sink column, and the output, input and COP interpolated to the month's
                ' sink temperature.
                Dim COP_VL35(12), COP_VL45(12), COP_VL55(12), Heizleistung_Senke(12), Leistungsaufnahme_Senke(12), COP_Senke(12) As Single
                ' Sink-level values after the f_Regelung_Leistungszahl correction, and the single
                ' band's maximum and minimum output.
                Dim COP_Senke_korr(12), Heizleistung_Senke_korr(12), Leistungsaufnahme_Senke_korr(12), Heizleistung_max(12), Heizleistung_min(12) As Single
                ' Single-band modulation grade and its minimum, derived from Heizung_Regelung
                ' alone.
                Dim Modulationsgrad, Modulationsgrad_min As Single
                ' Single-band COP levels, lockout hours and hot-water values per month.
                Dim COP_Volllast(12), COP_Teillast(12), COP_Modulation(12), EVU_Stunden(12), Stunden_TW_Heizen(12), Stunden_TW_Combi(12) As Single
                ' Single-band buffer and hot-water hours, available hours, the heat bounds at
                ' maximum and minimum power, and the demand.
                Dim Stunden_Puffer(12), Stunden_TW(12), Stunden_verfuegbar(12), Waerme_max(12), Waerme_min(12), Waerme_Bedarf(12) As Single
                ' Single-band runtime, runtime plus buffer hours, mean power, delivered heat and
                ' effective COP.
                Dim Laufzeit(12), Laufzeit_gesamt(12), Leistung_mittel(12), Waerme_WP_Mod(12), COP_wirksam(12) As Single
                ' Auxiliary pump model inputs. Only types 126 to 128 set them.
                Dim Druckverlust, Volumenstrom, Wirkungsgrad_Pumpe, Leistung_Hilfsenergie, Leistung_Hilfsenergie_Puffer As Single
                ' Hilfsenergie holds monthly auxiliary energy at indexes 1 to 12, and the two
                ' _Summe arrays hold the annual totals.
                Dim Hilfsenergie(12), Endenergie_Summe(12), Hilfsenergie_Summe(12) As Single
                Dim Jahresarbeitszahl As Single

                ' Generator output per month is the four Q_h terms less Q_h_sol, e.g. 1200 + 80 +
                ' 150 + 40 − 300 = 1170. A solar value larger than the rest gives a negative
                ' month, which Waerme_Bedarf later clamps at zero.
                Select Case Nutzung
                    ' The Nutz profile reads the _Normal input fields and writes
                    ' Q_h_outg_mit_Solarabzug_Normal. The Select on Nutzung further down later
                    ' picks that same field as Anteil_Heizwaermeproduktion, so this block must run
                    ' before it.
                    Case VarNutzung.Nutz
                        .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        .Q_h_outg_mit_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                        .Q_h_outg_mit_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                        .Q_h_outg_mit_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                        .Q_h_outg_mit_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                        .Q_h_outg_mit_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                        .Q_h_outg_mit_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                        .Q_h_outg_mit_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                        .Q_h_outg_mit_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                        .Q_h_outg_mit_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                        .Q_h_outg_mit_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                        .Q_h_outg_mit_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember
                        ' The annual field is set from Jahressumme on the whole structure only
                        ' after all twelve months are written. Whatever that function reads from
                        ' the months is therefore already current.
                        .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)
                    ' The WE profile runs the same five-term formula on the _WE fields and writes
                    ' only Q_h_outg_mit_Solarabzug_WE. The _Normal results stay untouched.
                    Case VarNutzung.WE
                        .Q_h_outg_mit_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                        .Q_h_outg_mit_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                        .Q_h_outg_mit_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                        .Q_h_outg_mit_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                        .Q_h_outg_mit_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                        .Q_h_outg_mit_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                        .Q_h_outg_mit_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                        .Q_h_outg_mit_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                        .Q_h_outg_mit_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                        .Q_h_outg_mit_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                        .Q_h_outg_mit_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                        .Q_h_outg_mit_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember
                        .Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_WE)
                End Select

                ' Integer settings from the plant pick the branches below. Operating mode takes 0
                ' to 3, the heating-limit setting 0, 10, 12 or 15, and control 0 or 1. The
                ' distribution system is passed to Function_f_Pint.
                Dim Heizung_Betriebsmodus As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Betriebsmodus
                ' WP_Heizgrenztemperatur is a setting code. With 0 the limit is derived from
                ' beta_h_hp, while 10, 12 and 15 are taken as they stand.
                Dim Heizung_Heizgrenztemperatur As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizgrenztemperatur
                Dim Heizung_Art_der_Beheizung As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Art_Beheizung
                Dim Heizung_Warmeverteilsystem As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Warmeverteilsystem
                Dim Heizung_Regelung As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Regelung

                ' These three are fixed here, not read from the plant. Heizung_Typ 1 makes
                ' Nennleistung come from WP_Heizleistung_Anlage in every branch. Heizung_Pufferung
                ' 0 and Warmepumpe_Art_der_Warmequelle 2 select the table used for type 129.
                Dim Heizung_Typ As Integer = 1
                ' Baujahr picks the COP table for types 125 to 128 through cases 0 to 3. Type 129
                ' does not read it.
                Dim Heizung_Baujahr As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Baujahr
                Dim Heizung_Pufferung As Integer = 0
                Dim Warmepumpe_Art_der_Warmequelle As Integer = 2

                ' Lockout time is read once as hours per day. A value of 0 gives zero lockout
                ' hours, full operating hours and zero EVU_Stunden in every band.
                WP_EVU_Abschaltzeit = DLL_Zone.Heizung(DLL_Anlagennummer).WP_EVU_Abschaltzeit
                ' WP_Heizleistung is used when WP_Heizleistung_Aktiv is set, otherwise .Q_N. This
                ' value feeds the output tables and, for types 126 to 128, the pump flow.
                If DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizleistung_Aktiv Then
                    WP_Heizleistung_Anlage = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizleistung
                Else
                    WP_Heizleistung_Anlage = .Q_N
                End If
                ' Heizlast is January's Q_h_max scaled by 1/1000, e.g. 8500 gives 8.5. It drives
                ' beta_h_hp and the bivalence-point load.
                Heizlast = DLL_Zone.Q_h_max.Januar / 1000
                ' Fixed design values follow: maximum flow temperature 60 for Gleichung_118,
                ' design outside temperature −12, indoor temperature 20, and a minimum output of
                ' 20 % of maximum under modulating control.
                Vorlauftemperatur_max = 60
                Normaussentemperatur = -12
                Innentemperatur = 20
                ' Bivalenztemperatur and Abschalttemperatur come from the plant. They go unchanged
                ' to the degree-hour and hour helpers, to the mode-1 test for S2 and to the
                ' bivalence-point load.
                Bivalenztemperatur = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Bivalenztemperatur
                Abschalttemperatur = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Abschalttemperatur
                Mindestleistung_Anteil = 0.2
                Stunden_je_Tag = 24

                ' Monthly outside temperatures of the climate zone are stored at indexes 1 to 12,
                ' matching the month numbering of every other array.
                Aussentemperatur_Monat(1) = Konstante.Klimazone.Aussentemperatur.Januar
                Aussentemperatur_Monat(2) = Konstante.Klimazone.Aussentemperatur.Februar
                Aussentemperatur_Monat(3) = Konstante.Klimazone.Aussentemperatur.Maerz
                Aussentemperatur_Monat(4) = Konstante.Klimazone.Aussentemperatur.April
                Aussentemperatur_Monat(5) = Konstante.Klimazone.Aussentemperatur.Mai
                Aussentemperatur_Monat(6) = Konstante.Klimazone.Aussentemperatur.Juni
                Aussentemperatur_Monat(7) = Konstante.Klimazone.Aussentemperatur.Juli
                Aussentemperatur_Monat(8) = Konstante.Klimazone.Aussentemperatur.August
                Aussentemperatur_Monat(9) = Konstante.Klimazone.Aussentemperatur.September
                Aussentemperatur_Monat(10) = Konstante.Klimazone.Aussentemperatur.Oktober
                Aussentemperatur_Monat(11) = Konstante.Klimazone.Aussentemperatur.November
                Aussentemperatur_Monat(12) = Konstante.Klimazone.Aussentemperatur.Dezember

                ' Days per month turn the monthly t_h_rL into a daily value and the daily lockout
                ' time into monthly hours in the loop below.
                Tage_je_Monat(1) = Konstante.Anzahl_Tage.Januar
                Tage_je_Monat(2) = Konstante.Anzahl_Tage.Februar
                Tage_je_Monat(3) = Konstante.Anzahl_Tage.Maerz
                Tage_je_Monat(4) = Konstante.Anzahl_Tage.April
                Tage_je_Monat(5) = Konstante.Anzahl_Tage.Mai
                Tage_je_Monat(6) = Konstante.Anzahl_Tage.Juni
                Tage_je_Monat(7) = Konstante.Anzahl_Tage.Juli
                Tage_je_Monat(8) = Konstante.Anzahl_Tage.August
                Tage_je_Monat(9) = Konstante.Anzahl_Tage.September
                Tage_je_Monat(10) = Konstante.Anzahl_Tage.Oktober
                Tage_je_Monat(11) = Konstante.Anzahl_Tage.November
                Tage_je_Monat(12) = Konstante.Anzahl_Tage.Dezember

                ' t_h_mth per month scales band hours to the heating part of the month in the
                ' available-hour formulas. It is also the base of Laufzeitanteil.
                t_h_Monat(1) = t_h_mth.Januar
                t_h_Monat(2) = t_h_mth.Februar
                t_h_Monat(3) = t_h_mth.Maerz
                t_h_Monat(4) = t_h_mth.April
                t_h_Monat(5) = t_h_mth.Mai
                t_h_Monat(6) = t_h_mth.Juni
                t_h_Monat(7) = t_h_mth.Juli
                t_h_Monat(8) = t_h_mth.August
                t_h_Monat(9) = t_h_mth.September
                t_h_Monat(10) = t_h_mth.Oktober
                t_h_Monat(11) = t_h_mth.November
                t_h_Monat(12) = t_h_mth.Dezember

                ' t_h_rL per month is divided by the days of the month in the loop below.
                t_h_rL_Monat(1) = t_h_rL.Januar
                t_h_rL_Monat(2) = t_h_rL.Februar
                t_h_rL_Monat(3) = t_h_rL.Maerz
                t_h_rL_Monat(4) = t_h_rL.April
                t_h_rL_Monat(5) = t_h_rL.Mai
                t_h_rL_Monat(6) = t_h_rL.Juni
                t_h_rL_Monat(7) = t_h_rL.Juli
                t_h_rL_Monat(8) = t_h_rL.August
                t_h_rL_Monat(9) = t_h_rL.September
                t_h_rL_Monat(10) = t_h_rL.Oktober
                t_h_rL_Monat(11) = t_h_rL.November
                t_h_rL_Monat(12) = t_h_rL.Dezember

                ' This loop derives the time values that every type branch reads later, so it has
                ' to run before the Select on Erzeuger_Typ.
                For Monat = 1 To 12 'Januar-Dezember
                    ' Daily value of t_h_rL, e.g. 620 over 31 days gives 20.
                    t_h_rL_Tag(Monat) = t_h_rL_Monat(Monat) / Tage_je_Monat(Monat)
                    ' Daily lockout hours times days in the month, e.g. 2 h on 31 days gives 62 h.
                    EVU_Abschaltstunden(Monat) = WP_EVU_Abschaltzeit * Tage_je_Monat(Monat)
                    ' Operating hours are the month hours less the lockout hours: (1 − 62 / 31 /
                    ' 24) × 31 × 24 = 744 − 62 = 682. A daily lockout above 24 makes the result
                    ' negative.
                    Betriebsstunden_Monat(Monat) = (1 - EVU_Abschaltstunden(Monat) / Tage_je_Monat(Monat) / 24) * Tage_je_Monat(Monat) * Stunden_je_Tag
                Next

                ' Month hours, e.g. 31 days gives 744. They are the denominator for all hour
                ' shares below.
                Stunden_Monat(1) = Konstante.Anzahl_Tage.Januar * 24
                Stunden_Monat(2) = Konstante.Anzahl_Tage.Februar * 24
                Stunden_Monat(3) = Konstante.Anzahl_Tage.Maerz * 24
                Stunden_Monat(4) = Konstante.Anzahl_Tage.April * 24
                Stunden_Monat(5) = Konstante.Anzahl_Tage.Mai * 24
                Stunden_Monat(6) = Konstante.Anzahl_Tage.Juni * 24
                Stunden_Monat(7) = Konstante.Anzahl_Tage.Juli * 24
                Stunden_Monat(8) = Konstante.Anzahl_Tage.August * 24
                Stunden_Monat(9) = Konstante.Anzahl_Tage.September * 24
                Stunden_Monat(10) = Konstante.Anzahl_Tage.Oktober * 24
                Stunden_Monat(11) = Konstante.Anzahl_Tage.November * 24
                Stunden_Monat(12) = Konstante.Anzahl_Tage.Dezember * 24

                ' The profile selects the source arrays; all code below is shared by both
                ' profiles.
                Select Case Nutzung
                    ' Nutz takes the _Normal fields and the _Nutz hot-water arrays.
                    ' Addition_Anteil receives the five entries 0 to 4 of each array together with
                    ' DLL_Anteil and returns one result structure per storage type.
                    Case VarNutzung.Nutz
                        Normale_Arbeitszahl = DLL_v_i_Erzeuger_Normal
                        WPHeizenVorlauf = .V_VL_m_g_Normal
                        WPHeizenRuecklauf = .V_RL_m_g_Normal
                        Anteil_Heizwaermeproduktion = .Q_h_outg_mit_Solarabzug_Normal
                        Anteil_Trinkwasser_Speicher_Heizen = Addition_Anteil(DLL_t_w_gen_op_sng_Nutz(0), DLL_t_w_gen_op_sng_Nutz(1), DLL_t_w_gen_op_sng_Nutz(2), DLL_t_w_gen_op_sng_Nutz(3), DLL_t_w_gen_op_sng_Nutz(4), DLL_Anteil)
                        Anteil_Trinkwasser_Speicher_Combi = Addition_Anteil(DLL_t_w_gen_op_combi_Nutz(0), DLL_t_w_gen_op_combi_Nutz(1), DLL_t_w_gen_op_combi_Nutz(2), DLL_t_w_gen_op_combi_Nutz(3), DLL_t_w_gen_op_combi_Nutz(4), DLL_Anteil)
                    ' WE takes the same set from the _WE fields and arrays, so everything after
                    ' this select is independent of the profile.
                    Case VarNutzung.WE
                        Normale_Arbeitszahl = DLL_v_i_Erzeuger_WE
                        WPHeizenVorlauf = .V_VL_m_g_WE
                        WPHeizenRuecklauf = .V_RL_m_g_WE
                        Anteil_Heizwaermeproduktion = .Q_h_outg_mit_Solarabzug_WE
                        Anteil_Trinkwasser_Speicher_Heizen = Addition_Anteil(DLL_t_w_gen_op_sng_WE(0), DLL_t_w_gen_op_sng_WE(1), DLL_t_w_gen_op_sng_WE(2), DLL_t_w_gen_op_sng_WE(3), DLL_t_w_gen_op_sng_WE(4), DLL_Anteil)
                        Anteil_Trinkwasser_Speicher_Combi = Addition_Anteil(DLL_t_w_gen_op_combi_WE(0), DLL_t_w_gen_op_combi_WE(1), DLL_t_w_gen_op_combi_WE(2), DLL_t_w_gen_op_combi_WE(3), DLL_t_w_gen_op_combi_WE(4), DLL_Anteil)
                End Select

                ' A generator with Erzeuger_Zone 0 takes its figures from Tabelle_20_unbeheizt
                ' instead of the profile's values.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then Normale_Arbeitszahl = Tabelle_20_unbeheizt()

                ' Arbeitszahl_Monat is filled after the possible Tabelle_20_unbeheizt replacement,
                ' so the Erzeuger_Zone test has to stay above this block.
                Arbeitszahl_Monat(1) = Normale_Arbeitszahl.Januar
                Arbeitszahl_Monat(2) = Normale_Arbeitszahl.Februar
                Arbeitszahl_Monat(3) = Normale_Arbeitszahl.Maerz
                Arbeitszahl_Monat(4) = Normale_Arbeitszahl.April
                Arbeitszahl_Monat(5) = Normale_Arbeitszahl.Mai
                Arbeitszahl_Monat(6) = Normale_Arbeitszahl.Juni
                Arbeitszahl_Monat(7) = Normale_Arbeitszahl.Juli
                Arbeitszahl_Monat(8) = Normale_Arbeitszahl.August
                Arbeitszahl_Monat(9) = Normale_Arbeitszahl.September
                Arbeitszahl_Monat(10) = Normale_Arbeitszahl.Oktober
                Arbeitszahl_Monat(11) = Normale_Arbeitszahl.November
                Arbeitszahl_Monat(12) = Normale_Arbeitszahl.Dezember

                ' Flow temperatures set the sink temperature of types 125 to 128. Together with
                ' the return temperatures they go into Gleichung_118 for the Deckungsanteil.
                Vorlauftemperatur(1) = WPHeizenVorlauf.Januar
                Vorlauftemperatur(2) = WPHeizenVorlauf.Februar
                Vorlauftemperatur(3) = WPHeizenVorlauf.Maerz
                Vorlauftemperatur(4) = WPHeizenVorlauf.April
                Vorlauftemperatur(5) = WPHeizenVorlauf.Mai
                Vorlauftemperatur(6) = WPHeizenVorlauf.Juni
                Vorlauftemperatur(7) = WPHeizenVorlauf.Juli
                Vorlauftemperatur(8) = WPHeizenVorlauf.August
                Vorlauftemperatur(9) = WPHeizenVorlauf.September
                Vorlauftemperatur(10) = WPHeizenVorlauf.Oktober
                Vorlauftemperatur(11) = WPHeizenVorlauf.November
                Vorlauftemperatur(12) = WPHeizenVorlauf.Dezember

                ' Return temperatures are passed only to Function_WP_Gleichung_118.
                Ruecklauftemperatur(1) = WPHeizenRuecklauf.Januar
                Ruecklauftemperatur(2) = WPHeizenRuecklauf.Februar
                Ruecklauftemperatur(3) = WPHeizenRuecklauf.Maerz
                Ruecklauftemperatur(4) = WPHeizenRuecklauf.April
                Ruecklauftemperatur(5) = WPHeizenRuecklauf.Mai
                Ruecklauftemperatur(6) = WPHeizenRuecklauf.Juni
                Ruecklauftemperatur(7) = WPHeizenRuecklauf.Juli
                Ruecklauftemperatur(8) = WPHeizenRuecklauf.August
                Ruecklauftemperatur(9) = WPHeizenRuecklauf.September
                Ruecklauftemperatur(10) = WPHeizenRuecklauf.Oktober
                Ruecklauftemperatur(11) = WPHeizenRuecklauf.November
                Ruecklauftemperatur(12) = WPHeizenRuecklauf.Dezember

                ' Index 0 holds the annual value and feeds beta_h_hp and the annual performance
                ' factor. Indexes 1 to 12 hold the months.
                Q_h_outg(0) = Anteil_Heizwaermeproduktion.Jahr
                Q_h_outg(1) = Anteil_Heizwaermeproduktion.Januar
                Q_h_outg(2) = Anteil_Heizwaermeproduktion.Februar
                Q_h_outg(3) = Anteil_Heizwaermeproduktion.Maerz
                Q_h_outg(4) = Anteil_Heizwaermeproduktion.April
                Q_h_outg(5) = Anteil_Heizwaermeproduktion.Mai
                Q_h_outg(6) = Anteil_Heizwaermeproduktion.Juni
                Q_h_outg(7) = Anteil_Heizwaermeproduktion.Juli
                Q_h_outg(8) = Anteil_Heizwaermeproduktion.August
                Q_h_outg(9) = Anteil_Heizwaermeproduktion.September
                Q_h_outg(10) = Anteil_Heizwaermeproduktion.Oktober
                Q_h_outg(11) = Anteil_Heizwaermeproduktion.November
                Q_h_outg(12) = Anteil_Heizwaermeproduktion.Dezember

                ' Hot-water storage values per month. After multiplication by the hour shares, the
                ' products are named and subtracted as hours in the available-hour formulas.
                Q_w_outg_Speicher_Heizen(1) = Anteil_Trinkwasser_Speicher_Heizen.Januar
                Q_w_outg_Speicher_Heizen(2) = Anteil_Trinkwasser_Speicher_Heizen.Februar
                Q_w_outg_Speicher_Heizen(3) = Anteil_Trinkwasser_Speicher_Heizen.Maerz
                Q_w_outg_Speicher_Heizen(4) = Anteil_Trinkwasser_Speicher_Heizen.April
                Q_w_outg_Speicher_Heizen(5) = Anteil_Trinkwasser_Speicher_Heizen.Mai
                Q_w_outg_Speicher_Heizen(6) = Anteil_Trinkwasser_Speicher_Heizen.Juni
                Q_w_outg_Speicher_Heizen(7) = Anteil_Trinkwasser_Speicher_Heizen.Juli
                Q_w_outg_Speicher_Heizen(8) = Anteil_Trinkwasser_Speicher_Heizen.August
                Q_w_outg_Speicher_Heizen(9) = Anteil_Trinkwasser_Speicher_Heizen.September
                Q_w_outg_Speicher_Heizen(10) = Anteil_Trinkwasser_Speicher_Heizen.Oktober
                Q_w_outg_Speicher_Heizen(11) = Anteil_Trinkwasser_Speicher_Heizen.November
                Q_w_outg_Speicher_Heizen(12) = Anteil_Trinkwasser_Speicher_Heizen.Dezember

                Q_w_outg_Speicher_Combi(1) = Anteil_Trinkwasser_Speicher_Combi.Januar
                Q_w_outg_Speicher_Combi(2) = Anteil_Trinkwasser_Speicher_Combi.Februar
                Q_w_outg_Speicher_Combi(3) = Anteil_Trinkwasser_Speicher_Combi.Maerz
                Q_w_outg_Speicher_Combi(4) = Anteil_Trinkwasser_Speicher_Combi.April
                Q_w_outg_Speicher_Combi(5) = Anteil_Trinkwasser_Speicher_Combi.Mai
                Q_w_outg_Speicher_Combi(6) = Anteil_Trinkwasser_Speicher_Combi.Juni
                Q_w_outg_Speicher_Combi(7) = Anteil_Trinkwasser_Speicher_Combi.Juli
                Q_w_outg_Speicher_Combi(8) = Anteil_Trinkwasser_Speicher_Combi.August
                Q_w_outg_Speicher_Combi(9) = Anteil_Trinkwasser_Speicher_Combi.September
                Q_w_outg_Speicher_Combi(10) = Anteil_Trinkwasser_Speicher_Combi.Oktober
                Q_w_outg_Speicher_Combi(11) = Anteil_Trinkwasser_Speicher_Combi.November
                Q_w_outg_Speicher_Combi(12) = Anteil_Trinkwasser_Speicher_Combi.Dezember

                ' Erzeuger_Typ picks the model. Types 125 and 129 split the month into three
                ' temperature bands and read output from tables. Types 126, 127 and 128 use one
                ' band and interpolate over source and sink temperature. Types 133 and 134 run no
                ' code.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    Case 125

                        ' Nennleistung and Fehler_NaN are declared inside the Case, so each type
                        ' branch has its own variables. Fehler_NaN is set to 1 when a month's
                        ' Strom_WP is NaN.
                        Dim Nennleistung As Single
                        Dim Fehler_NaN As Integer

                        ' beta_h_hp is computed from Heizlast, indoor and design temperature, and
                        ' the annual output Q_h_outg(0).
                        beta_h_hp = Function_beta_h_hp_a(Heizlast, Innentemperatur, Normaussentemperatur, Q_h_outg(0))

                        ' Case 0 derives the heating limit from beta as 20 − (1 − beta) × 32,
                        ' rounded. Beta 0.6 gives 7.2, which rounds to 7. Math.Round rounds halves
                        ' to even by default, so 7.5 gives 8 and 6.5 gives 6. Settings other than
                        ' 0, 10, 12 and 15 leave Heizgrenztemperatur_aktuell at 0.
                        Select Case Heizung_Heizgrenztemperatur
                            Case 0
                                Heizgrenztemperatur_aktuell = Math.Round(Innentemperatur - (1 - beta_h_hp) * (Innentemperatur - Normaussentemperatur), 0)
                            Case 10
                                Heizgrenztemperatur_aktuell = 10
                            Case 12
                                Heizgrenztemperatur_aktuell = 12
                            Case 15
                                Heizgrenztemperatur_aktuell = 15
                        End Select

                        ' Band limits are −15 to −3 for S1, −2 to 4 for S2 and 5 to 15 for S3,
                        ' with the upper ends of S2 and S3 capped at the heating limit. The _Ende
                        ' hour bounds sit one below the next band's start and one below the
                        ' heating limit. Example: a limit of 3 gives an S2 end bound of
                        ' Math_Min(3, 2) = 2.
                        For Monat = 1 To 12 'Januar-Dezember
                            Gradtagstunden_Heizgrenze(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Heizgrenztemperatur_aktuell, Innentemperatur, True)
                            ' Degree-hours and hours up to the bivalence point use the True flag,
                            ' as does the count up to the heating limit. Most band start and end
                            ' counts pass False.
                            Gradtagstunden_Bivalenz(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Bivalenztemperatur, Innentemperatur, True)
                            Stunden_Bivalenz(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Bivalenztemperatur, True)
                            Gradtagstunden_bis_S1(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -15, Innentemperatur, True)
                            Gradtagstunden_bis_S1_Ende(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -3, Innentemperatur, False)
                            Gradtagstunden_nur_S1(Monat) = Function_WP_Gradtagstunden_nur_Grenzwert(Monat, -15, Innentemperatur, False)
                            ' Gleichung_B5 receives the literal limits −15 and −3, not Grenze_S1.
                            ' The S1 deduction in mode 1 therefore depends on the heating limit
                            ' only through Gradtagstunden_Heizgrenze.
                            Gleichung_B5_S1(Monat) = Function_WP_Gleichung_B5(Bivalenztemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Gradtagstunden_bis_S1(Monat), Gradtagstunden_bis_S1_Ende(Monat), Gradtagstunden_nur_S1(Monat), -15, -3)
                            Gradtagstunden_bis_S2(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -2, Innentemperatur, False)
                            Gradtagstunden_bis_S2_Ende(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, 4, Innentemperatur, False)
                            Gradtagstunden_nur_S2(Monat) = Function_WP_Gradtagstunden_nur_Grenzwert(Monat, -2, Innentemperatur, False)
                            Gleichung_B5_S2(Monat) = Function_WP_Gleichung_B5(Bivalenztemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Gradtagstunden_bis_S2(Monat), Gradtagstunden_bis_S2_Ende(Monat), Gradtagstunden_nur_S2(Monat), -2, 4)
                            Gradtagstunden_bis_S3(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, 5, Innentemperatur, False)
                            Gradtagstunden_bis_S3_Ende(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Math_Min(15, Heizgrenztemperatur_aktuell), Innentemperatur, True)
                            Gradtagstunden_nur_S3(Monat) = Function_WP_Gradtagstunden_nur_Grenzwert(Monat, 5, Innentemperatur, False)
                            ' The S3 call passes the literal 15 as its upper limit, while the
                            ' degree-hour count two lines up uses Math_Min(15, heating limit).
                            Gleichung_B5_S3(Monat) = Function_WP_Gleichung_B5(Bivalenztemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Gradtagstunden_bis_S3(Monat), Gradtagstunden_bis_S3_Ende(Monat), Gradtagstunden_nur_S3(Monat), 5, 15)
                            ' Hour counts from each band's lower limit. They do not depend on the
                            ' heating limit.
                            Stunden_bis_S1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, -15, False)
                            Stunden_bis_S2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, -2, False)
                            Stunden_bis_S3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, 5, False)
                            ' Example with a heating limit of 12: the three _Ende bounds are
                            ' Math_Min(−4, 11) = −4, Math_Min(3, 11) = 3 and Math_Min(14, 11) =
                            ' 11.
                            Stunden_bis_S1_Ende(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(-4, Heizgrenztemperatur_aktuell - 1), False)
                            Stunden_bis_S2_Ende(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(3, Heizgrenztemperatur_aktuell - 1), False)
                            Stunden_bis_S3_Ende(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell - 1), False)
                            Stunden_nur_S1(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, -15, False)
                            Stunden_nur_S2(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, -2, False)
                            Stunden_nur_S3(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, 5, False)
                            ' The _nur_ end counts use the band's upper limit itself, capped at
                            ' the heating limit. With a limit of 12 they are −3, 4 and 12.
                            Stunden_nur_S1_Ende(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(-3, Heizgrenztemperatur_aktuell), False)
                            Stunden_nur_S2_Ende(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(4, Heizgrenztemperatur_aktuell), False)
                            Stunden_nur_S3_Ende(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(15, Heizgrenztemperatur_aktuell), False)
                        Next

                        ' Each band starts one above the previous band's end, so the bands are
                        ' adjacent integer ranges without overlap. With a heating limit below 4,
                        ' S2 ends at the limit and S3 starts above its own end.
                        Grenze_S1 = -3
                        Grenze_S2 = Math_Min(4, Heizgrenztemperatur_aktuell)
                        Grenze_S3 = Math_Min(15, Heizgrenztemperatur_aktuell)

                        For Monat = 1 To 12 'Januar-Dezember
                            ' Band degree-hours run from Grenzwert1 to Grenzwert2, and only the S3
                            ' call sets the last flag to True. With a heating limit of 12, S1
                            ' covers −15 to −3, S2 −2 to 4 and S3 5 to 12.
                            Gradtagstunden_S1(Monat) = Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Monat, -15, Grenze_S1, Heizgrenztemperatur_aktuell, Innentemperatur, False, False)
                            Gradtagstunden_S2(Monat) = Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Monat, Grenze_S1 + 1, Grenze_S2, Heizgrenztemperatur_aktuell, Innentemperatur, False, False)
                            Gradtagstunden_S3(Monat) = Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Monat, Grenze_S2 + 1, Grenze_S3, Heizgrenztemperatur_aktuell, Innentemperatur, False, True)
                            ' Gleichung_96 receives the band's own counts, its upper limit and its
                            ' fixed lower limit. The S2 and S3 calls pass −2 and 5 in that last
                            ' position.
                            Gleichung_96_S1(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_S1(Monat), Gradtagstunden_nur_S1(Monat), Stunden_bis_S1(Monat), Stunden_bis_S1_Ende(Monat), Stunden_nur_S1(Monat), Stunden_nur_S1_Ende(Monat), Grenze_S1, Gradtagstunden_S1(Monat), -15)
                            Gleichung_96_S2(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_S2(Monat), Gradtagstunden_nur_S2(Monat), Stunden_bis_S2(Monat), Stunden_bis_S2_Ende(Monat), Stunden_nur_S2(Monat), Stunden_nur_S2_Ende(Monat), Grenze_S2, Gradtagstunden_S2(Monat), -2)
                            Gleichung_96_S3(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_S3(Monat), Gradtagstunden_nur_S3(Monat), Stunden_bis_S3(Monat), Stunden_bis_S3_Ende(Monat), Stunden_nur_S3(Monat), Stunden_nur_S3_Ende(Monat), Grenze_S3, Gradtagstunden_S3(Monat), 5)
                            ' Hours up to Abschalttemperatur are computed once per month.
                            ' Gleichung_101 and the mode-3 hour set of S1 both use them.
                            Stunden_Abschaltung(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Abschalttemperatur, True)
                            ' Gleichung_101 takes Abschalttemperatur and Stunden_Abschaltung in
                            ' addition to the band hours and limits. It gets no degree-hour counts
                            ' except Gradtagstunden_Heizgrenze.
                            Gleichung_101_S1(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_bis_S1(Monat), Stunden_bis_S1_Ende(Monat), Stunden_nur_S1(Monat), Stunden_nur_S1_Ende(Monat), Stunden_Abschaltung(Monat), -15, Grenze_S1)
                            Gleichung_101_S2(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_bis_S2(Monat), Stunden_bis_S2_Ende(Monat), Stunden_nur_S2(Monat), Stunden_nur_S2_Ende(Monat), Stunden_Abschaltung(Monat), -2, Grenze_S2)
                            Gleichung_101_S3(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_bis_S3(Monat), Stunden_bis_S3_Ende(Monat), Stunden_nur_S3(Monat), Stunden_nur_S3_Ende(Monat), Stunden_Abschaltung(Monat), 5, Grenze_S3)

                            ' Deduction per operating mode: 0 none, 1 Gleichung_B5, 2
                            ' Gleichung_96, 3 Gleichung_101 plus Gleichung_96. The same mode also
                            ' picks the hour set further down, so both selects have to stay in
                            ' step.
                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Abzug_S1(Monat) = 0
                                    Abzug_S2(Monat) = 0
                                    Abzug_S3(Monat) = 0
                                Case 1
                                    Abzug_S1(Monat) = Gleichung_B5_S1(Monat)
                                    Abzug_S2(Monat) = Gleichung_B5_S2(Monat)
                                    Abzug_S3(Monat) = Gleichung_B5_S3(Monat)
                                Case 2
                                    Abzug_S1(Monat) = Gleichung_96_S1(Monat)
                                    Abzug_S2(Monat) = Gleichung_96_S2(Monat)
                                    Abzug_S3(Monat) = Gleichung_96_S3(Monat)
                                Case 3
                                    Abzug_S1(Monat) = Gleichung_101_S1(Monat) + Gleichung_96_S1(Monat)
                                    Abzug_S2(Monat) = Gleichung_101_S2(Monat) + Gleichung_96_S2(Monat)
                                    Abzug_S3(Monat) = Gleichung_101_S3(Monat) + Gleichung_96_S3(Monat)
                            End Select

                            Gradtagstunden_Summe(Monat) = Gradtagstunden_S1(Monat) + Gradtagstunden_S2(Monat) + Gradtagstunden_S3(Monat)
                            ' Each band's share is its degree-hours over the sum of the three,
                            ' minus the mode's deduction. Example: 300, 500 and 200 degree-hours
                            ' give 0.3, 0.5 and 0.2, and a deduction of 0.1 on S1 leaves 0.2. If
                            ' all three degree-hour values are zero, 0/0 gives NaN in Single
                            ' arithmetic, and NaN runs through every later value of that month. A
                            ' deduction larger than the share makes the share negative. The
                            ' Math_Max(0, …) on Waerme_Bedarf and the > 0 tests further down then
                            ' keep that band from producing heat.
                            Anteil_S1(Monat) = Gradtagstunden_S1(Monat) / Gradtagstunden_Summe(Monat) - Abzug_S1(Monat)
                            Anteil_S2(Monat) = Gradtagstunden_S2(Monat) / Gradtagstunden_Summe(Monat) - Abzug_S2(Monat)
                            Anteil_S3(Monat) = Gradtagstunden_S3(Monat) / Gradtagstunden_Summe(Monat) - Abzug_S3(Monat)
                            ' Band output is the share times the month's generator output. With a
                            ' positive month output, a negative share gives a negative band
                            ' output, so the Waerme_Rest and Waerme_Bivalent terms of that band
                            ' come out 0 further down.
                            Q_h_outg_S1(Monat) = Anteil_S1(Monat) * Q_h_outg(Monat)
                            Q_h_outg_S2(Monat) = Anteil_S2(Monat) * Q_h_outg(Monat)
                            Q_h_outg_S3(Monat) = Anteil_S3(Monat) * Q_h_outg(Monat)
                            ' Stunden_Heizgrenze counts hours up to the heating limit with the
                            ' True flag. It is the denominator of the three hour shares of this
                            ' month.
                            Stunden_Heizgrenze(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Heizgrenztemperatur_aktuell, True)
                            ' Mode 0 turns cumulative hour counts into per-band counts by
                            ' subtraction. Example: 100, 350 and 600 hours up to the three limits
                            ' give 100, 250 and 250.
                            Stunden_S1_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False)
                            Stunden_S2_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus0(Monat)
                            Stunden_S3_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)
                            ' Mode 1 takes the hours below the bivalence point out of S1 and
                            ' clamps at 0. For S2 the amount subtracted depends on whether the
                            ' bivalence point lies below −2, the start of S2. S3 subtracts the
                            ' mode-0 counts of S1 and S2 in every mode.
                            Stunden_S1_Modus1(Monat) = Math_Max(Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False) - Stunden_Bivalenz(Monat), 0)
                            ' Example: a Bivalenztemperatur of −5 is below −2, so S2 subtracts the
                            ' already reduced S1 count. At 0 it subtracts Stunden_Bivalenz
                            ' directly.
                            If Bivalenztemperatur < -2 Then
                                Stunden_S2_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus1(Monat)
                            Else
                                Stunden_S2_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_Bivalenz(Monat)
                            End If
                            Stunden_S3_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)
                            ' Mode 2 hours are the same as mode 0 hours.
                            Stunden_S1_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False)
                            Stunden_S2_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus0(Monat)
                            Stunden_S3_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)
                            ' Mode 3 takes the hours below Abschalttemperatur out of S1 only. S2
                            ' and S3 match mode 0.
                            Stunden_S1_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False) - Stunden_Abschaltung(Monat)
                            Stunden_S2_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus0(Monat)
                            Stunden_S3_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)

                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Stunden_S1(Monat) = Stunden_S1_Modus0(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus0(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus0(Monat)
                                Case 1
                                    Stunden_S1(Monat) = Stunden_S1_Modus1(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus1(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus1(Monat)
                                Case 2
                                    Stunden_S1(Monat) = Stunden_S1_Modus2(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus2(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus2(Monat)
                                Case 3
                                    Stunden_S1(Monat) = Stunden_S1_Modus3(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus3(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus3(Monat)
                            End Select

                            ' Hour shares relate band hours to all hours up to the heating limit
                            ' and are used to split the hot-water values. A month with zero
                            ' Stunden_Heizgrenze gives NaN or Infinity here.
                            Stundenanteil_S1(Monat) = Stunden_S1(Monat) / Stunden_Heizgrenze(Monat)
                            Stundenanteil_S2(Monat) = Stunden_S2(Monat) / Stunden_Heizgrenze(Monat)
                            Stundenanteil_S3(Monat) = Stunden_S3(Monat) / Stunden_Heizgrenze(Monat)
                        Next

                        ' The load at the bivalence point follows a straight line between 20 and
                        ' the design outside temperature. Example: Heizlast 10 and
                        ' Bivalenztemperatur −4 give 24 / 32 × 10 = 7.5. The literal 20 matches
                        ' Innentemperatur, so changing one alone would make them disagree.
                        Leistung_Bivalenzpunkt = (20 - Bivalenztemperatur) / (20 - Normaussentemperatur) * Heizlast
                        ' Takes Heizlast × (1 − beta_h_hp) off and clamps at 0. With beta 0.6 this
                        ' gives 7.5 − 4 = 3.5.
                        Leistung_Bivalenzpunkt_korrigiert = Math_Max(0, Leistung_Bivalenzpunkt - Heizlast * (1 - beta_h_hp))
                        ' Rescales to the −7 reference point at 3.5 % per kelvin. For
                        ' Bivalenztemperatur −4 this gives 3.5 / (1 + 0.035 × 3) ≈ 3.17. Dividing
                        ' by 0.69, the same factor as row 1, column 1 of the output table below,
                        ' gives a computed rated power of about 4.59.
                        Heizleistung_Norm = Leistung_Bivalenzpunkt_korrigiert / (1 + 0.035 * (Bivalenztemperatur - -7))
                        Nennleistung_berechnet = Heizleistung_Norm / 0.69

                        ' COP table by Baujahr. Baujahr 2 and 3 carry identical values. Any other
                        ' Baujahr leaves the table at zero.
                        Select Case Heizung_Baujahr
                            Case 0
                                ' Each row belongs to one band, and its three columns are the
                                ' values later passed for that row to
                                ' Function_WP_Iteration_Senkentemperatur. In every Baujahr case
                                ' COP falls from column 1 to column 3 and rises from S1 to S3.
                                Tabelle_COP(1, 1) = 2.2
                                Tabelle_COP(2, 1) = 2.5
                                Tabelle_COP(3, 1) = 3
                                Tabelle_COP(1, 2) = 1.8
                                Tabelle_COP(2, 2) = 2.1
                                Tabelle_COP(3, 2) = 2.5
                                Tabelle_COP(1, 3) = 1.4
                                Tabelle_COP(2, 3) = 1.7
                                Tabelle_COP(3, 3) = 2.1
                            Case 1
                                Tabelle_COP(1, 1) = 2.4
                                Tabelle_COP(2, 1) = 2.8
                                Tabelle_COP(3, 1) = 3.3
                                Tabelle_COP(1, 2) = 2
                                Tabelle_COP(2, 2) = 2.3
                                Tabelle_COP(3, 2) = 2.8
                                Tabelle_COP(1, 3) = 1.6
                                Tabelle_COP(2, 3) = 1.9
                                Tabelle_COP(3, 3) = 2.2
                            Case 2
                                Tabelle_COP(1, 1) = 2.8
                                Tabelle_COP(2, 1) = 3.2
                                Tabelle_COP(3, 1) = 3.8
                                Tabelle_COP(1, 2) = 2.3
                                Tabelle_COP(2, 2) = 2.7
                                Tabelle_COP(3, 2) = 3.2
                                Tabelle_COP(1, 3) = 1.9
                                Tabelle_COP(2, 3) = 2.1
                                Tabelle_COP(3, 3) = 2.6
                            Case 3
                                Tabelle_COP(1, 1) = 2.8
                                Tabelle_COP(2, 1) = 3.2
                                Tabelle_COP(3, 1) = 3.8
                                Tabelle_COP(1, 2) = 2.3
                                Tabelle_COP(2, 2) = 2.7
                                Tabelle_COP(3, 2) = 3.2
                                Tabelle_COP(1, 3) = 1.9
                                Tabelle_COP(2, 3) = 2.1
                                Tabelle_COP(3, 3) = 2.6
                        End Select

                        ' Heizung_Regelung 1 is the case that gets modulation grades below 1
                        ' further down. Values other than 0 and 1 leave f_Regelung_1 at 0, which
                        ' zeroes the output table.
                        Select Case Heizung_Regelung
                            Case 0
                                f_Regelung_1 = 1
                                f_Regelung_2 = 1
                                f_Regelung_3 = 1
                            Case 1
                                f_Regelung_1 = 0.9
                                f_Regelung_2 = 0.6666667
                                f_Regelung_3 = 1.5
                        End Select

                        ' Heizung_Typ is fixed at 1, so this If selects WP_Heizleistung_Anlage.
                        ' The bivalence-point chain above changes the result only if Heizung_Typ
                        ' is set to 0.
                        If Heizung_Typ = 0 Then
                            Nennleistung = Nennleistung_berechnet
                        Else
                            Nennleistung = WP_Heizleistung_Anlage
                        End If

                        ' Each cell is rated power times a fixed factor times f_Regelung_1.
                        ' Example with Nennleistung 10 and f_Regelung_1 1: row 1 is 6.9, 6.6 and
                        ' 6.4, row 2 is 8.5, 8.2 and 8.0, and row 3 is 10, 9.7 and 9.5.
                        Tabelle_Heizleistung(1, 1) = Nennleistung * 0.69 * f_Regelung_1
                        Tabelle_Heizleistung(2, 1) = Nennleistung * 0.85 * f_Regelung_1
                        Tabelle_Heizleistung(3, 1) = Nennleistung * f_Regelung_1
                        Tabelle_Heizleistung(1, 2) = Nennleistung * 0.66 * f_Regelung_1
                        Tabelle_Heizleistung(2, 2) = Nennleistung * 0.82 * f_Regelung_1
                        Tabelle_Heizleistung(3, 2) = Nennleistung * 0.97 * f_Regelung_1
                        Tabelle_Heizleistung(1, 3) = Nennleistung * 0.64 * f_Regelung_1
                        Tabelle_Heizleistung(2, 3) = Nennleistung * 0.8 * f_Regelung_1
                        Tabelle_Heizleistung(3, 3) = Nennleistung * 0.95 * f_Regelung_1

                        For Zeile = 1 To 3
                            For Spalte = 1 To 3
                                ' Electric input per cell is output over COP, e.g. 6.9 / 2.2 ≈
                                ' 3.14 for Baujahr 0. A zero COP cell gives Infinity, or NaN when
                                ' the output is zero too.
                                Tabelle_Leistungsaufnahme(Zeile, Spalte) = Tabelle_Heizleistung(Zeile, Spalte) / Tabelle_COP(Zeile, Spalte)
                            Next
                        Next

                        ' The monthly loop reads only the _Kopie tables, which hold the values as
                        ' of this point.
                        For Zeile = 1 To 3
                            For Spalte = 1 To 3
                                Tabelle_COP_Kopie(Zeile, Spalte) = Tabelle_COP(Zeile, Spalte)
                                Tabelle_Heizleistung_Kopie(Zeile, Spalte) = Tabelle_Heizleistung(Zeile, Spalte)
                                Tabelle_Leistungsaufnahme_Kopie(Zeile, Spalte) = Tabelle_Leistungsaufnahme(Zeile, Spalte)
                            Next
                        Next

                        ' A control value other than 0 or 1 leaves f_Regelung_Leistungszahl at 0.
                        ' That zeroes the corrected COP and output, and the corrected input
                        ' becomes 0/0.
                        Select Case Heizung_Regelung
                            Case 0
                                f_Regelung_Leistungszahl = 1.02
                            Case 1
                                f_Regelung_Leistungszahl = 1
                        End Select

                        For Monat = 1 To 12 'Januar-Dezember
                            ' The sink temperature has a floor of 30. A NaN flow temperature also
                            ' maps to 30, because any comparison with NaN is False and the NaN
                            ' would otherwise pass on.
                            If Vorlauftemperatur(Monat) < 30 Or Double.IsNaN(Vorlauftemperatur(Monat)) Then
                                Senkentemperatur(Monat) = 30
                            Else
                                Senkentemperatur(Monat) = Vorlauftemperatur(Monat)
                            End If

                            ' Each band reads one row of the copied tables. It passes that row's
                            ' three column values together with the month's sink temperature.
                            Heizleistung_S1(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Heizleistung_Kopie(1, 1), Tabelle_Heizleistung_Kopie(1, 2), Tabelle_Heizleistung_Kopie(1, 3))
                            Heizleistung_S2(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Heizleistung_Kopie(2, 1), Tabelle_Heizleistung_Kopie(2, 2), Tabelle_Heizleistung_Kopie(2, 3))
                            Heizleistung_S3(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Heizleistung_Kopie(3, 1), Tabelle_Heizleistung_Kopie(3, 2), Tabelle_Heizleistung_Kopie(3, 3))
                            Leistungsaufnahme_S1(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Leistungsaufnahme_Kopie(1, 1), Tabelle_Leistungsaufnahme_Kopie(1, 2), Tabelle_Leistungsaufnahme_Kopie(1, 3))
                            Leistungsaufnahme_S2(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Leistungsaufnahme_Kopie(2, 1), Tabelle_Leistungsaufnahme_Kopie(2, 2), Tabelle_Leistungsaufnahme_Kopie(2, 3))
                            Leistungsaufnahme_S3(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Leistungsaufnahme_Kopie(3, 1), Tabelle_Leistungsaufnahme_Kopie(3, 2), Tabelle_Leistungsaufnahme_Kopie(3, 3))

                            ' Band COP is recomputed from the interpolated output and input rather
                            ' than read from Tabelle_COP_Kopie. A zero input gives Infinity, or
                            ' NaN when the output is zero too.
                            COP_S1(Monat) = Heizleistung_S1(Monat) / Leistungsaufnahme_S1(Monat)
                            COP_S2(Monat) = Heizleistung_S2(Monat) / Leistungsaufnahme_S2(Monat)
                            COP_S3(Monat) = Heizleistung_S3(Monat) / Leistungsaufnahme_S3(Monat)

                            ' f_Regelung_Leistungszahl is 1.02 for Heizung_Regelung 0 and 1 for
                            ' Heizung_Regelung 1, so control 0 gets 2 % more COP and output.
                            COP_S1_korr(Monat) = COP_S1(Monat) * f_Regelung_Leistungszahl
                            COP_S2_korr(Monat) = COP_S2(Monat) * f_Regelung_Leistungszahl
                            COP_S3_korr(Monat) = COP_S3(Monat) * f_Regelung_Leistungszahl

                            Heizleistung_S1_korr(Monat) = Heizleistung_S1(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_S2_korr(Monat) = Heizleistung_S2(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_S3_korr(Monat) = Heizleistung_S3(Monat) * f_Regelung_Leistungszahl

                            ' Heizleistung and COP are both multiplied by the same
                            ' f_Regelung_Leistungszahl. Leistungsaufnahme_S1_korr = H × f / (COP ×
                            ' f) therefore stays equal to Leistungsaufnahme_S1. The factor raises
                            ' output and COP but not the electric input.
                            Leistungsaufnahme_S1_korr(Monat) = Heizleistung_S1_korr(Monat) / COP_S1_korr(Monat)
                            Leistungsaufnahme_S2_korr(Monat) = Heizleistung_S2_korr(Monat) / COP_S2_korr(Monat)
                            Leistungsaufnahme_S3_korr(Monat) = Heizleistung_S3_korr(Monat) / COP_S3_korr(Monat)

                            ' With Heizung_Regelung 0, maximum and minimum are the same corrected
                            ' output and all grades are 1. A band then either cycles at full
                            ' output or runs all its hours. Any other control value leaves maxima,
                            ' minima and grades at 0.
                            Select Case Heizung_Regelung
                                Case 0
                                    Heizleistung_max_S1(Monat) = Heizleistung_S1_korr(Monat)
                                    Heizleistung_max_S2(Monat) = Heizleistung_S2_korr(Monat)
                                    Heizleistung_max_S3(Monat) = Heizleistung_S3_korr(Monat)
                                    Heizleistung_min_S1(Monat) = Heizleistung_max_S1(Monat)
                                    Heizleistung_min_S2(Monat) = Heizleistung_max_S2(Monat)
                                    Heizleistung_min_S3(Monat) = Heizleistung_max_S3(Monat)
                                    Modulationsgrad_1 = 1
                                    Modulationsgrad_2 = 1
                                    Modulationsgrad_3 = 1
                                Case 1
                                    ' With modulating control all three maxima derive from S1's
                                    ' corrected output, not from each band's own output: S1 × 1.0,
                                    ' × 1.315 and × 1.49, each divided by 0.9. That 0.9 is the
                                    ' value f_Regelung_1 takes for Heizung_Regelung 1 in this
                                    ' branch. Example: Heizleistung_S1_korr 7.04 gives maxima of
                                    ' 7.82, 10.29 and 11.66. With Mindestleistung_Anteil 0.2 the
                                    ' minima are 1.56, 2.06 and 2.33.
                                    Heizleistung_max_S1(Monat) = 1.0 * Heizleistung_S1_korr(Monat) / 0.9
                                    Heizleistung_max_S2(Monat) = 1.315 * Heizleistung_S1_korr(Monat) / 0.9
                                    Heizleistung_max_S3(Monat) = 1.49 * Heizleistung_S1_korr(Monat) / 0.9
                                    Heizleistung_min_S1(Monat) = Mindestleistung_Anteil * Heizleistung_max_S1(Monat)
                                    Heizleistung_min_S2(Monat) = Mindestleistung_Anteil * Heizleistung_max_S2(Monat)
                                    Heizleistung_min_S3(Monat) = Mindestleistung_Anteil * Heizleistung_max_S3(Monat)
                                    Modulationsgrad_1 = 0.9
                                    Modulationsgrad_2 = 0.6
                                    Modulationsgrad_3 = 0.6
                            End Select
                        Next

                        ' After the loop the grades hold the value of the last month, which is the
                        ' same in every month. With Heizung_Regelung 1, the grade 0.9 gives a
                        ' minimum grade of 0.6 and the grades 0.6 keep 0.6. With control 0 all
                        ' three stay 1.
                        If Heizung_Regelung = 0 Or Modulationsgrad_1 < 0.8 Then
                            Modulationsgrad_min_1 = Modulationsgrad_1
                        Else
                            Modulationsgrad_min_1 = 0.6
                        End If
                        If Heizung_Regelung = 0 Or Modulationsgrad_2 < 0.8 Then
                            Modulationsgrad_min_2 = Modulationsgrad_2
                        Else
                            Modulationsgrad_min_2 = 0.6
                        End If
                        If Heizung_Regelung = 0 Or Modulationsgrad_3 < 0.8 Then
                            Modulationsgrad_min_3 = Modulationsgrad_3
                        Else
                            Modulationsgrad_min_3 = 0.6
                        End If

                        ' Second monthly pass for type 125. It splits each band's demand into
                        ' heat-pump heat and backup heat, then turns both into electricity. It
                        ' reads every array filled by the two loops above, so it has to stay after
                        ' them.
                        For Monat = 1 To 12 'Januar-Dezember

                            ' All eight values are assigned on every path before they are read.
                            ' That matters because in VB a Dim without an initializer inside a
                            ' loop keeps its value from the previous iteration.
                            Dim Waerme_Rest_Summe, Waerme_Rest_S1, Waerme_Rest_S2, Waerme_Rest_S3 As Single
                            Dim Waerme_Bivalent_Summe, Waerme_Bivalent_S1, Waerme_Bivalent_S2, Waerme_Bivalent_S3 As Single

                            ' COP levels per band follow three rules. Below a modulation grade of
                            ' 0.8 the full-load COP drops by 0.4. Modulating control takes a
                            ' further 0.2 off for part load. The modulation COP gains 0.2 only
                            ' with modulating control and a grade of at least 0.8. With
                            ' Heizung_Regelung 1 this means S1 (grade 0.9) keeps its COP at full
                            ' load and gains 0.2 when modulating, while S2 and S3 (grade 0.6) lose
                            ' 0.4. Example for S2 with COP_S2_korr 2.3: full load 1.9, part load
                            ' 1.7, modulation 2.3.
                            If Modulationsgrad_1 >= 0.8 Then
                                COP_Volllast_S1(Monat) = COP_S1_korr(Monat)
                            Else
                                COP_Volllast_S1(Monat) = COP_S1_korr(Monat) - 0.4
                            End If
                            If Modulationsgrad_2 >= 0.8 Then
                                COP_Volllast_S2(Monat) = COP_S2_korr(Monat)
                            Else
                                COP_Volllast_S2(Monat) = COP_S2_korr(Monat) - 0.4
                            End If
                            If Modulationsgrad_3 >= 0.8 Then
                                COP_Volllast_S3(Monat) = COP_S3_korr(Monat)
                            Else
                                COP_Volllast_S3(Monat) = COP_S3_korr(Monat) - 0.4
                            End If

                            ' With Heizung_Regelung 0, part load and full load share one COP, so a
                            ' cycling band pays no COP penalty apart from f_Pint.
                            If Heizung_Regelung = 0 Then
                                COP_Teillast_S1(Monat) = COP_Volllast_S1(Monat)
                                COP_Teillast_S2(Monat) = COP_Volllast_S2(Monat)
                                COP_Teillast_S3(Monat) = COP_Volllast_S3(Monat)
                            Else
                                COP_Teillast_S1(Monat) = COP_Volllast_S1(Monat) - 0.2
                                COP_Teillast_S2(Monat) = COP_Volllast_S2(Monat) - 0.2
                                COP_Teillast_S3(Monat) = COP_Volllast_S3(Monat) - 0.2
                            End If

                            If Heizung_Regelung = 0 Or Modulationsgrad_1 < 0.8 Then
                                COP_Modulation_S1(Monat) = COP_S1_korr(Monat)
                            Else
                                COP_Modulation_S1(Monat) = COP_S1_korr(Monat) + 0.2
                            End If
                            If Heizung_Regelung = 0 Or Modulationsgrad_2 < 0.8 Then
                                COP_Modulation_S2(Monat) = COP_S2_korr(Monat)
                            Else
                                COP_Modulation_S2(Monat) = COP_S2_korr(Monat) + 0.2
                            End If
                            If Heizung_Regelung = 0 Or Modulationsgrad_3 < 0.8 Then
                                COP_Modulation_S3(Monat) = COP_S3_korr(Monat)
                            Else
                                COP_Modulation_S3(Monat) = COP_S3_korr(Monat) + 0.2
                            End If

                            ' Deckungsanteil comes from Gleichung_118, given the maximum flow
                            ' temperature of 60, the month's flow and return temperatures and the
                            ' output. It scales the heat-pump demand, and 1 − Deckungsanteil goes
                            ' to the bivalent share.
                            Deckungsanteil(Monat) = Function_WP_Gleichung_118(Vorlauftemperatur_max, Vorlauftemperatur(Monat), Ruecklauftemperatur(Monat), Q_h_outg(Monat))
                            ' Lockout hours are split onto a band by its share of month hours,
                            ' then scaled by the heating share of the month. Example: 62 lockout
                            ' hours, 300 band hours, 744 month hours and t_h 600 give 62 × 300 /
                            ' 744 × 600 / 744 ≈ 20.2 h.
                            EVU_Stunden_S1(Monat) = EVU_Abschaltstunden(Monat) * Stunden_S1(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            EVU_Stunden_S2(Monat) = EVU_Abschaltstunden(Monat) * Stunden_S2(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            EVU_Stunden_S3(Monat) = EVU_Abschaltstunden(Monat) * Stunden_S3(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            ' The hot-water values are split over the bands by each band's hour
                            ' share. Stunden_Puffer is fixed at 0, so Stunden_TW is simply the
                            ' heating part plus the combi part.
                            Stunden_TW_Heizen_S1(Monat) = Q_w_outg_Speicher_Heizen(Monat) * Stundenanteil_S1(Monat)
                            Stunden_TW_Heizen_S2(Monat) = Q_w_outg_Speicher_Heizen(Monat) * Stundenanteil_S2(Monat)
                            Stunden_TW_Heizen_S3(Monat) = Q_w_outg_Speicher_Heizen(Monat) * Stundenanteil_S3(Monat)
                            Stunden_TW_Combi_S1(Monat) = Q_w_outg_Speicher_Combi(Monat) * Stundenanteil_S1(Monat)
                            Stunden_TW_Combi_S2(Monat) = Q_w_outg_Speicher_Combi(Monat) * Stundenanteil_S2(Monat)
                            Stunden_TW_Combi_S3(Monat) = Q_w_outg_Speicher_Combi(Monat) * Stundenanteil_S3(Monat)
                            Stunden_Puffer_S1(Monat) = 0
                            Stunden_Puffer_S2(Monat) = 0
                            Stunden_Puffer_S3(Monat) = 0
                            Stunden_TW_S1(Monat) = Stunden_TW_Heizen_S1(Monat) + (Stunden_TW_Combi_S1(Monat) - Stunden_Puffer_S1(Monat))
                            Stunden_TW_S2(Monat) = Stunden_TW_Heizen_S2(Monat) + (Stunden_TW_Combi_S2(Monat) - Stunden_Puffer_S2(Monat))
                            Stunden_TW_S3(Monat) = Stunden_TW_Heizen_S3(Monat) + (Stunden_TW_Combi_S3(Monat) - Stunden_Puffer_S3(Monat))

                            ' Available hours are the band's hours scaled to the heating share of
                            ' the month, less lockout and hot-water hours. Any Art_der_Beheizung
                            ' other than 0 or 1 gives zero hours. The heat pump then delivers
                            ' nothing and the whole band demand goes to the backup.
                            Select Case Heizung_Art_der_Beheizung
                                Case 0, 1
                                    ' The combi part is subtracted here once on its own and once
                                    ' inside Stunden_TW_S1. Example: 300 band hours, t_h 600, 744
                                    ' month hours, 20.2 lockout hours and a combi value of 10 with
                                    ' a heating value of 15 give 241.9 − 20.2 − 10 − 25 ≈ 186.7.
                                    Stunden_verfuegbar_S1(Monat) = Stunden_S1(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden_S1(Monat) - Stunden_TW_Combi_S1(Monat) - Stunden_TW_S1(Monat)
                                    Stunden_verfuegbar_S2(Monat) = Stunden_S2(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden_S2(Monat) - Stunden_TW_Combi_S2(Monat) - Stunden_TW_S2(Monat)
                                    Stunden_verfuegbar_S3(Monat) = Stunden_S3(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden_S3(Monat) - Stunden_TW_Combi_S3(Monat) - Stunden_TW_S3(Monat)
                                Case Else
                                    Stunden_verfuegbar_S1(Monat) = 0
                                    Stunden_verfuegbar_S2(Monat) = 0
                                    Stunden_verfuegbar_S3(Monat) = 0
                            End Select

                            ' Capacity bounds per band in heat units are power times available
                            ' hours, e.g. 11 × 400 = 4400 at maximum and 2.2 × 400 = 880 at
                            ' minimum.
                            Waerme_max_S1(Monat) = Heizleistung_max_S1(Monat) * Stunden_verfuegbar_S1(Monat)
                            Waerme_max_S2(Monat) = Heizleistung_max_S2(Monat) * Stunden_verfuegbar_S2(Monat)
                            Waerme_max_S3(Monat) = Heizleistung_max_S3(Monat) * Stunden_verfuegbar_S3(Monat)
                            Waerme_min_S1(Monat) = Heizleistung_min_S1(Monat) * Stunden_verfuegbar_S1(Monat)
                            Waerme_min_S2(Monat) = Heizleistung_min_S2(Monat) * Stunden_verfuegbar_S2(Monat)
                            Waerme_min_S3(Monat) = Heizleistung_min_S3(Monat) * Stunden_verfuegbar_S3(Monat)
                            ' The demand on the heat pump is the band output times Deckungsanteil,
                            ' clamped at 0, e.g. 2000 × 0.9 = 1800. The uncovered 200 reappears in
                            ' Waerme_Bivalent.
                            Waerme_Bedarf_S1(Monat) = Math_Max(0, Q_h_outg_S1(Monat) * Deckungsanteil(Monat))
                            Waerme_Bedarf_S2(Monat) = Math_Max(0, Q_h_outg_S2(Monat) * Deckungsanteil(Monat))
                            Waerme_Bedarf_S3(Monat) = Math_Max(0, Q_h_outg_S3(Monat) * Deckungsanteil(Monat))

                            ' If the demand is below what the pump would deliver at minimum power
                            ' over all available hours, it cycles at minimum power for Bedarf /
                            ' Heizleistung_min hours. Otherwise it runs all available hours.
                            ' Example: demand 500, minimum power 2 and 400 available hours give
                            ' Waerme_min 800, so the runtime is 250 h. With zero available hours
                            ' Waerme_min is 0, the test is false and the runtime is 0. Negative
                            ' available hours pass straight through as a negative runtime.
                            If Waerme_Bedarf_S1(Monat) < Waerme_min_S1(Monat) Then
                                Laufzeit_S1(Monat) = Waerme_Bedarf_S1(Monat) / Heizleistung_min_S1(Monat)
                            Else
                                Laufzeit_S1(Monat) = Stunden_verfuegbar_S1(Monat)
                            End If
                            If Waerme_Bedarf_S2(Monat) < Waerme_min_S2(Monat) Then
                                Laufzeit_S2(Monat) = Waerme_Bedarf_S2(Monat) / Heizleistung_min_S2(Monat)
                            Else
                                Laufzeit_S2(Monat) = Stunden_verfuegbar_S2(Monat)
                            End If
                            If Waerme_Bedarf_S3(Monat) < Waerme_min_S3(Monat) Then
                                Laufzeit_S3(Monat) = Waerme_Bedarf_S3(Monat) / Heizleistung_min_S3(Monat)
                            Else
                                Laufzeit_S3(Monat) = Stunden_verfuegbar_S3(Monat)
                            End If

                            ' Buffer hours are 0, so for heating types 0 and 1 Laufzeit_gesamt
                            ' equals the runtime. Other heating types set it to 0.
                            Select Case Heizung_Art_der_Beheizung
                                Case 0, 1
                                    Laufzeit_gesamt_S1(Monat) = Laufzeit_S1(Monat) + Stunden_Puffer_S1(Monat)
                                    Laufzeit_gesamt_S2(Monat) = Laufzeit_S2(Monat) + Stunden_Puffer_S2(Monat)
                                    Laufzeit_gesamt_S3(Monat) = Laufzeit_S3(Monat) + Stunden_Puffer_S3(Monat)
                                Case Else
                                    Laufzeit_gesamt_S1(Monat) = 0
                                    Laufzeit_gesamt_S2(Monat) = 0
                                    Laufzeit_gesamt_S3(Monat) = 0
                            End Select

                            ' Mean power has three cases. Zero runtime gives zero. Cycling, with a
                            ' runtime below the available hours, means minimum power. Running all
                            ' hours gives demand over runtime, capped at the maximum. Example with
                            ' no deduction and Deckungsanteil 1: demand 5000 over 400 h is 12.5,
                            ' capped at a maximum of 11. The pump then delivers 4400 and the
                            ' remaining 600 reaches the backup through Waerme_Rest.
                            If Laufzeit_S1(Monat) = 0 Then
                                Leistung_mittel_S1(Monat) = 0
                            ElseIf Laufzeit_S1(Monat) < Stunden_verfuegbar_S1(Monat) Then
                                Leistung_mittel_S1(Monat) = Heizleistung_min_S1(Monat)
                            Else
                                Leistung_mittel_S1(Monat) = Math_Min(Heizleistung_max_S1(Monat), Waerme_Bedarf_S1(Monat) / Laufzeit_S1(Monat))
                            End If
                            If Laufzeit_S2(Monat) = 0 Then
                                Leistung_mittel_S2(Monat) = 0
                            ElseIf Laufzeit_S2(Monat) < Stunden_verfuegbar_S2(Monat) Then
                                Leistung_mittel_S2(Monat) = Heizleistung_min_S2(Monat)
                            Else
                                Leistung_mittel_S2(Monat) = Math_Min(Heizleistung_max_S2(Monat), Waerme_Bedarf_S2(Monat) / Laufzeit_S2(Monat))
                            End If
                            If Laufzeit_S3(Monat) = 0 Then
                                Leistung_mittel_S3(Monat) = 0
                            ElseIf Laufzeit_S3(Monat) < Stunden_verfuegbar_S3(Monat) Then
                                Leistung_mittel_S3(Monat) = Heizleistung_min_S3(Monat)
                            Else
                                Leistung_mittel_S3(Monat) = Math_Min(Heizleistung_max_S3(Monat), Waerme_Bedarf_S3(Monat) / Laufzeit_S3(Monat))
                            End If

                            ' Heat-pump heat is mean power times runtime. In the cycling case this
                            ' equals the demand, e.g. 2 × 250 = 500. In the capped case it is
                            ' maximum power times the available hours.
                            Waerme_WP_S1(Monat) = Leistung_mittel_S1(Monat) * Laufzeit_S1(Monat)
                            Waerme_WP_S2(Monat) = Leistung_mittel_S2(Monat) * Laufzeit_S2(Monat)
                            Waerme_WP_S3(Monat) = Leistung_mittel_S3(Monat) * Laufzeit_S3(Monat)
                            ' Laufzeitanteil is run plus buffer hours over the heating hours left
                            ' after lockout and hot-water heating hours. Example: 250 h run, t_h
                            ' 600, 20 lockout hours and 30 hot-water hours give 250 / 550 ≈ 0.45.
                            ' A zero denominator gives Infinity or NaN. Neither is < 1, so both
                            ' end in the modulation-COP branch.
                            Laufzeitanteil(Monat) = (Stunden_Puffer_S1(Monat) + Stunden_Puffer_S2(Monat) + Stunden_Puffer_S3(Monat) + Laufzeit_S1(Monat) + Laufzeit_S2(Monat) + Laufzeit_S3(Monat)) / (t_h_Monat(Monat) - (EVU_Stunden_S1(Monat) + EVU_Stunden_S2(Monat) + EVU_Stunden_S3(Monat)) - (Stunden_TW_Heizen_S1(Monat) + Stunden_TW_Heizen_S2(Monat) + Stunden_TW_Heizen_S3(Monat)))
                            ' Function_f_Pint receives the runtime share and the
                            ' distribution-system setting. Its result affects the effective COP
                            ' only when the share is below 1.
                            f_Pint(Monat) = Function_f_Pint(Laufzeitanteil(Monat), Heizung_Warmeverteilsystem)
                            ' Below full use the part-load COP is scaled by f_Pint. At full use
                            ' the modulation COP applies unscaled.
                            If Laufzeitanteil(Monat) < 1 Then
                                COP_wirksam_S1(Monat) = f_Pint(Monat) * COP_Teillast_S1(Monat)
                                COP_wirksam_S2(Monat) = f_Pint(Monat) * COP_Teillast_S2(Monat)
                                COP_wirksam_S3(Monat) = f_Pint(Monat) * COP_Teillast_S3(Monat)
                            Else
                                COP_wirksam_S1(Monat) = COP_Modulation_S1(Monat)
                                COP_wirksam_S2(Monat) = COP_Modulation_S2(Monat)
                                COP_wirksam_S3(Monat) = COP_Modulation_S3(Monat)
                            End If
                            ' The three band heats add up to the month's heat-pump heat for type
                            ' 125.
                            Waerme_WP(Monat) = Waerme_WP_S1(Monat) + Waerme_WP_S2(Monat) + Waerme_WP_S3(Monat)

                            ' Waerme_Rest rebuilds the band's share before the deduction.
                            ' Q_h_outg_S1 equals Anteil_S1 × Q_h_outg, so the factor (Anteil +
                            ' Abzug) / Anteil turns it into (Anteil + Abzug) × Q_h_outg, and the
                            ' heat-pump heat is taken off that. Example: Q_h_outg 1000, Anteil 0.2
                            ' and Abzug 0.1 give 200 × 1.5 = 300; a heat-pump heat of 180 leaves
                            ' 120. When Q_h_outg_S1 > 0 holds, Anteil_S1 cannot be zero, so the
                            ' division is defined.
                            If Q_h_outg_S1(Monat) > 0 Then
                                Waerme_Rest_S1 = Q_h_outg_S1(Monat) * ((Anteil_S1(Monat) + Abzug_S1(Monat)) / Anteil_S1(Monat)) - Waerme_WP_S1(Monat)
                            Else
                                Waerme_Rest_S1 = 0
                            End If
                            If Q_h_outg_S2(Monat) > 0 Then
                                Waerme_Rest_S2 = Q_h_outg_S2(Monat) * ((Anteil_S2(Monat) + Abzug_S2(Monat)) / Anteil_S2(Monat)) - Waerme_WP_S2(Monat)
                            Else
                                Waerme_Rest_S2 = 0
                            End If
                            If Q_h_outg_S3(Monat) > 0 Then
                                Waerme_Rest_S3 = Q_h_outg_S3(Monat) * ((Anteil_S3(Monat) + Abzug_S3(Monat)) / Anteil_S3(Monat)) - Waerme_WP_S3(Monat)
                            Else
                                Waerme_Rest_S3 = 0
                            End If
                            Waerme_Rest_Summe = Waerme_Rest_S1 + Waerme_Rest_S2 + Waerme_Rest_S3

                            ' Waerme_Bivalent expands to Abzug × Q_h_outg + (1 − Deckungsanteil) ×
                            ' Q_h_outg_S1. That is the deducted share plus the part the heat pump
                            ' cannot cover at the month's flow temperature. Example: Q_h_outg
                            ' 1000, Anteil 0.2, Abzug 0.1 and Deckungsanteil 0.9 give 100 + 20 =
                            ' 120. Bands with a zero or negative share add nothing.
                            If Anteil_S1(Monat) > 0 Then
                                Waerme_Bivalent_S1 = (Abzug_S1(Monat) / Anteil_S1(Monat) + 1 - Deckungsanteil(Monat)) * Q_h_outg_S1(Monat)
                            Else
                                Waerme_Bivalent_S1 = 0
                            End If
                            If Anteil_S2(Monat) > 0 Then
                                Waerme_Bivalent_S2 = (Abzug_S2(Monat) / Anteil_S2(Monat) + 1 - Deckungsanteil(Monat)) * Q_h_outg_S2(Monat)
                            Else
                                Waerme_Bivalent_S2 = 0
                            End If
                            If Anteil_S3(Monat) > 0 Then
                                Waerme_Bivalent_S3 = (Abzug_S3(Monat) / Anteil_S3(Monat) + 1 - Deckungsanteil(Monat)) * Q_h_outg_S3(Monat)
                            Else
                                Waerme_Bivalent_S3 = 0
                            End If
                            Waerme_Bivalent_Summe = Waerme_Bivalent_S1 + Waerme_Bivalent_S2 + Waerme_Bivalent_S3

                            ' The backup takes the larger of two values: the heat left after the
                            ' heat pump, or the bivalent share. Strom_Zusatz equals this heat one
                            ' to one, so each unit of backup heat counts as one unit of
                            ' electricity.
                            Waerme_Zusatz(Monat) = Math_Max(Waerme_Rest_Summe, Waerme_Bivalent_Summe)
                            ' Heat-pump electricity is each band's heat over its effective COP. A
                            ' zero COP gives Infinity and 0/0 gives NaN; both end as an annual
                            ' performance factor of 0.
                            Strom_WP(Monat) = Waerme_WP_S1(Monat) / COP_wirksam_S1(Monat) + Waerme_WP_S2(Monat) / COP_wirksam_S2(Monat) + Waerme_WP_S3(Monat) / COP_wirksam_S3(Monat)
                            ' Fehler_NaN records a NaN month without leaving the loop. The NaN
                            ' still reaches Endenergie_Summe and turns the performance factor into
                            ' 0.
                            If Double.IsNaN(Strom_WP(Monat)) Then Fehler_NaN = 1
                            Strom_Zusatz(Monat) = Waerme_Zusatz(Monat)
                        Next

                    ' Types 126 and 127 use one band instead of three, with output and COP
                    ' depending on the source temperature. Deductions and hours mirror the
                    ' three-band code but use the range up to Math_Min(14, limit) and a share of 1
                    ' − deduction.
                    Case 126, 127

                        Dim Nennleistung As Single

                        ' Beta and the heating limit are derived exactly as for type 125. The code
                        ' is repeated in each of the four type branches, so a change has to be
                        ' made in each of them.
                        beta_h_hp = Function_beta_h_hp_a(Heizlast, Innentemperatur, Normaussentemperatur, Q_h_outg(0))

                        Select Case Heizung_Heizgrenztemperatur
                            Case 0
                                Heizgrenztemperatur_aktuell = Math.Round(Innentemperatur - (1 - beta_h_hp) * (Innentemperatur - Normaussentemperatur), 0)
                            Case 10
                                Heizgrenztemperatur_aktuell = 10
                            Case 12
                                Heizgrenztemperatur_aktuell = 12
                            Case 15
                                Heizgrenztemperatur_aktuell = 15
                        End Select

                        For Monat = 1 To 12 'Januar-Dezember
                            ' First loop of types 126 and 127. It builds the degree-hour and hour
                            ' counts of the single band and picks its deduction and hours by
                            ' operating mode.
                            Gradtagstunden_Heizgrenze(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Heizgrenztemperatur_aktuell, Innentemperatur, True)
                            Gradtagstunden_Bivalenz(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Bivalenztemperatur, Innentemperatur, True)
                            Stunden_Bivalenz(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Bivalenztemperatur, True)
                            ' Degree-hours up to the fixed minimum −15 use the True flag. The
                            ' count up to Math_Min(15, limit) on the next line uses False.
                            Gradtagstunden_bis_Minimum(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -15, Innentemperatur, True)
                            Gradtagstunden_bis_Grenze15(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Math_Min(15, Heizgrenztemperatur_aktuell), Innentemperatur, False)
                            ' Gradtagstunden_Korrektur and Stunden_Korrektur are set to 0 every
                            ' month. They go into Gleichung_96 and Gleichung_101 in argument slots
                            ' that the three-band code fills with band counts.
                            Gradtagstunden_Korrektur(Monat) = 0
                            If Bivalenztemperatur < -15 Then
                                Abzug_Modus1(Monat) = 0
                            Else
                                ' The mode-1 deduction is zero when the bivalence point is below
                                ' −15. Between −15 and the heating limit it is
                                ' (Gradtagstunden_Bivalenz − Gradtagstunden_bis_Minimum) /
                                ' Gradtagstunden_Heizgrenze, e.g. (2000 − 100) / 9000 ≈ 0.21.
                                ' Above the limit the range up to Math_Min(15, limit) is used
                                ' instead. Gradtagstunden_Korrektur is 0 and adds nothing. For
                                ' limits of 35 or less, Math_Min(limit, 35) is the limit itself.
                                If -15 <= Bivalenztemperatur And Bivalenztemperatur <= Math_Min(Heizgrenztemperatur_aktuell, 35) Then
                                    Abzug_Modus1(Monat) = (Gradtagstunden_Bivalenz(Monat) - Gradtagstunden_bis_Minimum(Monat) + Gradtagstunden_Korrektur(Monat)) / Gradtagstunden_Heizgrenze(Monat)
                                Else
                                    Abzug_Modus1(Monat) = (Gradtagstunden_bis_Grenze15(Monat) - Gradtagstunden_bis_Minimum(Monat) + Gradtagstunden_Korrektur(Monat)) / Gradtagstunden_Heizgrenze(Monat)
                                End If
                            End If
                            Stunden_Korrektur(Monat) = 0
                            ' Single-band hour counts: up to Math_Min(14, limit) with the True
                            ' flag, and up to −15 with False.
                            Stunden_bis_Grenze14(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Stunden_bis_Minimum(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, -15, False)
                            ' Stunden_nur_Grenze35 is the _nur_ hour count at Math_Min(35, limit).
                            ' For heating limits of 35 or lower, that is the limit itself.
                            Stunden_nur_Grenze35(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(35, Heizgrenztemperatur_aktuell), False)
                            ' Grenze_35 is reassigned every month with the same value, e.g. 12 for
                            ' a heating limit of 12.
                            Grenze_35 = Math_Min(35, Heizgrenztemperatur_aktuell)
                            ' Degree-hours up to Grenze_35 with the True flag. This count is
                            ' passed to Gleichung_96 and becomes Gradtagstunden_Summe.
                            Gradtagstunden_Grenze35(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Grenze_35, Innentemperatur, True)
                            ' Gleichung_96 gets the single-band counts in the argument order used
                            ' for band S1 of type 125, with −15 as lower limit and Grenze_35 as
                            ' upper limit.
                            Gleichung_96_Mod(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_Minimum(Monat), Gradtagstunden_Korrektur(Monat), Stunden_Korrektur(Monat), Stunden_bis_Grenze14(Monat), Stunden_bis_Minimum(Monat), Stunden_nur_Grenze35(Monat), Grenze_35, Gradtagstunden_Grenze35(Monat), -15)
                            Stunden_Abschaltung(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Abschalttemperatur, True)
                            ' Gleichung_101 gets Stunden_Korrektur where type 125 passes
                            ' Stunden_bis_S1, and Stunden_bis_Grenze14 where type 125 passes the
                            ' band's end count.
                            Gleichung_101_Mod(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_Korrektur(Monat), Stunden_bis_Grenze14(Monat), Stunden_bis_Minimum(Monat), Stunden_nur_Grenze35(Monat), Stunden_Abschaltung(Monat), -15, Grenze_35)

                            ' Mode 1 uses Abzug_Modus1, computed inline above, instead of a
                            ' Gleichung_B5 call. Modes 2 and 3 use the single-band Gleichung_96
                            ' and Gleichung_101 values.
                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Abzug_Mod(Monat) = 0
                                Case 1
                                    Abzug_Mod(Monat) = Abzug_Modus1(Monat)
                                Case 2
                                    Abzug_Mod(Monat) = Gleichung_96_Mod(Monat)
                                Case 3
                                    Abzug_Mod(Monat) = Gleichung_101_Mod(Monat) + Gleichung_96_Mod(Monat)
                            End Select

                            Gradtagstunden_Summe(Monat) = Gradtagstunden_Grenze35(Monat)
                            ' Here Stunden_Heizgrenze counts up to Math_Min(14, limit), not up to
                            ' the limit itself as in the three-band code. The hot-water split
                            ' below uses Stundenanteil_Mod instead of a share of this count.
                            Stunden_Heizgrenze(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            ' Gradtagstunden_Summe is set to Gradtagstunden_Grenze35 on the line
                            ' above, so the ratio is 1 and Anteil_Mod is 1 − Abzug_Mod. Example: a
                            ' deduction of 0.15 leaves 0.85 of Q_h_outg for the heat pump. A zero
                            ' Gradtagstunden_Grenze35 gives 0/0, so the share becomes NaN.
                            Anteil_Mod(Monat) = Gradtagstunden_Grenze35(Monat) / Gradtagstunden_Summe(Monat) - Abzug_Mod(Monat)
                            Q_h_outg_Mod(Monat) = Anteil_Mod(Monat) * Q_h_outg(Monat)
                            Stundenanteil_Mod(Monat) = 1
                            ' Single-band hours are all hours up to Math_Min(14, limit). Mode 1
                            ' subtracts the hours below the bivalence point and mode 3 those below
                            ' Abschalttemperatur, neither with a floor at 0.
                            Stunden_Mod_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Stunden_Mod_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True) - Stunden_Bivalenz(Monat)
                            Stunden_Mod_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Stunden_Mod_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True) - Stunden_Abschaltung(Monat)

                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus0(Monat)
                                Case 1
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus1(Monat)
                                Case 2
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus2(Monat)
                                Case 3
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus3(Monat)
                            End Select
                        Next

                        ' Same bivalence-point chain as type 125, e.g. Heizlast 10,
                        ' Bivalenztemperatur −4 and beta 0.6 lead to a reference output of about
                        ' 3.17.
                        Leistung_Bivalenzpunkt = (20 - Bivalenztemperatur) / (20 - Normaussentemperatur) * Heizlast
                        Leistung_Bivalenzpunkt_korrigiert = Math_Max(0, Leistung_Bivalenzpunkt - Heizlast * (1 - beta_h_hp))
                        Heizleistung_Norm = Leistung_Bivalenzpunkt_korrigiert / (1 + 0.035 * (Bivalenztemperatur - -7))
                        ' Computed rated power for types 126 and 127 is 1.245 × the output at the
                        ' reference point, e.g. 3.17 gives 3.94. It is used only when Heizung_Typ
                        ' is 0.
                        Nennleistung_Mod = 1.245 * Heizleistung_Norm

                        Select Case Heizung_Baujahr
                            Case 0
                                ' Baujahr 2 and 3 carry the same values here as well. Any other
                                ' Baujahr leaves the table at zero, so each input cell becomes
                                ' output over 0, which is Infinity for a positive output.
                                Tabelle_COP(1, 1) = 2.7
                                Tabelle_COP(2, 1) = 3.1
                                Tabelle_COP(3, 1) = 3.5
                                Tabelle_COP(1, 2) = 2.2
                                Tabelle_COP(2, 2) = 2.5
                                Tabelle_COP(3, 2) = 2.8
                                Tabelle_COP(1, 3) = 1.6
                                Tabelle_COP(2, 3) = 1.9
                                Tabelle_COP(3, 3) = 2.2
                            Case 1
                                Tabelle_COP(1, 1) = 3
                                Tabelle_COP(2, 1) = 3.5
                                Tabelle_COP(3, 1) = 4
                                Tabelle_COP(1, 2) = 2.4
                                Tabelle_COP(2, 2) = 2.8
                                Tabelle_COP(3, 2) = 3.2
                                Tabelle_COP(1, 3) = 1.8
                                Tabelle_COP(2, 3) = 2
                                Tabelle_COP(3, 3) = 2.4
                            Case 2
                                Tabelle_COP(1, 1) = 3.7
                                Tabelle_COP(2, 1) = 4.3
                                Tabelle_COP(3, 1) = 4.9
                                Tabelle_COP(1, 2) = 3
                                Tabelle_COP(2, 2) = 3.4
                                Tabelle_COP(3, 2) = 3.9
                                Tabelle_COP(1, 3) = 2.2
                                Tabelle_COP(2, 3) = 2.6
                                Tabelle_COP(3, 3) = 2.9
                            Case 3
                                Tabelle_COP(1, 1) = 3.7
                                Tabelle_COP(2, 1) = 4.3
                                Tabelle_COP(3, 1) = 4.9
                                Tabelle_COP(1, 2) = 3
                                Tabelle_COP(2, 2) = 3.4
                                Tabelle_COP(3, 2) = 3.9
                                Tabelle_COP(1, 3) = 2.2
                                Tabelle_COP(2, 3) = 2.6
                                Tabelle_COP(3, 3) = 2.9
                        End Select

                        ' With modulating control this branch uses 0.8, not the 0.9 of type 125.
                        ' Heizleistung_max later divides by this same f_Regelung_1.
                        Select Case Heizung_Regelung
                            Case 0
                                f_Regelung_1 = 1
                                f_Regelung_2 = 1
                                f_Regelung_3 = 1
                            Case 1
                                f_Regelung_1 = 0.8
                                f_Regelung_2 = 0.6666667
                                f_Regelung_3 = 1.5
                        End Select

                        If Heizung_Typ = 0 Then
                            Nennleistung = Nennleistung_Mod
                        Else
                            Nennleistung = WP_Heizleistung_Anlage
                        End If

                        ' Row 2, column 1 carries the rated power itself. Example with
                        ' Nennleistung 10 and f_Regelung_1 1: the VL35 column is 8.8, 10 and 11.2.
                        Tabelle_Heizleistung(1, 1) = Nennleistung * 0.88 * f_Regelung_1
                        Tabelle_Heizleistung(2, 1) = Nennleistung * f_Regelung_1
                        Tabelle_Heizleistung(3, 1) = Nennleistung * 1.12 * f_Regelung_1
                        Tabelle_Heizleistung(1, 2) = Nennleistung * 0.86 * f_Regelung_1
                        Tabelle_Heizleistung(2, 2) = Nennleistung * 0.99 * f_Regelung_1
                        Tabelle_Heizleistung(3, 2) = Nennleistung * 1.1 * f_Regelung_1
                        Tabelle_Heizleistung(1, 3) = Nennleistung * 0.84 * f_Regelung_1
                        Tabelle_Heizleistung(2, 3) = Nennleistung * 0.97 * f_Regelung_1
                        Tabelle_Heizleistung(3, 3) = Nennleistung * 1.08 * f_Regelung_1

                        ' Input per cell is output over COP, e.g. 10 / 3.1 ≈ 3.23 for row 2,
                        ' column 1 at Baujahr 0.
                        For Zeile = 1 To 3
                            For Spalte = 1 To 3
                                Tabelle_Leistungsaufnahme(Zeile, Spalte) = Tabelle_Heizleistung(Zeile, Spalte) / Tabelle_COP(Zeile, Spalte)
                            Next
                        Next

                        ' Monthly source temperatures for types 126 and 127. Type 127's winter
                        ' values drop below 0 and switch to the lower interpolation line.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                            Case 126
                                Quellentemperatur(1) = 1.7
                                Quellentemperatur(2) = 1.8
                                Quellentemperatur(3) = 2.2
                                Quellentemperatur(4) = 2.9
                                Quellentemperatur(5) = 3.6
                                Quellentemperatur(6) = 4
                                Quellentemperatur(7) = 4.4
                                Quellentemperatur(8) = 4.3
                                Quellentemperatur(9) = 3.6
                                Quellentemperatur(10) = 2.9
                                Quellentemperatur(11) = 2.1
                                Quellentemperatur(12) = 1.6
                            Case 127
                                Quellentemperatur(1) = -0.3
                                Quellentemperatur(2) = -0.2
                                Quellentemperatur(3) = 0.2
                                Quellentemperatur(4) = 0.9
                                Quellentemperatur(5) = 1.6
                                Quellentemperatur(6) = 2
                                Quellentemperatur(7) = 2.4
                                Quellentemperatur(8) = 2.3
                                Quellentemperatur(9) = 1.6
                                Quellentemperatur(10) = 0.9
                                Quellentemperatur(11) = 0.1
                                Quellentemperatur(12) = -0.4
                        End Select

                        For Monat = 1 To 12 'Januar-Dezember
                            ' The three rows stand for source temperatures −5, 0 and +5. Below 0
                            ' the line through rows 1 and 2 is used, otherwise the line through
                            ' rows 2 and 3, both with a 5-K step. Example for VL35 with
                            ' Nennleistung 10 and f_Regelung_1 1: source 1.7 gives 10 + (11.2 −
                            ' 10) / 5 × 1.7 ≈ 10.41, and source −0.3 gives 10 + (10 − 8.8) / 5 ×
                            ' (−0.3) ≈ 9.93.
                            If Quellentemperatur(Monat) < 0 Then
                                Heizleistung_VL35(Monat) = Tabelle_Heizleistung(2, 1) + (Tabelle_Heizleistung(2, 1) - Tabelle_Heizleistung(1, 1)) / 5 * Quellentemperatur(Monat)
                                Heizleistung_VL45(Monat) = Tabelle_Heizleistung(2, 2) + (Tabelle_Heizleistung(2, 2) - Tabelle_Heizleistung(1, 2)) / 5 * Quellentemperatur(Monat)
                                Heizleistung_VL55(Monat) = Tabelle_Heizleistung(2, 3) + (Tabelle_Heizleistung(2, 3) - Tabelle_Heizleistung(1, 3)) / 5 * Quellentemperatur(Monat)
                                Leistungsaufnahme_VL35(Monat) = Tabelle_Leistungsaufnahme(2, 1) + (Tabelle_Leistungsaufnahme(2, 1) - Tabelle_Leistungsaufnahme(1, 1)) / 5 * Quellentemperatur(Monat)
                                Leistungsaufnahme_VL45(Monat) = Tabelle_Leistungsaufnahme(2, 2) + (Tabelle_Leistungsaufnahme(2, 2) - Tabelle_Leistungsaufnahme(1, 2)) / 5 * Quellentemperatur(Monat)
                                Leistungsaufnahme_VL55(Monat) = Tabelle_Leistungsaufnahme(2, 3) + (Tabelle_Leistungsaufnahme(2, 3) - Tabelle_Leistungsaufnahme(1, 3)) / 5 * Quellentemperatur(Monat)
                            Else
                                Heizleistung_VL35(Monat) = Tabelle_Heizleistung(2, 1) + (Tabelle_Heizleistung(3, 1) - Tabelle_Heizleistung(2, 1)) / 5 * Quellentemperatur(Monat)
                                Heizleistung_VL45(Monat) = Tabelle_Heizleistung(2, 2) + (Tabelle_Heizleistung(3, 2) - Tabelle_Heizleistung(2, 2)) / 5 * Quellentemperatur(Monat)
                                Heizleistung_VL55(Monat) = Tabelle_Heizleistung(2, 3) + (Tabelle_Heizleistung(3, 3) - Tabelle_Heizleistung(2, 3)) / 5 * Quellentemperatur(Monat)
                                Leistungsaufnahme_VL35(Monat) = Tabelle_Leistungsaufnahme(2, 1) + (Tabelle_Leistungsaufnahme(3, 1) - Tabelle_Leistungsaufnahme(2, 1)) / 5 * Quellentemperatur(Monat)
                                Leistungsaufnahme_VL45(Monat) = Tabelle_Leistungsaufnahme(2, 2) + (Tabelle_Leistungsaufnahme(3, 2) - Tabelle_Leistungsaufnahme(2, 2)) / 5 * Quellentemperatur(Monat)
                                Leistungsaufnahme_VL55(Monat) = Tabelle_Leistungsaufnahme(2, 3) + (Tabelle_Leistungsaufnahme(3, 3) - Tabelle_Leistungsaufnahme(2, 3)) / 5 * Quellentemperatur(Monat)
                            End If
                            ' COP per sink column is output over input at the month's source
                            ' temperature.
                            COP_VL35(Monat) = Heizleistung_VL35(Monat) / Leistungsaufnahme_VL35(Monat)
                            COP_VL45(Monat) = Heizleistung_VL45(Monat) / Leistungsaufnahme_VL45(Monat)
                            COP_VL55(Monat) = Heizleistung_VL55(Monat) / Leistungsaufnahme_VL55(Monat)
                            ' Only the < 30 test guards the sink here. A NaN flow temperature
                            ' makes that comparison False and becomes the sink temperature.
                            If Vorlauftemperatur(Monat) < 30 Then
                                Senkentemperatur(Monat) = 30
                            Else
                                Senkentemperatur(Monat) = Vorlauftemperatur(Monat)
                            End If
                            ' Output and input are interpolated linearly between the 35, 45 and 55
                            ' columns in 10-K steps. Example: a sink of 40 lies halfway between
                            ' the 45 and 35 values. With the floor of 30 the lower line is used
                            ' down to 30, which is 5 K past the 35 column. Above 55 the upper line
                            ' extrapolates.
                            If Senkentemperatur(Monat) < 45 Then
                                Heizleistung_Senke(Monat) = Heizleistung_VL45(Monat) + (Heizleistung_VL35(Monat) - Heizleistung_VL45(Monat)) / 10 * (45 - Senkentemperatur(Monat))
                                Leistungsaufnahme_Senke(Monat) = Leistungsaufnahme_VL45(Monat) - (Leistungsaufnahme_VL45(Monat) - Leistungsaufnahme_VL35(Monat)) / 10 * (45 - Senkentemperatur(Monat))
                            Else
                                Heizleistung_Senke(Monat) = Heizleistung_VL45(Monat) - (Heizleistung_VL45(Monat) - Heizleistung_VL55(Monat)) / 10 * (Senkentemperatur(Monat) - 45)
                                Leistungsaufnahme_Senke(Monat) = Leistungsaufnahme_VL45(Monat) + (Leistungsaufnahme_VL55(Monat) - Leistungsaufnahme_VL45(Monat)) / 10 * (Senkentemperatur(Monat) - 45)
                            End If
                            ' COP at the month's sink is interpolated output over interpolated
                            ' input, so it is not itself linear in the sink temperature.
                            COP_Senke(Monat) = Heizleistung_Senke(Monat) / Leistungsaufnahme_Senke(Monat)
                        Next

                        ' Same 1.02 or 1 choice as type 125. Because this is an If and not a
                        ' Select, any control value other than 0 gets 1 here.
                        If Heizung_Regelung = 0 Then
                            f_Regelung_Leistungszahl = 1.02
                        Else
                            f_Regelung_Leistungszahl = 1
                        End If

                        For Monat = 1 To 12 'Januar-Dezember
                            COP_Senke_korr(Monat) = COP_Senke(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_Senke_korr(Monat) = Heizleistung_Senke(Monat) * f_Regelung_Leistungszahl
                            ' Unlike types 125 and 128, the corrected input here is the input
                            ' times the factor. Output, COP and input all rise by 2 % for control
                            ' 0.
                            Leistungsaufnahme_Senke_korr(Monat) = Leistungsaufnahme_Senke(Monat) * f_Regelung_Leistungszahl
                            ' Heizleistung_max divides the corrected output by f_Regelung_1. That
                            ' factor is 1 for Heizung_Regelung 0 and 0.8 for 1, so modulating
                            ' control raises the maximum by 1.25. Example: 10.4 becomes 13.0, with
                            ' a minimum of 2.6 at Mindestleistung_Anteil 0.2. For Heizung_Regelung
                            ' 0 minimum and maximum coincide, so a cycling month still runs at
                            ' full output.
                            Heizleistung_max(Monat) = Heizleistung_Senke_korr(Monat) / f_Regelung_1
                            If Heizung_Regelung = 0 Then
                                Heizleistung_min(Monat) = Heizleistung_max(Monat)
                            Else
                                Heizleistung_min(Monat) = Heizleistung_max(Monat) * Mindestleistung_Anteil
                            End If
                        Next

                        ' For these types the modulation grade is 0.8 under modulating control.
                        ' The full-load COP keeps its value because the test is ≥ 0.8, part load
                        ' loses 0.2 and the modulation COP gains 0.2.
                        If Heizung_Regelung = 0 Then
                            Modulationsgrad = 1
                        Else
                            Modulationsgrad = 0.8
                        End If
                        ' Modulationsgrad_min comes out 1 for control 0 and 0.6 for any other
                        ' control value.
                        If Heizung_Regelung = 0 Or Modulationsgrad < 0.8 Then
                            Modulationsgrad_min = Modulationsgrad
                        Else
                            Modulationsgrad_min = 0.6
                        End If

                        ' Monthly pass of types 126 and 127. For the single band it sets the COP
                        ' levels, coverage, available hours, runtime, heat-pump heat and
                        ' electricity.
                        For Monat = 1 To 12 'Januar-Dezember
                            If Modulationsgrad >= 0.8 Then
                                COP_Volllast(Monat) = COP_Senke_korr(Monat)
                            Else
                                COP_Volllast(Monat) = COP_Senke_korr(Monat) - 0.4
                            End If
                            If Heizung_Regelung = 0 Then
                                COP_Teillast(Monat) = COP_Volllast(Monat)
                            Else
                                COP_Teillast(Monat) = COP_Volllast(Monat) - 0.2
                            End If
                            If Heizung_Regelung = 0 Or Modulationsgrad < 0.8 Then
                                COP_Modulation(Monat) = COP_Senke_korr(Monat)
                            Else
                                COP_Modulation(Monat) = COP_Senke_korr(Monat) + 0.2
                            End If
                            ' Same coverage call as type 125: the maximum flow temperature of 60,
                            ' the month's flow and return temperatures and the month's output.
                            Deckungsanteil(Monat) = Function_WP_Gleichung_118(Vorlauftemperatur_max, Vorlauftemperatur(Monat), Ruecklauftemperatur(Monat), Q_h_outg(Monat))
                            ' The single band uses Stunden_Mod for its lockout share.
                            ' Stundenanteil_Mod is 1, so all hot-water hours fall on that band.
                            EVU_Stunden(Monat) = EVU_Abschaltstunden(Monat) * Stunden_Mod(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            Stunden_TW_Heizen(Monat) = Q_w_outg_Speicher_Heizen(Monat) * Stundenanteil_Mod(Monat)
                            Stunden_TW_Combi(Monat) = Q_w_outg_Speicher_Combi(Monat) * Stundenanteil_Mod(Monat)
                            Stunden_Puffer(Monat) = 0
                            Stunden_TW(Monat) = Stunden_TW_Heizen(Monat) + (Stunden_TW_Combi(Monat) - Stunden_Puffer(Monat))

                            ' Single-band form of the available hours. Any Art_der_Beheizung other
                            ' than 0 or 1 gives zero hours and leaves the whole demand to the
                            ' backup.
                            Select Case Heizung_Art_der_Beheizung
                                Case 0, 1
                                    ' Here Stunden_Puffer is subtracted where the three-band
                                    ' formula subtracts Stunden_TW_Combi. Example: 500 band hours
                                    ' × 600 / 744 − 20 lockout hours − 0 − 30 hot-water hours ≈
                                    ' 353.
                                    Stunden_verfuegbar(Monat) = Stunden_Mod(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden(Monat) - Stunden_Puffer(Monat) - Stunden_TW(Monat)
                                Case Else
                                    Stunden_verfuegbar(Monat) = 0
                            End Select

                            ' Example: a maximum of 13 and 353 h give 4589, and a minimum of 2.6
                            ' gives about 918.
                            Waerme_max(Monat) = Heizleistung_max(Monat) * Stunden_verfuegbar(Monat)
                            Waerme_min(Monat) = Heizleistung_min(Monat) * Stunden_verfuegbar(Monat)
                            ' The demand is the single band's output after the deduction times
                            ' Deckungsanteil, clamped at 0.
                            Waerme_Bedarf(Monat) = Math_Max(0, Q_h_outg_Mod(Monat) * Deckungsanteil(Monat))
                            ' Same cycling test as for three bands. With control 0 the minimum
                            ' equals the maximum, so any demand below full capacity makes the pump
                            ' cycle at full power.
                            If Waerme_Bedarf(Monat) < Waerme_min(Monat) Then
                                Laufzeit(Monat) = Waerme_Bedarf(Monat) / Heizleistung_min(Monat)
                            Else
                                Laufzeit(Monat) = Stunden_verfuegbar(Monat)
                            End If

                            Select Case Heizung_Art_der_Beheizung
                                Case 0, 1
                                    Laufzeit_gesamt(Monat) = Laufzeit(Monat) + Stunden_Puffer(Monat)
                                Case Else
                                    Laufzeit_gesamt(Monat) = 0
                            End Select

                            ' Case 0 matches only an exact zero runtime. A runtime equal to the
                            ' available hours falls to Case Else and uses demand over runtime.
                            Select Case Laufzeit(Monat)
                                Case 0
                                    Leistung_mittel(Monat) = 0
                                Case Is < Stunden_verfuegbar(Monat)
                                    Leistung_mittel(Monat) = Heizleistung_min(Monat)
                                Case Else
                                    Leistung_mittel(Monat) = Math_Min(Heizleistung_max(Monat), Waerme_Bedarf(Monat) / Laufzeit(Monat))
                            End Select

                            ' Heat-pump heat is bounded by Heizleistung_max × Laufzeit. Demand
                            ' above that bound stays in Q_h_outg − Waerme_WP and reaches
                            ' Waerme_Zusatz.
                            Waerme_WP_Mod(Monat) = Leistung_mittel(Monat) * Laufzeit(Monat)
                            ' Same runtime share as for three bands, e.g. 250 / (600 − 20 − 30) ≈
                            ' 0.45.
                            Laufzeitanteil(Monat) = (Stunden_Puffer(Monat) + Laufzeit(Monat)) / (t_h_Monat(Monat) - (EVU_Stunden(Monat) + Stunden_TW_Heizen(Monat)))
                            f_Pint(Monat) = Function_f_Pint(Laufzeitanteil(Monat), Heizung_Warmeverteilsystem)
                            If Laufzeitanteil(Monat) < 1 Then
                                COP_wirksam(Monat) = f_Pint(Monat) * COP_Teillast(Monat)
                            Else
                                COP_wirksam(Monat) = COP_Modulation(Monat)
                            End If
                            Waerme_WP(Monat) = Waerme_WP_Mod(Monat)
                            ' For the single-band types the backup heat is Q_h_outg less the
                            ' heat-pump heat, with no bivalent comparison. A negative Q_h_outg
                            ' leaves Waerme_Bedarf and the heat-pump heat at 0, and the negative
                            ' value goes into Strom_Zusatz.
                            Waerme_Zusatz(Monat) = Q_h_outg(Monat) - Waerme_WP(Monat)
                            ' Single-band electricity is the heat-pump heat over one effective
                            ' COP. A zero COP gives Infinity, which makes the annual factor 0.
                            Strom_WP(Monat) = Waerme_WP(Monat) / COP_wirksam(Monat)
                            Strom_Zusatz(Monat) = Waerme_Zusatz(Monat)
                        Next

                        ' Auxiliary pump power uses a fixed pressure drop of 40 and a fixed pump
                        ' efficiency of 0.3. The flow derives directly from
                        ' WP_Heizleistung_Anlage. Example: WP_Heizleistung_Anlage 10 gives a flow
                        ' of 10 / 3.45 ≈ 2.90 and a power of 40 × 2.90 / (0.3 × 3.6) ≈ 107.4.
                        Druckverlust = 40
                        Volumenstrom = WP_Heizleistung_Anlage / 3.4499999999999997
                        Wirkungsgrad_Pumpe = 0.3
                        Leistung_Hilfsenergie = Druckverlust * Volumenstrom / (Wirkungsgrad_Pumpe * 3.6)
                        ' Buffer auxiliary power is 0, so Laufzeit_gesamt adds nothing to
                        ' Hilfsenergie.
                        Leistung_Hilfsenergie_Puffer = 0

                        For Monat = 1 To 12 'Januar-Dezember
                            ' Monthly auxiliary energy is that power times runtime, scaled by
                            ' 0.001. Example: 107.4 × 250 h × 0.001 ≈ 26.8. The Math_Max at 0
                            ' keeps a negative runtime from giving negative auxiliary energy.
                            Hilfsenergie(Monat) = Math_Max((Leistung_Hilfsenergie * Laufzeit(Monat) + Leistung_Hilfsenergie_Puffer * Laufzeit_gesamt(Monat)) * 0.001, 0)
                        Next

                    Case 128

                        Dim Nennleistung As Single

                        ' Type 128 repeats the single-band setup of types 126 and 127 line for
                        ' line. Only the rated-power factor, the COP table, the output factors and
                        ' the source model differ.
                        beta_h_hp = Function_beta_h_hp_a(Heizlast, Innentemperatur, Normaussentemperatur, Q_h_outg(0))

                        Select Case Heizung_Heizgrenztemperatur
                            Case 0
                                Heizgrenztemperatur_aktuell = Math.Round(Innentemperatur - (1 - beta_h_hp) * (Innentemperatur - Normaussentemperatur), 0)
                            Case 10
                                Heizgrenztemperatur_aktuell = 10
                            Case 12
                                Heizgrenztemperatur_aktuell = 12
                            Case 15
                                Heizgrenztemperatur_aktuell = 15
                        End Select

                        ' First loop, identical to the one for types 126 and 127. A change to the
                        ' band counts or deductions has to be made in both places.
                        For Monat = 1 To 12 'Januar-Dezember
                            Gradtagstunden_Heizgrenze(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Heizgrenztemperatur_aktuell, Innentemperatur, True)
                            Gradtagstunden_Bivalenz(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Bivalenztemperatur, Innentemperatur, True)
                            Stunden_Bivalenz(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Bivalenztemperatur, True)
                            Gradtagstunden_bis_Minimum(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -15, Innentemperatur, True)
                            Gradtagstunden_bis_Grenze15(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Math_Min(15, Heizgrenztemperatur_aktuell), Innentemperatur, False)
                            Gradtagstunden_Korrektur(Monat) = 0
                            If Bivalenztemperatur < -15 Then
                                Abzug_Modus1(Monat) = 0
                            Else
                                If -15 <= Bivalenztemperatur And Bivalenztemperatur <= Math_Min(Heizgrenztemperatur_aktuell, 35) Then
                                    Abzug_Modus1(Monat) = (Gradtagstunden_Bivalenz(Monat) - Gradtagstunden_bis_Minimum(Monat) + Gradtagstunden_Korrektur(Monat)) / Gradtagstunden_Heizgrenze(Monat)
                                Else
                                    Abzug_Modus1(Monat) = (Gradtagstunden_bis_Grenze15(Monat) - Gradtagstunden_bis_Minimum(Monat) + Gradtagstunden_Korrektur(Monat)) / Gradtagstunden_Heizgrenze(Monat)
                                End If
                            End If
                            Stunden_Korrektur(Monat) = 0
                            Stunden_bis_Grenze14(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Stunden_bis_Minimum(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, -15, False)
                            Stunden_nur_Grenze35(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(35, Heizgrenztemperatur_aktuell), False)
                            Grenze_35 = Math_Min(35, Heizgrenztemperatur_aktuell)
                            Gradtagstunden_Grenze35(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Grenze_35, Innentemperatur, True)
                            Gleichung_96_Mod(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_Minimum(Monat), Gradtagstunden_Korrektur(Monat), Stunden_Korrektur(Monat), Stunden_bis_Grenze14(Monat), Stunden_bis_Minimum(Monat), Stunden_nur_Grenze35(Monat), Grenze_35, Gradtagstunden_Grenze35(Monat), -15)
                            Stunden_Abschaltung(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Abschalttemperatur, True)
                            Gleichung_101_Mod(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_Korrektur(Monat), Stunden_bis_Grenze14(Monat), Stunden_bis_Minimum(Monat), Stunden_nur_Grenze35(Monat), Stunden_Abschaltung(Monat), -15, Grenze_35)

                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Abzug_Mod(Monat) = 0
                                Case 1
                                    Abzug_Mod(Monat) = Abzug_Modus1(Monat)
                                Case 2
                                    Abzug_Mod(Monat) = Gleichung_96_Mod(Monat)
                                Case 3
                                    Abzug_Mod(Monat) = Gleichung_101_Mod(Monat) + Gleichung_96_Mod(Monat)
                            End Select

                            Gradtagstunden_Summe(Monat) = Gradtagstunden_Grenze35(Monat)
                            Stunden_Heizgrenze(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Anteil_Mod(Monat) = Gradtagstunden_Grenze35(Monat) / Gradtagstunden_Summe(Monat) - Abzug_Mod(Monat)
                            Q_h_outg_Mod(Monat) = Anteil_Mod(Monat) * Q_h_outg(Monat)
                            Stundenanteil_Mod(Monat) = 1
                            Stunden_Mod_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Stunden_Mod_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True) - Stunden_Bivalenz(Monat)
                            Stunden_Mod_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True)
                            Stunden_Mod_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell), True) - Stunden_Abschaltung(Monat)

                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus0(Monat)
                                Case 1
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus1(Monat)
                                Case 2
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus2(Monat)
                                Case 3
                                    Stunden_Mod(Monat) = Stunden_Mod_Modus3(Monat)
                            End Select
                        Next

                        Leistung_Bivalenzpunkt = (20 - Bivalenztemperatur) / (20 - Normaussentemperatur) * Heizlast
                        Leistung_Bivalenzpunkt_korrigiert = Math_Max(0, Leistung_Bivalenzpunkt - Heizlast * (1 - beta_h_hp))
                        Heizleistung_Norm = Leistung_Bivalenzpunkt_korrigiert / (1 + 0.035 * (Bivalenztemperatur - -7))
                        ' Computed rated power for type 128 uses 1.595 × the output at the
                        ' reference point, e.g. 3.17 gives 5.06. It is used only when Heizung_Typ
                        ' is 0.
                        Nennleistung_Mod = 1.5950000000000002 * Heizleistung_Norm

                        ' In every Baujahr case row 2 has a higher COP than row 1 in each column,
                        ' e.g. 4.3 against 3.9 at Baujahr 0. Any other Baujahr leaves all cells at
                        ' zero.
                        Select Case Heizung_Baujahr
                            Case 0
                                Tabelle_COP(1, 1) = 3.9
                                Tabelle_COP(2, 1) = 4.3
                                Tabelle_COP(1, 2) = 3.1
                                Tabelle_COP(2, 2) = 3.4
                                Tabelle_COP(1, 3) = 2.3
                                Tabelle_COP(2, 3) = 2.4
                            Case 1
                                Tabelle_COP(1, 1) = 4.6
                                Tabelle_COP(2, 1) = 5
                                Tabelle_COP(1, 2) = 3.7
                                Tabelle_COP(2, 2) = 3.9
                                Tabelle_COP(1, 3) = 2.7
                                Tabelle_COP(2, 3) = 2.9
                            Case 2
                                Tabelle_COP(1, 1) = 5.5
                                Tabelle_COP(2, 1) = 6
                                Tabelle_COP(1, 2) = 4.4
                                Tabelle_COP(2, 2) = 4.7
                                Tabelle_COP(1, 3) = 3.2
                                Tabelle_COP(2, 3) = 3.5
                            Case 3
                                Tabelle_COP(1, 1) = 5.5
                                Tabelle_COP(2, 1) = 6
                                Tabelle_COP(1, 2) = 4.4
                                Tabelle_COP(2, 2) = 4.7
                                Tabelle_COP(1, 3) = 3.2
                                Tabelle_COP(2, 3) = 3.5
                        End Select

                        ' Same control factors as types 126 and 127, including 0.8 for modulating
                        ' control.
                        Select Case Heizung_Regelung
                            Case 0
                                f_Regelung_1 = 1
                                f_Regelung_2 = 1
                                f_Regelung_3 = 1
                            Case 1
                                f_Regelung_1 = 0.8
                                f_Regelung_2 = 0.6666667
                                f_Regelung_3 = 1.5
                        End Select

                        If Heizung_Typ = 0 Then
                            Nennleistung = Nennleistung_Mod
                        Else
                            Nennleistung = WP_Heizleistung_Anlage
                        End If

                        ' Example with Nennleistung 10 and f_Regelung_1 1: rows 1 and 2 are 10 and
                        ' 11.2 at VL35, 9.6 and 10.8 at VL45, and 9.1 and 10.3 at VL55.
                        Tabelle_Heizleistung(1, 1) = Nennleistung * 1 * f_Regelung_1
                        Tabelle_Heizleistung(2, 1) = Nennleistung * 1.12 * f_Regelung_1
                        Tabelle_Heizleistung(1, 2) = Nennleistung * 0.96 * f_Regelung_1
                        Tabelle_Heizleistung(2, 2) = Nennleistung * 1.08 * f_Regelung_1
                        Tabelle_Heizleistung(1, 3) = Nennleistung * 0.91 * f_Regelung_1
                        Tabelle_Heizleistung(2, 3) = Nennleistung * 1.03 * f_Regelung_1

                        ' This type fills only rows 1 and 2, and the interpolation below reads
                        ' only those two rows.
                        For Zeile = 1 To 2
                            For Spalte = 1 To 3
                                Tabelle_Leistungsaufnahme(Zeile, Spalte) = Tabelle_Heizleistung(Zeile, Spalte) / Tabelle_COP(Zeile, Spalte)
                            Next
                        Next

                        ' Monthly source temperatures for type 128 lie around 9.4 to 11.9. Values
                        ' under 10 fall below row 1 and extrapolate.
                        Quellentemperatur(1) = 9.5
                        Quellentemperatur(2) = 9.6
                        Quellentemperatur(3) = 10
                        Quellentemperatur(4) = 10.6
                        Quellentemperatur(5) = 11.2
                        Quellentemperatur(6) = 11.6
                        Quellentemperatur(7) = 11.9
                        Quellentemperatur(8) = 11.8
                        Quellentemperatur(9) = 11.2
                        Quellentemperatur(10) = 10.6
                        Quellentemperatur(11) = 9.9
                        Quellentemperatur(12) = 9.4

                        For Monat = 1 To 12 'Januar-Dezember
                            ' Here the two rows stand for source temperatures 10 and 15. Source
                            ' values below 10 extrapolate downward along the same line. Example
                            ' for VL35 with Nennleistung 10 and f_Regelung_1 1: source 9.5 gives
                            ' 10 + (11.2 − 10) / 5 × (−0.5) = 9.88.
                            Heizleistung_VL35(Monat) = Tabelle_Heizleistung(1, 1) + (Tabelle_Heizleistung(2, 1) - Tabelle_Heizleistung(1, 1)) / 5 * (Quellentemperatur(Monat) - 10)
                            Heizleistung_VL45(Monat) = Tabelle_Heizleistung(1, 2) + (Tabelle_Heizleistung(2, 2) - Tabelle_Heizleistung(1, 2)) / 5 * (Quellentemperatur(Monat) - 10)
                            Heizleistung_VL55(Monat) = Tabelle_Heizleistung(1, 3) + (Tabelle_Heizleistung(2, 3) - Tabelle_Heizleistung(1, 3)) / 5 * (Quellentemperatur(Monat) - 10)
                            Leistungsaufnahme_VL35(Monat) = Tabelle_Leistungsaufnahme(1, 1) + (Tabelle_Leistungsaufnahme(2, 1) - Tabelle_Leistungsaufnahme(1, 1)) / 5 * (Quellentemperatur(Monat) - 10)
                            Leistungsaufnahme_VL45(Monat) = Tabelle_Leistungsaufnahme(1, 2) + (Tabelle_Leistungsaufnahme(2, 2) - Tabelle_Leistungsaufnahme(1, 2)) / 5 * (Quellentemperatur(Monat) - 10)
                            Leistungsaufnahme_VL55(Monat) = Tabelle_Leistungsaufnahme(1, 3) + (Tabelle_Leistungsaufnahme(2, 3) - Tabelle_Leistungsaufnahme(1, 3)) / 5 * (Quellentemperatur(Monat) - 10)
                            ' Example at Baujahr 0, Nennleistung 10 and source 9.5: the VL35
                            ' output is 9.88, and the input is 2.564 + (2.605 − 2.564) / 5 ×
                            ' (−0.5) ≈ 2.560. The COP is then about 3.86.
                            COP_VL35(Monat) = Heizleistung_VL35(Monat) / Leistungsaufnahme_VL35(Monat)
                            COP_VL45(Monat) = Heizleistung_VL45(Monat) / Leistungsaufnahme_VL45(Monat)
                            COP_VL55(Monat) = Heizleistung_VL55(Monat) / Leistungsaufnahme_VL55(Monat)
                            ' As for types 126 and 127, only the < 30 test applies, and a NaN flow
                            ' temperature passes on as the sink.
                            If Vorlauftemperatur(Monat) < 30 Then
                                Senkentemperatur(Monat) = 30
                            Else
                                Senkentemperatur(Monat) = Vorlauftemperatur(Monat)
                            End If
                            ' Same sink interpolation as for types 126 and 127, on the
                            ' source-corrected values of this type.
                            If Senkentemperatur(Monat) < 45 Then
                                Heizleistung_Senke(Monat) = Heizleistung_VL45(Monat) + (Heizleistung_VL35(Monat) - Heizleistung_VL45(Monat)) / 10 * (45 - Senkentemperatur(Monat))
                                Leistungsaufnahme_Senke(Monat) = Leistungsaufnahme_VL45(Monat) - (Leistungsaufnahme_VL45(Monat) - Leistungsaufnahme_VL35(Monat)) / 10 * (45 - Senkentemperatur(Monat))
                            Else
                                Heizleistung_Senke(Monat) = Heizleistung_VL45(Monat) - (Heizleistung_VL45(Monat) - Heizleistung_VL55(Monat)) / 10 * (Senkentemperatur(Monat) - 45)
                                Leistungsaufnahme_Senke(Monat) = Leistungsaufnahme_VL45(Monat) + (Leistungsaufnahme_VL55(Monat) - Leistungsaufnahme_VL45(Monat)) / 10 * (Senkentemperatur(Monat) - 45)
                            End If
                            COP_Senke(Monat) = Heizleistung_Senke(Monat) / Leistungsaufnahme_Senke(Monat)
                        Next

                        If Heizung_Regelung = 0 Then
                            f_Regelung_Leistungszahl = 1.02
                        Else
                            f_Regelung_Leistungszahl = 1
                        End If

                        ' Here the input is recomputed as output over COP, so it equals the
                        ' uncorrected input, as in type 125. This differs from types 126 and 127.
                        For Monat = 1 To 12 'Januar-Dezember
                            COP_Senke_korr(Monat) = COP_Senke(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_Senke_korr(Monat) = Heizleistung_Senke(Monat) * f_Regelung_Leistungszahl
                            Leistungsaufnahme_Senke_korr(Monat) = Heizleistung_Senke_korr(Monat) / COP_Senke_korr(Monat)
                            Heizleistung_max(Monat) = Heizleistung_Senke_korr(Monat) / f_Regelung_1
                            If Heizung_Regelung = 0 Then
                                Heizleistung_min(Monat) = Heizleistung_max(Monat)
                            Else
                                Heizleistung_min(Monat) = Heizleistung_max(Monat) * Mindestleistung_Anteil
                            End If
                        Next

                        If Heizung_Regelung = 0 Then
                            Modulationsgrad = 1
                        Else
                            Modulationsgrad = 0.8
                        End If
                        If Heizung_Regelung = 0 Or Modulationsgrad < 0.8 Then
                            Modulationsgrad_min = Modulationsgrad
                        Else
                            Modulationsgrad_min = 0.6
                        End If

                        ' Monthly pass of type 128, line for line the same as for types 126 and
                        ' 127.
                        For Monat = 1 To 12 'Januar-Dezember
                            If Modulationsgrad >= 0.8 Then
                                COP_Volllast(Monat) = COP_Senke_korr(Monat)
                            Else
                                COP_Volllast(Monat) = COP_Senke_korr(Monat) - 0.4
                            End If
                            If Heizung_Regelung = 0 Then
                                COP_Teillast(Monat) = COP_Volllast(Monat)
                            Else
                                COP_Teillast(Monat) = COP_Volllast(Monat) - 0.2
                            End If
                            If Heizung_Regelung = 0 Or Modulationsgrad < 0.8 Then
                                COP_Modulation(Monat) = COP_Senke_korr(Monat)
                            Else
                                COP_Modulation(Monat) = COP_Senke_korr(Monat) + 0.2
                            End If
                            Deckungsanteil(Monat) = Function_WP_Gleichung_118(Vorlauftemperatur_max, Vorlauftemperatur(Monat), Ruecklauftemperatur(Monat), Q_h_outg(Monat))
                            EVU_Stunden(Monat) = EVU_Abschaltstunden(Monat) * Stunden_Mod(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            Stunden_TW_Heizen(Monat) = Q_w_outg_Speicher_Heizen(Monat) * Stundenanteil_Mod(Monat)
                            Stunden_TW_Combi(Monat) = Q_w_outg_Speicher_Combi(Monat) * Stundenanteil_Mod(Monat)
                            Stunden_Puffer(Monat) = 0
                            Stunden_TW(Monat) = Stunden_TW_Heizen(Monat) + (Stunden_TW_Combi(Monat) - Stunden_Puffer(Monat))

                            Select Case Heizung_Art_der_Beheizung
                                Case 0, 1
                                    ' Same available-hour formula as types 126 and 127, with
                                    ' buffer hours of 0.
                                    Stunden_verfuegbar(Monat) = Stunden_Mod(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden(Monat) - Stunden_Puffer(Monat) - Stunden_TW(Monat)
                                Case Else
                                    Stunden_verfuegbar(Monat) = 0
                            End Select

                            Waerme_max(Monat) = Heizleistung_max(Monat) * Stunden_verfuegbar(Monat)
                            Waerme_min(Monat) = Heizleistung_min(Monat) * Stunden_verfuegbar(Monat)
                            Waerme_Bedarf(Monat) = Math_Max(0, Q_h_outg_Mod(Monat) * Deckungsanteil(Monat))
                            If Waerme_Bedarf(Monat) < Waerme_min(Monat) Then
                                Laufzeit(Monat) = Waerme_Bedarf(Monat) / Heizleistung_min(Monat)
                            Else
                                Laufzeit(Monat) = Stunden_verfuegbar(Monat)
                            End If

                            Select Case Heizung_Art_der_Beheizung
                                Case 0, 1
                                    Laufzeit_gesamt(Monat) = Laufzeit(Monat) + Stunden_Puffer(Monat)
                                Case Else
                                    Laufzeit_gesamt(Monat) = 0
                            End Select

                            Select Case Laufzeit(Monat)
                                Case 0
                                    Leistung_mittel(Monat) = 0
                                Case Is < Stunden_verfuegbar(Monat)
                                    Leistung_mittel(Monat) = Heizleistung_min(Monat)
                                Case Else
                                    Leistung_mittel(Monat) = Math_Min(Heizleistung_max(Monat), Waerme_Bedarf(Monat) / Laufzeit(Monat))
                            End Select

                            Waerme_WP_Mod(Monat) = Leistung_mittel(Monat) * Laufzeit(Monat)
                            Laufzeitanteil(Monat) = (Stunden_Puffer(Monat) + Laufzeit(Monat)) / (t_h_Monat(Monat) - (EVU_Stunden(Monat) + Stunden_TW_Heizen(Monat)))
                            f_Pint(Monat) = Function_f_Pint(Laufzeitanteil(Monat), Heizung_Warmeverteilsystem)
                            If Laufzeitanteil(Monat) < 1 Then
                                COP_wirksam(Monat) = f_Pint(Monat) * COP_Teillast(Monat)
                            Else
                                COP_wirksam(Monat) = COP_Modulation(Monat)
                            End If
                            Waerme_WP(Monat) = Waerme_WP_Mod(Monat)
                            ' Same backup rule as types 126 and 127: Q_h_outg less the heat-pump
                            ' heat, counted one to one as electricity.
                            Waerme_Zusatz(Monat) = Q_h_outg(Monat) - Waerme_WP(Monat)
                            Strom_WP(Monat) = Waerme_WP(Monat) / COP_wirksam(Monat)
                            Strom_Zusatz(Monat) = Waerme_Zusatz(Monat)
                        Next

                        ' Same auxiliary pump model as types 126 and 127. The flow comes from
                        ' WP_Heizleistung_Anlage, not from this branch's Nennleistung.
                        Druckverlust = 40
                        Volumenstrom = WP_Heizleistung_Anlage / 3.4499999999999997
                        Wirkungsgrad_Pumpe = 0.3
                        Leistung_Hilfsenergie = Druckverlust * Volumenstrom / (Wirkungsgrad_Pumpe * 3.6)
                        Leistung_Hilfsenergie_Puffer = 0

                        For Monat = 1 To 12 'Januar-Dezember
                            Hilfsenergie(Monat) = Math_Max((Leistung_Hilfsenergie * Laufzeit(Monat) + Leistung_Hilfsenergie_Puffer * Laufzeit_gesamt(Monat)) * 0.001, 0)
                        Next

                    Case 129

                        Dim Nennleistung As Single

                        ' Type 129 repeats the three-band setup of type 125 up to the hour shares.
                        ' After that, the control setting no longer affects its factors.
                        beta_h_hp = Function_beta_h_hp_a(Heizlast, Innentemperatur, Normaussentemperatur, Q_h_outg(0))

                        Select Case Heizung_Heizgrenztemperatur
                            Case 0
                                Heizgrenztemperatur_aktuell = Math.Round(Innentemperatur - (1 - beta_h_hp) * (Innentemperatur - Normaussentemperatur), 0)
                            Case 10
                                Heizgrenztemperatur_aktuell = 10
                            Case 12
                                Heizgrenztemperatur_aktuell = 12
                            Case 15
                                Heizgrenztemperatur_aktuell = 15
                        End Select

                        For Monat = 1 To 12 'Januar-Dezember
                            Gradtagstunden_Heizgrenze(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Heizgrenztemperatur_aktuell, Innentemperatur, True)
                            Gradtagstunden_Bivalenz(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Bivalenztemperatur, Innentemperatur, True)
                            Stunden_Bivalenz(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Bivalenztemperatur, True)
                            Gradtagstunden_bis_S1(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -15, Innentemperatur, True)
                            Gradtagstunden_bis_S1_Ende(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -3, Innentemperatur, False)
                            Gradtagstunden_nur_S1(Monat) = Function_WP_Gradtagstunden_nur_Grenzwert(Monat, -15, Innentemperatur, False)
                            Gleichung_B5_S1(Monat) = Function_WP_Gleichung_B5(Bivalenztemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Gradtagstunden_bis_S1(Monat), Gradtagstunden_bis_S1_Ende(Monat), Gradtagstunden_nur_S1(Monat), -15, -3)
                            Gradtagstunden_bis_S2(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, -2, Innentemperatur, False)
                            Gradtagstunden_bis_S2_Ende(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, 4, Innentemperatur, False)
                            Gradtagstunden_nur_S2(Monat) = Function_WP_Gradtagstunden_nur_Grenzwert(Monat, -2, Innentemperatur, False)
                            Gleichung_B5_S2(Monat) = Function_WP_Gleichung_B5(Bivalenztemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Gradtagstunden_bis_S2(Monat), Gradtagstunden_bis_S2_Ende(Monat), Gradtagstunden_nur_S2(Monat), -2, 4)
                            Gradtagstunden_bis_S3(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, 5, Innentemperatur, False)
                            Gradtagstunden_bis_S3_Ende(Monat) = Function_WP_Gradtagstunden_bis_Grenzwert(Monat, Math_Min(15, Heizgrenztemperatur_aktuell), Innentemperatur, True)
                            Gradtagstunden_nur_S3(Monat) = Function_WP_Gradtagstunden_nur_Grenzwert(Monat, 5, Innentemperatur, False)
                            Gleichung_B5_S3(Monat) = Function_WP_Gleichung_B5(Bivalenztemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Gradtagstunden_bis_S3(Monat), Gradtagstunden_bis_S3_Ende(Monat), Gradtagstunden_nur_S3(Monat), 5, 15)
                            Stunden_bis_S1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, -15, False)
                            Stunden_bis_S2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, -2, False)
                            Stunden_bis_S3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, 5, False)
                            Stunden_bis_S1_Ende(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(-4, Heizgrenztemperatur_aktuell - 1), False)
                            Stunden_bis_S2_Ende(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(3, Heizgrenztemperatur_aktuell - 1), False)
                            Stunden_bis_S3_Ende(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Math_Min(14, Heizgrenztemperatur_aktuell - 1), False)
                            Stunden_nur_S1(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, -15, False)
                            Stunden_nur_S2(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, -2, False)
                            Stunden_nur_S3(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, 5, False)
                            Stunden_nur_S1_Ende(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(-3, Heizgrenztemperatur_aktuell), False)
                            Stunden_nur_S2_Ende(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(4, Heizgrenztemperatur_aktuell), False)
                            Stunden_nur_S3_Ende(Monat) = Function_WP_Anzahl_Stunden_nur_Grenzwert(Monat, Math_Min(15, Heizgrenztemperatur_aktuell), False)
                        Next

                        Grenze_S1 = -3
                        Grenze_S2 = Math_Min(4, Heizgrenztemperatur_aktuell)
                        Grenze_S3 = Math_Min(15, Heizgrenztemperatur_aktuell)

                        For Monat = 1 To 12 'Januar-Dezember
                            Gradtagstunden_S1(Monat) = Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Monat, -15, Grenze_S1, Heizgrenztemperatur_aktuell, Innentemperatur, False, False)
                            Gradtagstunden_S2(Monat) = Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Monat, Grenze_S1 + 1, Grenze_S2, Heizgrenztemperatur_aktuell, Innentemperatur, False, False)
                            Gradtagstunden_S3(Monat) = Function_WP_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(Monat, Grenze_S2 + 1, Grenze_S3, Heizgrenztemperatur_aktuell, Innentemperatur, False, True)
                            Gleichung_96_S1(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_S1(Monat), Gradtagstunden_nur_S1(Monat), Stunden_bis_S1(Monat), Stunden_bis_S1_Ende(Monat), Stunden_nur_S1(Monat), Stunden_nur_S1_Ende(Monat), Grenze_S1, Gradtagstunden_S1(Monat), -15)
                            Gleichung_96_S2(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_S2(Monat), Gradtagstunden_nur_S2(Monat), Stunden_bis_S2(Monat), Stunden_bis_S2_Ende(Monat), Stunden_nur_S2(Monat), Stunden_nur_S2_Ende(Monat), Grenze_S2, Gradtagstunden_S2(Monat), -2)
                            Gleichung_96_S3(Monat) = Function_WP_Gleichung_96(Bivalenztemperatur, Innentemperatur, Gradtagstunden_Heizgrenze(Monat), Gradtagstunden_Bivalenz(Monat), Stunden_Bivalenz(Monat), Gradtagstunden_bis_S3(Monat), Gradtagstunden_nur_S3(Monat), Stunden_bis_S3(Monat), Stunden_bis_S3_Ende(Monat), Stunden_nur_S3(Monat), Stunden_nur_S3_Ende(Monat), Grenze_S3, Gradtagstunden_S3(Monat), 5)
                            Stunden_Abschaltung(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Abschalttemperatur, True)
                            Gleichung_101_S1(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_bis_S1(Monat), Stunden_bis_S1_Ende(Monat), Stunden_nur_S1(Monat), Stunden_nur_S1_Ende(Monat), Stunden_Abschaltung(Monat), -15, Grenze_S1)
                            Gleichung_101_S2(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_bis_S2(Monat), Stunden_bis_S2_Ende(Monat), Stunden_nur_S2(Monat), Stunden_nur_S2_Ende(Monat), Stunden_Abschaltung(Monat), -2, Grenze_S2)
                            Gleichung_101_S3(Monat) = Function_WP_Gleichung_101(Innentemperatur, Bivalenztemperatur, Abschalttemperatur, Gradtagstunden_Heizgrenze(Monat), Stunden_bis_S3(Monat), Stunden_bis_S3_Ende(Monat), Stunden_nur_S3(Monat), Stunden_nur_S3_Ende(Monat), Stunden_Abschaltung(Monat), 5, Grenze_S3)

                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Abzug_S1(Monat) = 0
                                    Abzug_S2(Monat) = 0
                                    Abzug_S3(Monat) = 0
                                Case 1
                                    Abzug_S1(Monat) = Gleichung_B5_S1(Monat)
                                    Abzug_S2(Monat) = Gleichung_B5_S2(Monat)
                                    Abzug_S3(Monat) = Gleichung_B5_S3(Monat)
                                Case 2
                                    Abzug_S1(Monat) = Gleichung_96_S1(Monat)
                                    Abzug_S2(Monat) = Gleichung_96_S2(Monat)
                                    Abzug_S3(Monat) = Gleichung_96_S3(Monat)
                                Case 3
                                    Abzug_S1(Monat) = Gleichung_101_S1(Monat) + Gleichung_96_S1(Monat)
                                    Abzug_S2(Monat) = Gleichung_101_S2(Monat) + Gleichung_96_S2(Monat)
                                    Abzug_S3(Monat) = Gleichung_101_S3(Monat) + Gleichung_96_S3(Monat)
                            End Select

                            Gradtagstunden_Summe(Monat) = Gradtagstunden_S1(Monat) + Gradtagstunden_S2(Monat) + Gradtagstunden_S3(Monat)
                            Anteil_S1(Monat) = Gradtagstunden_S1(Monat) / Gradtagstunden_Summe(Monat) - Abzug_S1(Monat)
                            Anteil_S2(Monat) = Gradtagstunden_S2(Monat) / Gradtagstunden_Summe(Monat) - Abzug_S2(Monat)
                            Anteil_S3(Monat) = Gradtagstunden_S3(Monat) / Gradtagstunden_Summe(Monat) - Abzug_S3(Monat)
                            Q_h_outg_S1(Monat) = Anteil_S1(Monat) * Q_h_outg(Monat)
                            Q_h_outg_S2(Monat) = Anteil_S2(Monat) * Q_h_outg(Monat)
                            Q_h_outg_S3(Monat) = Anteil_S3(Monat) * Q_h_outg(Monat)
                            Stunden_Heizgrenze(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Heizgrenztemperatur_aktuell, True)
                            Stunden_S1_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False)
                            Stunden_S2_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus0(Monat)
                            Stunden_S3_Modus0(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)
                            Stunden_S1_Modus1(Monat) = Math_Max(Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False) - Stunden_Bivalenz(Monat), 0)
                            If Bivalenztemperatur < -2 Then
                                Stunden_S2_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus1(Monat)
                            Else
                                Stunden_S2_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_Bivalenz(Monat)
                            End If
                            Stunden_S3_Modus1(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)
                            Stunden_S1_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False)
                            Stunden_S2_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus0(Monat)
                            Stunden_S3_Modus2(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)
                            Stunden_S1_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S1, False) - Stunden_Abschaltung(Monat)
                            Stunden_S2_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S2, False) - Stunden_S1_Modus0(Monat)
                            Stunden_S3_Modus3(Monat) = Function_WP_Anzahl_Stunden_bis_Grenzwert(Monat, Grenze_S3, True) - Stunden_S1_Modus0(Monat) - Stunden_S2_Modus0(Monat)

                            Select Case Heizung_Betriebsmodus
                                Case 0
                                    Stunden_S1(Monat) = Stunden_S1_Modus0(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus0(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus0(Monat)
                                Case 1
                                    Stunden_S1(Monat) = Stunden_S1_Modus1(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus1(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus1(Monat)
                                Case 2
                                    Stunden_S1(Monat) = Stunden_S1_Modus2(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus2(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus2(Monat)
                                Case 3
                                    Stunden_S1(Monat) = Stunden_S1_Modus3(Monat)
                                    Stunden_S2(Monat) = Stunden_S2_Modus3(Monat)
                                    Stunden_S3(Monat) = Stunden_S3_Modus3(Monat)
                            End Select

                            Stundenanteil_S1(Monat) = Stunden_S1(Monat) / Stunden_Heizgrenze(Monat)
                            Stundenanteil_S2(Monat) = Stunden_S2(Monat) / Stunden_Heizgrenze(Monat)
                            Stundenanteil_S3(Monat) = Stunden_S3(Monat) / Stunden_Heizgrenze(Monat)
                        Next

                        ' Nennleistung_berechnet uses the same 0.69 divisor as type 125, while
                        ' this type's row-1 output factor is 0.72.
                        Leistung_Bivalenzpunkt = (20 - Bivalenztemperatur) / (20 - Normaussentemperatur) * Heizlast
                        Leistung_Bivalenzpunkt_korrigiert = Math_Max(0, Leistung_Bivalenzpunkt - Heizlast * (1 - beta_h_hp))
                        Heizleistung_Norm = Leistung_Bivalenzpunkt_korrigiert / (1 + 0.035 * (Bivalenztemperatur - -7))
                        Nennleistung_berechnet = Heizleistung_Norm / 0.69

                        ' Heizung_Pufferung is fixed at 0 and Warmepumpe_Art_der_Warmequelle at 2,
                        ' so the Case 2 table applies. COP and output factors are the same in all
                        ' three columns, so the sink temperature does not change the COP of a row.
                        Select Case Heizung_Pufferung
                            Case 0
                                ' Heat-source values 0 and 1 share one table. A value outside 0 to
                                ' 2 leaves COP and output factors at zero.
                                Select Case Warmepumpe_Art_der_Warmequelle
                                    Case 0, 1
                                        Tabelle_COP(1, 1) = 1.5
                                        Tabelle_COP(2, 1) = 1.7
                                        Tabelle_COP(3, 1) = 2.1
                                        Tabelle_COP(4, 1) = 2.3
                                        Tabelle_COP(1, 2) = 1.5
                                        Tabelle_COP(2, 2) = 1.7
                                        Tabelle_COP(3, 2) = 2.1
                                        Tabelle_COP(4, 2) = 2.3
                                        Tabelle_COP(1, 3) = 1.5
                                        Tabelle_COP(2, 3) = 1.7
                                        Tabelle_COP(3, 3) = 2.1
                                        Tabelle_COP(4, 3) = 2.3
                                        Faktor_Heizleistung(1) = 0.72
                                        Faktor_Heizleistung(2) = 0.84
                                        Faktor_Heizleistung(3) = 1
                                        Faktor_Heizleistung(4) = 1.13
                                    Case 2
                                        Tabelle_COP(1, 1) = 2
                                        Tabelle_COP(2, 1) = 2.2
                                        Tabelle_COP(3, 1) = 2.6
                                        Tabelle_COP(4, 1) = 2.9
                                        Tabelle_COP(1, 2) = 2
                                        Tabelle_COP(2, 2) = 2.2
                                        Tabelle_COP(3, 2) = 2.6
                                        Tabelle_COP(4, 2) = 2.9
                                        Tabelle_COP(1, 3) = 2
                                        Tabelle_COP(2, 3) = 2.2
                                        Tabelle_COP(3, 3) = 2.6
                                        Tabelle_COP(4, 3) = 2.9
                                        Faktor_Heizleistung(1) = 0.72
                                        Faktor_Heizleistung(2) = 0.84
                                        Faktor_Heizleistung(3) = 1
                                        Faktor_Heizleistung(4) = 1.13
                                End Select
                            Case 1
                            Case 2
                            Case 3
                        End Select

                        f_Regelung_1 = 1
                        f_Regelung_2 = 1
                        f_Regelung_3 = 1

                        If Heizung_Typ = 0 Then
                            Nennleistung = Nennleistung_berechnet
                        Else
                            Nennleistung = WP_Heizleistung_Anlage
                        End If

                        ' Output per row is Nennleistung times that row's Faktor_Heizleistung.
                        ' Example: 10 gives 7.2, 8.4 and 10.
                        Tabelle_Heizleistung(1, 1) = Nennleistung * Faktor_Heizleistung(1) * f_Regelung_1
                        Tabelle_Heizleistung(2, 1) = Nennleistung * Faktor_Heizleistung(2) * f_Regelung_1
                        Tabelle_Heizleistung(3, 1) = Nennleistung * Faktor_Heizleistung(3) * f_Regelung_1
                        Tabelle_Heizleistung(1, 2) = Nennleistung * Faktor_Heizleistung(1) * f_Regelung_1
                        Tabelle_Heizleistung(2, 2) = Nennleistung * Faktor_Heizleistung(2) * f_Regelung_1
                        Tabelle_Heizleistung(3, 2) = Nennleistung * Faktor_Heizleistung(3) * f_Regelung_1
                        Tabelle_Heizleistung(1, 3) = Nennleistung * Faktor_Heizleistung(1) * f_Regelung_1
                        Tabelle_Heizleistung(2, 3) = Nennleistung * Faktor_Heizleistung(2) * f_Regelung_1
                        Tabelle_Heizleistung(3, 3) = Nennleistung * Faktor_Heizleistung(3) * f_Regelung_1

                        ' Example: row 1 output 7.2 over COP 2.0 gives 3.6 in every column.
                        For Zeile = 1 To 3
                            For Spalte = 1 To 3
                                Tabelle_Leistungsaufnahme(Zeile, Spalte) = Tabelle_Heizleistung(Zeile, Spalte) / Tabelle_COP(Zeile, Spalte)
                            Next
                        Next

                        ' Same copy step as type 125 before the monthly loop reads the tables.
                        For Zeile = 1 To 3
                            For Spalte = 1 To 3
                                Tabelle_COP_Kopie(Zeile, Spalte) = Tabelle_COP(Zeile, Spalte)
                                Tabelle_Heizleistung_Kopie(Zeile, Spalte) = Tabelle_Heizleistung(Zeile, Spalte)
                                Tabelle_Leistungsaufnahme_Kopie(Zeile, Spalte) = Tabelle_Leistungsaufnahme(Zeile, Spalte)
                            Next
                        Next

                        ' This type always uses 1.02 and control factors of 1, whatever
                        ' Heizung_Regelung is. Minimum and maximum output coincide, so it never
                        ' modulates.
                        f_Regelung_Leistungszahl = 1.02

                        For Monat = 1 To 12 'Januar-Dezember
                            ' The sink temperature is fixed at 30 in every month. The flow
                            ' temperatures read above do not enter this branch.
                            Senkentemperatur(Monat) = 30
                            Heizleistung_S1(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Heizleistung_Kopie(1, 1), Tabelle_Heizleistung_Kopie(1, 2), Tabelle_Heizleistung_Kopie(1, 3))
                            Heizleistung_S2(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Heizleistung_Kopie(2, 1), Tabelle_Heizleistung_Kopie(2, 2), Tabelle_Heizleistung_Kopie(2, 3))
                            Heizleistung_S3(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Heizleistung_Kopie(3, 1), Tabelle_Heizleistung_Kopie(3, 2), Tabelle_Heizleistung_Kopie(3, 3))
                            Leistungsaufnahme_S1(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Leistungsaufnahme_Kopie(1, 1), Tabelle_Leistungsaufnahme_Kopie(1, 2), Tabelle_Leistungsaufnahme_Kopie(1, 3))
                            Leistungsaufnahme_S2(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Leistungsaufnahme_Kopie(2, 1), Tabelle_Leistungsaufnahme_Kopie(2, 2), Tabelle_Leistungsaufnahme_Kopie(2, 3))
                            Leistungsaufnahme_S3(Monat) = Function_WP_Iteration_Senkentemperatur(Senkentemperatur(Monat), Tabelle_Leistungsaufnahme_Kopie(3, 1), Tabelle_Leistungsaufnahme_Kopie(3, 2), Tabelle_Leistungsaufnahme_Kopie(3, 3))
                            COP_S1(Monat) = Heizleistung_S1(Monat) / Leistungsaufnahme_S1(Monat)
                            COP_S2(Monat) = Heizleistung_S2(Monat) / Leistungsaufnahme_S2(Monat)
                            COP_S3(Monat) = Heizleistung_S3(Monat) / Leistungsaufnahme_S3(Monat)
                            COP_S1_korr(Monat) = COP_S1(Monat) * f_Regelung_Leistungszahl
                            COP_S2_korr(Monat) = COP_S2(Monat) * f_Regelung_Leistungszahl
                            COP_S3_korr(Monat) = COP_S3(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_S1_korr(Monat) = Heizleistung_S1(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_S2_korr(Monat) = Heizleistung_S2(Monat) * f_Regelung_Leistungszahl
                            Heizleistung_S3_korr(Monat) = Heizleistung_S3(Monat) * f_Regelung_Leistungszahl
                            Leistungsaufnahme_S1_korr(Monat) = Heizleistung_S1_korr(Monat) / COP_S1_korr(Monat)
                            Leistungsaufnahme_S2_korr(Monat) = Heizleistung_S2_korr(Monat) / COP_S2_korr(Monat)
                            Leistungsaufnahme_S3_korr(Monat) = Heizleistung_S3_korr(Monat) / COP_S3_korr(Monat)
                            ' Maximum and minimum are both the corrected output. Waerme_min
                            ' therefore equals Waerme_max, and a band either cycles at full power
                            ' or runs all its available hours.
                            Heizleistung_max_S1(Monat) = Heizleistung_S1_korr(Monat)
                            Heizleistung_max_S2(Monat) = Heizleistung_S2_korr(Monat)
                            Heizleistung_max_S3(Monat) = Heizleistung_S3_korr(Monat)
                            Heizleistung_min_S1(Monat) = Heizleistung_max_S1(Monat)
                            Heizleistung_min_S2(Monat) = Heizleistung_max_S2(Monat)
                            Heizleistung_min_S3(Monat) = Heizleistung_max_S3(Monat)
                            Modulationsgrad_1 = 1
                            Modulationsgrad_2 = 1
                            Modulationsgrad_3 = 1
                        Next

                        Modulationsgrad_min_1 = Modulationsgrad_1
                        Modulationsgrad_min_2 = Modulationsgrad_2
                        Modulationsgrad_min_3 = Modulationsgrad_3

                        ' Second monthly pass of type 129. It follows type 125 except for the
                        ' fixed COP levels, Deckungsanteil, hot-water hours and f_Pint.
                        For Monat = 1 To 12 'Januar-Dezember

                            Dim Waerme_Rest_Summe, Waerme_Rest_S1, Waerme_Rest_S2, Waerme_Rest_S3 As Single
                            Dim Waerme_Bivalent_Summe, Waerme_Bivalent_S1, Waerme_Bivalent_S2, Waerme_Bivalent_S3 As Single

                            If Modulationsgrad_1 >= 0.8 Then
                                COP_Volllast_S1(Monat) = COP_S1_korr(Monat)
                            Else
                                COP_Volllast_S1(Monat) = COP_S1_korr(Monat) - 0.4
                            End If
                            If Modulationsgrad_2 >= 0.8 Then
                                COP_Volllast_S2(Monat) = COP_S2_korr(Monat)
                            Else
                                COP_Volllast_S2(Monat) = COP_S2_korr(Monat) - 0.4
                            End If
                            If Modulationsgrad_3 >= 0.8 Then
                                COP_Volllast_S3(Monat) = COP_S3_korr(Monat)
                            Else
                                COP_Volllast_S3(Monat) = COP_S3_korr(Monat) - 0.4
                            End If
                            ' With all grades at 1, the full-load, part-load and modulation COPs
                            ' all equal the corrected COP.
                            COP_Teillast_S1(Monat) = COP_Volllast_S1(Monat)
                            COP_Teillast_S2(Monat) = COP_Volllast_S2(Monat)
                            COP_Teillast_S3(Monat) = COP_Volllast_S3(Monat)
                            COP_Modulation_S1(Monat) = COP_S1_korr(Monat)
                            COP_Modulation_S2(Monat) = COP_S2_korr(Monat)
                            COP_Modulation_S3(Monat) = COP_S3_korr(Monat)
                            ' Deckungsanteil is 1 and all hot-water hours are 0 here. The whole
                            ' band share therefore goes to the heat pump up to its capacity, and
                            ' the bivalent heat is only the deduction.
                            Deckungsanteil(Monat) = 1
                            ' Lockout hours are split onto each band exactly as for type 125.
                            EVU_Stunden_S1(Monat) = EVU_Abschaltstunden(Monat) * Stunden_S1(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            EVU_Stunden_S2(Monat) = EVU_Abschaltstunden(Monat) * Stunden_S2(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            EVU_Stunden_S3(Monat) = EVU_Abschaltstunden(Monat) * Stunden_S3(Monat) / Stunden_Monat(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat)
                            Stunden_TW_Heizen_S1(Monat) = 0
                            Stunden_TW_Heizen_S2(Monat) = 0
                            Stunden_TW_Heizen_S3(Monat) = 0
                            Stunden_TW_Combi_S1(Monat) = 0
                            Stunden_TW_Combi_S2(Monat) = 0
                            Stunden_TW_Combi_S3(Monat) = 0
                            Stunden_Puffer_S1(Monat) = 0
                            Stunden_Puffer_S2(Monat) = 0
                            Stunden_Puffer_S3(Monat) = 0
                            Stunden_TW_S1(Monat) = 0
                            Stunden_TW_S2(Monat) = 0
                            Stunden_TW_S3(Monat) = 0
                            ' Without hot-water and buffer hours, available hours are band hours ×
                            ' t_h / month hours less lockout hours, e.g. 300 × 600 / 744 − 20.2 ≈
                            ' 221.7.
                            Stunden_verfuegbar_S1(Monat) = Stunden_S1(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden_S1(Monat) - Stunden_TW_Combi_S1(Monat) - Stunden_TW_S1(Monat)
                            Stunden_verfuegbar_S2(Monat) = Stunden_S2(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden_S2(Monat) - Stunden_TW_Combi_S2(Monat) - Stunden_TW_S2(Monat)
                            Stunden_verfuegbar_S3(Monat) = Stunden_S3(Monat) * t_h_Monat(Monat) / Stunden_Monat(Monat) - EVU_Stunden_S3(Monat) - Stunden_TW_Combi_S3(Monat) - Stunden_TW_S3(Monat)
                            Waerme_max_S1(Monat) = Heizleistung_max_S1(Monat) * Stunden_verfuegbar_S1(Monat)
                            Waerme_max_S2(Monat) = Heizleistung_max_S2(Monat) * Stunden_verfuegbar_S2(Monat)
                            Waerme_max_S3(Monat) = Heizleistung_max_S3(Monat) * Stunden_verfuegbar_S3(Monat)
                            Waerme_min_S1(Monat) = Heizleistung_min_S1(Monat) * Stunden_verfuegbar_S1(Monat)
                            Waerme_min_S2(Monat) = Heizleistung_min_S2(Monat) * Stunden_verfuegbar_S2(Monat)
                            Waerme_min_S3(Monat) = Heizleistung_min_S3(Monat) * Stunden_verfuegbar_S3(Monat)
                            ' With Deckungsanteil 1 the demand is the full band output, clamped at
                            ' 0.
                            Waerme_Bedarf_S1(Monat) = Math_Max(0, Q_h_outg_S1(Monat) * Deckungsanteil(Monat))
                            Waerme_Bedarf_S2(Monat) = Math_Max(0, Q_h_outg_S2(Monat) * Deckungsanteil(Monat))
                            Waerme_Bedarf_S3(Monat) = Math_Max(0, Q_h_outg_S3(Monat) * Deckungsanteil(Monat))

                            If Waerme_Bedarf_S1(Monat) < Waerme_min_S1(Monat) Then
                                Laufzeit_S1(Monat) = Waerme_Bedarf_S1(Monat) / Heizleistung_min_S1(Monat)
                            Else
                                Laufzeit_S1(Monat) = Stunden_verfuegbar_S1(Monat)
                            End If
                            If Waerme_Bedarf_S2(Monat) < Waerme_min_S2(Monat) Then
                                Laufzeit_S2(Monat) = Waerme_Bedarf_S2(Monat) / Heizleistung_min_S2(Monat)
                            Else
                                Laufzeit_S2(Monat) = Stunden_verfuegbar_S2(Monat)
                            End If
                            If Waerme_Bedarf_S3(Monat) < Waerme_min_S3(Monat) Then
                                Laufzeit_S3(Monat) = Waerme_Bedarf_S3(Monat) / Heizleistung_min_S3(Monat)
                            Else
                                Laufzeit_S3(Monat) = Stunden_verfuegbar_S3(Monat)
                            End If

                            ' This branch does not test the heating type, so Laufzeit_gesamt is
                            ' the runtime plus zero buffer hours.
                            Laufzeit_gesamt_S1(Monat) = Laufzeit_S1(Monat) + Stunden_Puffer_S1(Monat)
                            Laufzeit_gesamt_S2(Monat) = Laufzeit_S2(Monat) + Stunden_Puffer_S2(Monat)
                            Laufzeit_gesamt_S3(Monat) = Laufzeit_S3(Monat) + Stunden_Puffer_S3(Monat)

                            If Laufzeit_S1(Monat) = 0 Then
                                Leistung_mittel_S1(Monat) = 0
                            ElseIf Laufzeit_S1(Monat) < Stunden_verfuegbar_S1(Monat) Then
                                Leistung_mittel_S1(Monat) = Heizleistung_min_S1(Monat)
                            Else
                                Leistung_mittel_S1(Monat) = Math_Min(Heizleistung_max_S1(Monat), Waerme_Bedarf_S1(Monat) / Laufzeit_S1(Monat))
                            End If
                            If Laufzeit_S2(Monat) = 0 Then
                                Leistung_mittel_S2(Monat) = 0
                            ElseIf Laufzeit_S2(Monat) < Stunden_verfuegbar_S2(Monat) Then
                                Leistung_mittel_S2(Monat) = Heizleistung_min_S2(Monat)
                            Else
                                Leistung_mittel_S2(Monat) = Math_Min(Heizleistung_max_S2(Monat), Waerme_Bedarf_S2(Monat) / Laufzeit_S2(Monat))
                            End If
                            If Laufzeit_S3(Monat) = 0 Then
                                Leistung_mittel_S3(Monat) = 0
                            ElseIf Laufzeit_S3(Monat) < Stunden_verfuegbar_S3(Monat) Then
                                Leistung_mittel_S3(Monat) = Heizleistung_min_S3(Monat)
                            Else
                                Leistung_mittel_S3(Monat) = Math_Min(Heizleistung_max_S3(Monat), Waerme_Bedarf_S3(Monat) / Laufzeit_S3(Monat))
                            End If

                            Waerme_WP_S1(Monat) = Leistung_mittel_S1(Monat) * Laufzeit_S1(Monat)
                            Waerme_WP_S2(Monat) = Leistung_mittel_S2(Monat) * Laufzeit_S2(Monat)
                            Waerme_WP_S3(Monat) = Leistung_mittel_S3(Monat) * Laufzeit_S3(Monat)
                            ' Without hot-water hours the denominator is t_h less the lockout
                            ' hours, e.g. a total runtime of 221.7 h over 600 − 20.2 gives about
                            ' 0.38.
                            Laufzeitanteil(Monat) = (Stunden_Puffer_S1(Monat) + Stunden_Puffer_S2(Monat) + Stunden_Puffer_S3(Monat) + Laufzeit_S1(Monat) + Laufzeit_S2(Monat) + Laufzeit_S3(Monat)) / (t_h_Monat(Monat) - (EVU_Stunden_S1(Monat) + EVU_Stunden_S2(Monat) + EVU_Stunden_S3(Monat)) - (Stunden_TW_Heizen_S1(Monat) + Stunden_TW_Heizen_S2(Monat) + Stunden_TW_Heizen_S3(Monat)))
                            ' f_Pint is fixed at 1, so the part-load COP applies unscaled.
                            f_Pint(Monat) = 1
                            If Laufzeitanteil(Monat) < 1 Then
                                COP_wirksam_S1(Monat) = f_Pint(Monat) * COP_Teillast_S1(Monat)
                                COP_wirksam_S2(Monat) = f_Pint(Monat) * COP_Teillast_S2(Monat)
                                COP_wirksam_S3(Monat) = f_Pint(Monat) * COP_Teillast_S3(Monat)
                            Else
                                COP_wirksam_S1(Monat) = COP_Modulation_S1(Monat)
                                COP_wirksam_S2(Monat) = COP_Modulation_S2(Monat)
                                COP_wirksam_S3(Monat) = COP_Modulation_S3(Monat)
                            End If
                            Waerme_WP(Monat) = Waerme_WP_S1(Monat) + Waerme_WP_S2(Monat) + Waerme_WP_S3(Monat)

                            If Q_h_outg_S1(Monat) > 0 Then
                                Waerme_Rest_S1 = Q_h_outg_S1(Monat) * ((Anteil_S1(Monat) + Abzug_S1(Monat)) / Anteil_S1(Monat)) - Waerme_WP_S1(Monat)
                            Else
                                Waerme_Rest_S1 = 0
                            End If
                            If Q_h_outg_S2(Monat) > 0 Then
                                Waerme_Rest_S2 = Q_h_outg_S2(Monat) * ((Anteil_S2(Monat) + Abzug_S2(Monat)) / Anteil_S2(Monat)) - Waerme_WP_S2(Monat)
                            Else
                                Waerme_Rest_S2 = 0
                            End If
                            If Q_h_outg_S3(Monat) > 0 Then
                                Waerme_Rest_S3 = Q_h_outg_S3(Monat) * ((Anteil_S3(Monat) + Abzug_S3(Monat)) / Anteil_S3(Monat)) - Waerme_WP_S3(Monat)
                            Else
                                Waerme_Rest_S3 = 0
                            End If
                            Waerme_Rest_Summe = Waerme_Rest_S1 + Waerme_Rest_S2 + Waerme_Rest_S3

                            If Anteil_S1(Monat) > 0 Then
                                Waerme_Bivalent_S1 = (Abzug_S1(Monat) / Anteil_S1(Monat) + 1 - Deckungsanteil(Monat)) * Q_h_outg_S1(Monat)
                            Else
                                Waerme_Bivalent_S1 = 0
                            End If
                            If Anteil_S2(Monat) > 0 Then
                                Waerme_Bivalent_S2 = (Abzug_S2(Monat) / Anteil_S2(Monat) + 1 - Deckungsanteil(Monat)) * Q_h_outg_S2(Monat)
                            Else
                                Waerme_Bivalent_S2 = 0
                            End If
                            If Anteil_S3(Monat) > 0 Then
                                Waerme_Bivalent_S3 = (Abzug_S3(Monat) / Anteil_S3(Monat) + 1 - Deckungsanteil(Monat)) * Q_h_outg_S3(Monat)
                            Else
                                Waerme_Bivalent_S3 = 0
                            End If
                            Waerme_Bivalent_Summe = Waerme_Bivalent_S1 + Waerme_Bivalent_S2 + Waerme_Bivalent_S3

                            ' Example: Q_h_outg 1000, Anteil 0.2, Abzug 0.1 and a heat-pump heat
                            ' of 250 give a rest of 300 − 250 = 50 and a bivalent value of 100.
                            ' The backup therefore takes 100.
                            Waerme_Zusatz(Monat) = Math_Max(Waerme_Rest_Summe, Waerme_Bivalent_Summe)
                            ' No NaN flag is set in this branch, and a NaN month still reaches the
                            ' annual sums.
                            Strom_WP(Monat) = Waerme_WP_S1(Monat) / COP_wirksam_S1(Monat) + Waerme_WP_S2(Monat) / COP_wirksam_S2(Monat) + Waerme_WP_S3(Monat) / COP_wirksam_S3(Monat)
                            Strom_Zusatz(Monat) = Waerme_Zusatz(Monat)
                        Next

                    Case 133

                    Case 134

                End Select

                ' Hilfsenergie is filled only for types 126, 127 and 128. For 125, 129 and every
                ' other type it stays at its zero default, so the annual sum and Q_h_g_aux are
                ' zero. Types 133, 134 and any unlisted type also leave Strom_WP and Strom_Zusatz
                ' at zero, which gives a performance factor of 0.
                Hilfsenergie_Summe(0) = Hilfsenergie(1) + Hilfsenergie(2) + Hilfsenergie(3) + Hilfsenergie(4) + Hilfsenergie(5) + Hilfsenergie(6) + Hilfsenergie(7) + Hilfsenergie(8) + Hilfsenergie(9) + Hilfsenergie(10) + Hilfsenergie(11) + Hilfsenergie(12)
                Endenergie_Summe(0) = Strom_WP(1) + Strom_Zusatz(1) + (Strom_WP(2) + Strom_Zusatz(2)) + (Strom_WP(3) + Strom_Zusatz(3)) + (Strom_WP(4) + Strom_Zusatz(4)) + (Strom_WP(5) + Strom_Zusatz(5)) + (Strom_WP(6) + Strom_Zusatz(6)) + (Strom_WP(7) + Strom_Zusatz(7)) + (Strom_WP(8) + Strom_Zusatz(8)) + (Strom_WP(9) + Strom_Zusatz(9)) + (Strom_WP(10) + Strom_Zusatz(10)) + (Strom_WP(11) + Strom_Zusatz(11)) + (Strom_WP(12) + Strom_Zusatz(12))
                ' The annual performance factor is the annual generator heat over final plus
                ' auxiliary energy. Example: 12000 / (4000 + 100) ≈ 2.93. A non-positive
                ' denominator gives 0. So does NaN, since NaN > 0 is False. An Infinity in the sum
                ' yields a factor of 0 as well.
                If Endenergie_Summe(0) + Hilfsenergie_Summe(0) > 0 Then
                    Jahresarbeitszahl = Q_h_outg(0) / (Endenergie_Summe(0) + Hilfsenergie_Summe(0))
                Else
                    Jahresarbeitszahl = 0
                End If

                ' The write-back picks the same profile as the input select at the top, so a WE
                ' call writes only _WE fields.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Q_h_g and Q_h_g_l are reset via Nullnummer(0). Q_h_f_BW holds heat-pump
                        ' plus backup electricity per month. Only the annual field of the
                        ' performance factor is set.
                        .Q_h_g_Normal = Nullnummer(0)
                        .Q_h_g_l_Normal = Nullnummer(0)
                        ' Q_h_g_aux is set month by month, and its annual field is filled from
                        ' Jahressumme only after all months are in place.
                        .Q_h_g_aux_Normal.Januar = Hilfsenergie(1)
                        .Q_h_g_aux_Normal.Februar = Hilfsenergie(2)
                        .Q_h_g_aux_Normal.Maerz = Hilfsenergie(3)
                        .Q_h_g_aux_Normal.April = Hilfsenergie(4)
                        .Q_h_g_aux_Normal.Mai = Hilfsenergie(5)
                        .Q_h_g_aux_Normal.Juni = Hilfsenergie(6)
                        .Q_h_g_aux_Normal.Juli = Hilfsenergie(7)
                        .Q_h_g_aux_Normal.August = Hilfsenergie(8)
                        .Q_h_g_aux_Normal.September = Hilfsenergie(9)
                        .Q_h_g_aux_Normal.Oktober = Hilfsenergie(10)
                        .Q_h_g_aux_Normal.November = Hilfsenergie(11)
                        .Q_h_g_aux_Normal.Dezember = Hilfsenergie(12)
                        .Q_h_g_aux_Normal.Jahr = Jahressumme(.Q_h_g_aux_Normal)
                        ' Q_h_f_BW per month is the same heat-pump plus backup sum that enters
                        ' Endenergie_Summe(0).
                        .Q_h_f_BW_Normal.Januar = Strom_WP(1) + Strom_Zusatz(1)
                        .Q_h_f_BW_Normal.Februar = Strom_WP(2) + Strom_Zusatz(2)
                        .Q_h_f_BW_Normal.Maerz = Strom_WP(3) + Strom_Zusatz(3)
                        .Q_h_f_BW_Normal.April = Strom_WP(4) + Strom_Zusatz(4)
                        .Q_h_f_BW_Normal.Mai = Strom_WP(5) + Strom_Zusatz(5)
                        .Q_h_f_BW_Normal.Juni = Strom_WP(6) + Strom_Zusatz(6)
                        .Q_h_f_BW_Normal.Juli = Strom_WP(7) + Strom_Zusatz(7)
                        .Q_h_f_BW_Normal.August = Strom_WP(8) + Strom_Zusatz(8)
                        .Q_h_f_BW_Normal.September = Strom_WP(9) + Strom_Zusatz(9)
                        .Q_h_f_BW_Normal.Oktober = Strom_WP(10) + Strom_Zusatz(10)
                        .Q_h_f_BW_Normal.November = Strom_WP(11) + Strom_Zusatz(11)
                        .Q_h_f_BW_Normal.Dezember = Strom_WP(12) + Strom_Zusatz(12)
                        .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)
                        .Q_h_Arbeitszahl_Normal.Jahr = Jahresarbeitszahl
                    ' WE mirrors the Nutz write-back field by field. Its Q_h_Arbeitszahl_WE also
                    ' receives only the annual performance factor.
                    Case VarNutzung.WE
                        .Q_h_g_WE = Nullnummer(0)
                        .Q_h_g_l_WE = Nullnummer(0)
                        .Q_h_g_aux_WE.Januar = Hilfsenergie(1)
                        .Q_h_g_aux_WE.Februar = Hilfsenergie(2)
                        .Q_h_g_aux_WE.Maerz = Hilfsenergie(3)
                        .Q_h_g_aux_WE.April = Hilfsenergie(4)
                        .Q_h_g_aux_WE.Mai = Hilfsenergie(5)
                        .Q_h_g_aux_WE.Juni = Hilfsenergie(6)
                        .Q_h_g_aux_WE.Juli = Hilfsenergie(7)
                        .Q_h_g_aux_WE.August = Hilfsenergie(8)
                        .Q_h_g_aux_WE.September = Hilfsenergie(9)
                        .Q_h_g_aux_WE.Oktober = Hilfsenergie(10)
                        .Q_h_g_aux_WE.November = Hilfsenergie(11)
                        .Q_h_g_aux_WE.Dezember = Hilfsenergie(12)
                        .Q_h_g_aux_WE.Jahr = Jahressumme(.Q_h_g_aux_WE)
                        .Q_h_f_BW_WE.Januar = Strom_WP(1) + Strom_Zusatz(1)
                        .Q_h_f_BW_WE.Februar = Strom_WP(2) + Strom_Zusatz(2)
                        .Q_h_f_BW_WE.Maerz = Strom_WP(3) + Strom_Zusatz(3)
                        .Q_h_f_BW_WE.April = Strom_WP(4) + Strom_Zusatz(4)
                        .Q_h_f_BW_WE.Mai = Strom_WP(5) + Strom_Zusatz(5)
                        .Q_h_f_BW_WE.Juni = Strom_WP(6) + Strom_Zusatz(6)
                        .Q_h_f_BW_WE.Juli = Strom_WP(7) + Strom_Zusatz(7)
                        .Q_h_f_BW_WE.August = Strom_WP(8) + Strom_Zusatz(8)
                        .Q_h_f_BW_WE.September = Strom_WP(9) + Strom_Zusatz(9)
                        .Q_h_f_BW_WE.Oktober = Strom_WP(10) + Strom_Zusatz(10)
                        .Q_h_f_BW_WE.November = Strom_WP(11) + Strom_Zusatz(11)
                        .Q_h_f_BW_WE.Dezember = Strom_WP(12) + Strom_Zusatz(12)
                        .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)
                        .Q_h_Arbeitszahl_WE.Jahr = Jahresarbeitszahl
                End Select

            End With

        Catch ex As Exception
            ' Any exception ends the calculation for this profile with a message box showing
            ' message and stack trace. The Sub then returns normally, and the result fields keep
            ' whatever was written before the failure. MsgBox waits until the user closes it.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try

    End Sub

End Class
