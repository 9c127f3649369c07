''' <summary>
''' Computes the photovoltaic electricity yield for the building. It passes the shared
''' VB_Allgemein.Photovoltaikanlage settings into calculation objects from DLL_18599 and writes
''' their results back into that same shared record. There are two alternative routines: one uses
''' Class_18599_9_2018 and covers up to three module arrays, summing them, and the other uses
''' Class_15316_4_6 and reads only the first array. Each routine gives the calculator the shared
''' VB_Konstante before computing. Both assign Strom_PV, so the routine that runs last sets the
''' stored monthly yield. Any exception is caught and ignored, so fields assigned before the failure
''' keep their new values.
''' </summary>
Module Modul_Berechnung_PV_Anlage

#Region "Photovoltaikanlage"

    ''' <summary>
    ''' Runs one reused calculator once per module array, in order 1, 2, 3. Array 1 always runs and
    ''' sets the totals by plain assignment. Arrays 2 and 3 run only when Aktiv is True and their
    ''' module count is above zero, and they add to those totals. For example, arrays with peak
    ''' outputs 5 and 3 and nothing for array 3 leave P_peak at 8.
    ''' </summary>
    Public Sub Berechnen_DIN_V_18599_9_2018_2025()
        '*************************************
        'Berechnung PV
        '*************************************
        Try
            '----------------------------------
            'Berechnung PV 1
            Dim O_PV As New DLL_18599.Class_18599_9_2018
            ' Konstante is set once, outside the per-array blocks, and is not assigned again
            ' before the later runs.
            O_PV.Konstante = VB_Konstante
            With O_PV
                ' Clear is called before every set of inputs because all three arrays reuse this
                ' one object.
                .Clear()
                .DLL_Flaeche_Modul = VB_Allgemein.Photovoltaikanlage.Flaeche_Modul
                .DLL_Peakleistung_Modul = VB_Allgemein.Photovoltaikanlage.Peakleistung_Modul
                .DLL_Technologie = VB_Allgemein.Photovoltaikanlage.Technologie
                .DLL_Zelltyp = VB_Allgemein.Photovoltaikanlage.Zelltyp
                .DLL_Berechnung_Peakleistung = VB_Allgemein.Photovoltaikanlage.Berechnung_Peakleistung
                ' Module area, module peak output, technology, cell type and the peak-calculation
                ' setting are the same for every array. Only the module count, orientation, tilt
                ' and building integration come from the per-array fields.
                .DLL_Anzahl_Modul = VB_Allgemein.Photovoltaikanlage.Anzahl_Module_1
                .DLL_Himmelsrichtung = VB_Allgemein.Photovoltaikanlage.Himmelsrichtung_1
                .DLL_Neigung = VB_Allgemein.Photovoltaikanlage.Neigung_1
                .DLL_Art_Gebaeudeintegration = VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_1
                ' Berechnung must come after all inputs are set, and every DLL_ output below is
                ' read only after it.
                .Berechnung()
                ' The technology and cell-type long texts are reassigned by each later array that
                ' runs, so the last array calculated provides the stored text.
                VB_Allgemein.Photovoltaikanlage.Technologie_Lang = .DLL_Technologie_Lang
                VB_Allgemein.Photovoltaikanlage.Zelltyp_Lang = .DLL_Zelltyp_Lang
                VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_1 = .DLL_Himmelsrichtung_Lang
                VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_1 = .DLL_Art_Gebaeudeintegration_Lang
                VB_Allgemein.Photovoltaikanlage.P_peak_1 = .DLL_Peakleistung
                VB_Allgemein.Photovoltaikanlage.P_peak_m_1 = .DLL_Peakleistung_25
                ' The per-array results go into the _1 fields, kept apart from the totals below.
                VB_Allgemein.Photovoltaikanlage.A_PV_1 = .DLL_Flaeche

                ' The totals start here from array 1 by assignment, which discards totals left
                ' from an earlier call. This happens whether or not Aktiv is set, so P_peak,
                ' P_peak_m and A_PV hold array 1's values even when the plant is inactive.
                VB_Allgemein.Photovoltaikanlage.P_peak = .DLL_Peakleistung
                VB_Allgemein.Photovoltaikanlage.P_peak_m = .DLL_Peakleistung_25
                VB_Allgemein.Photovoltaikanlage.A_PV = .DLL_Flaeche
                ' The monthly yield is taken from the calculator only for an active plant.
                ' Otherwise Strom_PV is replaced as a whole, and the array 2 and 3 blocks are then
                ' skipped because they also require Aktiv.
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Januar = .DLL_Ergebnis.Januar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Februar = .DLL_Ergebnis.Februar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Maerz = .DLL_Ergebnis.Maerz
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.April = .DLL_Ergebnis.April
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Mai = .DLL_Ergebnis.Mai
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juni = .DLL_Ergebnis.Juni
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juli = .DLL_Ergebnis.Juli
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.August = .DLL_Ergebnis.August
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.September = .DLL_Ergebnis.September
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Oktober = .DLL_Ergebnis.Oktober
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.November = .DLL_Ergebnis.November
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Dezember = .DLL_Ergebnis.Dezember
                    ' The yearly value is copied from the calculator's own Jahr result, not summed
                    ' from the twelve months here.
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr = .DLL_Ergebnis.Jahr
                Else
                    ' Replaces the whole Strom_PV object with what Nullnummer(0) returns, rather
                    ' than zeroing each month field.
                    VB_Allgemein.Photovoltaikanlage.Strom_PV = Nullnummer(0)
                End If
                '----------------------------------
                'Berechnung PV 2
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True And VB_Allgemein.Photovoltaikanlage.Anzahl_Module_2 > 0 Then
                    ' This block is reached only when Aktiv is True and Anzahl_Module_2 is above
                    ' zero. When it is skipped, P_peak_2, P_peak_m_2, A_PV_2 and the _Lang_2 texts
                    ' are not touched and keep whatever they held before.
                    .Clear()
                    .DLL_Flaeche_Modul = VB_Allgemein.Photovoltaikanlage.Flaeche_Modul
                    .DLL_Peakleistung_Modul = VB_Allgemein.Photovoltaikanlage.Peakleistung_Modul
                    .DLL_Technologie = VB_Allgemein.Photovoltaikanlage.Technologie
                    .DLL_Zelltyp = VB_Allgemein.Photovoltaikanlage.Zelltyp
                    .DLL_Berechnung_Peakleistung = VB_Allgemein.Photovoltaikanlage.Berechnung_Peakleistung
                    .DLL_Anzahl_Modul = VB_Allgemein.Photovoltaikanlage.Anzahl_Module_2
                    .DLL_Himmelsrichtung = VB_Allgemein.Photovoltaikanlage.Himmelsrichtung_2
                    .DLL_Neigung = VB_Allgemein.Photovoltaikanlage.Neigung_2
                    .DLL_Art_Gebaeudeintegration = VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_2
                    .Berechnung()
                    VB_Allgemein.Photovoltaikanlage.Technologie_Lang = .DLL_Technologie_Lang
                    VB_Allgemein.Photovoltaikanlage.Zelltyp_Lang = .DLL_Zelltyp_Lang
                    VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_2 = .DLL_Himmelsrichtung_Lang
                    VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_2 = .DLL_Art_Gebaeudeintegration_Lang
                    VB_Allgemein.Photovoltaikanlage.P_peak_2 = .DLL_Peakleistung
                    VB_Allgemein.Photovoltaikanlage.P_peak_m_2 = .DLL_Peakleistung_25
                    VB_Allgemein.Photovoltaikanlage.A_PV_2 = .DLL_Flaeche

                    ' These lines add to the totals that array 1 started. For example, June yields
                    ' of 400 from array 1 and 250 from array 2 give Strom_PV.Juni = 650, and Jahr
                    ' is accumulated the same way.
                    VB_Allgemein.Photovoltaikanlage.P_peak += .DLL_Peakleistung
                    VB_Allgemein.Photovoltaikanlage.P_peak_m += .DLL_Peakleistung_25
                    VB_Allgemein.Photovoltaikanlage.A_PV += .DLL_Flaeche
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Januar += .DLL_Ergebnis.Januar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Februar += .DLL_Ergebnis.Februar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Maerz += .DLL_Ergebnis.Maerz
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.April += .DLL_Ergebnis.April
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Mai += .DLL_Ergebnis.Mai
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juni += .DLL_Ergebnis.Juni
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juli += .DLL_Ergebnis.Juli
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.August += .DLL_Ergebnis.August
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.September += .DLL_Ergebnis.September
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Oktober += .DLL_Ergebnis.Oktober
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.November += .DLL_Ergebnis.November
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Dezember += .DLL_Ergebnis.Dezember
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr += .DLL_Ergebnis.Jahr
                End If
                '----------------------------------
                'Berechnung PV 3
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True And VB_Allgemein.Photovoltaikanlage.Anzahl_Module_3 > 0 Then
                    ' Same sequence as array 2, using the _3 inputs. The same rule applies: with a
                    ' count of zero or less, the _3 result fields keep their earlier values.
                    .Clear()
                    .DLL_Flaeche_Modul = VB_Allgemein.Photovoltaikanlage.Flaeche_Modul
                    .DLL_Peakleistung_Modul = VB_Allgemein.Photovoltaikanlage.Peakleistung_Modul
                    .DLL_Technologie = VB_Allgemein.Photovoltaikanlage.Technologie
                    .DLL_Zelltyp = VB_Allgemein.Photovoltaikanlage.Zelltyp
                    .DLL_Berechnung_Peakleistung = VB_Allgemein.Photovoltaikanlage.Berechnung_Peakleistung
                    .DLL_Anzahl_Modul = VB_Allgemein.Photovoltaikanlage.Anzahl_Module_3
                    .DLL_Himmelsrichtung = VB_Allgemein.Photovoltaikanlage.Himmelsrichtung_3
                    .DLL_Neigung = VB_Allgemein.Photovoltaikanlage.Neigung_3
                    .DLL_Art_Gebaeudeintegration = VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_3
                    .Berechnung()
                    VB_Allgemein.Photovoltaikanlage.Technologie_Lang = .DLL_Technologie_Lang
                    VB_Allgemein.Photovoltaikanlage.Zelltyp_Lang = .DLL_Zelltyp_Lang
                    VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_3 = .DLL_Himmelsrichtung_Lang
                    VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_3 = .DLL_Art_Gebaeudeintegration_Lang
                    VB_Allgemein.Photovoltaikanlage.P_peak_3 = .DLL_Peakleistung
                    VB_Allgemein.Photovoltaikanlage.P_peak_m_3 = .DLL_Peakleistung_25
                    VB_Allgemein.Photovoltaikanlage.A_PV_3 = .DLL_Flaeche

                    ' After this block the totals are the sum of every array that ran, that is,
                    ' array 1 plus any of arrays 2 and 3 with a positive module count.
                    VB_Allgemein.Photovoltaikanlage.P_peak += .DLL_Peakleistung
                    VB_Allgemein.Photovoltaikanlage.P_peak_m += .DLL_Peakleistung_25
                    VB_Allgemein.Photovoltaikanlage.A_PV += .DLL_Flaeche
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Januar += .DLL_Ergebnis.Januar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Februar += .DLL_Ergebnis.Februar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Maerz += .DLL_Ergebnis.Maerz
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.April += .DLL_Ergebnis.April
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Mai += .DLL_Ergebnis.Mai
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juni += .DLL_Ergebnis.Juni
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juli += .DLL_Ergebnis.Juli
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.August += .DLL_Ergebnis.August
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.September += .DLL_Ergebnis.September
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Oktober += .DLL_Ergebnis.Oktober
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.November += .DLL_Ergebnis.November
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Dezember += .DLL_Ergebnis.Dezember
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr += .DLL_Ergebnis.Jahr
                End If

            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Alternative yield calculation with Class_15316_4_6. Only the first array's inputs are
    ''' passed, with no technology, cell type or peak-calculation setting. P_peak, P_peak_m and A_PV
    ''' are not written here, so they keep the values from any earlier run of the other routine.
    ''' </summary>
    Public Sub Berechnen_DIN_15316()
        '*************************************
        'Berechnung PV
        '*************************************
        Try
            '----------------------------------
            'Berechnung PV 1
            Dim O_PV As New DLL_18599.Class_15316_4_6
            ' As in the other routine, the shared constants are handed over before Clear and the
            ' inputs.
            O_PV.Konstante = VB_Konstante
            With O_PV
                .Clear()
                ' Only Anzahl_Module_1 and the _1 orientation, tilt and integration values are
                ' read. The second and third array settings have no effect on this result.
                .DLL_Anzahl_Modul = VB_Allgemein.Photovoltaikanlage.Anzahl_Module_1
                .DLL_Flaeche_Modul = VB_Allgemein.Photovoltaikanlage.Flaeche_Modul
                .DLL_Peakleistung_Modul = VB_Allgemein.Photovoltaikanlage.Peakleistung_Modul
                .DLL_Himmelsrichtung = VB_Allgemein.Photovoltaikanlage.Himmelsrichtung_1
                .DLL_Neigung = VB_Allgemein.Photovoltaikanlage.Neigung_1
                .DLL_Art_Gebaeudeintegration = VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_1
                ' Berechnung runs after all inputs are assigned. Only the orientation and
                ' integration long texts are read back before the yield.
                .Berechnung()
                VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_1 = .DLL_Himmelsrichtung_Lang
                VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_1 = .DLL_Art_Gebaeudeintegration_Lang


                ' The twelve monthly values are copied only for an active plant, each replacing
                ' the previous value rather than adding to it.
                If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Januar = .DLL_Ergebnis.Januar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Februar = .DLL_Ergebnis.Februar
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Maerz = .DLL_Ergebnis.Maerz
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.April = .DLL_Ergebnis.April
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Mai = .DLL_Ergebnis.Mai
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juni = .DLL_Ergebnis.Juni
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Juli = .DLL_Ergebnis.Juli
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.August = .DLL_Ergebnis.August
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.September = .DLL_Ergebnis.September
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Oktober = .DLL_Ergebnis.Oktober
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.November = .DLL_Ergebnis.November
                    VB_Allgemein.Photovoltaikanlage.Strom_PV.Dezember = .DLL_Ergebnis.Dezember
                Else
                    ' For an inactive plant, Strom_PV is replaced as a whole by the object
                    ' Nullnummer(0) returns, exactly as in the 18599 routine.
                    VB_Allgemein.Photovoltaikanlage.Strom_PV = Nullnummer(0)
                End If

            End With
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Module
