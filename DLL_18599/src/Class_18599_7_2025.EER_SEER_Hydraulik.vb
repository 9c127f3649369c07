Imports System.Math
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2025

    ''' <summary>
    ''' Looks up the EER of a water-cooled compression chiller from four codes: Kaeltemittel 0 to 4,
    ''' Kuehlwasser_Ein_Austritt 0 or 1, Kaltwasseraustrittstemperatur 0 or 1, and Teillastregelung
    ''' 1 to 6, where 1 to 4 always share one value. A code outside these, including a fractional
    ''' Single such as 0.5, matches no Case and returns the initial 0.
    ''' </summary>
    Function Berechnung_EER_Kompression_Wasser(Teillastregelung As Single, Kaeltemittel As Single, Kuehlwasser_Ein_Austritt As Single, Kaltwasseraustrittstemperatur As Single) As Single
        ' A result of 0 marks a combination without a tabulated value. The EER-based calculations
        ' in this class test for EER 0, or for SEER > 0, before they divide.
        Berechnung_EER_Kompression_Wasser = 0
        ' Kaeltemittel 1 has no value for Teillastregelung 6, Kaeltemittel 2 none for 5 and 6, and
        ' Kaeltemittel 3 a value only for 5. Those slots return 0.
        Select Case Kaeltemittel
            ' The Selects test Kaeltemittel, then Kuehlwasser_Ein_Austritt, then
            ' Kaltwasseraustrittstemperatur, then Teillastregelung, but the parameter list puts
            ' Teillastregelung first, so a caller must pass the part-load code first. Example: a
            ' call with (6, 0, 0, 1) goes through Case 0, Case 0, Case 1 and Case 6 and returns
            ' 5.9.
            Case 0
                ' In every refrigerant block, Kuehlwasser_Ein_Austritt 1 gives a lower value than
                ' code 0 for the same other codes wherever both are nonzero. Here 4 drops to 3.1
                ' and 5.2 drops to 4.1.
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        ' In every nonzero slot of this function, Kaltwasseraustrittstemperatur 1
                        ' gives a higher value than code 0. Here 4, 4.5 and 5.2 rise to 4.6, 5.3
                        ' and 5.9.
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    ' A comma list in Case matches any one of the listed values,
                                    ' so codes 1 to 4 share one assignment. The Single is compared
                                    ' numerically, so 3.0 matches 3.
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 4
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 4.5
                                    ' Code 6 is nonzero only for refrigerants 0 and 4, and there
                                    ' it is the largest value in its column, e.g. 5.2 against 4
                                    ' and 4.5.
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 5.2
                                End Select
                            ' Example: (5, 0, 0, 1) reaches this branch and returns 5.3, which is
                            ' 0.8 above the 4.5 given by Kaltwasseraustrittstemperatur 0.
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 4.6
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 5.3
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 5.9
                                End Select
                        End Select
                    ' Under Kuehlwasser_Ein_Austritt 1, code 5 no longer ranks above codes 1 to 4:
                    ' it gives 2.9 against 3.1, whereas under code 0 it gave 4.5 against 4.
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.1
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 2.9
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 4.1
                                End Select
                            ' Codes 1 to 4 and code 5 both give 3.7 here, the only tie between
                            ' these two columns in the function.
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.7
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 3.7
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 4.8
                                End Select
                        End Select
                End Select       'Kuehlwasser_Ein_Austritt
            ' Refrigerant 1 follows the pattern of refrigerant 0 with a lower value in every slot
            ' that has one, e.g. 3.8 against 4 and 4.2 against 4.5. It has no entry for code 6.
            Case 1
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.8
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 4.2
                                    ' Writing 0 gives the same result as the initial value. Code 6
                                    ' for this refrigerant therefore returns exactly what an
                                    ' unknown code returns, and the caller cannot tell the two
                                    ' apart from the result.
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 4.4
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 4.9
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                        End Select
                    ' Code 5 stays below codes 1 to 4 at both temperatures here: 2.7 against 3,
                    ' and 3.3 against 3.6.
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 2.7
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.6
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 3.3
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                        End Select
                End Select    'Kuehlwasser_Ein_Austritt
            ' Refrigerant 2 has values only for codes 1 to 4. Example: (5, 2, 0, 0) matches all
            ' three outer Cases and still returns 0 from Case 5.
            Case 2
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.6
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 4.2
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                        End Select
                    ' Kuehlwasser_Ein_Austritt 1 lowers refrigerant 2 from 3.6 to 2.8 at
                    ' Kaltwasseraustrittstemperatur 0, and from 4.2 to 3.3 at code 1.
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 2.8
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.3
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                        End Select
                End Select     'Kuehlwasser_Ein_Austritt
            ' Refrigerant 3 is the reverse of refrigerant 2: codes 1 to 4 and code 6 write 0, and
            ' only code 5 carries a value. Example: (5, 3, 1, 1) returns 3.7.
            Case 3
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 4.6
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 5.4
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                        End Select
                    ' With Kuehlwasser_Ein_Austritt 1, the two code 5 values of refrigerant 3 fall
                    ' from 4.6 and 5.4 to 3.1 and 3.7.
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 3.1
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 0
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 3.7
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 0
                                End Select
                        End Select
                End Select    'Kuehlwasser_Ein_Austritt
            ' Refrigerant 4 and refrigerant 0 are the only blocks with a value in every slot.
            ' Under Kuehlwasser_Ein_Austritt 0, refrigerant 4 is higher than refrigerant 0 for
            ' codes 1 to 5 and lower for code 6, e.g. 5.1 against 5.2.
            Case 4
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 4.1
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 4.6
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 5.1
                                End Select
                            ' Example: (6, 4, 0, 1) reaches this branch and returns 5.7.
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 4.8
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 5.4
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 5.7
                                End Select
                        End Select
                    ' Example trace: (5, 4, 1, 0) goes through Case 4, Case 1, Case 0 and Case 5
                    ' and returns 3.
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.2
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 3
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 4.1
                                End Select
                            Case 1
                                Select Case Teillastregelung
                                    Case 1, 2, 3, 4
                                        Berechnung_EER_Kompression_Wasser = 3.8
                                    Case 5
                                        Berechnung_EER_Kompression_Wasser = 3.6
                                    Case 6
                                        Berechnung_EER_Kompression_Wasser = 4.7
                                End Select
                        End Select
                End Select     'Kuehlwasser_Ein_Austritt
        End Select      'Kaeltemittel
    End Function

    ''' <summary>
    ''' Air-cooled counterpart with its own Teillastregelung codes 11 to 13, where 11 and 12 share a
    ''' value. A water code 1 to 6 matches nothing here and returns 0. Kaeltemittel 2 has no value
    ''' for 13, and Kaeltemittel 3 has one only for 13.
    ''' </summary>
    Function Berechnung_EER_Kompression_Luft(Teillastregelung As Single, Kaeltemittel As Single, Kaltwasseraustrittstemperatur As Single) As Single
        ' As in the water table, a slot without a value and an unknown code both return this
        ' initial 0. There is no Kuehlwasser_Ein_Austritt level, so three codes select the result
        ' instead of four.
        Berechnung_EER_Kompression_Luft = 0
        ' The Selects test Kaeltemittel, then Kaltwasseraustrittstemperatur, then
        ' Teillastregelung, while the part-load code is the first parameter. Example: (13, 0, 1)
        ' returns 3.7.
        Select Case Kaeltemittel
            Case 0
                Select Case Kaltwasseraustrittstemperatur
                    Case 0
                        ' For refrigerants 0, 1 and 4, code 13 is 0.2 above codes 11 and 12 at
                        ' both temperatures, e.g. 3.0 against 2.8 here.
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 2.8
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3
                        End Select
                    ' In this function, Kaltwasseraustrittstemperatur 1 adds exactly 0.7 to every
                    ' nonzero value of code 0, e.g. 2.8 becomes 3.5 and 3.0 becomes 3.7.
                    Case 1
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 3.5
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3.7
                        End Select
                End Select
            Case 1
                Select Case Kaltwasseraustrittstemperatur
                    Case 0
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 2.5
                            Case 13
                                Berechnung_EER_Kompression_Luft = 2.7
                        End Select
                    Case 1
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 3.2
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3.4
                        End Select
                End Select
            ' Refrigerant 2 writes 0 for code 13 explicitly, which is the same as leaving the
            ' initial value.
            Case 2
                Select Case Kaltwasseraustrittstemperatur
                    Case 0
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 2.4
                            Case 13
                                Berechnung_EER_Kompression_Luft = 0
                        End Select
                    Case 1
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 3.1
                            Case 13
                                Berechnung_EER_Kompression_Luft = 0
                        End Select
                End Select
            ' Refrigerant 3 has one part-load slot, 13, so a call with code 11 or 12 returns 0.
            Case 3
                Select Case Kaltwasseraustrittstemperatur
                    Case 0
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 0
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3.2
                        End Select
                    Case 1
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 0
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3.9
                        End Select
                End Select
            ' Refrigerant 4 has the highest values for codes 11 and 12: 2.9 and 3.6, against 2.8
            ' and 3.5 for refrigerant 0.
            Case 4
                Select Case Kaltwasseraustrittstemperatur
                    Case 0
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 2.9
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3.1
                        End Select
                    Case 1
                        Select Case Teillastregelung
                            Case 11, 12
                                Berechnung_EER_Kompression_Luft = 3.6
                            Case 13
                                Berechnung_EER_Kompression_Luft = 3.8
                        End Select
                End Select
        End Select      'Kaeltemittel
    End Function

    ''' <summary>
    ''' Heat ratio of a water-cooled absorption chiller from Heizmedientemperatur 0 to 3 and two
    ''' binary codes. Several combinations return 0, e.g. both Kuehlwasser_Ein_Austritt 1 cases for
    ''' Heizmedientemperatur 0 and 1. Any unmatched code also returns 0.
    ''' </summary>
    Function Berechnung_Waermeverhaeltnis_Absorption_Wasser(Heizmedientemperatur As Single, Kuehlwasser_Ein_Austritt As Single, Kaltwasseraustrittstemperatur As Single) As Single

        ' Every path starts from 0 and only the nonzero slots below change it, so a 0 result means
        ' either a combination without a ratio or an out-of-range code.
        Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
        ' Unlike the EER tables, the parameters here are tested in the order they are declared.
        ' Example: (1, 0, 1) returns 0.72.
        Select Case Heizmedientemperatur
            Case 0
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                ' Heizmedientemperatur 0 has one nonzero slot:
                                ' Kuehlwasser_Ein_Austritt 0 with Kaltwasseraustrittstemperatur 1,
                                ' which gives 0.71.
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.71
                        End Select
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
                        End Select
                End Select
            Case 1
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                ' Wherever both chilled-water codes have a ratio, code 1 is higher
                                ' by 0.02 or 0.03, e.g. 0.69 against 0.72 here.
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.69
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.72
                        End Select
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
                        End Select
                End Select
            Case 2
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.7
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.72
                        End Select
                    ' Heizmedientemperatur 2 is the lowest level at which Kuehlwasser_Ein_Austritt
                    ' 1 yields a ratio at all, and only with Kaltwasseraustrittstemperatur 1.
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.71
                        End Select
                End Select
            ' Heizmedientemperatur 3 is the only level with a ratio in all four slots; its values
            ' run from 0.70 to 0.73.
            Case 3
                Select Case Kuehlwasser_Ein_Austritt
                    Case 0
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.71
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.73
                        End Select
                    Case 1
                        Select Case Kaltwasseraustrittstemperatur
                            Case 0
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.7
                            Case 1
                                Berechnung_Waermeverhaeltnis_Absorption_Wasser = 0.72
                        End Select
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Monthly electrical energy linked to the refrigerant cycle: Q_c_outg * (1 + 1 / EER) *
    ''' f_R_EER * f_R_av * t_C_op. Example: 1000 * (1 + 1 / 4) * 0.033 * 1 * 1 = 41.25. Only the
    ''' twelve month fields are assigned here; Jahr is not.
    ''' </summary>
    Function Berechnung_Q_c_f_R_elektr(EER As Single, f_R_av As Single, Q_c_outg As VarErgebnisse, t_C_op As VarErgebnisse, Kaeltemaschine As Single, Kreislauf As Single) As VarErgebnisse
        Dim f_R_EER As Single
        ' Kreislauf only matters for machine codes 1, 7 and 10; codes 2, 8 and 11 use a flat 0.045
        ' whatever the circuit. Any other machine or circuit code leaves f_R_EER at 0, so every
        ' month comes out as 0.
        Select Case Kaeltemaschine
            ' Codes 1, 7 and 10 share one circuit table, and codes 2, 8 and 11 share the flat
            ' factor. A new machine code has to be added to one of these lists, or its result is
            ' 0.
            Case 1, 7, 10
                Select Case Kreislauf
                    Case 0
                        ' Example with EER 4: Kreislauf 0 gives the summary's 41.25 per 1000 of
                        ' output, while Kreislauf 1 with the same inputs gives 1000 * 1.25 * 0.018
                        ' = 22.5.
                        f_R_EER = 0.033
                    Case 1
                        f_R_EER = 0.018
                    Case 2
                        f_R_EER = 0.04
                    Case 3
                        ' Circuits 1 and 3 give the lower factors 0.018 and 0.021, and circuits 0
                        ' and 2 give 0.033 and 0.04.
                        f_R_EER = 0.021
                End Select
            Case 2, 8, 11
                ' The flat 0.045 exceeds every circuit factor above, so for equal inputs these
                ' machine codes give the largest result: 1000 * 1.25 * 0.045 = 56.25.
                f_R_EER = 0.045
        End Select
        ' The guard tests the yearly field Jahr, not the months, so the months are computed only
        ' when Jahr is nonzero. An EER of 0, which is what the lookup tables return for a
        ' combination without a value, gives Nullnummer(0) instead of a division by zero.
        If (Q_c_outg.Jahr <> 0) And (EER <> 0) Then
            ' 1 + 1 / EER adds the electrical input to the cooling output, since EER is output per
            ' input; EER 4 gives a factor of 1.25.
            Berechnung_Q_c_f_R_elektr.Januar = Q_c_outg.Januar * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Januar
            ' f_R_av is one number for all months, but t_C_op is read month by month. A month
            ' whose t_C_op is 0 therefore comes out as 0 even inside this branch.
            Berechnung_Q_c_f_R_elektr.Februar = Q_c_outg.Februar * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Februar
            Berechnung_Q_c_f_R_elektr.Maerz = Q_c_outg.Maerz * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Maerz
            Berechnung_Q_c_f_R_elektr.April = Q_c_outg.April * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.April
            Berechnung_Q_c_f_R_elektr.Mai = Q_c_outg.Mai * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Mai
            Berechnung_Q_c_f_R_elektr.Juni = Q_c_outg.Juni * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Juni
            Berechnung_Q_c_f_R_elektr.Juli = Q_c_outg.Juli * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Juli
            Berechnung_Q_c_f_R_elektr.August = Q_c_outg.August * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.August
            Berechnung_Q_c_f_R_elektr.September = Q_c_outg.September * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.September
            Berechnung_Q_c_f_R_elektr.Oktober = Q_c_outg.Oktober * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Oktober
            Berechnung_Q_c_f_R_elektr.November = Q_c_outg.November * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.November
            Berechnung_Q_c_f_R_elektr.Dezember = Q_c_outg.Dezember * (1 + 1 / EER) * f_R_EER * f_R_av * t_C_op.Dezember
        Else
            ' The whole result is replaced at once. The same Nullnummer(0) stands for a zero
            ' yearly output and for a missing EER, so the result alone does not show which case
            ' applied.
            Berechnung_Q_c_f_R_elektr = Nullnummer(0)
        End If
    End Function

    ''' <summary>
    ''' Month-by-month product of Wd_hydr and e_d_l. If anything in the Try throws, all months fall
    ''' back to Nullnummer(0). Jahr is not assigned here.
    ''' </summary>
    Function Berechnung_Q_Z_aux_d(Wd_hydr As VarErgebnisse, e_d_l As VarErgebnisse) As VarErgebnisse
        ' Each month multiplies the same-named fields of the two inputs; e.g. Wd_hydr 50 and e_d_l
        ' 1.2 in January give 60. Single multiplication returns Infinity on overflow rather than
        ' throwing, so the Catch only reacts to other failures.
        Try
            Berechnung_Q_Z_aux_d.Januar = Wd_hydr.Januar * e_d_l.Januar
            Berechnung_Q_Z_aux_d.Februar = Wd_hydr.Februar * e_d_l.Februar
            Berechnung_Q_Z_aux_d.Maerz = Wd_hydr.Maerz * e_d_l.Maerz
            Berechnung_Q_Z_aux_d.April = Wd_hydr.April * e_d_l.April
            Berechnung_Q_Z_aux_d.Mai = Wd_hydr.Mai * e_d_l.Mai
            Berechnung_Q_Z_aux_d.Juni = Wd_hydr.Juni * e_d_l.Juni
            Berechnung_Q_Z_aux_d.Juli = Wd_hydr.Juli * e_d_l.Juli
            Berechnung_Q_Z_aux_d.August = Wd_hydr.August * e_d_l.August
            Berechnung_Q_Z_aux_d.September = Wd_hydr.September * e_d_l.September
            Berechnung_Q_Z_aux_d.Oktober = Wd_hydr.Oktober * e_d_l.Oktober
            Berechnung_Q_Z_aux_d.November = Wd_hydr.November * e_d_l.November
            Berechnung_Q_Z_aux_d.Dezember = Wd_hydr.Dezember * e_d_l.Dezember
        Catch ex As Exception
            ' Assigning the whole result discards any months already written, so the caller never
            ' gets a mix of computed and default months.
            Berechnung_Q_Z_aux_d = Nullnummer(0)
        End Try
    End Function

    ''' <summary>
    ''' Monthly energy as Q_c_outg / (EER * f_ETA_EER * PLV_av). Example: 1000 / (4 * 0.92 * 1.2) =
    ''' 1000 / 4.416 = 226.4. Only the month fields are assigned; Jahr is not.
    ''' </summary>
    Function Berechnung_Q_c_f_therm(EER As Single, PLV_av As Single, Q_c_outg As VarErgebnisse, Baujahr As Single) As VarErgebnisse
        Dim f_ETA_EER As Single
        ' f_ETA_EER falls with higher Baujahr codes, from 1 for code 0 to 0.82 for code 3. A code
        ' outside 0 to 3 leaves it at 0, and the guard below checks only EER and PLV_av.
        Select Case Baujahr
            ' Example: Baujahr 3 with EER 4 and PLV_av 1 gives 1000 / (4 * 0.82 * 1) = 1000 / 3.28
            ' = 304.9, about 22 percent above the 250 that Baujahr 0 gives.
            Case 0
                f_ETA_EER = 1
            Case 1
                f_ETA_EER = 0.92
            Case 2
                f_ETA_EER = 0.87
            Case 3
                f_ETA_EER = 0.82
        End Select
        ' A zero EER or PLV_av returns Nullnummer(0) for every month.
        If (EER <> 0) And (PLV_av <> 0) Then
            ' Dividing by the product divides by each factor in turn. If f_ETA_EER is 0, the
            ' Single divisor is 0 and a month becomes Infinity, or NaN for a month of 0, without
            ' raising an exception.
            Berechnung_Q_c_f_therm.Januar = Q_c_outg.Januar / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Februar = Q_c_outg.Februar / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Maerz = Q_c_outg.Maerz / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.April = Q_c_outg.April / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Mai = Q_c_outg.Mai / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Juni = Q_c_outg.Juni / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Juli = Q_c_outg.Juli / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.August = Q_c_outg.August / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.September = Q_c_outg.September / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Oktober = Q_c_outg.Oktober / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.November = Q_c_outg.November / (EER * f_ETA_EER * PLV_av)
            Berechnung_Q_c_f_therm.Dezember = Q_c_outg.Dezember / (EER * f_ETA_EER * PLV_av)
        Else
            ' Unlike Berechnung_Q_c_f_R_elektr, nothing here tests Jahr, so an input with all
            ' months 0 still takes the branch above and yields 0 in each month.
            Berechnung_Q_c_f_therm = Nullnummer(0)
        End If
    End Function

    ''' <summary>
    ''' Sums fixed pressure-loss shares picked by seven codes. The return variable starts at 0 by
    ''' default, so each Select only adds to it, and a code with no matching Case adds nothing.
    ''' Example: Erzeuger 1, Verbraucher 1, Uebergabe 1, Uebergabeart 0, Kuehlturm 1, Ventile 1 and
    ''' Regelventile 2 give 40 + 35 + 50 + 0 + 35 + 5 + 23.33 = 188.33.
    ''' </summary>
    Function Berechnung_Delta_pi(Druckverluste_Erzeuger As Single, Druckverluste_Verbraucher As Single, Druckverluste_Uebergabe As Single, Druckverluste_Uebergabeart As Single, Druckverluste_Kuehlturm As Single, Druckverluste_Ventile As Single, Druckverluste_Regelventile As Single) As Single

        ''Erzeugerdruckverluste
        Select Case Druckverluste_Erzeuger
            ' This is the first of seven independent additive blocks, and their order does not
            ' change the sum except that the consumer block must run before the Regelventile
            ' block. Generator codes 1, 2 and 3 add 40, 30 and 45. The largest possible total is
            ' 45 + 35 + 50 + 5 + 35 + 5 + 23.33 = 198.33, and the smallest is 0.
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 40
            Case 2
                Berechnung_Delta_pi = Berechnung_Delta_pi + 30
            Case 3
                Berechnung_Delta_pi = Berechnung_Delta_pi + 45
        End Select
        ''Verbraucherdruckverluste
        Dim Druckverluste_Verbraucher_regelventile As Single
        ' This block must run before the Regelventile block, because Regelventile code 2 reads the
        ' consumer share stored here. With an unmatched consumer code that share stays 0, and code
        ' 2 then adds 0.
        Select Case Druckverluste_Verbraucher
            ' Codes 1, 3 and 4 all add 35 and code 2 adds 20. Each Case writes the same figure
            ' into both the sum and Druckverluste_Verbraucher_regelventile, so the two cannot
            ' drift apart.
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
                Druckverluste_Verbraucher_regelventile = 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 35
                Druckverluste_Verbraucher_regelventile = 35
            Case 2
                Berechnung_Delta_pi = Berechnung_Delta_pi + 20
                Druckverluste_Verbraucher_regelventile = 20
            Case 3
                Berechnung_Delta_pi = Berechnung_Delta_pi + 35
                Druckverluste_Verbraucher_regelventile = 35
            Case 4
                Berechnung_Delta_pi = Berechnung_Delta_pi + 35
                Druckverluste_Verbraucher_regelventile = 35
        End Select
        ''Uebergabestationen
        Select Case Druckverluste_Uebergabe
            ' The 50 for a transfer station is the largest single share in this function.
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 50
        End Select
        ''Uebergabeart
        Select Case Druckverluste_Uebergabeart
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 5
        End Select
        ''Kühlurm
        Select Case Druckverluste_Kuehlturm
            ' Codes 1 and 2 add the same 35.
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 35
            Case 2
                Berechnung_Delta_pi = Berechnung_Delta_pi + 35
        End Select
        ''Sonstige Ventile
        Select Case Druckverluste_Ventile
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 5
        End Select
        ''Regelventile
        Select Case Druckverluste_Regelventile
            ' Codes 1 and 3 add a fixed 10, while code 2 scales with the consumer share. Code 2
            ' adds more than 10 whenever that share is above 15, since 2 / 3 * 15 = 10, and every
            ' nonzero share set above is at least 20.
            Case 0
                Berechnung_Delta_pi = Berechnung_Delta_pi + 0
            Case 1
                Berechnung_Delta_pi = Berechnung_Delta_pi + 10
            Case 2
                ' Adds two thirds of the consumer share chosen above, e.g. 2 / 3 * 35 = 23.33, or
                ' 13.33 for a share of 20.
                Berechnung_Delta_pi = Berechnung_Delta_pi + 2 / 3 * Druckverluste_Verbraucher_regelventile
            Case 3
                Berechnung_Delta_pi = Berechnung_Delta_pi + 10
        End Select

    End Function

    ''' <summary>
    ''' For each pump mode, C_p1 and the matching C_p2 sum to 1.0 (0.25 + 0.75 and 0.85 + 0.15). A
    ''' mode other than 0 or 1 returns 0 from both functions.
    ''' </summary>
    Function Berechnung_C_p1(Betriebsart_Pumpen As Single) As Single
        ' Mode 0 puts most of the weight on C_p2 (0.75), and mode 1 puts most of it on C_p1
        ' (0.85).
        Select Case Betriebsart_Pumpen
            Case 0
                Berechnung_C_p1 = 0.25
            Case 1
                Berechnung_C_p1 = 0.85
        End Select
    End Function

    ''' <summary>
    ''' This function holds the complementary share for the same mode. Changing a value here without
    ''' the matching value in Berechnung_C_p1 breaks the sum of 1.0.
    ''' </summary>
    Function Berechnung_C_p2(Betriebsart_Pumpen As Single) As Single
        Select Case Betriebsart_Pumpen
            Case 0
                Berechnung_C_p2 = 0.75
            Case 1
                Berechnung_C_p2 = 0.15
        End Select
    End Function

    ''' <summary>
    ''' SEER is 0 whenever EER or PLV_av is 0, and Berechnung_QZ treats that as no result.
    ''' </summary>
    Function Berechnung_SEER(EER As Single, PLV_av As Single) As Single
        ' Example: EER 4 with PLV_av 1.2 gives 4.8. A negative PLV_av gives a negative SEER, which
        ' Berechnung_QZ also rejects because it tests SEER > 0.
        Berechnung_SEER = EER * PLV_av
    End Function

    ''' <summary>
    ''' Codes 0 to 2 map to 1.2, 1.05 and 1.0. Any other code returns the default 0.
    ''' </summary>
    Function Berechnung_f_Adap(Adaption_Pumpen As Single) As Single
        ' Code 0 gives the largest factor, 1.2, and code 2 the neutral 1.0. A value such as 1.5
        ' matches no Case and gives 0.
        Select Case Adaption_Pumpen
            Case 0
                Berechnung_f_Adap = 1.2
            Case 1
                Berechnung_f_Adap = 1.05
            Case 2
                Berechnung_f_Adap = 1.0
        End Select
    End Function

    ''' <summary>
    ''' Code 1 raises the factor to 1.25. A code other than 0 or 1 returns the default 0.
    ''' </summary>
    Function Berechnung_f_Abgl(hydraulischer_Abgleich As Single) As Single
        ' Code 0 is the neutral factor 1, and code 1 adds 25 percent on top of it.
        Select Case hydraulischer_Abgleich
            Case 0
                Berechnung_f_Abgl = 1
            Case 1
                Berechnung_f_Abgl = 1.25
        End Select
    End Function

    ''' <summary>
    ''' Any code other than 0 or 1 returns the default 0.
    ''' </summary>
    Function Berechnung_b(Pumpe_Neu_Altbau As Single) As Single
        ' Code 1 gives 1.2, which is 20 percent above code 0.
        Select Case Pumpe_Neu_Altbau
            Case 0
                Berechnung_b = 1.0
            Case 1
                Berechnung_b = 1.2
        End Select
    End Function

    ''' <summary>
    ''' Adds a length-dependent share to Delta_pi: 0.25 * L_max * 1.3. Example: L_max 100 gives 32.5
    ''' + Delta_pi.
    ''' </summary>
    Function Berechnung_Delta_pz(L_max As Single, Delta_pi As Single) As Single
        ' Multiplication binds before addition, so only the length term is scaled, at 0.25 * 1.3 =
        ' 0.325 per unit of L_max. Example: L_max 200 with Delta_pi 188.33 gives 65 + 188.33 =
        ' 253.33. An L_max of 0 returns Delta_pi unchanged.
        Berechnung_Delta_pz = 0.25 * L_max * 1.3 + Delta_pi
    End Function

    ''' <summary>
    ''' Scales each month by (1 + 1 / SEER), e.g. 1000 * (1 + 1 / 4) = 1250. A SEER of 0 or below
    ''' returns Nullnummer(0). Because SEER = EER * PLV_av, this also covers an EER of 0 from the
    ''' lookup tables.
    ''' </summary>
    Function Berechnung_QZ(SEER As Single, Q_c_outg As VarErgebnisse) As VarErgebnisse
        Try
            ' A NaN SEER also fails SEER > 0, because every comparison with NaN is false, so it
            ' returns Nullnummer(0) as well. Example with SEER 4.8: 1000 * (1 + 1 / 4.8) = 1208.3.
            If SEER > 0 Then
                ' This uses the same 1 + 1 / x factor as Berechnung_Q_c_f_R_elektr, but with SEER
                ' in place of EER and without f_R_EER, f_R_av or t_C_op.
                Berechnung_QZ.Januar = Q_c_outg.Januar * (1 + 1 / SEER)
                Berechnung_QZ.Februar = Q_c_outg.Februar * (1 + 1 / SEER)
                Berechnung_QZ.Maerz = Q_c_outg.Maerz * (1 + 1 / SEER)
                Berechnung_QZ.April = Q_c_outg.April * (1 + 1 / SEER)
                Berechnung_QZ.Mai = Q_c_outg.Mai * (1 + 1 / SEER)
                Berechnung_QZ.Juni = Q_c_outg.Juni * (1 + 1 / SEER)
                Berechnung_QZ.Juli = Q_c_outg.Juli * (1 + 1 / SEER)
                Berechnung_QZ.August = Q_c_outg.August * (1 + 1 / SEER)
                Berechnung_QZ.September = Q_c_outg.September * (1 + 1 / SEER)
                Berechnung_QZ.Oktober = Q_c_outg.Oktober * (1 + 1 / SEER)
                Berechnung_QZ.November = Q_c_outg.November * (1 + 1 / SEER)
                Berechnung_QZ.Dezember = Q_c_outg.Dezember * (1 + 1 / SEER)
            Else
                Berechnung_QZ = Nullnummer(0)
            End If
        Catch ex As Exception
            ' Every month is replaced at once here as well, so a failure after some months were
            ' written still yields a uniform default.
            Berechnung_QZ = Nullnummer(0)
        End Try
    End Function

    ''' <summary>
    ''' Turns a monthly value into a flow: 3600 * QZ / (Temperaturspreizung * Wasserwert * Dichte).
    ''' Example with Kaeltetraeger 0: 3600 * 10 / (6 * 4.18 * 1000) = 36000 / 25080 = 1.435.
    ''' </summary>
    Function Berechnung_VZ(QZ As VarErgebnisse, Temperaturspreizung As Single, Kaeltetraeger As Single) As VarErgebnisse

        Dim Wasserwert As Single
        Dim Dichte As Single
        Try
            Select Case Kaeltetraeger
                ' 4.18 and 1000 are the usual specific heat and density of water. Their product,
                ' 4180, multiplied by the spread forms the divisor.
                Case 0
                    Wasserwert = 4.18
                    Dichte = 1000
                ' Kaeltetraeger 1 has a lower Wasserwert but a higher Dichte. Their product, 3.5 *
                ' 1070 = 3745, is below 4180, so for the same QZ and spread the flow is about 12
                ' percent larger. Example: 36000 / (6 * 3745) = 36000 / 22470 = 1.602.
                Case 1
                    Wasserwert = 3.5

                    Dichte = 1070
            End Select
            ' These are Single divisions. A zero Temperaturspreizung, or a Kaeltetraeger other
            ' than 0 or 1 that leaves Wasserwert and Dichte at 0, yields Infinity or NaN rather
            ' than an exception, so the Catch is not reached in that case.
            Berechnung_VZ.Januar = 3600 * QZ.Januar / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Februar = 3600 * QZ.Februar / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Maerz = 3600 * QZ.Maerz / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.April = 3600 * QZ.April / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Mai = 3600 * QZ.Mai / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Juni = 3600 * QZ.Juni / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Juli = 3600 * QZ.Juli / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.August = 3600 * QZ.August / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.September = 3600 * QZ.September / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Oktober = 3600 * QZ.Oktober / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.November = 3600 * QZ.November / (Temperaturspreizung * Wasserwert * Dichte)
            Berechnung_VZ.Dezember = 3600 * QZ.Dezember / (Temperaturspreizung * Wasserwert * Dichte)
        Catch ex As Exception
            ' When this path runs, every month is replaced with the Nullnummer(0) value rather
            ' than only the month that failed.
            Berechnung_VZ = Nullnummer(0)
        End Try
    End Function

    ''' <summary>
    ''' Hydraulic power per month as 1000 * Delta_pz * VZ / 3600. Example: 1000 * 100 * (3.6 / 3600)
    ''' = 100.
    ''' </summary>
    Function Berechnung_Pd_hydr(Delta_pz As Single, VZ As VarErgebnisse) As VarErgebnisse
        ' Example of the three functions used in sequence: Q_c_outg 1000 with SEER 4 gives QZ 1250
        ' in Berechnung_QZ. With spread 6 and Kaeltetraeger 0, Berechnung_VZ gives 3600 * 1250 /
        ' 25080 = 179.43. Delta_pz 100 here then gives 1000 * 100 * 179.43 / 3600, about 4984.
        Try
            ' When VZ comes from Berechnung_VZ, its factor 3600 cancels here, leaving 1000 *
            ' Delta_pz * QZ / (Temperaturspreizung * Wasserwert * Dichte).
            Berechnung_Pd_hydr.Januar = 1000 * Delta_pz * (VZ.Januar / 3600)
            ' An Infinity or NaN month from Berechnung_VZ stays non-finite here instead of
            ' throwing, since Single arithmetic does not raise on such values. The Catch below
            ' therefore does not filter those months.
            Berechnung_Pd_hydr.Februar = 1000 * Delta_pz * (VZ.Februar / 3600)
            Berechnung_Pd_hydr.Maerz = 1000 * Delta_pz * (VZ.Maerz / 3600)
            Berechnung_Pd_hydr.April = 1000 * Delta_pz * (VZ.April / 3600)
            Berechnung_Pd_hydr.Mai = 1000 * Delta_pz * (VZ.Mai / 3600)
            Berechnung_Pd_hydr.Juni = 1000 * Delta_pz * (VZ.Juni / 3600)
            Berechnung_Pd_hydr.Juli = 1000 * Delta_pz * (VZ.Juli / 3600)
            Berechnung_Pd_hydr.August = 1000 * Delta_pz * (VZ.August / 3600)
            Berechnung_Pd_hydr.September = 1000 * Delta_pz * (VZ.September / 3600)
            Berechnung_Pd_hydr.Oktober = 1000 * Delta_pz * (VZ.Oktober / 3600)
            Berechnung_Pd_hydr.November = 1000 * Delta_pz * (VZ.November / 3600)
            Berechnung_Pd_hydr.Dezember = 1000 * Delta_pz * (VZ.Dezember / 3600)
        Catch ex As Exception
            Berechnung_Pd_hydr = Nullnummer(0)
        End Try
    End Function

End Class
