' Computes the monthly and annual auxiliary energy of a zone's ventilation system, separately for
' the normal usage profile and the WE profile chosen by VarNutzung. Berechnung is the entry point.
' It runs Anlagenberechnung, which dispatches on the configured system type to one of twelve
' Berechnung_Wohnungslueftung_n methods, and it then clears the result records when the zone has
' no system or WE operation is switched off. The type 1, 4 and 5 methods read operating hours, air
' change and monthly day counts from DLL_Zone and Konstante. They write month-by-month values into
' the shared DLL_Zone_Ergebnisse structure, each step reading the record written by the step
' before. The helper functions at the end build uniform month records, sum the twelve months into
' Jahr, divide records by a factor, and turn a from/to clock window into hours.
Imports DLL_Structure.Class_Structure
Imports System.Math

''' <summary>
''' Inputs and results travel through public fields, not parameters. A caller fills Konstante and
''' DLL_Zone, calls Berechnung once for VarNutzung.Nutz and once for VarNutzung.WE, and then reads
''' DLL_Zone_Ergebnisse. In the shown code the Nutz run writes only _Normal fields and the WE run
''' writes only _WE fields, so the two calls do not overwrite each other's results.
''' </summary>
Public Class Class_18599_6_2025

#Region "Eigegebene Variablen"
    ''' <summary>
    ''' Read for Anzahl_Tage, the days per month that normalise the full-load factors, and for row
    ''' 10 of Primaerenergiefaktor, whose Faktor_fHS_HI and PE_Faktor_Erneuerbarer_Anteil convert
    ''' the summed auxiliary energy. It must be filled before Berechnung, because a zero day count
    ''' or a zero Faktor_fHS_HI flows straight into a division.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Zone input read by every calculation. It supplies WLA_Anlagentyp, the switches
    ''' Wohnungslueftung_Nr and Wohnungslueftung_WE_eingeschaltet, both usage profiles, the monthly
    ''' d_rv_mech_Normal and d_rv_mech_WE records, and Lueftungsvolumen. No method in this class
    ''' assigns to it.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Output record shared by all methods. A field that a run does not assign keeps its value from
    ''' the previous run, because no shown method resets the whole record at once.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarWohnungslueftungErgebnisse 'Rückgabewerte
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False
    Public DLL_v_i_Erzeuger_Normal As VarErgebnisse 'Rückgabewerte
    Public DLL_v_i_Erzeuger_WE As VarErgebnisse 'Rückgabewerte
#End Region

#Region "Allgemein"
    Public Sub Clear()

    End Sub
#End Region

#Region "18599-6 Nutzen- und Endenergie der Wohnungslüftung"
    ''' <summary>
    ''' The system calculation runs first and the switch check last. A disabled system therefore
    ''' ends with zeros in the listed fields even after Anlagenberechnung has filled them; with the
    ''' order reversed, the calculation would overwrite the zeros. Only the records named below are
    ''' cleared: Q_Vent_aux, Q_pre_h_aux and Q_Reg_aux keep whatever the type method wrote.
    ''' </summary>
    Public Sub Berechnung(Nutzung As VarNutzung)
        'Randbedingungen
        Anlagenberechnung(Nutzung)

        'EE-Klassen
        Berechnung_EE_Klassen(Nutzung)

        'Prüfen, ob Lüftungsanlage aktiviert ist.
        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' For Nutz only Wohnungslueftung_Nr decides. A value of 0 sets every listed
                    ' _Normal record, Jahr included, to zero through Nullnummer(0), and any other
                    ' number keeps the computed results.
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
                    ' WE results are cleared in two cases: WE operation switched off, or no system
                    ' at all. A zone that has a system but WE switched off therefore keeps its
                    ' _Normal results while all listed _WE records read zero.
                    If (.Wohnungslueftung_WE_eingeschaltet = False) Or (.Wohnungslueftung_Nr = 0) Then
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
    ''' Dispatches on WLA_Anlagentyp to one of twelve methods and passes Nutzung through, so the
    ''' chosen method picks the matching profile. A value outside 1 to 12 calls nothing and leaves
    ''' DLL_Zone_Ergebnisse as it was before the call.
    ''' </summary>
    Public Sub Anlagenberechnung(Nutzung As VarNutzung)
        Try
            With DLL_Zone
                Select Case .Wohnungslueftung.WLA_Anlagentyp
                    Case 1 '6.10.3.2. Lüftungsanlage ohne Wärmerückgewinnung
                        Berechnung_Wohnungslueftung_1(Nutzung)
                    Case 2 '6.10.3.3.1. Kreuzstromwärmeübertrager
                        Berechnung_Wohnungslueftung_2(Nutzung)
                    Case 3 '6.10.3.3.2. Gegenstromwärmeübertrager
                        Berechnung_Wohnungslueftung_3(Nutzung)
                    Case 4 '6.10.3.4. Rotationswärmeübertrager
                        Berechnung_Wohnungslueftung_4(Nutzung)
                    Case 5 '6.10.3.5. Wärmerohr
                        Berechnung_Wohnungslueftung_5(Nutzung)
                    Case 6 '6.10.3.6. Hocheffizienter Wohnungslüftungsapparat
                        Berechnung_Wohnungslueftung_6(Nutzung)
                    Case 7 '6.10.3.7. Elektro - Wärmepumpen - Kompaktgerät
                        Berechnung_Wohnungslueftung_7(Nutzung)
                    Case 8 '6.10.3.8. Gas - Wärmepumpen - Kompaktgerät
                        Berechnung_Wohnungslueftung_8(Nutzung)
                    Case 9 '6.10.3.9. Einzelgeräte (ohne Wärmerückgewinnung) mit oder ohne Nacherwärmung
                        Berechnung_Wohnungslueftung_9(Nutzung)
                    Case 10 '6.10.3.10. Einzelgeräte mit eigener Wärmerückgewinnung
                        Berechnung_Wohnungslueftung_10(Nutzung)
                    Case 11 '6.10.3.11. Einzelgeräte mit kleinem Kompaktgerät mit Wärmerückgewinnung
                        Berechnung_Wohnungslueftung_11(Nutzung)
                    Case 12 '6.10.3.12. Einzelgeräte als Kompaktgeräte
                        Berechnung_Wohnungslueftung_12(Nutzung)
                End Select
            End With
        Catch ex As Exception
            ' Each type method resolves its profile values before its own Try block. An exception
            ' raised there lands here and is shown in a message box with its stack trace.
            ' Berechnung then carries on with the switch check, so the caller receives no
            ' exception.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 1 computes fan energy only. For Nutz it derives a full-load factor per month and turns
    ''' it into Q_Vent_aux_Normal. It then sets Q_pre_h_aux_Normal and Q_Reg_aux_Normal to zero,
    ''' sums the three into Q_rv_f_BW_aux_Normal, and derives Q_rv_f_HW_aux_Normal and
    ''' Q_rv_p_aux_Normal from that sum. The order is required because each step reads the record
    ''' written by the one before it.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_1(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single
        Dim Luftwechsel_ANL As Single
        Dim e_rv_mech_0 As VarErgebnisse
        Dim d_rv_mech_0 As VarErgebnisse

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Daily hours come from the WLA clock window of the normal profile. For example, 6
                ' to 22 gives 16 h, 22 to 6 wraps over midnight to 8 h, and equal values give 0 h,
                ' which makes every later month zero.
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                ' The zone field picks which of the profile's three Anlagenluftwechsel values
                ' applies: 0, 1 or 2. Any other value leaves Luftwechsel_ANL at its initial 0,
                ' which makes every full-load factor, and with it every Q_Vent_aux month, zero.
                Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                    Case 0
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                    Case 1
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                    Case 2
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                End Select

                ' The monthly d_rv_mech record enters twice below: once in the full-load factor
                ' and once in the hour multiplier of Q_Vent_aux. Doubling one month's value
                ' therefore quadruples that month's fan energy.
                d_rv_mech_0 = DLL_Zone.d_rv_mech_Normal

            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The WE day count is the complement of the normal profile's days in a 365-day
                ' year; 250 normal days leave 115. It is read from Nutzungsprofil_Normal even in
                ' this WE branch.
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                ' Same three-way choice as above, taken from Nutzungsprofil_WE. An unmatched value
                ' again leaves the air change at 0.
                Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                    Case 0
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                    Case 1
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                    Case 2
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                End Select

                d_rv_mech_0 = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone

                'Vetraggeregelter Ventilator
                Dim fctr_0 As Single = 1
                'Zuschlag aufgrund Steuerung und Regelung (Tabelle A.25)
                Dim Zuschlag_Anlage_1 As Single = 0
                'Zuschlag aufgrund Kanalnetz
                Dim Zuschlag_Anlage_2 As Single = 0
                'Grundwert bei voller Nutzung
                Dim Ventilator_Grundwert As Single = 0
                ' Base fan value by WLA_1_Ventilatortyp: 0.2 for type 1 and 0.1 for type 2. Any
                ' other type starts from 0 and stays 0 unless the WLA_1_Baujahr surcharge below
                ' adds 0.1.
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1 'Zu-Abluft-Ventilator 
                        Ventilator_Grundwert = 0.2 '37	7
                    Case 2 'Ablufttrockner
                        Ventilator_Grundwert = 0.1 '37	8
                End Select
                'Baujahr
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1 'Ablufttrockner bzw. kleine Abluftgeräte; 1=ab01.01.2016, 0=bis 01.01.2016
                        ' The surcharge is added after the type value is chosen. Type 1 thus
                        ' becomes 0.3, type 2 becomes 0.2, and an unmatched fan type ends at 0.1
                        ' rather than 0.
                        Ventilator_Grundwert = Ventilator_Grundwert + 0.1 '37	8
                End Select

                Select Case Nutzung
                    ' The full-load factor per month is air change × daily hours × d_rv_mech of
                    ' the month ÷ (24 × Anzahl_Tage of the month). With 0.5, 24 h and d_rv_mech
                    ' equal to January's 31 days, the factor is 0.5 × 24 × 31 ÷ (24 × 31) = 0.5.
                    ' With 12 h it drops to 0.25. All twelve factors must exist before Q_Vent_aux
                    ' is built.
                    Case VarNutzung.Nutz
                        'Volllast-Vollstunden
                        e_rv_mech_0.Januar = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Januar / (24 * Konstante.Anzahl_Tage.Januar)
                        e_rv_mech_0.Februar = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Februar / (24 * Konstante.Anzahl_Tage.Februar)
                        e_rv_mech_0.Maerz = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Maerz / (24 * Konstante.Anzahl_Tage.Maerz)
                        e_rv_mech_0.April = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.April / (24 * Konstante.Anzahl_Tage.April)
                        e_rv_mech_0.Mai = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Mai / (24 * Konstante.Anzahl_Tage.Mai)
                        e_rv_mech_0.Juni = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Juni / (24 * Konstante.Anzahl_Tage.Juni)
                        e_rv_mech_0.Juli = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Juli / (24 * Konstante.Anzahl_Tage.Juli)
                        e_rv_mech_0.August = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.August / (24 * Konstante.Anzahl_Tage.August)
                        e_rv_mech_0.September = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.September / (24 * Konstante.Anzahl_Tage.September)
                        e_rv_mech_0.Oktober = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Oktober / (24 * Konstante.Anzahl_Tage.Oktober)
                        e_rv_mech_0.November = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.November / (24 * Konstante.Anzahl_Tage.November)
                        e_rv_mech_0.Dezember = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Dezember / (24 * Konstante.Anzahl_Tage.Dezember)

                        ' Fan energy per month is 0.001 × (1 + both surcharges) × base value ×
                        ' full-load factor × Lueftungsvolumen × (daily hours × d_rv_mech) ×
                        ' fctr_0. With base 0.3, factor 0.5, volume 250, 24 h and d_rv_mech 31:
                        ' 0.001 × 1 × 0.3 × 0.5 × 250 × 744 × 1 = 27.9. As set above, the
                        ' surcharges (0 and 0) and fctr_0 (1) leave the product unchanged.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Januar * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Januar) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Februar * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Februar) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Maerz * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Maerz) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.April * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.April) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Mai * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Mai) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Juni * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Juni) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Juli * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Juli) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.August * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.August) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.September * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.September) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Oktober * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Oktober) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.November * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.November) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Dezember * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Dezember) * fctr_0
                        ' Jahr is recomputed from the twelve month values just written, so this
                        ' line must follow the December line; any earlier Jahr value is ignored.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)

                        ' Type 1 contributes no Q_pre_h_aux or Q_Reg_aux. Both records, Jahr
                        ' included, are still set to zero before the sum below, so values left by
                        ' an earlier run with type 4 or 5 cannot enter Q_rv_f_BW_aux.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)

                        ' Total auxiliary energy per month is fan + Q_Reg_aux + Q_pre_h_aux. With
                        ' the two zeros above, January equals the fan value, for example 27.9.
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

                        ' Both factors come from row 10 of Konstante.Primaerenergiefaktor.
                        ' Changing that index changes Q_rv_f_HW_aux and Q_rv_p_aux together, while
                        ' Q_rv_f_BW_aux is unaffected.
                        Dim fHS_i As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim fP_Ew_i As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' Each month of the total is divided by fHS_i, and Jahr is rebuilt from
                        ' the divided months. With fHS_i 1.0 the record equals the total.
                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, fHS_i)

                        ' Primary value per month is total × fP_Ew_i ÷ fHS_i; for example, 27.9
                        ' with fP_Ew_i 1.8 and fHS_i 1.0 gives 50.22. The ratio is applied per
                        ' month and Jahr is summed afterwards, so Jahr equals the annual total
                        ' times the same ratio.
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)


                    Case VarNutzung.WE

                End Select

            End With


        Catch ex As Exception
            ' Errors inside the calculation block are shown here and swallowed. Records assigned
            ' before the failing line keep their new values, later records keep their old ones,
            ' and Anlagenberechnung returns normally.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 2 derives daily operating hours and annual operating days for the chosen profile, in
    ''' the same way as the other types. For Nutz, a window from 7 to 19 gives 12 h.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_2(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' For WE the day count again comes from the normal profile: 365 − 300 = 65 days.
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 3 resolves hours and days exactly as type 2. A WE window from 20 to 4 wraps to 24 − 20
    ''' + 4 = 8 h.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_3(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' A normal profile with 365 days leaves 0 WE days.
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 4 follows the type 1 path with higher base fan values. It also adds a Q_pre_h_aux share
    ''' built from fixed monthly numbers, so its Q_rv_f_BW_aux is fan energy plus that share.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_4(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single
        Dim Luftwechsel_ANL As Single
        Dim e_rv_mech_0 As VarErgebnisse
        Dim d_rv_mech_0 As VarErgebnisse

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                ' Same choice of Anlagenluftwechsel as in type 1. An unmatched zone value leaves 0
                ' and zeroes both the fan energy and the Q_pre_h_aux share, since both scale with
                ' the full-load factor.
                Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                    Case 0
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                    Case 1
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                    Case 2
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                End Select

                ' This record drives both the full-load factor and the fan hour multiplier, as in
                ' type 1.
                d_rv_mech_0 = DLL_Zone.d_rv_mech_Normal

            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                    Case 0
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                    Case 1
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                    Case 2
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                End Select

                d_rv_mech_0 = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone

                'Vetraggeregelter Ventilator
                Dim fctr_0 As Single = 1
                'Zuschlag aufgrund Steuerung und Regelung (Tabelle A.25) WRG 953
                Dim Zuschlag_Anlage_1 As Single = 0
                'Zuschlag aufgrund Kanalnetz
                Dim Zuschlag_Anlage_2 As Single = 0
                'Grundwert bei voller Nutzung
                Dim Ventilator_Grundwert As Single = 0
                ' Base fan values are 0.55 and 0.35. With WLA_1_Baujahr = 1 they rise to 0.65 and
                ' 0.45, and an unmatched fan type ends at 0.1.
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1 'Zu-Abluft-Ventilator 
                        Ventilator_Grundwert = 0.55 '37	7
                    Case 2 'Ablufttrockner
                        Ventilator_Grundwert = 0.35 '37	8
                End Select
                'Baujahr
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1 'Ablufttrockner bzw. kleine Abluftgeräte; 1=ab01.01.2016, 0=bis 01.01.2016
                        Ventilator_Grundwert = Ventilator_Grundwert + 0.1 '37	8
                End Select

                Select Case Nutzung
                    ' The full-load factors use the type 1 formula. They feed both Q_Vent_aux and
                    ' Q_pre_h_aux below, so they must be computed before either.
                    Case VarNutzung.Nutz
                        'Volllast-Vollstunden
                        e_rv_mech_0.Januar = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Januar / (24 * Konstante.Anzahl_Tage.Januar)
                        e_rv_mech_0.Februar = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Februar / (24 * Konstante.Anzahl_Tage.Februar)
                        e_rv_mech_0.Maerz = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Maerz / (24 * Konstante.Anzahl_Tage.Maerz)
                        e_rv_mech_0.April = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.April / (24 * Konstante.Anzahl_Tage.April)
                        e_rv_mech_0.Mai = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Mai / (24 * Konstante.Anzahl_Tage.Mai)
                        e_rv_mech_0.Juni = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Juni / (24 * Konstante.Anzahl_Tage.Juni)
                        e_rv_mech_0.Juli = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Juli / (24 * Konstante.Anzahl_Tage.Juli)
                        e_rv_mech_0.August = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.August / (24 * Konstante.Anzahl_Tage.August)
                        e_rv_mech_0.September = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.September / (24 * Konstante.Anzahl_Tage.September)
                        e_rv_mech_0.Oktober = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Oktober / (24 * Konstante.Anzahl_Tage.Oktober)
                        e_rv_mech_0.November = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.November / (24 * Konstante.Anzahl_Tage.November)
                        e_rv_mech_0.Dezember = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Dezember / (24 * Konstante.Anzahl_Tage.Dezember)

                        ' With base 0.65, factor 0.5, volume 250, 24 h and d_rv_mech 31: 0.001 ×
                        ' 0.65 × 0.5 × 250 × 744 = 60.45 for January.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Januar * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Januar) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Februar * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Februar) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Maerz * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Maerz) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.April * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.April) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Mai * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Mai) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Juni * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Juni) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Juli * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Juli) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.August * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.August) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.September * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.September) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Oktober * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Oktober) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.November * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.November) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Dezember * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Dezember) * fctr_0
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)

                        ' The Q_pre_h_aux month is 0.001 × full-load factor × Lueftungsvolumen × a
                        ' fixed monthly number × 0.34; the fixed number does not depend on the
                        ' zone. For January with factor 0.5 and volume 250: 0.001 × 0.5 × 250 ×
                        ' 884.5 × 0.34 ≈ 37.59. May to September use 0.0, so those months are zero
                        ' whatever the volume.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar = 0.001 * e_rv_mech_0.Januar * .Lueftungsvolumen * 884.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar = 0.001 * e_rv_mech_0.Februar * .Lueftungsvolumen * 535.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz = 0.001 * e_rv_mech_0.Maerz * .Lueftungsvolumen * 241.4 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April = 0.001 * e_rv_mech_0.April * .Lueftungsvolumen * 27.5 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai = 0.001 * e_rv_mech_0.Mai * .Lueftungsvolumen * 0.0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni = 0.001 * e_rv_mech_0.Juni * .Lueftungsvolumen * 0.0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli = 0.001 * e_rv_mech_0.Juli * .Lueftungsvolumen * 0.0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August = 0.001 * e_rv_mech_0.August * .Lueftungsvolumen * 0.0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September = 0.001 * e_rv_mech_0.September * .Lueftungsvolumen * 0.0 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober = 0.001 * e_rv_mech_0.Oktober * .Lueftungsvolumen * 5.7 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November = 0.001 * e_rv_mech_0.November * .Lueftungsvolumen * 233.2 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember = 0.001 * e_rv_mech_0.Dezember * .Lueftungsvolumen * 873.6 * 0.34
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal)

                        ' Only Q_Reg_aux is zero for this type. It is still reset each run so that
                        ' the sum below never picks up a stale value.
                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)

                        ' The sum now includes the Q_pre_h_aux share. With the examples above,
                        ' January is 60.45 + 0 + 37.59 ≈ 98.04.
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

                        ' Same factor row and the same two conversions as in type 1, applied to
                        ' the larger type 4 total.
                        Dim fHS_i As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim fP_Ew_i As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, fHS_i)

                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)

                    Case VarNutzung.WE

                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 5 repeats the type 4 calculation with its own base values. It scales both Q_Vent_aux
    ''' and Q_pre_h_aux by the share of the total volume served, but leaves the full-load factors
    ''' unscaled.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_5(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single
        Dim Luftwechsel_ANL As Single
        Dim e_rv_mech_0 As VarErgebnisse
        Dim d_rv_mech_0 As VarErgebnisse

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                    Case 0
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                    Case 1
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                    Case 2
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                End Select

                d_rv_mech_0 = DLL_Zone.d_rv_mech_Normal

            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' The WE day count is taken from the normal profile here as well: 365 − 220 = 145.
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

                Select Case DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                    Case 0
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                    Case 1
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Bedarfsgefuehrt
                    Case 2
                        Luftwechsel_ANL = DLL_Zone.Nutzungsprofil_WE.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                End Select

                d_rv_mech_0 = DLL_Zone.d_rv_mech_WE
        End Select

        Try
            With DLL_Zone

                'Vetraggeregelter Ventilator
                Dim fctr_0 As Single = 1
                'Zuschlag aufgrund Steuerung und Regelung (Tabelle A.25)
                Dim Zuschlag_Anlage_1 As Single = 0
                'Zuschlag aufgrund Kanalnetz
                Dim Zuschlag_Anlage_2 As Single = 0
                ' Anteil_Gesamtvolumen is treated as a percentage. A value of 40 gives 0.4, 100
                ' leaves the results unscaled, and 0 zeroes every Q_Vent_aux and Q_pre_h_aux
                ' month.
                Dim Lueftungsvolumen_Anteil As Single = .Wohnungslueftung.Anteil_Gesamtvolumen / 100
                'Grundwert bei voller Nutzung
                Dim Ventilator_Grundwert As Single = 0
                ' Base fan values are 0.7 and 0.45, raised by 0.1 to 0.8 and 0.55 when
                ' WLA_1_Baujahr = 1.
                Select Case .Wohnungslueftung.WLA_1_Ventilatortyp
                    Case 1 'Zu-Abluft-Ventilator 
                        Ventilator_Grundwert = 0.7 '37	7
                    Case 2 'Ablufttrockner
                        Ventilator_Grundwert = 0.45 '37	8
                End Select
                'Baujahr
                Select Case .Wohnungslueftung.WLA_1_Baujahr
                    Case 1 'Ablufttrockner bzw. kleine Abluftgeräte; 1=ab01.01.2016, 0=bis 01.01.2016
                        Ventilator_Grundwert = Ventilator_Grundwert + 0.1 '37	8
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Volllast-Vollstunden
                        e_rv_mech_0.Januar = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Januar / (24 * Konstante.Anzahl_Tage.Januar)
                        e_rv_mech_0.Februar = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Februar / (24 * Konstante.Anzahl_Tage.Februar)
                        e_rv_mech_0.Maerz = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Maerz / (24 * Konstante.Anzahl_Tage.Maerz)
                        e_rv_mech_0.April = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.April / (24 * Konstante.Anzahl_Tage.April)
                        e_rv_mech_0.Mai = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Mai / (24 * Konstante.Anzahl_Tage.Mai)
                        e_rv_mech_0.Juni = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Juni / (24 * Konstante.Anzahl_Tage.Juni)
                        e_rv_mech_0.Juli = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Juli / (24 * Konstante.Anzahl_Tage.Juli)
                        e_rv_mech_0.August = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.August / (24 * Konstante.Anzahl_Tage.August)
                        e_rv_mech_0.September = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.September / (24 * Konstante.Anzahl_Tage.September)
                        e_rv_mech_0.Oktober = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Oktober / (24 * Konstante.Anzahl_Tage.Oktober)
                        e_rv_mech_0.November = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.November / (24 * Konstante.Anzahl_Tage.November)
                        e_rv_mech_0.Dezember = Luftwechsel_ANL * Nutzungsdauer * d_rv_mech_0.Dezember / (24 * Konstante.Anzahl_Tage.Dezember)

                        ' The type 4 formula times the volume share. With base 0.8, factor 0.5,
                        ' volume 250, 24 h, d_rv_mech 31 and share 0.4: 0.001 × 0.8 × 0.5 × 250 ×
                        ' 744 × 0.4 = 29.76.
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Januar = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Januar * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Januar) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Februar = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Februar * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Februar) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Maerz = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Maerz * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Maerz) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.April = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.April * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.April) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Mai = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Mai * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Mai) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juni = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Juni * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Juni) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Juli = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Juli * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Juli) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.August = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.August * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.August) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.September = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.September * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.September) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Oktober = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Oktober * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Oktober) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.November = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.November * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.November) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Dezember = 0.001 * (1 + Zuschlag_Anlage_1 + Zuschlag_Anlage_2) * Ventilator_Grundwert * e_rv_mech_0.Dezember * .Lueftungsvolumen * (Nutzungsdauer * d_rv_mech_0.Dezember) * fctr_0 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_Vent_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_Vent_aux_Normal)

                        ' Same fixed monthly numbers as in type 4, times the share. January with
                        ' share 0.4 gives about 37.59 × 0.4 ≈ 15.04, and May to September stay
                        ' zero.
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Januar = 0.001 * e_rv_mech_0.Januar * .Lueftungsvolumen * 884.5 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Februar = 0.001 * e_rv_mech_0.Februar * .Lueftungsvolumen * 535.5 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Maerz = 0.001 * e_rv_mech_0.Maerz * .Lueftungsvolumen * 241.4 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.April = 0.001 * e_rv_mech_0.April * .Lueftungsvolumen * 27.5 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Mai = 0.001 * e_rv_mech_0.Mai * .Lueftungsvolumen * 0.0 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juni = 0.001 * e_rv_mech_0.Juni * .Lueftungsvolumen * 0.0 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Juli = 0.001 * e_rv_mech_0.Juli * .Lueftungsvolumen * 0.0 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.August = 0.001 * e_rv_mech_0.August * .Lueftungsvolumen * 0.0 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.September = 0.001 * e_rv_mech_0.September * .Lueftungsvolumen * 0.0 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Oktober = 0.001 * e_rv_mech_0.Oktober * .Lueftungsvolumen * 5.7 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.November = 0.001 * e_rv_mech_0.November * .Lueftungsvolumen * 233.2 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Dezember = 0.001 * e_rv_mech_0.Dezember * .Lueftungsvolumen * 873.6 * 0.34 * Lueftungsvolumen_Anteil
                        DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_pre_h_aux_Normal)

                        DLL_Zone_Ergebnisse.Q_Reg_aux_Normal = Nullnummer(0)

                        ' With the examples above, January totals 29.76 + 0 + 15.04 = 44.80. The
                        ' share therefore scales the whole total, because both non-zero parts
                        ' carry it.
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

                        ' Same row 10 factors as types 1 and 4; the volume share reaches
                        ' Q_rv_f_HW_aux and Q_rv_p_aux only through the total.
                        Dim fHS_i As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim fP_Ew_i As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        DLL_Zone_Ergebnisse.Q_rv_f_HW_aux_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal, fHS_i)

                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Januar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Januar * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Februar = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Februar * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Maerz = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Maerz * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.April = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.April * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Mai = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Mai * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juni = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juni * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Juli = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Juli * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.August = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.August * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.September = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.September * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Oktober = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Oktober * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.November = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.November * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Dezember = DLL_Zone_Ergebnisse.Q_rv_f_BW_aux_Normal.Dezember * (fP_Ew_i / fHS_i)
                        DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_rv_p_aux_Normal)

                    Case VarNutzung.WE

                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 6 resolves daily hours and days for the selected profile like the other types. A Nutz
    ''' window from 0 to 24 gives the full 24 h.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_6(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                ' As elsewhere, the WE day count is 365 minus the normal profile's days.
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 7 reads the same clock window fields. A window from 8 to 8 counts as 0 h, not 24 h,
    ''' because equal values hit the first branch of Berechnung_Nutzungsdauer.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_7(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 8 resolves hours and days the same way. A window from 18 to 2 wraps to 24 − 18 + 2 = 8
    ''' h.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_8(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 9 uses the same derivation. An end value above 24, such as 6 to 25, matches no branch
    ''' of Berechnung_Nutzungsdauer and yields 0 h.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_9(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 10 derives hours and days for the profile chosen by Nutzung, with the WE day count
    ''' taken from the normal profile.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_10(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 11 resolves its values like type 10. A Nutz window from 5 to 23 gives 18 h.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_11(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Type 12 resolves its values like the other types. For WE, 365 − 0 normal days gives 365
    ''' days.
    ''' </summary>
    Public Sub Berechnung_Wohnungslueftung_12(Nutzung As VarNutzung)
        Dim Nutzungsdauer As Single
        Dim Betriebstage_RLT As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung


            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_WLA_bis)
                Betriebstage_RLT = 365 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung

        End Select

        Try
            With DLL_Zone

                Select Case Nutzung
                    Case VarNutzung.Nutz
                    Case VarNutzung.WE
                End Select

            End With


        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)


    End Sub
#End Region

#Region "Allgemeine Formeln"
    ''' <summary>
    ''' Fills all twelve months and Jahr with the same value. Jahr is not twelve times that value:
    ''' Nullnummer(5) has Jahr 5, while Jahressumme of the same record gives 60. With 0, as used
    ''' throughout this class, the two agree.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As VarErgebnisse
        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Wert
    End Function

    ''' <summary>
    ''' Sums only the twelve month fields and ignores the argument's Jahr. A record with a stale
    ''' Jahr therefore still yields the correct annual total, for example twelve months of 2.5 give
    ''' 30.
    ''' </summary>
    Public Function Jahressumme(Wert As VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Divides each month by Faktor and rebuilds Jahr from the divided months instead of dividing
    ''' the old Jahr; 110 in January with Faktor 1.1 gives 100. Because Single division does not
    ''' throw, a Faktor of 0 gives Infinity, or NaN for a zero month.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As VarErgebnisse, Faktor As Single) As VarErgebnisse
        Berechnung_Heizwert.Januar = Wert.Januar / Faktor
        Berechnung_Heizwert.Februar = Wert.Februar / Faktor
        Berechnung_Heizwert.Maerz = Wert.Maerz / Faktor
        Berechnung_Heizwert.April = Wert.April / Faktor
        Berechnung_Heizwert.Mai = Wert.Mai / Faktor
        Berechnung_Heizwert.Juni = Wert.Juni / Faktor
        Berechnung_Heizwert.Juli = Wert.Juli / Faktor
        Berechnung_Heizwert.August = Wert.August / Faktor
        Berechnung_Heizwert.September = Wert.September / Faktor
        Berechnung_Heizwert.Oktober = Wert.Oktober / Faktor
        Berechnung_Heizwert.November = Wert.November / Faktor
        Berechnung_Heizwert.Dezember = Wert.Dezember / Faktor
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)
    End Function

    ''' <summary>
    ''' Hours between a start and an end value on a 24-hour clock. Equal values give 0, and an end
    ''' after the start gives the difference, so 8 to 17 gives 9. A start after the end wraps over
    ''' midnight: 22 to 6 gives 24 − 22 + 6 = 8. An end above 24 with an earlier start matches no
    ''' branch and returns the Single default 0.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        If (Ende > Anfang) And (Ende <= 24) Then Berechnung_Nutzungsdauer = Ende - Anfang
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende
    End Function

    ''' <summary>
    ''' Nutz selects Nutzungsprofil_Normal, d_rv_mech_Normal and the _Normal result fields; WE
    ''' selects the _WE counterparts. Any other value, including the default 0, matches no Case in
    ''' this class, so nothing is computed or cleared.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        WE = 2
    End Enum

#End Region

End Class
