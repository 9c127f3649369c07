Imports System.Math
Imports DLL_Structure
Partial Public Class Class_18599_2_2018
    ''' <summary>
    ''' This sums the monthly solar gain of opaque components and of windows with Nutzungsart 5 in
    ''' the zone with Zone_Bauteillage = 1. Every term is multiplied by Bilanzanteil, so 0 leaves
    ''' all months unchanged, and 0.5 halves every contribution. Jahr is set from the twelve months
    ''' at the end. The Nutzung argument is not read in this method.
    ''' </summary>
    Public Function Berechnung_Source_Q_S_op(ByVal Nutzung As Class_18599_2_2018.VarNutzung, ByVal Bilanzanteil As Single) As Class_Structure.VarErgebnisse
        ' This Single is used as the array index in every loop. It starts at 0 and steps by 1, so
        ' it always holds whole numbers within the bound.
        Dim dI As Single
        ' Held as a Single, so 5 * Emissionsgrad is only approximately 4.5 and the threshold only
        ' approximately Formfaktor * 45. Values lying right on the threshold may fall either side
        ' of the strict comparison.
        Dim Emissionsgrad As Single = 0.9
        ' All twelve monthly fields are accumulated with += onto this starting value. The result
        ' therefore depends on what Nullnummer(0) returns in each month field.
        Berechnung_Source_Q_S_op = Nullnummer(0)


        ' The flag decides which input set is read. False uses the actual radiation and U values,
        ' and True uses the _Referenz fields. Absorption, Formfaktor, RSE and the areas are read
        ' from the same fields in both cases.
        Select Case DLL_Referenzgebaeude
            ' This arm uses Strahlungsintensitaet and UWert for opaque components, and
            ' UWert_Gesamt for windows.
            Case Is = False
                ' The upper bound is inclusive, so DLL_Bauteil must hold an element at index
                ' Anzahl_Bauteil. A negative bound runs no pass at all, and no opaque gain is
                ' added.
                For dI = 0 To Anzahl_Bauteil
                    ' VB's And evaluates both sides. The component counts only when
                    ' Zone_Bauteillage is 1 and Opak is 1; any other values skip it for all twelve
                    ' months.
                    If DLL_Bauteil(dI).Zone_Bauteillage = 1 And DLL_Bauteil(dI).Opak = 1 Then
                        ' Only absorbed radiation above a threshold counts. The threshold is
                        ' Formfaktor * (5 * Emissionsgrad) * 10, which is Formfaktor * 45 with Emissionsgrad =
                        ' 0.9. For Formfaktor 0.5 it is 22.5. Absorbed radiation is
                        ' Strahlungsabsorptionsgrad times the month's intensity, and it must be
                        ' strictly greater than the threshold. At or below it the month adds
                        ' nothing for this component, so a dull month can never lower the total.
                        ' The threshold is the same for all twelve months; only the intensity
                        ' changes.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Januar > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Worked example: RSE 0.04, UWert 0.3, Flaeche 20, Abzugsflaeche 2,
                            ' absorption 0.6, intensity 100, Formfaktor 0.5, 31 days and
                            ' Bilanzanteil 1. The absorbed value is 60 and the excess is 60 - 22.5
                            ' = 37.5. Then 0.04 * 0.3 * 18 = 0.216, times 37.5 is 8.1, times 0.024
                            ' is 0.1944, and times 31 days gives about 6.03 for the month.
                            ' Bilanzanteil 0.5 would halve this to about 3.01.
                            Berechnung_Source_Q_S_op.Januar += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Januar - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        ' Same rule as January with the February intensity and day count. Each
                        ' month is tested on its own, so a component can add in some months and
                        ' not in others.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Februar > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The February gain uses the February day count from
                            ' Konstante.Anzahl_Tage. With otherwise the same inputs as the January
                            ' example, the daily 0.1944 is scaled by that count instead of 31, so
                            ' a count of 28 gives about 5.44.
                            Berechnung_Source_Q_S_op.Februar += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Februar - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        ' For March, a component with Formfaktor 0 has a threshold of 0, so any
                        ' positive absorbed radiation passes and all of it counts as excess.
                        ' Absorption 0.6 and intensity 50 give an excess of 30.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Maerz > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The gain is linear in RSE, in the U value, in the net area and in
                            ' the excess, so doubling any one of them doubles the March
                            ' contribution. The threshold test reads none of RSE, U or area, so
                            ' those never decide whether the month counts.
                            Berechnung_Source_Q_S_op.Maerz += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Maerz - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        ' With Formfaktor 1 the threshold rises to 45. An April intensity of 60 at
                        ' absorption 0.7 gives 42, which is below it, so the component adds
                        ' nothing for April even though its radiation is well above zero.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.April > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' If Abzugsflaeche exceeds Flaeche, the net area is negative and this
                            ' term lowers the April total instead of raising it. The guard above
                            ' tests only radiation, so it does not stop such a term.
                            Berechnung_Source_Q_S_op.April += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.April - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        ' The guard and the subtracted term in the following assignment use the
                        ' same threshold expression. If only one of them were changed, a month
                        ' could pass the test and still yield a negative excess, or fail it while
                        ' the excess is positive.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Mai > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Worked May example: RSE 0.04, UWert 0.25, net area 40, absorption
                            ' 0.5, intensity 150, Formfaktor 0.4. The threshold is 18 and the
                            ' excess is 75 - 18 = 57. Then 0.04 * 0.25 * 40 = 0.4, times 57 is
                            ' 22.8, times 0.024 is 0.5472, and with a day count of 31 about 16.96.
                            Berechnung_Source_Q_S_op.Mai += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Mai - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        ' Only the intensity field changes from month to month. Absorption and
                        ' Formfaktor are read again for each month, but nothing in this loop
                        ' writes to them, so the threshold stays the same for the component within
                        ' one pass.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Juni > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Bilanzanteil enters as the last factor and its sign is not checked,
                            ' so a negative value would turn each passing month into a subtraction
                            ' from the June total.
                            Berechnung_Source_Q_S_op.Juni += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Juni - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        ' At exact equality the excess would be 0, so in exact arithmetic a strict
                        ' and a non-strict test give the same July total.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Juli > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The constant 0.024 and the day count are multiplied in together.
                            ' With 31 days their combined factor is 0.744, so every unit of RSE *
                            ' U * net area * excess adds 0.744 to July.
                            Berechnung_Source_Q_S_op.Juli += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Juli - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        ' An August intensity of zero never passes while Formfaktor is 0 or above,
                        ' because 0 is not strictly greater than a threshold of 0 or more.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.August > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The += accumulates over all loop passes, and nothing here filters
                            ' out repeated entries. Two identical components in DLL_Bauteil
                            ' therefore give exactly twice the August gain of one.
                            Berechnung_Source_Q_S_op.August += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.August - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        ' A negative absorption grade makes the absorbed value negative. It can
                        ' pass only if the threshold is negative too, which needs a negative
                        ' Formfaktor, so with non-negative inputs such a component never adds
                        ' September gain.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.September > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With the January example's inputs and a day count of 30, the gain is
                            ' 0.1944 * 30, about 5.83. Month length alone separates months whose
                            ' other inputs are equal.
                            Berechnung_Source_Q_S_op.September += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.September - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        ' Each 0.1 added to Formfaktor raises the threshold by 4.5. This trims the
                        ' October excess by 4.5 while the month still passes, and it drops the
                        ' month entirely once absorbed radiation no longer exceeds the threshold.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Oktober > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' An excess of 10 with RSE * UWert * net area of 1 gives 10 * 0.024 =
                            ' 0.24 per day, so 7.44 over 31 days. The result is proportional to
                            ' the excess above the threshold, not to the raw absorbed value.
                            Berechnung_Source_Q_S_op.Oktober += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Oktober - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.November > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With a day count of 30, an excess of 5 and RSE * UWert * net area of
                            ' 0.2, November gains 0.2 * 5 * 0.024 * 30 = 0.72, before the
                            ' Bilanzanteil scaling.
                            Berechnung_Source_Q_S_op.November += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.November - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        ' December is the last opaque month. After it the loop moves to the next
                        ' component, and windows are processed only after every opaque component
                        ' has gone through all twelve months.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet.Dezember > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With Bilanzanteil 1, an excess of 2, RSE 0.05, UWert 0.2 and net
                            ' area 10, the December term is 0.1 * 2 * 0.024 * 31 = 0.1488.
                            Berechnung_Source_Q_S_op.Dezember += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet.Dezember - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    End If
                Next dI
                ' The inclusive bound again applies: DLL_Bauteil_Fenster needs an element at index
                ' Anzahl_Bauteil_Fenster. Windows are summed after opaque components into the same
                ' monthly fields, and the order does not change the sums beyond Single rounding.
                For dI = 0 To Anzahl_Bauteil_Fenster
                    ' Windows take no Opak check; the zone position alone admits them before the
                    ' usage type is tested.
                    If DLL_Bauteil_Fenster(dI).Zone_Bauteillage = 1 Then
                        ' Only windows with Nutzungsart 5 add anything. Types 0 to 4 add zero, and
                        ' any other value matches no Case, so it also adds nothing.
                        Select Case DLL_Bauteil_Fenster(dI).Nutzungsart
                            ' Case 5 is tested before Case 0 To 4, but the two cases do not
                            ' overlap, so their order does not change which branch a window takes.
                            Case 5
                                ' The window test uses the same threshold rule as opaque
                                ' components: strictly above Formfaktor * 45, otherwise no gain
                                ' for that month.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Januar > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' The area here is the full Flaeche. Unlike opaque components,
                                    ' nothing is subtracted, and the U value is UWert_Gesamt.
                                    ' Otherwise the formula matches the opaque one: RSE * U * area
                                    ' * (absorbed - threshold) * 0.024 * days * Bilanzanteil.
                                    Berechnung_Source_Q_S_op.Januar += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Januar - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                                End If
                                ' Window absorption 0.4 at an intensity of 100 gives 40. That
                                ' passes a Formfaktor 0.5 threshold of 22.5, but it fails at
                                ' Formfaktor 1, where the threshold is 45.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Februar > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' A window and an opaque component with the same inputs differ
                                    ' only in their area term and their U value field. With equal
                                    ' U values and an Abzugsflaeche of 0, they add the same
                                    ' February gain.
                                    Berechnung_Source_Q_S_op.Februar += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Februar - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                                End If
                                ' Windows that pass the zone test but have a Nutzungsart other
                                ' than 5 skip all twelve guards, including this one, so their
                                ' radiation fields are never read.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Maerz > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Window worked example for March: RSE 0.04, UWert_Gesamt 1.1,
                                    ' Flaeche 3, absorption 0.5, intensity 120, Formfaktor 0.5.
                                    ' Absorbed radiation is 60 and the excess 37.5. Then 0.04 *
                                    ' 1.1 * 3 = 0.132, times 37.5 is 4.95, times 0.024 is 0.1188,
                                    ' and with a day count of 31 about 3.68.
                                    Berechnung_Source_Q_S_op.Maerz += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Maerz - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                                End If
                                ' This method does not compare DLL_Bauteil with
                                ' DLL_Bauteil_Fenster. An entry in each that meets its own filter
                                ' is counted once per loop, even if both describe the same
                                ' component.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.April > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' The window's April term scales with UWert_Gesamt, so a
                                    ' window with UWert_Gesamt 0 passes the guard but adds 0 to
                                    ' April.
                                    Berechnung_Source_Q_S_op.April += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.April - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                                End If
                                ' The guard reads the window's own Formfaktor, so two windows with
                                ' equal radiation can differ. With Formfaktor 0, any positive
                                ' absorbed radiation counts in full; with Formfaktor 1, it must
                                ' exceed 45.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Mai > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Flaeche enters linearly, so a window of area 6 adds exactly
                                    ' twice the May gain of an otherwise identical window of area
                                    ' 3.
                                    Berechnung_Source_Q_S_op.Mai += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Mai - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                                End If
                                ' The Case choice is made once per window, but the threshold test
                                ' runs for each month separately, so a failed June guard has no
                                ' effect on the window's other months.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Juni > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.Juni += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Juni - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                                End If
                                ' With absorption 0.5 and Formfaktor 0.5, the threshold of 22.5
                                ' corresponds to an intensity of 45. July needs more than 45
                                ' before this window adds anything.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Juli > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Just above that cut-off the gain is small. An intensity of
                                    ' 46 gives absorbed radiation of 23 and an excess of only 0.5,
                                    ' so the July term is proportional to 0.5, not to 23.
                                    Berechnung_Source_Q_S_op.Juli += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Juli - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.August > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Windows and opaque components add into the same August
                                    ' field, so the returned value does not show which group a
                                    ' month's gain came from.
                                    Berechnung_Source_Q_S_op.August += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.August - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.September > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.September += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.September - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                                End If
                                ' With an absorption grade of 1, the raw October intensity is
                                ' compared directly against Formfaktor * 45.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Oktober > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.Oktober += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Oktober - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.November > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' With a day count of 30, the March window example gives
                                    ' 0.1188 * 30, about 3.56 for November.
                                    Berechnung_Source_Q_S_op.November += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.November - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Dezember > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' This is the window's last month block. After the final
                                    ' window index the Select Case on the flag closes, and control
                                    ' goes straight to the Jahr sum.
                                    Berechnung_Source_Q_S_op.Dezember += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Gesamt * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet.Dezember - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                                End If
                            ' Windows with Nutzungsart 0 to 4 take this branch. Each line adds
                            ' zero, so the monthly totals are the same as if the window had been
                            ' skipped.
                            Case 0 To 4
                                Berechnung_Source_Q_S_op.Januar += 0
                                Berechnung_Source_Q_S_op.Februar += 0
                                Berechnung_Source_Q_S_op.Maerz += 0
                                Berechnung_Source_Q_S_op.April += 0
                                Berechnung_Source_Q_S_op.Mai += 0
                                Berechnung_Source_Q_S_op.Juni += 0
                                Berechnung_Source_Q_S_op.Juli += 0
                                Berechnung_Source_Q_S_op.August += 0
                                Berechnung_Source_Q_S_op.September += 0
                                Berechnung_Source_Q_S_op.Oktober += 0
                                Berechnung_Source_Q_S_op.November += 0
                                Berechnung_Source_Q_S_op.Dezember += 0
                                ' No loop sums into Jahr. This += 0 leaves Jahr unchanged until
                                ' the final assignment replaces it with the month sum.
                                Berechnung_Source_Q_S_op.Jahr += 0
                        End Select
                    End If
                Next dI
            ' Matches only when DLL_Referenzgebaeude is True. Both
            ' arms repeat the same arithmetic, so a change to the formula in one arm has to be
            ' made in the other as well.
            Case Is = True
                ' Same loop bounds and indexing rule as the other arm: index Anzahl_Bauteil must
                ' exist in DLL_Bauteil.
                For dI = 0 To Anzahl_Bauteil

                    ' This filter is the same as in the other arm. Only components with
                    ' Zone_Bauteillage = 1 and Opak = 1 are summed; any other value of either
                    ' field leaves the component out.
                    If DLL_Bauteil(dI).Zone_Bauteillage = 1 And DLL_Bauteil(dI).Opak = 1 Then

                        ' Radiation comes from Strahlungsintensitaet_Referenz here. The threshold
                        ' and absorption are the same fields as in the other arm, so for the same
                        ' intensity a component passes or fails the threshold the same way in both
                        ' arms.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Januar > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' UWert_Referenz replaces UWert. The area is still Flaeche minus
                            ' Abzugsflaeche, exactly as in the other arm.
                            Berechnung_Source_Q_S_op.Januar += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Januar - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        ' A reference intensity can pass where the actual one fails. With
                        ' threshold 22.5 and absorption 0.6, a reference intensity of 40 passes
                        ' with 24, while an actual intensity of 35 fails with 21.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Februar > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Only the U value and the intensity differ from the other arm. For a
                            ' component that passes in both arms, the ratio of reference to actual
                            ' February gain is UWert_Referenz / UWert times the ratio of the two
                            ' excesses.
                            Berechnung_Source_Q_S_op.Februar += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Februar - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Maerz > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Source_Q_S_op.Maerz += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Maerz - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.April > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Worked April example for this arm: RSE 0.04, UWert_Referenz 0.2, net
                            ' area 18, absorption 0.6, reference intensity 100, Formfaktor 0.5.
                            ' The excess is 37.5. Then 0.04 * 0.2 * 18 = 0.144, times 37.5 is 5.4,
                            ' times 0.024 is 0.1296, and with a day count of 30 about 3.89.
                            Berechnung_Source_Q_S_op.April += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.April - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Mai > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Source_Q_S_op.Mai += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Mai - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        ' This arm does not read actual intensity values, so changing
                        ' Strahlungsintensitaet.Juni leaves the June result of this arm unchanged.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Juni > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Source_Q_S_op.Juni += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Juni - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        ' The comparison is strict here too. At a reference intensity of 37.5 with
                        ' absorption 0.6 and Formfaktor 0.5, the absorbed value equals 22.5 in
                        ' exact arithmetic, and the month adds nothing.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Juli > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Source_Q_S_op.Juli += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.August > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Abzugsflaeche is subtracted here as well, so a component with
                            ' Flaeche 20 and Abzugsflaeche 5 counts a net area of 15 in August,
                            ' the same as in the other arm.
                            Berechnung_Source_Q_S_op.August += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.August - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.September > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With a day count of 31, the April reference example gives 0.1296 *
                            ' 31, about 4.02 for September, compared with about 3.89 for 30 days.
                            Berechnung_Source_Q_S_op.September += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.September - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Oktober > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' A Boolean flag matches exactly one of the two Case arms, so in any
                            ' single call only this arm's terms reach the October total.
                            Berechnung_Source_Q_S_op.Oktober += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Oktober - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        ' Lowering UWert_Referenz does not change whether November passes. U
                        ' values appear only in the gain, never in the test.
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.November > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Source_Q_S_op.November += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.November - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If DLL_Bauteil(dI).Strahlungsabsorptionsgrad * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Dezember > DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' A component whose twelve reference intensities all lie at or below
                            ' its threshold leaves every month as it was.
                            Berechnung_Source_Q_S_op.Dezember += DLL_Bauteil(dI).RSE * DLL_Bauteil(dI).UWert_Referenz * (DLL_Bauteil(dI).Flaeche - DLL_Bauteil(dI).Abzugsflaeche) * (DLL_Bauteil(dI).Strahlungsabsorptionsgrad _
                            * DLL_Bauteil(dI).Strahlungsintensitaet_Referenz.Dezember - DLL_Bauteil(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    End If
                Next dI
                ' Same inclusive bound on DLL_Bauteil_Fenster as in the other arm.
                For dI = 0 To Anzahl_Bauteil_Fenster
                    ' Windows in this arm use the same zone filter. A window whose
                    ' Zone_Bauteillage is not 1 is skipped before its Nutzungsart or any reference
                    ' field is read.
                    If DLL_Bauteil_Fenster(dI).Zone_Bauteillage = 1 Then
                        ' As in the other arm, only Nutzungsart 5 contributes; every other usage
                        ' type leaves the sums unchanged.
                        Select Case DLL_Bauteil_Fenster(dI).Nutzungsart
                            Case 5
                                ' Strahlungsintensitaet_Referenz replaces the actual intensity for
                                ' the threshold test and for the excess.
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Januar > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Windows in this arm use UWert_Referenz, whereas the other
                                    ' arm uses UWert_Gesamt. Like the other arm, the full Flaeche
                                    ' is used with no Abzugsflaeche deduction.
                                    Berechnung_Source_Q_S_op.Januar += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Januar - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Februar > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' UWert_Gesamt is not read in this arm, so changing it affects
                                    ' only the result of the other arm.
                                    Berechnung_Source_Q_S_op.Februar += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Februar - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Maerz > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Reference window example for March: RSE 0.04, UWert_Referenz
                                    ' 1.3, Flaeche 2, absorption 0.5, reference intensity 100,
                                    ' Formfaktor 0.5. The excess is 50 - 22.5 = 27.5. Then 0.04 *
                                    ' 1.3 * 2 = 0.104, times 27.5 is 2.86, times 0.024 is 0.06864,
                                    ' and with a day count of 31 about 2.13.
                                    Berechnung_Source_Q_S_op.Maerz += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Maerz - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.April > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.April += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.April - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Mai > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.Mai += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Mai - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Juni > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Bilanzanteil 0.25 cuts this term to a quarter. With the
                                    ' March reference window inputs and a day count of 30, that is
                                    ' 0.06864 * 30 * 0.25, about 0.51.
                                    Berechnung_Source_Q_S_op.Juni += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Juni - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Juli > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.Juli += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.August > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' A passing window with a tiny excess adds almost nothing. An
                                    ' excess of 0.1 with the March reference window's 0.104 gives
                                    ' 0.104 * 0.1 * 0.024, about 0.00025 per day.
                                    Berechnung_Source_Q_S_op.August += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.August - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.September > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.September += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.September - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Oktober > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Source_Q_S_op.Oktober += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Oktober - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.November > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' With a day count of 30, the March reference window example
                                    ' gives 0.06864 * 30, about 2.06 for November before
                                    ' Bilanzanteil.
                                    Berechnung_Source_Q_S_op.November += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.November - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Dezember > DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' After December the window pass ends, and once the last index
                                    ' is done control moves to the Jahr sum with no further change
                                    ' to the monthly fields.
                                    Berechnung_Source_Q_S_op.Dezember += DLL_Bauteil_Fenster(dI).RSE * DLL_Bauteil_Fenster(dI).UWert_Referenz * DLL_Bauteil_Fenster(dI).Flaeche * (DLL_Bauteil_Fenster(dI).Strahlungsabsorptionsgrad _
                                    * DLL_Bauteil_Fenster(dI).Strahlungsintensitaet_Referenz.Dezember - DLL_Bauteil_Fenster(dI).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                                End If
                            ' Reference windows with Nutzungsart 0 to 4 take these zero additions.
                            ' The result is the same as skipping them, so the monthly totals
                            ' depend only on Case 5 windows and the opaque components.
                            Case 0 To 4
                                Berechnung_Source_Q_S_op.Januar += 0
                                Berechnung_Source_Q_S_op.Februar += 0
                                Berechnung_Source_Q_S_op.Maerz += 0
                                Berechnung_Source_Q_S_op.April += 0
                                Berechnung_Source_Q_S_op.Mai += 0
                                Berechnung_Source_Q_S_op.Juni += 0
                                Berechnung_Source_Q_S_op.Juli += 0
                                Berechnung_Source_Q_S_op.August += 0
                                Berechnung_Source_Q_S_op.September += 0
                                Berechnung_Source_Q_S_op.Oktober += 0
                                Berechnung_Source_Q_S_op.November += 0
                                Berechnung_Source_Q_S_op.Dezember += 0
                                Berechnung_Source_Q_S_op.Jahr += 0
                        End Select
                    End If
                Next dI
        End Select

        ' Jahr is always the sum of the twelve months computed above, whatever it held before this
        ' line. It therefore includes the Bilanzanteil scaling and both component groups. For
        ' example, six summer months of 6.03 each and nothing otherwise give a Jahr of about 36.2.
        Berechnung_Source_Q_S_op.Jahr = Berechnung_Source_Q_S_op.Januar + Berechnung_Source_Q_S_op.Februar + Berechnung_Source_Q_S_op.Maerz + Berechnung_Source_Q_S_op.April + Berechnung_Source_Q_S_op.Mai _
        + Berechnung_Source_Q_S_op.Juni + Berechnung_Source_Q_S_op.Juli + Berechnung_Source_Q_S_op.August + Berechnung_Source_Q_S_op.September + Berechnung_Source_Q_S_op.Oktober + Berechnung_Source_Q_S_op.November + Berechnung_Source_Q_S_op.Dezember

    End Function

End Class
