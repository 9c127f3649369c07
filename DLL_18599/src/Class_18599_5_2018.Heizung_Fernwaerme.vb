Imports System.Math
Imports DLL_Structure.Class_Structure
Imports DLL_Structure

Partial Public Class Class_18599_5_2018

    'DIN V 18599-5:2017-01 Erzeuger
    ' Kapitel 6.1.10	Fernwärme
    Public Sub Berechnung_Heizung_Fernwaerme(ByVal Nutzung As VarNutzung)

        ' Fills the monthly generator loss, the auxiliary energy and the counted loss of the
        ' district-heating station for one use. Konstante, DLL_Zone, DLL_Zone_Ergebnisse,
        ' DLL_Anlagennummer and the matching DLL_v_i_Erzeuger_* must be set before the call.
        Dim v_i_a As VarErgebnisse
        ' Holds the V_HK_m_g figures of the chosen use. They are read only as the input to t_A_b,
        ' where each month is raised to at least 20.
        Dim Q_h_g_1_noausn As VarErgebnisse
        ' Monthly mix of the fixed t_V_b and the monthly t_A_b, weighted by U_b and 1 - U_b. In
        ' the loss formula, v_i_a is subtracted from it month by month.
        Dim t_HL_b As VarErgebnisse
        ' Monthly copy of Q_h_g_1_noausn with a floor of 20 applied. It is used only to build
        ' t_HL_b.
        Dim t_A_b As VarErgebnisse
        ' t_V_b, f_HF and U_b are set only by the station and insulation cases below. If a station
        ' or class value matches no case, these locals keep their default of 0. With f_HF at 0, C
        ' is 0 and every monthly loss comes out as 0.
        Dim t_V_b As Single
        Dim f_HF As Single
        ' Weight of t_V_b in t_HL_b. In the four listed stations it lies between 0.4 and 0.6, so
        ' t_A_b always keeps a weight of 0.4 to 0.6.
        Dim U_b As Single
        ' One constant for all twelve months. It scales every monthly loss, so doubling f_HF
        ' doubles each Q_h_g value.
        Dim C As Single
        ' Copied from DLL_Zone_Ergebnisse before the cube root is taken. A negative Q_N raised to
        ' 1/3 gives NaN in .NET, and that NaN then carries into every month.
        Dim Q_N As Single

        ' An exception ends the remaining steps and is passed on to the caller. Results already assigned to
        ' DLL_Zone_Ergebnisse stay in place.
        Try


            ' Dotted names inside this block, such as .Q_N, .V_HK_m_g_Normal and .Q_h_b_Anteil_WE,
            ' read from and write to DLL_Zone_Ergebnisse.
            With DLL_Zone_Ergebnisse
                ' Only Nutz and WE assign v_i_a and Q_h_g_1_noausn. The later blocks also write
                ' results only for these two uses.
                Select Case Nutzung

                    ' Nutz takes the non-residential v_i and V_HK_m_g sources. WE below takes the
                    ' residential ones.
                    Case VarNutzung.Nutz
                        v_i_a = DLL_v_i_Erzeuger_Normal
                        Q_h_g_1_noausn = .V_HK_m_g_Normal
                    ' For a Nutzung other than Nutz or WE, neither local is assigned here. Later
                    ' blocks then skip writing Q_h_g and Q_h_g_l, because they are selected on
                    ' Nutzung as well.
                    Case VarNutzung.WE
                        v_i_a = DLL_v_i_Erzeuger_WE
                        Q_h_g_1_noausn = .V_HK_m_g_WE
                End Select

                ' This runs after the use-specific choice above and overrides it. So when
                ' Erzeuger_Zone is 0, both uses take Tabelle_20_unbeheizt() as v_i_a.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then v_i_a = Tabelle_20_unbeheizt()

                ' Only generator type 100 is handled here. For any other type the method changes
                ' no result.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Every local from t_V_b to C is computed only inside this case. A different
                    ' generator type skips all calculation, aux and loss-copy steps.
                    Case 100

                        '  Nach Kapitel 7.7.7.5.2
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation
                            ' Example for this station: U_b 0.6 and t_V_b 105 with t_A_b 20 give
                            ' t_HL_b = 63 + 8 = 71.
                            Case VarFernwaerme_Hausstation.indirekt_credit_Fernwaermetemperatur_105_60
                                t_V_b = 105
                                U_b = 0.6
                                ' Within each station, the four insulation classes rise in f_HF
                                ' from Gute_Daemmung up to Hocheffiziente_Daemmung_. So a better
                                ' class means a larger C and larger monthly losses.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Gute_Daemmung
                                        f_HF = 3.5
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Sehr_gute_Daemmung_
                                        f_HF = 4
                                    Case VarFernwaerme_Hausstation_Daemmklasse.sehr_kleine_Standzeiten
                                        f_HF = 4.4
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Hocheffiziente_Daemmung_
                                        f_HF = 4.9
                                End Select
                            ' The value set here is 150. The number in the enum member name is not
                            ' read by the calculation.
                            Case VarFernwaerme_Hausstation.indirekt_credit_Fernwaermetemperatur_140_70
                                t_V_b = 150
                                U_b = 0.4
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Gute_Daemmung
                                        f_HF = 3.1
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Sehr_gute_Daemmung_
                                        f_HF = 3.5
                                    Case VarFernwaerme_Hausstation_Daemmklasse.sehr_kleine_Standzeiten
                                        f_HF = 3.9
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Hocheffiziente_Daemmung_
                                        f_HF = 4.3
                                End Select
                            ' This station uses 110 for t_V_b and 0.5 for U_b. With t_A_b 20 that
                            ' gives t_HL_b = 55 + 10 = 65.
                            Case VarFernwaerme_Hausstation.indirekt_credit_Fernwaermetemperatur_105_70
                                t_V_b = 110
                                U_b = 0.5
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Gute_Daemmung
                                        f_HF = 2.8
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Sehr_gute_Daemmung_
                                        f_HF = 3.2
                                    Case VarFernwaerme_Hausstation_Daemmklasse.sehr_kleine_Standzeiten
                                        f_HF = 3.5
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Hocheffiziente_Daemmung_
                                        f_HF = 3.9
                                End Select
                            ' This is the highest t_V_b of the four stations and shares the lowest
                            ' U_b of 0.4 with the 140/70 case. With t_A_b 20, t_HL_b = 72 + 12 =
                            ' 84.
                            Case VarFernwaerme_Hausstation.indirekt_credit_Fernwaermetemperatur_174_72
                                t_V_b = 180
                                U_b = 0.4
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Gute_Daemmung
                                        f_HF = 2.6
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Sehr_gute_Daemmung_
                                        f_HF = 3
                                    Case VarFernwaerme_Hausstation_Daemmklasse.sehr_kleine_Standzeiten
                                        f_HF = 3.3
                                    Case VarFernwaerme_Hausstation_Daemmklasse.Hocheffiziente_Daemmung_
                                        f_HF = 3.7
                                End Select
                        End Select
                        ' Kapitel 7.7.7.5.2 Verluste der Heizkreise
                        Q_N = .Q_N
                        ' Q_N comes from DLL_Zone_Ergebnisse, and "/" in VB always divides as
                        ' floating point, so the exponent is 0.333 and not 0. Example: f_HF 3.5
                        ' and Q_N 1000 give C = 3.5 * 10 = 35. Q_N of 0 gives C = 0.
                        C = f_HF * Q_N ^ (1 / 3)
                        ' Kapitel 7.7.6.5.3 (462)
                        t_A_b.Januar = Max(Q_h_g_1_noausn.Januar, 20)
                        ' Max here is Math.Max, brought in by Imports System.Math. A month value
                        ' of 15 becomes 20, and 35 stays 35.
                        t_A_b.Februar = Max(Q_h_g_1_noausn.Februar, 20)
                        t_A_b.Maerz = Max(Q_h_g_1_noausn.Maerz, 20)
                        t_A_b.April = Max(Q_h_g_1_noausn.April, 20)
                        t_A_b.Mai = Max(Q_h_g_1_noausn.Mai, 20)
                        t_A_b.Juni = Max(Q_h_g_1_noausn.Juni, 20)
                        t_A_b.Juli = Max(Q_h_g_1_noausn.Juli, 20)
                        t_A_b.August = Max(Q_h_g_1_noausn.August, 20)
                        t_A_b.September = Max(Q_h_g_1_noausn.September, 20)
                        t_A_b.Oktober = Max(Q_h_g_1_noausn.Oktober, 20)
                        t_A_b.November = Max(Q_h_g_1_noausn.November, 20)
                        t_A_b.Dezember = Max(Q_h_g_1_noausn.Dezember, 20)

                        ' Kapitel 7.7.6.5.3 (461)
                        t_HL_b.Januar = U_b * t_V_b + (1 - U_b) * t_A_b.Januar
                        ' Because t_A_b is never below 20, t_HL_b is never below U_b * t_V_b + (1
                        ' - U_b) * 20. For the 105/60 station that floor is 71.
                        t_HL_b.Februar = U_b * t_V_b + (1 - U_b) * t_A_b.Februar
                        t_HL_b.Maerz = U_b * t_V_b + (1 - U_b) * t_A_b.Maerz
                        t_HL_b.April = U_b * t_V_b + (1 - U_b) * t_A_b.April
                        t_HL_b.Mai = U_b * t_V_b + (1 - U_b) * t_A_b.Mai
                        t_HL_b.Juni = U_b * t_V_b + (1 - U_b) * t_A_b.Juni
                        t_HL_b.Juli = U_b * t_V_b + (1 - U_b) * t_A_b.Juli
                        t_HL_b.August = U_b * t_V_b + (1 - U_b) * t_A_b.August
                        t_HL_b.September = U_b * t_V_b + (1 - U_b) * t_A_b.September
                        t_HL_b.Oktober = U_b * t_V_b + (1 - U_b) * t_A_b.Oktober
                        t_HL_b.November = U_b * t_V_b + (1 - U_b) * t_A_b.November
                        t_HL_b.Dezember = U_b * t_V_b + (1 - U_b) * t_A_b.Dezember

                        ' Only the loss of the chosen use is written. The other use's Q_h_g keeps
                        ' its earlier values.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Kapitel  7.7,6,34
                                .Q_h_g_Normal.Januar = C * (t_HL_b.Januar - v_i_a.Januar) * Konstante.Anzahl_Tage.Januar / 365
                                ' Example: C 35, t_HL_b 71, v_i_a 20 and 28 days give 35 * 51 * 28
                                ' / 365, about 136.9. The month's days are divided by a fixed 365,
                                ' so the monthly fractions add up to 1 only when the twelve day
                                ' counts total 365. A month where v_i_a exceeds t_HL_b gives a
                                ' negative loss, with no floor.
                                .Q_h_g_Normal.Februar = C * (t_HL_b.Februar - v_i_a.Februar) * Konstante.Anzahl_Tage.Februar / 365
                                .Q_h_g_Normal.Maerz = C * (t_HL_b.Maerz - v_i_a.Maerz) * Konstante.Anzahl_Tage.Maerz / 365
                                .Q_h_g_Normal.April = C * (t_HL_b.April - v_i_a.April) * Konstante.Anzahl_Tage.April / 365
                                .Q_h_g_Normal.Mai = C * (t_HL_b.Mai - v_i_a.Mai) * Konstante.Anzahl_Tage.Mai / 365
                                .Q_h_g_Normal.Juni = C * (t_HL_b.Juni - v_i_a.Juni) * Konstante.Anzahl_Tage.Juni / 365
                                .Q_h_g_Normal.Juli = C * (t_HL_b.Juli - v_i_a.Juli) * Konstante.Anzahl_Tage.Juli / 365
                                .Q_h_g_Normal.August = C * (t_HL_b.August - v_i_a.August) * Konstante.Anzahl_Tage.August / 365
                                .Q_h_g_Normal.September = C * (t_HL_b.September - v_i_a.September) * Konstante.Anzahl_Tage.September / 365
                                .Q_h_g_Normal.Oktober = C * (t_HL_b.Oktober - v_i_a.Oktober) * Konstante.Anzahl_Tage.Oktober / 365
                                .Q_h_g_Normal.November = C * (t_HL_b.November - v_i_a.November) * Konstante.Anzahl_Tage.November / 365
                                .Q_h_g_Normal.Dezember = C * (t_HL_b.Dezember - v_i_a.Dezember) * Konstante.Anzahl_Tage.Dezember / 365

                                ' This must follow the loss assignment, because it overwrites it.
                                ' With a generator shared with domestic hot water, every month
                                ' whose share is 1 or less gets zero loss. Months above 1 keep
                                ' their value, and the value nein keeps all twelve.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                                    ' Both shared-generator values are handled the same way.
                                    Case VarHeizung_gleicher_Erzeuger.ja_gemeinsame_Nutzung, VarHeizung_gleicher_Erzeuger.ja_gemeinsame_Nutzung_sonstige
                                        ' The test looks at the demand share Q_h_b_Anteil and not
                                        ' at the loss itself. A share of exactly 1 is zeroed,
                                        ' while 1.01 keeps the computed loss.
                                        If .Q_h_b_Anteil_Normal.Januar <= 1 Then .Q_h_g_Normal.Januar = 0
                                        If .Q_h_b_Anteil_Normal.Februar <= 1 Then .Q_h_g_Normal.Februar = 0
                                        If .Q_h_b_Anteil_Normal.Maerz <= 1 Then .Q_h_g_Normal.Maerz = 0
                                        If .Q_h_b_Anteil_Normal.April <= 1 Then .Q_h_g_Normal.April = 0
                                        If .Q_h_b_Anteil_Normal.Mai <= 1 Then .Q_h_g_Normal.Mai = 0
                                        If .Q_h_b_Anteil_Normal.Juni <= 1 Then .Q_h_g_Normal.Juni = 0
                                        If .Q_h_b_Anteil_Normal.Juli <= 1 Then .Q_h_g_Normal.Juli = 0
                                        If .Q_h_b_Anteil_Normal.August <= 1 Then .Q_h_g_Normal.August = 0
                                        If .Q_h_b_Anteil_Normal.September <= 1 Then .Q_h_g_Normal.September = 0
                                        If .Q_h_b_Anteil_Normal.Oktober <= 1 Then .Q_h_g_Normal.Oktober = 0
                                        If .Q_h_b_Anteil_Normal.November <= 1 Then .Q_h_g_Normal.November = 0
                                        If .Q_h_b_Anteil_Normal.Dezember <= 1 Then .Q_h_g_Normal.Dezember = 0
                                    ' An empty case. This value, and any value not listed, falls
                                    ' through with all twelve formula results left in place.
                                    Case VarHeizung_gleicher_Erzeuger.nein
                                End Select

                            ' This branch mirrors the Nutz branch but writes only the _WE fields.
                            ' The v_i_a and C used here are the same ones worked out above for
                            ' this call.
                            Case VarNutzung.WE
                                ' Kapitel  7.7,6,34
                                .Q_h_g_WE.Januar = C * (t_HL_b.Januar - v_i_a.Januar) * Konstante.Anzahl_Tage.Januar / 365
                                ' The same formula as Nutz. Only the source of v_i_a and of the
                                ' t_A_b input differs, since both were chosen by Nutzung at the
                                ' top.
                                .Q_h_g_WE.Februar = C * (t_HL_b.Februar - v_i_a.Februar) * Konstante.Anzahl_Tage.Februar / 365
                                .Q_h_g_WE.Maerz = C * (t_HL_b.Maerz - v_i_a.Maerz) * Konstante.Anzahl_Tage.Maerz / 365
                                .Q_h_g_WE.April = C * (t_HL_b.April - v_i_a.April) * Konstante.Anzahl_Tage.April / 365
                                .Q_h_g_WE.Mai = C * (t_HL_b.Mai - v_i_a.Mai) * Konstante.Anzahl_Tage.Mai / 365
                                .Q_h_g_WE.Juni = C * (t_HL_b.Juni - v_i_a.Juni) * Konstante.Anzahl_Tage.Juni / 365
                                .Q_h_g_WE.Juli = C * (t_HL_b.Juli - v_i_a.Juli) * Konstante.Anzahl_Tage.Juli / 365
                                .Q_h_g_WE.August = C * (t_HL_b.August - v_i_a.August) * Konstante.Anzahl_Tage.August / 365
                                .Q_h_g_WE.September = C * (t_HL_b.September - v_i_a.September) * Konstante.Anzahl_Tage.September / 365
                                .Q_h_g_WE.Oktober = C * (t_HL_b.Oktober - v_i_a.Oktober) * Konstante.Anzahl_Tage.Oktober / 365
                                .Q_h_g_WE.November = C * (t_HL_b.November - v_i_a.November) * Konstante.Anzahl_Tage.November / 365
                                .Q_h_g_WE.Dezember = C * (t_HL_b.Dezember - v_i_a.Dezember) * Konstante.Anzahl_Tage.Dezember / 365

                                ' This is the same rule as for Nutz. Months whose residential
                                ' share is 1 or less get zero loss when the generator also serves
                                ' domestic hot water.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                                    ' This is tested again for WE, so the zeroing applies to
                                    ' whichever use this call computes.
                                    Case VarHeizung_gleicher_Erzeuger.ja_gemeinsame_Nutzung, VarHeizung_gleicher_Erzeuger.ja_gemeinsame_Nutzung_sonstige
                                        If .Q_h_b_Anteil_WE.Januar <= 1 Then .Q_h_g_WE.Januar = 0
                                        If .Q_h_b_Anteil_WE.Februar <= 1 Then .Q_h_g_WE.Februar = 0
                                        If .Q_h_b_Anteil_WE.Maerz <= 1 Then .Q_h_g_WE.Maerz = 0
                                        If .Q_h_b_Anteil_WE.April <= 1 Then .Q_h_g_WE.April = 0
                                        If .Q_h_b_Anteil_WE.Mai <= 1 Then .Q_h_g_WE.Mai = 0
                                        If .Q_h_b_Anteil_WE.Juni <= 1 Then .Q_h_g_WE.Juni = 0
                                        If .Q_h_b_Anteil_WE.Juli <= 1 Then .Q_h_g_WE.Juli = 0
                                        If .Q_h_b_Anteil_WE.August <= 1 Then .Q_h_g_WE.August = 0
                                        If .Q_h_b_Anteil_WE.September <= 1 Then .Q_h_g_WE.September = 0
                                        If .Q_h_b_Anteil_WE.Oktober <= 1 Then .Q_h_g_WE.Oktober = 0
                                        If .Q_h_b_Anteil_WE.November <= 1 Then .Q_h_g_WE.November = 0
                                        If .Q_h_b_Anteil_WE.Dezember <= 1 Then .Q_h_g_WE.Dezember = 0
                                    Case VarHeizung_gleicher_Erzeuger.nein
                                End Select
                        End Select

                        ' Only these two control modes set the auxiliary energy. Any other value
                        ' leaves Q_h_g_aux of this use unchanged from before the call.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                            ' For this control mode, the aux result of the chosen use is replaced
                            ' by what Nullnummer returns for 10. The other use is left as it was.
                            Case VarFernwaerme_Vorlauftemperaturregelung.witterungsgefuehrt_bei_kurzem_Fernwaerme_Netz_Non_Anex_66
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_aux_Normal = Nullnummer(10)
                                    Case VarNutzung.WE
                                        .Q_h_g_aux_WE = Nullnummer(10)
                                End Select

                            ' Assigns Nullnummer(0), the same call the other heating methods use
                            ' to clear a result.
                            Case VarFernwaerme_Vorlauftemperaturregelung.schwankende_Temperatur 'während einem Betriebstag
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_aux_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_h_g_aux_WE = Nullnummer(0)
                                End Select

                        End Select
                        ' This has to stay after the loss and zeroing steps, since Q_h_g_l takes
                        ' Q_h_g exactly as it stands here. Any other value leaves Q_h_g_l as it
                        ' was before the call.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausuebergabestation
                            ' After the shared-generator zeroing, Q_h_g_l takes the same monthly
                            ' values as Q_h_g. Months zeroed there are therefore zero here too.
                            Case VarFernwaerme_Hausstation_berechnung_bzw.Anlage_unterliegt_der_EnEV
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_l_Normal = .Q_h_g_Normal
                                    Case VarNutzung.WE
                                        .Q_h_g_l_WE = .Q_h_g_WE
                                End Select

                            ' Only the counted loss is cleared. Q_h_g keeps its computed monthly
                            ' values.
                            Case VarFernwaerme_Hausstation_berechnung_bzw.Anlage_unterliegt_nicht_der_EnEV
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_l_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_h_g_l_WE = Nullnummer(0)
                                End Select

                        End Select

                End Select

            End With
        Catch ex As Exception
            ' Throw without an argument passes on the same exception with its original stack
            ' trace. Results written before the failure are not rolled back.
            Throw
        End Try

    End Sub

End Class
