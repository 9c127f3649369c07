' Supplies, for the current zone, the permitted average U-values in W/m²K for opaque facades,
' transparent parts and skylight bands at a given funding level. It also holds month-by-month
' helpers for the result type VarErgebnisse. The three lookup functions read the shared instance
' state Me.DLL_Gesetz and Me.DLL_Zone.Raum_Solltemperatur, then pick a constant through nested
' Select Case blocks on law version, room type code and the level argument. The helpers use only
' their arguments: the Addition overloads add two to six results month by month, Nullnummer and
' NullBoolean fill every month with one value, and Jahressumme, Durchschnitt and Min_Wert reduce
' or compare monthly values. Addition, Nullnummer and Min_Wert each build a fresh VarErgebnisse
' and only read their inputs, so no call order between these helpers is needed.
Option Explicit On

Imports DLL_18599.My.Resources
Imports System.Math
Imports System.Runtime.CompilerServices
Imports DLL_Structure
Imports System.Linq


Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' 18600
    ''' Gibt den durchsschnittlichen U-Wert der opaken Fassaden [W/m²K] für die Einhaltung der geforderten Fördermittelvorgabe
    ''' </summary>
    ''' <param name="Stufe"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Berechnung_U_Durchschnitt_KfW_Opake_zul(Stufe As Integer) As Single

        ' Any exception inside the lookup is caught and discarded, for example when DLL_Zone is
        ' Nothing and reading Raum_Solltemperatur fails. The caller then gets the function's
        ' default return value 0 instead of an error, so a 0 result can mean a failed lookup as
        ' well as a deliberate 0.
        Try
            ' The result is chosen in three levels: law version, then the zone's room type code,
            ' then the level. Any combination that matches no Case leaves the return value at 0.
            ' For example, Stufe 50 or a Raum_Solltemperatur of 3 both give 0, and the caller
            ' cannot tell that apart from the explicit 0 set for the older law versions.
            Select Case Me.DLL_Gesetz
                Case DLL_Structure.Class_Structure.VarGesetzArt.GEG2023
                    ' Raum_Solltemperatur is used here as a room type code, not as a temperature;
                    ' only the codes 0, 1 and 2 have tables.
                    Select Case Me.DLL_Zone.Raum_Solltemperatur
                        Case 0 'Büro ClassW.Begriff_Raum_Büro_Raum
                            ' Stufe must be exactly 100, 85, 70, 55 or 40, and lower levels give
                            ' smaller, stricter limits. The level 85 value is 0.85 times the level
                            ' 100 value (0.34 × 0.85 = 0.289). The lower levels do not follow that
                            ' factor: 0.34 × 0.70 would be 0.238, but the table has 0.26.
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18
                            End Select
                        ' Production halls get looser opaque limits than offices at every level,
                        ' e.g. 0.4 against 0.34 at level 100 and 0.24 against 0.18 at level 40.
                        Case 1 'Produktionshalle ClassW.Begriff_Raum_Produktionshalle
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.4
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.32
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.28
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.24
                            End Select
                        ' Temporary work rooms repeat the office table value for value, so if the
                        ' two are meant to stay equal, a change to one table has to be made in the
                        ' other as well.
                        Case 2 'temporäre Arbeitsräume ClassW.Begriff_Raum_Temppraum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18
                            End Select
                    End Select
                ' The EnEV2007, EnEV2009 and EnEV2014 branch repeats the GEG2023 tables unchanged.
                ' Editing a limit in one branch does not affect the other, so both blocks need the
                ' same edit when their values should stay in step.
                Case DLL_Structure.Class_Structure.VarGesetzArt.EnEV2007, DLL_Structure.Class_Structure.VarGesetzArt.EnEV2009, DLL_Structure.Class_Structure.VarGesetzArt.EnEV2014
                    Select Case Me.DLL_Zone.Raum_Solltemperatur
                        Case 0 'Büro ClassW.Begriff_Raum_Büro_Raum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18
                            End Select
                        Case 1 'Produktionshalle ClassW.Begriff_Raum_Produktionshalle
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.4
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.32
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.28
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.24
                            End Select
                        Case 2 'temporäre Arbeitsräume ClassW.Begriff_Raum_Temppraum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.289
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.18
                            End Select
                    End Select
                ' For EnEV2004 and WSVO1995 the limit is set to 0 explicitly, whatever the zone
                ' type or level. Any other law value falls through all Cases and also ends at 0
                ' through the default return value.
                Case DLL_Structure.Class_Structure.VarGesetzArt.EnEV2004
                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0
                Case DLL_Structure.Class_Structure.VarGesetzArt.WSVO1995
                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0
            End Select
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' 18600
    ''' Gibt den durchsschnittlichen U-Wert der transparenten Bauteile [W/m²K] für die Einhaltung der geforderten Fördermittelvorgabe
    ''' </summary>
    ''' <param name="Stufe"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Berechnung_U_Durchschnitt_KfW_Transparent_zul(Stufe As Integer) As Single
        ' As in the opaque lookup, an exception is swallowed and the function returns 0.
        Try

            ' Uses the same three-level selection as the opaque lookup, filled with
            ' transparent-part limits. An unmatched law, room code or level returns 0.
            Select Case Me.DLL_Gesetz
                Case DLL_Structure.Class_Structure.VarGesetzArt.GEG2023
                    Select Case Me.DLL_Zone.Raum_Solltemperatur
                        Case 0 'Büro ClassW.Begriff_Raum_Büro_Raum
                            Select Case Stufe
                                Case 100
                                    ' At level 100 the office limit is 1.8. The level 85 value is
                                    ' 0.85 × 1.8 = 1.53, and the remaining levels are fixed
                                    ' constants that step down to 1 at level 40.
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1
                            End Select
                        ' Production halls allow higher transparent U-values than offices at every
                        ' level, from 2.2 at level 100 down to 1.3 at level 40. Level 85 again
                        ' follows the factor: 2.2 × 0.85 = 1.87.
                        Case 1 'Produktionshalle ClassW.Begriff_Raum_Produktionshalle
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 2.2
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.87
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.7
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.5
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.3
                            End Select
                        ' Temporary work rooms share the office values exactly.
                        Case 2 'temporäre Arbeitsräume ClassW.Begriff_Raum_Temppraum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1
                            End Select
                    End Select
                ' Duplicates the GEG2023 transparent tables for the three EnEV versions; keep both
                ' blocks consistent when changing values.
                Case DLL_Structure.Class_Structure.VarGesetzArt.EnEV2007, DLL_Structure.Class_Structure.VarGesetzArt.EnEV2009, DLL_Structure.Class_Structure.VarGesetzArt.EnEV2014
                    Select Case Me.DLL_Zone.Raum_Solltemperatur
                        Case 0 'Büro ClassW.Begriff_Raum_Büro_Raum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1
                            End Select
                        Case 1 'Produktionshalle ClassW.Begriff_Raum_Produktionshalle
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 2.2
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.87
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.7
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.5
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.3
                            End Select
                        Case 2 'temporäre Arbeitsräume ClassW.Begriff_Raum_Temppraum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.53
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1
                            End Select
                    End Select
                ' The older law versions get 0 here too, independent of zone and level.
                Case DLL_Structure.Class_Structure.VarGesetzArt.EnEV2004
                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 0
                Case DLL_Structure.Class_Structure.VarGesetzArt.WSVO1995
                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 0
            End Select

        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' 18600
    ''' Gibt den durchsschnittlichen U-Wert der Lichtbänder [W/m²K] für die Einhaltung der geforderten Fördermittelvorgabe
    ''' </summary>
    ''' <param name="Stufe"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Berechnung_U_Durchschnitt_KfW_Lichtband_zul(Stufe As Integer) As Single
        ' Skylight band limits use the same structure and error handling as the two lookups above,
        ' so an exception also ends in a return value of 0.
        Try
            Select Case Me.DLL_Gesetz
                Case DLL_Structure.Class_Structure.VarGesetzArt.GEG2023
                    Select Case Me.DLL_Zone.Raum_Solltemperatur
                        Case 0 'Büro ClassW.Begriff_Raum_Büro_Raum
                            Select Case Stufe
                                Case 100
                                    ' Office and temporary work room limits are 3, 2.55, 2.4, 2
                                    ' and 1.6 for levels 100 down to 40; 2.55 is 0.85 × 3.
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6
                            End Select
                        Case 1 'Produktionshalle ClassW.Begriff_Raum_Produktionshalle
                            Select Case Stufe
                                Case 100
                                    ' Production hall skylight bands start at 3.6 for level 100,
                                    ' and the level 85 value 3.06 is 0.85 × 3.6.
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.6
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.06
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.8
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.5
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2
                            End Select
                        Case 2 'temporäre Arbeitsräume ClassW.Begriff_Raum_Temppraum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6
                            End Select
                    End Select
                ' Repeats the same skylight tables for EnEV2007, EnEV2009 and EnEV2014; a value
                ' changed in the GEG2023 block is not picked up here.
                Case DLL_Structure.Class_Structure.VarGesetzArt.EnEV2007, DLL_Structure.Class_Structure.VarGesetzArt.EnEV2009, DLL_Structure.Class_Structure.VarGesetzArt.EnEV2014
                    Select Case Me.DLL_Zone.Raum_Solltemperatur
                        Case 0 'Büro ClassW.Begriff_Raum_Büro_Raum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6
                            End Select
                        Case 1 'Produktionshalle ClassW.Begriff_Raum_Produktionshalle
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.6
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3.06
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.8
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.5
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2
                            End Select
                        Case 2 'temporäre Arbeitsräume ClassW.Begriff_Raum_Temppraum
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 3
                                Case 85
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.55
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 2
                                Case 40
                                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 1.6
                            End Select
                    End Select
                ' Returns 0 for EnEV2004 and WSVO1995 at any zone or level.
                Case DLL_Structure.Class_Structure.VarGesetzArt.EnEV2004
                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 0
                Case DLL_Structure.Class_Structure.VarGesetzArt.WSVO1995
                    Berechnung_U_Durchschnitt_KfW_Lichtband_zul = 0
            End Select

        Catch ex As Exception

        End Try


    End Function

#Region "Bibliothek"

    ''' <summary>
    ''' Funktion um zwei Ergebnis Klassen zu addieren. Die Berechnung wird nach jedem Monat gemacht.
    ''' </summary>
    ''' <param name="Wert_1">Parameter in Klasse Ergebnisse</param>
    ''' <param name="Wert_2">Parameter in Klasse Ergebnisse</param>
    ''' <returns>Summe in Klasse Ergebnisse</returns>
    ''' <remarks>
    ''' </remarks>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' A new result object is created, so neither input is altered. Only the twelve months and
        ' Jahr are written; any other member of the result keeps whatever the constructor gives
        ' it.
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse

        ' Each month is added independently, e.g. Januar 10 plus Januar 4.5 gives 14.5, and
        ' nothing carries over between months.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Addition.April = Wert_1.April + Wert_2.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli
        Addition.August = Wert_1.August + Wert_2.August
        Addition.September = Wert_1.September + Wert_2.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Addition.November = Wert_1.November + Wert_2.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember

        ' Jahr is the sum of the inputs' Jahr fields and is not recomputed from the twelve summed
        ' months. The result's Jahr therefore matches its months only if each input's Jahr matches
        ' its own months.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr

    End Function
    ''' <summary>
    ''' Funktion um drei Ergebnis Klassen zu addieren. Die Berechnung wird nach jedem Monat gemacht.
    ''' </summary>
    ''' <param name="Wert_1">Ergebnisse</param>
    ''' <param name="Wert_2">Ergebnisse</param>
    ''' <param name="Wert_3">Ergebnisse</param>
    ''' <returns>Addierte Summe in Ergebnisse</returns>
    ''' <remarks>
    ''' </remarks>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Three-operand version of the month-by-month sum; like the two-operand overload, it
        ' builds a new result.
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse

        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember

        ' As in the two-operand overload, Jahr adds the given yearly values, e.g. 100 + 50 + 25 =
        ' 175, regardless of the monthly fields.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr

    End Function
    ''' <summary>
    ''' Funktion um vier Ergebnis Klassen zu addieren. Die Berechnung wird nach jedem Monat gemacht.
    ''' </summary>
    ''' <param name="Wert_1">Ergebnisse</param>
    ''' <param name="Wert_2">Ergebnisse</param>
    ''' <param name="Wert_3">Ergebnisse</param>
    ''' <param name="Wert_4">Ergebnisse</param>
    ''' <returns>Addierte Summe in Ergebnisse</returns>
    ''' <remarks>
    ''' </remarks>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse,
                      Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Four-operand month-by-month sum with the same rules. The overloads do not call each
        ' other, so a change in how one field is combined has to be repeated in every overload.
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse

        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember

        ' The yearly value is again taken from the inputs' Jahr fields.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr

    End Function
    ''' <summary>
    ''' Funktion um fünf Ergebnis Klassen zu addieren. Die Berechnung wird nach jedem Monat gemacht.
    ''' </summary>
    ''' <param name="Wert_1">Ergebnisse</param>
    ''' <param name="Wert_2">Ergebnisse</param>
    ''' <param name="Wert_3">Ergebnisse</param>
    ''' <param name="Wert_4">Ergebnisse</param>
    ''' <param name="Wert_5">Ergebnisse</param>
    ''' <returns>Addierte Summe in Ergebnisse</returns>
    ''' <remarks>
    ''' </remarks>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse,
                      Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse,
                      Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Five-operand version. VB picks the overload by argument count, so callers pass each
        ' result as a separate argument rather than as an array.
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse

        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember

        ' Jahr is the sum of the five inputs' Jahr fields.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr

    End Function


    ''' <summary>
    ''' Funktion um sechs Ergebnis Klassen zu addieren. Die Berechnung wird nach jedem Monat gemacht.
    ''' </summary>
    ''' <param name="Wert_1">Ergebnisse</param>
    ''' <param name="Wert_2">Ergebnisse</param>
    ''' <param name="Wert_3">Ergebnisse</param>
    ''' <param name="Wert_4">Ergebnisse</param>
    ''' <param name="Wert_5">Ergebnisse</param>
    ''' <param name="Wert_6">Ergebnisse</param>
    ''' <returns>Addierte Summe in Ergebnisse</returns>
    ''' <remarks>
    ''' </remarks>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse,
                      Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse,
                      Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_6 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Six operands is the largest count provided; adding more results means nesting calls,
        ' e.g. Addition(Addition(a, b, c, d, e, f), g).
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse

        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar + Wert_6.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar + Wert_6.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz + Wert_6.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April + Wert_6.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai + Wert_6.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni + Wert_6.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli + Wert_6.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August + Wert_6.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September + Wert_6.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober + Wert_6.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November + Wert_6.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember + Wert_6.Dezember

        ' Jahr is the sum of the six yearly values, not of the new monthly sums.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr + Wert_6.Jahr

    End Function


#End Region

#Region "Kennzeichnung"

    ''' <summary>
    ''' The enum is backed by Long and its members are numbered from 1, so a field left at 0
    ''' corresponds to no member.
    ''' </summary>
    Enum VarNutzung As Long
        ''' <summary>
        ''' Nutzeinheit
        ''' </summary>
        ''' <remarks></remarks>
        Nutz = 1
        ''' <summary>
        ''' Wohneinheit
        ''' </summary>
        ''' <remarks></remarks>
        WE = 2
    End Enum

#End Region

#Region "differenzierte Nullnummer"

    ''' <summary>
    ''' Funktion um eine Ergebnisklassen mit 0 zu füllen. 
    ''' </summary>
    ''' <param name="Wert">
    ''' 0 Vorgabe
    ''' </param>
    ''' <returns>
    ''' Klasse gefüllt mit 0
    ''' </returns>
    ''' <remarks>
    ''' 18599 
    ''' </remarks>
    Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Despite the name, any Wert fills the result, and every month gets that same value.
        ' Nullnummer(0) gives an all-zero result, while Nullnummer(2.5) gives 2.5 in each month.
        Nullnummer = New DLL_Structure.Class_Structure.VarErgebnisse

        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert

        ' Jahr is recomputed from the twelve months just set, so it comes to twelve times Wert,
        ' e.g. 2.5 per month gives 30.
        Nullnummer.Jahr = Nullnummer.Januar + Nullnummer.Februar + Nullnummer.Maerz + Nullnummer.April + Nullnummer.Mai + Nullnummer.Juni + Nullnummer.Juli + Nullnummer.August + Nullnummer.September + Nullnummer.Oktober + Nullnummer.November + Nullnummer.Dezember

        ' Value holds the single per-month value itself, not the yearly total; with Wert 2.5,
        ' Value is 2.5 while Jahr is 30.
        Nullnummer.Value = Wert
    End Function

    ''' <summary>
    ''' Funktion um eine Ergebnisklassen mit 0 zu füllen. 
    ''' </summary>
    ''' <param name="Wert">
    ''' 0 Vorgabe
    ''' </param>
    ''' <returns>
    ''' Klasse gefüllt mit 0
    ''' </returns>
    ''' <remarks>
    ''' 18599 
    ''' </remarks>
    Function NullBoolean(Wert As Boolean) As DLL_Structure.Class_Structure.VarErgebnisseBoolean

        ' Only the twelve monthly flags are written and no yearly member is set, so a caller that
        ' needs a yearly flag has to derive it from the months.
        NullBoolean.Januar = Wert
        NullBoolean.Februar = Wert
        NullBoolean.Maerz = Wert
        NullBoolean.April = Wert
        NullBoolean.Mai = Wert
        NullBoolean.Juni = Wert
        NullBoolean.Juli = Wert
        NullBoolean.August = Wert
        NullBoolean.September = Wert
        NullBoolean.Oktober = Wert
        NullBoolean.November = Wert
        NullBoolean.Dezember = Wert

    End Function


#End Region

#Region "Berechnungsfunktion"

    ''' <summary>
    ''' Aufsummieren des Idealwertes
    ''' </summary>
    ''' <param name="Wert"></param>
    ''' <returns>single</returns>
    Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        ' Adds the twelve monthly values and ignores the stored Jahr field. The result therefore
        ' reflects the months even when Jahr was never updated, e.g. after the months were filled
        ' one by one.
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function
    ''' <summary>
    ''' Funktion um den Durchschnittswert der Varlasse zu berechnen
    ''' </summary>
    ''' <param name="Wert">Variable der Klasse Ergebnisse</param>
    ''' <returns>Single</returns>
    ''' <remarks>
    ''' </remarks>
    Function Durchschnitt(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        ' A plain arithmetic mean over twelve months, not weighted by month length, and the stored
        ' Jahr field is ignored. Twelve months of 3 give 3, and a result whose only nonzero month
        ' is Januar = 12 gives 1.
        Durchschnitt = (Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember) / 12
    End Function

    ''' <summary>
    ''' Funktion um den kleinsten Wert aus jeden Monat zu nehmen, um den minimalen Bedarf zu bestimmen.
    ''' </summary>
    ''' <param name="Wert1">Ergebnisse</param>
    ''' <param name="Wert2">Ergebnisse</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Function Min_Wert(Wert1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Takes the smaller value month by month from two results and writes it into a new object,
        ' leaving both inputs unchanged.
        Min_Wert = New DLL_Structure.Class_Structure.VarErgebnisse

        ' Each month is compared on its own with Math.Min on Single values, so the result can mix
        ' months from both inputs.
        Min_Wert.Januar = Math.Min(Wert1.Januar, Wert2.Januar)
        Min_Wert.Februar = Math.Min(Wert1.Februar, Wert2.Februar)
        Min_Wert.Maerz = Math.Min(Wert1.Maerz, Wert2.Maerz)
        Min_Wert.April = Math.Min(Wert1.April, Wert2.April)
        Min_Wert.Mai = Math.Min(Wert1.Mai, Wert2.Mai)
        Min_Wert.Juni = Math.Min(Wert1.Juni, Wert2.Juni)
        Min_Wert.Juli = Math.Min(Wert1.Juli, Wert2.Juli)
        Min_Wert.August = Math.Min(Wert1.August, Wert2.August)
        Min_Wert.September = Math.Min(Wert1.September, Wert2.September)
        Min_Wert.Oktober = Math.Min(Wert1.Oktober, Wert2.Oktober)
        Min_Wert.November = Math.Min(Wert1.November, Wert2.November)
        Min_Wert.Dezember = Math.Min(Wert1.Dezember, Wert2.Dezember)

        ' Jahr is summed from the chosen minima and can be lower than either input's total.
        ' Comparing Januar 5, Februar 1 with Januar 2, Februar 4 gives minima of 2 and 1, so Jahr
        ' is 3, while both inputs sum to 6.
        Min_Wert.Jahr = Min_Wert.Januar + Min_Wert.Februar + Min_Wert.Maerz + Min_Wert.April + Min_Wert.Mai + Min_Wert.Juni + Min_Wert.Juli + Min_Wert.August + Min_Wert.September + Min_Wert.Oktober + Min_Wert.November + Min_Wert.Dezember
    End Function

#End Region



End Class
