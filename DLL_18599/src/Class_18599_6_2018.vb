''' <summary>
''' Computes the monthly auxiliary energy of a residential ventilation system for one zone and
''' writes it into DLL_Zone_Ergebnisse. Konstante, DLL_Zone and DLL_Zone_Ergebnisse must be assigned
''' before Berechnung is called. Results are written field by field, so values from an earlier run
''' remain wherever a path does not overwrite them.
''' </summary>
Public Class Class_18599_6_2018
    ''' <summary>
    ''' Supplies the month lengths in Anzahl_Tage and the factor table read through
    ''' Primaerenergiefaktor(10). Every month length is used as a divisor.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Input zone. The system type, usage profiles, d_rv_mech per month and Lueftungsvolumen are
    ''' all read from here.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Output target for every calculation. The routines assign single month fields or whole result
    ''' sets here, and any field a run does not assign keeps the value it held before.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarWohnungslueftungErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False

    Public DLL_v_i_Erzeuger_Normal As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_WE As DLL_Structure.Class_Structure.VarErgebnisse



    Sub Clear()

    End Sub

    ''' <summary>
    ''' Selects the usage period. Nutz reads Nutzungsprofil_Normal. WE reads Nutzungsprofil_WE, with
    ''' the days left over from 365 after the normal operating days. A value outside 1 and 2 matches
    ''' no Case in any Select here, so nothing is computed.
    ''' </summary>
    Enum VarNutzung As Long
        Nutz = 1
        ''' <summary>
        ''' Normal is an alias with the same value 1 as Nutz. A caller passing VarNutzung.Normal
        ''' lands in every Case VarNutzung.Nutz branch, and no branch exists for Normal on its own.
        ''' </summary>
        Normal = Nutz
        ''' <summary>
        ''' Value 2 selects the Nutzungsprofil_WE inputs in the type routines and the _WE fields in
        ''' Berechnung's zero-out.
        ''' </summary>
        WE = 2
    End Enum


    ''' <summary>
    ''' Entry point for one usage period. It runs the system-type calculation, then the class
    ''' assignment, and then overwrites the listed results with zeros when the zone has no
    ''' ventilation system.
    ''' </summary>
    Sub Berechnung(Nutzung As VarNutzung)

        'Anlagenberechnung
        Anlagenberechnung(Nutzung)
        'Zuordnung zu den LüAnlenklassen
        Berechnung_EE_Klassen(Nutzung)

        ' The zero-out must stay after Anlagenberechnung. The type routine is chosen by
        ' WLA_Anlagentyp alone and runs even when Wohnungslueftung_Nr is 0, so only resetting
        ' afterwards leaves zeros. Q_Vent_aux, Q_pre_h_aux and Q_Reg_aux are not in the lists
        ' below and keep whatever the type routine wrote.
        With DLL_Zone
            'Wenn keine Wohnungslüftung vorhanden ist
            Select Case Nutzung
                ' The zero-out is split by period. The Nutz branch touches only _Normal fields and
                ' the WE branch only _WE fields, so running one period never clears the other
                ' period's results.
                Case VarNutzung.Nutz
                    ' Only exactly 0 counts as no system. Any other number, including a negative
                    ' one, keeps whatever Anlagenberechnung wrote.
                    If .Wohnungslueftung_Nr = 0 Then
                        ' Nullnummer(0) yields a set whose twelve months and Jahr are all 0. The
                        ' assignment replaces the whole set, so Jahr is cleared together with the
                        ' months and is not left stale.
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
                        ' Q_rv_f_BW_aux, Q_rv_f_HW_aux and Q_rv_p_aux are written by the type 1, 4
                        ' and 5 routines in the Nutz period, so clearing them here removes those
                        ' writes for a zone whose number is 0.
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal = Nullnummer(0)
                    End If
                Case VarNutzung.WE
                    ' The weekend results are zeroed in either of two cases: the weekend switch is
                    ' off, or the zone has no system. The normal period checks only
                    ' Wohnungslueftung_Nr.
                    If .Wohnungslueftung_WE_eingeschaltet = False Or .Wohnungslueftung_Nr = 0 Then
                        ' The type routines assign no _WE field in either period. After this block
                        ' the listed weekend sets are zero; when the block is skipped they hold
                        ' whatever was stored before.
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

#Region "Lüftungsberechnung"

    ''' <summary>
    ''' Dispatches on WLA_Anlagentyp to one routine per type from 1 to 12. Any other value,
    ''' including 0, matches no Case, so nothing is computed and the result fields keep their
    ''' previous contents.
    ''' </summary>
    Public Sub Anlagenberechnung(Nutzung As VarNutzung)
        ' A type routine handles exceptions raised inside its own Try, and those never reach this
        ' handler. Only errors from reading WLA_Anlagentyp, or from a routine's leading Select
        ' Case on Nutzung, which sits outside that routine's Try, arrive here.
        Try

            With DLL_Zone
                ' Only the values 1 to 12 reach a routine. The type is read from
                ' DLL_Zone.Wohnungslueftung, so switching the system type for a run means setting
                ' that field before calling Berechnung.
                Select Case .Wohnungslueftung.WLA_Anlagentyp
                    Case 1
                        ' Of the twelve routines, types 1, 4 and 5 assign result fields, and only
                        ' in the Nutz period. The other routines derive their daily hours and day
                        ' count and then leave DLL_Zone_Ergebnisse untouched.
                        Berechnung_Wohnungslueftung_1(Nutzung)
                    Case 2
                        Berechnung_Wohnungslueftung_2(Nutzung)
                    Case 3
                        Berechnung_Wohnungslueftung_3(Nutzung)
                    Case 4
                        Berechnung_Wohnungslueftung_4(Nutzung)
                    Case 5
                        Berechnung_Wohnungslueftung_5(Nutzung)
                    Case 6
                        Berechnung_Wohnungslueftung_6(Nutzung)
                    Case 7
                        Berechnung_Wohnungslueftung_7(Nutzung)
                    Case 8
                        Berechnung_Wohnungslueftung_8(Nutzung)
                    Case 9
                        Berechnung_Wohnungslueftung_9(Nutzung)
                    Case 10
                        Berechnung_Wohnungslueftung_10(Nutzung)
                    Case 11
                        Berechnung_Wohnungslueftung_11(Nutzung)
                    Case 12
                        Berechnung_Wohnungslueftung_12(Nutzung)
                End Select
            End With
        Catch ex As Exception
            ' The exception is shown in a message box with its stack trace and then swallowed.
            ' Berechnung then continues with Berechnung_EE_Klassen and the zero-out, using
            ' whatever fields were written before the failure.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Type 1 computes fan energy only; preheating and control energy are set to zero. The base
    ''' Vent_Leistungszahl is 0.2 for decentral and 0.1 for central.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_1(Nutzung As VarNutzung)


        ' Daily operating hours for the selected period. It stays at its default 0 if Nutzung
        ' matches neither Case below.
        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single
        ' Air change rate taken from the profile of the selected period. With Nutzung outside 1
        ' and 2 it keeps its default 0.
        Dim Anlagenluftwechsel As Single
        ' Per-month operating-time fraction. It is filled in the Nutz branch further down and read
        ' by the fan formula; its Jahr field is never assigned.
        Dim Nutzfall_Betriebszeit As DLL_Structure.Class_Structure.VarErgebnisse
        ' Holds the period's monthly d_rv_mech set. Only its twelve month fields are read; its
        ' Jahr is not.
        Dim d_rv_mech As DLL_Structure.Class_Structure.VarErgebnisse
        ' The inputs are gathered before the Try. An exception here therefore escapes to
        ' Anlagenberechnung's handler instead of this routine's Catch.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Daily operating hours come from the WLA start and end times. A window that
                ' crosses midnight wraps, so 22 to 6 gives 8 hours.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                ' The normal period's days per year are the RLT cooling/heating operating days of
                ' the normal profile.
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                ' Only exactly 1 selects the demand-controlled air change rate. Every other value,
                ' including 0, selects the non-demand-controlled rate.
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                ' The monthly d_rv_mech values are taken per period. They feed both the
                ' operating-time fraction and the hours factor of the fan energy.
                d_rv_mech = DLL_Zone.d_rv_mech_Normal
            ' Weekend daily hours come from the WE profile's own WLA times, so 9 to 15 gives 6
            ' even when the normal profile runs 8 to 18.
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The weekend period gets the rest of a 365-day year, so 250 normal days leave
                ' 115. The count always comes from Nutzungsprofil_Normal, not from
                ' Nutzungsprofil_WE.
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    ' The switch that picks the rate is a zone field shared by both periods. The
                    ' weekend rate therefore follows the same demand-controlled choice as the
                    ' normal one.
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_WE
        End Select

        ' An exception inside this block shows a message and ends the routine. Fields assigned
        ' before the failing line keep their new values, the rest keep their old ones, and
        ' Berechnung carries on as if nothing happened.
        Try
            With DLL_Zone
                'Umrechnungsfaktoren der Anlage auslesen
                Dim Faktor_l_Wz As Single = 1

                ' These factors are fixed: Faktor_l_Wz is 1 and both shares are 0. The term (1 +
                ' Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) is therefore 1, and the
                ' formula reduces to its core product.
                Dim Anteil_Lagerung_unterstuetzend As Single = 0
                Dim Anteil_Nebenprozesse As Single = 0
                ' Starting at 0 means that an unmatched fan type combined with a Baujahr other
                ' than 1 gives fan energy 0 in every month.
                Dim Vent_Leistungszahl As Single = 0

                ' Only Ventilatortyp 1 and 2 set a base value. Any other value leaves
                ' Vent_Leistungszahl at 0 before the Baujahr step.
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1 'dezentral
                        ' Decentral ends at 0.3 with Baujahr 1 and stays 0.2 otherwise.
                        Vent_Leistungszahl = 0.2
                    Case 2 'zentral
                        ' Central ends at 0.2 with Baujahr 1 and stays 0.1 otherwise.
                        Vent_Leistungszahl = 0.1
                End Select
                ' Baujahr = 1 adds 0.1 to the base, so decentral 0.2 becomes 0.3. With an
                ' unmatched Ventilatortyp this step alone gives 0.1.
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1
                        ' Only a Baujahr of exactly 1 adds the surcharge. Every other value leaves
                        ' the base value unchanged.
                        Vent_Leistungszahl += 0.1
                End Select
                ' The formulas below write only the _Normal result fields.
                Select Case Nutzung
                    ' In this branch the steps run in a fixed order: operating fraction, fan
                    ' energy, preheating, control, BW, HW, then primary energy. Each step reads
                    ' only fields set by earlier steps, so the order cannot be rearranged freely.
                    Case VarNutzung.Nutz
                        ' Operating-time fraction per month: air change × daily hours × d_rv_mech
                        ' ÷ (24 × days in month). Example: 0.5 × 12 × 31 ÷ (24 × 31) = 0.25. A
                        ' month length of 0 in Konstante gives Infinity or NaN rather than an
                        ' exception.
                        Nutzfall_Betriebszeit.Januar = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Januar / (24 * Konstante.Anzahl_Tage.Januar)
                        Nutzfall_Betriebszeit.Februar = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Februar / (24 * Konstante.Anzahl_Tage.Februar)
                        Nutzfall_Betriebszeit.Maerz = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Maerz / (24 * Konstante.Anzahl_Tage.Maerz)
                        Nutzfall_Betriebszeit.April = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.April / (24 * Konstante.Anzahl_Tage.April)
                        Nutzfall_Betriebszeit.Mai = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Mai / (24 * Konstante.Anzahl_Tage.Mai)
                        Nutzfall_Betriebszeit.Juni = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Juni / (24 * Konstante.Anzahl_Tage.Juni)
                        Nutzfall_Betriebszeit.Juli = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Juli / (24 * Konstante.Anzahl_Tage.Juli)
                        Nutzfall_Betriebszeit.August = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.August / (24 * Konstante.Anzahl_Tage.August)
                        Nutzfall_Betriebszeit.September = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.September / (24 * Konstante.Anzahl_Tage.September)
                        Nutzfall_Betriebszeit.Oktober = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Oktober / (24 * Konstante.Anzahl_Tage.Oktober)
                        Nutzfall_Betriebszeit.November = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.November / (24 * Konstante.Anzahl_Tage.November)
                        Nutzfall_Betriebszeit.Dezember = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Dezember / (24 * Konstante.Anzahl_Tage.Dezember)
                        'Hilfsenergie ist vorhanden
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Januar * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Januar) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Februar * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Februar) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Maerz * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Maerz) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.April * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.April) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Mai * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Mai) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Juni * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Juni) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Juli * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Juli) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.August * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.August) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.September * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.September) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Oktober * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Oktober) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.November * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.November) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Dezember * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Dezember) * Faktor_l_Wz
                        ' The year value is summed from the months after all twelve are set.
                        ' Moving this line above any month assignment would leave that month, or a
                        ' stale value, in the total.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)
                        'CO2- und Feuchtesensor -> im Moment 0
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal = Nullnummer(0)
                        'Regelung -> im Moment 0
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)
                        'Belüftung 18599 7.2.2.2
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
                        ' BW Jahr is summed from the BW months, not from the three component Jahr
                        ' values, so the two routes agree only up to Single rounding.
                        DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal)

                        ' Both factors are read from the same table entry, 10. Faktor_fHS_HI
                        ' divides the BW values into the HW values. The ratio
                        ' PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI scales BW into Q_rv_p_aux.
                        ' A Faktor_fHS_HI of 0 makes both results Infinity or NaN instead of
                        ' raising an error.
                        Dim Primaerfaktor As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim Primaerfaktor_Er As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                        ' HW is derived from BW month by month, and its Jahr is summed again from
                        ' the divided months. Example: BW 11 with factor 1.1 gives HW 10.
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, Primaerfaktor)
                        ' This equals the HW value × PE_Faktor_Erneuerbarer_Anteil, since BW ÷
                        ' Faktor_fHS_HI is HW. Example: BW 11, Faktor_fHS_HI 1.1, PE factor 1.8
                        ' gives 11 × (1.8 / 1.1) = 18.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (Primaerfaktor_Er / Primaerfaktor)
                        ' Because Jahr is summed from the scaled months, it equals BW.Jahr × the
                        ' same ratio up to Single rounding.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)

                    Case VarNutzung.WE
                End Select


            End With
        Catch ex As Exception
            ' After the message, control returns normally to Anlagenberechnung, so no caller sees
            ' the exception.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub
    ''' <summary>
    ''' Type 2 computes only Benutzerdauer and Anzahl_Tage_pro_Jahr_Nutzung. Neither value leaves
    ''' the routine, so DLL_Zone_Ergebnisse is left as it was.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_2(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The hour rule is the same as for type 1, so 6 to 22 gives 16.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' A normal profile of 366 days gives -1 here, and 0 normal days give 365.
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub
    ''' <summary>
    ''' Type 3 reads the same inputs as type 2, and its results likewise stay in local variables.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_3(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The times are Single, so fractions pass through unchanged. 7.5 to 16 gives 8.5.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' With 300 normal days this yields 65.
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub

    ''' <summary>
    ''' Type 4 follows the type 1 scheme with base values 0.55 for decentral and 0.35 for central,
    ''' and adds a monthly preheating term.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_4(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single
        Dim Anlagenluftwechsel As Single
        Dim Nutzfall_Betriebszeit As DLL_Structure.Class_Structure.VarErgebnisse
        Dim d_rv_mech As DLL_Structure.Class_Structure.VarErgebnisse
        ' Input gathering matches type 1 line for line. Only the fan base values and the added
        ' preheating term differ further down.
        Select Case Nutzung
            Case VarNutzung.Nutz
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_Normal
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone
                'Umrechnungsfaktoren der Anlage auslesen

                Dim Faktor_l_Wz As Single = 1

                Dim Anteil_Lagerung_unterstuetzend As Single = 0
                Dim Anteil_Nebenprozesse As Single = 0
                Dim Vent_Leistungszahl As Single = 0

                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1 'dezentral
                        ' Decentral gives 0.55, or 0.65 with Baujahr 1.
                        Vent_Leistungszahl = 0.55
                    Case 2 'zentral
                        ' Central gives 0.35, or 0.45 with Baujahr 1.
                        Vent_Leistungszahl = 0.35
                End Select
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1
                        Vent_Leistungszahl += 0.1
                End Select
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Nutzfall_Betriebszeit must be filled before the fan and preheating
                        ' lines, because both read it. A month not set here would read 0 and zero
                        ' out both terms for that month.
                        Nutzfall_Betriebszeit.Januar = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Januar / (24 * Konstante.Anzahl_Tage.Januar)
                        Nutzfall_Betriebszeit.Februar = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Februar / (24 * Konstante.Anzahl_Tage.Februar)
                        Nutzfall_Betriebszeit.Maerz = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Maerz / (24 * Konstante.Anzahl_Tage.Maerz)
                        Nutzfall_Betriebszeit.April = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.April / (24 * Konstante.Anzahl_Tage.April)
                        Nutzfall_Betriebszeit.Mai = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Mai / (24 * Konstante.Anzahl_Tage.Mai)
                        Nutzfall_Betriebszeit.Juni = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Juni / (24 * Konstante.Anzahl_Tage.Juni)
                        Nutzfall_Betriebszeit.Juli = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Juli / (24 * Konstante.Anzahl_Tage.Juli)
                        Nutzfall_Betriebszeit.August = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.August / (24 * Konstante.Anzahl_Tage.August)
                        Nutzfall_Betriebszeit.September = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.September / (24 * Konstante.Anzahl_Tage.September)
                        Nutzfall_Betriebszeit.Oktober = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Oktober / (24 * Konstante.Anzahl_Tage.Oktober)
                        Nutzfall_Betriebszeit.November = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.November / (24 * Konstante.Anzahl_Tage.November)
                        Nutzfall_Betriebszeit.Dezember = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Dezember / (24 * Konstante.Anzahl_Tage.Dezember)
                        'Hilfsenergie ist vorhanden
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Januar * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Januar) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Februar * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Februar) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Maerz * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Maerz) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.April * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.April) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Mai * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Mai) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Juni * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Juni) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Juli * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Juli) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.August * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.August) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.September * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.September) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Oktober * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Oktober) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.November * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.November) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Dezember * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Dezember) * Faktor_l_Wz
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)
                        'CO2 und Feuchtesensor vorhanden
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar = 0.001 * Nutzfall_Betriebszeit.Januar * .Lueftungsvolumen * 884.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar = 0.001 * Nutzfall_Betriebszeit.Februar * .Lueftungsvolumen * 535.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz = 0.001 * Nutzfall_Betriebszeit.Maerz * .Lueftungsvolumen * 241.4 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April = 0.001 * Nutzfall_Betriebszeit.April * .Lueftungsvolumen * 27.5 * 0.34
                        ' From May to September the monthly multiplier is 0, so these months are 0
                        ' for any finite fraction. An infinite fraction, caused by a month length
                        ' of 0, would make the product NaN instead.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai = 0.001 * Nutzfall_Betriebszeit.Mai * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni = 0.001 * Nutzfall_Betriebszeit.Juni * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli = 0.001 * Nutzfall_Betriebszeit.Juli * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August = 0.001 * Nutzfall_Betriebszeit.August * .Lueftungsvolumen * 0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September = 0.001 * Nutzfall_Betriebszeit.September * .Lueftungsvolumen * 0 * 0.34
                        ' October has the smallest nonzero multiplier, 5.7. Fraction 0.25 and
                        ' volume 300 give about 0.15.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober = 0.001 * Nutzfall_Betriebszeit.Oktober * .Lueftungsvolumen * 5.7 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November = 0.001 * Nutzfall_Betriebszeit.November * .Lueftungsvolumen * 233.2 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember = 0.001 * Nutzfall_Betriebszeit.Dezember * .Lueftungsvolumen * 873.6 * 0.34
                        ' Only January to April and October to December contribute to this total,
                        ' because the other months are products with 0.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal)
                        'Regelung -> im Moment 0
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)
                        'Belüftung 18599 7.2.2.2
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

                        Dim Primaerfaktor As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim Primaerfaktor_Er As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                        ' Same table entry 10 as type 1. With Faktor_fHS_HI 1.1, BW 37.90 gives HW
                        ' of about 34.45.
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, Primaerfaktor)
                        ' With PE factor 1.8 and Faktor_fHS_HI 1.1, January's primary energy is
                        ' 37.90 × (1.8 / 1.1) ≈ 62.02.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)
                    Case VarNutzung.WE

                End Select





            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub
    ''' <summary>
    ''' Type 5 uses base values 0.7 for decentral and 0.45 for central. Both fan and preheating
    ''' energy are scaled by the system's share of the total volume.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_5(Nutzung As VarNutzung)

        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single
        Dim Anlagenluftwechsel As Single
        Dim Nutzfall_Betriebszeit As DLL_Structure.Class_Structure.VarErgebnisse
        Dim d_rv_mech As DLL_Structure.Class_Structure.VarErgebnisse
        Select Case Nutzung
            Case VarNutzung.Nutz
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_Normal
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
                If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                Else
                    Anlagenluftwechsel = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                End If
                d_rv_mech = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone
                'Umrechnungsfaktoren der Anlage auslesen
                Dim Faktor_l_Wz As Single = 1
                Dim Anteil_Lagerung_unterstuetzend As Single = 0
                Dim Anteil_Nebenprozesse As Single = 0
                Dim Anteil_Gesamtvolumen As Single = 0
                Dim Vent_Leistungszahl As Single = 0

                ' Anteil_Gesamtvolumen is entered as a percentage, so 40 becomes 0.4. A share of 0
                ' makes fan and preheating energy zero in every month, and a value above 100
                ' scales them above the unshared result.
                Anteil_Gesamtvolumen = .Wohnungslueftung.Anteil_Gesamtvolumen / 100
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1 'dezentral
                        ' Decentral gives 0.7, or 0.8 with Baujahr 1.
                        Vent_Leistungszahl = 0.7
                    Case 2 'zentral
                        ' Central gives 0.45, or 0.55 with Baujahr 1.
                        Vent_Leistungszahl = 0.45
                End Select
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1
                        Vent_Leistungszahl += 0.1
                End Select
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The operating fraction is not scaled by the share. Anteil_Gesamtvolumen
                        ' enters only the fan and preheating products, once in each.
                        Nutzfall_Betriebszeit.Januar = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Januar / (24 * Konstante.Anzahl_Tage.Januar)
                        Nutzfall_Betriebszeit.Februar = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Februar / (24 * Konstante.Anzahl_Tage.Februar)
                        Nutzfall_Betriebszeit.Maerz = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Maerz / (24 * Konstante.Anzahl_Tage.Maerz)
                        Nutzfall_Betriebszeit.April = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.April / (24 * Konstante.Anzahl_Tage.April)
                        Nutzfall_Betriebszeit.Mai = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Mai / (24 * Konstante.Anzahl_Tage.Mai)
                        Nutzfall_Betriebszeit.Juni = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Juni / (24 * Konstante.Anzahl_Tage.Juni)
                        Nutzfall_Betriebszeit.Juli = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Juli / (24 * Konstante.Anzahl_Tage.Juli)
                        Nutzfall_Betriebszeit.August = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.August / (24 * Konstante.Anzahl_Tage.August)
                        Nutzfall_Betriebszeit.September = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.September / (24 * Konstante.Anzahl_Tage.September)
                        Nutzfall_Betriebszeit.Oktober = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Oktober / (24 * Konstante.Anzahl_Tage.Oktober)
                        Nutzfall_Betriebszeit.November = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.November / (24 * Konstante.Anzahl_Tage.November)
                        Nutzfall_Betriebszeit.Dezember = Anlagenluftwechsel * Benutzerdauer * d_rv_mech.Dezember / (24 * Konstante.Anzahl_Tage.Dezember)
                        ' This is the type 1 formula multiplied by Anteil_Gesamtvolumen. Example
                        ' with Vent_Leistungszahl 0.7 and share 0.4: 0.001 × 0.7 × 0.25 × 300 ×
                        ' 372 × 0.4 ≈ 7.81.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Januar * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Januar) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Februar * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Februar) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Maerz * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Maerz) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.April * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.April) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Mai * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Mai) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Juni * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Juni) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Juli * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Juli) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.August * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.August) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.September * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.September) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Oktober * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Oktober) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.November * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.November) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + Anteil_Lagerung_unterstuetzend + Anteil_Nebenprozesse) * Vent_Leistungszahl * Nutzfall_Betriebszeit.Dezember * .Lueftungsvolumen * (Benutzerdauer * d_rv_mech.Dezember) * Faktor_l_Wz * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)
                        'CO2 und Feuchtesensor vorhanden
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar = 0.001 * Nutzfall_Betriebszeit.Januar * .Lueftungsvolumen * 884.5 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar = 0.001 * Nutzfall_Betriebszeit.Februar * .Lueftungsvolumen * 535.5 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz = 0.001 * Nutzfall_Betriebszeit.Maerz * .Lueftungsvolumen * 241.4 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April = 0.001 * Nutzfall_Betriebszeit.April * .Lueftungsvolumen * 27.5 * 0.34 * Anteil_Gesamtvolumen
                        ' The zero multiplier also wins over the share, so these months stay 0
                        ' even at a share of 100 percent.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai = 0.001 * Nutzfall_Betriebszeit.Mai * .Lueftungsvolumen * 0 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni = 0.001 * Nutzfall_Betriebszeit.Juni * .Lueftungsvolumen * 0 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli = 0.001 * Nutzfall_Betriebszeit.Juli * .Lueftungsvolumen * 0 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August = 0.001 * Nutzfall_Betriebszeit.August * .Lueftungsvolumen * 0 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September = 0.001 * Nutzfall_Betriebszeit.September * .Lueftungsvolumen * 0 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober = 0.001 * Nutzfall_Betriebszeit.Oktober * .Lueftungsvolumen * 5.7 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November = 0.001 * Nutzfall_Betriebszeit.November * .Lueftungsvolumen * 233.2 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember = 0.001 * Nutzfall_Betriebszeit.Dezember * .Lueftungsvolumen * 873.6 * 0.34 * Anteil_Gesamtvolumen
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal)
                        'Regelung -> im Moment 0
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)
                        'Belüftung 18599 7.2.2.2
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

                        Dim Primaerfaktor As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim Primaerfaktor_Er As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                        ' With Faktor_fHS_HI 1.1, BW 16.83 gives HW of about 15.30.
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, Primaerfaktor)
                        ' With factors 1.8 and 1.1, January is 16.83 × 1.636 ≈ 27.54.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (Primaerfaktor_Er / Primaerfaktor)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)
                    Case VarNutzung.WE

                End Select


            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub
    ''' <summary>
    ''' Type 6 also stops after deriving its period inputs, and the result sets are left as they
    ''' were.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_6(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' 18 to 2 crosses midnight and gives 8 through the wrap rule.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' A normal profile of 365 days leaves 0 weekend days.
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Type 7 follows the same pattern as type 6 and writes no result field.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_7(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' A negative start passes the middle test, so -1 to 5 gives 6 hours.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub
    Public Sub Berechnung_Wohnungslueftung_8(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' A start above 24 can still take the wrap branch. 30 to 6 gives 24 - 30 + 6 = 0.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Public Sub Berechnung_Wohnungslueftung_9(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Any end earlier than the start counts as the next day, so 10 to 8 gives 22
                ' hours.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The count is a Single, so a normal count of 250.5 would leave 114.5 weekend
                ' days.
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub

    Public Sub Berechnung_Wohnungslueftung_10(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' A negative end takes the wrap branch, so 8 to -2 gives 24 - 8 - 2 = 14.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


    Public Sub Berechnung_Wohnungslueftung_11(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The times come from Nutzungsprofil_Normal for the Nutz period and from
                ' Nutzungsprofil_WE for the weekend, so the two periods can have different daily
                ' hours.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Public Sub Berechnung_Wohnungslueftung_12(Nutzung As VarNutzung)


        Dim Benutzerdauer As Single
        Dim Anzahl_Tage_pro_Jahr_Nutzung As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' 24 to 0 takes the wrap branch and gives 24 - 24 + 0 = 0 hours.
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
            Case VarNutzung.WE
                Benutzerdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Anzahl_Tage_pro_Jahr_Nutzung = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Select

        Try
            With DLL_Zone

            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

#End Region

#Region "Wärmerückgewinnung"

#End Region

#Region "Nacherwärmung"

#End Region

#Region "EE_Klasse"
    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)

    End Sub
#End Region


#Region "Hilfs-Befehle"
    ''' <summary>
    ''' Returns a result set with all twelve months and Jahr set to Wert. Jahr is Wert itself, not
    ''' 12 × Wert, so for a nonzero Wert Jahr would not equal the sum of the months. Every call in
    ''' this class passes 0.
    ''' </summary>
    Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Every field is assigned below, so none of the local's default values reaches the result.
        Dim Dummy As DLL_Structure.Class_Structure.VarErgebnisse

        Dummy.Januar = Wert
        Dummy.Februar = Wert
        Dummy.Maerz = Wert
        Dummy.April = Wert
        Dummy.Mai = Wert
        Dummy.Juni = Wert
        Dummy.Juli = Wert
        Dummy.August = Wert
        Dummy.September = Wert
        Dummy.Oktober = Wert
        Dummy.November = Wert
        Dummy.Dezember = Wert
        Dummy.Jahr = Wert

        Return Dummy
    End Function
    ''' <summary>
    ''' Sums only the twelve month fields. The Jahr field of the input is ignored, so a stale Jahr
    ''' has no effect on the result.
    ''' </summary>
    Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single

        ' Adds the months in calendar order in Single precision. A NaN in any month makes the
        ' total NaN, and one Infinity month makes it Infinity. Twelve months of 8.37 give about
        ' 100.44.
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function
    ''' <summary>
    ''' Divides every month by Faktor and rebuilds Jahr from the divided months instead of dividing
    ''' the input Jahr, so Jahr always matches the returned months. A Faktor of 0 gives Infinity for
    ''' positive months and NaN for zero months, because Single division does not throw.
    ''' </summary>
    Function Berechnung_Heizwert(Wert As DLL_Structure.Class_Structure.VarErgebnisse, Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Dummy As DLL_Structure.Class_Structure.VarErgebnisse

        ' January 37.90 divided by Faktor 1.1 becomes about 34.45. A Faktor of 1 returns the
        ' months unchanged.
        Dummy.Januar = Wert.Januar / Faktor
        Dummy.Februar = Wert.Februar / Faktor
        Dummy.Maerz = Wert.Maerz / Faktor
        Dummy.April = Wert.April / Faktor
        Dummy.Mai = Wert.Mai / Faktor
        Dummy.Juni = Wert.Juni / Faktor
        Dummy.Juli = Wert.Juli / Faktor
        Dummy.August = Wert.August / Faktor
        Dummy.September = Wert.September / Faktor
        Dummy.Oktober = Wert.Oktober / Faktor
        Dummy.November = Wert.November / Faktor
        Dummy.Dezember = Wert.Dezember / Faktor
        ' Jahr must be summed after all twelve months are divided. Placed earlier, it would add
        ' months still at their default 0.
        Dummy.Jahr = Jahressumme(Dummy)

        Return Dummy
    End Function
    ''' <summary>
    ''' Returns the hours per day between Anfang and Ende on a 24-hour clock. Examples: 8 to 18
    ''' gives 10, and 22 to 6 wraps past midnight to give 24 - 22 + 6 = 8. Equal times give 0, not
    ''' 24.
    ''' </summary>
    Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        ' Starts at 0, which is the result whenever none of the three tests below match.
        Dim Wert As Single
        ' The three tests cover equal times, a later end and an earlier end, so they are mutually
        ' exclusive. At most one of them assigns Wert, and their order does not matter.
        If Anfang = Ende Then Wert = 0
        ' If Ende is above 24 and greater than Anfang, none of the three tests match, so Wert
        ' keeps its default of 0. Ende = 24 is allowed, so 0 to 24 gives a full 24-hour day.
        If Ende > Anfang And Ende <= 24 Then Wert = Ende - Anfang
        ' An Anfang greater than Ende is read as a shift past midnight, so 23 to 1 gives 24 - 23 +
        ' 1 = 2.
        If Anfang > Ende Then Wert = 24 - Anfang + Ende
        Return Wert
    End Function


#End Region


End Class
