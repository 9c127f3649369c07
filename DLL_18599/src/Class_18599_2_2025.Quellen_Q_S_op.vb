Option Strict Off
Option Explicit On

Imports DLL_Structure

Partial Public Class Class_18599_2_2025


    ''' <summary>
    ''' Sums, for the zone, the monthly contributions of opaque elements and of windows with
    ''' Nutzungsart 5 whose Zone_Bauteillage is 1. DLL_Referenzgebaeude selects whether actual or
    ''' reference values are read. Every term is multiplied by Bilanzanteil, so a Bilanzanteil of 0
    ''' adds nothing in any month, and 0.5 halves every contribution. Jahr is the sum of the twelve
    ''' months.
    ''' </summary>
    Function Berechnung_Source_Q_S_op(Nutzung As VarNutzung, Bilanzanteil As Single) As Class_Structure.VarErgebnisse

        ' Builds a monthly result by walking the class-level arrays DLL_Bauteil and
        ' DLL_Bauteil_Fenster up to Anzahl_Bauteil and Anzahl_Bauteil_Fenster, so both arrays and
        ' both counts must be filled before the call. For each qualifying element and month, it
        ' compares absorbed radiation with a threshold built from Formfaktor and the fixed
        ' Emissionsgrad. When the radiation is higher, it adds a term proportional to the excess,
        ' RSE, the U-value field, the area and the day count from Konstante.Anzahl_Tage. Opaque
        ' elements are handled first and windows second, in one of two mirrored branches chosen by
        ' DLL_Referenzgebaeude. The twelve month totals are then folded into Jahr before Q_Source
        ' is returned.
        Dim Q_Source As Class_Structure.VarErgebnisse
        ' The same counter i is reused by all four loops, and each For resets it to 0, so nothing
        ' carries over between loops. A Single holds every whole number up to 16,777,216 exactly,
        ' so stepping by 1 stays exact for any realistic element count.
        Dim i As Single
        ' Every threshold below is Formfaktor * (5 * Emissionsgrad) * 10, which is 45 ×
        ' Formfaktor with this value. A Formfaktor of 0.5 gives a threshold of 22.5. Changing this
        ' one value moves the threshold for every element, every month and both building variants
        ' at once.
        Dim Emissionsgrad As Single = 0.9

        ' Q_Source starts from Nullnummer(0), and the loops below only add to its month fields.
        ' Whatever Nullnummer(0) puts in the months therefore stays part of the result.
        Q_Source = Nullnummer(0)

        ' If DLL_Referenzgebaeude compares equal to neither False nor True, no loop runs. The
        ' result is then whatever Nullnummer(0) supplied, with Jahr set to the sum of those
        ' months.
        If DLL_Referenzgebaeude = False Then

            ' The bounds are inclusive, so DLL_Bauteil must hold an entry at index Anzahl_Bauteil.
            ' The counter i is a Single and is converted implicitly when used as an index, which
            ' Option Strict Off permits.
            For i = 0 To Anzahl_Bauteil

                ' Only elements with Zone_Bauteillage = 1 and Opak = 1 count. VB's And evaluates
                ' both sides, unlike AndAlso.
                If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                    ' A month adds something only when absorbed radiation (absorption × intensity)
                    ' is strictly greater than the threshold. The radiation bracket in the added
                    ' term is therefore always positive, and at equality or below nothing is
                    ' added. The same guard-then-add pattern repeats for each of the twelve
                    ' months. An edit to the formula must be made in all twelve places of this
                    ' loop and of the three other loops.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Worked example with RSE 0.04, UWert 0.3, net area 10, absorption 0.5,
                        ' intensity 100, Formfaktor 0.5 and Bilanzanteil 1. The bracket is 50 -
                        ' 22.5 = 27.5. Then 0.04 × 0.3 × 10 × 27.5 = 3.3, and 3.3 × 0.024 × 31
                        ' days = 2.4552 added to January.
                        Q_Source.Januar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    End If
                    ' With Formfaktor 1 the threshold is 45. An element with absorption 0.6 passes
                    ' at a February intensity of 80 (48 > 45, bracket 3) but adds nothing at 70
                    ' (42).
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' With the January example inputs and a Konstante.Anzahl_Tage.Februar of
                        ' 28, the term is 3.3 × 0.024 × 28 = 2.2176. It is smaller than January's
                        ' 2.4552 only because of the fewer days.
                        Q_Source.Februar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    End If
                    ' Each month is tested on its own, so an element can add in March while adding
                    ' nothing in February. An excess in one month is never carried into another.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' If Konstante.Anzahl_Tage.Maerz is 31, the example inputs give the same
                        ' 2.4552 as January, since only the intensity and the day count differ
                        ' between months.
                        Q_Source.Maerz += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    End If
                    ' With a Strahlungsabsorptionsgrad of 0 the left side is 0, so the element
                    ' adds nothing in April unless Formfaktor is negative. A negative Formfaktor
                    ' puts the threshold below 0, and then the guard passes.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' If Konstante.Anzahl_Tage.April is 30, the day factor is 0.024 × 30 =
                        ' 0.72, and the example's 3.3 becomes 2.376 for April.
                        Q_Source.April += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    End If
                    ' Radiation just above the threshold gives a small term. Absorption 0.5,
                    ' intensity 46 and Formfaktor 0.5 give 23 against 22.5, a bracket of only 0.5
                    ' instead of the example's 27.5.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' The net area enters as a plain factor: Flaeche 12 with Abzugsflaeche 2
                        ' gives the example's 10. Equal values make the term 0 even when the guard
                        ' passes, and an Abzugsflaeche larger than Flaeche makes the added term
                        ' negative.
                        Q_Source.Mai += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    End If
                    ' The threshold does not depend on the month, only the intensity does. For a
                    ' given element, the same 45 × Formfaktor bar therefore applies to all twelve
                    ' guards.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' RSE and UWert are plain factors too, so doubling UWert to 0.6 doubles
                        ' the example's June term. An RSE or UWert of 0 adds nothing even though
                        ' the guard passed.
                        Q_Source.Juni += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    End If
                    ' A higher summer intensity widens the bracket. With the example element at an
                    ' intensity of 200, the bracket is 100 - 22.5 = 77.5, about 2.8 times
                    ' January's 27.5.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Terms from several qualifying elements accumulate in the same month
                        ' field. Two elements like the example, each giving 3.3 × 0.024 × 31 =
                        ' 2.4552 for a 31-day July, leave 4.9104 there.
                        Q_Source.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    End If
                    ' A Formfaktor of 0 makes the threshold 0, so any positive absorbed radiation
                    ' passes and the full absorption × intensity product becomes the bracket.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.August += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    End If
                    ' Raising Formfaktor raises the bar in proportion: with Formfaktor 1 and
                    ' absorption 0.5, the September intensity must exceed 90 before anything is
                    ' added.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    End If
                    ' The guard compares the same two expressions that the term subtracts, so the
                    ' bracket in the next line is exactly the left side minus the right side of
                    ' this comparison.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' The October guard and term read the Oktober fields of both
                        ' Strahlungsintensitaet and Konstante.Anzahl_Tage. Pairing one month's
                        ' intensity with another month's day count would move energy between
                        ' months without raising any error.
                        Q_Source.Oktober += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    End If
                    ' With absorption 1 and Formfaktor 0.5, any November intensity above 22.5
                    ' passes, because the absorbed radiation then equals the intensity itself.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' For a November day count of 30 and the example inputs, the term is 3.3 ×
                        ' 0.72 = 2.376, the same as April.
                        Q_Source.November += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    End If
                    ' With a negative Formfaktor such as -0.5, the threshold is -22.5. The guard
                    ' then passes even at an intensity of 0, and the bracket is 0 - (-22.5) =
                    ' 22.5.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' December is the last month checked for this element, and the loop then
                        ' moves to the next index. Elements that failed the Zone_Bauteillage and
                        ' Opak filter skip all twelve checks.
                        Q_Source.Dezember += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End If

                End If

            Next

            ' The bounds are inclusive, so DLL_Bauteil_Fenster must hold an entry at index
            ' Anzahl_Bauteil_Fenster.
            For i = 0 To Anzahl_Bauteil_Fenster

                ' Only windows with Zone_Bauteillage = 1 count. The Opak flag is not checked for
                ' windows.
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then

                    ' Only Nutzungsart 5 contributes. Values 0 to 4 add only zeros, and any other
                    ' value matches no Case, so that window is skipped without effect.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                        ' Everything from here to the next Case runs only for Nutzungsart 5, so a
                        ' window of any other kind never reaches the radiation guards below.
                        Case Is = 5

                            ' A window's guard uses its own Strahlungsabsorptionsgrad and
                            ' Formfaktor, so a window and an opaque element under the same
                            ' intensity can fall on different sides of the threshold.
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Windows use the full Flaeche with no Abzugsflaeche deducted, and
                                ' UWert_Gesamt in place of UWert. The threshold, the guard and the
                                ' day factor are the same as for opaque elements.
                                Q_Source.Januar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            End If
                            ' The window guards have the same form as the opaque ones, so the
                            ' threshold examples given for opaque elements apply unchanged to
                            ' windows with equal absorption and Formfaktor.
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' In the window example, RSE 0.04, UWert_Gesamt 1.3, Flaeche 2 and
                                ' a bracket of 27.5 give 2.86. With a February day count of 28,
                                ' that is 2.86 × 0.672 = 1.92192.
                                Q_Source.Februar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Because no Abzugsflaeche is subtracted, the whole window Flaeche
                                ' counts. A Flaeche of 0 adds nothing in March however strong the
                                ' radiation.
                                Q_Source.Maerz += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' With a 30-day April, the window example gives 2.86 × 0.72 =
                                ' 2.0592.
                                Q_Source.April += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Mai += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Juni += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' For a 31-day July, the window example gives 2.86 × 0.744 =
                                ' 2.12784. Windows and opaque elements add into the same
                                ' Q_Source.Juli field, so the month holds their combined total.
                                Q_Source.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.August += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Oktober += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.November += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' After December the window loop moves to the next index. Windows
                                ' with a Zone_Bauteillage other than 1 skip the Select entirely.
                                Q_Source.Dezember += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                            End If

                        Case 0 To 4

                            ' These additions of zero leave every month unchanged.
                            Q_Source.Januar += 0
                            Q_Source.Februar += 0
                            Q_Source.Maerz += 0
                            Q_Source.April += 0
                            Q_Source.Mai += 0
                            Q_Source.Juni += 0
                            Q_Source.Juli += 0
                            Q_Source.August += 0
                            Q_Source.September += 0
                            Q_Source.Oktober += 0
                            Q_Source.November += 0
                            Q_Source.Dezember += 0
                            ' The Jahr value is replaced by the monthly sum after the loops, so
                            ' this line has no effect on the result.
                            Q_Source.Jahr += 0

                    End Select

                End If

            Next

        ElseIf DLL_Referenzgebaeude = True Then

            ' The reference branch mirrors the actual-building branch but reads
            ' Strahlungsintensitaet_Referenz and UWert_Referenz. Absorption, Formfaktor, RSE,
            ' Flaeche and Abzugsflaeche come from the same element fields as for the actual
            ' building.
            For i = 0 To Anzahl_Bauteil

                ' The filter is the same as for the actual building: Zone_Bauteillage = 1 and Opak
                ' = 1.
                If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                    ' The guard uses the reference intensity, so an element can contribute in a
                    ' month for one building variant and not for the other.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' The net area Flaeche - Abzugsflaeche is used as in the actual-building
                        ' branch. With the same inputs as the January example but reference
                        ' values, the result scales directly with UWert_Referenz.
                        Q_Source.Januar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    End If
                    ' The reference guard reads Strahlungsintensitaet_Referenz.Februar with the
                    ' same absorption and Formfaktor. A lower reference intensity can therefore
                    ' turn a contributing month into one that adds nothing.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' In the reference example, the January inputs with UWert_Referenz 0.24
                        ' and a bracket of 27.5 give 0.04 × 0.24 × 10 × 27.5 = 2.64. A 28-day
                        ' February then gives 2.64 × 0.672 = 1.77408.
                        Q_Source.Februar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.Maerz += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' With a 30-day April, the reference example gives 2.64 × 0.72 = 1.9008.
                        Q_Source.April += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.Mai += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.Juni += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' In a 31-day July, the reference example gives 2.64 × 0.744 = 1.96416.
                        Q_Source.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.August += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.Oktober += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    End If
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.November += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    End If
                    ' A month adds only when its own guard passes. The reference result can
                    ' therefore have months of zero where the actual-building result has values,
                    ' and its Jahr differs to match.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        Q_Source.Dezember += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End If

                End If

            Next

            ' The bounds are inclusive here as well, so the window array must reach index
            ' Anzahl_Bauteil_Fenster.
            For i = 0 To Anzahl_Bauteil_Fenster

                ' Windows are filtered only by Zone_Bauteillage here too. Anzahl_Bauteil_Fenster
                ' bounds this loop in both branches, so the same windows are examined for both
                ' variants.
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then

                    ' The same case rules as for the actual building apply: only Nutzungsart 5
                    ' adds, and every other value adds nothing.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                        Case Is = 5

                            ' The reference window guard reads Strahlungsintensitaet_Referenz,
                            ' while Strahlungsabsorptionsgrad and Formfaktor are the same window
                            ' fields as in the actual branch.
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Reference windows use UWert_Referenz where the actual-building
                                ' windows use UWert_Gesamt. The area is again the full Flaeche.
                                Q_Source.Januar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' In the reference window example, RSE 0.04, UWert_Referenz 1.1,
                                ' Flaeche 2 and a bracket of 27.5 give 2.42. With a 28-day
                                ' February, that is 2.42 × 0.672 = 1.62624.
                                Q_Source.Februar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Maerz += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.April += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Mai += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Juni += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' For a 31-day July, the reference window example gives 2.42 ×
                                ' 0.744 = 1.80048, added to whatever the opaque reference loop
                                ' already put into Juli.
                                Q_Source.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.August += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Oktober += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.November += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            End If
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Q_Source.Dezember += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                            End If

                        Case 0 To 4

                            ' These additions of zero leave every month unchanged.
                            Q_Source.Januar += 0
                            Q_Source.Februar += 0
                            Q_Source.Maerz += 0
                            Q_Source.April += 0
                            Q_Source.Mai += 0
                            Q_Source.Juni += 0
                            Q_Source.Juli += 0
                            Q_Source.August += 0
                            Q_Source.September += 0
                            Q_Source.Oktober += 0
                            Q_Source.November += 0
                            Q_Source.Dezember += 0
                            ' As in the actual-building branch, Jahr is overwritten by the monthly
                            ' sum at the end.
                            Q_Source.Jahr += 0

                    End Select

                End If

            Next

        End If

        ' If the January opaque example were the only contribution in the whole run, Jahr would be
        ' 2.4552 plus whatever Nullnummer(0) left in the twelve month fields.
        With Q_Source

            ' Jahr is recomputed here from the twelve months and replaces anything previously
            ' accumulated into it. The returned Jahr therefore always equals the sum of the
            ' returned months.
            .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember

        End With

        ' The returned months hold only the positive per-month contributions added above. Jahr
        ' holds their sum.
        Return Q_Source

    End Function

End Class
