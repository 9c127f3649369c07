' Computes monthly and annual values for one zone: a sink term built from the usage profile, the
' building mass and per-month day counts, and two source terms summed from the shared window
' component array. The sink routine reads DLL_Zone and the counts returned by
' Berechnung_Anzahl_Nutzungstage and Berechnung_Anzahl_Nichtnutzungstage. The source routines read
' DLL_Bauteil_Fenster up to index Anzahl_Bauteil_Fenster. The DLL_Referenzgebaeude flag picks
' between each window's actual and reference values. Those per-window values are only read here,
' so they must already be filled in before these functions are called. Every result is a
' VarErgebnisse with one field per month plus Jahr.
Option Strict Off
Option Explicit On
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

    'Fenster----------------------------------------------------

    Function Berechnung_Sink_Q_C_sink(ByVal Nutzung As VarNutzung, ByVal v_i_h As VarErgebnisse) As VarErgebnisse

        ' Each month's value is the smaller of two amounts, both divided by Z and multiplied by
        ' that month's non-use days. The first is twice the building mass times the gap between
        ' the heating setpoint and the month's v_i_h value. The second is the building mass times
        ' the setback. The value is then clamped to zero and scaled by non-use over use days. On
        ' an exception, the message and stack trace are shown in a message box and Vars is
        ' returned as it stands.
        Dim Vars As VarErgebnisse
        Try
            'Faktoren werden aus dem Nutzungsprofil geholt
            'WE Bereich herausnehmen Nutz rechnet das gleiche

            Dim Raum_Solltemperatur_Heizung As Single = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
            Dim Reduzierter_Betrieb As Single = DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb

            ' Z spreads the yearly share of non-use days over a seven-day week. With 250 use days,
            ' (1 - 250/365) * 7 ≈ 2.205. At 365 use days Z is 0, which is why the Nutz branch
            ' checks Vergleich_Nutzung before dividing by it.
            Dim Z As Single = (1 - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365)) * 7

            'Anzahl der Jahresnutzungstage
            Dim Vergleich_Nutzung As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage

            ' Bauart_Wert is divided by 1000 and multiplied by the net floor area. For example,
            ' Bauart_Wert 50 and Nettoflaeche 200 give a mass factor of 10.
            Dim Bauteilmasse As Single = DLL_Zone.Bauart_Wert / 1000 * DLL_Zone.Nettoflaeche

            ' Both day-count results are read by month field. A month with zero use days makes the
            ' final scaling divide by zero, which in Single arithmetic gives Infinity or NaN
            ' instead of raising an exception.
            Dim Anz_Tage_Nutzung As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
            Dim Anz_Tage_Nicht_Nutzung As VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()

            ' Only Nutz gets a computed value. WE returns Nullnummer(0), and any other VarNutzung
            ' value leaves Vars as declared.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    If Vergleich_Nutzung < 365 Then
                        ' Example with mass 10, Z 2.205, setpoint 21, v_i_h.Januar 20, setback 4
                        ' and 9 non-use days: the first term is 10*2*1/2.205*9 ≈ 81.6 and the
                        ' second is 10*4/2.205*9 ≈ 163.3. Math.Min therefore keeps 81.6.
                        Vars.Januar = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Januar) / Z * Anz_Tage_Nicht_Nutzung.Januar, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Januar)
                        ' Checked after Math.Min because a setpoint below v_i_h makes the first
                        ' term negative, and Min would otherwise keep that negative value.
                        If Raum_Solltemperatur_Heizung < v_i_h.Januar Then Vars.Januar = 0
                        ' Scales by non-use days over use days. Continuing the example with 22 use
                        ' days: 81.6 * 9 / 22 ≈ 33.4.
                        Vars.Januar = Vars.Januar * Anz_Tage_Nicht_Nutzung.Januar / Anz_Tage_Nutzung.Januar

                        ' The same three steps as January, repeated for every month through
                        ' December with that month's v_i_h value and day counts.
                        Vars.Februar = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Februar) / Z * Anz_Tage_Nicht_Nutzung.Februar, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Februar)
                        If Raum_Solltemperatur_Heizung < v_i_h.Februar Then Vars.Februar = 0
                        Vars.Februar = Vars.Februar * Anz_Tage_Nicht_Nutzung.Februar / Anz_Tage_Nutzung.Februar

                        Vars.Maerz = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Maerz) / Z * Anz_Tage_Nicht_Nutzung.Maerz, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Maerz)
                        If Raum_Solltemperatur_Heizung < v_i_h.Maerz Then Vars.Maerz = 0
                        Vars.Maerz = Vars.Maerz * Anz_Tage_Nicht_Nutzung.Maerz / Anz_Tage_Nutzung.Maerz

                        Vars.April = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.April) / Z * Anz_Tage_Nicht_Nutzung.April, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.April)
                        If Raum_Solltemperatur_Heizung < v_i_h.April Then Vars.April = 0
                        Vars.April = Vars.April * Anz_Tage_Nicht_Nutzung.April / Anz_Tage_Nutzung.April

                        Vars.Mai = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Mai) / Z * Anz_Tage_Nicht_Nutzung.Mai, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Mai)
                        If Raum_Solltemperatur_Heizung < v_i_h.Mai Then Vars.Mai = 0
                        Vars.Mai = Vars.Mai * Anz_Tage_Nicht_Nutzung.Mai / Anz_Tage_Nutzung.Mai

                        Vars.Juni = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Juni) / Z * Anz_Tage_Nicht_Nutzung.Juni, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Juni)
                        If Raum_Solltemperatur_Heizung < v_i_h.Juni Then Vars.Juni = 0
                        Vars.Juni = Vars.Juni * Anz_Tage_Nicht_Nutzung.Juni / Anz_Tage_Nutzung.Juni

                        Vars.Juli = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Juli) / Z * Anz_Tage_Nicht_Nutzung.Juli, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Juli)
                        If Raum_Solltemperatur_Heizung < v_i_h.Juli Then Vars.Juli = 0
                        Vars.Juli = Vars.Juli * Anz_Tage_Nicht_Nutzung.Juli / Anz_Tage_Nutzung.Juli

                        Vars.August = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.August) / Z * Anz_Tage_Nicht_Nutzung.August, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.August)
                        If Raum_Solltemperatur_Heizung < v_i_h.August Then Vars.August = 0
                        Vars.August = Vars.August * Anz_Tage_Nicht_Nutzung.August / Anz_Tage_Nutzung.August

                        Vars.September = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.September) / Z * Anz_Tage_Nicht_Nutzung.September, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.September)
                        If Raum_Solltemperatur_Heizung < v_i_h.September Then Vars.September = 0
                        Vars.September = Vars.September * Anz_Tage_Nicht_Nutzung.September / Anz_Tage_Nutzung.September

                        Vars.Oktober = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Oktober) / Z * Anz_Tage_Nicht_Nutzung.Oktober, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Oktober)
                        If Raum_Solltemperatur_Heizung < v_i_h.Oktober Then Vars.Oktober = 0
                        Vars.Oktober = Vars.Oktober * Anz_Tage_Nicht_Nutzung.Oktober / Anz_Tage_Nutzung.Oktober

                        Vars.November = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.November) / Z * Anz_Tage_Nicht_Nutzung.November, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.November)
                        If Raum_Solltemperatur_Heizung < v_i_h.November Then Vars.November = 0
                        Vars.November = Vars.November * Anz_Tage_Nicht_Nutzung.November / Anz_Tage_Nutzung.November

                        Vars.Dezember = Math.Min(Bauteilmasse * 2 * (Raum_Solltemperatur_Heizung - v_i_h.Dezember) / Z * Anz_Tage_Nicht_Nutzung.Dezember, Bauteilmasse * Reduzierter_Betrieb / Z * Anz_Tage_Nicht_Nutzung.Dezember)
                        If Raum_Solltemperatur_Heizung < v_i_h.Dezember Then Vars.Dezember = 0
                        Vars.Dezember = Vars.Dezember * Anz_Tage_Nicht_Nutzung.Dezember / Anz_Tage_Nutzung.Dezember
                        ' Jahr is the sum of the twelve monthly values after clamping and scaling.
                        Vars.Jahr = Vars.Januar + Vars.Februar + Vars.Maerz + Vars.April + Vars.Mai + Vars.Juni + Vars.Juli + Vars.August + Vars.September + Vars.Oktober + Vars.November + Vars.Dezember
                    Else
                        ' Taken when the profile has 365 or more use days, so Z is never used as a
                        ' divisor in that case.
                        Vars = Nullnummer(0)
                    End If

                ' The day counts computed above are ignored here, and v_i_h is not read.
                Case VarNutzung.WE
                    'Solltemperatur und Absenk Temp haben keine bedeutung
                    Vars = Nullnummer(0)

            End Select

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try
        Return Vars

    End Function

    ''' <summary>
    ''' Sums over window components 0 through Anzahl_Bauteil_Fenster whose Zone_Bauteillage is 1,
    ''' multiplying each value by Bilanzanteil. DLL_Referenzgebaeude chooses between QS_mth and
    ''' QS_mth_Referenzgebaeude. Windows with Nutzungsart 0 to 4 add their values, 5 adds zero, and
    ''' any other Nutzungsart is passed over.
    ''' </summary>
    Function Berechnung_Source_Q_S_tr(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

        ' Starting from Nullnummer(0) lets every branch accumulate with +=. When no window
        ' matches, Vars is returned exactly as Nullnummer(0) gave it.
        Dim Vars As VarErgebnisse = Nullnummer(0)
        ' A Single counter is used as an array index. Option Strict Off allows the implicit
        ' conversion, and whole-number steps from 0 keep the counter exact.
        Dim laufvariable_i As Single

        Select Case DLL_Referenzgebaeude
            Case False
                ' The upper bound is inclusive, so DLL_Bauteil_Fenster must have an element at
                ' index Anzahl_Bauteil_Fenster.
                For laufvariable_i = 0 To Anzahl_Bauteil_Fenster
                    ' Windows with any other Zone_Bauteillage value add nothing to any month.
                    If DLL_Bauteil_Fenster(laufvariable_i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(laufvariable_i).Nutzungsart
                            Case 0 To 4
                                ' Example: with Bilanzanteil 0.5, two matching windows with
                                ' January values 100 and 60 give Vars.Januar = 80.
                                Vars.Januar += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Januar * Bilanzanteil
                                Vars.Februar += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Februar * Bilanzanteil
                                Vars.Maerz += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Maerz * Bilanzanteil
                                Vars.April += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.April * Bilanzanteil
                                Vars.Mai += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Mai * Bilanzanteil
                                Vars.Juni += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Juni * Bilanzanteil
                                Vars.Juli += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Juli * Bilanzanteil
                                Vars.August += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.August * Bilanzanteil
                                Vars.September += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.September * Bilanzanteil
                                Vars.Oktober += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Oktober * Bilanzanteil
                                Vars.November += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.November * Bilanzanteil
                                Vars.Dezember += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Dezember * Bilanzanteil
                                ' Jahr adds each window's own stored Jahr value rather than the
                                ' months summed here. The two agree only if each window's Jahr
                                ' equals its twelve months.
                                Vars.Jahr += DLL_Bauteil_Fenster(laufvariable_i).QS_mth.Jahr * Bilanzanteil
                            Case 5
                                '?bernahme aus Klimaberechnung
                                Vars.Januar += 0
                                ' The zero additions for Nutzungsart 5 leave every field
                                ' unchanged.
                                Vars.Februar += 0
                                Vars.Maerz += 0
                                Vars.April += 0
                                Vars.Mai += 0
                                Vars.Juni += 0
                                Vars.Juli += 0
                                Vars.August += 0
                                Vars.September += 0
                                Vars.Oktober += 0
                                Vars.November += 0
                                Vars.Dezember += 0
                                Vars.Jahr += 0
                        End Select
                    End If
                Next
            ' Reference-building branch: it applies the same location and Nutzungsart filters and
            ' the same Bilanzanteil scaling, but reads QS_mth_Referenzgebaeude.
            Case True
                For laufvariable_i = 0 To Anzahl_Bauteil_Fenster
                    If DLL_Bauteil_Fenster(laufvariable_i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(laufvariable_i).Nutzungsart
                            Case 0 To 4
                                Vars.Januar += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Januar * Bilanzanteil
                                Vars.Februar += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Februar * Bilanzanteil
                                Vars.Maerz += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Maerz * Bilanzanteil
                                Vars.April += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.April * Bilanzanteil
                                Vars.Mai += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Mai * Bilanzanteil
                                Vars.Juni += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Juni * Bilanzanteil
                                Vars.Juli += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Juli * Bilanzanteil
                                Vars.August += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.August * Bilanzanteil
                                Vars.September += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.September * Bilanzanteil
                                Vars.Oktober += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Oktober * Bilanzanteil
                                Vars.November += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.November * Bilanzanteil
                                Vars.Dezember += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Dezember * Bilanzanteil
                                ' As in the actual-building branch, Jahr comes from each window's
                                ' stored reference Jahr value.
                                Vars.Jahr += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Referenzgebaeude.Jahr * Bilanzanteil
                            Case 5
                                Vars.Januar += 0
                                Vars.Februar += 0
                                Vars.Maerz += 0
                                Vars.April += 0
                                Vars.Mai += 0
                                Vars.Juni += 0
                                Vars.Juli += 0
                                Vars.August += 0
                                Vars.September += 0
                                Vars.Oktober += 0
                                Vars.November += 0
                                Vars.Dezember += 0
                                Vars.Jahr += 0
                        End Select
                    End If
                Next
        End Select

        Return Vars
    End Function

    ''' <summary>
    ''' Adds up only the July and September values of windows with Zone_Bauteillage 1 and
    ''' Nutzungsart 0 to 4, without any Bilanzanteil scaling. The other months and Jahr stay as
    ''' Nullnummer(0) returned them. Nutzung does not affect the result.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_S_tr(ByVal Nutzung As VarNutzung) As VarErgebnisse

        Dim Vars As VarErgebnisse = Nullnummer(0)
        Dim laufvariable_i As Single

        ' The inclusive bound applies here too. Unlike the previous function, DLL_Referenzgebaeude
        ' is tested inside the loop, once per window.
        For laufvariable_i = 0 To Anzahl_Bauteil_Fenster
            Select Case DLL_Referenzgebaeude
                Case False
                    If DLL_Bauteil_Fenster(laufvariable_i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(laufvariable_i).Nutzungsart
                            Case 0 To 4
                                ' Example: two matching windows with July values 30 and 45 give
                                ' Vars.Juli = 75; September is summed the same way.
                                Vars.Juli += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Klima.Juli
                                Vars.September += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Klima.September
                            Case 5
                                '?bernahme aus Klimaberechnung
                                Vars.Juli += 0
                                ' Nutzungsart 5 adds zero, and values outside 0 to 5 match no case
                                ' and are passed over.
                                Vars.September += 0
                        End Select
                    End If

                ' Reference-building branch: same filters, but it reads
                ' QS_mth_Klima_Referenzgebaeude.
                Case True
                    If DLL_Bauteil_Fenster(laufvariable_i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(laufvariable_i).Nutzungsart
                            Case 0 To 4
                                Vars.Juli += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Klima_Referenzgebaeude.Juli
                                Vars.September += DLL_Bauteil_Fenster(laufvariable_i).QS_mth_Klima_Referenzgebaeude.September
                            Case 5
                                Vars.Juli += 0
                                Vars.September += 0
                        End Select
                    End If
            End Select
        Next

        ' Jahr is not accumulated in this function, so it carries whatever Nullnummer(0) set.
        Return Vars
    End Function
End Class
