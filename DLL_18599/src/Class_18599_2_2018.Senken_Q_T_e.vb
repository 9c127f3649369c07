Imports System.Math

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' This returns the monthly and yearly transmission heat loss of the zone to outside air. It
    ''' sums opaque elements, windows and the HT_UWB term. v_i_h supplies one temperature per month
    ''' that is compared with the climate zone's outdoor temperature. Bilanzanteil scales every
    ''' monthly contribution linearly, so 0 gives an all-zero result and 0.5 halves each month.
    ''' Konstante, DLL_Bauteil, DLL_Bauteil_Fenster, the element counts and DLL_Referenzgebaeude
    ''' must all be set before the call.
    ''' </summary>
    Function Berechnung_Sink_Q_T_e(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        ' All months below are built up with +=, so the result must start from the value
        ' Nullnummer(0) returns before any loop runs. Adding anything before this line would be
        ' overwritten.
        Berechnung_Sink_Q_T_e = Nullnummer(0)

        ' The zone-wide coefficient from Berechnung_H_T_UWB. It is used unchanged for all twelve
        ' months.
        Dim HT_UWB As Single
        ' Schleife serves as the index for both the element loop and the window loop. The second
        ' For statement sets it back to 0, so the position reached in the first loop has no effect
        ' on the window pass.
        Dim Schleife As Single

        ' The upper bound is inclusive, so DLL_Bauteil must hold at least Anzahl_Bauteil + 1
        ' entries, from index 0 to Anzahl_Bauteil. Anzahl_Bauteil is a Single, so both the bound
        ' and the index Schleife are floating values that get converted when used as an array
        ' index.
        For Schleife = 0 To Anzahl_Bauteil

            ' Only elements with Zone_Bauteillage = 1 are counted here. Elements with any other
            ' value are skipped entirely and add nothing to any month.
            If DLL_Bauteil(Schleife).Zone_Bauteillage = 1 Then

                ' DLL_Referenzgebaeude picks which coefficient each element contributes. False
                ' uses UA and True uses UA_Referenz. The temperatures, days and Bilanzanteil are
                ' the same in both cases.
                Select Case DLL_Referenzgebaeude

                    ' This branch handles the actual building. The twelve If statements below are
                    ' independent of one another, so if one month is skipped, later months are
                    ' still added for the same element.
                    Case False

                        ' Each month adds UA × (v_i_h − outdoor temperature) × 0.024 × days ×
                        ' Bilanzanteil. The factor 0.024 is 24 hours per day divided by 1000, so a
                        ' coefficient in W/K times a difference in K times days gives kWh. For
                        ' example, UA = 100, v_i_h = 20, outdoor = 0, 31 days and Bilanzanteil = 1
                        ' gives 100 × 20 × 0.024 × 31 = 1488. A month only adds when v_i_h is
                        ' strictly above the outdoor temperature. An equal or warmer outdoor value
                        ' adds nothing, so no month can go negative. The test does not depend on
                        ' the element, so the same months are skipped for every element.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then _
                       Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) _
                       * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                        ' February takes its own day count from Konstante.Anzahl_Tage, so its
                        ' energy scales with that value. If that count is 28, then UA = 50 with a
                        ' 15 K difference gives 50 × 15 × 0.024 × 28 = 504 before Bilanzanteil is
                        ' applied.
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then _
                       Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) _
                       * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                        ' Each month statement names its month field in four places: the
                        ' condition, the difference, the day count and the target. If one month is
                        ' edited, all four must stay in step, or that month would mix data from
                        ' two months.
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then _
                       Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) _
                       * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                        ' Every month compares v_i_h with the outdoor value on its own. A month
                        ' such as April can therefore drop out while March and May still add,
                        ' depending only on that month's pair of temperatures.
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then _
                       Berechnung_Sink_Q_T_e.April += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) _
                       * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                        ' Only the two temperatures are tested here, never the coefficient. The
                        ' month total moves by whatever sign and size UA holds for this element.
                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then _
                       Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) _
                       * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                        ' In a warm month where the outdoor value reaches v_i_h, for example 22
                        ' against 20, the condition is false. The element then adds nothing to
                        ' Juni, rather than a negative amount.
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then _
                       Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) _
                       * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                        ' The result is linear in Bilanzanteil. With UA = 100, a 2 K difference
                        ' and 31 days, July gets 100 × 2 × 0.024 × 31 = 148.8 at Bilanzanteil 1,
                        ' and 74.4 at Bilanzanteil 0.5.
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then _
                       Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) _
                       * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                        ' Every factor enters as a plain product. Doubling UA, the temperature
                        ' difference or the day count doubles this element's August share, and a
                        ' day count of 0 removes it.
                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then _
                       Berechnung_Sink_Q_T_e.August += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) _
                       * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                        ' Temperature, days and Bilanzanteil are the same for every element. After
                        ' the loop, September therefore equals the sum of UA over all qualifying
                        ' elements, multiplied by one shared factor for the month.
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then _
                       Berechnung_Sink_Q_T_e.September += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) _
                       * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                        ' Because of that shared factor, two qualifying elements with UA 40 and 60
                        ' give the same October total as one element with UA 100, provided both
                        ' pass the Zone_Bauteillage filter.
                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then _
                       Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) _
                       * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                        ' Contributions are only added, so the order of elements in DLL_Bauteil
                        ' leaves the November total unchanged apart from Single rounding
                        ' differences.
                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then _
                       Berechnung_Sink_Q_T_e.November += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) _
                       * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                        ' December is the last month of this branch. After it, the Select ends and
                        ' the loop goes on to the next element index, applying the zone filter
                        ' again.
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then _
                       Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil(Schleife).UA _
                       * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) _
                       * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    ' For the reference building, each element contributes UA_Referenz in place of
                    ' UA. Everything else in the monthly formula stays unchanged.
                    Case True

                        ' In the reference branch the same element adds UA_Referenz. If UA is 100
                        ' and UA_Referenz is 80, the 1488 January example becomes 80 × 20 × 0.024
                        ' × 31 = 1190.4.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then _
                            Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) _
                            * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                        ' DLL_Referenzgebaeude is read inside the loop, but nothing in the loop
                        ' assigns it. Every element of one call therefore uses the same
                        ' coefficient field.
                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then _
                            Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) _
                            * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                        ' The temperature tests are identical to those in the actual-building
                        ' branch. The same months receive contributions, and only their size
                        ' differs through UA_Referenz.
                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then _
                            Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) _
                            * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                        ' As in the other branch, April is tested on its own. A warm April gets
                        ' nothing from this element even when the surrounding months do.
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then _
                            Berechnung_Sink_Q_T_e.April += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) _
                            * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then _
                            Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) _
                            * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                        ' An element that passes the zone filter but has UA_Referenz = 0 adds zero
                        ' to Juni and to every other month in this branch.
                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then _
                            Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) _
                            * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then _
                            Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) _
                            * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then _
                            Berechnung_Sink_Q_T_e.August += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) _
                            * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                        ' September here follows the same summing rule as above. The month total
                        ' is the sum of UA_Referenz over qualifying elements times the shared
                        ' monthly factor.
                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then _
                            Berechnung_Sink_Q_T_e.September += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) _
                            * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then _
                            Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) _
                            * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then _
                            Berechnung_Sink_Q_T_e.November += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) _
                            * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                        ' This statement closes the reference branch. Both branches write into the
                        ' same result fields, so switching DLL_Referenzgebaeude swaps whole sets
                        ' of coefficients rather than mixing UA and UA_Referenz within one call.
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then _
                            Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil(Schleife).UA_Referenz _
                            * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) _
                            * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                End Select

            End If

        Next

        ' Windows are summed in a separate array with its own count. The bound is again inclusive,
        ' so DLL_Bauteil_Fenster needs at least Anzahl_Bauteil_Fenster + 1 entries. The monthly
        ' formula is the same as for the opaque elements.
        For Schleife = 0 To Anzahl_Bauteil_Fenster

            ' The same Zone_Bauteillage = 1 filter applies to windows, so a window with another
            ' value is left out of every month.
            If DLL_Bauteil_Fenster(Schleife).Zone_Bauteillage = 1 Then

                ' Windows go through the same DLL_Referenzgebaeude switch. Within one call,
                ' windows and opaque elements therefore always make the same choice between UA and
                ' UA_Referenz.
                Select Case DLL_Referenzgebaeude

                    ' Window contributions are added on top of the totals built by the opaque
                    ' loop. Nothing resets the months between the two loops, so each month ends up
                    ' holding both sums.
                    Case False

                        ' Continuing the element example, a window with UA = 20, a 20 K difference
                        ' and 31 days adds 20 × 20 × 0.024 × 31 = 297.6. January becomes 1488 +
                        ' 297.6 = 1785.6.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then _
                            Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil_Fenster(Schleife).UA _
                            * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) _
                            * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then _
                            Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) _
                       * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then _
                            Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) _
                       * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                        ' If v_i_h equals the outdoor value, for example both 12, the window adds
                        ' nothing to April, the same as the opaque elements under the same
                        ' condition.
                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then _
                            Berechnung_Sink_Q_T_e.April += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) _
                       * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then _
                            Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) _
                       * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then _
                            Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) _
                       * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                        ' In summer the same gate applies. If July is warmer outside than v_i_h,
                        ' no window adds to Juli, just as no opaque element did.
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then _
                            Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) _
                       * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then _
                            Berechnung_Sink_Q_T_e.August += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) _
                       * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then _
                            Berechnung_Sink_Q_T_e.September += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) _
                       * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then _
                            Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) _
                       * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then _
                            Berechnung_Sink_Q_T_e.November += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) _
                       * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                        ' December is the last window month for the actual building. The loop then
                        ' moves to the next window index and applies the zone filter again.
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then _
                            Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil_Fenster(Schleife).UA _
                       * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) _
                       * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    ' For the reference building, each window contributes its UA_Referenz from
                    ' DLL_Bauteil_Fenster. The temperature gate and the scaling are the same as
                    ' for opaque elements.
                    Case True

                        ' A window with UA_Referenz = 15 under the same January conditions adds 15
                        ' × 20 × 0.024 × 31 = 223.2.
                        If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then _
                            Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) _
                            * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                        If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then _
                            Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) _
                            * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                        If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then _
                            Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) _
                            * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                        If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then _
                            Berechnung_Sink_Q_T_e.April += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) _
                            * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                        If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then _
                            Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) _
                            * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                        If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then _
                            Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) _
                            * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                        ' Warm months are skipped here in the same way as in every other branch,
                        ' because the condition depends only on v_i_h and the outdoor temperature.
                        If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then _
                            Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) _
                            * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                        If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then _
                            Berechnung_Sink_Q_T_e.August += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) _
                            * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                        If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then _
                            Berechnung_Sink_Q_T_e.September += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) _
                            * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                        If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then _
                            Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) _
                            * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                        If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then _
                            Berechnung_Sink_Q_T_e.November += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) _
                            * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                        ' After this month the window loop continues. Once it finishes, every
                        ' month holds the opaque sum plus the window sum, and only the HT_UWB term
                        ' is still to be added.
                        If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then _
                            Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil_Fenster(Schleife).UA_Referenz _
                            * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) _
                            * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End Select

            End If

        Next

        'Transmissionsverluste UWB  abhängig von der Raumtemperatur
        HT_UWB = 0
        ' HT_UWB is one coefficient for the whole zone, added once per month rather than once per
        ' element. It is computed from Nutzung, so a different use profile can change this term
        ' even when the element lists stay the same.
        HT_UWB = Berechnung_H_T_UWB(Nutzung)

        ' The two cases below apply the same HT_UWB and the same formula. The reference switch
        ' therefore changes only the element loops above, not this surcharge term. Any difference
        ' for the reference building has to come from Berechnung_H_T_UWB itself.
        Select Case DLL_Referenzgebaeude
            ' HT_UWB enters once per month. With HT_UWB = 30, v_i_h = 20, outdoor 0, 31 days and
            ' Bilanzanteil 1, January gains 30 × 20 × 0.024 × 31 = 446.4.
            Case False
                ' As a single value, HT_UWB acts like one extra element whose coefficient always
                ' passes, with no Zone_Bauteillage filter applied to it.
                If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then _
                    Berechnung_Sink_Q_T_e.Januar += (HT_UWB) * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) _
                    * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                ' February uses the same temperature gate as the element loops. If February was
                ' skipped there, this term adds nothing either.
                If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then _
               Berechnung_Sink_Q_T_e.Februar += (HT_UWB) _
               * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) _
               * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then _
               Berechnung_Sink_Q_T_e.Maerz += (HT_UWB) _
               * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) _
               * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then _
               Berechnung_Sink_Q_T_e.April += (HT_UWB) _
               * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) _
               * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then _
               Berechnung_Sink_Q_T_e.Mai += (HT_UWB) _
               * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) _
               * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                ' When the outdoor value is at or above v_i_h in Juni, the surcharge is skipped,
                ' so this term never lowers a month's total.
                If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then _
               Berechnung_Sink_Q_T_e.Juni += (HT_UWB) _
               * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) _
               * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then _
               Berechnung_Sink_Q_T_e.Juli += (HT_UWB) _
               * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) _
               * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then _
               Berechnung_Sink_Q_T_e.August += (HT_UWB) _
               * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) _
               * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                ' A negative HT_UWB from Berechnung_H_T_UWB would be subtracted here, because only
                ' the temperatures are tested, not the coefficient.
                If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then _
               Berechnung_Sink_Q_T_e.September += (HT_UWB) _
               * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) _
               * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then _
               Berechnung_Sink_Q_T_e.Oktober += (HT_UWB) _
               * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) _
               * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then _
               Berechnung_Sink_Q_T_e.November += (HT_UWB) _
               * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) _
               * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                ' December is the last month of this branch. After the Select, each month holds
                ' elements, windows and the surcharge together.
                If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then _
               Berechnung_Sink_Q_T_e.Dezember += (HT_UWB) _
               * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) _
               * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil


            ' This branch repeats the Case False branch term for term. Any change to the surcharge
            ' formula has to be made in both branches to keep the two results matching.
            Case True

                ' With the same inputs as above, the reference building gets the same 446.4 in
                ' January, because HT_UWB is not switched here.
                If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then _
                Berechnung_Sink_Q_T_e.Januar += (HT_UWB) * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) _
                * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil

                If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then _
               Berechnung_Sink_Q_T_e.Februar += (HT_UWB) _
               * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) _
               * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil

                If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then _
               Berechnung_Sink_Q_T_e.Maerz += (HT_UWB) _
               * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) _
               * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil

                If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then _
               Berechnung_Sink_Q_T_e.April += (HT_UWB) _
               * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) _
               * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil

                If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then _
               Berechnung_Sink_Q_T_e.Mai += (HT_UWB) _
               * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) _
               * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil

                If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then _
               Berechnung_Sink_Q_T_e.Juni += (HT_UWB) _
               * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) _
               * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil

                ' July follows the same rule as every other month: the surcharge is added only
                ' when v_i_h is above the outdoor value.
                If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then _
               Berechnung_Sink_Q_T_e.Juli += (HT_UWB) _
               * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) _
               * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil

                If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then _
               Berechnung_Sink_Q_T_e.August += (HT_UWB) _
               * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) _
               * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil

                If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then _
               Berechnung_Sink_Q_T_e.September += (HT_UWB) _
               * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) _
               * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil

                If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then _
               Berechnung_Sink_Q_T_e.Oktober += (HT_UWB) _
               * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) _
               * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil

                If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then _
               Berechnung_Sink_Q_T_e.November += (HT_UWB) _
               * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) _
               * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil

                ' After this month the Select ends. Every month then contains all three
                ' contributions, which is the precondition for the Jahr sum that follows.
                If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then _
               Berechnung_Sink_Q_T_e.Dezember += (HT_UWB) _
               * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) _
               * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

        End Select

        ' Jahr is the plain sum of the twelve monthly values. It must stay after the element
        ' loops, the window loop and the HT_UWB term, or the yearly total would miss those
        ' contributions. No month is scaled again here, because Bilanzanteil is already applied in
        ' every monthly term.
        Berechnung_Sink_Q_T_e.Jahr = Berechnung_Sink_Q_T_e.Januar + Berechnung_Sink_Q_T_e.Februar + Berechnung_Sink_Q_T_e.Maerz + Berechnung_Sink_Q_T_e.April + Berechnung_Sink_Q_T_e.Mai + Berechnung_Sink_Q_T_e.Juni + Berechnung_Sink_Q_T_e.Juli + Berechnung_Sink_Q_T_e.August + Berechnung_Sink_Q_T_e.September + Berechnung_Sink_Q_T_e.Oktober + Berechnung_Sink_Q_T_e.November + Berechnung_Sink_Q_T_e.Dezember


    End Function

End Class
