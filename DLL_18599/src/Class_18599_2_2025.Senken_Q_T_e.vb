Option Strict Off
Option Explicit On

Imports System.Math
Imports DLL_Structure

Partial Public Class Class_18599_2_2025


    ''' <summary>
    ''' Adds up the monthly heat sink of the zone through components, windows and H_T_UWB toward the
    ''' outside air, and returns it with the yearly total in Jahr. v_i_h supplies one inside value
    ''' per month, which is compared with Konstante.Klimazone.Aussentemperatur. Bilanzanteil scales
    ''' every term linearly, so 0.5 halves each month's addition and 0 adds nothing.
    ''' </summary>
    Function Berechnung_Sink_Q_T_e(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse

        ' The result starts from Nullnummer(0) and every month is only ever increased with +=. All
        ' three contributions (components, windows, H_T_UWB) add onto this start value.
        Berechnung_Sink_Q_T_e = Nullnummer(0)
        ' One Single counter serves both loops below, and each For resets it to 0. When
        ' Anzahl_Bauteil or Anzahl_Bauteil_Fenster is below 0, the matching loop body never runs
        ' and that group adds nothing. The H_T_UWB term is still applied in that case.
        Dim i As Single
        Dim H_T_e As Single
        ' Holds the value returned by Berechnung_H_T_UWB for the whole call. Nutzung is read only
        ' by that call, so a different Nutzung can change only the H_T_UWB term and never the
        ' component or window sums.
        Dim H_T_UWB As Single

        ' The loop runs up to and including Anzahl_Bauteil, so DLL_Bauteil needs an element at
        ' that index. Anzahl_Bauteil acts as the last index here. The Single counter is converted
        ' to an array index implicitly under Option Strict Off, which works for whole numbers.
        For i = 0 To Anzahl_Bauteil
            ' Only components whose Zone_Bauteillage is exactly 1 add to this sink. Every other
            ' value is skipped for all twelve months.
            If Not DLL_Bauteil(i).Zone_Bauteillage = 1 Then Continue For

            ' DLL_Referenzgebaeude only chooses UA_Referenz instead of UA. The temperature test,
            ' day count and Bilanzanteil are identical in both branches, so a change to one branch
            ' has to be repeated in the other.
            Select Case DLL_Referenzgebaeude
                ' Real mode, taken when DLL_Referenzgebaeude is False, where each component
                ' contributes through its own UA. The monthly test reads no component data, so in
                ' a given month either every counted component adds a term or none does.
                Case False

                    ' 0.024 is 24 h per day divided by 1000, so with UA in W/K each term is the
                    ' month's loss in kWh. For example, UA 100 W/K, 20 inside, 0 outside, 31 days
                    ' and Bilanzanteil 1 give 100 × 20 × 0.024 × 31 = 1488 kWh. A month whose
                    ' inside value is equal to or below the outside value adds nothing, so warm
                    ' months keep what earlier terms gave them instead of being reduced.
                    If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil(i).UA * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    ' February example: UA 50, inside 20, outside 2, 28 days and Bilanzanteil 1
                    ' give 50 × 18 × 0.024 × 28 = 604.8. The day count is read from
                    ' Konstante.Anzahl_Tage, so whatever February length it holds is used
                    ' unchanged.
                    If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil(i).UA * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    ' March with Bilanzanteil 0.5: UA 80, a difference of 15 and 31 days give 80 ×
                    ' 15 × 0.024 × 31 = 892.8, which is halved to 446.4 before it is added to
                    ' Maerz.
                    If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil(i).UA * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    ' The test is strict, so inside 18 and outside 18 skip April entirely.
                    ' Including equality would change nothing, because the difference and with it
                    ' the term would be 0.
                    If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_T_e.April += DLL_Bauteil(i).UA * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    ' Only the temperatures are tested. UA and Bilanzanteil are not checked for
                    ' sign, so a negative value in either would be added as it is and lower the
                    ' month instead of raising it.
                    If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil(i).UA * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    ' Where outside exceeds inside, for example inside 20 and outside 22, June is
                    ' skipped. Without the test, the plain formula would add the negative term UA
                    ' × (−2) × 0.024 × days.
                    If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil(i).UA * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil(i).UA * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    ' Each listed component is added once per passing month. Nothing checks for
                    ' duplicates, so the same component entered twice in DLL_Bauteil with
                    ' Zone_Bauteillage 1 is counted twice.
                    If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_T_e.August += DLL_Bauteil(i).UA * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    ' September example with a small difference: UA 100, inside 20, outside 19.5
                    ' and 30 days give 100 × 0.5 × 0.024 × 30 = 36.
                    If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_T_e.September += DLL_Bauteil(i).UA * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    ' A component with UA 0 passes the test but adds 0, so it has the same effect
                    ' as one skipped by the zone check.
                    If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil(i).UA * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    ' November in real mode: UA 40, inside 21, outside 5 and 30 days give 40 × 16
                    ' × 0.024 × 30 = 460.8.
                    If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_T_e.November += DLL_Bauteil(i).UA * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    ' December closes the real-mode block for this component. Terms accumulate
                    ' across all components before the window loop starts.
                    If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil(i).UA * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                ' Reference mode, taken when DLL_Referenzgebaeude is True. Which components are
                ' counted is still decided by Zone_Bauteillage alone, so the counted set is the
                ' same in both modes.
                Case True
                    ' This branch matches the one above, except that UA_Referenz replaces UA.
                    If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil(i).UA_Referenz * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    ' February in reference mode: UA_Referenz 90, inside 20, outside 2, 28 days
                    ' and Bilanzanteil 1 give 90 × 18 × 0.024 × 28 = 1088.64. The component's UA
                    ' is not read in this branch.
                    If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil(i).UA_Referenz * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    ' Bilanzanteil is the same argument for all twelve months, so no month is
                    ' weighted differently except through its day count.
                    If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil(i).UA_Referenz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_T_e.April += DLL_Bauteil(i).UA_Referenz * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    ' DLL_Referenzgebaeude is read again for every component, and nothing in this
                    ' function changes it, so all components in one call use the same mode.
                    If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil(i).UA_Referenz * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil(i).UA_Referenz * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil(i).UA_Referenz * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    ' The temperature test is the same one used in real mode. Switching modes
                    ' therefore changes the size of each month's term but never which months
                    ' receive one.
                    If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_T_e.August += DLL_Bauteil(i).UA_Referenz * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_T_e.September += DLL_Bauteil(i).UA_Referenz * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    ' A component's term grows linearly with UA_Referenz, so doubling it doubles
                    ' that component's share in every passing month.
                    If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil(i).UA_Referenz * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_T_e.November += DLL_Bauteil(i).UA_Referenz * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    ' For the same inputs, a component's reference-mode and real-mode
                    ' contributions differ only by the ratio of its UA_Referenz to its UA.
                    If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil(i).UA_Referenz * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

            End Select
        Next


        ' Windows follow the same rules as the component loop. The upper bound
        ' Anzahl_Bauteil_Fenster is included as an index, and only Zone_Bauteillage 1 counts.
        For i = 0 To Anzahl_Bauteil_Fenster
            ' Zone_Bauteillage is read from the window entry itself, independently of the
            ' component list, so a window counts only when its own entry is 1. Because i restarts
            ' at 0, index 0 of DLL_Bauteil_Fenster is included.
            If Not DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then Continue For

            ' Same switch as for the components. Real mode uses the window's UA and reference mode
            ' uses its UA_Referenz.
            Select Case DLL_Referenzgebaeude
                ' Taken when DLL_Referenzgebaeude is False. The result already holds all component
                ' terms at this point, and window terms are added on top of them month by month.
                Case False

                    ' Windows use the same monthly formula and temperature test as the opaque
                    ' components above.
                    If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil_Fenster(i).UA * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    ' February example for a window: UA 12, inside 20, outside −5, 28 days and
                    ' Bilanzanteil 1 give 12 × 25 × 0.024 × 28 = 201.6, added to the running
                    ' February total.
                    If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil_Fenster(i).UA * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil_Fenster(i).UA * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_T_e.April += DLL_Bauteil_Fenster(i).UA * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil_Fenster(i).UA * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    ' An inside value at or below the outside value leaves June without any window
                    ' term, just as for the components.
                    If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil_Fenster(i).UA * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil_Fenster(i).UA * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    ' Windows and components add into the same fields, so the returned value
                    ' carries no separate window share.
                    If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_T_e.August += DLL_Bauteil_Fenster(i).UA * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_T_e.September += DLL_Bauteil_Fenster(i).UA * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil_Fenster(i).UA * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_T_e.November += DLL_Bauteil_Fenster(i).UA * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil_Fenster(i).UA * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                ' Taken when DLL_Referenzgebaeude is True. As with the component loop, both window
                ' branches must be kept in step when a month's formula changes.
                Case True
                    ' January example in reference mode: UA_Referenz 10, inside 20, outside −5, 31
                    ' days and Bilanzanteil 0.5 give 10 × 25 × 0.024 × 31 = 186, halved to 93.
                    If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_T_e.Januar += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_T_e.Februar += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_T_e.Maerz += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_T_e.April += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_T_e.Mai += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    ' A window whose UA_Referenz equals its UA contributes the same amount in both
                    ' modes.
                    If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_T_e.Juni += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_T_e.Juli += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_T_e.August += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_T_e.September += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_T_e.Oktober += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_T_e.November += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    ' After December the loop moves to the next window. Once the last window is
                    ' done, the component and window terms are complete.
                    If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_T_e.Dezember += DLL_Bauteil_Fenster(i).UA_Referenz * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
            End Select
        Next

        ' Nothing below reads H_T_e. The added conductance is H_T_UWB.
        H_T_e = 0
        ' H_T_UWB is fetched once from Berechnung_H_T_UWB(Nutzung) and then applied as one extra
        ' conductance per month. It uses the same temperature test and the same 0.024 × days ×
        ' Bilanzanteil factor as the components.
        H_T_UWB = Berechnung_H_T_UWB(Nutzung)

        ' Both branches add the same H_T_UWB, so the reference setting does not change this term.
        ' Only the component and window loops switch to UA_Referenz.
        Select Case DLL_Referenzgebaeude
            ' Taken when DLL_Referenzgebaeude is False. This block runs once rather than per
            ' element, so H_T_UWB is added a single time per passing month however many components
            ' or windows exist, even when both lists are empty.
            Case False
                ' January example: H_T_UWB 15, inside 20, outside 0, 31 days and Bilanzanteil 0.5
                ' give 15 × 20 × 0.024 × 31 = 223.2, halved to 111.6.
                If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_T_e.Januar += H_T_UWB * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_T_e.Februar += H_T_UWB * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_T_e.Maerz += H_T_UWB * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_T_e.April += H_T_UWB * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                ' If Berechnung_H_T_UWB returns 0, this block leaves every month unchanged, and
                ' the result equals the component and window sums alone.
                If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_T_e.Mai += H_T_UWB * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_T_e.Juni += H_T_UWB * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_T_e.Juli += H_T_UWB * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_T_e.August += H_T_UWB * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                ' All three contributions only add, so apart from rounding, the order in which
                ' components, windows and H_T_UWB are applied does not change the sums.
                If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_T_e.September += H_T_UWB * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_T_e.Oktober += H_T_UWB * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_T_e.November += H_T_UWB * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                ' December example: H_T_UWB 15, inside 20, outside 0, 31 days and Bilanzanteil 1
                ' give 15 × 20 × 0.024 × 31 = 223.2.
                If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_T_e.Dezember += H_T_UWB * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

            ' The lines below repeat the False branch term for term, so either setting of
            ' DLL_Referenzgebaeude yields the same H_T_UWB contribution for the same inputs.
            Case True
                If v_i_h.Januar > Konstante.Klimazone.Aussentemperatur.Januar Then Berechnung_Sink_Q_T_e.Januar += H_T_UWB * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                If v_i_h.Februar > Konstante.Klimazone.Aussentemperatur.Februar Then Berechnung_Sink_Q_T_e.Februar += H_T_UWB * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                If v_i_h.Maerz > Konstante.Klimazone.Aussentemperatur.Maerz Then Berechnung_Sink_Q_T_e.Maerz += H_T_UWB * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                If v_i_h.April > Konstante.Klimazone.Aussentemperatur.April Then Berechnung_Sink_Q_T_e.April += H_T_UWB * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                ' The H_T_UWB value read here was fetched before this Select Case.
                ' Berechnung_H_T_UWB is not called again for any month or branch.
                If v_i_h.Mai > Konstante.Klimazone.Aussentemperatur.Mai Then Berechnung_Sink_Q_T_e.Mai += H_T_UWB * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                If v_i_h.Juni > Konstante.Klimazone.Aussentemperatur.Juni Then Berechnung_Sink_Q_T_e.Juni += H_T_UWB * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                If v_i_h.Juli > Konstante.Klimazone.Aussentemperatur.Juli Then Berechnung_Sink_Q_T_e.Juli += H_T_UWB * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                If v_i_h.August > Konstante.Klimazone.Aussentemperatur.August Then Berechnung_Sink_Q_T_e.August += H_T_UWB * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                If v_i_h.September > Konstante.Klimazone.Aussentemperatur.September Then Berechnung_Sink_Q_T_e.September += H_T_UWB * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                If v_i_h.Oktober > Konstante.Klimazone.Aussentemperatur.Oktober Then Berechnung_Sink_Q_T_e.Oktober += H_T_UWB * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                If v_i_h.November > Konstante.Klimazone.Aussentemperatur.November Then Berechnung_Sink_Q_T_e.November += H_T_UWB * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                ' This is the last monthly addition. Each month now holds its start value plus
                ' every component, window and H_T_UWB term that passed its test.
                If v_i_h.Dezember > Konstante.Klimazone.Aussentemperatur.Dezember Then Berechnung_Sink_Q_T_e.Dezember += H_T_UWB * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

        End Select

        ' Jahr is summed only after all monthly terms have been added. Moving this line earlier
        ' would leave out the later contributions. Months skipped by the temperature test add
        ' nothing beyond their start value to the year.
        Berechnung_Sink_Q_T_e.Jahr = Berechnung_Sink_Q_T_e.Januar + Berechnung_Sink_Q_T_e.Februar + Berechnung_Sink_Q_T_e.Maerz + Berechnung_Sink_Q_T_e.April + Berechnung_Sink_Q_T_e.Mai + Berechnung_Sink_Q_T_e.Juni + Berechnung_Sink_Q_T_e.Juli + Berechnung_Sink_Q_T_e.August + Berechnung_Sink_Q_T_e.September + Berechnung_Sink_Q_T_e.Oktober + Berechnung_Sink_Q_T_e.November + Berechnung_Sink_Q_T_e.Dezember

    End Function


End Class
