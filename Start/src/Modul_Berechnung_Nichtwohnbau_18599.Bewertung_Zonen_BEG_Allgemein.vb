' Turns stored building results in VB_Allgemein.Bewertung into evaluation texts, ratios and
' comparison values. One routine labels mean U-value percentages for three setpoint groups and
' three component kinds as met, not met or not evaluated. A zone routine copies zone counts from
' Nichtwohnbau_U_Durchschnitt, derives met-zone percentages and then calls its own text routine.
' Two routines fill Bewertung.KfW with actual versus reference energy, transmission and CO2
' values, one from the multi-zone building and one from the single-zone building. Among these
' routines only the zone routine sets U_Durchschnitt_Erfuellt to True and the others only clear
' it, so the building text routine's failures survive only if it runs after the zone routine.
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Runs nine checks of the same shape: setpoint groups 1 to 3, each for opaque, transparent and
    ''' light-band components. A group with area above zero gets the met or not-met text, and a
    ''' group without area gets the no-evaluation text. Nothing here sets U_Durchschnitt_Erfuellt to
    ''' True, so its starting value must come from the caller.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_U_Durchschnitt_Gebaeude_Bewertung_Text()

        ' All reads and writes go to the shared VB_Allgemein object, and the results are passed
        ' back only through its Bewertung fields.
        With VB_Allgemein

            ' Opake
            If .Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                ' The percent is read as stored and is not derived here. Example: 100 counts as
                ' met because the bound is inclusive, and 100.01 counts as not met.
                If .Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    ' A pass leaves the flag as it was, so a single failing group out of the nine
                    ' is enough to leave it False.
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                ' An area of zero or below gives neither pass nor fail and leaves the flag
                ' unchanged, so a building with no component of this kind is not marked as
                ' failing.
                .Bewertung.U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If

            ' Transparente
            If .Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                ' Same inclusive bound as the opaque check, applied to the transparent percent of
                ' setpoint group 1.
                If .Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If

            ' Lichtbänder
            If .Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                ' Same rule for light bands of setpoint group 1, using their own area as the gate.
                If .Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If


            ' Opake
            If .Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                ' Setpoint group 2 repeats the three checks against its own area, percent and text
                ' fields.
                If .Bewertung.U_Durchschnitt_Solltemp_2_Opak_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If

            ' Transparente
            If .Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                If .Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If

            ' Lichtbänder
            If .Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                If .Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If


            ' Opake
            If .Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                ' Setpoint group 3 repeats the pattern one more time, and this is the last place
                ' this routine can clear the shared flag.
                If .Bewertung.U_Durchschnitt_Solltemp_3_Opak_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If

            ' Transparente
            If .Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                If .Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                .Bewertung.U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If

            ' Lichtbänder
            If .Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist
                If .Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Prozent <= 100 Then 'wenn prozentualer Wert kleiner gleich 100% ist dann Anforderung eingehalten
                    .Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                Else
                    .Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If
            Else
                ' A missing light-band area in group 3 only sets the no-evaluation text, so the
                ' flag keeps whatever the earlier eight checks left.
                .Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text = MySprache(My.Settings.Beschriftung_keine_Bewertung)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Flaeche only decides whether the evaluation runs at all and is not used in any calculation.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_Zonen(ByVal Flaeche As Single)

        ' Every zone field is reset before the gate is tested, so a call with Flaeche of zero or
        ' below leaves zeros and an empty text instead of values from an earlier run.
        With VB_Allgemein

            ' This is the only assignment of True to the flag in these routines. Later failures,
            ' whether from the source data or from the text routine, clear it again.
            .Bewertung.U_Durchschnitt_Erfuellt = True
            .Bewertung.U_Durchschnitt_Zonen_vorh = 0
            .Bewertung.U_Durchschnitt_Zonen_Opake_erfuellt = 0
            .Bewertung.U_Durchschnitt_Zonen_Opake_Prozent = 0
            .Bewertung.U_Durchschnitt_Zonen_Transparent_erfuellt = 0
            .Bewertung.U_Durchschnitt_Zonen_Transparent_Prozent = 0
            .Bewertung.U_Durchschnitt_Zonen_Lichtband_erfuellt = 0
            .Bewertung.U_Durchschnitt_Zonen_Lichtband_Prozent = 0
            ' The text stays empty when Flaeche is not positive, because the text routine is
            ' called only inside the branch below.
            .Bewertung.U_Durchschnitt_Zonen_Bewertung_Text = ""

            If Flaeche > 0 Then 'Anforderung kann nur bewertet werden, wenn Bauteilfläche vorhanden ist

                ' The number of zones present is the common divisor for all three ratios that
                ' follow.
                .Bewertung.U_Durchschnitt_Zonen_vorh = .Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh
                .Bewertung.U_Durchschnitt_Zonen_Opake_erfuellt = .Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt
                ' Percentages are zones that meet the requirement divided by zones present, times
                ' 100. For example, 4 zones with 4 met gives 100, and 4 zones with 2 met gives
                ' 50. The result equals 100 only when both counts are equal.
                .Bewertung.U_Durchschnitt_Zonen_Opake_Prozent = .Bewertung.U_Durchschnitt_Zonen_Opake_erfuellt / .Bewertung.U_Durchschnitt_Zonen_vorh * 100
                ' Transparent zones use the same ratio. Example: 3 of 4 zones met gives 75.
                .Bewertung.U_Durchschnitt_Zonen_Transparent_erfuellt = .Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt
                .Bewertung.U_Durchschnitt_Zonen_Transparent_Prozent = .Bewertung.U_Durchschnitt_Zonen_Transparent_erfuellt / .Bewertung.U_Durchschnitt_Zonen_vorh * 100
                ' Light-band zones also divide by the total zone count rather than by a separate
                ' light-band count.
                .Bewertung.U_Durchschnitt_Zonen_Lichtband_erfuellt = .Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt
                .Bewertung.U_Durchschnitt_Zonen_Lichtband_Prozent = .Bewertung.U_Durchschnitt_Zonen_Lichtband_erfuellt / .Bewertung.U_Durchschnitt_Zonen_vorh * 100

                ' Only a False result is passed on. A True in the source changes nothing, because
                ' the flag was already set True above.
                If .Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False Then
                    .Bewertung.U_Durchschnitt_Erfuellt = False
                End If

                'Bewertungstext "Anforderung erfüllt" oder "Anforderung nicht erfüllt"
                Call Berechnen_NWB_18599_Bewertung_Zonen_Bewertung_Text()
            End If
        End With

    End Sub
    ''' <summary>
    ''' The requirement counts as met only when all three zone percentages equal 100. Example:
    ''' opaque 100, transparent 100 and light band 75 gives the not-met text and clears the flag.
    ''' Called on its own, it judges whatever percentages are already stored.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_Zonen_Bewertung_Text()

        With VB_Allgemein

            ' The exact comparison with 100 works because equal counts divide to exactly 1. Any
            ' lower ratio gives the failure text and clears the overall flag.
            If .Bewertung.U_Durchschnitt_Zonen_Opake_Prozent = 100 And .Bewertung.U_Durchschnitt_Zonen_Transparent_Prozent = 100 And .Bewertung.U_Durchschnitt_Zonen_Lichtband_Prozent = 100 Then
                .Bewertung.U_Durchschnitt_Zonen_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt)
            Else
                .Bewertung.U_Durchschnitt_Zonen_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt)
                .Bewertung.U_Durchschnitt_Erfuellt = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' Resets every KfW comparison field, then fills them from Nichtwohnbau and
    ''' Nichtwohnbau_Referenzgebaeude only when the net floor area is positive. HT_Bewertung_Text is
    ''' cleared here but not set anywhere in this routine.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_MZM_BEG_Allgemein()

        With VB_Allgemein

            .Bewertung.KfW.Q_f_vorh = 0
            .Bewertung.KfW.Q_p_vorh = 0
            .Bewertung.KfW.CO2_vorh = 0
            .Bewertung.KfW.Q_f_zul = 0
            .Bewertung.KfW.Q_p_zul = 0
            .Bewertung.KfW.CO2_zul = 0

            .Bewertung.KfW.Q_p_vorh_Jahr = 0
            .Bewertung.KfW.Q_p_zul_Jahr = 0
            .Bewertung.KfW.Q_p_Prozent = 0

            .Bewertung.KfW.HT_zul = 0
            .Bewertung.KfW.HT_vorh = 0
            .Bewertung.KfW.HT_Bewertung_Text = ""
            .Bewertung.KfW.HT_Prozent = 0

            ' With a net area of zero or below, every KfW value stays at zero and the HT text
            ' stays empty.
            If .Nichtwohnbau.Gesamtnettoflaeche > 0 Then

                ' The actual per-area value is the annual primary energy minus the PV credit,
                ' divided by net area. Example: Q_p 50000, PV 5000 and area 1000 give 45. A
                ' reference Q_p_KfW of 60000 gives 60, and 45 / 60 * 100 gives a percent of 75.
                .Bewertung.KfW.Q_p_vorh_Jahr = (.Nichtwohnbau.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr) / .Nichtwohnbau.Gesamtnettoflaeche
                ' The allowed value uses the reference's Q_p_KfW rather than Q_p, and it divides
                ' by the actual building's area, so the area cancels out of the percent.
                .Bewertung.KfW.Q_p_zul_Jahr = .Nichtwohnbau_Referenzgebaeude.Q_p_KfW.Jahr / .Nichtwohnbau.Gesamtnettoflaeche
                .Bewertung.KfW.Q_p_Prozent = .Bewertung.KfW.Q_p_vorh_Jahr / .Bewertung.KfW.Q_p_zul_Jahr * 100

                .Bewertung.KfW.HT_vorh = .Nichtwohnbau.HT_vorh
                .Bewertung.KfW.HT_zul = .Nichtwohnbau_Referenzgebaeude.HT_vorh
                ' Transmission percent is actual over reference. Example: 0.40 / 0.50 * 100 gives
                ' 80.
                .Bewertung.KfW.HT_Prozent = .Bewertung.KfW.HT_vorh / .Bewertung.KfW.HT_zul * 100

                ' These absolute annual values are not divided by area.
                .Bewertung.KfW.Q_f_vorh = .Nichtwohnbau.Q_f_HW.Jahr
                ' The absolute primary energy gets the same PV deduction as the per-area value, so
                ' the two stay consistent.
                .Bewertung.KfW.Q_p_vorh = .Nichtwohnbau.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr
                .Bewertung.KfW.CO2_vorh = .Nichtwohnbau.CO2
                .Bewertung.KfW.Q_f_zul = .Nichtwohnbau_Referenzgebaeude.Q_f_HW.Jahr
                .Bewertung.KfW.Q_p_zul = .Nichtwohnbau_Referenzgebaeude.Q_p_KfW.Jahr
                .Bewertung.KfW.CO2_zul = .Nichtwohnbau_Referenzgebaeude.CO2

                ' Debug.WriteLine output appears only in builds with DEBUG defined and does not
                ' affect any stored value.
                Debug.WriteLine("-------------------------------------------------")
                Debug.WriteLine("Q_p (KfW) = " & .Nichtwohnbau_Referenzgebaeude.Q_p_KfW.Jahr)
                Debug.WriteLine("Gesamtnettoflaeche = " & .Nichtwohnbau.Gesamtnettoflaeche)
                Debug.WriteLine("-------------------------------------------------")
                Debug.WriteLine("Q_p_vorh = " & .Bewertung.KfW.Q_p_vorh_Jahr)
                Debug.WriteLine("Q_p_zul = " & .Bewertung.KfW.Q_p_zul_Jahr)
                Debug.WriteLine("-------------------------------------------------")

            End If

        End With
    End Sub

    ''' <summary>
    ''' Follows the same steps as the multi-zone routine but reads from the single-zone building and
    ''' its reference, and it writes no debug output. Both routines write the same Bewertung.KfW
    ''' fields, so whichever runs last decides their contents.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_EZM_BEG_Allgemein()

        With VB_Allgemein

            .Bewertung.KfW.Q_f_vorh = 0
            .Bewertung.KfW.Q_p_vorh = 0
            .Bewertung.KfW.CO2_vorh = 0
            .Bewertung.KfW.Q_f_zul = 0
            .Bewertung.KfW.Q_p_zul = 0
            .Bewertung.KfW.CO2_zul = 0

            .Bewertung.KfW.Q_p_vorh_Jahr = 0
            .Bewertung.KfW.Q_p_zul_Jahr = 0
            .Bewertung.KfW.Q_p_Prozent = 0

            .Bewertung.KfW.HT_zul = 0
            .Bewertung.KfW.HT_vorh = 0
            .Bewertung.KfW.HT_Bewertung_Text = ""
            .Bewertung.KfW.HT_Prozent = 0

            ' The gate uses the single-zone building's own net area, not the multi-zone area.
            If .Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche > 0 Then

                ' The same PV credit field is subtracted here as in the multi-zone routine, so it
                ' applies to whichever building variant is being evaluated.
                .Bewertung.KfW.Q_p_vorh_Jahr = (.Nichtwohnbau_Einzonengebaeude.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr) / .Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
                ' The single-zone area divides both the actual and the allowed value, so it
                ' cancels out of Q_p_Prozent here too.
                .Bewertung.KfW.Q_p_zul_Jahr = .Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW.Jahr / .Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
                .Bewertung.KfW.Q_p_Prozent = .Bewertung.KfW.Q_p_vorh_Jahr / .Bewertung.KfW.Q_p_zul_Jahr * 100

                .Bewertung.KfW.HT_vorh = .Nichtwohnbau_Einzonengebaeude.HT_vorh
                ' The allowed transmission value comes from the single-zone reference building's
                ' HT_vorh.
                .Bewertung.KfW.HT_zul = .Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.HT_vorh
                .Bewertung.KfW.HT_Prozent = .Bewertung.KfW.HT_vorh / .Bewertung.KfW.HT_zul * 100

                .Bewertung.KfW.Q_f_vorh = .Nichtwohnbau_Einzonengebaeude.Q_f_HW.Jahr
                ' Absolute primary energy, again net of the PV credit, matches the per-area figure
                ' above.
                .Bewertung.KfW.Q_p_vorh = .Nichtwohnbau_Einzonengebaeude.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr
                .Bewertung.KfW.CO2_vorh = .Nichtwohnbau_Einzonengebaeude.CO2
                .Bewertung.KfW.Q_f_zul = .Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW.Jahr
                .Bewertung.KfW.Q_p_zul = .Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p_KfW.Jahr
                .Bewertung.KfW.CO2_zul = .Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.CO2

            End If

        End With
    End Sub

End Module
