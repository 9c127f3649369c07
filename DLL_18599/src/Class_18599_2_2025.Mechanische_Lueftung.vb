' Computes the mechanical-ventilation transfer coefficient H_V_mech_v, with the supply-air
' temperature v_V_mech and the air rates V_mech_b, n_mech_ZUL, n_mech and n_nutz, as twelve
' monthly values for one usage case of the current zone. Berechnung_H_V_mech is the entry point:
' it chooses the residential routine (Berechnung_H_V_mech_WB) or the non-residential one
' (Berechnung_H_V_mech_v_NWB), then zeroes the months that fall outside the heating period flagged
' for ventilation. Both routines read their inputs from the shared DLL_Zone, DLL_Vorbemessung and
' DLL_Referenzgebaeude state. Each stores its result back into
' DLL_Zone.Luftaufbereitung_Normal_Werte or Luftaufbereitung_WE_Werte before returning it. The
' non-residential routine also writes the computed supply air flow and the plant number into
' DLL_Zone.
Imports DLL_Structure.Class_Structure

Imports DLL_Structure

Partial Public Class Class_18599_2_2025

    ' 2.5.1.4 ---------------------------------------------------------------------------------

    Public Function Berechnung_H_V_mech(Nutzung As VarNutzung) As VarH_V_mech

        ' werden Anlagen eingesetzt, die zur mechanischen Kühlung beitragen, ist auch
        ' 2.5.1.4 anzuwenden
        If DLL_Wohnbau = False Then
            ' DLL_Wohnbau = False selects the non-residential calculation; any other value selects
            ' the residential one. Both routines return the same monthly structure, so the month
            ' masking below applies to either result.
            Berechnung_H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            Berechnung_H_V_mech = Berechnung_H_V_mech_WB(Nutzung)
        End If

        ' ------------------------------------------------------------------------------------------------------------------------------'
        ' hier Vorbemessung Heizperiode für Lüftung berücksichtigen
        ' ------------------------------------------------------------------------------------------------------------------------------'
        With DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung
            ' The Then branch is empty on purpose, so a month keeps its value only when its flag
            ' is True and is set to 0 otherwise. Only H_V_mech_v is masked this way; v_V_mech and
            ' the air rates keep their values for those months.
            If .Januar = True Then Else Berechnung_H_V_mech.H_V_mech_v.Januar = 0
            If .Februar = True Then Else Berechnung_H_V_mech.H_V_mech_v.Februar = 0
            If .Maerz = True Then Else Berechnung_H_V_mech.H_V_mech_v.Maerz = 0
            If .April = True Then Else Berechnung_H_V_mech.H_V_mech_v.April = 0
            If .Mai = True Then Else Berechnung_H_V_mech.H_V_mech_v.Mai = 0
            If .Juni = True Then Else Berechnung_H_V_mech.H_V_mech_v.Juni = 0
            If .Juli = True Then Else Berechnung_H_V_mech.H_V_mech_v.Juli = 0
            If .August = True Then Else Berechnung_H_V_mech.H_V_mech_v.August = 0
            If .September = True Then Else Berechnung_H_V_mech.H_V_mech_v.September = 0
            If .Oktober = True Then Else Berechnung_H_V_mech.H_V_mech_v.Oktober = 0
            If .November = True Then Else Berechnung_H_V_mech.H_V_mech_v.November = 0
            If .Dezember = True Then Else Berechnung_H_V_mech.H_V_mech_v.Dezember = 0
        End With

        ' ------------------------------------------------------------------------------------------------------------------------------'

    End Function

    ''' <summary>
    ''' Residential variant. It picks an air change for the zone, resets every output field to zero,
    ''' and fills v_V_mech, n_mech and H_V_mech_v only when a dwelling ventilation system is set
    ''' (Wohnungslueftung_Nr &gt; 0) and the run is not a preliminary sizing.
    ''' </summary>
    Public Function Berechnung_H_V_mech_WB(Nutzung As VarNutzung) As VarH_V_mech

        ' The three locals start at 0. If Nutzung matches neither Nutz nor WE, they stay at 0.
        Dim t_nutz As Single
        Dim Jaehrliche_Betriebstage_RLT As Single
        Dim Luftwechsel_WE As Single

        t_nutz = 0
        Jaehrliche_Betriebstage_RLT = 0
        Luftwechsel_WE = 0

        Select Case Nutzung

            Case VarNutzung.Nutz

                ' Daily usage hours come from the WLA start and end times of the normal profile;
                ' the WE branch uses the WE profile instead.
                t_nutz = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)

                Jaehrliche_Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                If DLL_Referenzgebaeude = False Then
                    ' The code matches only 0, 1 and 2. Any other value leaves Luftwechsel_WE at
                    ' 0, and in the Anlagentyp > 2 branch that gives n_mech and H_V_mech_v of
                    ' zero.
                    Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel ' 0 = ohne; 1 = bedarfsgeführt, 2 = raumweise bedarfsgeführt
                        Case 0

                            Luftwechsel_WE = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt

                        Case 1

                            Luftwechsel_WE = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt

                        Case 2

                            Luftwechsel_WE = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt

                    End Select
                Else
                    ' The reference building ignores the demand-control setting and always takes
                    ' the zone's fixed reference air change.
                    Luftwechsel_WE = DLL_Zone.Anlagenluftwechsel_Referenzgebaeude
                End If

            Case VarNutzung.WE
                t_nutz = (Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis))

                ' Weekend days are the complement of the normal operating days, so 250 normal days
                ' give 365 - 250 = 115.
                Jaehrliche_Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                If DLL_Referenzgebaeude = False Then
                    ' The WE branch still reads the three air-change values from
                    ' Nutzungsprofil_Normal. Only the usage hours come from the WE profile.
                    Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel ' 0 = ohne; 1 = bedarfsgeführt, 2 = raumweise bedarfsgeführt
                        Case 0
                            Luftwechsel_WE = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                        Case 1
                            Luftwechsel_WE = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                        Case 2
                            Luftwechsel_WE = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                    End Select
                Else
                    Luftwechsel_WE = DLL_Zone.Anlagenluftwechsel_Referenzgebaeude
                End If

        End Select

        'Wärmeverluste über Lüftung

        With Berechnung_H_V_mech_WB
            ' Every field is first reset to zero. As a result, paths that assign nothing, such as
            ' a negative Wohnungslueftung_Nr that no Case matches, still return a fully zeroed
            ' result.
            .v_V_mech = Nullnummer(0)
            .V_mech_b = Nullnummer(0)
            .n_mech_ZUL = Nullnummer(0)
            .n_mech = Nullnummer(0)
            .n_nutz = Nullnummer(0)
            .H_V_mech_v = Nullnummer(0)

            ' During preliminary sizing (DLL_Vorbemessung True), the residential ventilation loss
            ' is forced to zero for all months.
            If DLL_Vorbemessung = False Then

                ' 0 means no dwelling ventilation system and gives all zeros. Only positive
                ' numbers go on to the plant-type selection.
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        '--------------------------------------------------------------------------------------------------
                        .v_V_mech = Nullnummer(0)
                        .V_mech_b = Nullnummer(0)
                        .n_mech_ZUL = Nullnummer(0)
                        .n_mech = Nullnummer(0)
                        .n_nutz = Nullnummer(0)
                        .H_V_mech_v = Nullnummer(0)
                    Case Is > 0

                        Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                            Case 1, 2
                                ' Types 1 and 2 take the outdoor monthly temperatures as supply
                                ' temperature (Formel 90 returns its input unchanged). They set
                                ' n_mech to zero, so H_V_mech_v becomes zero for every month.
                                .v_V_mech = Berechnung_Formel_90(Konstante.Klimazone.Aussentemperatur)
                                .n_mech = Nullnummer(0)
                                .H_V_mech_v = Nullnummer(Durchschnitt(.n_mech) * DLL_Zone.Lueftungsvolumen * 0.34)
                            Case Is > 2
                                ' For types above 2, the supply temperature comes from the table
                                ' lookup on n_exch_mth, and the air change is spread over the
                                ' months. For example, if Durchschnitt of n_mech gives 0.5 and
                                ' Lueftungsvolumen is 1000, then H_V_mech_v is 0.5 * 1000 * 0.34 =
                                ' 170 for each month.
                                .v_V_mech = Tabelle_7_Teil_6(DLL_Zone.Wohnungslueftung.n_exch_mth)
                                .n_mech = Nullnummer(Luftwechsel_WE)
                                .H_V_mech_v = Nullnummer(Durchschnitt(.n_mech) * DLL_Zone.Lueftungsvolumen * 0.34)

                            ' Plant types of zero or below fall through to an all-zero result.
                            Case Else
                                .v_V_mech = Nullnummer(0)
                                .V_mech_b = Nullnummer(0)
                                .n_mech_ZUL = Nullnummer(0)
                                .n_mech = Nullnummer(0)
                                .n_nutz = Nullnummer(0)
                                .H_V_mech_v = Nullnummer(0)
                        End Select

                End Select
            Else
                .v_V_mech = Nullnummer(0)
                .V_mech_b = Nullnummer(0)
                .n_mech_ZUL = Nullnummer(0)
                .n_mech = Nullnummer(0)
                .n_nutz = Nullnummer(0)
                .H_V_mech_v = Nullnummer(0)
            End If
        End With

        '--------------------------------------------------------------------------------------------

        Select Case Nutzung

            Case VarNutzung.Nutz
                ' The result is stored in the zone slot that matches the usage case. When Nutzung
                ' is neither Nutz nor WE, nothing is stored, but the result is still returned.
                DLL_Zone.Luftaufbereitung_Normal_Werte = Berechnung_H_V_mech_WB

            Case VarNutzung.WE
                DLL_Zone.Luftaufbereitung_WE_Werte = Berechnung_H_V_mech_WB
        End Select

    End Function

    ''' <summary>
    ''' Non-residential variant. It derives usage hours, the design room temperature and the supply
    ''' air flow for the usage case. It then determines the plant number and picks the
    ''' supply-temperature and air-rate formulas by that number, falling back to all zeros when
    ''' there is no plant, during preliminary sizing, or for unmatched plant numbers.
    ''' </summary>
    Public Function Berechnung_H_V_mech_v_NWB(Nutzung As VarNutzung) As VarH_V_mech

        Dim t_nutz As Single
        Dim Jaehrliche_Betriebstage_RLT As Single
        Dim v_nutz As Single
        Dim Luftvolumenstrom_Luftwechsel_in_kuehler_Periode As Single
        Dim epsilon_wrg As Single

        Dim Zulufttemperatur_Anlagenspezifisch As Single

        Dim Q_V_Brutto_Max As Single

        Select Case Nutzung

            Case VarNutzung.Nutz
                ' These usage hours use the RLT operating times rather than the WLA times used by
                ' the residential variant, and they later scale the supply air change by t_nutz /
                ' 24.
                t_nutz = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)

                Jaehrliche_Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                v_nutz = DLL_Zone.Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                ' The supply air flow from Berechnung_n_ZUL_NWB is written back into the profile,
                ' so other code reading Luftvolumenstrom_Luftwechsel sees the value used here.
                Luftvolumenstrom_Luftwechsel_in_kuehler_Periode = Berechnung_n_ZUL_NWB(Nutzung)
                DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_Luftwechsel = Luftvolumenstrom_Luftwechsel_in_kuehler_Periode

            Case VarNutzung.WE
                t_nutz = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                ' As in the residential variant, weekend days are 365 minus the normal usage days,
                ' for example 365 - 250 = 115.
                Jaehrliche_Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                v_nutz = DLL_Zone.Nutzungsprofil_WE.Maximaltemperatur_Auslegung_Kuehlung

                Luftvolumenstrom_Luftwechsel_in_kuehler_Periode = Berechnung_n_ZUL_NWB(Nutzung)
                DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_Luftwechsel = Luftvolumenstrom_Luftwechsel_in_kuehler_Periode
        End Select

        ' WRG_Groesse is a percentage, so 75 becomes an efficiency of 0.75.
        epsilon_wrg = DLL_Zone.Luftaufbereitung.WRG_Groesse / 100

        Zulufttemperatur_Anlagenspezifisch = DLL_Zone.Luftaufbereitung.Anlagenspezifische_Zulufttemperatur
        ' The larger of the July and September maximum cooling loads is the only load used to size
        ' the air flow in the cooling-covering case below.
        Q_V_Brutto_Max = Math.Max(DLL_Zone.Q_c_max.Juli, DLL_Zone.Q_c_max.September)

        'Wärmeverluste über Lüftung

        With Berechnung_H_V_mech_v_NWB
            .v_V_mech = Nullnummer(0)
            .V_mech_b = Nullnummer(0)
            .n_mech_ZUL = Nullnummer(0)
            .n_mech = Nullnummer(0)
            .n_nutz = Nullnummer(0)
            .H_V_mech_v = Nullnummer(0)

            ' During preliminary sizing, the whole plant selection is skipped and the zeros set
            ' above are kept.
            If DLL_Vorbemessung = False Then

                Select Case DLL_Zone.Luftaufbereitung_Nr
                    Case 0
                        '--------------------------------------------------------------------------------------------------
                        .v_V_mech = Nullnummer(0)
                        .V_mech_b = Nullnummer(0)
                        .n_mech_ZUL = Nullnummer(0)
                        .n_mech = Nullnummer(0)
                        .n_nutz = Nullnummer(0)
                        .H_V_mech_v = Nullnummer(0)
                    Case Is > 0

                        Dim Klasse_18599_3_2018 As New Class_18599_3_2018

                        ' The plant number is derived from nine air-handling properties by
                        ' Class_18599_3_2018 and stored on the zone before the Select below reads
                        ' it. Any other reader of Anlagennummer therefore sees this value after
                        ' the call.
                        DLL_Zone.Luftaufbereitung.Anlagennummer = Klasse_18599_3_2018.Anlagennummer(DLL_Zone.Luftaufbereitung.RLT_Anlagentyp, DLL_Zone.Luftaufbereitung.Feuchteanforderung, DLL_Zone.Luftaufbereitung.Befeuchter_Typ, DLL_Zone.Luftaufbereitung.WRG_Typ, DLL_Zone.Luftaufbereitung.WRG_Groesse, DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden, DLL_Zone.Luftaufbereitung.Befeuchter_vorhanden, DLL_Zone.Luftaufbereitung.Heizregister_vorhanden, DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden)

                        Select Case DLL_Zone.Luftaufbereitung.Anlagennummer

                            Case 1 To 46
                                '------------------------------------------------------------------------------------------------------

                                Select Case DLL_Zone.Luftaufbereitung.RLT_Deckung_Kuehlleistung

                                    Case 0 'ohne

                                        ' Without cooling coverage, the supply air is 8 K below
                                        ' the design temperature. For example, with a flow of
                                        ' 2000, Lueftungsvolumen 1000 and t_nutz 12, n_mech_ZUL =
                                        ' 2, n_mech = 2 * 12 / 24 = 1 and H_V_mech_v = 1 * 1000 *
                                        ' 0.34 = 340.
                                        .v_V_mech = Nullnummer(v_nutz - 8)
                                        .V_mech_b = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode) 'hier Umrechnung nach 2.5.1.4.2.2
                                        .n_mech_ZUL = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode / DLL_Zone.Lueftungsvolumen)
                                        .n_mech = Nullnummer(.n_mech_ZUL.Value * (t_nutz / 24))
                                        .H_V_mech_v = Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                                    Case 1 'mit

                                        .v_V_mech = Nullnummer(v_nutz - 8)

                                        ' With cooling coverage, v_nutz minus the supply
                                        ' temperature is always 8, so each month's flow is
                                        ' Q_V_Brutto_Max / (0.34 * 8). For example, Q = 2720 gives
                                        ' V_mech_b = 1000, and with t_nutz 12 the path gives
                                        ' H_V_mech_v = 1000 * 0.5 * 0.34 = 170.
                                        ' RLT_Deckung_Kuehlleistung values other than 0 or 1 leave
                                        ' everything at zero.
                                        .V_mech_b.Januar = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Januar))
                                        .V_mech_b.Februar = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Februar))
                                        .V_mech_b.Maerz = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Maerz))
                                        .V_mech_b.April = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.April))
                                        .V_mech_b.Mai = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Mai))
                                        .V_mech_b.Juni = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Juni))
                                        .V_mech_b.Juli = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Juli))
                                        .V_mech_b.August = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.August))
                                        .V_mech_b.September = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.September))
                                        .V_mech_b.Oktober = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Oktober))
                                        .V_mech_b.November = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.November))
                                        .V_mech_b.Dezember = Q_V_Brutto_Max / (0.34 * (v_nutz - .v_V_mech.Dezember))

                                        .n_mech_ZUL.Januar = .V_mech_b.Januar / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Februar = .V_mech_b.Februar / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Maerz = .V_mech_b.Maerz / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.April = .V_mech_b.April / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Mai = .V_mech_b.Mai / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Juni = .V_mech_b.Juni / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Juli = .V_mech_b.Juli / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.August = .V_mech_b.August / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.September = .V_mech_b.September / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Oktober = .V_mech_b.Oktober / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.November = .V_mech_b.November / DLL_Zone.Lueftungsvolumen
                                        .n_mech_ZUL.Dezember = .V_mech_b.Dezember / DLL_Zone.Lueftungsvolumen

                                        .n_mech.Januar = .n_mech_ZUL.Januar * (t_nutz / 24)
                                        .n_mech.Februar = .n_mech_ZUL.Februar * (t_nutz / 24)
                                        .n_mech.Maerz = .n_mech_ZUL.Maerz * (t_nutz / 24)
                                        .n_mech.April = .n_mech_ZUL.April * (t_nutz / 24)
                                        .n_mech.Mai = .n_mech_ZUL.Mai * (t_nutz / 24)
                                        .n_mech.Juni = .n_mech_ZUL.Juni * (t_nutz / 24)
                                        .n_mech.Juli = .n_mech_ZUL.Juli * (t_nutz / 24)
                                        .n_mech.August = .n_mech_ZUL.August * (t_nutz / 24)
                                        .n_mech.September = .n_mech_ZUL.September * (t_nutz / 24)
                                        .n_mech.Oktober = .n_mech_ZUL.Oktober * (t_nutz / 24)
                                        .n_mech.November = .n_mech_ZUL.November * (t_nutz / 24)
                                        .n_mech.Dezember = .n_mech_ZUL.Dezember * (t_nutz / 24)

                                        ' Only the cooling-coverage case sets n_nutz, copying
                                        ' n_mech. All other branches leave n_nutz at the zero from
                                        ' the reset.
                                        .n_nutz = .n_mech

                                        .H_V_mech_v.Januar = .n_mech.Januar * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Februar = .n_mech.Februar * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Maerz = .n_mech.Maerz * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.April = .n_mech.April * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Mai = .n_mech.Mai * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Juni = .n_mech.Juni * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Juli = .n_mech.Juli * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.August = .n_mech.August * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.September = .n_mech.September * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Oktober = .n_mech.Oktober * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.November = .n_mech.November * DLL_Zone.Lueftungsvolumen * 0.34
                                        .H_V_mech_v.Dezember = .n_mech.Dezember * DLL_Zone.Lueftungsvolumen * 0.34

                                End Select
                            Case 47
                                ' Plant 47 takes the outdoor temperatures as supply temperature
                                ' and keeps V_mech_b. Because n_mech_ZUL is zero, n_mech and
                                ' H_V_mech_v are zero too.
                                .v_V_mech = Berechnung_Formel_90(Konstante.Klimazone.Aussentemperatur)
                                .V_mech_b = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode) 'hier Umrechnung nach 2.5.1.4.2.2
                                .n_mech_ZUL = Nullnummer(0)
                                .n_mech = Nullnummer(.n_mech_ZUL.Value * (t_nutz / 24))
                                .H_V_mech_v = Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                            ' Plant 48 assigns nothing, so it returns the all-zero values from the
                            ' reset.
                            Case 48

                            Case 49
                                ' Plant 49 reads the supply temperature from the table with a heat
                                ' recovery size of 0. The air rates follow the same chain as the
                                ' no-coverage case: flow / volume, times t_nutz / 24, times volume
                                ' * 0.34.
                                .v_V_mech = Tabelle_4_Teil_3(t_nutz, 0)
                                .V_mech_b = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode) 'hier Umrechnung nach 2.5.1.4.2.2
                                .n_mech_ZUL = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode / DLL_Zone.Lueftungsvolumen)
                                .n_mech = Nullnummer(.n_mech_ZUL.Value * (t_nutz / 24))
                                .H_V_mech_v = Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                            Case 50
                                ' Plant 50 passes the heat recovery size to the table only when
                                ' recovery is present; otherwise it uses 0, as plant 49 does.
                                If DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden = True Then

                                    .v_V_mech = Tabelle_4_Teil_3(t_nutz, DLL_Zone.Luftaufbereitung.WRG_Groesse)

                                Else
                                    .v_V_mech = Tabelle_4_Teil_3(t_nutz, 0)

                                End If

                                .V_mech_b = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode) 'hier Umrechnung nach 2.5.1.4.2.2
                                .n_mech_ZUL = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode / DLL_Zone.Lueftungsvolumen)
                                .n_mech = Nullnummer(.n_mech_ZUL.Value * (t_nutz / 24))
                                .H_V_mech_v = Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)

                            Case 51 To 54

                                ' Plants 51 to 54 read the supply temperature from
                                ' Tabelle_3_Teil_3 using the plant-specific supply temperature.
                                ' The air-rate chain is the same as for plants 49 and 50.
                                .v_V_mech = Tabelle_3_Teil_3(t_nutz, Zulufttemperatur_Anlagenspezifisch)
                                .V_mech_b = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode) 'hier Umrechnung nach 2.5.1.4.2.2
                                .n_mech_ZUL = Nullnummer(Luftvolumenstrom_Luftwechsel_in_kuehler_Periode / DLL_Zone.Lueftungsvolumen)
                                .n_mech = Nullnummer(.n_mech_ZUL.Value * (t_nutz / 24))
                                .H_V_mech_v = Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34)
                            Case Else

                                ' Numbers outside 1 to 54 give an all-zero result.
                                .v_V_mech = Nullnummer(0)
                                .V_mech_b = Nullnummer(0)
                                .n_mech_ZUL = Nullnummer(0)
                                .n_mech = Nullnummer(0)
                                .n_nutz = Nullnummer(0)
                                .H_V_mech_v = Nullnummer(0)

                        End Select
                End Select
            Else
                .v_V_mech = Nullnummer(0)
                .V_mech_b = Nullnummer(0)
                .n_mech_ZUL = Nullnummer(0)
                .n_mech = Nullnummer(0)
                .n_nutz = Nullnummer(0)
                .H_V_mech_v = Nullnummer(0)
            End If
        End With

        '--------------------------------------------------------------------------------------------

        Select Case Nutzung

            Case VarNutzung.Nutz
                ' The result is stored in the zone slot for the usage case, which is the same slot
                ' the residential variant writes, so whichever variant ran last decides its
                ' content.
                DLL_Zone.Luftaufbereitung_Normal_Werte = Berechnung_H_V_mech_v_NWB

            Case VarNutzung.WE
                DLL_Zone.Luftaufbereitung_WE_Werte = Berechnung_H_V_mech_v_NWB
        End Select

    End Function

    ' 2.5.1.4.2 ------------------------------------------------------------------------------
    Public Function Berechnung_Formel_90(v_e As VarErgebnisse) As VarErgebnisse
        '(Formel 90 Teil 2 18599:2017-09)

        Berechnung_Formel_90 = v_e

    End Function

    ' 2.5.1.4.2 ------------------------------------------------------------------------------
    Public Function Berechnung_Formel_91(n_V_mech As Single, v_i As VarErgebnisse) As VarErgebnisse
        '(Formel 91 Teil 2 18599:2017-09)

        With Berechnung_Formel_91

            ' Each month blends the zone's outdoor temperature towards v_i by the factor n_V_mech.
            ' With 0 °C outdoors, v_i = 20 and n_V_mech = 0.6, the result is 0 + 0.6 * (20 - 0) =
            ' 12. A factor of 0 returns the outdoor temperature and a factor of 1 returns v_i.
            .Januar = Konstante.Klimazone.Aussentemperatur.Januar + n_V_mech * (v_i.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
            .Februar = Konstante.Klimazone.Aussentemperatur.Februar + n_V_mech * (v_i.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
            .Maerz = Konstante.Klimazone.Aussentemperatur.Maerz + n_V_mech * (v_i.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
            .April = Konstante.Klimazone.Aussentemperatur.April + n_V_mech * (v_i.April - Konstante.Klimazone.Aussentemperatur.April)
            .Mai = Konstante.Klimazone.Aussentemperatur.Mai + n_V_mech * (v_i.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
            .Juni = Konstante.Klimazone.Aussentemperatur.Juni + n_V_mech * (v_i.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
            .Juli = Konstante.Klimazone.Aussentemperatur.Juli + n_V_mech * (v_i.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
            .August = Konstante.Klimazone.Aussentemperatur.August + n_V_mech * (v_i.August - Konstante.Klimazone.Aussentemperatur.August)
            .September = Konstante.Klimazone.Aussentemperatur.September + n_V_mech * (v_i.September - Konstante.Klimazone.Aussentemperatur.September)
            .Oktober = Konstante.Klimazone.Aussentemperatur.Oktober + n_V_mech * (v_i.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
            .November = Konstante.Klimazone.Aussentemperatur.November + n_V_mech * (v_i.November - Konstante.Klimazone.Aussentemperatur.November)
            .Dezember = Konstante.Klimazone.Aussentemperatur.Dezember + n_V_mech * (v_i.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)

        End With

    End Function

End Class
