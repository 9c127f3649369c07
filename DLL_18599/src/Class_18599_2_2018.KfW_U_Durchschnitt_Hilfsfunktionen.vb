' Supplies fixed lookup tables of Single limit values and a set of month-by-month arithmetic
' helpers for the VarErgebnisse and VarErgebnisseBoolean records used elsewhere in the partial
' class. Each of the three *_zul functions picks its value through three nested Select Case
' levels: first DLL_Gesetz, then DLL_Zone.Raum_Solltemperatur, then the Stufe argument. Both of
' those class values must therefore be set before any of these functions is called, and any
' combination the tables do not list yields 0. The helpers in the Addition and Sonstige regions
' keep no state and never write to their arguments; each builds its result in a local record.
' Nullnummer, Min_Wert and Jahressumme derive the yearly figure from the twelve months, while the
' Addition overloads sum the inputs' Jahr fields directly.
Option Strict Off
Option Explicit On

Imports System.Math

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Numbering starts at 1, so a VarNutzung variable left at its default of 0 matches neither
    ''' named member. Any code that compares against Nutz or WE has to assign the value explicitly
    ''' first.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        WE = 2
    End Enum

    ' Funktionen	
    ' **********************************************************************************

#Region "KfW"

    ''' <summary>
    ''' Returns the limit from the opaque table. Stufe must be exactly 100, 85, 70, 55 or 40; any
    ''' other value, for example 75 or 0, leaves the function result at its Single default of 0. The
    ''' same 0 comes back for DLL_Gesetz 5 or 6, for an unlisted DLL_Gesetz, and for a
    ''' Raum_Solltemperatur outside 0 to 2, so the result alone does not tell an unsupported input
    ''' from an explicit zero.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_KfW_Opake_zul(ByVal Stufe As Integer) As Single
        ' The Catch block is empty. If evaluating DLL_Gesetz or DLL_Zone.Raum_Solltemperatur
        ' throws, the exception is swallowed and the caller gets whatever was assigned to the
        ' function name so far, which is 0 because no assignment comes before the lookups.
        Try
            ' DLL_Gesetz is read from class state, not from the arguments, so the same Stufe can
            ' give different results depending on what was set before the call. Branch 8 and
            ' branch 10, 12, 14 hold identical numbers, so among the listed values only 5 and 6
            ' change the outcome.
            Select Case DLL_Gesetz
                Case 8
                    ' Only 0, 1 and 2 are matched. Cases 0 and 2 carry the same numbers, and case
                    ' 1 carries the higher set, for example 0.40 instead of 0.34 at Stufe 100.
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0
                            ' Matching is by exact equality, so a nearby input such as 84 or 101
                            ' does not snap to the closest level; it falls through and the result
                            ' stays 0.
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34F
                                ' In every table of this file, the Stufe 85 entry is 0.85 times
                                ' the Stufe 100 entry: 0.34 × 0.85 = 0.289 here, and 0.40 × 0.85 =
                                ' 0.34 in case 1. The lower levels do not follow that ratio (0.34
                                ' × 0.70 would be 0.238, but the table has 0.26), so each entry
                                ' has to be edited on its own.
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18F
                            End Select
                        ' Case 1 is the only temperature branch with its own numbers. Changing a
                        ' limit here leaves the matching Case 1 block under Case 10, 12, 14
                        ' unchanged, because the two trees are written out separately.
                        Case 1
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.4F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.32F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.28F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.24F
                            End Select
                        ' Case 2 repeats the Case 0 values exactly; a change to Case 0 does not
                        ' carry over here on its own.
                        Case 2
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18F
                            End Select
                    End Select
                ' This branch repeats the Case 8 tree line for line. A limit edited in only one of
                ' the two trees makes the results for DLL_Gesetz 8 and for 10, 12, 14 diverge.
                Case 10, 12, 14
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18F
                            End Select
                        Case 1
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.4F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.32F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.28F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.24F
                            End Select
                        Case 2
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18F
                            End Select
                    End Select
                ' Cases 5 and 6 assign 0 explicitly. The Integer literal widens to Single, and the
                ' caller sees the same value as the fall-through default.
                Case 5
                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0
                Case 6
                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Uses the same three-level lookup, exact Stufe matching and fall-through to 0 as the opaque
    ''' function, but reads a second table. Values run from 1.8 at Stufe 100 down to 1.0 at Stufe 40
    ''' for temperature cases 0 and 2, and from 2.2 down to 1.3 for case 1.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_KfW_Transparent_zul(ByVal Stufe As Integer) As Single
        Try
            Select Case DLL_Gesetz
                Case 8
                    ' Temperature cases 0 and 2 again share one set of numbers, and case 1 is
                    ' higher at every level; for example, Stufe 70 gives 1.4 for cases 0 and 2
                    ' against 1.7 for case 1.
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8F
                                Case 85
                                    ' 1.53 = 1.8 × 0.85, and 1.87 in case 1 = 2.2 × 0.85. This
                                    ' matches the Stufe 85 rule of the other two tables.
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.0F
                            End Select
                        Case 1
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 2.2F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.87F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.7F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.5F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.3F
                            End Select
                        Case 2
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.0F
                            End Select
                    End Select
                ' This is a second copy of the Case 8 tree above; both copies have to be changed
                ' together to keep the DLL_Gesetz values in step.
                Case 10, 12, 14
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.0F
                            End Select
                        Case 1
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 2.2F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.87F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.7F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.5F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.3F
                            End Select
                        Case 2
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.0F
                            End Select
                    End Select
                ' Cases 5 and 6 return 0, just as an unlisted DLL_Gesetz does through the
                ' swallowed fall-through.
                Case 5
                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 0
                Case 6
                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 0
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The third table uses the same lookup and the same fall-through to 0. For temperature cases 0
    ''' and 2, values run from 3.0 at Stufe 100 down to 1.6 at Stufe 40; for case 1 they run from
    ''' 3.6 down to 2.0.
    ''' </summary>
    Public Function Berechnung_U_Durchschnitt_KfW_Lichtband_zul(ByVal Stufe As Integer) As Single
        Try
            Select Case DLL_Gesetz
                Case 8
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.0F
                                Case 85
                                    ' 2.55 = 3.0 × 0.85, and 3.06 in case 1 = 3.6 × 0.85.
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.0F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6F
                            End Select
                        Case 1
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.6F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.06F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.8F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.5F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.0F
                            End Select
                        Case 2
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.0F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.0F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6F
                            End Select
                    End Select
                ' This is a duplicate of the Case 8 tree; the Lichtband numbers exist twice and
                ' must be edited in both places.
                Case 10, 12, 14
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.0F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.0F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6F
                            End Select
                        Case 1
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.6F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.06F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.8F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.5F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.0F
                            End Select
                        Case 2
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.0F
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55F
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4F
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.0F
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6F
                            End Select
                    End Select
                ' Cases 5 and 6 yield 0, so callers comparing against this limit receive 0 for
                ' them.
                Case 5
                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 0
                Case 6
                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 0
            End Select
        Catch ex As Exception
        End Try
    End Function

#End Region ' KfW


#Region "Addition"

    ''' <summary>
    ''' Adds two records field by field for the twelve months. Jahr is summed from the inputs' own
    ''' Jahr fields rather than recomputed, so the result's Jahr equals the sum of its months only
    ''' if each input's Jahr did. Example: Januar 2.5 and 1.5 give 4.0, and Jahr 30 and 12 give 42.
    ''' Value is not written here and keeps its default.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August
        Ergebnis.September = Wert_1.September + Wert_2.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr
        Return Ergebnis
    End Function

    ''' <summary>
    ''' This is the three-argument form of the same field-wise sum. The overloads together cover two
    ''' to six records, so adding more records takes nesting, for example Addition(Addition(a, b, c,
    ''' d, e, f), g).
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April + Wert_3.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August + Wert_3.August
        Ergebnis.September = Wert_1.September + Wert_2.September + Wert_3.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November + Wert_3.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Takes four inputs under the same rules: months and Jahr are summed independently of each
    ''' other, and Value is left at its default.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
        Ergebnis.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Takes five inputs. A caller with fewer records at hand can pass Nullnummer(0) for the rest,
    ''' because a record whose months and Jahr are all 0 leaves every sum unchanged.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse, ByVal Wert_5 As VarErgebnisse) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
        Ergebnis.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Takes six inputs, the most that any single overload accepts. As with the other overloads,
    ''' Jahr is the sum of the six Jahr fields, not a sum of the resulting months.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse, ByVal Wert_5 As VarErgebnisse, ByVal Wert_6 As VarErgebnisse) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar + Wert_6.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar + Wert_6.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz + Wert_6.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April + Wert_6.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai + Wert_6.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni + Wert_6.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli + Wert_6.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August + Wert_6.August
        Ergebnis.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September + Wert_6.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober + Wert_6.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November + Wert_6.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember + Wert_6.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr + Wert_6.Jahr
        Return Ergebnis
    End Function

#End Region ' Addition


#Region "Sonstige"

    ''' <summary>
    ''' Fills every month with Wert, sets Jahr to the sum of those twelve months, and stores Wert
    ''' itself in Value. Example: Wert 2.5 gives 2.5 in each month and Jahr 30. Wert 0 gives an
    ''' all-zero record, usable as a starting value or as a neutral term for Addition.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Wert
        Ergebnis.Februar = Wert
        Ergebnis.Maerz = Wert
        Ergebnis.April = Wert
        Ergebnis.Mai = Wert
        Ergebnis.Juni = Wert
        Ergebnis.Juli = Wert
        Ergebnis.August = Wert
        Ergebnis.September = Wert
        Ergebnis.Oktober = Wert
        Ergebnis.November = Wert
        Ergebnis.Dezember = Wert
        ' Jahr is added up from the fields just written rather than computed as 12 × Wert. It is
        ' summed in the same order Jahressumme uses, so both report the same total for this
        ' record.
        Ergebnis.Jahr = Ergebnis.Januar + Ergebnis.Februar + Ergebnis.Maerz + Ergebnis.April + Ergebnis.Mai + Ergebnis.Juni + Ergebnis.Juli + Ergebnis.August + Ergebnis.September + Ergebnis.Oktober + Ergebnis.November + Ergebnis.Dezember
        ' This is the only method in this file that sets Value. Records coming from Addition or
        ' Min_Wert keep Value at its default.
        Ergebnis.Value = Wert
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Sets each of the twelve monthly flags to Wert. No yearly field is written, so any further
    ''' members of VarErgebnisseBoolean keep their defaults.
    ''' </summary>
    Public Function NullBoolean(ByVal Wert As Boolean) As VarErgebnisseBoolean
        Dim Ergebnis As VarErgebnisseBoolean
        Ergebnis.Januar = Wert
        Ergebnis.Februar = Wert
        Ergebnis.Maerz = Wert
        Ergebnis.April = Wert
        Ergebnis.Mai = Wert
        Ergebnis.Juni = Wert
        Ergebnis.Juli = Wert
        Ergebnis.August = Wert
        Ergebnis.September = Wert
        Ergebnis.Oktober = Wert
        Ergebnis.November = Wert
        Ergebnis.Dezember = Wert
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Recomputes the yearly total from the twelve month fields and ignores the stored Jahr. On a
    ''' record produced by Addition, it can therefore differ from Jahr whenever an input's Jahr was
    ''' not its month sum. Example: all twelve months at 1 give 12.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Returns the plain mean of the twelve months, equal to Jahressumme(Wert) / 12. Each month
    ''' counts equally regardless of its length, and Jahr is not read. Example: all months at 3 give
    ''' 3; Januar 12 with the rest 0 gives 1.
    ''' </summary>
    Public Function Durchschnitt(ByVal Wert As VarErgebnisse) As Single
        Return (Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember) / 12.0F
    End Function

    ''' <summary>
    ''' Takes the smaller value month by month through Math.Min, which is callable unqualified
    ''' because of Imports System.Math. Jahr is then the sum of those minima, not the smaller of the
    ''' two Jahr totals. Example: Wert1 with Januar 5 and Februar 1, and Wert2 with Januar 2 and
    ''' Februar 4 (other months 0), give minima 2 and 1 and a Jahr of 3, although each input totals
    ''' 6. Value is not set.
    ''' </summary>
    Public Function Min_Wert(ByVal Wert1 As VarErgebnisse, ByVal Wert2 As VarErgebnisse) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        Ergebnis.Januar = Min(Wert1.Januar, Wert2.Januar)
        Ergebnis.Februar = Min(Wert1.Februar, Wert2.Februar)
        Ergebnis.Maerz = Min(Wert1.Maerz, Wert2.Maerz)
        Ergebnis.April = Min(Wert1.April, Wert2.April)
        Ergebnis.Mai = Min(Wert1.Mai, Wert2.Mai)
        Ergebnis.Juni = Min(Wert1.Juni, Wert2.Juni)
        Ergebnis.Juli = Min(Wert1.Juli, Wert2.Juli)
        Ergebnis.August = Min(Wert1.August, Wert2.August)
        Ergebnis.September = Min(Wert1.September, Wert2.September)
        Ergebnis.Oktober = Min(Wert1.Oktober, Wert2.Oktober)
        Ergebnis.November = Min(Wert1.November, Wert2.November)
        Ergebnis.Dezember = Min(Wert1.Dezember, Wert2.Dezember)
        Ergebnis.Jahr = Ergebnis.Januar + Ergebnis.Februar + Ergebnis.Maerz + Ergebnis.April + Ergebnis.Mai + Ergebnis.Juni + Ergebnis.Juli + Ergebnis.August + Ergebnis.September + Ergebnis.Oktober + Ergebnis.November + Ergebnis.Dezember
        Return Ergebnis
    End Function

#End Region ' Sonstige

End Class
