' Computes the monthly and annual heat sink of a zone caused by reduced operation on non-use days,
' and returns the twelve month values plus their sum in a VarErgebnisse. Zone inputs come from the
' normal usage profile of DLL_Zone. Per-month day counts come from Berechnung_Anzahl_Nutzungstage
' and Berechnung_Anzahl_Nichtnutzungstage, each called once. For each month the sink is the
' smaller of two capacity-based bounds; it is set to zero when the month's v_i_h value exceeds the
' set temperature, and is then rescaled by the ratio of non-use days to use days.
Imports System
Imports ExtensionMethods
Imports DLL_Structure.Class_Structure
Imports System.Windows.Forms


Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Berechnung der Wärmesenken durch reduzierten Betrieb
    ''' </summary>
    Public Function Berechnung_Sink_Q_C(ByVal Nutzung As VarNutzung, ByVal v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Try

            Dim T_i_C As Single = (DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung)  'Raumsolltemperatur für Heizen
            Dim DT_sink_C As Single = (DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb)  'Temperaturabsenkung im reduzierten Betrieb
            ' Days of reduced operation per week, scaled from the share of non-use days in the
            ' year; for example, 250 use days give (1 - 250/365) * 7 ≈ 2.205. At 365 use days this
            ' is 0, which is why the Nutz branch only computes for fewer than 365 days.
            Dim t_sink_C As Single = (1 - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365) * 7       'Zeitdauer der Systemabsenkung/reduzierten Betrieb in einer Woche
            Dim n_d As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage                             'Jährliche Nutzungstage

            ' Effective heat capacity of the zone: the construction value divided by 1000 and
            ' multiplied by the net floor area, for example 90 / 1000 * 100 = 9.
            Dim Cm_Ist As Single = (DLL_Zone.Bauart_Wert) / 1000 * DLL_Zone.Nettoflaeche
            ' Both day-count results are read month by month below, and the use-day count is the
            ' divisor in the final rescaling of every month.
            Dim Anzahl_Nutzungstage As Class_Structure.VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
            Dim Anzahl_Nichtnutzungstage As Class_Structure.VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()

            ' Only VarNutzung.Nutz can produce nonzero sinks; the WE case takes the Nullnummer(0)
            ' result directly.
            Select Case Nutzung
                Case VarNutzung.Nutz

                    ' Guards the divisions by t_sink_C, which becomes zero when the zone is used
                    ' on all 365 days; such zones get the Nullnummer(0) result instead.
                    If (n_d < 365) Then

                        ' The first bound uses twice the gap between the set temperature and the
                        ' month's v_i_h value, and the second uses the fixed setback DT_sink_C;
                        ' both are divided by the weekly reduced-operation time and multiplied by
                        ' the month's non-use days. Take Cm_Ist 9, t_sink_C 2.205, T_i_C 20, v_i_h
                        ' 19, DT_sink_C 4 and 10 non-use days: 9 * 2 * 1 / 2.205 * 10 ≈ 81.6
                        ' against 9 * 4 / 2.205 * 10 ≈ 163.3, so 81.6 is kept.
                        Berechnung_Sink_Q_C.Januar = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Januar) / t_sink_C * Anzahl_Nichtnutzungstage.Januar), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Januar))
                        ' When the month's v_i_h value is above the set temperature, Min picks the
                        ' negative first bound; this check replaces it with zero so a month never
                        ' contributes a negative sink.
                        If T_i_C < v_i_h.Januar Then
                            Berechnung_Sink_Q_C.Januar = 0
                        End If
                        ' Rescales the month from non-use days to use days; continuing the example
                        ' with 21 use days, 81.6 * 10 / 21 ≈ 38.9.
                        Berechnung_Sink_Q_C.Januar = Berechnung_Sink_Q_C.Januar * Anzahl_Nichtnutzungstage.Januar / Anzahl_Nutzungstage.Januar

                        ' February through December repeat the January steps on their own month
                        ' fields, so any change to the formula has to be made in all twelve
                        ' blocks.
                        Berechnung_Sink_Q_C.Februar = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Februar) / t_sink_C * Anzahl_Nichtnutzungstage.Februar), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Februar))
                        If T_i_C < v_i_h.Februar Then
                            Berechnung_Sink_Q_C.Februar = 0
                        End If
                        Berechnung_Sink_Q_C.Februar = Berechnung_Sink_Q_C.Februar * Anzahl_Nichtnutzungstage.Februar / Anzahl_Nutzungstage.Februar

                        Berechnung_Sink_Q_C.Maerz = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Maerz) / t_sink_C * Anzahl_Nichtnutzungstage.Maerz), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Maerz))
                        If T_i_C < v_i_h.Maerz Then
                            Berechnung_Sink_Q_C.Maerz = 0
                        End If
                        Berechnung_Sink_Q_C.Maerz = Berechnung_Sink_Q_C.Maerz * Anzahl_Nichtnutzungstage.Maerz / Anzahl_Nutzungstage.Maerz

                        Berechnung_Sink_Q_C.April = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.April) / t_sink_C * Anzahl_Nichtnutzungstage.April), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.April))
                        If T_i_C < v_i_h.April Then
                            Berechnung_Sink_Q_C.April = 0
                        End If
                        Berechnung_Sink_Q_C.April = Berechnung_Sink_Q_C.April * Anzahl_Nichtnutzungstage.April / Anzahl_Nutzungstage.April

                        Berechnung_Sink_Q_C.Mai = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Mai) / t_sink_C * Anzahl_Nichtnutzungstage.Mai), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Mai))
                        If T_i_C < v_i_h.Mai Then
                            Berechnung_Sink_Q_C.Mai = 0
                        End If
                        Berechnung_Sink_Q_C.Mai = Berechnung_Sink_Q_C.Mai * Anzahl_Nichtnutzungstage.Mai / Anzahl_Nutzungstage.Mai

                        Berechnung_Sink_Q_C.Juni = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Juni) / t_sink_C * Anzahl_Nichtnutzungstage.Juni), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Juni))
                        If T_i_C < v_i_h.Juni Then
                            Berechnung_Sink_Q_C.Juni = 0
                        End If
                        Berechnung_Sink_Q_C.Juni = Berechnung_Sink_Q_C.Juni * Anzahl_Nichtnutzungstage.Juni / Anzahl_Nutzungstage.Juni

                        Berechnung_Sink_Q_C.Juli = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Juli) / t_sink_C * Anzahl_Nichtnutzungstage.Juli), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Juli))
                        If T_i_C < v_i_h.Juli Then
                            Berechnung_Sink_Q_C.Juli = 0
                        End If
                        Berechnung_Sink_Q_C.Juli = Berechnung_Sink_Q_C.Juli * Anzahl_Nichtnutzungstage.Juli / Anzahl_Nutzungstage.Juli

                        Berechnung_Sink_Q_C.August = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.August) / t_sink_C * Anzahl_Nichtnutzungstage.August), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.August))
                        If T_i_C < v_i_h.August Then
                            Berechnung_Sink_Q_C.August = 0
                        End If
                        Berechnung_Sink_Q_C.August = Berechnung_Sink_Q_C.August * Anzahl_Nichtnutzungstage.August / Anzahl_Nutzungstage.August

                        Berechnung_Sink_Q_C.September = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.September) / t_sink_C * Anzahl_Nichtnutzungstage.September), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.September))
                        If T_i_C < v_i_h.September Then
                            Berechnung_Sink_Q_C.September = 0
                        End If
                        Berechnung_Sink_Q_C.September = Berechnung_Sink_Q_C.September * Anzahl_Nichtnutzungstage.September / Anzahl_Nutzungstage.September

                        Berechnung_Sink_Q_C.Oktober = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Oktober) / t_sink_C * Anzahl_Nichtnutzungstage.Oktober), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Oktober))
                        If T_i_C < v_i_h.Oktober Then
                            Berechnung_Sink_Q_C.Oktober = 0
                        End If
                        Berechnung_Sink_Q_C.Oktober = Berechnung_Sink_Q_C.Oktober * Anzahl_Nichtnutzungstage.Oktober / Anzahl_Nutzungstage.Oktober

                        Berechnung_Sink_Q_C.November = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.November) / t_sink_C * Anzahl_Nichtnutzungstage.November), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.November))
                        If T_i_C < v_i_h.November Then
                            Berechnung_Sink_Q_C.November = 0
                        End If
                        Berechnung_Sink_Q_C.November = Berechnung_Sink_Q_C.November * Anzahl_Nichtnutzungstage.November / Anzahl_Nutzungstage.November

                        ' December is the last month computed, and the annual total is built only
                        ' after all twelve months have been rescaled.
                        Berechnung_Sink_Q_C.Dezember = System.Math.Min((Cm_Ist * 2 * (T_i_C - v_i_h.Dezember) / t_sink_C * Anzahl_Nichtnutzungstage.Dezember), (Cm_Ist * DT_sink_C / t_sink_C * Anzahl_Nichtnutzungstage.Dezember))
                        If T_i_C < v_i_h.Dezember Then
                            Berechnung_Sink_Q_C.Dezember = 0
                        End If
                        Berechnung_Sink_Q_C.Dezember = Berechnung_Sink_Q_C.Dezember * Anzahl_Nichtnutzungstage.Dezember / Anzahl_Nutzungstage.Dezember

                        ' The annual value is the plain sum of the twelve rescaled month values,
                        ' so it already reflects the zeroing and the day ratio of each month.
                        Berechnung_Sink_Q_C.Jahr = (Berechnung_Sink_Q_C.Januar) + (Berechnung_Sink_Q_C.Februar) + (Berechnung_Sink_Q_C.Maerz) + (Berechnung_Sink_Q_C.April) + (Berechnung_Sink_Q_C.Mai) + (Berechnung_Sink_Q_C.Juni) + (Berechnung_Sink_Q_C.Juli) + (Berechnung_Sink_Q_C.August) + (Berechnung_Sink_Q_C.September) + (Berechnung_Sink_Q_C.Oktober) + (Berechnung_Sink_Q_C.November) + (Berechnung_Sink_Q_C.Dezember)

                    Else
                        Berechnung_Sink_Q_C = Nullnummer(0)
                    End If
                ' WE zones get no reduced-operation sink here, the same result as zones used all
                ' year.
                Case VarNutzung.WE
                    Berechnung_Sink_Q_C = Nullnummer(0)
            End Select

        Catch ex As Exception
            ' The exception text and stack trace are shown in a message box and not rethrown.
            ' Execution then leaves the function, so the caller receives whatever the result held
            ' when the failure occurred.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Function

End Class
