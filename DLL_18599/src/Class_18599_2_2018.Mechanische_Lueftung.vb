' Computes the monthly mechanical-ventilation results for the current zone (supply temperature
' v_V_mech, flow V_mech_b, air changes n_mech_ZUL, n_mech and n_nutz, and the transfer coefficient
' H_V_mech_v) for the Nutz or WE usage case. Berechnung_H_V_mech is the entry point: it sends the
' work to the residential or non-residential path according to DLL_Wohnbau, then zeroes H_V_mech_v
' in the months not flagged in DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung. Both paths read
' shared DLL_Zone state, start from zeroed fields and pick a branch by the ventilation system
' number. Each path writes its result back into DLL_Zone.Luftaufbereitung_Normal_Werte or
' Luftaufbereitung_WE_Werte before returning. The non-residential path also writes the supply flow
' into the usage profile and the derived Anlagennummer into DLL_Zone.Luftaufbereitung, so those
' fields are current only after it has run.
Imports DLL_Structure.Class_Structure
Imports System.Math
Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' DLL_Wohnbau False takes the non-residential calculation and True takes the residential one.
    ''' The month checks below then act on whichever result came back.
    ''' </summary>
    Public Function Berechnung_H_V_mech(ByVal Nutzung As VarNutzung) As VarH_V_mech
        If DLL_Wohnbau = False Then
            Berechnung_H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            Berechnung_H_V_mech = Berechnung_H_V_mech_WB(Nutzung)
        End If

        ' Each month whose Vorbemessung_Heizperiode_fuer_Lueftung flag is not True gets H_V_mech_v
        ' set to 0. The other fields (v_V_mech, n_mech and so on) keep their values. The zeroing
        ' runs after the sub-function has already written its result into DLL_Zone.
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Januar = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Februar = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Maerz = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.April = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Mai = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Juni = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Juli = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.August = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.September = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Oktober = 0.0!
        End If
        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.November = 0.0!
        End If

        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
        Else
            Berechnung_H_V_mech.H_V_mech_v.Dezember = 0.0!
        End If
    End Function


    ''' <summary>
    ''' Residential path: takes an air change n_V_mech_comp from the zone's usage profile, then
    ''' fills the result according to the dwelling ventilation number and system type.
    ''' </summary>
    Public Function Berechnung_H_V_mech_WB(ByVal Nutzung As VarNutzung) As VarH_V_mech
        Dim t_V_Tag, t_V_Jahr, n_V_mech_comp As Single

        t_V_Tag = 0.0
        t_V_Jahr = 0.0
        n_V_mech_comp = 0.0

        ' For a Nutzung value other than Nutz or WE, no case matches, so n_V_mech_comp stays 0 and
        ' nothing is stored into DLL_Zone at the end.
        Select Case Nutzung
            Case VarNutzung.Nutz
                t_V_Tag = Berechnung_Nutzungsdauer((DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von), (DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis))
                t_V_Jahr = (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung)
                ' For the actual building, Nutzungsbedingter_Mindestaußenluftwechsel = 1 selects
                ' the demand-controlled air change from the profile, and any other value selects
                ' the non-demand-controlled one. The reference building uses the zone's fixed
                ' Anlagenluftwechsel_Referenzgebaeude instead.
                If DLL_Referenzgebaeude = False Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        n_V_mech_comp = (DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt)
                    Else
                        n_V_mech_comp = (DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt)
                    End If
                Else
                    n_V_mech_comp = (DLL_Zone.Anlagenluftwechsel_Referenzgebaeude)

                End If
            Case VarNutzung.WE
                t_V_Tag = Berechnung_Nutzungsdauer((DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von), (DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis))
                ' The WE days are the complement of the normal operating days, e.g. 250 operating
                ' days give 365 − 250 = 115. The air change below is still read from
                ' Nutzungsprofil_Normal, as in the Nutz case.
                t_V_Jahr = 365 - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung)
                If DLL_Referenzgebaeude = False Then
                    If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                        n_V_mech_comp = (DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt)
                    Else
                        n_V_mech_comp = (DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt)
                    End If
                Else
                    n_V_mech_comp = (DLL_Zone.Anlagenluftwechsel_Referenzgebaeude)

                End If
        End Select

        ' Every field is first reset through Nullnummer(0.0!). Any branch below that leaves a
        ' field untouched, or a case where no branch matches, returns it at this zero value.
        With Berechnung_H_V_mech_WB
            .v_V_mech = (Nullnummer(0.0!))
            .V_mech_b = (Nullnummer(0.0!))
            .n_mech_ZUL = (Nullnummer(0.0!))
            .n_mech = (Nullnummer(0.0!))
            .n_nutz = (Nullnummer(0.0!))
            .H_V_mech_v = (Nullnummer(0.0!))
            ' During pre-sizing (DLL_Vorbemessung True) the whole result stays zero.
            If DLL_Vorbemessung = False Then
                ' Case 0 and Case Is > 0 are the only arms, so a negative Wohnungslueftung_Nr
                ' matches neither and falls through with the zeros set above.
                Select Case (DLL_Zone.Wohnungslueftung_Nr)
                    Case 0
                        .v_V_mech = (Nullnummer(0.0!))
                        .V_mech_b = (Nullnummer(0.0!))
                        .n_mech_ZUL = (Nullnummer(0.0!))
                        .n_mech = (Nullnummer(0.0!))
                        .n_nutz = (Nullnummer(0.0!))
                        .H_V_mech_v = (Nullnummer(0.0!))
                        'Fensterlueftung
                    Case Is > 0
                        Select Case (DLL_Zone.Wohnungslueftung.WLA_Anlagentyp)
                            Case 1, 2
                                ' Types 1 and 2: the supply temperature equals the monthly outdoor
                                ' temperature, because Formel_90 passes it through. n_mech is set
                                ' to 0, so H_V_mech_v is formed from a zero air change.
                                .v_V_mech = (Berechnung_Formel_90(Konstante.Klimazone.Aussentemperatur))
                                .n_mech = (Nullnummer(0.0!))
                                .H_V_mech_v = (Nullnummer(Durchschnitt(.n_mech) * DLL_Zone.Lueftungsvolumen * 0.34))
                                'Wohnungslueftungsanlage
                            Case Is > 2
                                ' Types above 2: the supply temperature comes from
                                ' Tabelle_7_Teil_6 for the system's n_exch_mth, and n_mech carries
                                ' n_V_mech_comp.
                                .v_V_mech = (Tabelle_7_Teil_6(DLL_Zone.Wohnungslueftung.n_exch_mth))
                                .n_mech = (Nullnummer(n_V_mech_comp))
                                ' H_V_mech_v is Durchschnitt(n_mech) × Lueftungsvolumen × 0.34.
                                ' For example, an average of 0.5 and a volume of 300 give 0.5 ×
                                ' 300 × 0.34 = 51.
                                .H_V_mech_v = (Nullnummer(Durchschnitt(.n_mech) * DLL_Zone.Lueftungsvolumen * 0.34))
                            ' A WLA_Anlagentyp of 0 or below lands here and yields an all-zero
                            ' result.
                            Case Else
                                .v_V_mech = (Nullnummer(0.0!))
                                .V_mech_b = (Nullnummer(0.0!))
                                .n_mech_ZUL = (Nullnummer(0.0!))
                                .n_mech = (Nullnummer(0.0!))
                                .n_nutz = (Nullnummer(0.0!))
                                .H_V_mech_v = (Nullnummer(0.0!))
                        End Select
                End Select
            Else
                .v_V_mech = (Nullnummer(0.0!))
                .V_mech_b = (Nullnummer(0.0!))
                .n_mech_ZUL = (Nullnummer(0.0!))
                .n_mech = (Nullnummer(0.0!))
                .n_nutz = (Nullnummer(0.0!))
                .H_V_mech_v = (Nullnummer(0.0!))
            End If

            ' The finished result is copied into the zone slot for its usage case. Later code that
            ' reads Luftaufbereitung_Normal_Werte or Luftaufbereitung_WE_Werte therefore depends
            ' on this function having run for that case.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    DLL_Zone.Luftaufbereitung_Normal_Werte = (Berechnung_H_V_mech_WB)
                Case VarNutzung.WE
                    DLL_Zone.Luftaufbereitung_WE_Werte = (Berechnung_H_V_mech_WB)
            End Select
        End With
    End Function

    ''' <summary>
    ''' Non-residential path: reads the operating hours, days, maximum cooling design temperature
    ''' and supply flow for the usage case. It then derives the system number and fills the monthly
    ''' result according to that number.
    ''' </summary>
    Public Function Berechnung_H_V_mech_v_NWB(ByVal Nutzung As VarNutzung) As VarH_V_mech
        Dim t_V_Tag, t_V_Jahr As Single
        ' T_V_min is the fixed offset subtracted from theta_V_su_max_Sommer to get the supply
        ' temperature in the Anlagennummer 1 to 46 branch.
        Dim T_V_min As Single = 8
        Dim theta_V_su_max_Sommer As Single
        Dim n_V_mech_ZUL As Single
        Dim eta_V_mech_x, theta_V_su_max_WE As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_V_Tag = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                t_V_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
                theta_V_su_max_Sommer = DLL_Zone.Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                ' The value returned here is used below as V_mech_b and is divided by
                ' Lueftungsvolumen to give n_mech_ZUL, so it acts as a volume flow rather than an
                ' air change rate. It is also written back into the profile's
                ' Luftvolumenstrom_Luftwechsel.
                n_V_mech_ZUL = Berechnung_n_ZUL_NWB(Nutzung)
                DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_Luftwechsel = n_V_mech_ZUL
            Case VarNutzung.WE
                t_V_Tag = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
                ' The WE days are the remainder of the year after the normal usage days, e.g. 250
                ' give 115.
                t_V_Jahr = 365 - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage)
                theta_V_su_max_Sommer = DLL_Zone.Nutzungsprofil_WE.Maximaltemperatur_Auslegung_Kuehlung
                n_V_mech_ZUL = Berechnung_n_ZUL_NWB(Nutzung)
                DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_Luftwechsel = n_V_mech_ZUL
        End Select
        eta_V_mech_x = (DLL_Zone.Luftaufbereitung.WRG_Groesse / 100)
        ' theta_V_su_max_WE holds the system-specific supply temperature and feeds only the
        ' Tabelle_3_Teil_3 branch for Anlagennummer 51 to 54.
        theta_V_su_max_WE = (DLL_Zone.Luftaufbereitung.Anlagenspezifische_Zulufttemperatur)
        ' Q_V_Brutto_Max is the larger of the July and September values of Q_c_max, taken with
        ' System.Math.Max. It sizes the flow only in the cooling-covering arm
        ' (RLT_Deckung_Kuehlleistung = 1).
        Dim Q_V_Brutto_Max = Max(DLL_Zone.Q_c_max.Juli, DLL_Zone.Q_c_max.September)

        ' All fields start at Nullnummer(0.0!), so arms that set nothing, such as system 48,
        ' return zeros.
        With Berechnung_H_V_mech_v_NWB
            .v_V_mech = (Nullnummer(0.0!))
            .V_mech_b = (Nullnummer(0.0!))
            .n_mech_ZUL = (Nullnummer(0.0!))
            .n_mech = (Nullnummer(0.0!))
            .n_nutz = (Nullnummer(0.0!))
            .H_V_mech_v = (Nullnummer(0.0!))
            If DLL_Vorbemessung = False Then
                ' As in the residential path, a negative Luftaufbereitung_Nr matches neither arm
                ' and keeps the zeros.
                Select Case (DLL_Zone.Luftaufbereitung_Nr)
                    Case 0
                        .v_V_mech = (Nullnummer(0.0!))
                        .V_mech_b = (Nullnummer(0.0!))
                        .n_mech_ZUL = (Nullnummer(0.0!))
                        .n_mech = (Nullnummer(0.0!))
                        .n_nutz = (Nullnummer(0.0!))
                        .H_V_mech_v = (Nullnummer(0.0!))
                        'Abluftanlage
                    Case Is > 0
                        ' A new Class_18599_3_2018 instance derives the system number from the
                        ' system type, humidity requirement, humidifier type, heat recovery type
                        ' and size, and the presence flags. The number is stored on
                        ' DLL_Zone.Luftaufbereitung before it selects the branch.
                        Dim Klasse_18599_3_2018 As New Class_18599_3_2018
                        DLL_Zone.Luftaufbereitung.Anlagennummer = Klasse_18599_3_2018.Anlagennummer(DLL_Zone.Luftaufbereitung.RLT_Anlagentyp, DLL_Zone.Luftaufbereitung.Feuchteanforderung, DLL_Zone.Luftaufbereitung.Befeuchter_Typ, DLL_Zone.Luftaufbereitung.WRG_Typ, DLL_Zone.Luftaufbereitung.WRG_Groesse, DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden, DLL_Zone.Luftaufbereitung.Befeuchter_vorhanden, DLL_Zone.Luftaufbereitung.Heizregister_vorhanden, DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden)
                        Select Case (DLL_Zone.Luftaufbereitung.Anlagennummer)
                            Case 1 To 46
                                ' Within systems 1 to 46, RLT_Deckung_Kuehlleistung 0 uses the
                                ' given supply flow and 1 sizes the flow from the cooling load.
                                ' Any other value matches neither arm and leaves the zeros.
                                Select Case DLL_Zone.Luftaufbereitung.RLT_Deckung_Kuehlleistung
                                    Case 0
                                        ' The supply temperature is the summer design maximum
                                        ' lowered by T_V_min, e.g. 26 − 8 = 18. For example, a
                                        ' flow of 600, a Lueftungsvolumen of 400 and 12 operating
                                        ' hours give n_mech_ZUL = 1.5, n_mech = 1.5 × 12/24 = 0.75
                                        ' and H_V_mech_v = 0.75 × 400 × 0.34 = 102. n_nutz stays 0
                                        ' in this arm.
                                        .v_V_mech = (Nullnummer(theta_V_su_max_Sommer - T_V_min))
                                        .V_mech_b = (Nullnummer(n_V_mech_ZUL))
                                        ' A Lueftungsvolumen of 0 makes this Single division
                                        ' return infinity or NaN instead of raising an error, and
                                        ' that value carries into n_mech and H_V_mech_v.
                                        .n_mech_ZUL = (Nullnummer(n_V_mech_ZUL / DLL_Zone.Lueftungsvolumen))
                                        .n_mech = (Nullnummer(.n_mech_ZUL.Value * (t_V_Tag / 24)))
                                        .H_V_mech_v = (Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34))
                                    Case 1
                                        .v_V_mech = (Nullnummer(theta_V_su_max_Sommer - T_V_min))
                                        ' The flow is sized each month from the larger cooling
                                        ' load and the difference between the design maximum and
                                        ' that month's supply temperature. Where a month holds
                                        ' theta_V_su_max_Sommer − T_V_min, the difference is 8, so
                                        ' Q_V_Brutto_Max = 2720 gives 2720 / (0.34 × 8) = 1000 for
                                        ' that month.
                                        .V_mech_b.Januar = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Januar)))
                                        .V_mech_b.Februar = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Februar)))
                                        .V_mech_b.Maerz = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Maerz)))
                                        .V_mech_b.April = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.April)))
                                        .V_mech_b.Mai = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Mai)))
                                        .V_mech_b.Juni = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Juni)))
                                        .V_mech_b.Juli = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Juli)))
                                        .V_mech_b.August = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.August)))
                                        .V_mech_b.September = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.September)))
                                        .V_mech_b.Oktober = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Oktober)))
                                        .V_mech_b.November = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.November)))
                                        .V_mech_b.Dezember = (Q_V_Brutto_Max / (0.34 * (theta_V_su_max_Sommer - .v_V_mech.Dezember)))
                                        ' The monthly air change comes from the sized flow, e.g.
                                        ' 1000 / 400 = 2.5.
                                        .n_mech_ZUL.Januar = (.V_mech_b.Januar / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Februar = (.V_mech_b.Februar / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Maerz = (.V_mech_b.Maerz / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.April = (.V_mech_b.April / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Mai = (.V_mech_b.Mai / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Juni = (.V_mech_b.Juni / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Juli = (.V_mech_b.Juli / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.August = (.V_mech_b.August / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.September = (.V_mech_b.September / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Oktober = (.V_mech_b.Oktober / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.November = (.V_mech_b.November / DLL_Zone.Lueftungsvolumen)
                                        .n_mech_ZUL.Dezember = (.V_mech_b.Dezember / DLL_Zone.Lueftungsvolumen)
                                        ' Each month is scaled by the share of the day in
                                        ' operation, e.g. 2.5 × 12/24 = 1.25. Unlike the other
                                        ' arms, this one copies the series into n_nutz below.
                                        .n_mech.Januar = (.n_mech_ZUL.Januar * (t_V_Tag / 24))
                                        .n_mech.Februar = (.n_mech_ZUL.Februar * (t_V_Tag / 24))
                                        .n_mech.Maerz = (.n_mech_ZUL.Maerz * (t_V_Tag / 24))
                                        .n_mech.April = (.n_mech_ZUL.April * (t_V_Tag / 24))
                                        .n_mech.Mai = (.n_mech_ZUL.Mai * (t_V_Tag / 24))
                                        .n_mech.Juni = (.n_mech_ZUL.Juni * (t_V_Tag / 24))
                                        .n_mech.Juli = (.n_mech_ZUL.Juli * (t_V_Tag / 24))
                                        .n_mech.August = (.n_mech_ZUL.August * (t_V_Tag / 24))
                                        .n_mech.September = (.n_mech_ZUL.September * (t_V_Tag / 24))
                                        .n_mech.Oktober = (.n_mech_ZUL.Oktober * (t_V_Tag / 24))
                                        .n_mech.November = (.n_mech_ZUL.November * (t_V_Tag / 24))
                                        .n_mech.Dezember = (.n_mech_ZUL.Dezember * (t_V_Tag / 24))
                                        .n_nutz = (.n_mech)
                                        ' H_V_mech_v is formed per month, e.g. 1.25 × 400 × 0.34 =
                                        ' 170.
                                        .H_V_mech_v.Januar = (.n_mech.Januar * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Februar = (.n_mech.Februar * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Maerz = (.n_mech.Maerz * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.April = (.n_mech.April * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Mai = (.n_mech.Mai * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Juni = (.n_mech.Juni * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Juli = (.n_mech.Juli * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.August = (.n_mech.August * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.September = (.n_mech.September * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Oktober = (.n_mech.Oktober * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.November = (.n_mech.November * DLL_Zone.Lueftungsvolumen * 0.34)
                                        .H_V_mech_v.Dezember = (.n_mech.Dezember * DLL_Zone.Lueftungsvolumen * 0.34)
                                End Select
                            Case 47
                                ' System 47: the supply temperature follows the outdoor
                                ' temperature and V_mech_b records the supply flow. Because
                                ' n_mech_ZUL is fixed at 0, n_mech and H_V_mech_v come out as 0.
                                .v_V_mech = (Berechnung_Formel_90(Konstante.Klimazone.Aussentemperatur))
                                .V_mech_b = (Nullnummer(n_V_mech_ZUL))
                                .n_mech_ZUL = (Nullnummer(0.0!))
                                .n_mech = (Nullnummer(.n_mech_ZUL.Value * (t_V_Tag / 24)))
                                .H_V_mech_v = (Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34))
                            ' System 48 has an empty arm and returns the zeroed fields.
                            Case 48
                            Case 49
                                ' System 49: the supply temperature comes from Tabelle_4_Teil_3
                                ' for the daily operating hours, with a second argument of 0.
                                ' Flow, air change and H_V_mech_v follow the same chain as the 1
                                ' to 46 arm with RLT_Deckung_Kuehlleistung = 0.
                                .v_V_mech = (Tabelle_4_Teil_3(t_V_Tag, 0.0!))
                                .V_mech_b = (Nullnummer(n_V_mech_ZUL))
                                .n_mech_ZUL = (Nullnummer(n_V_mech_ZUL / DLL_Zone.Lueftungsvolumen))
                                .n_mech = (Nullnummer(.n_mech_ZUL.Value * (t_V_Tag / 24)))
                                .H_V_mech_v = (Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34))
                            Case 50
                                ' System 50: WRG_Groesse is passed to the table only when heat
                                ' recovery is flagged as present. Otherwise 0 is passed, as for
                                ' system 49.
                                If (DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden = True) Then
                                    .v_V_mech = (Tabelle_4_Teil_3(t_V_Tag, DLL_Zone.Luftaufbereitung.WRG_Groesse))
                                Else
                                    .v_V_mech = (Tabelle_4_Teil_3(t_V_Tag, 0.0!))
                                End If
                                .V_mech_b = (Nullnummer(n_V_mech_ZUL))
                                .n_mech_ZUL = (Nullnummer(n_V_mech_ZUL / DLL_Zone.Lueftungsvolumen))
                                .n_mech = (Nullnummer(.n_mech_ZUL.Value * (t_V_Tag / 24)))
                                .H_V_mech_v = (Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34))
                            Case 51 To 54
                                ' Systems 51 to 54: the supply temperature comes from
                                ' Tabelle_3_Teil_3 with the system-specific supply temperature,
                                ' and the rest follows system 49.
                                .v_V_mech = (Tabelle_3_Teil_3(t_V_Tag, theta_V_su_max_WE))
                                .V_mech_b = (Nullnummer(n_V_mech_ZUL))
                                .n_mech_ZUL = (Nullnummer(n_V_mech_ZUL / DLL_Zone.Lueftungsvolumen))
                                .n_mech = (Nullnummer(.n_mech_ZUL.Value * (t_V_Tag / 24)))
                                .H_V_mech_v = (Nullnummer(.n_mech.Value * DLL_Zone.Lueftungsvolumen * 0.34))
                            ' Any other system number, including numbers above 54, yields an
                            ' all-zero result.
                            Case Else
                                .v_V_mech = (Nullnummer(0.0!))
                                .V_mech_b = (Nullnummer(0.0!))
                                .n_mech_ZUL = (Nullnummer(0.0!))
                                .n_mech = (Nullnummer(0.0!))
                                .n_nutz = (Nullnummer(0.0!))
                                .H_V_mech_v = (Nullnummer(0.0!))
                        End Select
                End Select
            Else
                .v_V_mech = (Nullnummer(0.0!))
                .V_mech_b = (Nullnummer(0.0!))
                .n_mech_ZUL = (Nullnummer(0.0!))
                .n_mech = (Nullnummer(0.0!))
                .n_nutz = (Nullnummer(0.0!))
                .H_V_mech_v = (Nullnummer(0.0!))
            End If

            ' The result is stored in the zone slot for its usage case, as in the residential
            ' path. An unmatched Nutzung value stores nothing.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    DLL_Zone.Luftaufbereitung_Normal_Werte = (Berechnung_H_V_mech_v_NWB)
                Case VarNutzung.WE
                    DLL_Zone.Luftaufbereitung_WE_Werte = (Berechnung_H_V_mech_v_NWB)
            End Select
        End With
    End Function


    ''' <summary>
    ''' Returns the monthly series it is given unchanged. Where it is called here, the supply
    ''' temperature v_V_mech becomes the outdoor temperature.
    ''' </summary>
    Function Berechnung_Formel_90(v_e As VarErgebnisse) As VarErgebnisse
        Return v_e
    End Function

    ''' <summary>
    ''' For each month, moves from the climate zone's outdoor temperature toward v_i by the factor
    ''' n_V_mech: outdoor + n × (v_i − outdoor). n = 0 returns the outdoor temperature and n = 1
    ''' returns v_i; e.g. outdoor 0, v_i 20 and n 0.6 give 12. Factors outside 0 to 1 extrapolate.
    ''' </summary>
    Function Berechnung_Formel_91(n_V_mech As Single, v_i As VarErgebnisse) As VarErgebnisse
        With Berechnung_Formel_91
            .Januar = (Konstante.Klimazone.Aussentemperatur.Januar + (n_V_mech * (v_i.Januar - Konstante.Klimazone.Aussentemperatur.Januar)))
            .Februar = (Konstante.Klimazone.Aussentemperatur.Februar + (n_V_mech * (v_i.Februar - Konstante.Klimazone.Aussentemperatur.Februar)))
            .Maerz = (Konstante.Klimazone.Aussentemperatur.Maerz + (n_V_mech * (v_i.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)))
            .April = (Konstante.Klimazone.Aussentemperatur.April + (n_V_mech * (v_i.April - Konstante.Klimazone.Aussentemperatur.April)))
            .Mai = (Konstante.Klimazone.Aussentemperatur.Mai + (n_V_mech * (v_i.Mai - Konstante.Klimazone.Aussentemperatur.Mai)))
            .Juni = (Konstante.Klimazone.Aussentemperatur.Juni + (n_V_mech * (v_i.Juni - Konstante.Klimazone.Aussentemperatur.Juni)))
            .Juli = (Konstante.Klimazone.Aussentemperatur.Juli + (n_V_mech * (v_i.Juli - Konstante.Klimazone.Aussentemperatur.Juli)))
            .August = (Konstante.Klimazone.Aussentemperatur.August + (n_V_mech * (v_i.August - Konstante.Klimazone.Aussentemperatur.August)))
            .September = (Konstante.Klimazone.Aussentemperatur.September + (n_V_mech * (v_i.September - Konstante.Klimazone.Aussentemperatur.September)))
            .Oktober = (Konstante.Klimazone.Aussentemperatur.Oktober + (n_V_mech * (v_i.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)))
            .November = (Konstante.Klimazone.Aussentemperatur.November + (n_V_mech * (v_i.November - Konstante.Klimazone.Aussentemperatur.November)))
            .Dezember = (Konstante.Klimazone.Aussentemperatur.Dezember + (n_V_mech * (v_i.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)))
        End With
    End Function


End Class
