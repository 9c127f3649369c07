' Computes monthly and yearly energy figures for a building, mostly for photovoltaic yield. The
' partial class holds small helpers that fill, scale or sum twelve-month VarErgebnisse records.
' Class_18599_9_2018 is driven by the caller, who fills Konstante with climate data, sets the
' public DLL_ fields (Clear supplies some defaults) and then calls Berechnung. Berechnung
' interpolates tilt-dependent irradiance in Strahlungsintensitaet and turns it into monthly sums
' using the day counts. It then picks a system factor and peak power from the selection codes and
' writes DLL_Ergebnis and the readable _Lang labels. Every intermediate result lives in fields, so
' reading the outputs before Berechnung has run gives default or earlier values.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2018


    ''' <summary>
    ''' Climate data read by Tabelle_9_unbeheizt; it must hold the monthly outdoor temperatures
    ''' before that method is called.
    ''' </summary>
    Public Konstante As VarKonstante


    ''' <summary>
    ''' Returns 13 in every month. Jahr is left at its default, and Jahressumme over this result
    ''' gives 156.
    ''' </summary>
    Function Tabelle_5_unbeheizt() As VarErgebnisse

        With Tabelle_5_unbeheizt
            .Januar = 13
            .Februar = 13
            .Maerz = 13
            .April = 13
            .Mai = 13
            .Juni = 13
            .Juli = 13
            .August = 13
            .September = 13
            .Oktober = 13
            .November = 13
            .Dezember = 13
        End With

    End Function

    ''' <summary>
    ''' Picks a per-month value from the climate zone's outdoor temperature: above 15 gives 22,
    ''' otherwise 13, so exactly 15 still gives 13. A July mean of 17.5 yields 22 and a January of
    ''' -1.3 yields 13. Jahr is not set.
    ''' </summary>
    Function Tabelle_9_unbeheizt() As VarErgebnisse

        With Konstante.Klimazone.Aussentemperatur
            If .Januar > 15 Then Tabelle_9_unbeheizt.Januar = 22 Else Tabelle_9_unbeheizt.Januar = 13
            If .Februar > 15 Then Tabelle_9_unbeheizt.Februar = 22 Else Tabelle_9_unbeheizt.Februar = 13
            If .Maerz > 15 Then Tabelle_9_unbeheizt.Maerz = 22 Else Tabelle_9_unbeheizt.Maerz = 13
            If .April > 15 Then Tabelle_9_unbeheizt.April = 22 Else Tabelle_9_unbeheizt.April = 13
            If .Mai > 15 Then Tabelle_9_unbeheizt.Mai = 22 Else Tabelle_9_unbeheizt.Mai = 13
            If .Juni > 15 Then Tabelle_9_unbeheizt.Juni = 22 Else Tabelle_9_unbeheizt.Juni = 13
            If .Juli > 15 Then Tabelle_9_unbeheizt.Juli = 22 Else Tabelle_9_unbeheizt.Juli = 13
            If .August > 15 Then Tabelle_9_unbeheizt.August = 22 Else Tabelle_9_unbeheizt.August = 13
            If .September > 15 Then Tabelle_9_unbeheizt.September = 22 Else Tabelle_9_unbeheizt.September = 13
            If .Oktober > 15 Then Tabelle_9_unbeheizt.Oktober = 22 Else Tabelle_9_unbeheizt.Oktober = 13
            If .November > 15 Then Tabelle_9_unbeheizt.November = 22 Else Tabelle_9_unbeheizt.November = 13
            If .Dezember > 15 Then Tabelle_9_unbeheizt.Dezember = 22 Else Tabelle_9_unbeheizt.Dezember = 13
        End With

    End Function

    ''' <summary>
    ''' Hours between a start and an end time on a 24-hour clock, wrapping past midnight. 8 to 18
    ''' gives 10, 22 to 6 gives 24 - 22 + 6 = 8, and equal times give 0. An end above 24 with an
    ''' earlier start matches no branch, so the function returns its default of 0.
    ''' </summary>
    Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single

        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        If Ende > Anfang And Ende <= 24 Then Berechnung_Nutzungsdauer = Ende - Anfang
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende

    End Function
    ''' <summary>
    ''' Adds the twelve monthly values and ignores the input's Jahr field, so a stale annual value
    ''' never feeds into the total.
    ''' </summary>
    Function Jahressumme(Wert As VarErgebnisse) As Single

        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function
    ''' <summary>
    ''' Divides each month by Faktor, then recomputes Jahr from the new months rather than dividing
    ''' the old annual value. Jahr therefore always equals the sum of the returned months. With
    ''' Januar 500 and Faktor 1.25, Januar becomes 400.
    ''' </summary>
    Function Berechnung_Heizwert(Wert As VarErgebnisse, Faktor As Single) As VarErgebnisse


        With Berechnung_Heizwert
            .Januar = Wert.Januar / Faktor
            .Februar = Wert.Februar / Faktor
            .Maerz = Wert.Maerz / Faktor
            .April = Wert.April / Faktor
            .Mai = Wert.Mai / Faktor
            .Juni = Wert.Juni / Faktor
            .Juli = Wert.Juli / Faktor
            .August = Wert.August / Faktor
            .September = Wert.September / Faktor
            .Oktober = Wert.Oktober / Faktor
            .November = Wert.November / Faktor
            .Dezember = Wert.Dezember / Faktor

            ' Summing the function's own result reads the months just written, so this line must
            ' stay after all twelve assignments.
            .Jahr = Jahressumme(Berechnung_Heizwert)
        End With

    End Function
    ''' <summary>
    ''' Nutz, Normalnutzung and Normal are aliases for 1, and WE and Wohnungsnutzung are aliases for
    ''' 2, so comparing against any alias of a group behaves the same.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normalnutzung = Nutz
        Normal = Nutz
        WE = 2
        Wohnungsnutzung = WE
    End Enum
    ''' <summary>
    ''' Returns the smaller value; on a tie Wert1 is returned, which is numerically the same.
    ''' </summary>
    Function Math_Min(Wert1 As Single, Wert2 As Single) As Single

        On Error Resume Next
        If Wert1 <= Wert2 Then Math_Min = Wert1 Else Math_Min = Wert2

    End Function
    ''' <summary>
    ''' Returns the larger value; on a tie Wert1 is returned.
    ''' </summary>
    Function Math_Max(Wert1 As Single, Wert2 As Single) As Single

        On Error Resume Next
        If Wert1 >= Wert2 Then Math_Max = Wert1 Else Math_Max = Wert2

    End Function


End Class

Public Class Class_18599_9_2018

    ''' <summary>
    ''' Supplies the day counts and the per-orientation tilt coefficient rows read by Berechnung and
    ''' Strahlungsintensitaet; it must be filled before Berechnung runs.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    ''' <summary>
    ''' Area per module. Berechnung multiplies it by DLL_Anzahl_Modul, and Clear's 1.67 and 10 give
    ''' a total of 16.7.
    ''' </summary>
    Public DLL_Flaeche_Modul As Single
    Public DLL_Anzahl_Modul As Integer
    ''' <summary>
    ''' Peak power mode: 0 uses the per-module rating, 1 uses the DLL_Zelltyp coefficient times
    ''' area. Any other value leaves the previous peak power in place.
    ''' </summary>
    Public DLL_Berechnung_Peakleistung As Integer
    ''' <summary>
    ''' Per-module rating; in mode 0 it is divided by 1000 and multiplied by the module count.
    ''' </summary>
    Public DLL_Peakleistung_Modul As Single
    ''' <summary>
    ''' Technology code 0, 1 or 2; together with the ventilation code it picks the system factor.
    ''' </summary>
    Public DLL_Technologie As Integer
    ''' <summary>
    ''' Cell-type code 0 to 3, read only when the peak power mode is 1.
    ''' </summary>
    Public DLL_Zelltyp As Integer
    ''' <summary>
    ''' Ventilation code 0, 1 or 2, selecting a row of the system factor table.
    ''' </summary>
    Public DLL_Art_Gebaeudeintegration As Integer
    ''' <summary>
    ''' Tilt in degrees. It is interpolated between coefficient rows at 0, 30, 45, 60 and 90, and
    ''' values outside 0 to 90 fit no bracket.
    ''' </summary>
    Public DLL_Neigung As Integer
    ''' <summary>
    ''' Orientation code. Strahlungsintensitaet recognises -7 to 0, and Berechnung maps it to a
    ''' label through VarHimmelsrichtung_Solar.
    ''' </summary>
    Public DLL_Himmelsrichtung As Integer
    ''' <summary>
    ''' Tilted monthly intensity from Strahlungsintensitaet; its Jahr is not set there.
    ''' </summary>
    Private DLL_Strahlungsintensitaet_I_SOL As DLL_Structure.Class_Structure.VarErgebnisse
    ''' <summary>
    ''' Monthly sums: intensity times 0.024 times the month's day count, with Jahr as their total.
    ''' </summary>
    Private DLL_Strahlungsintensitaet_E_SOL As DLL_Structure.Class_Structure.VarErgebnisse
    ''' <summary>
    ''' Taken from the ventilation and technology table and kept between calls.
    ''' </summary>
    Private DLL_Systemleistungsfaktor As Single
    ''' <summary>
    ''' Area-based coefficient for peak power in mode 1, kept between calls.
    ''' </summary>
    Private DLL_Peakleistungskoeffizient As Single
    ''' <summary>
    ''' Total module area, written by Berechnung before the peak power step reads it.
    ''' </summary>
    Public DLL_Flaeche As Single
    Public DLL_Peakleistung As Single
    ''' <summary>
    ''' Peak power reduced by 10 percent; the monthly yield is scaled by this value, not by
    ''' DLL_Peakleistung.
    ''' </summary>
    Public DLL_Peakleistung_25 As Single
    ''' <summary>
    ''' Monthly yield and annual total, reset to zero at the start of each result step.
    ''' </summary>
    Public DLL_Ergebnis As DLL_Structure.Class_Structure.VarErgebnisse

    ''' <summary>
    ''' Readable labels set by Berechnung from the selection codes; a code that matches no case
    ''' leaves the earlier text in place.
    ''' </summary>
    Public DLL_Himmelsrichtung_Lang As String
    Public DLL_Art_Gebaeudeintegration_Lang As String
    Public DLL_Technologie_Lang As String
    Public DLL_Zelltyp_Lang As String

    ''' <summary>
    ''' The constructor sets nothing, so fields keep their type defaults until Clear or the caller
    ''' assigns them.
    ''' </summary>
    Sub New()

    End Sub
    ''' <summary>
    ''' Restores defaults only for module area, count, rating, ventilation, tilt and orientation.
    ''' Technology, peak mode, cell type, Konstante and all results keep their current values.
    ''' </summary>
    Public Sub Clear()

        DLL_Flaeche_Modul = 1.67
        DLL_Anzahl_Modul = 10
        DLL_Peakleistung_Modul = 220
        DLL_Art_Gebaeudeintegration = 0
        DLL_Neigung = 30
        DLL_Himmelsrichtung = 0

    End Sub

    ''' <summary>
    ''' Runs the yield chain in a fixed order: irradiance, monthly sums, system factor, area and
    ''' peak power, orientation label, then monthly yield. Each step reads fields written by an
    ''' earlier one, so the order must not change. Any exception is caught and discarded, which
    ''' leaves fields partly updated with no signal to the caller.
    ''' </summary>
    Public Sub Berechnung()

        Try

            ' Tilt and orientation are Integer fields passed into Single parameters.
            DLL_Strahlungsintensitaet_I_SOL = Strahlungsintensitaet(DLL_Neigung, DLL_Himmelsrichtung)

            ' Each month is intensity times 0.024 times the day count. An intensity of 100 in a
            ' 31-day month gives 100 * 0.024 * 31 = 74.4.
            With DLL_Strahlungsintensitaet_E_SOL
                .Januar = DLL_Strahlungsintensitaet_I_SOL.Januar * 0.024 * Konstante.Anzahl_Tage.Januar
                .Februar = DLL_Strahlungsintensitaet_I_SOL.Februar * 0.024 * Konstante.Anzahl_Tage.Februar
                .Maerz = DLL_Strahlungsintensitaet_I_SOL.Maerz * 0.024 * Konstante.Anzahl_Tage.Maerz
                .April = DLL_Strahlungsintensitaet_I_SOL.April * 0.024 * Konstante.Anzahl_Tage.April
                .Mai = DLL_Strahlungsintensitaet_I_SOL.Mai * 0.024 * Konstante.Anzahl_Tage.Mai
                .Juni = DLL_Strahlungsintensitaet_I_SOL.Juni * 0.024 * Konstante.Anzahl_Tage.Juni
                .Juli = DLL_Strahlungsintensitaet_I_SOL.Juli * 0.024 * Konstante.Anzahl_Tage.Juli
                .August = DLL_Strahlungsintensitaet_I_SOL.August * 0.024 * Konstante.Anzahl_Tage.August
                .September = DLL_Strahlungsintensitaet_I_SOL.September * 0.024 * Konstante.Anzahl_Tage.September
                .Oktober = DLL_Strahlungsintensitaet_I_SOL.Oktober * 0.024 * Konstante.Anzahl_Tage.Oktober
                .November = DLL_Strahlungsintensitaet_I_SOL.November * 0.024 * Konstante.Anzahl_Tage.November
                .Dezember = DLL_Strahlungsintensitaet_I_SOL.Dezember * 0.024 * Konstante.Anzahl_Tage.Dezember

                ' Jahr is summed here because Strahlungsintensitaet leaves it unset.
                .Jahr = Jahressumme(DLL_Strahlungsintensitaet_E_SOL)
            End With


            ' Factor table by ventilation (0 none, 1 moderate, 2 strong) and technology; for
            ' example, ventilation 1 with technology 0 gives 0.75. A ventilation code outside 0 to
            ' 2 matches no case and keeps the factor from the previous run, which is 0 on a fresh
            ' instance.
            Select Case DLL_Art_Gebaeudeintegration
                Case 0 'unbelüftet
                    Select Case DLL_Technologie
                        Case 0 'Kristallin, CIS, CdTe
                            DLL_Systemleistungsfaktor = 0.7
                            DLL_Technologie_Lang = "Kristallin, CIS, CdTe"
                        Case 1 'Amorph (triple), HIT
                            DLL_Systemleistungsfaktor = 0.75
                            DLL_Technologie_Lang = "Amorph (triple), HIT"
                        Case 2 'Organisch
                            DLL_Systemleistungsfaktor = 0.9
                            DLL_Technologie_Lang = "Organisch"
                    End Select
                    DLL_Art_Gebaeudeintegration_Lang = "Unbelüftete Module"
                Case 1 'mäßige Belüftung
                    Select Case DLL_Technologie
                        Case 0 'Kristallin, CIS, CdTe
                            DLL_Systemleistungsfaktor = 0.75
                            DLL_Technologie_Lang = "Kristallin, CIS, CdTe"
                        Case 1 'Amorph (triple), HIT
                            DLL_Systemleistungsfaktor = 0.77
                            DLL_Technologie_Lang = "Amorph (triple), HIT"
                        Case 2 'Organisch
                            DLL_Systemleistungsfaktor = 0.89
                            DLL_Technologie_Lang = "Organisch"
                    End Select
                    DLL_Art_Gebaeudeintegration_Lang = "Mäßig belüftete Module"
                Case 2 'Starke Belüftung
                    Select Case DLL_Technologie
                        Case 0 'Kristallin, CIS, CdTe
                            DLL_Systemleistungsfaktor = 0.8
                            DLL_Technologie_Lang = "Kristallin, CIS, CdTe"
                        Case 1 'Amorph (triple), HIT
                            DLL_Systemleistungsfaktor = 0.8
                            DLL_Technologie_Lang = "Amorph (triple), HIT"
                        Case 2 'Organisch
                            DLL_Systemleistungsfaktor = 0.88
                            DLL_Technologie_Lang = "Organisch"
                    End Select
                    DLL_Art_Gebaeudeintegration_Lang = "Stark belüftete Module"
            End Select

            ' This must run before the peak power step, because mode 1 multiplies by this area.
            DLL_Flaeche = DLL_Flaeche_Modul * DLL_Anzahl_Modul

            ' Mode 0 example: 220 / 1000 * 10 = 2.2. Mode 1 example: 0.182 * 16.7 = about 3.04.
            Select Case DLL_Berechnung_Peakleistung
                Case 0 'Angabe des Herstellers
                    DLL_Peakleistung = DLL_Peakleistung_Modul / 1000 * DLL_Anzahl_Modul
                    DLL_Zelltyp_Lang = "Herstellerangaben"
                Case 1 'Aufgrund der Zelltypen
                    ' An unmatched cell type keeps the coefficient from an earlier call, but the
                    ' peak power is still recomputed from it below.
                    Select Case DLL_Zelltyp
                        Case 0 'Monokristallines Silizium
                            DLL_Peakleistungskoeffizient = 0.135
                            DLL_Zelltyp_Lang = "Monokristallines Silizium (bis 2016)"
                        Case 1 'Monokristallines Silizium
                            DLL_Peakleistungskoeffizient = 0.182
                            DLL_Zelltyp_Lang = "Monokristallines Silizium (ab 2017)"
                        Case 2 'Polykristallines Silizium
                            DLL_Peakleistungskoeffizient = 0.125
                            DLL_Zelltyp_Lang = "Polykristallines Silizium (bis 2016)"
                        Case 3 'Polykristallines Silizium
                            DLL_Peakleistungskoeffizient = 0.166
                            DLL_Zelltyp_Lang = "Polykristallines Silizium (ab 2017)"
                    End Select

                    DLL_Peakleistung = DLL_Peakleistungskoeffizient * DLL_Flaeche
            End Select

            ' With a peak of 2.2 this gives 2.2 * 0.9 = 1.98.
            DLL_Peakleistung_25 = DLL_Peakleistung * 0.9

            ' Only the label depends on this mapping, since the numeric orientation has already
            ' been used for irradiance. A value matching none of the listed members leaves the
            ' label unchanged.
            Select Case DLL_Himmelsrichtung
                Case VarHimmelsrichtung_Solar.Nord
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Nord
                Case VarHimmelsrichtung_Solar.West
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_West
                Case VarHimmelsrichtung_Solar.Sued
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Sued
                Case VarHimmelsrichtung_Solar.Ost
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Ost
                Case VarHimmelsrichtung_Solar.Nord_West
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                Case VarHimmelsrichtung_Solar.Sued_West
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                Case VarHimmelsrichtung_Solar.Nord_Ost
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                Case VarHimmelsrichtung_Solar.Sued_Ost
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
            End Select

            ' Zeroing first means every month and Jahr start from 0, even if DLL_Ergebnis held an
            ' earlier result.
            DLL_Ergebnis = Nullnummer(0)

            'Berechnung
            With DLL_Ergebnis
                ' Monthly yield is the monthly sum times the reduced peak power times the system
                ' factor; dividing by 1 does not change the value. With 74.4, 1.98 and 0.7 the
                ' result is 74.4 * 1.98 * 0.7 ≈ 103.12.
                .Januar = DLL_Strahlungsintensitaet_E_SOL.Januar * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Februar = DLL_Strahlungsintensitaet_E_SOL.Februar * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Maerz = DLL_Strahlungsintensitaet_E_SOL.Maerz * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .April = DLL_Strahlungsintensitaet_E_SOL.April * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Mai = DLL_Strahlungsintensitaet_E_SOL.Mai * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Juni = DLL_Strahlungsintensitaet_E_SOL.Juni * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Juli = DLL_Strahlungsintensitaet_E_SOL.Juli * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .August = DLL_Strahlungsintensitaet_E_SOL.August * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .September = DLL_Strahlungsintensitaet_E_SOL.September * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Oktober = DLL_Strahlungsintensitaet_E_SOL.Oktober * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .November = DLL_Strahlungsintensitaet_E_SOL.November * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                .Dezember = DLL_Strahlungsintensitaet_E_SOL.Dezember * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
                ' Jahr is summed from the months just written, so it must stay after them.
                .Jahr = Jahressumme(DLL_Ergebnis)
            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a monthly intensity for a tilt and orientation. It loads the orientation's
    ''' coefficient rows for 30, 45, 60 and 90 degrees plus the shared horizontal row, picks the
    ''' tilt bracket and interpolates linearly between the two bounding rows. Exceptions are
    ''' swallowed, so the function returns whatever months were set before the failure.
    ''' </summary>
    Function Strahlungsintensitaet(Neigung As Single, Himmelsrichtung As Single) As VarErgebnisse

        Dim Intensitaet_0_Januar As Single
        Dim Intensitaet_0_Juli As Single
        Dim Intensitaet_0_September As Single
        Dim Intensitaet_90_Januar As Single
        Dim Intensitaet_90_Juli As Single
        Dim Intensitaet_90_September As Single

        Dim Delta_X As Single
        Dim Delta_Neigung As Single
        Dim Solar_Start As VarErgebnisse
        Dim Solar_End As VarErgebnisse

        Dim Koeffizient As VarSolar

        Try

            ' Codes -7, -1, -3, -4, -6, 0, -2 and -5 select the N, NO, NW, O, W, SO, SW and S
            ' rows, so Clear's default of 0 selects SO. Solar_0 always comes from the horizontal
            ' row. Any other code leaves Koeffizient at its default.
            Select Case Himmelsrichtung
                Case -7
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.N.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.N.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.N.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.N.September
                Case -1
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.NO.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.NO.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.NO.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.NO.September
                Case -3
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.NW.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.NW.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.NW.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.NW.September
                Case -4
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.O.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.O.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.O.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.O.September
                Case -6
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.W.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.W.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.W.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.W.September
                Case 0
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.SO.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.SO.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.SO.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.SO.September
                Case -2
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.SW.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.SW.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.SW.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.SW.September
                Case -5
                    Koeffizient.Solar_0 = Konstante.Klimazone.Solar_0
                    Koeffizient.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Koeffizient.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Koeffizient.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Koeffizient.Solar_90 = Konstante.Klimazone.S.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.S.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.S.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.S.September
            End Select


            ' Each bracket includes its upper bound, so a tilt of 30 uses 0 to 30 and 45 uses 30
            ' to 45. Delta_X is the bracket width and Delta_Neigung its lower edge. A tilt below 0
            ' or above 90 matches no bracket, so Delta_X stays 0 and the start and end rows stay
            ' unassigned.
            If Neigung >= 0 And Neigung <= 30 Then 'Solar 0 - Solar 30
                Delta_X = 30
                Delta_Neigung = 0
                Solar_Start = Koeffizient.Solar_0
                Solar_End = Koeffizient.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then 'Solar 30 - solar 45
                Delta_X = 15
                Delta_Neigung = 30
                Solar_Start = Koeffizient.Solar_30
                Solar_End = Koeffizient.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then 'Solar 45 - 60
                Delta_X = 15
                Delta_Neigung = 45
                Solar_Start = Koeffizient.Solar_45
                Solar_End = Koeffizient.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then 'Solar 60 - 90
                Delta_X = 30
                Delta_Neigung = 60
                Solar_Start = Koeffizient.Solar_60
                Solar_End = Koeffizient.Solar_90
            End If

            ' Linear interpolation from the lower row toward the upper one. With tilt 40, a
            ' 30-degree value of 50 and a 45-degree value of 40: 50 - (50 - 40) / 15 * (40 - 30) ≈
            ' 43.33. At the lower edge of a bracket the result equals Solar_Start.
            With Strahlungsintensitaet
                .Januar = Solar_Start.Januar - (Solar_Start.Januar - Solar_End.Januar) / Delta_X * (Neigung - Delta_Neigung)
                ' Negative results are mirrored to positive, so an interpolated -2 becomes 2;
                ' every month below gets the same treatment.
                If .Januar < 0 Then .Januar = .Januar * -1
                .Februar = Solar_Start.Februar - (Solar_Start.Februar - Solar_End.Februar) / Delta_X * (Neigung - Delta_Neigung)
                If .Februar < 0 Then .Februar = .Februar * -1
                .Maerz = Solar_Start.Maerz - (Solar_Start.Maerz - Solar_End.Maerz) / Delta_X * (Neigung - Delta_Neigung)
                If .Maerz < 0 Then .Maerz = .Maerz * -1
                .April = Solar_Start.April - (Solar_Start.April - Solar_End.April) / Delta_X * (Neigung - Delta_Neigung)
                If .April < 0 Then .April = .April * -1
                .Mai = Solar_Start.Mai - (Solar_Start.Mai - Solar_End.Mai) / Delta_X * (Neigung - Delta_Neigung)
                If .Mai < 0 Then .Mai = .Mai * -1
                .Juni = Solar_Start.Juni - (Solar_Start.Juni - Solar_End.Juni) / Delta_X * (Neigung - Delta_Neigung)
                If .Juni < 0 Then .Juni = .Juni * -1
                .Juli = Solar_Start.Juli - (Solar_Start.Juli - Solar_End.Juli) / Delta_X * (Neigung - Delta_Neigung)
                If .Juli < 0 Then .Juli = .Juli * -1
                .August = Solar_Start.August - (Solar_Start.August - Solar_End.August) / Delta_X * (Neigung - Delta_Neigung)
                If .August < 0 Then .August = .August * -1
                .September = Solar_Start.September - (Solar_Start.September - Solar_End.September) / Delta_X * (Neigung - Delta_Neigung)
                If .September < 0 Then .September = .September * -1
                .Oktober = Solar_Start.Oktober - (Solar_Start.Oktober - Solar_End.Oktober) / Delta_X * (Neigung - Delta_Neigung)
                If .Oktober < 0 Then .Oktober = .Oktober * -1
                .November = Solar_Start.November - (Solar_Start.November - Solar_End.November) / Delta_X * (Neigung - Delta_Neigung)
                If .November < 0 Then .November = .November * -1
                .Dezember = Solar_Start.Dezember - (Solar_Start.Dezember - Solar_End.Dezember) / Delta_X * (Neigung - Delta_Neigung)
                If .Dezember < 0 Then .Dezember = .Dezember * -1
            End With

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Returns a record with all twelve months and Jahr set to Wert; Berechnung calls it with 0 to
    ''' reset the result.
    ''' </summary>
    Function Nullnummer(Wert As Single) As VarErgebnisse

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
            .Jahr = Wert
        End With

    End Function

    ''' <summary>
    ''' Adds the twelve months of Wert and ignores its Jahr field; Berechnung uses it for both the
    ''' monthly-sum total and the yield total.
    ''' </summary>
    Function Jahressumme(Wert As VarErgebnisse) As Single

        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function

End Class
