' Computes one zone's monthly heating and cooling balance terms: internal heat gains from the
' active use profile, a reduction of the heating sinks for zones used on fewer than 365 days a
' year, and the monthly heating and cooling demands built from these. Every function fills a
' VarErgebnisse with twelve monthly fields and a Jahr field, starting from Nullnummer(0), and
' reads zone data (net floor area, Bauart_Wert, use profiles, Konditonierung) from the shared
' DLL_Zone. Berechnung_Heizwaermebedarf takes delta_Q_C_b as an input, so Berechnung_delta_Q_C_b
' must run first, with the same Q_sink and Q_source. Both of them, and Berechnung_Kuehlbedarf, get
' their monthly utilisation factors from Berechnung_Ausnutzungsgrad. DLL_Zone.Konditonierung
' decides whether the heating demand, the cooling demand or both come out nonzero.
Imports System
Imports System.Math
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2025

#Region "Nutzenergie Wärme (12112)"

#Region "3.5.3.3 Quellen- und senkenseitige Wärmebilanz (13128)"

#Region "Interne Wärmequellen (Geräte, Personen, Beleuchtung) (14123)"

    ''' <summary>
    ''' Monthly internal gains scale with the month's day count: profile gain times net floor area,
    ''' divided by 1000, times Anzahl_Tage of that month, times the share Bilanzanteil. Example:
    ''' gain 30, area 100 m², 31 days and Bilanzanteil 1 give 30 * 100 / 1000 * 31 * 1 = 93 for
    ''' January. Months with fewer days get proportionally less.
    ''' </summary>
    Public Function Berechnung_Source_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
        Dim dummy_Source_Q_L_WB As VarErgebnisse
        ' Starting from Nullnummer(0) means any Nutzung other than Nutz or WE returns this
        ' starting value unchanged in every month and in Jahr.
        dummy_Source_Q_L_WB = Nullnummer(0)
        ' Nutz reads Nutzungsprofil_Normal and WE reads Nutzungsprofil_WE. The two branches are
        ' otherwise identical, so a change to the formula has to be made in both.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The division by 1000 comes before the day count, and Bilanzanteil is applied
                ' last, so a Bilanzanteil of 0 zeroes every month whatever the profile value.
                dummy_Source_Q_L_WB.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                dummy_Source_Q_L_WB.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                dummy_Source_Q_L_WB.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                dummy_Source_Q_L_WB.April = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.April * Bilanzanteil
                dummy_Source_Q_L_WB.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                dummy_Source_Q_L_WB.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                dummy_Source_Q_L_WB.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                dummy_Source_Q_L_WB.August = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.August * Bilanzanteil
                dummy_Source_Q_L_WB.September = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.September * Bilanzanteil
                dummy_Source_Q_L_WB.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                dummy_Source_Q_L_WB.November = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.November * Bilanzanteil
                dummy_Source_Q_L_WB.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                ' Jahr is the plain sum of the twelve months just set. It is not computed from the
                ' daily value times 365.
                dummy_Source_Q_L_WB.Jahr = dummy_Source_Q_L_WB.Januar + dummy_Source_Q_L_WB.Februar + dummy_Source_Q_L_WB.Maerz + dummy_Source_Q_L_WB.April + dummy_Source_Q_L_WB.Mai + dummy_Source_Q_L_WB.Juni + dummy_Source_Q_L_WB.Juli + dummy_Source_Q_L_WB.August + dummy_Source_Q_L_WB.September + dummy_Source_Q_L_WB.Oktober + dummy_Source_Q_L_WB.November + dummy_Source_Q_L_WB.Dezember
            ' Same formula as the Nutz branch, but it uses the WE profile's internal gain.
            Case VarNutzung.WE
                dummy_Source_Q_L_WB.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                dummy_Source_Q_L_WB.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                dummy_Source_Q_L_WB.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                dummy_Source_Q_L_WB.April = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.April * Bilanzanteil
                dummy_Source_Q_L_WB.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                dummy_Source_Q_L_WB.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                dummy_Source_Q_L_WB.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                dummy_Source_Q_L_WB.August = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.August * Bilanzanteil
                dummy_Source_Q_L_WB.September = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.September * Bilanzanteil
                dummy_Source_Q_L_WB.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                dummy_Source_Q_L_WB.November = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.November * Bilanzanteil
                dummy_Source_Q_L_WB.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000.0F * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                dummy_Source_Q_L_WB.Jahr = dummy_Source_Q_L_WB.Januar + dummy_Source_Q_L_WB.Februar + dummy_Source_Q_L_WB.Maerz + dummy_Source_Q_L_WB.April + dummy_Source_Q_L_WB.Mai + dummy_Source_Q_L_WB.Juni + dummy_Source_Q_L_WB.Juli + dummy_Source_Q_L_WB.August + dummy_Source_Q_L_WB.September + dummy_Source_Q_L_WB.Oktober + dummy_Source_Q_L_WB.November + dummy_Source_Q_L_WB.Dezember
        End Select

        Return dummy_Source_Q_L_WB
    End Function

#End Region

#Region "Interne Wärmequellen (Geräte, Personen, Beleuchtung) (14123)"
    ''' <summary>
    ''' Only Juli and September are filled. Each holds the profile gain times net floor area divided
    ''' by 24, times Bilanzanteil, with no day count. Example: gain 30, area 100 and Bilanzanteil 1
    ''' give 30 * 100 / 24 = 125. The other ten months and Jahr keep the Nullnummer(0) starting
    ''' value, so the result cannot be summed or compared like the output of
    ''' Berechnung_Source_Q_L_WB.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
        Dim dummy_Source_Q_L_WB As VarErgebnisse
        dummy_Source_Q_L_WB = Nullnummer(0)
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Juli and September get the same value because neither term depends on the month.
                dummy_Source_Q_L_WB.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24.0F * Bilanzanteil
                dummy_Source_Q_L_WB.September = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24.0F * Bilanzanteil
            Case VarNutzung.WE
                dummy_Source_Q_L_WB.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24.0F * Bilanzanteil
                dummy_Source_Q_L_WB.September = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24.0F * Bilanzanteil
        End Select
        ' If Nutzung is neither Nutz nor WE, even Juli and September keep their starting values.
        Return dummy_Source_Q_L_WB
    End Function
#End Region

#End Region

#Region "3.5.4 Abminderung der Heiz- und Raumlufttechnikwärmesenken (13129)"

#Region "Abminderung der Wärmesenken (14183)"
    ''' <summary>
    ''' Returns the monthly reduction of the heating sink for zones with fewer than 365 yearly use
    ''' days. Each month takes the smallest of three bounds and is forced to 0 when the setpoint is
    ''' below v_i_h. Jahresnutzungstage of 365 or more, or Normal = True, give Nullnummer(0). The
    ''' result feeds Berechnung_Heizwaermebedarf as delta_Q_C_b, and Jahr is never set here.
    ''' </summary>
    Public Function Berechnung_delta_Q_C_b(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal v_i_h As VarErgebnisse, ByVal Normal As Boolean) As VarErgebnisse


        Dim dummy_delta_Q_C_b As VarErgebnisse
        Dim C As Single
        Dim Solltemperatur As Single
        Dim Absenkung As Single
        Dim Nichtnutzungstage_pro_Woche As Single
        Dim ausnutzungsgrad As VarErgebnisse
        Dim Jahresnutzungstage As Single
        Dim Differenz_zu_365_Tage As Single
        Dim Anzahl_Nutzungstage As VarErgebnisse
        Dim Anzahl_Nicht_Nutzungstage As VarErgebnisse

        ' C scales Bauart_Wert by net floor area and divides by 1000. Example: Bauart_Wert 50 and
        ' area 100 give C = 5.
        C = Me.DLL_Zone.Bauart_Wert / 1000.0F * Me.DLL_Zone.Nettoflaeche

        ' The yearly use-day count always comes from Nutzungsprofil_Normal, even when Nutzung is
        ' WE. Only the setpoint and setback below follow the chosen profile.
        Jahresnutzungstage = Me.DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
        Differenz_zu_365_Tage = Jahresnutzungstage - 365

        ' Berechnung_Anzahl_Nichtnutzungstage supplies the per-month non-use day count that scales
        ' the first two bounds. The use-day result is fetched as well.
        Anzahl_Nutzungstage = Berechnung_Anzahl_Nutzungstage()
        Anzahl_Nicht_Nutzungstage = Berechnung_Anzahl_Nichtnutzungstage()

        dummy_delta_Q_C_b = Nullnummer(0)

        ' Only zones used on fewer than 365 days get a reduction. A zone in use every day has no
        ' non-use days and keeps the starting values.
        If Jahresnutzungstage < 365 Then
            Select Case Nutzung
                Case VarNutzung.Nutz
                    Solltemperatur = Me.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                    Absenkung = DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb
                    ' Non-use days per week come from the yearly ratio. Example: 250 use days give
                    ' (1 - 250/365) * 7 ≈ 2.2055. Because Jahresnutzungstage is below 365 in this
                    ' branch, the value is positive for any non-negative day count.
                    Nichtnutzungstage_pro_Woche = (1.0F - Jahresnutzungstage / 365) * 7.0F
                Case VarNutzung.WE
                    Solltemperatur = Me.DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                    Absenkung = DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb
                    Nichtnutzungstage_pro_Woche = (1.0F - Jahresnutzungstage / 365) * 7.0F
            End Select

            ' The False flag selects the heating utilisation factor, the same call
            ' Berechnung_Heizwaermebedarf makes, so both see identical utilisation factors for the same
            ' Q_sink and Q_source.
            ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source, False)

            ' With Normal True the result is Nullnummer(0) even when there are fewer than 365 use
            ' days. The utilisation factor above is still computed.
            If Normal = True Then
                dummy_delta_Q_C_b = Nullnummer(0)
            Else
                With dummy_delta_Q_C_b
                    ' Three bounds take the smallest value: twice the gap between the setpoint and
                    ' v_i_h, the setback Absenkung, and the sink left after used gains, Q_sink -
                    ' ausnutzungsgrad * Q_source. The first two are scaled by C and by non-use days per
                    ' Nichtnutzungstage_pro_Woche. The third bound equals the heating demand before
                    ' reduction, so with the same inputs the reduction cannot push that demand
                    ' below zero.
                    .Januar = Math.Min(C * 2 * (Solltemperatur - v_i_h.Januar) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Januar, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Januar, Q_sink.Januar - ausnutzungsgrad.Januar * Q_source.Januar))
                    ' Worked month: C = 5, setpoint 21, v_i_h 15, Absenkung 4, 9 non-use days,
                    ' 2.2055 per week, Q_sink 1000, utilisation 0.9 and Q_source 500. First bound
                    ' 5*2*6/2.2055*9 ≈ 244.8, second 5*4/2.2055*9 ≈ 81.6, third 1000 - 450 = 550,
                    ' so the month gets 81.6. The zeroing line drops any negative first bound when
                    ' the internal temperature is above the setpoint.
                    If Solltemperatur < v_i_h.Januar Then .Januar = 0
                    .Februar = Math.Min(C * 2 * (Solltemperatur - v_i_h.Februar) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Februar, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Februar, Q_sink.Februar - ausnutzungsgrad.Februar * Q_source.Februar))
                    If Solltemperatur < v_i_h.Februar Then .Februar = 0
                    .Maerz = Math.Min(C * 2 * (Solltemperatur - v_i_h.Maerz) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Maerz, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Maerz, Q_sink.Maerz - ausnutzungsgrad.Maerz * Q_source.Maerz))
                    If Solltemperatur < v_i_h.Maerz Then .Maerz = 0
                    .April = Math.Min(C * 2 * (Solltemperatur - v_i_h.April) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.April, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.April, Q_sink.April - ausnutzungsgrad.April * Q_source.April))
                    If Solltemperatur < v_i_h.April Then .April = 0
                    .Mai = Math.Min(C * 2 * (Solltemperatur - v_i_h.Mai) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Mai, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Mai, Q_sink.Mai - ausnutzungsgrad.Mai * Q_source.Mai))
                    If Solltemperatur < v_i_h.Mai Then .Mai = 0
                    .Juni = Math.Min(C * 2 * (Solltemperatur - v_i_h.Juni) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Juni, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Juni, Q_sink.Juni - ausnutzungsgrad.Juni * Q_source.Juni))
                    If Solltemperatur < v_i_h.Juni Then .Juni = 0
                    .Juli = Math.Min(C * 2 * (Solltemperatur - v_i_h.Juli) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Juli, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Juli, Q_sink.Juli - ausnutzungsgrad.Juli * Q_source.Juli))
                    If Solltemperatur < v_i_h.Juli Then .Juli = 0
                    .August = Math.Min(C * 2 * (Solltemperatur - v_i_h.August) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.August, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.August, Q_sink.August - ausnutzungsgrad.August * Q_source.August))
                    If Solltemperatur < v_i_h.August Then .August = 0
                    .September = Math.Min(C * 2 * (Solltemperatur - v_i_h.September) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.September, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.September, Q_sink.September - ausnutzungsgrad.September * Q_source.September))
                    If Solltemperatur < v_i_h.September Then .September = 0
                    .Oktober = Math.Min(C * 2 * (Solltemperatur - v_i_h.Oktober) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Oktober, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Oktober, Q_sink.Oktober - ausnutzungsgrad.Oktober * Q_source.Oktober))
                    If Solltemperatur < v_i_h.Oktober Then .Oktober = 0
                    .November = Math.Min(C * 2 * (Solltemperatur - v_i_h.November) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.November, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.November, Q_sink.November - ausnutzungsgrad.November * Q_source.November))
                    If Solltemperatur < v_i_h.November Then .November = 0
                    .Dezember = Math.Min(C * 2 * (Solltemperatur - v_i_h.Dezember) / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Dezember, Math.Min(C * Absenkung / Nichtnutzungstage_pro_Woche * Anzahl_Nicht_Nutzungstage.Dezember, Q_sink.Dezember - ausnutzungsgrad.Dezember * Q_source.Dezember))
                    If Solltemperatur < v_i_h.Dezember Then .Dezember = 0
                End With
            End If
        Else
            ' The fewer-than-365 check failed, so the reduction stays at the starting value in
            ' every month.
            dummy_delta_Q_C_b = Nullnummer(0)
        End If

        ' Jahr is never summed here, so callers that need a yearly reduction must add the months
        ' themselves.
        Return dummy_delta_Q_C_b
    End Function
#End Region

#End Region

#Region "3.5.5 Anlagentechnische Aufteilung, Endenergie sowie Primärenergieverbrauch (13130)"

#Region "3.5.5.2 Berechnung des Heizwärmebedarf (14260)"
    ''' <summary>
    ''' Monthly heating demand is the sink minus the utilised share of the sources minus the
    ''' reduction delta_Q_C_b. Values below 0.1 are set to 0 and Jahr is their sum. It is only
    ''' computed for Konditonierung 1 or 3, and v_i_h is taken but not read.
    ''' </summary>
    Public Function Berechnung_Heizwaermebedarf(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal delta_Q_C_b As VarErgebnisse, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        Dim dummy_Heizwaermebedarf As VarErgebnisse

        Try
            Dim con As Single
            dummy_Heizwaermebedarf = Nullnummer(0)

            ' Konditonierung is held in a Single and compared with the whole numbers 0 to 3 below.
            ' Any other value falls through both branches and returns Nullnummer(0).
            con = Me.DLL_Zone.Konditonierung

            ' Modes 0 and 2 give no heating demand. Berechnung_Kuehlbedarf computes for 2 and 3,
            ' so mode 3 is the only one where both demands can be nonzero.
            If con = 0 Or con = 2 Then
                dummy_Heizwaermebedarf = Nullnummer(0)
            ElseIf con = 1 Or con = 3 Then
                Dim ausnutzungsgrad As VarErgebnisse
                ' The heating flag False matches the call in Berechnung_delta_Q_C_b. With the same
                ' Q_sink and Q_source, the reduction's third bound equals the demand before
                ' reduction computed here.
                ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source, False)
                With dummy_Heizwaermebedarf
                    ' Continuing the worked month from Berechnung_delta_Q_C_b: 1000 - 0.9 * 500 -
                    ' 81.6 = 468.4.
                    .Januar = Q_sink.Januar - ausnutzungsgrad.Januar * Q_source.Januar - delta_Q_C_b.Januar
                    .Februar = Q_sink.Februar - ausnutzungsgrad.Februar * Q_source.Februar - delta_Q_C_b.Februar
                    .Maerz = Q_sink.Maerz - ausnutzungsgrad.Maerz * Q_source.Maerz - delta_Q_C_b.Maerz
                    .April = Q_sink.April - ausnutzungsgrad.April * Q_source.April - delta_Q_C_b.April
                    .Mai = Q_sink.Mai - ausnutzungsgrad.Mai * Q_source.Mai - delta_Q_C_b.Mai
                    .Juni = Q_sink.Juni - ausnutzungsgrad.Juni * Q_source.Juni - delta_Q_C_b.Juni
                    .Juli = Q_sink.Juli - ausnutzungsgrad.Juli * Q_source.Juli - delta_Q_C_b.Juli
                    .August = Q_sink.August - ausnutzungsgrad.August * Q_source.August - delta_Q_C_b.August
                    .September = Q_sink.September - ausnutzungsgrad.September * Q_source.September - delta_Q_C_b.September
                    .Oktober = Q_sink.Oktober - ausnutzungsgrad.Oktober * Q_source.Oktober - delta_Q_C_b.Oktober
                    .November = Q_sink.November - ausnutzungsgrad.November * Q_source.November - delta_Q_C_b.November
                    .Dezember = Q_sink.Dezember - ausnutzungsgrad.Dezember * Q_source.Dezember - delta_Q_C_b.Dezember
                    ' Setting values below 0.1 to 0 covers both negative results (sources
                    ' exceeding sinks) and tiny float residues, so no month reports a demand
                    ' between 0 and 0.1.
                    If .Januar < 0.1 Then .Januar = 0
                    If .Februar < 0.1 Then .Februar = 0
                    If .Maerz < 0.1 Then .Maerz = 0
                    If .April < 0.1 Then .April = 0
                    If .Mai < 0.1 Then .Mai = 0
                    If .Juni < 0.1 Then .Juni = 0
                    If .Juli < 0.1 Then .Juli = 0
                    If .August < 0.1 Then .August = 0
                    If .September < 0.1 Then .September = 0
                    If .Oktober < 0.1 Then .Oktober = 0
                    If .November < 0.1 Then .November = 0
                    If .Dezember < 0.1 Then .Dezember = 0
                    ' Jahr is summed after the monthly zeroing, so negative months cannot lower
                    ' the yearly total.
                    .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                End With
            End If

        Catch ex As Exception
            ' Errors are shown in a message box with message and stack trace and are not rethrown.
            ' The function still returns whatever months were filled before the failure, so
            ' callers cannot tell a failed run from a real result.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        Finally

        End Try
        ' If Berechnung_Ausnutzungsgrad throws, this returns the Nullnummer(0) starting value.
        Return dummy_Heizwaermebedarf
    End Function
#End Region

#Region "3.5.5.4 Berechnung des Kühlbedarf (18484)"

    ''' <summary>
    ''' Monthly cooling demand is the unused share (1 - ausnutzungsgrad) of the cooling-side sources.
    ''' </summary>
    Public Function Berechnung_Kuehlbedarf(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal Q_source_Kuehl As VarErgebnisse, ByVal v_i_h As VarErgebnisse) As VarErgebnisse

        ' Q_sink and Q_source only feed the utilisation factor, and Q_source_Kuehl is the amount
        ' scaled by its unused share. v_i_h is taken but not read.
        Dim dummy_Kuehlbedarf As VarErgebnisse

        Try
            Dim con As Single
            dummy_Kuehlbedarf = Nullnummer(0)

            con = Me.DLL_Zone.Konditonierung

            ' Modes 0 and 1 give no cooling demand and modes 2 and 3 compute it, mirroring the
            ' heating switch with the roles of 1 and 2 swapped.
            If con = 0 Or con = 1 Then
                dummy_Kuehlbedarf = Nullnummer(0)
            ElseIf con = 2 Or con = 3 Then
                Dim ausnutzungsgrad As VarErgebnisse
                ' ausnutzungsgrad comes from Q_sink and Q_source with the cooling flag, but it is applied to
                ' Q_source_Kuehl. Callers must pass all three for the same month set.
                ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source, True)
                With dummy_Kuehlbedarf
                    ' Example: ausnutzungsgrad 0.8 and Q_source_Kuehl 600 give (1 - 0.8) * 600 =
                    ' 120. With ausnutzungsgrad 0.95 and 1.5 it is 0.075, which the next check
                    ' sets to 0.
                    .Januar = (1.0F - ausnutzungsgrad.Januar) * Q_source_Kuehl.Januar
                    .Februar = (1.0F - ausnutzungsgrad.Februar) * Q_source_Kuehl.Februar
                    .Maerz = (1.0F - ausnutzungsgrad.Maerz) * Q_source_Kuehl.Maerz
                    .April = (1.0F - ausnutzungsgrad.April) * Q_source_Kuehl.April
                    .Mai = (1.0F - ausnutzungsgrad.Mai) * Q_source_Kuehl.Mai
                    .Juni = (1.0F - ausnutzungsgrad.Juni) * Q_source_Kuehl.Juni
                    .Juli = (1.0F - ausnutzungsgrad.Juli) * Q_source_Kuehl.Juli
                    .August = (1.0F - ausnutzungsgrad.August) * Q_source_Kuehl.August
                    .September = (1.0F - ausnutzungsgrad.September) * Q_source_Kuehl.September
                    .Oktober = (1.0F - ausnutzungsgrad.Oktober) * Q_source_Kuehl.Oktober
                    .November = (1.0F - ausnutzungsgrad.November) * Q_source_Kuehl.November
                    .Dezember = (1.0F - ausnutzungsgrad.Dezember) * Q_source_Kuehl.Dezember
                    ' Values below 0.1, including every negative product, are set to 0. This runs
                    ' before the ausnutzungsgrad check that follows, and both only ever set months
                    ' to zero.
                    If .Januar < 0.1 Then .Januar = 0
                    If .Februar < 0.1 Then .Februar = 0
                    If .Maerz < 0.1 Then .Maerz = 0
                    If .April < 0.1 Then .April = 0
                    If .Mai < 0.1 Then .Mai = 0
                    If .Juni < 0.1 Then .Juni = 0
                    If .Juli < 0.1 Then .Juli = 0
                    If .August < 0.1 Then .August = 0
                    If .September < 0.1 Then .September = 0
                    If .Oktober < 0.1 Then .Oktober = 0
                    If .November < 0.1 Then .November = 0
                    If .Dezember < 0.1 Then .Dezember = 0
                    ' This check is needed beside the 0.1 check because a negative Q_source_Kuehl
                    ' with ausnutzungsgrad above 1 gives a positive product. For example, ausnutzungsgrad 1.2 and
                    ' Q_source_Kuehl -10 give 2.0, which passes the 0.1 check but is zeroed here.
                    If ausnutzungsgrad.Januar >= 1.0F Then .Januar = 0
                    If ausnutzungsgrad.Februar >= 1.0F Then .Februar = 0
                    If ausnutzungsgrad.Maerz >= 1.0F Then .Maerz = 0
                    If ausnutzungsgrad.April >= 1.0F Then .April = 0
                    If ausnutzungsgrad.Mai >= 1.0F Then .Mai = 0
                    If ausnutzungsgrad.Juni >= 1.0F Then .Juni = 0
                    If ausnutzungsgrad.Juli >= 1.0F Then .Juli = 0
                    If ausnutzungsgrad.August >= 1.0F Then .August = 0
                    If ausnutzungsgrad.September >= 1.0F Then .September = 0
                    If ausnutzungsgrad.Oktober >= 1.0F Then .Oktober = 0
                    If ausnutzungsgrad.November >= 1.0F Then .November = 0
                    If ausnutzungsgrad.Dezember >= 1.0F Then .Dezember = 0
                    ' Jahr is summed only after both zeroing passes, so it contains only months
                    ' that survived both checks.
                    .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                End With
            End If

        Catch ex As Exception
            ' As in Berechnung_Heizwaermebedarf, the error is shown in a message box and
            ' swallowed, and the partly filled result is still returned.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        Finally

        End Try
        ' For modes other than 2 or 3, or on an early failure, this is the Nullnummer(0) starting
        ' value.
        Return dummy_Kuehlbedarf
    End Function

#End Region

#End Region

#End Region

End Class
