' Computes monthly solar gains for each conservatory and returns their month-by-month sum. For
' each conservatory with a non-empty Bezeichnung, it first adds up the effective window aperture
' per orientation from the window list. It then multiplies each orientation's sum by that
' orientation's climate-zone irradiance (Solar_90) to fill eight directional gain records. A ninth
' record, Qsi, is built from floor slabs (Sohle) and the horizontal irradiance Solar_0. All of
' these are written back onto the conservatory element, summed into Qs_Gesamt, and that total is
' added into the function result. Everything is read from and written to class-level arrays and
' counters shared with the other parts of this partial class, so those arrays must be filled
' before the call.
Option Strict Off
Option Explicit On

Partial Public Class Class_4108_6
    ''' <summary>
    ''' Returns a VarErgebnisse whose twelve month fields hold the summed Qs_Gesamt of every
    ''' processed conservatory. As a side effect, it overwrites the Qsd_*, Qsi and Qs_Gesamt records
    ''' of those conservatories. Conservatories whose Bezeichnung is empty are skipped, so their
    ''' records keep whatever values they already held from earlier runs.
    ''' </summary>
    Function Berechnung_Wintergarten() As DLL_Structure.Class_Structure.VarErgebnisse

        ' Any exception is caught and discarded. The function then returns whatever was
        ' accumulated up to the failure. Conservatories after the failing one are not processed,
        ' and the failing one may be left with only some of its records rewritten.
        Try

            ' The result starts as the value Nullnummer(0) returns. Only the twelve month fields
            ' are added to afterwards; the result's Jahr field is never assigned in this function,
            ' so it stays as Nullnummer(0) set it.
            Berechnung_Wintergarten = Nullnummer(0)

            ' The loop counters are Single, not Integer. They are converted implicitly when used
            ' as array indices and compared as Single against the Wintergarten field of windows
            ' and slabs. This relies on Option Strict Off.
            Dim i, j As Single
            ' Conservatories are visited from index 1 up to DLL_Anzahl_Wintergarten inclusive, so
            ' element 0 is never processed. If the count is 0 or less, the loop body never runs
            ' and the result stays as initialised.
            For i = 1 To DLL_Anzahl_Wintergarten
                ' An empty Bezeichnung marks an unused slot. Such a slot contributes nothing, and
                ' none of its records are written.
                If DLL_Bauteil_Wintergarten(i).Bezeichnung <> "" Then


                    ' These accumulators use an initialiser, so they restart at 0 for every
                    ' conservatory. Without the "= 0", a Dim inside the loop body would carry the
                    ' previous conservatory's sums into the next one.
                    Dim Summe_Fensterflaeche_Gesamt_Nord As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_West As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_Sued As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_Ost As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_Nord_West As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_Sued_West As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_Nord_Ost As Single = 0
                    Dim Summe_Fensterflaeche_Gesamt_Sued_Ost As Single = 0

                    ' All eight of these are later set to the same product of the conservatory's
                    ' own factors. They exist per orientation so that each directional block below
                    ' reads its own variable; changing one orientation's factor needs only its
                    ' line in the With block further down.
                    Dim Summe_G_Nord As Single = 0
                    Dim Summe_G_West As Single = 0
                    Dim Summe_G_Sued As Single = 0
                    Dim Summe_G_Ost As Single = 0
                    Dim Summe_G_Nord_West As Single = 0
                    Dim Summe_G_Sued_West As Single = 0
                    Dim Summe_G_Nord_Ost As Single = 0
                    Dim Summe_G_Sued_Ost As Single = 0

                    ' This one is declared without an initialiser. Because a local declared inside
                    ' a loop body keeps its value across iterations, it is explicitly reset to 0
                    ' before the slab loop further down.
                    Dim Summe_Fensterflaeche_Gesamt_Sohle As Single

                    ' Every window in the project is scanned once per conservatory. The cost is
                    ' therefore conservatories times windows, and a window is picked up only if it
                    ' points back to the current conservatory index.
                    For j = 1 To DLL_Anzahl_Fenster
                        ' Only windows with Nutzungsart 1, 2 or 3 count toward conservatory gains.
                        ' Windows with any other Nutzungsart are ignored here, even if their
                        ' Wintergarten field matches.
                        Select Case DLL_Bauteil_Fenster(j).Nutzungsart
                            Case 1, 2, 3
                                ' The window's Wintergarten field is compared numerically with the
                                ' loop index i. A window belongs to exactly the conservatory whose
                                ' position in DLL_Bauteil_Wintergarten equals that value, so
                                ' reordering the conservatory array changes which windows match.
                                If DLL_Bauteil_Fenster(j).Wintergarten = i Then
                                    ' Himmelsrichtung_Berechnung selects one of eight orientation
                                    ' sums: -7 north, -6 west, -5 south, -4 east, -3 north-west,
                                    ' -2 south-west, -1 north-east, 0 south-east. Any other value
                                    ' falls through every Case, so the window adds nothing to any
                                    ' orientation.
                                    Select Case DLL_Bauteil_Fenster(j).Himmelsrichtung_Berechnung
                                        Case -7
                                            ' Each window adds an effective aperture: the product
                                            ' of its four reduction factors (F_S, F_C, F_F, F_W),
                                            ' its total g-value and its area. For example, factors
                                            ' 0.9, 1, 0.7 and 1 with g 0.6 on 2 m² give
                                            ' 0.9*1*0.7*1*0.6*2 = 0.756. Any zero factor removes
                                            ' the window entirely.
                                            Summe_Fensterflaeche_Gesamt_Nord = Summe_Fensterflaeche_Gesamt_Nord + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case -6
                                            Summe_Fensterflaeche_Gesamt_West = Summe_Fensterflaeche_Gesamt_West + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case -5
                                            Summe_Fensterflaeche_Gesamt_Sued = Summe_Fensterflaeche_Gesamt_Sued + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case -4
                                            Summe_Fensterflaeche_Gesamt_Ost = Summe_Fensterflaeche_Gesamt_Ost + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case -3
                                            Summe_Fensterflaeche_Gesamt_Nord_West = Summe_Fensterflaeche_Gesamt_Nord_West + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case -2
                                            Summe_Fensterflaeche_Gesamt_Sued_West = Summe_Fensterflaeche_Gesamt_Sued_West + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case -1
                                            Summe_Fensterflaeche_Gesamt_Nord_Ost = Summe_Fensterflaeche_Gesamt_Nord_Ost + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                        Case 0
                                            Summe_Fensterflaeche_Gesamt_Sued_Ost = Summe_Fensterflaeche_Gesamt_Sued_Ost + (DLL_Bauteil_Fenster(j).Faktor_F_S_w * DLL_Bauteil_Fenster(j).Faktor_F_C_w * DLL_Bauteil_Fenster(j).Faktor_F_F_w * DLL_Bauteil_Fenster(j).Faktor_F_W_w * DLL_Bauteil_Fenster(j).GWert_Gesamt * DLL_Bauteil_Fenster(j).Flaeche)
                                    End Select
                                End If
                        End Select
                    Next j

                    ' These G values use the conservatory's own "_e" factors, not the windows'
                    ' "_w" factors. They describe the conservatory's outer glazing, which every
                    ' window inside it is multiplied by in the monthly formulas below.
                    With DLL_Bauteil_Wintergarten(i)
                        ' Each of the eight lines computes the identical product
                        ' F_S_e*F_C_e*F_F_e*F_W_e*g_e. For example, 0.9*1*0.7*1*0.75 = 0.4725 ends
                        ' up in every Summe_G_* variable.
                        Summe_G_Nord = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_West = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_Sued = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_Ost = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_Nord_West = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_Sued_West = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_Nord_Ost = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                        Summe_G_Sued_Ost = .Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e * .Faktor_g_e
                    End With

                    ' Each month's north gain is the irradiance (Solar_90) for north in that
                    ' month, times G, times the north aperture sum, times 0.024, times the number
                    ' of days in the month. The constant 0.024 equals 24/1000, which turns a
                    ' per-hour figure into a day's total scaled by one thousandth. If no window
                    ' faces north, the aperture sum is 0 and all twelve months become 0.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Nord
                        ' Worked example: Solar_90 of 100, G of 0.5, aperture sum of 4 and 31 days
                        ' give 100*0.5*4*0.024*31 = 148.8.
                        .Januar = Konstante.Klimazone.N.Solar_90.Januar * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.N.Solar_90.Februar * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.N.Solar_90.Maerz * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.N.Solar_90.April * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.N.Solar_90.Mai * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.N.Solar_90.Juni * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.N.Solar_90.Juli * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.N.Solar_90.August * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.N.Solar_90.September * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.N.Solar_90.Oktober * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.N.Solar_90.November * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.N.Solar_90.Dezember * Summe_G_Nord * Summe_Fensterflaeche_Gesamt_Nord * 0.024 * Konstante.Anzahl_Tage.Dezember
                        ' Jahr is assigned only after all twelve months are written, so
                        ' Jahressumme receives the record with this run's monthly values. Moving
                        ' this line above the month assignments would pass the previous values
                        ' instead.
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Nord)
                    End With
                    ' This is the same scheme as north, using the west irradiance table and the
                    ' aperture summed from windows with code -6.
                    With DLL_Bauteil_Wintergarten(i).Qsd_West
                        .Januar = Konstante.Klimazone.W.Solar_90.Januar * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.W.Solar_90.Februar * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.W.Solar_90.Maerz * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.W.Solar_90.April * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.W.Solar_90.Mai * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.W.Solar_90.Juni * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.W.Solar_90.Juli * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.W.Solar_90.August * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.W.Solar_90.September * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.W.Solar_90.Oktober * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.W.Solar_90.November * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.W.Solar_90.Dezember * Summe_G_West * Summe_Fensterflaeche_Gesamt_West * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_West)
                    End With
                    ' This is the same scheme using the south table (Klimazone.S) and windows with
                    ' code -5.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Sued
                        .Januar = Konstante.Klimazone.S.Solar_90.Januar * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.S.Solar_90.Februar * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.S.Solar_90.Maerz * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.S.Solar_90.April * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.S.Solar_90.Mai * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.S.Solar_90.Juni * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.S.Solar_90.Juli * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.S.Solar_90.August * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.S.Solar_90.September * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.S.Solar_90.Oktober * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.S.Solar_90.November * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.S.Solar_90.Dezember * Summe_G_Sued * Summe_Fensterflaeche_Gesamt_Sued * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Sued)
                    End With
                    ' This is the same scheme using the east table (Klimazone.O) and windows with
                    ' code -4.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Ost
                        .Januar = Konstante.Klimazone.O.Solar_90.Januar * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.O.Solar_90.Februar * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.O.Solar_90.Maerz * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.O.Solar_90.April * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.O.Solar_90.Mai * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.O.Solar_90.Juni * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.O.Solar_90.Juli * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.O.Solar_90.August * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.O.Solar_90.September * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.O.Solar_90.Oktober * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.O.Solar_90.November * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.O.Solar_90.Dezember * Summe_G_Ost * Summe_Fensterflaeche_Gesamt_Ost * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Ost)
                    End With
                    ' This is the same scheme using the north-west table and windows with code -3.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Nord_West
                        .Januar = Konstante.Klimazone.NW.Solar_90.Januar * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.NW.Solar_90.Februar * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.NW.Solar_90.Maerz * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.NW.Solar_90.April * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.NW.Solar_90.Mai * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.NW.Solar_90.Juni * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.NW.Solar_90.Juli * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.NW.Solar_90.August * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.NW.Solar_90.September * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.NW.Solar_90.Oktober * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.NW.Solar_90.November * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.NW.Solar_90.Dezember * Summe_G_Nord_West * Summe_Fensterflaeche_Gesamt_Nord_West * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Nord_West)
                    End With
                    ' This is the same scheme using the south-west table and windows with code -2.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Sued_West
                        .Januar = Konstante.Klimazone.SW.Solar_90.Januar * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.SW.Solar_90.Februar * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.SW.Solar_90.Maerz * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.SW.Solar_90.April * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.SW.Solar_90.Mai * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.SW.Solar_90.Juni * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.SW.Solar_90.Juli * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.SW.Solar_90.August * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.SW.Solar_90.September * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.SW.Solar_90.Oktober * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.SW.Solar_90.November * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.SW.Solar_90.Dezember * Summe_G_Sued_West * Summe_Fensterflaeche_Gesamt_Sued_West * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Sued_West)
                    End With
                    ' This is the same scheme using the north-east table and windows with code -1.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Nord_Ost
                        .Januar = Konstante.Klimazone.NO.Solar_90.Januar * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.NO.Solar_90.Februar * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.NO.Solar_90.Maerz * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.NO.Solar_90.April * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.NO.Solar_90.Mai * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.NO.Solar_90.Juni * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.NO.Solar_90.Juli * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.NO.Solar_90.August * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.NO.Solar_90.September * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.NO.Solar_90.Oktober * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.NO.Solar_90.November * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.NO.Solar_90.Dezember * Summe_G_Nord_Ost * Summe_Fensterflaeche_Gesamt_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Nord_Ost)
                    End With
                    ' This is the same scheme using the south-east table and windows with code 0.
                    ' That completes the eight Qsd records.
                    With DLL_Bauteil_Wintergarten(i).Qsd_Sued_Ost
                        .Januar = Konstante.Klimazone.SO.Solar_90.Januar * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Februar = Konstante.Klimazone.SO.Solar_90.Februar * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Maerz = Konstante.Klimazone.SO.Solar_90.Maerz * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .April = Konstante.Klimazone.SO.Solar_90.April * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.April
                        .Mai = Konstante.Klimazone.SO.Solar_90.Mai * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Juni = Konstante.Klimazone.SO.Solar_90.Juni * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Juli = Konstante.Klimazone.SO.Solar_90.Juli * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Juli
                        .August = Konstante.Klimazone.SO.Solar_90.August * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.August
                        .September = Konstante.Klimazone.SO.Solar_90.September * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.September
                        .Oktober = Konstante.Klimazone.SO.Solar_90.Oktober * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .November = Konstante.Klimazone.SO.Solar_90.November * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.November
                        .Dezember = Konstante.Klimazone.SO.Solar_90.Dezember * Summe_G_Sued_Ost * Summe_Fensterflaeche_Gesamt_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Dezember
                        .Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsd_Sued_Ost)
                    End With

                    ' The reset is required because this variable has no initialiser. Without it,
                    ' the second conservatory would start from the first one's slab total.
                    Summe_Fensterflaeche_Gesamt_Sohle = 0
                    ' All slabs are scanned for each conservatory. A slab counts only if its
                    ' Nutzungsart is 6 and its Wintergarten field equals the current index; all
                    ' other slabs leave the sum unchanged.
                    For j = 1 To DLL_Anzahl_Sohle
                        Select Case DLL_Bauteil_Sohle(j).Nutzungsart
                            Case 6
                                If DLL_Bauteil_Sohle(j).Wintergarten = i Then
                                    ' Each matching slab contributes 80 % of its area. For
                                    ' example, slabs of 10 m² and 5 m² give 0.8*10 + 0.8*5 = 12.
                                    Summe_Fensterflaeche_Gesamt_Sohle = Summe_Fensterflaeche_Gesamt_Sohle + (0.8 * DLL_Bauteil_Sohle(j).Flaeche)
                                End If
                        End Select
                    Next j

                    ' Qsi uses the horizontal irradiance Solar_0, taken directly from Klimazone
                    ' rather than from an orientation sub-table. It is weighted by the slab sum
                    ' instead of a window sum, and reduced by (1 - Faktor_F_x). It reuses
                    ' Summe_G_Nord, which equals every other Summe_G_* because all eight are the
                    ' same product.
                    With DLL_Bauteil_Wintergarten(i)
                        ' Worked example: F_x of 0.25, G of 0.5, Solar_0 of 50, slab sum of 8 and
                        ' 30 days give 0.75*0.5*(50*8)*0.024*30 = 108. With F_x = 1 or no matching
                        ' slabs, every month of Qsi is 0.
                        .Qsi.Januar = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Januar * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Januar
                        .Qsi.Februar = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Februar * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Februar
                        .Qsi.Maerz = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Maerz * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Maerz
                        .Qsi.April = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.April * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.April
                        .Qsi.Mai = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Mai * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Mai
                        .Qsi.Juni = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Juni * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Juni
                        .Qsi.Juli = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Juli * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Juli
                        .Qsi.August = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.August * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.August
                        .Qsi.September = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.September * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.September
                        .Qsi.Oktober = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Oktober * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Oktober
                        .Qsi.November = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.November * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.November
                        .Qsi.Dezember = (1 - .Faktor_F_x) * Summe_G_Nord * (Konstante.Klimazone.Solar_0.Dezember * Summe_Fensterflaeche_Gesamt_Sohle) * 0.024 * Konstante.Anzahl_Tage.Dezember
                        ' As with the directional records, the annual figure is computed only
                        ' after all twelve months of Qsi are set.
                        .Qsi.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(i).Qsi)
                    End With

                    ' This block must come after Qsi and all eight Qsd records are filled, because
                    ' it reads their month fields from the conservatory element. Running it
                    ' earlier would combine stale values from a previous run.
                    With DLL_Bauteil_Wintergarten(i)
                        ' Each month of Qs_Gesamt is the sum of nine parts: the floor-based Qsi
                        ' plus the eight directional Qsd values for that month.
                        .Qs_Gesamt.Januar = .Qsi.Januar + .Qsd_Nord.Januar + .Qsd_West.Januar + .Qsd_Sued.Januar + .Qsd_Ost.Januar + .Qsd_Nord_West.Januar + .Qsd_Sued_West.Januar + .Qsd_Nord_Ost.Januar + .Qsd_Sued_Ost.Januar
                        .Qs_Gesamt.Februar = .Qsi.Februar + .Qsd_Nord.Februar + .Qsd_West.Februar + .Qsd_Sued.Februar + .Qsd_Ost.Februar + .Qsd_Nord_West.Februar + .Qsd_Sued_West.Februar + .Qsd_Nord_Ost.Februar + .Qsd_Sued_Ost.Februar
                        .Qs_Gesamt.Maerz = .Qsi.Maerz + .Qsd_Nord.Maerz + .Qsd_West.Maerz + .Qsd_Sued.Maerz + .Qsd_Ost.Maerz + .Qsd_Nord_West.Maerz + .Qsd_Sued_West.Maerz + .Qsd_Nord_Ost.Maerz + .Qsd_Sued_Ost.Maerz
                        .Qs_Gesamt.April = .Qsi.April + .Qsd_Nord.April + .Qsd_West.April + .Qsd_Sued.April + .Qsd_Ost.April + .Qsd_Nord_West.April + .Qsd_Sued_West.April + .Qsd_Nord_Ost.April + .Qsd_Sued_Ost.April
                        .Qs_Gesamt.Mai = .Qsi.Mai + .Qsd_Nord.Mai + .Qsd_West.Mai + .Qsd_Sued.Mai + .Qsd_Ost.Mai + .Qsd_Nord_West.Mai + .Qsd_Sued_West.Mai + .Qsd_Nord_Ost.Mai + .Qsd_Sued_Ost.Mai
                        .Qs_Gesamt.Juni = .Qsi.Juni + .Qsd_Nord.Juni + .Qsd_West.Juni + .Qsd_Sued.Juni + .Qsd_Ost.Juni + .Qsd_Nord_West.Juni + .Qsd_Sued_West.Juni + .Qsd_Nord_Ost.Juni + .Qsd_Sued_Ost.Juni
                        .Qs_Gesamt.Juli = .Qsi.Juli + .Qsd_Nord.Juli + .Qsd_West.Juli + .Qsd_Sued.Juli + .Qsd_Ost.Juli + .Qsd_Nord_West.Juli + .Qsd_Sued_West.Juli + .Qsd_Nord_Ost.Juli + .Qsd_Sued_Ost.Juli
                        .Qs_Gesamt.August = .Qsi.August + .Qsd_Nord.August + .Qsd_West.August + .Qsd_Sued.August + .Qsd_Ost.August + .Qsd_Nord_West.August + .Qsd_Sued_West.August + .Qsd_Nord_Ost.August + .Qsd_Sued_Ost.August
                        .Qs_Gesamt.September = .Qsi.September + .Qsd_Nord.September + .Qsd_West.September + .Qsd_Sued.September + .Qsd_Ost.September + .Qsd_Nord_West.September + .Qsd_Sued_West.September + .Qsd_Nord_Ost.September + .Qsd_Sued_Ost.September
                        .Qs_Gesamt.Oktober = .Qsi.Oktober + .Qsd_Nord.Oktober + .Qsd_West.Oktober + .Qsd_Sued.Oktober + .Qsd_Ost.Oktober + .Qsd_Nord_West.Oktober + .Qsd_Sued_West.Oktober + .Qsd_Nord_Ost.Oktober + .Qsd_Sued_Ost.Oktober
                        .Qs_Gesamt.November = .Qsi.November + .Qsd_Nord.November + .Qsd_West.November + .Qsd_Sued.November + .Qsd_Ost.November + .Qsd_Nord_West.November + .Qsd_Sued_West.November + .Qsd_Nord_Ost.November + .Qsd_Sued_Ost.November
                        .Qs_Gesamt.Dezember = .Qsi.Dezember + .Qsd_Nord.Dezember + .Qsd_West.Dezember + .Qsd_Sued.Dezember + .Qsd_Ost.Dezember + .Qsd_Nord_West.Dezember + .Qsd_Sued_West.Dezember + .Qsd_Nord_Ost.Dezember + .Qsd_Sued_Ost.Dezember
                        ' Jahressumme is given the freshly filled Qs_Gesamt record, so the
                        ' conservatory's annual total reflects this run's monthly sums.
                        .Qs_Gesamt.Jahr = Jahressumme(.Qs_Gesamt)
                    End With

                    ' Each processed conservatory's monthly totals are added onto the function
                    ' result with +=. With two conservatories whose January totals are 148.8 and
                    ' 108, the result's January becomes its initial value plus 256.8. Only the
                    ' twelve months are accumulated, not Jahr.
                    Berechnung_Wintergarten.Januar += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Januar
                    Berechnung_Wintergarten.Februar += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Februar
                    Berechnung_Wintergarten.Maerz += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Maerz
                    Berechnung_Wintergarten.April += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.April
                    Berechnung_Wintergarten.Mai += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Mai
                    Berechnung_Wintergarten.Juni += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Juni
                    Berechnung_Wintergarten.Juli += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Juli
                    Berechnung_Wintergarten.August += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.August
                    Berechnung_Wintergarten.September += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.September
                    Berechnung_Wintergarten.Oktober += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Oktober
                    Berechnung_Wintergarten.November += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.November
                    Berechnung_Wintergarten.Dezember += DLL_Bauteil_Wintergarten(i).Qs_Gesamt.Dezember

                End If
            Next i

        Catch ex As Exception
        End Try

    End Function

End Class
