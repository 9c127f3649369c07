' Computes monthly and yearly values for a zone's non-use days. It takes the setpoint, the
' setback, the yearly use days and a storage-weighted area from DLL_Zone's normal usage profile,
' plus a monthly temperature series passed in by the caller. Calendar counts come from
' Berechnung_Anzahl_Nutzungstage and Berechnung_Anzahl_Nichtnutzungstage of the same class. Each
' month takes the smaller of a temperature-difference term and a setback term, is zeroed when the
' passed temperature exceeds the setpoint, and is then weighted by non-use days. The WE usage and
' profiles with 365 or more use days return Nullnummer(0) instead.
Partial Public Class Class_18599_2_2025

    Public Function Berechnung_Sink_Q_C(Nutzung As VarNutzung, v_i_h As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        ' The result is created before the Try, so the function still returns an object if an
        ' exception occurs or if no Case matches Nutzung; it then holds only what was assigned up
        ' to that point.
        Berechnung_Sink_Q_C = New DLL_Structure.Class_Structure.VarErgebnisse
        Try

            Dim Raum_Solltemperatur_Heizung As Single = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
            Dim Temperaturabsenkung_reduzierter_Betrieb As Single = DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb
            ' Non-use days per week are scaled from the yearly use days. For example, 261 use days
            ' give (1 - 261/365) * 7 ≈ 1.99. At 365 use days this value is zero, which is why the
            ' monthly formulas sit behind the check on Jaehrliche_Nutzungstage.
            Dim AnzahlNichtnutzungstage As Single = (1 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365) * 7
            Dim Jaehrliche_Nutzungstage As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
            ' Bauart_Wert is taken per thousand and multiplied by the net area, and every monthly
            ' value is linear in this product.
            Dim Wohnflaeche As Single = DLL_Zone.Bauart_Wert / 1000 * DLL_Zone.Nettoflaeche 'addiere Wohnflächen spezifische Speicherfähigkeit

            ' AnzahlTage is the divisor in each month's final weighting step, and Feiertage
            ' supplies each month's non-use day count; both are read for all twelve months below.
            Dim AnzahlTage As DLL_Structure.Class_Structure.VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
            Dim Feiertage As DLL_Structure.Class_Structure.VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()


            Select Case Nutzung

                'Standardnutzung
                Case VarNutzung.Nutz

                    ' Both terms of each Math.Min share the factor Wohnflaeche /
                    ' AnzahlNichtnutzungstage * Feiertage, so the minimum in effect compares 2 *
                    ' (setpoint - v_i_h) with the setback. Example: Wohnflaeche 50, setpoint 21,
                    ' v_i_h 18.5, setback 4, 2 non-use days per week and 8 in the month give
                    ' min(5, 4) = 4, so 50 * 4 / 2 * 8 = 800.
                    If Jaehrliche_Nutzungstage < 365 Then
                        Berechnung_Sink_Q_C.Januar = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Januar) / AnzahlNichtnutzungstage * Feiertage.Januar, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Januar)
                        ' When the passed temperature is above the setpoint, the first term turns
                        ' negative and would win the Math.Min, so the month is set to 0 instead.
                        If Raum_Solltemperatur_Heizung < v_i_h.Januar Then Berechnung_Sink_Q_C.Januar = 0
                        ' The month is weighted by its non-use days over its AnzahlTage, so
                        ' Feiertage enters the result twice; continuing the example with
                        ' AnzahlTage 23 gives 800 * 8 / 23 ≈ 278.3.
                        Berechnung_Sink_Q_C.Januar = Berechnung_Sink_Q_C.Januar * Feiertage.Januar / AnzahlTage.Januar


                        ' Each later month repeats the same three steps with its own fields, so
                        ' any change to the formula has to be made in all twelve blocks.
                        Berechnung_Sink_Q_C.Februar = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Februar) / AnzahlNichtnutzungstage * Feiertage.Februar, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Februar)
                        If Raum_Solltemperatur_Heizung < v_i_h.Februar Then Berechnung_Sink_Q_C.Februar = 0
                        Berechnung_Sink_Q_C.Februar = Berechnung_Sink_Q_C.Februar * Feiertage.Februar / AnzahlTage.Februar


                        Berechnung_Sink_Q_C.Maerz = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Maerz) / AnzahlNichtnutzungstage * Feiertage.Maerz, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Maerz)
                        If Raum_Solltemperatur_Heizung < v_i_h.Maerz Then Berechnung_Sink_Q_C.Maerz = 0
                        Berechnung_Sink_Q_C.Maerz = Berechnung_Sink_Q_C.Maerz * Feiertage.Maerz / AnzahlTage.Maerz

                        Berechnung_Sink_Q_C.April = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.April) / AnzahlNichtnutzungstage * Feiertage.April, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.April)
                        If Raum_Solltemperatur_Heizung < v_i_h.April Then Berechnung_Sink_Q_C.April = 0
                        Berechnung_Sink_Q_C.April = Berechnung_Sink_Q_C.April * Feiertage.April / AnzahlTage.April

                        Berechnung_Sink_Q_C.Mai = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Mai) / AnzahlNichtnutzungstage * Feiertage.Mai, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Mai)
                        If Raum_Solltemperatur_Heizung < v_i_h.Mai Then Berechnung_Sink_Q_C.Mai = 0
                        Berechnung_Sink_Q_C.Mai = Berechnung_Sink_Q_C.Mai * Feiertage.Mai / AnzahlTage.Mai

                        Berechnung_Sink_Q_C.Juni = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Juni) / AnzahlNichtnutzungstage * Feiertage.Juni, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Juni)
                        If Raum_Solltemperatur_Heizung < v_i_h.Juni Then Berechnung_Sink_Q_C.Juni = 0
                        Berechnung_Sink_Q_C.Juni = Berechnung_Sink_Q_C.Juni * Feiertage.Juni / AnzahlTage.Juni

                        Berechnung_Sink_Q_C.Juli = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Juli) / AnzahlNichtnutzungstage * Feiertage.Juli, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Juli)
                        If Raum_Solltemperatur_Heizung < v_i_h.Juli Then Berechnung_Sink_Q_C.Juli = 0
                        Berechnung_Sink_Q_C.Juli = Berechnung_Sink_Q_C.Juli * Feiertage.Juli / AnzahlTage.Juli

                        Berechnung_Sink_Q_C.August = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.August) / AnzahlNichtnutzungstage * Feiertage.August, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.August)
                        If Raum_Solltemperatur_Heizung < v_i_h.August Then Berechnung_Sink_Q_C.August = 0
                        Berechnung_Sink_Q_C.August = Berechnung_Sink_Q_C.August * Feiertage.August / AnzahlTage.August

                        Berechnung_Sink_Q_C.September = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.September) / AnzahlNichtnutzungstage * Feiertage.September, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.September)
                        If Raum_Solltemperatur_Heizung < v_i_h.September Then Berechnung_Sink_Q_C.September = 0
                        Berechnung_Sink_Q_C.September = Berechnung_Sink_Q_C.September * Feiertage.September / AnzahlTage.September

                        Berechnung_Sink_Q_C.Oktober = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Oktober) / AnzahlNichtnutzungstage * Feiertage.Oktober, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Oktober)
                        If Raum_Solltemperatur_Heizung < v_i_h.Oktober Then Berechnung_Sink_Q_C.Oktober = 0
                        Berechnung_Sink_Q_C.Oktober = Berechnung_Sink_Q_C.Oktober * Feiertage.Oktober / AnzahlTage.Oktober

                        Berechnung_Sink_Q_C.November = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.November) / AnzahlNichtnutzungstage * Feiertage.November, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.November)
                        If Raum_Solltemperatur_Heizung < v_i_h.November Then Berechnung_Sink_Q_C.November = 0
                        Berechnung_Sink_Q_C.November = Berechnung_Sink_Q_C.November * Feiertage.November / AnzahlTage.November

                        Berechnung_Sink_Q_C.Dezember = Math.Min(Wohnflaeche * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Dezember) / AnzahlNichtnutzungstage * Feiertage.Dezember, Wohnflaeche * Temperaturabsenkung_reduzierter_Betrieb / AnzahlNichtnutzungstage * Feiertage.Dezember)
                        If Raum_Solltemperatur_Heizung < v_i_h.Dezember Then Berechnung_Sink_Q_C.Dezember = 0
                        Berechnung_Sink_Q_C.Dezember = Berechnung_Sink_Q_C.Dezember * Feiertage.Dezember / AnzahlTage.Dezember

                        ' The yearly value is the plain sum of the twelve monthly results after
                        ' zeroing and weighting.
                        Berechnung_Sink_Q_C.Jahr = Berechnung_Sink_Q_C.Januar + Berechnung_Sink_Q_C.Februar + Berechnung_Sink_Q_C.Maerz + Berechnung_Sink_Q_C.April + Berechnung_Sink_Q_C.Mai + Berechnung_Sink_Q_C.Juni + Berechnung_Sink_Q_C.Juli + Berechnung_Sink_Q_C.August + Berechnung_Sink_Q_C.September + Berechnung_Sink_Q_C.Oktober + Berechnung_Sink_Q_C.November + Berechnung_Sink_Q_C.Dezember
                    Else
                        ' With 365 or more yearly use days there are no non-use days, and the
                        ' whole result is taken from Nullnummer(0) rather than dividing by zero.
                        Berechnung_Sink_Q_C = Nullnummer(0)
                    End If


                Case VarNutzung.WE
                    ' The WE usage gets the same Nullnummer(0) result whatever temperatures are
                    ' passed in.
                    Berechnung_Sink_Q_C = Nullnummer(0)

            End Select

        Catch ex As Exception
            ' The message and stack trace are shown in a message box, and the function then
            ' returns the partly filled result instead of passing the exception on.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Function
End Class
