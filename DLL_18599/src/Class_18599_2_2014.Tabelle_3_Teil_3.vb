Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014
    ''' <summary>
    ''' Returns twelve monthly values taken from tables keyed by supply-air temperature and daily
    ''' operating hours. The temperature tables use 2 K bands from 14 to 22 °C. Up to 12 hours, only
    ''' the 12-hour rows are used. From 12 to 24 hours, the result is blended linearly from the
    ''' 12-hour rows toward the 24-hour rows. If Zulufttemperatur is below 14 or above 22,
    ''' Betriebszeit is above 24, or either input is NaN, every comparison fails and no month is
    ''' assigned.
    ''' </summary>
    Function Tabelle_3_Teil_3(ByVal Betriebszeit As Single,
                    ByVal Zulufttemperatur As Single) As VarErgebnisse

        ' neu is the only object that leaves the function. The other four are scratch tables
        ' refilled by whichever band branch runs.
        Dim neu As New VarErgebnisse
        ' unterer holds the table value at the lower band edge temp_u, and oberer holds the value
        ' at temp_u + delta. The interpolation therefore moves from unterer toward oberer as
        ' Zulufttemperatur rises.
        Dim unterer As New VarErgebnisse
        ' Both scratch tables are created anew on each call, so no row values carry over from an
        ' earlier call. Each temperature branch, in either hours range, assigns all twelve months
        ' of unterer and oberer before its formulas read them. No formula therefore reads a month
        ' that its own branch left unset.
        Dim oberer As New VarErgebnisse
        ' The 24-hour rows follow the same naming: vorteilung_unterer holds the value at temp_u
        ' and vorteilung_oberer the value at temp_u + delta. Both are read only in the
        ' 12 to 24 hour branch.
        Dim vorteilung_unterer As New VarErgebnisse
        ' When Betriebszeit is 12 or less, neither 24-hour table is assigned, and both are
        ' discarded at return. In each 12 to 24 hour band branch, all twelve months of both tables
        ' are filled before the blended formulas run.
        Dim vorteilung_oberer As New VarErgebnisse

        ' Every band spans exactly delta kelvin (14-16, 16-18, 18-20, 20-22). The division by
        ' delta relies on that, so band widths and delta must change together.
        Dim delta As Single = 2 'Faktor für Interpolation
        ' Set to the lower edge of the chosen band just before the month formulas, so
        ' (Zulufttemperatur - temp_u) runs from 0 to delta.
        Dim temp_u As Single 'Wertezwischenspeicherung

        ' wenn Betriebszeit <= 12 h

        If Betriebszeit <= 12 Then

            ' wenn Zulufttemperatur zwischen 14 und 16 °C

            If Zulufttemperatur >= 14 And Zulufttemperatur <= 16 Then 'nach S.12

                ' Band 14-16 °C with 12-hour rows. Any Betriebszeit of 12 or less, including zero
                ' or negative values, uses these rows with no scaling by hours. At exactly 16 °C
                ' this branch wins because the If chain takes the first match. The result still
                ' equals what the 16-18 band gives at 16, because every oberer here equals the
                ' next band's unterer. Keep those shared edge values equal, or results jump at 16,
                ' 18 and 20 °C.
                unterer.Januar = 14
                ' Every 12-hour entry of this band is at least its edge temperature, 14 for
                ' unterer and 16 for oberer. The two interpolation weights sum to one, so each
                ' month's result in this band is never below Zulufttemperatur.
                oberer.Januar = 16
                unterer.Februar = 14
                oberer.Februar = 16
                unterer.Maerz = 14
                oberer.Maerz = 16
                ' April climbs 1.3 K across the 2 K band, a slope of 0.65 per kelvin of supply
                ' air. Its lead over Zulufttemperatur therefore shrinks from 1.6 K at 14 °C to 0.9
                ' K at 16 °C.
                unterer.April = 15.6
                oberer.April = 16.9
                ' May spans 0.9 K in this band. At 14.5 °C: 17.9 + 0.9 / 2 * 0.5 = 18.125.
                unterer.Mai = 17.9
                oberer.Mai = 18.8
                ' June moves only 0.4 K over the whole band: 19.2 at 14 °C, 19.4 at 15 °C and 19.6
                ' at 16 °C.
                unterer.Juni = 19.2
                oberer.Juni = 19.6
                ' July and August are almost flat here, with spans of 0.2 K and 0.1 K. Their
                ' results stay between 21.3 and 21.5 for any supply temperature from 14 to 16 °C.
                unterer.Juli = 21.3
                oberer.Juli = 21.5
                unterer.August = 21.4
                oberer.August = 21.5
                ' September rises 0.8 K across the band. At 15.5 °C: 18.8 + 0.8 / 2 * 1.5 = 19.4.
                unterer.September = 18.8
                oberer.September = 19.6
                ' October spans 1.6 K, steeper than any month from April to September in this
                ' band. At 14.5 °C: 14.8 + 1.6 / 2 * 0.5 = 15.2.
                unterer.Oktober = 14.8
                oberer.Oktober = 16.4
                ' November lies 0.2 K above the lower edge and 0.1 K above the upper edge. Between
                ' them the offset changes linearly, so November's result stays within 0.2 K of
                ' Zulufttemperatur across the band.
                unterer.November = 14.2
                oberer.November = 16.1
                ' December carries the same pair as January to March, here and in every other
                ' band, in both the 12-hour and the 24-hour rows. For any assigned input these
                ' four months return identical values.
                unterer.Dezember = 14
                oberer.Dezember = 16

                ' Must equal this band's lower edge. At 14 °C the result is exactly unterer; at 16
                ' °C it is exactly oberer.
                temp_u = 14
                ' Linear interpolation: unterer + (oberer - unterer) / delta * (Zulufttemperatur -
                ' temp_u). Example, April at 15 °C: 15.6 + (16.9 - 15.6) / 2 * 1 = 16.25. In
                ' January to March and December, both rows equal the band edges, so the result
                ' there equals Zulufttemperatur itself.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u)
                ' The twelve assignments are independent. Each reads only its own month's pair,
                ' temp_u and Zulufttemperatur, so their order does not matter. temp_u must already
                ' hold this band's edge when they run. The factor (Zulufttemperatur - temp_u) /
                ' delta is the position within the band, for example 0.25 at 14.5 °C.
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u)
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u)
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u)
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u)
                ' June at 15.5 °C: 19.2 + 0.4 / 2 * 1.5 = 19.5.
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u)
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u)
                ' August at 14.6 °C: 21.4 + 0.1 / 2 * 0.6 = 21.43. That is a shift of only 0.03 K
                ' for 0.6 K more supply air.
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u)
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u)
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u)
                ' November at 15 °C: 14.2 + 1.9 / 2 * 1 = 15.15.
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u)
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u)

            elseIf Zulufttemperatur >= 16 And Zulufttemperatur <= 18 Then

                ' Band 16-18 °C with 12-hour rows. Each unterer value equals the oberer value of
                ' the 14-16 band, and each oberer value equals the unterer value of the 18-20
                ' band.
                unterer.Januar = 16
                ' Every 12-hour entry of this band is at least its edge temperature, 16 or 18.
                ' Results here are therefore again never below Zulufttemperatur.
                oberer.Januar = 18
                unterer.Februar = 16
                oberer.Februar = 18
                unterer.Maerz = 16
                oberer.Maerz = 18
                ' April spans 1.5 K here, a slope of 0.75 per kelvin, steeper than the 0.65 of the
                ' band below. April's offset above supply air narrows from 0.9 K at 16 °C to 0.4 K
                ' at 18 °C.
                unterer.April = 16.9
                oberer.April = 18.4
                ' May spans 1.0 K. At 16.4 °C: 18.8 + 1.0 / 2 * 0.4 = 19.0.
                unterer.Mai = 18.8
                oberer.Mai = 19.8
                unterer.Juni = 19.6
                oberer.Juni = 20.2
                ' In this band July and August carry the same 12-hour pair, 21.5 and 21.9. For 16
                ' to 18 °C at 12 hours or less they return identical values.
                unterer.Juli = 21.5
                oberer.Juli = 21.9
                unterer.August = 21.5
                oberer.August = 21.9
                unterer.September = 19.6
                oberer.September = 20.6
                ' October spans 1.8 K. At 17.5 °C: 16.4 + 1.8 / 2 * 1.5 = 17.75.
                unterer.Oktober = 16.4
                oberer.Oktober = 18.2
                ' November starts 0.1 K above 16 °C and ends exactly on 18. At the top of this
                ' band it equals Zulufttemperatur.
                unterer.November = 16.1
                oberer.November = 18
                unterer.Dezember = 16
                oberer.Dezember = 18

                ' Lower edge of the 16-18 band; it must move together with the branch condition.
                temp_u = 16
                ' Example, April at 17 °C: 16.9 + (18.4 - 16.9) / 2 * 1 = 17.65.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u)
                ' The position factor is 0 at 16 °C and 1 at 18 °C. At 16.5 °C it is (16.5 - 16) /
                ' 2 = 0.25, a quarter of the way from unterer to oberer.
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u)
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u)
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u)
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u)
                ' June at 17.5 °C: 19.6 + 0.6 / 2 * 1.5 = 20.05.
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u)
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u)
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u)
                ' September at 16.8 °C: 19.6 + 1.0 / 2 * 0.8 = 20.0.
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u)
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u)
                ' November at 17 °C: 16.1 + 1.9 / 2 * 1 = 17.05.
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u)
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u)

            elseIf Zulufttemperatur >= 18 And Zulufttemperatur <= 20 Then

                ' Band 18-20 °C with 12-hour rows. At exactly 18 °C the previous branch already
                ' matched; that gives the same values because the edge rows are shared.
                unterer.Januar = 18
                ' All entries of this band are at least their edges, 18 and 20. At 20 °C,
                ' November, December and January to March all equal 20. The months from April to
                ' October stay above it.
                oberer.Januar = 20
                unterer.Februar = 18
                oberer.Februar = 20
                unterer.Maerz = 18
                oberer.Maerz = 20
                ' April spans 1.8 K here, a slope of 0.9. At 19.5 °C: 18.4 + 1.8 / 2 * 1.5 =
                ' 19.75.
                unterer.April = 18.4
                oberer.April = 20.2
                ' May rises 1.2 K across this band, from 19.8 to 21.
                unterer.Mai = 19.8
                oberer.Mai = 21
                ' June spans 1.0 K, from 20.2 to 21.2. At 19 °C it is 20.7.
                unterer.Juni = 20.2
                oberer.Juni = 21.2
                unterer.Juli = 21.9
                oberer.Juli = 22.7
                ' July and August start together at 21.9 and part by the upper edge: July rises
                ' 0.8 K and August 0.7 K.
                unterer.August = 21.9
                oberer.August = 22.6
                ' September spans 1.2 K. At 20 °C it reaches 21.8, the lower value of the 20-22
                ' band.
                unterer.September = 20.6
                oberer.September = 21.8
                ' October spans 1.9 K and ends only 0.1 K above the 20 °C edge.
                unterer.Oktober = 18.2
                oberer.Oktober = 20.1
                unterer.November = 18
                oberer.November = 20
                unterer.Dezember = 18
                oberer.Dezember = 20

                ' Lower edge of the 18-20 band.
                temp_u = 18
                ' The position factor at 18.5 °C is (18.5 - 18) / 2 = 0.25.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u)
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u)
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u)
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u)
                ' May at 18.5 °C: 19.8 + 1.2 / 2 * 0.5 = 20.1.
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u)
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u)
                ' Example, July at 19 °C: 21.9 + (22.7 - 21.9) / 2 * 1 = 22.3.
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u)
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u)
                ' September at 19.5 °C: 20.6 + 1.2 / 2 * 1.5 = 21.5.
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u)
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u)
                ' November's pair here is 18 and 20, equal to the band edges. Like January, it
                ' returns Zulufttemperatur throughout this band.
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u)
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u)

            elseIf Zulufttemperatur >= 20 And Zulufttemperatur <= 22 Then

                ' Band 20-22 °C, the last band. Above 22 °C no branch exists and no month is
                ' assigned.
                unterer.Januar = 20
                ' At 22 °C, April, October, November, December and January to March all reach 22
                ' in the 12-hour rows. Only May to September stay above it, with August highest at
                ' 23.7.
                oberer.Januar = 22
                unterer.Februar = 20
                oberer.Februar = 22
                unterer.Maerz = 20
                oberer.Maerz = 22
                ' April spans 1.8 K in this band. At 21 °C: 20.2 + 1.8 / 2 * 1 = 21.1.
                unterer.April = 20.2
                oberer.April = 22
                unterer.Mai = 21
                oberer.Mai = 22.4
                unterer.Juni = 21.2
                oberer.Juni = 22.6
                ' July spans 0.9 K and August 1.1 K, so the two meet at 21 °C. There July is 22.7
                ' + 0.45 = 23.15 and August is 22.6 + 0.55 = 23.15. Above 21 °C August is the
                ' higher.
                unterer.Juli = 22.7
                oberer.Juli = 23.6
                unterer.August = 22.6
                oberer.August = 23.7
                ' September spans 1.4 K. At 21.5 °C: 21.8 + 1.4 / 2 * 1.5 = 22.85.
                unterer.September = 21.8
                oberer.September = 23.2
                ' October starts 0.1 K above the 20 °C edge and ends exactly on 22.
                unterer.Oktober = 20.1
                oberer.Oktober = 22
                unterer.November = 20
                oberer.November = 22
                unterer.Dezember = 20
                oberer.Dezember = 22

                ' Lower edge of the 20-22 band. At 22 °C the result is exactly oberer.
                temp_u = 20
                ' The position factor at 21.2 °C is (21.2 - 20) / 2 = 0.6.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u)
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u)
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u)
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u)
                ' May at 20.5 °C: 21 + 1.4 / 2 * 0.5 = 21.35.
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u)
                ' June at 21.5 °C: 21.2 + 1.4 / 2 * 1.5 = 22.25.
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u)
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u)
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u)
                ' September at 20.4 °C: 21.8 + 1.4 / 2 * 0.4 = 22.08.
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u)
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u)
                ' November's pair is 20 and 22, so at 21 °C it returns 21. This is the last month
                ' assigned for 12 hours or less.
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u)
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u)

            End If

            ' 12>= wenn Betriebszeit <= 24

        elseIf Betriebszeit >= 12 And Betriebszeit <= 24 Then

            ' wenn Zulufttemperatur zwischen 14 und 16 °C

            If Zulufttemperatur >= 14 And Zulufttemperatur <= 16 Then

                ' Betriebszeit between 12 and 24 hours. Exactly 12 was already taken by the first
                ' branch, which gives the same result because the hour blend below reduces to the
                ' 12-hour value at 12. These unterer and oberer rows repeat the 12-hour rows of
                ' the first branch and must stay identical to them, or results jump at 12 hours.
                unterer.Januar = 14
                ' In this branch the hour factor (Betriebszeit - 12) / 12 is just above 0 for
                ' hours just above 12 and reaches 1 at 24. At 18 h it is 0.5; at 21 h it is 0.75.
                oberer.Januar = 16
                unterer.Februar = 14
                oberer.Februar = 16
                unterer.Maerz = 14
                oberer.Maerz = 16
                ' April's 12-hour value at 14 °C is 15.6, against 14.9 in the 24-hour rows. That
                ' gap of 0.7 K is the most that hours can lower April at this edge.
                unterer.April = 15.6
                oberer.April = 16.9
                unterer.Mai = 17.9
                oberer.Mai = 18.8
                unterer.Juni = 19.2
                oberer.Juni = 19.6
                ' July has the widest gap between the two tables in this band: 1.8 K at 14 °C
                ' (21.3 against 19.5) and 1.6 K at 16 °C (21.5 against 19.9). Longer operating
                ' hours lower July more than any other month here.
                unterer.Juli = 21.3
                oberer.Juli = 21.5
                unterer.August = 21.4
                oberer.August = 21.5
                unterer.September = 18.8
                oberer.September = 19.6
                unterer.Oktober = 14.8
                oberer.Oktober = 16.4
                unterer.November = 14.2
                oberer.November = 16.1
                unterer.Dezember = 14
                oberer.Dezember = 16

                ' 24-hour rows for the 14-16 °C band. At Betriebszeit = 24 the result equals these
                ' rows interpolated by temperature. In January to March and December they equal
                ' the band edges, so those months still return Zulufttemperatur for any hours.
                vorteilung_unterer.Januar = 14
                ' In this band every 24-hour entry is at most the 12-hour entry for the same month
                ' and edge, and at least the edge temperature. The blended result therefore lies
                ' between Zulufttemperatur and the 12-hour value. It does not rise as Betriebszeit
                ' goes from 12 toward 24.
                vorteilung_oberer.Januar = 16
                vorteilung_unterer.Februar = 14
                vorteilung_oberer.Februar = 16
                vorteilung_unterer.Maerz = 14
                vorteilung_oberer.Maerz = 16
                ' April's 24-hour slope is (16.5 - 14.9) / 2 = 0.8, steeper than its 12-hour slope
                ' of 0.65. The hour effect on April shrinks from 0.7 K at 14 °C to 0.4 K at 16 °C.
                vorteilung_unterer.April = 14.9
                vorteilung_oberer.April = 16.5
                vorteilung_unterer.Mai = 16.5
                vorteilung_oberer.Mai = 17.7
                vorteilung_unterer.Juni = 17.6
                vorteilung_oberer.Juni = 18.3
                ' July's 24-hour rows rise only 0.4 K across the band, from 19.5 to 19.9.
                vorteilung_unterer.Juli = 19.5
                vorteilung_oberer.Juli = 19.9
                vorteilung_unterer.August = 19.8
                vorteilung_oberer.August = 20.1
                vorteilung_unterer.September = 17.5
                vorteilung_oberer.September = 18.5
                ' October's 24-hour rows sit 0.3 K and 0.2 K below its 12-hour rows. Operating
                ' hours shift October by at most 0.3 K in this band.
                vorteilung_unterer.Oktober = 14.5
                vorteilung_oberer.Oktober = 16.2
                ' November's 24-hour rows sit 0.1 K below its 12-hour rows at both edges. Hours
                ' shift November by at most 0.1 K here.
                vorteilung_unterer.November = 14.1
                vorteilung_oberer.November = 16
                vorteilung_unterer.Dezember = 14
                vorteilung_oberer.Dezember = 16

                ' Same lower edge as the matching 12-hour band; both tables are interpolated with
                ' this one temp_u.
                temp_u = 14
                ' Let A be the 12-hour value interpolated by temperature and B the 24-hour value
                ' interpolated the same way. The result is A - (A - B) / 12 * (Betriebszeit - 12),
                ' linear from A at 12 h to B at 24 h. A is written out twice, so both copies must
                ' change together. Example, July at 15 °C and 18 h: A = 21.3 + 0.2 / 2 * 1 = 21.4,
                ' B = 19.5 + 0.4 / 2 * 1 = 19.7, result = 21.4 - 1.7 / 12 * 6 = 20.55. Because the
                ' arithmetic is Single, the returned value lies only near 20.55.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                   ((unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Januar + (vorteilung_oberer.Januar - vorteilung_unterer.Januar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' Each blended line names its month nine times, across unterer, oberer,
                ' vorteilung_unterer and vorteilung_oberer. All nine must name the same month, or
                ' the line silently mixes two months' rows.
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Februar + (vorteilung_oberer.Februar - vorteilung_unterer.Februar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Maerz + (vorteilung_oberer.Maerz - vorteilung_unterer.Maerz) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' April at 14 °C and 24 h: A = 15.6, B = 14.9, result = 15.6 - 0.7 / 12 * 12 =
                ' 14.9.
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.April + (vorteilung_oberer.April - vorteilung_unterer.April) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Mai + (vorteilung_oberer.Mai - vorteilung_unterer.Mai) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' June at 16 °C and 14 h: A = 19.6, B = 18.3, result = 19.6 - 1.3 / 12 * 2 ≈
                ' 19.38.
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                   ((unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Juni + (vorteilung_oberer.Juni - vorteilung_unterer.Juni) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Juli + (vorteilung_oberer.Juli - vorteilung_unterer.Juli) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' August at 14 °C and 18 h: A = 21.4, B = 19.8, result = 21.4 - 1.6 / 12 * 6 =
                ' 20.6.
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.August + (vorteilung_oberer.August - vorteilung_unterer.August) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.September + (vorteilung_oberer.September - vorteilung_unterer.September) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' October at 14 °C and 13 h: A = 14.8, B = 14.5, result = 14.8 - 0.3 / 12 * 1 =
                ' 14.775.
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Oktober + (vorteilung_oberer.Oktober - vorteilung_unterer.Oktober) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' November at 15 °C and 24 h: A = 14.2 + 1.9 / 2 * 1 = 15.15, B = 14.1 + 1.9 / 2 *
                ' 1 = 15.05, so the result is 15.05.
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.November + (vorteilung_oberer.November - vorteilung_unterer.November) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                    ((unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                     (vorteilung_unterer.Dezember + (vorteilung_oberer.Dezember - vorteilung_unterer.Dezember) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))

            elseIf Zulufttemperatur >= 16 And Zulufttemperatur <= 18 Then

                ' 12-hour rows for 16-18 °C, identical to the 16-18 band of the first branch.
                unterer.Januar = 16
                ' Band 16-18 for 12 to 24 hours. At exactly 16 °C the 14-16 branch runs instead.
                ' The shared edge rows make both branches give the same value there.
                oberer.Januar = 18
                unterer.Februar = 16
                oberer.Februar = 18
                unterer.Maerz = 16
                oberer.Maerz = 18
                ' April's gap between the 12-hour and 24-hour rows is 0.4 K at 16 °C (16.9 against
                ' 16.5) and 0.2 K at 18 °C (18.4 against 18.2).
                unterer.April = 16.9
                oberer.April = 18.4
                unterer.Mai = 18.8
                oberer.Mai = 19.8
                unterer.Juni = 19.6
                oberer.Juni = 20.2
                ' July's gap between the two tables is 1.6 K at 16 °C and 1.3 K at 18 °C, still
                ' the widest of any month in this band.
                unterer.Juli = 21.5
                oberer.Juli = 21.9
                unterer.August = 21.5
                oberer.August = 21.9
                unterer.September = 19.6
                oberer.September = 20.6
                unterer.Oktober = 16.4
                oberer.Oktober = 18.2
                ' November's 12-hour and 24-hour rows both end at 18. At 18 °C its result is 18
                ' for any hours.
                unterer.November = 16.1
                oberer.November = 18
                unterer.Dezember = 16
                oberer.Dezember = 18

                ' 24-hour rows for 16-18 °C. vorteilung_unterer here equals vorteilung_oberer of
                ' the 14-16 band, so 24-hour results also meet without a jump at 16 °C.
                vorteilung_unterer.Januar = 16
                ' As in the band below, each 24-hour entry here lies between the edge temperature
                ' and the matching 12-hour entry. The result stays between Zulufttemperatur and
                ' the 12-hour value.
                vorteilung_oberer.Januar = 18
                vorteilung_unterer.Februar = 16
                vorteilung_oberer.Februar = 18
                vorteilung_unterer.Maerz = 16
                vorteilung_oberer.Maerz = 18
                vorteilung_unterer.April = 16.5
                vorteilung_oberer.April = 18.2
                vorteilung_unterer.Mai = 17.7
                vorteilung_oberer.Mai = 19
                ' June's 24-hour rows, 18.3 and 19.4, sit 1.3 K and 0.8 K below its 12-hour rows.
                vorteilung_unterer.Juni = 18.3
                vorteilung_oberer.Juni = 19.4
                vorteilung_unterer.Juli = 19.9
                vorteilung_oberer.Juli = 20.6
                vorteilung_unterer.August = 20.1
                vorteilung_oberer.August = 20.8
                vorteilung_unterer.September = 18.5
                vorteilung_oberer.September = 19.7
                ' October's 24-hour rows sit 0.2 K and 0.1 K below its 12-hour rows. Hours barely
                ' move October in this band.
                vorteilung_unterer.Oktober = 16.2
                vorteilung_oberer.Oktober = 18.1
                vorteilung_unterer.November = 16
                vorteilung_oberer.November = 18
                vorteilung_unterer.Dezember = 16
                vorteilung_oberer.Dezember = 18

                ' Lower edge shared by the 12-hour and 24-hour interpolation of this band.
                temp_u = 16
                ' Example, May at 17 °C and 20 h: A = 18.8 + 1.0 / 2 * 1 = 19.3, B = 17.7 + 1.3 /
                ' 2 * 1 = 18.35, result = 19.3 - 0.95 / 12 * 8 ≈ 18.67.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Januar + (vorteilung_oberer.Januar - vorteilung_unterer.Januar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Februar + (vorteilung_oberer.Februar - vorteilung_unterer.Februar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Maerz + (vorteilung_oberer.Maerz - vorteilung_unterer.Maerz) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' April at 17 °C and 24 h: A = 17.65, B = 16.5 + 1.7 / 2 * 1 = 17.35, and the
                ' result is 17.35.
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.April + (vorteilung_oberer.April - vorteilung_unterer.April) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Mai + (vorteilung_oberer.Mai - vorteilung_unterer.Mai) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Juni + (vorteilung_oberer.Juni - vorteilung_unterer.Juni) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' July at 17 °C and 18 h: A = 21.5 + 0.4 / 2 * 1 = 21.7, B = 19.9 + 0.7 / 2 * 1 =
                ' 20.25, result = 21.7 - 1.45 / 12 * 6 = 20.975.
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Juli + (vorteilung_oberer.Juli - vorteilung_unterer.Juli) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.August + (vorteilung_oberer.August - vorteilung_unterer.August) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.September + (vorteilung_oberer.September - vorteilung_unterer.September) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' October at 18 °C and 12.5 h: A = 18.2, B = 18.1, result = 18.2 - 0.1 / 12 * 0.5
                ' ≈ 18.196.
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Oktober + (vorteilung_oberer.Oktober - vorteilung_unterer.Oktober) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.November + (vorteilung_oberer.November - vorteilung_unterer.November) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Dezember + (vorteilung_oberer.Dezember - vorteilung_unterer.Dezember) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))

            elseIf Zulufttemperatur >= 18 And Zulufttemperatur <= 20 Then

                ' 12-hour rows for 18-20 °C, identical to the 18-20 band of the first branch.
                unterer.Januar = 18
                ' Band 18-20 for 12 to 24 hours. At exactly 18 °C the 16-18 branch has already
                ' matched.
                oberer.Januar = 20
                unterer.Februar = 18
                oberer.Februar = 20
                unterer.Maerz = 18
                oberer.Maerz = 20
                ' April's gap between the tables is only 0.2 K at 18 °C and 0.1 K at 20 °C.
                unterer.April = 18.4
                oberer.April = 20.2
                unterer.Mai = 19.8
                oberer.Mai = 21
                unterer.Juni = 20.2
                oberer.Juni = 21.2
                ' July's gap is 1.3 K at 18 °C (21.9 against 20.6) and 1.0 K at 20 °C (22.7
                ' against 21.7).
                unterer.Juli = 21.9
                oberer.Juli = 22.7
                unterer.August = 21.9
                oberer.August = 22.6
                unterer.September = 20.6
                oberer.September = 21.8
                unterer.Oktober = 18.2
                oberer.Oktober = 20.1
                unterer.November = 18
                oberer.November = 20
                unterer.Dezember = 18
                oberer.Dezember = 20

                ' 24-hour rows for 18-20 °C. Each vorteilung_unterer equals vorteilung_oberer of
                ' the 16-18 band, and each vorteilung_oberer equals vorteilung_unterer of the
                ' 20-22 band.
                vorteilung_unterer.Januar = 18
                ' Every 24-hour entry of this band lies between its edge temperature and the
                ' matching 12-hour entry. The blended result keeps the same bounds as in the lower
                ' bands.
                vorteilung_oberer.Januar = 20
                vorteilung_unterer.Februar = 18
                vorteilung_oberer.Februar = 20
                vorteilung_unterer.Maerz = 18
                vorteilung_oberer.Maerz = 20
                vorteilung_unterer.April = 18.2
                vorteilung_oberer.April = 20.1
                vorteilung_unterer.Mai = 19
                ' May's 24-hour rows, 19 and 20.5, sit 0.8 K and 0.5 K below its 12-hour rows of
                ' 19.8 and 21.
                vorteilung_oberer.Mai = 20.5
                vorteilung_unterer.Juni = 19.4
                vorteilung_oberer.Juni = 20.7
                vorteilung_unterer.Juli = 20.6
                ' July's 24-hour rows rise 1.1 K across this band, from 20.6 to 21.7, more than
                ' its 12-hour rise of 0.8 K.
                vorteilung_oberer.Juli = 21.7
                vorteilung_unterer.August = 20.8
                vorteilung_oberer.August = 21.7
                vorteilung_unterer.September = 19.7
                vorteilung_oberer.September = 21.1
                vorteilung_unterer.Oktober = 18.1
                vorteilung_oberer.Oktober = 20
                vorteilung_unterer.November = 18
                vorteilung_oberer.November = 20
                vorteilung_unterer.Dezember = 18
                vorteilung_oberer.Dezember = 20

                ' Lower edge shared by both tables of this band.
                temp_u = 18
                ' The result is linear in the position within the band when hours are fixed, and
                ' linear in the hour factor when temperature is fixed. Moving along both changes
                ' it bilinearly, not along a single straight line.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Januar + (vorteilung_oberer.Januar - vorteilung_unterer.Januar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Februar + (vorteilung_oberer.Februar - vorteilung_unterer.Februar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Maerz + (vorteilung_oberer.Maerz - vorteilung_unterer.Maerz) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' April at 19 °C and 18 h: A = 18.4 + 0.9 = 19.3, B = 18.2 + 0.95 = 19.15, result
                ' = 19.3 - 0.15 / 12 * 6 = 19.225.
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.April + (vorteilung_oberer.April - vorteilung_unterer.April) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Mai + (vorteilung_oberer.Mai - vorteilung_unterer.Mai) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Juni + (vorteilung_oberer.Juni - vorteilung_unterer.Juni) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' July at 19 °C and 24 h: A = 22.3, B = 20.6 + 1.1 / 2 * 1 = 21.15, and the result
                ' is 21.15.
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Juli + (vorteilung_oberer.Juli - vorteilung_unterer.Juli) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.August + (vorteilung_oberer.August - vorteilung_unterer.August) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' Example, September at 19 °C and 15 h: A = 20.6 + 1.2 / 2 * 1 = 21.2, B = 19.7 +
                ' 1.4 / 2 * 1 = 20.4, result = 21.2 - 0.8 / 12 * 3 = 21.0.
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.September + (vorteilung_oberer.September - vorteilung_unterer.September) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Oktober + (vorteilung_oberer.Oktober - vorteilung_unterer.Oktober) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' November's rows are 18 and 20 in both tables, so at 19 °C it returns 19 for any
                ' hours.
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.November + (vorteilung_oberer.November - vorteilung_unterer.November) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Dezember + (vorteilung_oberer.Dezember - vorteilung_unterer.Dezember) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))

            elseIf Zulufttemperatur >= 20 And Zulufttemperatur <= 22 Then

                ' 12-hour rows for 20-22 °C, identical to the 20-22 band of the first branch.
                unterer.Januar = 20
                ' Band 20-22 for 12 to 24 hours. At exactly 20 °C the 18-20 branch has already
                ' matched.
                oberer.Januar = 22
                unterer.Februar = 20
                oberer.Februar = 22
                unterer.Maerz = 20
                oberer.Maerz = 22
                ' April's rows reach 22 in both tables. At 22 °C April returns 22 for any hours
                ' from 12 to 24.
                unterer.April = 20.2
                oberer.April = 22
                unterer.Mai = 21
                oberer.Mai = 22.4
                unterer.Juni = 21.2
                oberer.Juni = 22.6
                ' July's gap between the tables narrows from 1.0 K at 20 °C to 0.6 K at 22 °C.
                unterer.Juli = 22.7
                oberer.Juli = 23.6
                unterer.August = 22.6
                oberer.August = 23.7
                ' September's gap widens with temperature here, from 0.7 K at 20 °C (21.8 against
                ' 21.1) to 1.2 K at 22 °C (23.2 against 22).
                unterer.September = 21.8
                oberer.September = 23.2
                unterer.Oktober = 20.1
                oberer.Oktober = 22
                unterer.November = 20
                oberer.November = 22
                unterer.Dezember = 20
                oberer.Dezember = 22

                ' 24-hour rows for 20-22 °C, the last band. At Zulufttemperatur above 22 °C, no
                ' row is read for any number of hours.
                vorteilung_unterer.Januar = 20
                ' Every 24-hour entry of this band again lies between its edge temperature and the
                ' matching 12-hour entry, so the result bounds hold up to 22 °C.
                vorteilung_oberer.Januar = 22
                vorteilung_unterer.Februar = 20
                vorteilung_oberer.Februar = 22
                vorteilung_unterer.Maerz = 20
                vorteilung_oberer.Maerz = 22
                vorteilung_unterer.April = 20.1
                vorteilung_oberer.April = 22
                ' May's 24-hour rows, 20.5 and 22.2, sit 0.5 K and 0.2 K below its 12-hour rows.
                vorteilung_unterer.Mai = 20.5
                vorteilung_oberer.Mai = 22.2
                vorteilung_unterer.Juni = 20.7
                vorteilung_oberer.Juni = 22.3
                vorteilung_unterer.Juli = 21.7
                vorteilung_oberer.Juli = 23
                ' August's gap is 0.9 K at 20 °C and 1.0 K at 22 °C, almost constant across the
                ' band.
                vorteilung_unterer.August = 21.7
                vorteilung_oberer.August = 22.7
                vorteilung_unterer.September = 21.1
                vorteilung_oberer.September = 22
                ' October's 24-hour rows equal the band edges, so at 24 h October returns
                ' Zulufttemperatur throughout this band. Its 12-hour rows start 0.1 K higher.
                vorteilung_unterer.Oktober = 20
                vorteilung_oberer.Oktober = 22
                vorteilung_unterer.November = 20
                vorteilung_oberer.November = 22
                vorteilung_unterer.Dezember = 20
                vorteilung_oberer.Dezember = 22

                ' Lower edge shared by both tables of this band.
                temp_u = 20
                ' At the top edge, 22 °C, January returns 22 for any hours, as do February, March,
                ' April, October, November and December.
                neu.Januar = unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Januar + (oberer.Januar - unterer.Januar) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Januar + (vorteilung_oberer.Januar - vorteilung_unterer.Januar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Februar = unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Februar + (oberer.Februar - unterer.Februar) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Februar + (vorteilung_oberer.Februar - vorteilung_unterer.Februar) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Maerz = unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Maerz + (oberer.Maerz - unterer.Maerz) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Maerz + (vorteilung_oberer.Maerz - vorteilung_unterer.Maerz) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' April at 21 °C and 15 h: A = 21.1, B = 20.1 + 1.9 / 2 * 1 = 21.05, result = 21.1
                ' - 0.05 / 12 * 3 = 21.0875.
                neu.April = unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.April + (oberer.April - unterer.April) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.April + (vorteilung_oberer.April - vorteilung_unterer.April) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.Mai = unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Mai + (oberer.Mai - unterer.Mai) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Mai + (vorteilung_oberer.Mai - vorteilung_unterer.Mai) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' June at 22 °C and 18 h: A = 22.6, B = 22.3, result = 22.6 - 0.3 / 12 * 6 =
                ' 22.45.
                neu.Juni = unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Juni + (oberer.Juni - unterer.Juni) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Juni + (vorteilung_oberer.Juni - vorteilung_unterer.Juni) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' July at 20.5 °C and 20 h: A = 22.7 + 0.9 / 2 * 0.5 = 22.925, B = 21.7 + 1.3 / 2
                ' * 0.5 = 22.025, result = 22.925 - 0.9 / 12 * 8 = 22.325.
                neu.Juli = unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Juli + (oberer.Juli - unterer.Juli) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Juli + (vorteilung_oberer.Juli - vorteilung_unterer.Juli) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' Example, August at 21 °C and 24 h: A = 22.6 + 1.1 / 2 * 1 = 23.15, B = 21.7 +
                ' 1.0 / 2 * 1 = 22.2, result = 23.15 - 0.95 / 12 * 12 = 22.2. At 24 hours the
                ' result is exactly the 24-hour value.
                neu.August = unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.August + (oberer.August - unterer.August) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.August + (vorteilung_oberer.August - vorteilung_unterer.August) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.September = unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.September + (oberer.September - unterer.September) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.September + (vorteilung_oberer.September - vorteilung_unterer.September) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' October at 21 °C and 24 h: B = 20 + 2 / 2 * 1 = 21, which is the result.
                neu.Oktober = unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Oktober + (oberer.Oktober - unterer.Oktober) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Oktober + (vorteilung_oberer.Oktober - vorteilung_unterer.Oktober) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                neu.November = unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.November + (oberer.November - unterer.November) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.November + (vorteilung_oberer.November - vorteilung_unterer.November) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))
                ' The last assignment of the blended branch. After it, control leaves both If
                ' blocks and neu is returned with all twelve months set.
                neu.Dezember = unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                ((unterer.Dezember + (oberer.Dezember - unterer.Dezember) / delta * (Zulufttemperatur - temp_u) -
                 (vorteilung_unterer.Dezember + (vorteilung_oberer.Dezember - vorteilung_unterer.Dezember) / delta * (Zulufttemperatur - temp_u))) / 12 * (Betriebszeit - 12))

            End If

        End If

        ' If no branch matched, neu is returned as constructed, with no month set here. The
        ' returned object alone does not show whether the inputs fell inside the table ranges.
        Return neu

    End Function


End Class
