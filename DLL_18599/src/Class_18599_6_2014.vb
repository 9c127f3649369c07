' Computes monthly auxiliary energy for a residential ventilation system in one zone, separately
' for the normal usage profile and the WE usage profile. The caller fills Konstante and DLL_Zone,
' then calls Berechnung once per usage. Berechnung hands control to Anlagenberechnung, which picks
' a routine by system type; that routine writes monthly records into DLL_Zone_Ergebnisse.
' Berechnung then overwrites the result set with zeros when no system is selected. Types 1 and 4
' sum fan energy (and, for type 4, pre-heater energy) into a final-energy record, then derive a
' calorific-value-converted copy and a primary-energy record from it, using the shared month
' helpers at the end of the class.
Option Strict Off
''' <summary>
''' All state is held in public fields, so results from one Berechnung call stay in
''' DLL_Zone_Ergebnisse until a later call overwrites them. The Normal and WE calls write to
''' separate _Normal and _WE members, so the two usages can run in either order.
''' </summary>
Public Class Class_18599_6_2014
    'Konstanten und Nutzungsdaten
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    'Standard Zonendaten Wohnungslüftungsanlage
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    'Standard Ergebnisvariable Wohnungslüftungsanlage
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarWohnungslueftungErgebnisse
    'Parameter aus V_i Subroutinen
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False
    Public DLL_v_i_Erzeuger_Normal As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_WE As DLL_Structure.Class_Structure.VarErgebnisse

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Nutz and Normal share the value 1, and WE and Wohneinheiten share the value 2. Because of
    ''' this, a Case VarNutzung.Nutz branch also matches a value passed as Normal, and the same
    ''' holds for WE and Wohneinheiten.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
        Wohneinheiten = WE
    End Enum

    ''' <summary>
    ''' Entry point for one usage. The order of steps matters. The type-specific calculation runs
    ''' first, and the zeroing below runs afterwards, so a missing or switched-off system always
    ''' ends with zero results, whatever the type routine wrote.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)

        ' Anlagenberechnung catches its own exceptions, so a failure inside a type routine does
        ' not stop the zeroing step that follows.
        Call Anlagenberechnung(Nutzung)

        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' For the Normal usage, the results are cleared only when no ventilation
                    ' system number is set (Wohnungslueftung_Nr = 0). The intermediate records
                    ' Q_Vent_aux, Q_pre_h_aux and Q_Reg_aux are not in this list, so they keep
                    ' whatever the type routine wrote.
                    If .Wohnungslueftung_Nr = 0 Then
                        DLL_Zone_Ergebnisse.q_h_b_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_ce_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_ce_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_d_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_d_l_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_d_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_s_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_s_l_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_s_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_g_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_g_l_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_g_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_outg_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal = Nullnummer(0)
                    End If
                Case VarNutzung.WE
                    ' For the WE usage, either condition clears the results: the WE switch being
                    ' off, or no system number being set. The WE side therefore has one more way
                    ' to end at zero than the Normal side.
                    If .Wohnungslueftung_WE_eingeschaltet = False Or .Wohnungslueftung_Nr = 0 Then
                        DLL_Zone_Ergebnisse.q_h_b_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_ce_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_ce_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_d_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_d_l_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_d_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_s_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_s_l_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_s_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_g_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_g_l_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_g_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_outg_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_WE = Nullnummer(0)
                    End If
            End Select
        End With

    End Sub


    ''' <summary>
    ''' Dispatches on WLA_Anlagentyp to one of twelve type routines. Any value outside 1 to 12
    ''' matches no case, so nothing is written and earlier values in DLL_Zone_Ergebnisse remain.
    ''' </summary>
    Public Sub Anlagenberechnung(ByVal Nutzung As VarNutzung)
        Try
            Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                Case 1
                    Call Berechnung_Wohnungslueftung_1(Nutzung)
                Case 2
                    Call Berechnung_Wohnungslueftung_2(Nutzung)
                Case 3
                    Call Berechnung_Wohnungslueftung_3(Nutzung)
                Case 4
                    Call Berechnung_Wohnungslueftung_4(Nutzung)
                Case 5
                    Call Berechnung_Wohnungslueftung_5(Nutzung)
                Case 6
                    Call Berechnung_Wohnungslueftung_6(Nutzung)
                Case 7
                    Call Berechnung_Wohnungslueftung_7(Nutzung)
                Case 8
                    Call Berechnung_Wohnungslueftung_8(Nutzung)
                Case 9
                    Call Berechnung_Wohnungslueftung_9(Nutzung)
                Case 10
                    Call Berechnung_Wohnungslueftung_10(Nutzung)
                Case 11
                    Call Berechnung_Wohnungslueftung_11(Nutzung)
                Case 12
                    Call Berechnung_Wohnungslueftung_12(Nutzung)
            End Select


        Catch Err As Exception
            ' Shows the exception message together with its stack trace in a message box and does
            ' not rethrow. The caller carries on as if the call had succeeded.
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 1 routine. It first picks the run hours, operating days, air-change factor and monthly
    ''' mechanical-ventilation days for the requested usage. For the Normal usage it then computes a
    ''' monthly supply-air factor, the fan auxiliary energy, the summed final energy, a copy divided
    ''' by fHS/HI and a primary-energy record, all into the _Normal results.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_1(ByVal Nutzung As VarNutzung)

        ' t_WLA holds daily run hours, f_Vent holds the air-change rate, and d_rv_mech holds
        ' monthly day counts copied from the zone.
        Dim t_WLA As Single
        Dim d_Jahr As Single
        Dim f_Vent As Single
        Dim f_ZUL As DLL_Structure.Class_Structure.VarErgebnisse
        Dim d_rv_mech As DLL_Structure.Class_Structure.VarErgebnisse

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The run time comes from the profile's daily start and end times. For example, 6
                ' to 22 gives 16 hours, and 22 to 6 gives 8 hours across midnight.
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                ' A value of 1 selects the demand-controlled air-change rate from the profile. Any
                ' other value, including 0, selects the non-demand-controlled rate.
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    f_Vent = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    f_Vent = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_Normal
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The WE days are the days left over from the Normal profile, not a value read
                ' from the WE profile. For example, 250 Normal operating days give 365 - 250 = 115
                ' WE days.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    f_Vent = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    f_Vent = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                ' The WE branch takes its monthly day counts from d_rv_mech_WE, so each usage
                ' scales with its own days per month.
                d_rv_mech = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone
                ' These three values are fixed, so the factor (1 + kappa_Abrecheneinrichtung +
                ' kappa_Weitere_Abrecheneinrichtung) * kappa_Luft in the fan formula works out to
                ' exactly 1.
                Dim kappa_Luft As Single = 1
                Dim kappa_Abrecheneinrichtung As Single = 0
                Dim kappa_Weitere_Abrecheneinrichtung As Single = 0
                Dim fux_WRG_Vent As Single = 0
                ' The fan type sets the base specific fan factor: type 1 gives 0.2, type 2 gives
                ' 0.1, and any other value leaves it at 0. A value of 0 makes the fan energy, and
                ' with no other term the whole result, zero.
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1
                        fux_WRG_Vent = 0.2
                    Case 2
                        fux_WRG_Vent = 0.1
                End Select
                ' Baujahr 1 adds 0.1 to the base factor, so fan type 1 becomes 0.3. Baujahr 2 or
                ' any other value leaves the base factor unchanged.
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1
                        fux_WRG_Vent = fux_WRG_Vent + 0.1
                    Case 2
                End Select


                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Ermittlung Zuluftfaktor für Nutzzone
                        f_ZUL.Januar = (f_Vent * t_WLA * d_rv_mech.Januar) / (24 * Konstante.Anzahl_Tage.Januar)
                        f_ZUL.Februar = (f_Vent * t_WLA * d_rv_mech.Februar) / (24 * Konstante.Anzahl_Tage.Februar)
                        f_ZUL.Maerz = (f_Vent * t_WLA * d_rv_mech.Maerz) / (24 * Konstante.Anzahl_Tage.Maerz)
                        f_ZUL.April = (f_Vent * t_WLA * d_rv_mech.April) / (24 * Konstante.Anzahl_Tage.April)
                        f_ZUL.Mai = (f_Vent * t_WLA * d_rv_mech.Mai) / (24 * Konstante.Anzahl_Tage.Mai)
                        f_ZUL.Juni = (f_Vent * t_WLA * d_rv_mech.Juni) / (24 * Konstante.Anzahl_Tage.Juni)
                        f_ZUL.Juli = (f_Vent * t_WLA * d_rv_mech.Juli) / (24 * Konstante.Anzahl_Tage.Juli)
                        f_ZUL.August = (f_Vent * t_WLA * d_rv_mech.August) / (24 * Konstante.Anzahl_Tage.August)
                        f_ZUL.September = (f_Vent * t_WLA * d_rv_mech.September) / (24 * Konstante.Anzahl_Tage.September)
                        f_ZUL.Oktober = (f_Vent * t_WLA * d_rv_mech.Oktober) / (24 * Konstante.Anzahl_Tage.Oktober)
                        f_ZUL.November = (f_Vent * t_WLA * d_rv_mech.November) / (24 * Konstante.Anzahl_Tage.November)
                        f_ZUL.Dezember = (f_Vent * t_WLA * d_rv_mech.Dezember) / (24 * Konstante.Anzahl_Tage.Dezember)

                        'Ermittlung der Hilfsenergie der Ventilatoren
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Januar * .Lueftungsvolumen * (t_WLA * d_rv_mech.Januar) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Februar * .Lueftungsvolumen * (t_WLA * d_rv_mech.Februar) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Maerz * .Lueftungsvolumen * (t_WLA * d_rv_mech.Maerz) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.April * .Lueftungsvolumen * (t_WLA * d_rv_mech.April) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Mai * .Lueftungsvolumen * (t_WLA * d_rv_mech.Mai) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Juni * .Lueftungsvolumen * (t_WLA * d_rv_mech.Juni) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Juli * .Lueftungsvolumen * (t_WLA * d_rv_mech.Juli) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.August * .Lueftungsvolumen * (t_WLA * d_rv_mech.August) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.September * .Lueftungsvolumen * (t_WLA * d_rv_mech.September) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Oktober * .Lueftungsvolumen * (t_WLA * d_rv_mech.Oktober) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.November * .Lueftungsvolumen * (t_WLA * d_rv_mech.November) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Dezember * .Lueftungsvolumen * (t_WLA * d_rv_mech.Dezember) * kappa_Luft
                        ' The annual value is taken from the twelve months through Jahressumme. It
                        ' must be computed after all months are set.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)

                        ' Type 1 has no pre-heater or regulation term. Both records are set to
                        ' zero so that the sum below consists of the fan energy alone.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)


                        ' Adds fan, regulation and pre-heater energy month by month. The three
                        ' source records must all be complete before this point.
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Januar + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Februar + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Maerz + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.April + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Mai + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Juni + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Juli + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.August + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.September + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Oktober + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.November + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Dezember + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal)


                        ' Both factors come from entry 10 of the primary-energy factor table in
                        ' Konstante. The same entry is used for the conversion and for the
                        ' primary-energy step.
                        Dim H_S As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim f_ern As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' Berechnung_Heizwert divides each month by H_S and rebuilds the annual
                        ' value from the divided months. With H_S 1.1, a month of 33.48 becomes
                        ' about 30.44.
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, H_S)
                        ' Multiplying the summed energy by f_ern / H_S gives the same result as
                        ' multiplying the converted value by f_ern. With f_ern 2 and H_S 1.1,
                        ' 33.48 becomes about 60.87. An H_S of zero gives Infinity or NaN.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (f_ern / H_S)
                        ' The annual primary energy is rebuilt from the twelve months rather than
                        ' scaled from the summed annual value.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)

                    Case VarNutzung.WE

                End Select

            End With
        Catch Err As Exception
            ' As in the dispatcher, the error appears only as a message box, and any months
            ' already written stay in the results.
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 2 routine. It derives the daily run hours and annual days for the chosen usage in the
    ''' same way as the type 1 routine.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_2(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' For WE, the annual days are 365 minus the Normal profile's operating days, as in
                ' the other types.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 3 routine. It selects the profile and derives t_WLA and d_Jahr exactly as type 2 does.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_3(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The WE day count here depends on the Normal profile, so a change to the Normal
                ' operating days also shifts the WE value.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 4 routine. It follows the type 1 calculation but uses higher fan factors and adds a
    ''' pre-heater term to the Normal results, so its final energy is fan plus pre-heater energy.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_4(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single
        Dim f_Vent As Single
        Dim f_ZUL As DLL_Structure.Class_Structure.VarErgebnisse
        Dim d_rv_mech As DLL_Structure.Class_Structure.VarErgebnisse

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                ' The same air-change selection as in type 1: a value of 1 gives the
                ' demand-controlled rate, and any other value gives the non-demand-controlled
                ' rate.
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    f_Vent = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    f_Vent = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_Normal
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' For example, 220 Normal operating days leave 365 - 220 = 145 WE days.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    f_Vent = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    f_Vent = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone
                Dim kappa_Luft As Single = 1
                Dim kappa_Abrecheneinrichtung As Single = 0
                Dim kappa_Weitere_Abrecheneinrichtung As Single = 0
                Dim fux_WRG_Vent As Single = 0
                ' The base factor is 0.55 for fan type 1 and 0.4 for fan type 2. Other values
                ' leave it at 0.
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1
                        fux_WRG_Vent = 0.55
                    Case 2
                        fux_WRG_Vent = 0.4
                End Select
                ' Baujahr 1 adds 0.1, so fan type 1 rises to 0.65 and fan type 2 to 0.5.
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1
                        fux_WRG_Vent = fux_WRG_Vent + 0.1
                    Case 2
                End Select


                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Ermittlung Zuluftfaktor für Nutzzone
                        f_ZUL.Januar = (f_Vent * t_WLA * d_rv_mech.Januar) / (24 * Konstante.Anzahl_Tage.Januar)
                        f_ZUL.Februar = (f_Vent * t_WLA * d_rv_mech.Februar) / (24 * Konstante.Anzahl_Tage.Februar)
                        f_ZUL.Maerz = (f_Vent * t_WLA * d_rv_mech.Maerz) / (24 * Konstante.Anzahl_Tage.Maerz)
                        f_ZUL.April = (f_Vent * t_WLA * d_rv_mech.April) / (24 * Konstante.Anzahl_Tage.April)
                        f_ZUL.Mai = (f_Vent * t_WLA * d_rv_mech.Mai) / (24 * Konstante.Anzahl_Tage.Mai)
                        f_ZUL.Juni = (f_Vent * t_WLA * d_rv_mech.Juni) / (24 * Konstante.Anzahl_Tage.Juni)
                        f_ZUL.Juli = (f_Vent * t_WLA * d_rv_mech.Juli) / (24 * Konstante.Anzahl_Tage.Juli)
                        f_ZUL.August = (f_Vent * t_WLA * d_rv_mech.August) / (24 * Konstante.Anzahl_Tage.August)
                        f_ZUL.September = (f_Vent * t_WLA * d_rv_mech.September) / (24 * Konstante.Anzahl_Tage.September)
                        f_ZUL.Oktober = (f_Vent * t_WLA * d_rv_mech.Oktober) / (24 * Konstante.Anzahl_Tage.Oktober)
                        f_ZUL.November = (f_Vent * t_WLA * d_rv_mech.November) / (24 * Konstante.Anzahl_Tage.November)
                        f_ZUL.Dezember = (f_Vent * t_WLA * d_rv_mech.Dezember) / (24 * Konstante.Anzahl_Tage.Dezember)

                        'Ermittlung der Hilfsenergie der Ventilatoren
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Januar * .Lueftungsvolumen * (t_WLA * d_rv_mech.Januar) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Februar * .Lueftungsvolumen * (t_WLA * d_rv_mech.Februar) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Maerz * .Lueftungsvolumen * (t_WLA * d_rv_mech.Maerz) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.April * .Lueftungsvolumen * (t_WLA * d_rv_mech.April) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Mai * .Lueftungsvolumen * (t_WLA * d_rv_mech.Mai) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Juni * .Lueftungsvolumen * (t_WLA * d_rv_mech.Juni) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Juli * .Lueftungsvolumen * (t_WLA * d_rv_mech.Juli) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.August * .Lueftungsvolumen * (t_WLA * d_rv_mech.August) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.September * .Lueftungsvolumen * (t_WLA * d_rv_mech.September) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Oktober * .Lueftungsvolumen * (t_WLA * d_rv_mech.Oktober) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.November * .Lueftungsvolumen * (t_WLA * d_rv_mech.November) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + kappa_Abrecheneinrichtung + kappa_Weitere_Abrecheneinrichtung) * fux_WRG_Vent * f_ZUL.Dezember * .Lueftungsvolumen * (t_WLA * d_rv_mech.Dezember) * kappa_Luft
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)

                        ' Pre-heater energy is 0.001 * f_ZUL * Lueftungsvolumen * a fixed monthly
                        ' value * 0.34. For example, f_ZUL 0.5 and volume 300 in January give
                        ' 0.001 * 0.5 * 300 * 884.5 * 0.34, which is about 45.11.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar = 0.001 * f_ZUL.Januar * .Lueftungsvolumen * 884.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar = 0.001 * f_ZUL.Februar * .Lueftungsvolumen * 535.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz = 0.001 * f_ZUL.Maerz * .Lueftungsvolumen * 241.4 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April = 0.001 * f_ZUL.April * .Lueftungsvolumen * 27.5 * 0.34
                        ' The monthly multiplier is 0 from May through September, so those months
                        ' carry no pre-heater energy whatever the airflow.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai = 0.001 * f_ZUL.Mai * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni = 0.001 * f_ZUL.Juni * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli = 0.001 * f_ZUL.Juli * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August = 0.001 * f_ZUL.August * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September = 0.001 * f_ZUL.September * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober = 0.001 * f_ZUL.Oktober * .Lueftungsvolumen * 5.7 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November = 0.001 * f_ZUL.November * .Lueftungsvolumen * 233.2 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember = 0.001 * f_ZUL.Dezember * .Lueftungsvolumen * 873.6 * 0.34
                        ' This annual value feeds directly into the summed final energy below, so
                        ' it must be set before that sum is built.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal)

                        ' There is no regulation term for this type, so its monthly contribution
                        ' to the sum is zero.
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)


                        ' Here the sum includes the pre-heater term. A January with 72.54 fan
                        ' energy and 45.11 pre-heater energy totals 117.65.
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Januar + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Februar + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Maerz + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.April + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Mai + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Juni + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Juli + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.August + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.September + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Oktober + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.November + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember + DLL_Zone_Ergebnisse.Q_Reg_aux_Normal.Dezember + DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember
                        ' Annual total of the combined fan and pre-heater energy.
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal)


                        ' Reads the same table entry as type 1, so both types convert with
                        ' identical factors.
                        Dim H_S As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim f_ern As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' The converted record is computed from the combined final energy,
                        ' including the pre-heater part.
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, H_S)
                        ' The primary energy follows the summed energy month by month. With H_S 1
                        ' it is simply the sum times f_ern.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (f_ern / H_S)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)

                    Case VarNutzung.WE

                End Select

            End With
        Catch Err As Exception
            ' Any exception raised while filling the type 4 records is reported here, and the
            ' routine returns normally.
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 5 routine. It derives the run hours and annual days for the chosen usage in the same
    ''' way as the type 2 routine.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_5(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The WE annual days are again the complement of the Normal profile's days within
                ' 365.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 6 routine. It performs the same usage-dependent run-time and day-count setup as type 2.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_6(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' With 300 Normal days, this line yields 65 WE days.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 7 routine. It uses the same run-time and day-count setup as the other types.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_7(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The WE days are computed from the Normal profile, not the WE profile.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 8 routine. It uses the same run-time and day-count setup as the other types.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_8(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                ' Run hours for WE come from the WE profile's own start and end times.
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 9 routine. It uses the same run-time and day-count setup as the other types.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_9(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                ' A WE window from 8 to 8 gives a run time of 0 hours through
                ' Berechnung_Nutzungsdauer.
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 10 routine. It uses the same run-time and day-count setup as the other types.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_10(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                ' A WE window from 20 to 4 crosses midnight and gives 24 - 20 + 4 = 8 hours.
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 11 routine. It uses the same run-time and day-count setup as the other types.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_11(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                ' Run hours for WE come from the WE profile times, while the WE days come from the
                ' Normal profile's days.
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 12 routine. It uses the same run-time and day-count setup as the other types.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_12(ByVal Nutzung As VarNutzung)

        Dim t_WLA As Single
        Dim d_Jahr As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                d_Jahr = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                t_WLA = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' For example, 365 Normal days give 0 WE days.
                d_Jahr = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select
        Try
            With DLL_Zone

            End With
        Catch Err As Exception
            MsgBox(Err.Message & "-" & Err.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a monthly record with all twelve months and the annual field set to the same value.
    ''' Because Jahr is not the sum of the months, only an argument of 0 gives a consistent record;
    ''' Nullnummer(5) would have Jahr 5 rather than 60.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Werte As DLL_Structure.Class_Structure.VarErgebnisse
        Werte.Januar = Wert
        Werte.Februar = Wert
        Werte.Maerz = Wert
        Werte.April = Wert
        Werte.Mai = Wert
        Werte.Juni = Wert
        Werte.Juli = Wert
        Werte.August = Wert
        Werte.September = Wert
        Werte.Oktober = Wert
        Werte.November = Wert
        Werte.Dezember = Wert
        Werte.Jahr = Wert
        Return Werte
    End Function

    ''' <summary>
    ''' Adds the twelve monthly values and ignores the record's own Jahr field, so a stale annual
    ''' value never counts twice. The sum is a Single.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Divides each month by Faktor, then sets Jahr from the divided months through Jahressumme
    ''' rather than dividing the input's Jahr. For example, months of 11 each with Faktor 1.1 give
    ''' months of 10 and a Jahr of 120. A Faktor of 0 produces Infinity or NaN.
    ''' </summary>
    Public Function Berechnung_Heizwert(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Werte As DLL_Structure.Class_Structure.VarErgebnisse
        Werte.Januar = Wert.Januar / Faktor
        Werte.Februar = Wert.Februar / Faktor
        Werte.Maerz = Wert.Maerz / Faktor
        Werte.April = Wert.April / Faktor
        Werte.Mai = Wert.Mai / Faktor
        Werte.Juni = Wert.Juni / Faktor
        Werte.Juli = Wert.Juli / Faktor
        Werte.August = Wert.August / Faktor
        Werte.September = Wert.September / Faktor
        Werte.Oktober = Wert.Oktober / Faktor
        Werte.November = Wert.November / Faktor
        Werte.Dezember = Wert.Dezember / Faktor
        Werte.Jahr = Jahressumme(Werte)
        Return Werte
    End Function
    ''' <summary>
    ''' Funktion zur Berechung der Differenz zweier Uhrzeiten
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single
        ' Dauer starts at 0 and keeps that value when none of the three conditions below applies.
        Dim Dauer As Single

        ' Equal start and end times count as no operation, not as a full day. For example, 7 to 7
        ' gives 0.
        If Anfang = Ende Then
            Dauer = 0
        End If
        ' Handles a same-day window. For example, 6 to 22 gives 16. An end time above 24 fails
        ' this test, and the result stays 0.
        If Ende > Anfang And Ende <= 24 Then
            Dauer = Ende - Anfang
        End If
        ' Handles a window that crosses midnight by adding the hours before 24 and the hours after
        ' 0. For example, 22 to 6 gives 24 - 22 + 6 = 8.
        If Anfang > Ende Then
            Dauer = 24 - Anfang + Ende
        End If


        ' Returns the duration in the same units as the inputs, which are hours on a 0 to 24
        ' scale.
        Return Dauer
    End Function
End Class
