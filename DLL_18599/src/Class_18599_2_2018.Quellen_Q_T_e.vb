Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Returns the heat the zone takes in from outdoor air that is warmer than the zone, per month
    ''' and for the year. Bilanzanteil scales every contribution linearly, so 0 gives an all-zero
    ''' result and 0.5 halves it. v_i_h holds the zone temperature for each month and is compared
    ''' with Konstante.Klimazone.Aussentemperatur. Konstante, DLL_Bauteil and DLL_Bauteil_Fenster
    ''' must be filled before the call.
    ''' </summary>
    Public Function Berechnung_Source_Q_T_e(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse 'Source_Q_T_e
        ' Every later line adds with +=, so each month must start at zero here. Jahr is assigned
        ' at the end rather than added to.
        Berechnung_Source_Q_T_e = Nullnummer(0) 'Initialisieren der Ergebnismatrix mit 0
        ' Holds the coefficient returned by Berechnung_H_T_UWB(Nutzung) for the thermal bridge
        ' share. It is multiplied by the temperature difference, 0.024, the days and Bilanzanteil
        ' in exactly the place where the loops use UA, so it must be in the same unit as UA for
        ' the sums to add up.
        Dim H_Tr_x_Delta_t As Single 'Delta_t [Kh]
        ' One index serves both loops below. Each For sets it back to 0, so the window loop does
        ' not depend on where the component loop stopped. It only takes whole values 0, 1, 2 and
        ' so on, so as an array index it always picks whole elements.
        Dim x As Single 'Schleifenindex
        '-----------------------------------------------------------------------------------------------------------------------------------
        'B2.1 Transmissionswärmetransfer über Außenbauteile an die Außenluft (Zone i angrenzend zur Außenluft und Zone i unter einem ungeheizten Keller)
        '-----------------------------------------------------------------------------------------------------------------------------------

        For x = 0 To Anzahl_Bauteil
            ' The loop runs up to and including Anzahl_Bauteil, so that value is the last index
            ' and not a count; a value of -1 or lower means no component is visited. The element
            ' is only read here, and nothing is written back to it.
            With DLL_Bauteil(x)
                ' Only elements with Zone_Bauteillage 1 contribute. Any other value leaves the
                ' result unchanged for this element.
                If .Zone_Bauteillage = 1 Then
                    ' DLL_Referenzgebaeude is read but never changed in this function, so all
                    ' components, windows and the thermal bridge part of one call use the same
                    ' variant. A caller that needs both the actual and the reference result has to
                    ' call the function once for each flag value.
                    Select Case DLL_Referenzgebaeude
                        ' For the actual building the element's own UA is the coefficient. The
                        ' twelve lines below are independent of each other, and each reads the
                        ' outdoor temperature, zone temperature and day count of its own month.
                        Case False 'B.2.1.a) Außenbauteil zur Außenluft, Kellerdecke unter ungeheizt Keller
                            ' Each month adds UA times the amount by which outdoor air is warmer
                            ' than the zone. This is multiplied by 0.024 (24 h per day divided by
                            ' 1000), the days in the month and Bilanzanteil. With UA in W/K the
                            ' result is in kWh. Example: UA 10, outdoor 22, zone 20, 31 days and
                            ' Bilanzanteil 1 give 10 × 2 × 0.024 × 31 = 14.88. A month where
                            ' outdoor air is equal to or colder than v_i_h adds nothing, so a cold
                            ' month never lowers the sum.
                            If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_e.Januar += .UA * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            ' February uses Konstante.Anzahl_Tage.Februar as given, so its day
                            ' count is decided wherever Konstante is filled. In a cold month such
                            ' as outdoor 2 and zone 20 the test fails and nothing is added, rather
                            ' than subtracting UA × 18 × 0.024 × days.
                            If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_e.Februar += .UA * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            ' The test is strictly greater than, so when the outdoor and zone
                            ' temperatures are equal the line is skipped; adding a zero difference
                            ' would give the same total.
                            If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_e.Maerz += .UA * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            ' The days factor gives longer months more weight. With the same
                            ' temperature gap and UA, a 31-day month adds 31/30 of what a 30-day
                            ' month adds.
                            If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then Berechnung_Source_Q_T_e.April += .UA * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_e.Mai += .UA * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            ' Example with a partial share: UA 20, outdoor 24, zone 21, 30 days
                            ' and Bilanzanteil 0.5 give 20 × 3 × 0.024 × 30 × 0.5 = 21.6 added to
                            ' June.
                            If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_e.Juni += .UA * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_e.Juli += .UA * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            ' No range check is applied to UA or Bilanzanteil. A negative value of
                            ' either makes a warm month's contribution negative, and a
                            ' Bilanzanteil above 1 scales the contribution up in proportion.
                            If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then Berechnung_Source_Q_T_e.August += .UA * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            ' Each line reads v_i_h for the same month that it writes. The zone
                            ' temperatures must therefore line up month by month with Konstante's
                            ' outdoor temperatures, or the wrong months would be compared.
                            If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then Berechnung_Source_Q_T_e.September += .UA * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_e.Oktober += .UA * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then Berechnung_Source_Q_T_e.November += .UA * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            ' After December the next element adds on top of the same monthly
                            ' sums, so the order of the elements changes the totals only by
                            ' rounding.
                            If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_e.Dezember += .UA * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        ' For the reference building, chosen when DLL_Referenzgebaeude is True,
                        ' the element's actual UA is ignored completely in this branch.
                        Case True 'B.2.1.b) Außenbauteil zur Außenluft, Kellerdecke unter ungeheizt Keller
                            ' This follows the same rule as the actual building but uses
                            ' UA_Referenz, so the reference result depends only on the reference
                            ' value of each element.
                            If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_e.Januar += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            ' Example: UA_Referenz 8, outdoor 23, zone 20, 28 days and
                            ' Bilanzanteil 1 give 8 × 3 × 0.024 × 28 = 16.128 for February.
                            If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_e.Februar += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_e.Maerz += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then Berechnung_Source_Q_T_e.April += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            ' Example of a month that adds nothing: outdoor 14 and zone 20 fail
                            ' the test, so May keeps the value it had before this element.
                            If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_e.Mai += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_e.Juni += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            ' These month lines must stay in step with the Case False lines above,
                            ' because only the coefficient differs. An edit to the temperature
                            ' test or the factors in one branch alone would make the actual and
                            ' reference results follow different rules.
                            If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_e.Juli += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then Berechnung_Source_Q_T_e.August += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then Berechnung_Source_Q_T_e.September += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_e.Oktober += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then Berechnung_Source_Q_T_e.November += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            ' As in the actual branch, a month is left unchanged when outdoor air
                            ' is not warmer than the zone, so it keeps whatever earlier elements
                            ' added, which is often zero.
                            If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_e.Dezember += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End Select
                End If
            End With
        Next

        ' Windows are kept in their own array and follow the same rules as the opaque components.
        ' Only Zone_Bauteillage 1 counts, UA or UA_Referenz is chosen by DLL_Referenzgebaeude, and
        ' only months where outdoor air is warmer than the zone add anything.
        For x = 0 To Anzahl_Bauteil_Fenster
            ' Anzahl_Bauteil_Fenster is the last window index and is counted separately from
            ' Anzahl_Bauteil. Windows add into the same monthly sums as the opaque elements, so
            ' the result does not show which part came from windows.
            With DLL_Bauteil_Fenster(x)
                ' A window whose Zone_Bauteillage is anything other than 1 is skipped for all
                ' twelve months at once.
                If .Zone_Bauteillage = 1 Then
                    ' This is the same flag as in the component loop, so within one call the
                    ' windows and opaque elements come from the same building variant.
                    Select Case DLL_Referenzgebaeude
                        Case False 'B.2.1.a) Außenbauteil zur Außenluft, Kellerdecke unter ungeheizt Keller
                            ' Example: a window with UA 3, outdoor 25, zone 22, 31 days and
                            ' Bilanzanteil 1 adds 3 × 3 × 0.024 × 31 = 6.696 to January.
                            If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_e.Januar += .UA * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_e.Februar += .UA * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_e.Maerz += .UA * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then Berechnung_Source_Q_T_e.April += .UA * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_e.Mai += .UA * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            ' Each window facing outdoor air adds its own term, so two identical
                            ' windows add exactly twice what one adds in any month.
                            If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_e.Juni += .UA * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_e.Juli += .UA * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then Berechnung_Source_Q_T_e.August += .UA * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            ' A window and an opaque element with the same UA add exactly the same
                            ' amount, because the code treats them alike apart from the array they
                            ' come from.
                            If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then Berechnung_Source_Q_T_e.September += .UA * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_e.Oktober += .UA * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then Berechnung_Source_Q_T_e.November += .UA * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            ' After December the next window's terms are added onto the same sums,
                            ' and nothing resets them between windows.
                            If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_e.Dezember += .UA * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        ' In the reference variant for windows UA_Referenz replaces UA, and every
                        ' other factor stays the same.
                        Case True 'B.2.1.b) Außenbauteil zur Außenluft, Kellerdecke unter ungeheizt Keller
                            ' Example: UA_Referenz 2, outdoor 24, zone 20, 31 days and
                            ' Bilanzanteil 0.5 give 2 × 4 × 0.024 × 31 × 0.5 = 2.976 for January.
                            If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_e.Januar += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_e.Februar += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_e.Maerz += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then Berechnung_Source_Q_T_e.April += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_e.Mai += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_e.Juni += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_e.Juli += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then Berechnung_Source_Q_T_e.August += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then Berechnung_Source_Q_T_e.September += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_e.Oktober += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then Berechnung_Source_Q_T_e.November += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            ' These reference lines must match the actual-window lines above apart
                            ' from the coefficient, for the same reason as in the component loop.
                            If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_e.Dezember += .UA_Referenz * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End Select
                End If
            End With
        Next
        '-----------------------------------------------------------------------------------------------------------------------------------
        'B2.2 Transmissionswärmetransfer über Außenbauteile an die Außenluft (Wärmebrücke zur Außenluft in Zone i)
        '-----------------------------------------------------------------------------------------------------------------------------------
        H_Tr_x_Delta_t = 0

        ' This is computed once from Nutzung and applied to all twelve months in place of UA. The
        ' monthly temperature check works the same way as in the loops above.
        H_Tr_x_Delta_t = Berechnung_H_T_UWB(Nutzung)
        ' Both branches use the same coefficient and the same formula, so DLL_Referenzgebaeude
        ' does not change the thermal bridge share. Only the component and window loops switch
        ' between UA and UA_Referenz.
        Select Case DLL_Referenzgebaeude
            ' For the actual building, the thermal bridge coefficient computed from Nutzung is
            ' added once per call for the whole zone, not once for each element.
            Case False
                ' Example: coefficient 4, outdoor 26, zone 21, 31 days and Bilanzanteil 0.5 give 4
                ' × 5 × 0.024 × 31 × 0.5 = 7.44 for January.
                If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_e.Januar += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_e.Februar += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                ' The thermal bridge term is also multiplied by Bilanzanteil, so Bilanzanteil 0
                ' removes this share as well and the whole result stays zero.
                If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_e.Maerz += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then Berechnung_Source_Q_T_e.April += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_e.Mai += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                ' If Berechnung_H_T_UWB returns 0, this block adds nothing and the result holds
                ' only the component and window shares.
                If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_e.Juni += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_e.Juli += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then Berechnung_Source_Q_T_e.August += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then Berechnung_Source_Q_T_e.September += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                ' v_i_h is only read in this function, so the zone temperatures that decide which
                ' months count come entirely from the caller.
                If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_e.Oktober += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then Berechnung_Source_Q_T_e.November += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_e.Dezember += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
            ' The reference building uses the same H_Tr_x_Delta_t as Case False, so with equal
            ' inputs the thermal bridge share is the same for both variants.
            Case True
                If Konstante.Klimazone.Aussentemperatur.Januar > v_i_h.Januar Then Berechnung_Source_Q_T_e.Januar += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Februar > v_i_h.Februar Then Berechnung_Source_Q_T_e.Februar += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Maerz > v_i_h.Maerz Then Berechnung_Source_Q_T_e.Maerz += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.April > v_i_h.April Then Berechnung_Source_Q_T_e.April += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Mai > v_i_h.Mai Then Berechnung_Source_Q_T_e.Mai += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                ' As in the loops, a month where outdoor air is not warmer than the zone is
                ' skipped, so with a non-negative coefficient the thermal bridge share never
                ' lowers a monthly sum.
                If Konstante.Klimazone.Aussentemperatur.Juni > v_i_h.Juni Then Berechnung_Source_Q_T_e.Juni += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Juli > v_i_h.Juli Then Berechnung_Source_Q_T_e.Juli += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.August > v_i_h.August Then Berechnung_Source_Q_T_e.August += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                ' This branch repeats the Case False lines exactly, so any change to the thermal
                ' bridge formula has to be made in both branches together.
                If Konstante.Klimazone.Aussentemperatur.September > v_i_h.September Then Berechnung_Source_Q_T_e.September += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.Oktober > v_i_h.Oktober Then Berechnung_Source_Q_T_e.Oktober += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                If Konstante.Klimazone.Aussentemperatur.November > v_i_h.November Then Berechnung_Source_Q_T_e.November += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                ' After December every month holds the components, windows and thermal bridge
                ' share, added in that order, and only the Jahr line below is left to run.
                If Konstante.Klimazone.Aussentemperatur.Dezember > v_i_h.Dezember Then Berechnung_Source_Q_T_e.Dezember += H_Tr_x_Delta_t * (Konstante.Klimazone.Aussentemperatur.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
        End Select

        ' The year total is summed only here, after components, windows and thermal bridges have
        ' all been added. The += lines never touch Jahr, so a new monthly contribution must be
        ' placed above this line or it will be missing from the annual value.
        Berechnung_Source_Q_T_e.Jahr = Berechnung_Source_Q_T_e.Januar + Berechnung_Source_Q_T_e.Februar + Berechnung_Source_Q_T_e.Maerz + Berechnung_Source_Q_T_e.April + Berechnung_Source_Q_T_e.Mai + Berechnung_Source_Q_T_e.Juni + Berechnung_Source_Q_T_e.Juli + Berechnung_Source_Q_T_e.August + Berechnung_Source_Q_T_e.September + Berechnung_Source_Q_T_e.Oktober + Berechnung_Source_Q_T_e.November + Berechnung_Source_Q_T_e.Dezember
    End Function
End Class
