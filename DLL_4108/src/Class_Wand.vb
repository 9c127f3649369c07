' Computes the U-value-times-area figures for the one wall record held in DLL_Bauteil. Berechnung
' clears its result fields and then, for an active and named wall, fills in labels, surface
' resistances, the FX factor, net-area sums with the per-area surcharge DLL_UWB, reference sums
' with a fixed U of 0.28 and surcharge 0.05, and pass or fail texts. For an opaque wall (Opak 1)
' it calls OpakBerechnung twice, once with the actual and once with the reference U value.
' OpakBerechnung interpolates the climate tables in Konstante by tilt and direction into twelve
' monthly values. Nullnummer supplies the constant monthly result used for non-opaque walls, and
' Jahressumme totals twelve months; Konstante, DLL_Bauteil and DLL_UWB must be set before
' Berechnung runs.
Imports DLL_Structure.Class_Structure
Public Class Class_Wand

    ''' <summary>
    ''' Climate tables read only by OpakBerechnung: each direction supplies its own 30, 45, 60 and
    ''' 90 degree monthly values, while Solar_0 is a single table shared by all directions.
    ''' </summary>
    Public Konstante As VarKonstante
    ''' <summary>
    ''' The wall record that Berechnung reads every input from and writes every result back into.
    ''' </summary>
    Public DLL_Bauteil As VarBT
    ''' <summary>
    ''' Per-square-metre surcharge multiplied by the net area in FXUA_UWB and FXUA_UWB_EnEV; the
    ''' reference sums use a fixed 0.05 instead.
    ''' </summary>
    Public DLL_UWB As Single

    Public DLL_Energieeinsparverordnung As Int32 = 7

    Public Sub Clear()

    End Sub

    Public Sub Berechnung()
        ' Only the fields reset here are guaranteed fresh for an inactive or unnamed wall; the
        ' reference sums, the requirement texts and the XML fields are not cleared and keep their
        ' values from the previous call in that case.
        DLL_Bauteil.UA = 0
        DLL_Bauteil.FXUA = 0
        DLL_Bauteil.FX = 0
        DLL_Bauteil.FXUA_UWB = 0
        DLL_Bauteil.Himmelsrichtung_Kurz = ""
        DLL_Bauteil.Himmelsrichtung_Lang = ""

        DLL_Bauteil.Opak_Lang = ""
        DLL_Bauteil.Nutzungsart_Lang = ""
        DLL_Bauteil.Bezeichnungszusatz = ""

        DLL_Bauteil.RSI = 0
        DLL_Bauteil.RSE = 0

        DLL_Bauteil.FXUA_UWB_EnEV = 0
        DLL_Bauteil.FXUA_UWB_Referenz_EnEV = 0

        ' And does not short-circuit, so both operands are evaluated; the wall is computed only
        ' when it is active and its name is not empty.
        If (DLL_Bauteil.Aktiv And DLL_Bauteil.Bezeichnung <> "") Then

            'REA
            Select Case DLL_Bauteil.Nutzungsart
                Case 0
                    DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_1
                Case 1
                    DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_8
                Case 2
                    DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_9
                Case 3
                    DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_4
                    ' Usage types 3 to 5 append the Wintergarten number to the name, e.g.
                    ' Wintergarten 2 gives " [WG 2]"; codes outside 0 to 5 leave both
                    ' Nutzungsart_Lang and Bezeichnungszusatz empty from the reset.
                    DLL_Bauteil.Bezeichnungszusatz = " [WG " & DLL_Bauteil.Wintergarten & "]"
                Case 4
                    DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_5
                    DLL_Bauteil.Bezeichnungszusatz = " [WG " & DLL_Bauteil.Wintergarten & "]"
                Case 5
                    DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_6
                    DLL_Bauteil.Bezeichnungszusatz = " [WG " & DLL_Bauteil.Wintergarten & "]"
            End Select

            'RSI
            If DLL_Bauteil.Bauteilaufbauten = 0 Then
                ' Without a selected build-up (Bauteilaufbauten 0), the fixed resistances 0.13 and
                ' 0.04 apply; otherwise both come from the build-up. RSE later feeds
                ' OpakBerechnung, and both values feed Rist.
                DLL_Bauteil.RSI = 0.13
                DLL_Bauteil.RSE = 0.04
            Else
                DLL_Bauteil.RSI = DLL_Bauteil.RSI_Bauteilaufbauten
                DLL_Bauteil.RSE = DLL_Bauteil.RSE_Bauteilaufbauten
            End If

            If DLL_Bauteil.Bauteilaufbauten = 0 Then
            Else
                ' With a build-up selected, its U value overwrites UWert before anything reads it,
                ' so every sum, the opaque results and both checks below use the build-up value;
                ' with none, the entered UWert stays.
                DLL_Bauteil.UWert = DLL_Bauteil.UWert_Bauteilaufbauten
            End If


            'FX
            Select Case DLL_Bauteil.Nutzungsart
                ' FX weights the wall by usage type, from 1 for type 0 down to 0.35 for type 2; a
                ' Nutzungsart outside 0 to 5 keeps the reset 0, which zeroes FXUA and the FX part
                ' of both EnEV sums.
                Case 0
                    DLL_Bauteil.FX = 1
                Case 1
                    DLL_Bauteil.FX = 0.5
                Case 2
                    DLL_Bauteil.FX = 0.35
                Case 3
                    DLL_Bauteil.FX = 0.8
                Case 4
                    DLL_Bauteil.FX = 0.7
                Case 5
                    DLL_Bauteil.FX = 0.5
            End Select

            'Bezeichnung Himmelsrichtung
            Select Case DLL_Bauteil.Nutzungsart
                Case 0, 3, 4, 5
                    ' Only code sums -7 to 0 map to a compass point; any other sum, including a
                    ' fractional one, leaves the short and long labels empty and
                    ' Himmelsrichtung_XML as it was.
                    Select Case DLL_Bauteil.Himmelsrichtung + DLL_Bauteil.Himmelsrichtung_Offset
                        Case -7
                            DLL_Bauteil.Himmelsrichtung_Kurz = "N"
                            DLL_Bauteil.Himmelsrichtung_XML = "N"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Nord
                        Case -6
                            DLL_Bauteil.Himmelsrichtung_Kurz = "W"
                            DLL_Bauteil.Himmelsrichtung_XML = "W"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_West
                        Case -5
                            DLL_Bauteil.Himmelsrichtung_Kurz = "S"
                            DLL_Bauteil.Himmelsrichtung_XML = "S"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Sued
                        Case -4
                            DLL_Bauteil.Himmelsrichtung_Kurz = "O"
                            DLL_Bauteil.Himmelsrichtung_XML = "O"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Ost
                        Case -3
                            DLL_Bauteil.Himmelsrichtung_Kurz = "NW"
                            DLL_Bauteil.Himmelsrichtung_XML = "NW"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                        Case -2
                            DLL_Bauteil.Himmelsrichtung_Kurz = "SW"
                            DLL_Bauteil.Himmelsrichtung_XML = "SW"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                        Case -1
                            DLL_Bauteil.Himmelsrichtung_Kurz = "NO"
                            DLL_Bauteil.Himmelsrichtung_XML = "NO"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                        Case 0
                            DLL_Bauteil.Himmelsrichtung_Kurz = "SO"
                            DLL_Bauteil.Himmelsrichtung_XML = "SO"
                            DLL_Bauteil.Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                    End Select
                ' Usage types 1 and 2 get only the XML direction N; their short and long labels
                ' stay empty.
                Case 1, 2
                    DLL_Bauteil.Himmelsrichtung_XML = "N"
            End Select

            'Medium
            DLL_Bauteil.Medium_XML = "Aussenluft"

            'Lichtkuppel
            DLL_Bauteil.Lichtkuppel_XML = "false"

            'Vorhangfassade
            DLL_Bauteil.Vorhangfassade_XML = "false"

            'Opak
            ' Opak values other than 0 and 1 leave both result sets as they were from the previous
            ' run.
            Select Case DLL_Bauteil.Opak
                Case 0
                    DLL_Bauteil.Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                    ' A non-opaque wall gets all-zero monthly results for both the actual and the
                    ' reference case.
                    DLL_Bauteil.OpakErgebnisse = Nullnummer(0)
                    DLL_Bauteil.OpakErgebnisse_Referenz = Nullnummer(0)
                Case 1
                    DLL_Bauteil.Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                    ' Reads UWert after the build-up override and RSE after the resistance step,
                    ' so both of those steps must stay before this call.
                    DLL_Bauteil.OpakErgebnisse = OpakBerechnung(DLL_Bauteil.Neigung, DLL_Bauteil.Himmelsrichtung + DLL_Bauteil.Himmelsrichtung_Offset, DLL_Bauteil.UWert, DLL_Bauteil.Flaeche, DLL_Bauteil.Abzugsflaeche, DLL_Bauteil.RSE)
                    ' The reference values follow below, once UWert_Referenz is set.
            End Select

            'Bauteillage Bezeichnung Raum
            DLL_Bauteil.Zone_Bauteillage_Lang = DLL_Bauteil.Zone1 & " / A"

            'U*A
            DLL_Bauteil.UA = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_Bauteil.UWert

            'FX*U*A
            DLL_Bauteil.FXUA = DLL_Bauteil.UA * DLL_Bauteil.FX

            'FX*U*A + Summe_Ui*Ai
            DLL_Bauteil.FXUA_UWB = DLL_Bauteil.FXUA + (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_UWB

            'FX*U*A + Summe_Ui*Ai [EnEV] Summe_Ui*Ai inkl. FX
            DLL_Bauteil.FXUA_UWB_EnEV = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_Bauteil.UWert * DLL_Bauteil.FX + (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_UWB

            'Referenz
            '-U*A
            DLL_Bauteil.UWert_Referenz = 0.28 '(AW 22-80, AW 20-145, AW 20-240, AW 17-240, AW 16-200, AW 15-180) = 0,28       (AW 16-80, AW 15-50, AW 13-80) = 0,32    (AW 16-55, AW 15-35, AW 13-55) = 0,35
            ' Net area is always Flaeche minus Abzugsflaeche. With Flaeche 20, Abzugsflaeche 5,
            ' UWert 0.2, FX 0.5 and DLL_UWB 0.05, the sums above give UA 3, FXUA 1.5 and FXUA_UWB
            ' 2.25, and FXUA_UWB_EnEV works out to the same 2.25; here UA_Referenz is 15 times
            ' 0.28, which is 4.2.
            DLL_Bauteil.UA_Referenz = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_Bauteil.UWert_Referenz
            ' Reruns OpakBerechnung with the same tilt, direction, area and RSE but with
            ' UWert_Referenz, so it must follow the assignment of that value.
            If DLL_Bauteil.Opak = 1 Then DLL_Bauteil.OpakErgebnisse_Referenz = OpakBerechnung(DLL_Bauteil.Neigung, DLL_Bauteil.Himmelsrichtung + DLL_Bauteil.Himmelsrichtung_Offset, DLL_Bauteil.UWert_Referenz, DLL_Bauteil.Flaeche, DLL_Bauteil.Abzugsflaeche, DLL_Bauteil.RSE)
            '-FX*U*A
            DLL_Bauteil.FXUA_Referenz = DLL_Bauteil.UA_Referenz * DLL_Bauteil.FX
            '-FX*U*A + Summe_Ui*Ai
            DLL_Bauteil.FXUA_UWB_Referenz = CSng(DLL_Bauteil.FXUA_Referenz + (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * 0.05)
            '-FX*U*A + Summe_Ui*Ai [EnEV] Summe_Ui*Ai inkl. FX
            DLL_Bauteil.FXUA_UWB_Referenz_EnEV = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_Bauteil.UWert_Referenz * DLL_Bauteil.FX + (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * 0.05

            'Anforderungen
            Select Case DLL_Bauteil.Bauteilverfahren
                ' Method 0 reports only the actual U value, and methods 1 to 5 compare it with a
                ' fixed limit of 0.24; any other code leaves the three texts from the previous
                ' call.
                Case 0
                    DLL_Bauteil.Bauteilverfahren_UWert_Ist = FormatNumber(DLL_Bauteil.UWert, 2).ToString
                    DLL_Bauteil.Bauteilverfahren_UWert_Soll = "-"
                    DLL_Bauteil.Bauteilverfahren_Bewertung = "-"
                Case 1, 2, 3, 4, 5
                    'Bauteilverfahren
                    Dim Soll As Single = 0.24
                    DLL_Bauteil.Bauteilverfahren_UWert_Ist = FormatNumber(DLL_Bauteil.UWert, 2).ToString
                    DLL_Bauteil.Bauteilverfahren_UWert_Soll = FormatNumber(Soll, 2).ToString
                    ' The test uses the unrounded UWert while the texts are rounded to two places,
                    ' so 0.241 is shown as 0.24 yet judged nicht erfüllt.
                    If DLL_Bauteil.UWert <= Soll Then
                        DLL_Bauteil.Bauteilverfahren_Bewertung = "erfüllt"
                    Else
                        DLL_Bauteil.Bauteilverfahren_Bewertung = "nicht erfüllt"
                    End If
            End Select

            ' The guard keeps 1 / UWert from dividing by zero; a zero or negative U value yields
            ' dashes for all three texts.
            If DLL_Bauteil.UWert > 0 Then
                'Mindestwärmeschutz
                'R-Wert
                Dim Rist As Single = 1 / DLL_Bauteil.UWert - DLL_Bauteil.RSI - DLL_Bauteil.RSE
                ' Usage types 0 to 2 must reach 1.2, types 3 to 5 carry no requirement, and codes
                ' outside 0 to 5 leave the three texts unchanged.
                Select Case DLL_Bauteil.Nutzungsart
                    Case 0, 1, 2
                        Dim Rsoll As Single = 1.2
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = FormatNumber(Rist, 2).ToString
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = FormatNumber(Rsoll, 2).ToString
                        ' The 1.83 example passes, while UWert 1.0 gives 0.83 and fails.
                        If Rist >= Rsoll Then
                            DLL_Bauteil.Mindestwaermeschutz_Bewertung = "erfüllt"
                        Else
                            DLL_Bauteil.Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                        End If
                    Case 3, 4, 5
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = "-"
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = "-"
                        DLL_Bauteil.Mindestwaermeschutz_Bewertung = "Keine Anforderung"
                End Select
            Else
                DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = "-"
                DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = "-"
                DLL_Bauteil.Mindestwaermeschutz_Bewertung = "-"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Selects the direction's solar table, interpolates it linearly to the tilt, then multiplies
    ''' each month by U, net area, RSE and the month's hours to get twelve monthly values.
    ''' </summary>
    Public Function OpakBerechnung(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal U_Wert As Single, ByVal Flaeche As Single, ByVal Abzugsflaeche As Single, ByVal RSE As Single) As VarErgebnisse
        Dim Opak As VarErgebnisse
        Try
            Dim Solar As VarSolar
            ' Direction codes -7 to 0 select the same compass tables as the labels in Berechnung
            ' (-7 N, -6 W, -5 S, -4 O, -3 NW, -2 SW, -1 NO, 0 SO). Any other code leaves Solar at
            ' its default values. Berechnung passes Himmelsrichtung plus Himmelsrichtung_Offset, as
            ' for the labels.
            Select Case Himmelsrichtung
                Case -7
                    'N
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                Case -1
                    'NO
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                Case -3
                    'NW
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                Case -4
                    'O
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                Case -6
                    'W
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                Case 0
                    'SO
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                Case -2
                    'SW
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                Case -5
                    'S
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
            End Select

            Dim Delta_Neigung As Single
            Dim Delta_Start As Single
            Dim Solar_Start As VarErgebnisse
            Dim Solar_Ende As VarErgebnisse

            ' The bands are 0 to 30, above 30 to 45, above 45 to 60 and above 60 to 90, each upper
            ' bound belonging to its band, so a tilt of 30 lands exactly on Solar_30. A tilt
            ' outside 0 to 90 matches no band, and Delta_Neigung stays 0 as the divisor below.
            If Neigung >= 0 And Neigung <= 30 Then
                Delta_Neigung = 30
                Delta_Start = 0
                Solar_Start = Solar.Solar_0
                Solar_Ende = Solar.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then
                Delta_Neigung = 15
                Delta_Start = 30
                Solar_Start = Solar.Solar_30
                Solar_Ende = Solar.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Delta_Neigung = 15
                Delta_Start = 45
                Solar_Start = Solar.Solar_45
                Solar_Ende = Solar.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Delta_Neigung = 30
                Delta_Start = 60
                Solar_Start = Solar.Solar_60
                Solar_Ende = Solar.Solar_90
            End If

            Dim Solar_Laenderbezug As VarErgebnisse
            With Solar_Laenderbezug
                'Tabellenwert des Klimazonenaufgangspunktes + (Tabellenwert des Klimazonenendpunktes - Tabellenwert des Klimazonenaufgangspunktes) / Winkeldifferenz der Ursprungsdatei  * (Neigung der Wand - Winkel des Ausgangspunktes)
                .Januar = Solar_Start.Januar - (Solar_Start.Januar - Solar_Ende.Januar) / Delta_Neigung * (Neigung - Delta_Start)
                .Februar = Solar_Start.Februar - (Solar_Start.Februar - Solar_Ende.Februar) / Delta_Neigung * (Neigung - Delta_Start)
                .Maerz = Solar_Start.Maerz - (Solar_Start.Maerz - Solar_Ende.Maerz) / Delta_Neigung * (Neigung - Delta_Start)
                .April = Solar_Start.April - (Solar_Start.April - Solar_Ende.April) / Delta_Neigung * (Neigung - Delta_Start)
                .Mai = Solar_Start.Mai - (Solar_Start.Mai - Solar_Ende.Mai) / Delta_Neigung * (Neigung - Delta_Start)
                .Juni = Solar_Start.Juni - (Solar_Start.Juni - Solar_Ende.Juni) / Delta_Neigung * (Neigung - Delta_Start)
                .Juli = Solar_Start.Juli - (Solar_Start.Juli - Solar_Ende.Juli) / Delta_Neigung * (Neigung - Delta_Start)
                .August = Solar_Start.August - (Solar_Start.August - Solar_Ende.August) / Delta_Neigung * (Neigung - Delta_Start)
                .September = Solar_Start.September - (Solar_Start.September - Solar_Ende.September) / Delta_Neigung * (Neigung - Delta_Start)
                .Oktober = Solar_Start.Oktober - (Solar_Start.Oktober - Solar_Ende.Oktober) / Delta_Neigung * (Neigung - Delta_Start)
                .November = Solar_Start.November - (Solar_Start.November - Solar_Ende.November) / Delta_Neigung * (Neigung - Delta_Start)
                .Dezember = Solar_Start.Dezember - (Solar_Start.Dezember - Solar_Ende.Dezember) / Delta_Neigung * (Neigung - Delta_Start)
            End With

            'MonthIcalc= IconvU_Wert * (Flaeche - Abzugsfl) *  RSE * [(Solar_Laenderbezug / 2 - 20)] * Stundenzahl
            'OPAKmonth= LaendervorgabeMonth / 2 - 20
            With Opak
                ' The factors 0.744, 0.72 and 0.672 are the month's hours (31, 30 or 28 days of 24
                ' hours) divided by 1000, with February fixed at 28 days. With U 0.2, net area 15,
                ' RSE 0.04 and an interpolated value of 100, January is 0.2 * 15 * 0.04 * 30 *
                ' 0.744 = 2.6784; an interpolated value below 40 makes the month negative.
                .Januar = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Januar / 2 - 20) * 0.744
                .Februar = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Februar / 2 - 20) * 0.672
                .Maerz = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Maerz / 2 - 20) * 0.744
                .April = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.April / 2 - 20) * 0.72
                .Mai = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Mai / 2 - 20) * 0.744
                .Juni = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Juni / 2 - 20) * 0.72
                .Juli = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Juli / 2 - 20) * 0.744
                .August = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.August / 2 - 20) * 0.744
                .September = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.September / 2 - 20) * 0.72
                .Oktober = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Oktober / 2 - 20) * 0.744
                .November = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.November / 2 - 20) * 0.72
                .Dezember = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Laenderbezug.Dezember / 2 - 20) * 0.744
            End With

        Catch ex As Exception

        End Try
        ' An exception is swallowed, and Opak is returned as far as it was filled; Jahr and Value
        ' are never assigned here.
        Return Opak
    End Function

    ''' <summary>
    ''' Sets every month to Wert, Jahr to the sum of the twelve and Value to Wert, using the
    ''' function name as the return variable; Wert 0 gives the all-zero result for non-opaque walls,
    ''' and Wert 2 would give Jahr 24.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        With Nullnummer
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
            .Value = Wert
        End With
    End Function

    ''' <summary>
    ''' Adds only the twelve monthly fields and ignores Jahr and Value, so it also totals results
    ''' from OpakBerechnung, which leaves Jahr unset.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

End Class
