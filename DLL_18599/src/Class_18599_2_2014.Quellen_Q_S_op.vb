' Sums, month by month, a contribution from each opaque component and each window in zone position
' 1 whose absorbed radiation exceeds a threshold set by its form factor. Both loops read the
' class-level arrays DLL_Bauteil and DLL_Bauteil_Fenster, their upper indices Anzahl_Bauteil and
' Anzahl_Bauteil_Fenster, and the month lengths in Anzahl_Tage, so all of these must be filled
' before the call. DLL_Referenzgebaeude chooses between each component's own U-value and radiation
' intensity and their _Referenz counterparts; the formula is otherwise the same in both branches.
' The twelve months are accumulated independently, and Jahr is then set to their sum before the
' record is returned.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' For every qualifying component and month, the result grows by RSE * U * area * (absorption *
    ''' intensity - Formfaktor * 40) * 0.024 * days * Bilanzanteil. A term is added only while the
    ''' bracket is positive. Bilanzanteil multiplies every term, so 0.5 halves each month and
    ''' therefore Jahr as well.
    ''' </summary>
    Public Function Berechnung_Source_Q_S_op(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' i indexes both the component loop and the window loop. Each For sets it back to 0, so
        ' the second loop does not depend on where the first one stopped.
        Dim i As Single
        ' Emissionsgrad enters every threshold as Formfaktor * (5 * Emissionsgrad) * 10, so with 0.8
        ' each cut-off is Formfaktor * 40; a Formfaktor of 0.5 gives 20. The same expression is
        ' both the threshold and the amount subtracted, so changing this value moves both in all
        ' four blocks.
        Dim Emissionsgrad As Single = 0.8
        ' Every month is accumulated with += onto whatever Nullnummer(0) returns. Jahr is not
        ' accumulated at all; it is overwritten at the end.
        Dim ErgebnisQsO As VarErgebnisse = Nullnummer(0)
        ' The Boolean flag has only two values, so exactly one of the two Case branches runs. Both
        ' branches write into the same ErgebnisQsO.
        Select Case DLL_Referenzgebaeude
            Case False
                ' The upper bound is inclusive, so index Anzahl_Bauteil is processed too. The
                ' array must therefore hold at least Anzahl_Bauteil + 1 entries.
                For i = 0 To Anzahl_Bauteil
                    ' A component counts only when both fields equal 1. VB's And evaluates both
                    ' comparisons even when the first one is already False.
                    If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then
                        ' Example: absorption 0.5, intensity 100 and Formfaktor 0.5 give 50
                        ' against a threshold of 20, a bracket of 30. With RSE 0.04, UWert 0.3,
                        ' Flaeche 12 and Abzugsflaeche 2 (net area 10), the product is 0.04 * 0.3
                        ' * 10 * 30 = 3.6. Then 3.6 * 0.024 = 0.0864, times 31 days gives 2.6784,
                        ' with Bilanzanteil 1.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Januar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil

                        ' Each month is tested on its own, so one component can contribute in some
                        ' months and nothing in others. The day count comes from
                        ' Anzahl_Tage.Februar, so whatever length that field holds for February is
                        ' used here.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Februar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil


                        ' The threshold does not change with the month; only the intensity does.
                        ' With Formfaktor 1 the cut-off is 40, so at absorption 0.6 the March
                        ' intensity must exceed about 66.67 before anything is added.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Maerz += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil

                        ' The comparison is strict. When absorption * intensity equals the
                        ' threshold, nothing is added, which matches the zero bracket the formula
                        ' would give at that point.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.April += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.April * Bilanzanteil

                        ' Because the bracket is positive whenever this line adds, the sign of the
                        ' addition follows RSE * UWert * net area * days * Bilanzanteil.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Mai += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil

                        ' The opaque area is Flaeche minus Abzugsflaeche. If Abzugsflaeche equals
                        ' Flaeche, the component passes the threshold test but adds 0.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juni += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil

                        ' RSE and UWert multiply the whole term, so a component with either value
                        ' at 0 adds nothing in any month, however strong the radiation.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil

                        ' 0.024 and the day count form a single monthly factor. For a 31-day month
                        ' that factor is 0.024 * 31 = 0.744, and for a 30-day month it is 0.72.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.August += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.August * Bilanzanteil

                        ' The formula is identical for every month; only the month field of
                        ' Strahlungsintensitaet and Anzahl_Tage changes. A change to the formula
                        ' must be repeated in all twelve lines and in the reference branch.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.September * Bilanzanteil

                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Oktober += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil

                        ' Months with low intensity usually fall below the threshold here and add
                        ' nothing. This holds because the cut-off stays at Formfaktor * 40 all
                        ' year.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.November += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.November * Bilanzanteil

                        ' December is the last month handled for this component; the next
                        ' iteration moves on to component i + 1.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Dezember += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil
                    End If


                Next

                ' The window loop uses the same inclusive bound, so DLL_Bauteil_Fenster needs
                ' Anzahl_Bauteil_Fenster + 1 entries. It adds to the same monthly totals as the
                ' opaque loop.
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Windows are filtered by zone position alone; there is no Opak test here.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        ' Only Nutzungsart 5 produces a contribution. Values 0 to 4 add zero, and
                        ' any other value matches no Case, so nothing is added for it either.
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                            Case 5

                                ' Windows use UWert_Gesamt and the full Flaeche, with no
                                ' Abzugsflaeche deducted. Example: RSE 0.04, UWert_Gesamt 1.2,
                                ' Flaeche 2, absorption 0.9, intensity 100 and Formfaktor 0.5 give
                                ' a bracket of 90 - 20 = 70. Then 0.04 * 1.2 * 2 * 70 = 6.72, and
                                ' 6.72 * 0.024 * 31 = 4.99968.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Januar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Februar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil

                                ' Absorption and Formfaktor come from the window record itself, so
                                ' the same Emissionsgrad-based cut-off of Formfaktor * 40 applies
                                ' to windows as to opaque components.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Maerz += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.April += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.April * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Mai += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juni += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil

                                ' Each month's test is independent here as well. A window may add
                                ' in summer months and skip winter ones, or the other way round,
                                ' depending only on that month's intensity.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.August += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.August * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.September * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Oktober += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.November += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.November * Bilanzanteil

                                ' After December, control leaves the Select Case and goes on to
                                ' the next window.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Dezember += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil

                            ' These additions of zero leave every month unchanged. A window with
                            ' Nutzungsart 0 to 4 therefore ends with the same totals as one that
                            ' is skipped.
                            Case 0 To 4
                                ErgebnisQsO.Januar += 0
                                ErgebnisQsO.Februar += 0
                                ErgebnisQsO.Maerz += 0
                                ErgebnisQsO.April += 0
                                ErgebnisQsO.Mai += 0
                                ErgebnisQsO.Juni += 0
                                ErgebnisQsO.Juli += 0
                                ErgebnisQsO.August += 0
                                ErgebnisQsO.September += 0
                                ErgebnisQsO.Oktober += 0
                                ErgebnisQsO.November += 0
                                ErgebnisQsO.Dezember += 0
                                ' Whatever lands in Jahr here is discarded, because Jahr is
                                ' reassigned from the twelve months after the Select Case.
                                ErgebnisQsO.Jahr += 0
                        End Select

                    End If
                Next
            ' The reference branch repeats the non-reference structure. It swaps in
            ' Strahlungsintensitaet_Referenz for intensity and UWert_Referenz for the U-value,
            ' while absorption, Formfaktor, RSE and areas remain the component's own.
            Case True

                ' This branch is entered only when DLL_Referenzgebaeude is True, so the condition
                ' always holds.
                If DLL_Referenzgebaeude = True Then


                    ' The opaque loop runs over the same index range as in the other branch.
                    For i = 0 To Anzahl_Bauteil


                        ' The qualifying filter is the same as in the non-reference branch, so
                        ' both branches include the same set of opaque components.
                        If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                            ' Only intensity and U-value differ from the own-values branch. With
                            ' the example numbers but UWert_Referenz 0.2 instead of 0.3, January
                            ' gives 0.04 * 0.2 * 10 * 30 * 0.024 * 31 = 1.7856.
                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Januar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil

                            ' The threshold test uses the reference intensity. A component can
                            ' therefore pass here in a month where it fails with its own
                            ' intensity, and the reverse.
                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Februar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Maerz += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.April += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.April * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Mai += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil

                            ' The net area Flaeche - Abzugsflaeche is used here just as in the
                            ' own-values branch.
                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juni += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.August += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.August * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.September * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Oktober += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil

                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.November += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.November * Bilanzanteil

                            ' The last reference month for this component; a change to the
                            ' reference formula must be applied to all twelve lines.
                            If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember > (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Dezember += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil
                        End If

                    Next

                    ' The reference window loop uses the same inclusive bound and the same zone
                    ' filter as the non-reference one.
                    For i = 0 To Anzahl_Bauteil_Fenster
                        If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                            Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                                ' As before, only Nutzungsart 5 contributes, and no other value
                                ' adds anything.
                                Case 5

                                    ' Reference windows take UWert_Referenz in place of
                                    ' UWert_Gesamt, still with the full Flaeche and no
                                    ' Abzugsflaeche.
                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Januar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Februar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Maerz += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.April += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.April * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Mai += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juni += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.August += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.August * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.September * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Oktober += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil

                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.November += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.November * Bilanzanteil

                                    ' The last reference month for this window; after it control
                                    ' moves on to the next window.
                                    If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then ErgebnisQsO.Dezember += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil

                                ' Adding zero here leaves the totals unchanged, just as in the
                                ' non-reference branch.
                                Case 0 To 4
                                    ErgebnisQsO.Januar += 0
                                    ErgebnisQsO.Februar += 0
                                    ErgebnisQsO.Maerz += 0
                                    ErgebnisQsO.April += 0
                                    ErgebnisQsO.Mai += 0
                                    ErgebnisQsO.Juni += 0
                                    ErgebnisQsO.Juli += 0
                                    ErgebnisQsO.August += 0
                                    ErgebnisQsO.September += 0
                                    ErgebnisQsO.Oktober += 0
                                    ErgebnisQsO.November += 0
                                    ErgebnisQsO.Dezember += 0
                                    ' This Jahr value is overwritten by the sum after the Select
                                    ' Case.
                                    ErgebnisQsO.Jahr += 0
                            End Select

                        End If
                    Next

                End If
        End Select
        ' Jahr is computed only here, from the final monthly totals of whichever branch ran. It
        ' therefore always equals the sum of the twelve months, regardless of earlier writes to
        ' Jahr.
        ErgebnisQsO.Jahr = ErgebnisQsO.Januar + ErgebnisQsO.Februar + ErgebnisQsO.Maerz + ErgebnisQsO.April + ErgebnisQsO.Mai + ErgebnisQsO.Juni + ErgebnisQsO.Juli + ErgebnisQsO.August + ErgebnisQsO.September + ErgebnisQsO.Oktober + ErgebnisQsO.November + ErgebnisQsO.Dezember
        ' The returned record holds the twelve accumulated months and their sum in Jahr.
        Return ErgebnisQsO
    End Function

End Class
