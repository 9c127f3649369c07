' Computes one zone's monthly and yearly heat gain through the building envelope, counting only
' months where the climate's outside temperature is above the zone's inside temperature. The
' function first walks the opaque components in DLL_Bauteil, then the windows in
' DLL_Bauteil_Fenster, then adds one zone-wide term from Berechnung_H_T_UWB. All three use the
' same per-month formula and add into one VarErgebnisse, which is then totalled into Jahr.
' Class-level state drives the path: the two component arrays and their upper indices, the
' DLL_Referenzgebaeude flag that picks UA or UA_Referenz, and the Konstante climate and day-count
' tables.
Imports DLL_18599.Class_18599_2_2025.VarNutzung

Partial Public Class Class_18599_2_2025

#Region "Declarations"

#End Region


    ''' <summary>
    ''' Totals the heat a zone takes in from outside through walls, windows and the H_T_UWB term,
    ''' month by month, then sums the year. v_i_h supplies the monthly inside temperature compared
    ''' against Konstante.Klimazone.Aussentemperatur. Bilanzanteil scales every term linearly: 0.5
    ''' halves each month and 0 adds nothing. Nutzung is used only to obtain H_T_UWB.
    ''' </summary>
    Function Berechnung_Source_Q_T_e(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Every month below adds onto whatever Nullnummer(0) starts with rather than assigning to
        ' it. Walls, windows and the H_T_UWB term therefore sum into the same fields in that
        ' order.
        Dim Dummy_Ergebnis As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)
        ' j is declared Single but only takes the whole values 0, 1, 2 … because both loops start
        ' at 0 and step by the default 1.
        Dim j As Single
        ' Holds the zone-wide multiplier from Berechnung_H_T_UWB. Unlike UA it is one value for
        ' the whole zone rather than one per component, so it is added at most once per qualifying
        ' month.
        Dim H_T_UWB As Single

        ' The upper bound is inclusive. With Anzahl_Bauteil = 4 the loop visits indices 0 to 4,
        ' which is five components, so DLL_Bauteil must hold at least Anzahl_Bauteil + 1 entries.
        ' With a bound of 0 the loop still runs once, and only a negative bound such as -1 skips
        ' it.
        For j = 0 To Anzahl_Bauteil
            ' Only components whose Zone_Bauteillage equals 1 add anything. Any other value,
            ' including 0, skips the component for all twelve months in both branches.
            If DLL_Bauteil(j).Zone_Bauteillage = 1 Then

                ' A Select Case on a Boolean is a two-way branch: False reads each component's UA
                ' and True reads its UA_Referenz. The twelve month tests and the rest of the
                ' formula are identical in both branches, so a change to one branch must be copied
                ' to the other.
                Select Case DLL_Referenzgebaeude
                    Case False
                        ' The test is strict: a month where outside equals inside, or where
                        ' outside is colder, adds nothing. So no component ever lowers a month
                        ' through a negative temperature difference.
                        If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then
                            ' Worked example: UA = 50, outside 22, inside 20, Anzahl_Tage.Januar =
                            ' 31 and Bilanzanteil = 1 give 50 × 2 × 0.024 × 31 × 1 = 74.4 added to
                            ' Januar.
                            Dummy_Ergebnis.Januar += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then
                            ' Each month reads its own field from all three sources:
                            ' Aussentemperatur, v_i_h and Anzahl_Tage. A month whose day count is
                            ' 0 contributes nothing even when the temperature test passes.
                            Dummy_Ergebnis.Februar += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then
                            Dummy_Ergebnis.Maerz += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then
                            ' Worked example with a part balance: UA = 20, outside 15, inside 12,
                            ' 30 days and Bilanzanteil = 0.5 give 20 × 3 × 0.024 × 30 × 0.5 =
                            ' 21.6.
                            Dummy_Ergebnis.April += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then
                            ' Bilanzanteil multiplies every term as it is added rather than the
                            ' finished sum. With 0.25, each month ends up with a quarter of its
                            ' full share, the same as scaling once at the end.
                            Dummy_Ergebnis.Mai += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then
                            ' UA enters linearly, so doubling a component's UA doubles its share
                            ' in every qualifying month. Months that fail the temperature test
                            ' stay at whatever value they already hold.
                            Dummy_Ergebnis.Juni += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then
                            ' The comparison uses only climate and v_i_h values, never component
                            ' data. So a month that fails the test for one component fails it for
                            ' every component and for the H_T_UWB term too.
                            Dummy_Ergebnis.Juli += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then
                            Dummy_Ergebnis.August += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then
                            Dummy_Ergebnis.September += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then
                            Dummy_Ergebnis.Oktober += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then
                            ' Months are tested independently with no carry-over, so a large gain
                            ' in one month has no effect on the test or the value of the next
                            ' month.
                            Dummy_Ergebnis.November += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then
                            ' The False branch ends here without forming any sum. Jahr is only
                            ' computed after the windows and the H_T_UWB term have been added as
                            ' well.
                            Dummy_Ergebnis.Dezember += DLL_Bauteil(j).UA * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    ' In the reference branch only UA_Referenz replaces UA; the tests and factors
                    ' are unchanged. For example, UA = 50 and UA_Referenz = 40 in a qualifying
                    ' month give shares in the ratio 5 : 4 between a normal run and a reference
                    ' run.
                    Case True
                        If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then
                            ' Worked example: UA_Referenz = 40, outside 21, inside 20, 31 days and
                            ' Bilanzanteil = 1 give 40 × 1 × 0.024 × 31 = 29.76.
                            Dummy_Ergebnis.Januar += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then
                            Dummy_Ergebnis.Februar += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then
                            Dummy_Ergebnis.Maerz += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then
                            Dummy_Ergebnis.April += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then
                            Dummy_Ergebnis.Mai += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then
                            ' Here a component with UA_Referenz = 0 adds nothing at all, however
                            ' large its UA is, because UA is not read in this branch.
                            Dummy_Ergebnis.Juni += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then
                            Dummy_Ergebnis.Juli += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then
                            Dummy_Ergebnis.August += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then
                            Dummy_Ergebnis.September += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then
                            Dummy_Ergebnis.Oktober += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then
                            Dummy_Ergebnis.November += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then
                            Dummy_Ergebnis.Dezember += DLL_Bauteil(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                End Select
            End If
        Next

        ' Windows use their own array and their own upper index, with the same inclusive bound:
        ' Anzahl_Bauteil_Fenster = 0 still visits index 0 once. Window shares add onto the wall
        ' totals already in Dummy_Ergebnis rather than replacing them.
        For j = 0 To Anzahl_Bauteil_Fenster
            ' Windows use the same zone filter as the walls: a window whose Zone_Bauteillage is
            ' not 1 contributes to no month.
            If DLL_Bauteil_Fenster(j).Zone_Bauteillage = 1 Then
                ' DLL_Referenzgebaeude is read again for every window but is not changed anywhere
                ' in this function. So all walls and windows of one call take the same branch.
                Select Case DLL_Referenzgebaeude
                    Case False
                        If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then
                            ' Worked example: a window with UA = 6, outside 24, inside 20,
                            ' Anzahl_Tage.Januar = 31 and Bilanzanteil = 1 adds 6 × 4 × 0.024 × 31
                            ' = 17.856.
                            Dummy_Ergebnis.Januar += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        ' Walls and windows share each month field. Combining the wall example of
                        ' 74.4 with the window example of 17.856, Januar would hold 92.256 before
                        ' the H_T_UWB term is added.
                        If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then
                            Dummy_Ergebnis.Februar += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then
                            Dummy_Ergebnis.Maerz += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then
                            Dummy_Ergebnis.April += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then
                            Dummy_Ergebnis.Mai += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then
                            Dummy_Ergebnis.Juni += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then
                            Dummy_Ergebnis.Juli += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then
                            Dummy_Ergebnis.August += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then
                            Dummy_Ergebnis.September += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then
                            Dummy_Ergebnis.Oktober += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then
                            Dummy_Ergebnis.November += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then
                            Dummy_Ergebnis.Dezember += DLL_Bauteil_Fenster(j).UA * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    ' This reference branch mirrors the wall one: the window's UA_Referenz is used
                    ' with the same twelve strict tests and the same factors.
                    Case True
                        If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then
                            Dummy_Ergebnis.Januar += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then
                            Dummy_Ergebnis.Februar += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then
                            Dummy_Ergebnis.Maerz += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then
                            Dummy_Ergebnis.April += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then
                            Dummy_Ergebnis.Mai += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then
                            Dummy_Ergebnis.Juni += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then
                            Dummy_Ergebnis.Juli += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then
                            Dummy_Ergebnis.August += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then
                            Dummy_Ergebnis.September += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then
                            Dummy_Ergebnis.Oktober += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then
                            Dummy_Ergebnis.November += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If
                        If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then
                            Dummy_Ergebnis.Dezember += DLL_Bauteil_Fenster(j).UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                End Select
            End If
        Next

        H_T_UWB = 0
        ' Nutzung is passed only here, so it reaches the result solely through this multiplier and
        ' has no effect on the wall and window shares.
        H_T_UWB = Berechnung_H_T_UWB(Nutzung)

        ' Both cases add the same H_T_UWB term, so DLL_Referenzgebaeude has no effect on this
        ' step. Only the walls and windows above switch between UA and UA_Referenz.
        Select Case DLL_Referenzgebaeude
            ' The H_T_UWB term goes through the same strict test as the components. So a month
            ' with outside at or below inside gets no H_T_UWB share either.
            Case False
                ' H_T_UWB replaces a component UA in the same formula, with the same strict
                ' temperature test and the same 0.024 * days * Bilanzanteil factor.
                If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then
                    ' Worked example: H_T_UWB = 10, outside 23, inside 20, 31 days and
                    ' Bilanzanteil = 1 add 10 × 3 × 0.024 × 31 = 22.32 to Januar.
                    Dummy_Ergebnis.Januar += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then
                    ' With H_T_UWB = 0 every month stays unchanged in this step. Nothing limits
                    ' the sign of H_T_UWB, so a negative value would lower each month that passes
                    ' the test.
                    Dummy_Ergebnis.Februar += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then
                    Dummy_Ergebnis.Maerz += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then
                    Dummy_Ergebnis.April += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then
                    Dummy_Ergebnis.Mai += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then
                    Dummy_Ergebnis.Juni += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then
                    Dummy_Ergebnis.Juli += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then
                    Dummy_Ergebnis.August += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then
                    Dummy_Ergebnis.September += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then
                    Dummy_Ergebnis.Oktober += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then
                    Dummy_Ergebnis.November += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then
                    ' The H_T_UWB contribution is added after all walls and windows, once per
                    ' month.
                    Dummy_Ergebnis.Dezember += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End If
            ' This branch matches the False branch line for line, so any change to the H_T_UWB
            ' formula has to be made in both.
            Case True
                ' Worked example using Bilanzanteil: H_T_UWB = 10, outside 21, inside 20, 31 days
                ' and Bilanzanteil = 0.5 add 10 × 1 × 0.024 × 31 × 0.5 = 3.72.
                If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then
                    Dummy_Ergebnis.Januar += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then
                    Dummy_Ergebnis.Februar += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then
                    Dummy_Ergebnis.Maerz += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then
                    Dummy_Ergebnis.April += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then
                    Dummy_Ergebnis.Mai += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then
                    Dummy_Ergebnis.Juni += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then
                    Dummy_Ergebnis.Juli += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then
                    Dummy_Ergebnis.August += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then
                    Dummy_Ergebnis.September += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then
                    Dummy_Ergebnis.Oktober += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then
                    Dummy_Ergebnis.November += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                End If
                If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then
                    Dummy_Ergebnis.Dezember += H_T_UWB * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End If
        End Select

        ' Jahr is assigned, not added to, so any Jahr value that came with Nullnummer(0) is
        ' replaced. It must run after the last month addition, or it would miss later shares.
        ' Example: if only Januar = 74.4 and Juli = 21.6 are nonzero, Jahr = 96.0.
        Dummy_Ergebnis.Jahr = Dummy_Ergebnis.Januar + Dummy_Ergebnis.Februar + Dummy_Ergebnis.Maerz + Dummy_Ergebnis.April +
                              Dummy_Ergebnis.Mai + Dummy_Ergebnis.Juni + Dummy_Ergebnis.Juli + Dummy_Ergebnis.August +
                              Dummy_Ergebnis.September + Dummy_Ergebnis.Oktober + Dummy_Ergebnis.November + Dummy_Ergebnis.Dezember

        ' The result is returned by assigning to the function name. v_i_h and Bilanzanteil are
        ' only read here and are never written.
        Berechnung_Source_Q_T_e = Dummy_Ergebnis
    End Function


End Class
