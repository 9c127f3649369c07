Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' Returns the monthly and yearly sky-radiation sink of the zone in kWh. It reads the actual
    ''' building's values when DLL_Referenzgebaeude is False and the reference values otherwise.
    ''' Every contribution is scaled by Bilanzanteil, so 0 yields all zeros and 0.5 halves every
    ''' month. The Nutzung argument is not read in this body.
    ''' </summary>
    Public Function Berechnung_Sink_Q_S_op(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

        ' Counter for DLL_Bauteil, shared by the actual-building and reference opaque loops. Each
        ' For resets it to 0, so neither loop depends on where the other stopped. As a Single it
        ' steps by exactly 1.0 and holds whole numbers exactly up to 16,777,216, so each array
        ' access lands on a whole index.
        Dim BT_Laufvariable As Single           'Laufvariable 
        ' Separate counter for DLL_Bauteil_Fenster, used by both window loops. Because it is not
        ' the opaque counter, the window loop always starts at index 0 and visits each window
        ' once, in ascending order, wherever the opaque loop ended.
        Dim BT_Fenster_Laufvariable As Single   'Laufvariable 
        ' With 0.8 here, every threshold below is Formfaktor * (5 * 0.8) * 10 = Formfaktor * 40.
        ' For example, Formfaktor 0.5 gives 20 and Formfaktor 1 gives 40. Changing this value
        ' moves both the threshold and the size of every contribution in all four loops.
        Dim Emissionsgrad As Single = 0.8          'Solarer Restschirmfaktor  1
        ' All twelve months are built with += onto this value. The sums are only the zone's sink
        ' if Nullnummer(0) returns every month at zero.
        Dim Sink As VarErgebnisse = Nullnummer(0)

        'Berechung der Fensterfläche ohne Nutzung Sonnenenergie

        If DLL_Referenzgebaeude = False Then

            ' The bounds are inclusive, so Anzahl_Bauteil is the highest index used, not the
            ' element count. DLL_Bauteil must hold at least Anzahl_Bauteil + 1 entries.
            For BT_Laufvariable = 0 To Anzahl_Bauteil Step 1
                ' Only elements with Zone_Bauteillage = 1 and Opak = 1 count. Every other element
                ' in the array adds nothing to any month.
                If DLL_Bauteil(BT_Laufvariable).Zone_Bauteillage = 1 And DLL_Bauteil(BT_Laufvariable).Opak = 1 Then
                    ' A month counts only while absorbed radiation (absorptance times intensity)
                    ' stays below Formfaktor * 40. This keeps the bracket in the next line
                    ' positive. At or above the threshold, the element adds nothing that month
                    ' rather than a negative amount. With Formfaktor 0 and non-negative radiation,
                    ' the element never counts.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Januar < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' The formula is RSE * U * net area * (Formfaktor * 40 - absorbed
                        ' radiation) * 0.024 * days * Bilanzanteil. The factor 0.024 is 24 h /
                        ' 1000, turning a mean W into kWh per day. Example: RSE 0.04, U 0.3, area
                        ' 100 - 20 = 80, Formfaktor 1, absorptance 0.5, intensity 30. That gives
                        ' 0.04 * 0.3 * 80 * (40 - 15) = 24 W, and 24 * 0.024 * 31 days = 17.856
                        ' kWh for Bilanzanteil 1.
                        Sink.Januar += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil '[kWh/Mt]
                    End If
                    ' February to December repeat January's test and sum with that month's
                    ' intensity and day count. A change to the test or formula has to be made in
                    ' all twelve months here and again in the window and reference loops.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Februar < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Net area is Flaeche minus Abzugsflaeche with no clamp at zero. If
                        ' Abzugsflaeche exceeds Flaeche, this term turns negative and lowers the
                        ' month.
                        Sink.Februar += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil '[kWh/Mt]
                    End If
                    ' March uses the same threshold Formfaktor * 40 as every other month; only the
                    ' intensity changes. Example: Formfaktor 0.5 gives 20. With absorptance 0.6
                    ' and a March intensity of 30, the absorbed radiation is 18, below 20, so the
                    ' element counts. At intensity 40 it is 24, and March is skipped for this
                    ' element.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Maerz < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Continuing that example with RSE 0.04, UWert 0.3 and net area 80: the
                        ' bracket is 20 - 18 = 2, giving 0.04 * 0.3 * 80 * 2 = 1.92 W. If
                        ' Anzahl_Tage.Maerz holds 31, then 1.92 * 0.024 * 31 adds 1.42848 kWh for
                        ' Bilanzanteil 1. From the Double literal 0.024 onward the product is
                        ' evaluated in Double before it is added to the month field.
                        Sink.Maerz += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    End If
                    ' The test uses only absorptance, intensity and Formfaktor. RSE, UWert and
                    ' area play no part, so an element with zero net area or zero UWert can pass
                    ' the test and still add exactly zero to April.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.April < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' The bracket is positive whenever this line runs, so the sign of the
                        ' April term follows RSE * UWert * net area * Bilanzanteil. None of these
                        ' factors is clamped, so a negative Bilanzanteil lowers April instead of
                        ' raising it.
                        Sink.April += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    End If
                    ' The comparison is strict. An element whose absorbed radiation equals
                    ' Formfaktor * 40 exactly is skipped, but its bracket would be zero anyway, so
                    ' <= in place of < would leave May's total unchanged.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Mai < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Each qualifying element adds its own term, so May is a plain sum over
                        ' the elements in index order. Two elements with identical data add twice
                        ' the amount, because the loop does no deduplication.
                        Sink.Mai += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    End If
                    ' Each month is tested on its own. With absorptance 0.5 and Formfaktor 1, the
                    ' element counts in any month whose intensity is below 80. It can add to
                    ' low-intensity months and add nothing in a high-intensity June.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Juni < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' A high intensity can still count. Formfaktor 1, absorptance 0.4 and June
                        ' intensity 90 give 36 < 40, so the bracket is 4. With RSE 0.04, UWert 0.3
                        ' and net area 80 that is 3.84 W. If Anzahl_Tage.Juni holds 30, then 3.84
                        ' * 0.024 * 30 = 2.7648 kWh.
                        Sink.Juni += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    End If
                    ' Formfaktor appears twice, in the threshold and in the bracket. Raising it
                    ' both widens the range of intensities that count and enlarges every counted
                    ' term. Going from 0.5 to 1 moves the threshold from 20 to 40.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Juli < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Sink.Juli is the same field the window loop adds to afterwards, so the
                        ' final July value is the opaque terms and the window terms together.
                        Sink.Juli += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    End If
                    ' The test admits any product below the threshold, including a negative one. A
                    ' negative absorptance or intensity therefore always counts in August and
                    ' makes the bracket larger than Formfaktor * 40.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.August < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Month lengths come from the shared Konstante.Anzahl_Tage structure. A
                        ' change there alters every block of this function at once, with no edit
                        ' here.
                        Sink.August += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    End If
                    ' Emissionsgrad is never reassigned after its declaration, so (5 *
                    ' Emissionsgrad) * 10 has the same value in every test and every sum of this
                    ' function.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.September < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' The factor 0.024 times the day count turns a mean power into energy for
                        ' the month. A constant 1 W over 30 days gives 1 * 0.024 * 30 = 0.72 kWh.
                        Sink.September += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    End If
                    ' With Bilanzanteil 0 this test still runs and may pass, but the term is
                    ' multiplied by zero. October then receives zero from every element.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Oktober < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Bilanzanteil scales each term linearly. A 2 kWh term at Bilanzanteil 1
                        ' becomes 0.5 kWh at 0.25. Values above 1 are not capped and scale the
                        ' term up the same way.
                        Sink.Oktober += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    End If
                    ' An element with zero intensity passes whenever Formfaktor is positive, and
                    ' then adds its full RSE * UWert * net area * Formfaktor * 40. Example: RSE
                    ' 0.04, UWert 0.3, area 80 and Formfaktor 1 give 38.4 W.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.November < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' If Anzahl_Tage.November holds 30, that zero-intensity element adds 38.4
                        ' * 0.024 * 30 = 27.648 kWh. This is the most one month can reach for
                        ' those data with non-negative radiation, since any absorbed radiation
                        ' shrinks the bracket.
                        Sink.November += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    End If
                    ' December is the last month tested for this element, and control then moves
                    ' to the next index. Nothing carries over between elements except the running
                    ' totals in Sink.
                    If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Dezember < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' When the last opaque element is done, Sink holds only opaque terms. The
                        ' window loop that follows adds on top of these totals and does not start
                        ' again from zero.
                        Sink.Dezember += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End If
                End If
            Next

            ' This loop also includes its upper bound, so Anzahl_Bauteil_Fenster is the highest
            ' index of DLL_Bauteil_Fenster.
            For BT_Fenster_Laufvariable = 0 To Anzahl_Bauteil_Fenster Step 1
                ' As with opaque elements, only windows with Zone_Bauteillage = 1 are considered.
                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Zone_Bauteillage = 1 Then
                    ' Nutzungsart decides whether a window counts. Only the value 5 adds anything.
                    ' Case 0 To 4 adds zero, and any value outside 0 to 5 matches no Case and
                    ' likewise adds nothing.
                    Select Case DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Nutzungsart
                        ' Only this branch changes Sink in the window loop. Windows are never
                        ' checked for Opak, since they come from their own array, and Nutzungsart
                        ' is the only per-window selector besides the zone.
                        Case 5
                            ' The threshold is the same Formfaktor * 40 as for opaque elements,
                            ' tested month by month with the window's own absorptance and
                            ' intensity.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Januar < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' This differs from the opaque term in two ways. It uses
                                ' UWert_Gesamt and the full Flaeche, with no Abzugsflaeche
                                ' subtracted. Bilanzanteil sits outside the parentheses, which
                                ' gives the same product as in the opaque loop.
                                Sink.Januar += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar) * Bilanzanteil
                            End If
                            ' February to December follow January with the matching intensity and
                            ' day count. Keep all twelve months in step when editing.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Februar < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Window example: RSE 0.04, UWert_Gesamt 1.3, Flaeche 2,
                                ' Formfaktor 0.5, absorptance 0.2 and intensity 50. The absorbed
                                ' radiation is 10 < 20, so the bracket is 10, and 0.04 * 1.3 * 2 *
                                ' 10 = 1.04 W. If Anzahl_Tage.Februar holds 28, this adds 0.69888
                                ' kWh.
                                Sink.Februar += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar) * Bilanzanteil
                            End If
                            ' The threshold uses the window's own Formfaktor, not that of any
                            ' opaque element. A window with Formfaktor 0 and positive absorbed
                            ' radiation is never counted.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Maerz < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Only the gross Flaeche enters here. Whatever a window record
                                ' holds in Abzugsflaeche has no effect on March.
                                Sink.Maerz += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz) * Bilanzanteil
                            End If
                            ' The window test ignores UWert_Gesamt and Flaeche. A window with zero
                            ' area can pass and still add zero to April.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.April < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' UWert_Gesamt appears only in these twelve actual-building window
                                ' sums. Changing which U-value a window uses means editing every
                                ' month of this block.
                                Sink.April += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.April) * 0.024 * Konstante.Anzahl_Tage.April) * Bilanzanteil
                            End If
                            ' As for opaque elements, the strict < excludes only the case where
                            ' the bracket is already zero, so May's total is the same either way.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Mai < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Every qualifying window adds its own term independently. Ten
                                ' windows identical to the February example add 10 * 0.69888 =
                                ' 6.9888 kWh to February.
                                Sink.Mai += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai) * Bilanzanteil
                            End If
                            ' The window's absorptance appears in both the test and the bracket.
                            ' Raising it shrinks the term, and at Formfaktor 0.5 with intensity
                            ' 50, an absorptance of 0.4 or more reaches 20 and June is skipped.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Juni < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' The February example over 30 days, if Anzahl_Tage.Juni holds 30,
                                ' gives 1.04 * 0.024 * 30 = 0.7488 kWh for June at Bilanzanteil 1.
                                Sink.Juni += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni) * Bilanzanteil
                            End If
                            ' As for opaque elements, a negative absorptance or intensity passes
                            ' this test and makes July's bracket larger than Formfaktor * 40.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Juli < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Bilanzanteil 0 zeroes this July term, and a negative
                                ' Bilanzanteil reverses its sign. Nothing clamps the factor.
                                Sink.Juli += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli) * Bilanzanteil
                            End If
                            ' August's test reads only the August intensity. No month looks at its
                            ' neighbours, so a window can count in August alone.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.August < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' From the Double literal 0.024 onward this product is evaluated
                                ' in Double, and then it is added to Sink.August together with the
                                ' opaque August terms.
                                Sink.August += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.August) * 0.024 * Konstante.Anzahl_Tage.August) * Bilanzanteil
                            End If
                            ' The day count Konstante.Anzahl_Tage.September is the same one the
                            ' opaque loop uses, so windows and opaque elements share each month's
                            ' length.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.September < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Sink.September += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.September) * 0.024 * Konstante.Anzahl_Tage.September) * Bilanzanteil
                            End If
                            ' October's window test depends only on absorptance, October intensity
                            ' and Formfaktor, as in every other month.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Oktober < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Sink.Oktober += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober) * Bilanzanteil
                            End If
                            ' A window with zero November intensity and positive Formfaktor counts
                            ' with its full RSE * UWert_Gesamt * Flaeche * Formfaktor * 40 term.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.November < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Sink.November += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.November) * 0.024 * Konstante.Anzahl_Tage.November) * Bilanzanteil
                            End If
                            ' December closes this window's months. The Select Case then ends and
                            ' the loop moves to the next window index.
                            If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Dezember < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' After the last window, Sink holds the actual building's complete
                                ' monthly sums, before Jahr is assigned below.
                                Sink.Dezember += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Gesamt * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember) * Bilanzanteil
                            End If
                        ' Windows with Nutzungsart 0 to 4 leave every month unchanged. This
                        ' includes Jahr, which is assigned from the months after the loops anyway.
                        Case 0 To 4
                            ' Adding zero to a number leaves it unchanged, so this branch has the
                            ' same effect on every total as a window matching no Case.
                            Sink.Januar += 0 '[kWh/Mt]
                            Sink.Februar += 0
                            Sink.Maerz += 0
                            Sink.April += 0
                            Sink.Mai += 0
                            Sink.Juni += 0
                            ' July, like every month in this branch, keeps exactly the value the
                            ' previous elements gave it.
                            Sink.Juli += 0
                            Sink.August += 0
                            Sink.September += 0
                            Sink.Oktober += 0
                            Sink.November += 0
                            ' December is the last month of this branch. None of these additions
                            ' changes any total.
                            Sink.Dezember += 0 '[kWh/Mt]
                            ' Whatever Jahr holds at this point is replaced after the loops by the
                            ' sum of the twelve months.
                            Sink.Jahr += 0

                    End Select
                End If

            Next
        Else
            ' The reference branch keeps the same geometry (Flaeche, Abzugsflaeche, Formfaktor,
            ' RSE, Strahlungsabsorptionsgrad) as the actual building. It swaps in
            ' Strahlungsintensitaet_Referenz and UWert_Referenz, so the two results differ only
            ' through those values.
            If DLL_Referenzgebaeude = True Then
                ' This uses the same inclusive bounds and the same Zone_Bauteillage / Opak filter
                ' as the actual-building loop.
                For BT_Laufvariable = 0 To Anzahl_Bauteil Step 1
                    ' The filter reads the same Zone_Bauteillage and Opak fields as the
                    ' actual-building loop, so the same opaque elements are considered in both
                    ' branches.
                    If DLL_Bauteil(BT_Laufvariable).Zone_Bauteillage = 1 And DLL_Bauteil(BT_Laufvariable).Opak = 1 Then
                        ' The threshold test uses the reference intensity. A month can therefore
                        ' count for the reference building and not for the actual one, or the
                        ' other way round, on the same element.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Januar < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The formula has the same shape as the actual-building opaque term,
                            ' with UWert_Referenz in place of UWert. The 17.856 kWh example above
                            ' holds if UWert_Referenz is 0.3 and the reference intensity is 30.
                            Sink.Januar += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil '[kWh/Mt]
                        End If
                        ' February to December repeat January with the reference intensity of each
                        ' month. Edits must match the actual-building block.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Februar < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Net area again has no clamp. An Abzugsflaeche larger than Flaeche
                            ' makes this month's term negative.
                            Sink.Februar += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil '[kWh/Mt]
                        End If
                        ' Example where the two branches split: Formfaktor 0.5 and absorptance
                        ' 0.6. An actual intensity of 40 gives 24 and is skipped, while a
                        ' reference intensity of 30 gives 18 and counts.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Maerz < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With RSE 0.04, UWert_Referenz 0.3, net area 80 and reference
                            ' intensity 30, March adds the same 1.42848 kWh as the actual example,
                            ' if Anzahl_Tage.Maerz holds 31.
                            Sink.Maerz += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        ' The reference test ignores UWert_Referenz. An element with
                        ' UWert_Referenz 0 can pass and still add nothing to April.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.April < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' As in the actual branch, neither net area nor Bilanzanteil is
                            ' clamped, so either one being negative lowers April.
                            Sink.April += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        ' May uses the same strict comparison. A product exactly at Formfaktor *
                        ' 40 is skipped, and its term would have been zero anyway.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Mai < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The term is proportional to UWert_Referenz. With 0.24 in place of
                            ' 0.3, the 1.92 W of the March example becomes 1.536 W, and the
                            ' monthly kWh shrink by the same factor 0.8.
                            Sink.Mai += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        ' Only the reference June intensity decides here, so an element skipped in
                        ' June for the actual building can still count for the reference.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Juni < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With UWert_Referenz 0.3 and a reference intensity of 90, the June
                            ' example above gives 2.7648 kWh, if Anzahl_Tage.Juni holds 30.
                            Sink.Juni += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        ' A negative absorptance or reference intensity passes the July test and
                        ' makes the bracket exceed Formfaktor * 40.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Juli < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Each qualifying element adds to Sink.Juli, which the reference
                            ' window loop then adds to.
                            Sink.Juli += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        ' Formfaktor is read from the same field as for the actual building, so
                        ' the threshold stays Formfaktor * 40 in August too.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.August < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Bilanzanteil scales this August term linearly and is not capped,
                            ' exactly as in the actual branch.
                            Sink.August += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        ' A reference intensity of zero passes whenever Formfaktor is positive and
                        ' gives the largest September term for that element.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.September < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' September uses Konstante.Anzahl_Tage.September, the same day count
                            ' as the actual branch.
                            Sink.September += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        ' An element can pass in October for the reference and fail for the actual
                        ' building, or the reverse, since only the intensity fields differ.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Oktober < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' From the Double literal 0.024 onward this product is evaluated in
                            ' Double before it is added to Sink.Oktober.
                            Sink.Oktober += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        ' With Bilanzanteil 0 this test may pass, but November receives zero.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.November < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Identical elements each add their own term, so duplicates in
                            ' DLL_Bauteil double November's reference contribution.
                            Sink.November += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        ' December is the last month tested for this reference element. The loop
                        ' then moves to the next index, with only Sink carried over.
                        If DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Dezember < DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' After the last element, Sink holds the reference opaque totals, and
                            ' the reference window loop adds to these.
                            Sink.Dezember += DLL_Bauteil(BT_Laufvariable).RSE * DLL_Bauteil(BT_Laufvariable).UWert_Referenz * (DLL_Bauteil(BT_Laufvariable).Flaeche - DLL_Bauteil(BT_Laufvariable).Abzugsflaeche) * (DLL_Bauteil(BT_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(BT_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil(BT_Laufvariable).Strahlungsintensitaet_Referenz.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    End If
                Next

                ' Reference windows are selected exactly as actual windows: Zone_Bauteillage = 1,
                ' and only Nutzungsart 5 contributes.
                For BT_Fenster_Laufvariable = 0 To Anzahl_Bauteil_Fenster Step 1
                    ' Same zone test as the actual window loop. A window with another
                    ' Zone_Bauteillage leaves every month unchanged.
                    If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Zone_Bauteillage = 1 Then
                        ' Nutzungsart has no reference variant, so the same window qualifies in
                        ' both branches. Only its monthly tests and U-value differ.
                        Select Case DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Nutzungsart
                            ' This is the only branch that changes Sink in the reference window
                            ' loop. Every other Nutzungsart adds zero or matches no Case.
                            Case 5
                                ' The threshold uses the window's reference intensity, still
                                ' compared with Formfaktor * 40.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Januar < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Reference windows use UWert_Referenz where actual windows
                                    ' use UWert_Gesamt. The full Flaeche is used, without
                                    ' Abzugsflaeche.
                                    Sink.Januar += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar) * Bilanzanteil
                                End If
                                ' February to December follow January with the matching reference
                                ' intensity and day count.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Februar < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' With UWert_Referenz 1.3 and the same values as the actual
                                    ' February window example, including a reference intensity of
                                    ' 50, this adds 0.69888 kWh, if Anzahl_Tage.Februar holds 28.
                                    Sink.Februar += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar) * Bilanzanteil
                                End If
                                ' The window's own Formfaktor sets the March threshold. Formfaktor
                                ' 0 with positive absorbed radiation never counts.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Maerz < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Only the gross Flaeche enters the reference term, so March
                                    ' ignores any Abzugsflaeche on the window record.
                                    Sink.Maerz += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz) * Bilanzanteil
                                End If
                                ' UWert_Referenz and Flaeche play no part in the April test. A
                                ' window with zero area can pass and add zero.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.April < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' UWert_Referenz replaces UWert_Gesamt only in these twelve
                                    ' reference window sums. A change to a window's U-value source
                                    ' must be made in each month.
                                    Sink.April += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.April) * 0.024 * Konstante.Anzahl_Tage.April) * Bilanzanteil
                                End If
                                ' The strict < in May excludes only a product equal to the
                                ' threshold, where the bracket is zero.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Mai < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Sink.Mai += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai) * Bilanzanteil
                                End If
                                ' Raising the window's absorptance shrinks June's bracket. At
                                ' Formfaktor 0.5 and reference intensity 50, an absorptance of 0.4
                                ' or more reaches 20 and skips June.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Juni < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' With the February example's values over 30 days, if
                                    ' Anzahl_Tage.Juni holds 30, June adds 0.7488 kWh.
                                    Sink.Juni += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni) * Bilanzanteil
                                End If
                                ' A negative absorptance or reference intensity passes in July and
                                ' enlarges the bracket.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Juli < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Sink.Juli += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli) * Bilanzanteil
                                End If
                                ' August's test looks only at the August reference intensity. No
                                ' month depends on another.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.August < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Sink.August += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.August) * 0.024 * Konstante.Anzahl_Tage.August) * Bilanzanteil
                                End If
                                ' September uses the same day count for reference windows as for
                                ' every other block in this function.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.September < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Sink.September += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.September) * 0.024 * Konstante.Anzahl_Tage.September) * Bilanzanteil
                                End If
                                ' Bilanzanteil 0 zeroes this October term, and negative values
                                ' reverse its sign.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Oktober < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Sink.Oktober += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober) * Bilanzanteil
                                End If
                                ' A zero reference intensity in November counts whenever
                                ' Formfaktor is positive, with the full Formfaktor * 40 bracket.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.November < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Sink.November += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.November) * 0.024 * Konstante.Anzahl_Tage.November) * Bilanzanteil
                                End If
                                ' December closes the window's months. The Select Case ends, and
                                ' the loop continues with the next window.
                                If DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Dezember < DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' After the last window, Sink holds the complete reference
                                    ' monthly sums, ready for the yearly total below.
                                    Sink.Dezember += (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).RSE * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).UWert_Referenz * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Flaeche * (DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(BT_Fenster_Laufvariable).Strahlungsintensitaet_Referenz.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember) * Bilanzanteil
                                End If
                            ' Nutzungsart 0 to 4 adds nothing in the reference case either. Values
                            ' outside 0 to 5 fall through every Case unchanged.
                            Case 0 To 4
                                ' Adding zero leaves each value as it was, so this branch affects
                                ' the totals no more than a Nutzungsart matching no Case.
                                Sink.Januar += 0 '[kWh/Mt]
                                Sink.Februar += 0
                                Sink.Maerz += 0
                                Sink.April += 0
                                Sink.Mai += 0
                                ' June keeps exactly the value the earlier elements gave it.
                                Sink.Juni += 0
                                Sink.Juli += 0
                                Sink.August += 0
                                Sink.September += 0
                                Sink.Oktober += 0
                                Sink.November += 0
                                ' December is the last month of this branch. Like the others, this
                                ' addition changes no total.
                                Sink.Dezember += 0 '[kWh/Mt]
                                ' Like every Jahr change made inside the loops, this one is
                                ' discarded when Jahr is reassigned below.
                                Sink.Jahr += 0

                        End Select
                    End If


                Next
            End If
        End If

        ' Jahr is assigned rather than accumulated. The yearly value is always exactly the sum of
        ' the twelve monthly values, whatever Jahr held before. For example, twelve months of
        ' 17.856 kWh give 214.272 kWh.
        Sink.Jahr = Sink.Januar + Sink.Februar + Sink.Maerz + Sink.April + Sink.Mai + Sink.Juni + Sink.Juli + Sink.August + Sink.September + Sink.Oktober + Sink.November + Sink.Dezember
        ' The returned structure carries all twelve months and the year. Every entry is already in
        ' kWh and already scaled by Bilanzanteil.
        Berechnung_Sink_Q_S_op = Sink

    End Function

End Class
