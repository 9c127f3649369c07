Partial Public Class Class_18599_2_2018


    ''' <summary>
    ''' Builds one monthly result set from an operating time and a supply air temperature. Both
    ''' inputs pick a band of tabulated month values. Within the band, the value is interpolated
    ''' linearly over the supply air temperature. For operating times above 12 it is also blended
    ''' toward a second table. Inputs that match no band leave the result with no month assigned
    ''' here.
    ''' </summary>
    Public Function Tabelle_3_Teil_3(ByVal Betriebszeit As Single, ByVal Zulufttemperatur As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Eingabe von Betriebszeit und Zulufttemperatur
        '----------------------------------------------------------------------------------------------------
        ' Ausgabe:  Erhöhung der Ausgangstemperatur

        Dim Dt As New DLL_Structure.Class_Structure.VarErgebnisse
        ' Per month, the tabulated values at the lower edge of the selected supply air band for
        ' operating times up to 12. They are filled inside each branch before any read, so no
        ' value carries from one band to another.
        Dim Start As New DLL_Structure.Class_Structure.VarErgebnisse
        ' Per month, the tabulated values at the upper edge of the same band, read from the same
        ' table as Start.
        Dim Ende As New DLL_Structure.Class_Structure.VarErgebnisse

        ' Lower-edge values of the second table. They are used only when the operating time is
        ' above 12, and at 24 the result comes from this table and Ende_mehr_8 alone.
        Dim DT_Zulufttemperatur_mehr_8 As New DLL_Structure.Class_Structure.VarErgebnisse
        ' Upper-edge values of the second table, paired with DT_Zulufttemperatur_mehr_8 in the
        ' same way Ende is paired with Start.
        Dim Ende_mehr_8 As New DLL_Structure.Class_Structure.VarErgebnisse
        ' Lower edge of the selected supply air band, from which the interpolation offset is
        ' measured. Every branch sets it before reading it, and nothing reads it when no band
        ' matches.
        Dim Dt_Zulufttemperatur_mehr_8_Start As Single

        ' Width of every supply air band (14-16, 16-18, 18-20, 20-22). The interpolation divides
        ' by it. If a band width changed without this value, results would no longer reach the
        ' band's Ende values at its upper edge.
        Dim Delta_r As Single = 2.0! ' Spreizung


        ' Case order matters here. An operating time of exactly 12 matches this first case, not
        ' the blend. Anything below 12, including zero or negative values, uses the table for up
        ' to 12, since there is no lower bound. Above 24 no case matches, and Dt is returned with
        ' none of its months set here.
        Select Case Betriebszeit
            ' The first branch reads Betriebszeit only to pick this case. Every operating time up
            ' to 12, whether 0, 8 or 12, therefore gives the same months for a given supply air
            ' temperature. An operating time that is NaN fails both this comparison and the 12 To
            ' 24 range, so it picks no branch.
            Case Is <= 12
                ' The ranges are inclusive at both ends. A shared edge such as 16 goes to the
                ' lower band because the first matching case wins. Both bands give the same result
                ' at that edge, because each band's Ende values equal the next band's Start
                ' values. Below 14, above 22, or for a value that compares false such as NaN, no
                ' case matches and Dt stays unset.
                Select Case Zulufttemperatur
                    ' Every band follows the same three steps: fill both edges per month, set the
                    ' lower edge, then interpolate. If a table value is edited here, the matching
                    ' Start of the next band (or Ende of the previous one) must change with it to
                    ' keep the result continuous across bands.
                    Case 14 To 16
                        ' Each band writes its Start and Ende pairs month by month. Their order
                        ' among themselves does not matter, because nothing reads them until the
                        ' formulas below. In all four bands each Ende is at least its Start, so
                        ' within a band the result never falls as the supply air temperature
                        ' rises.
                        Start.Januar = 14
                        Ende.Januar = 16
                        Start.Februar = 14
                        Ende.Februar = 16
                        Start.Maerz = 14
                        Ende.Maerz = 16
                        ' From April through November the values in this band lie above the supply
                        ' air temperature at both edges, so those months always come out warmer
                        ' than the input. Example for July at 14: the result is 21.3, which is 7.3
                        ' above the supply air.
                        Start.April = 15.6
                        Ende.April = 16.9
                        Start.Mai = 17.9
                        Ende.Mai = 18.8
                        Start.Juni = 19.2
                        Ende.Juni = 19.6
                        ' July and August have the narrowest spans in this band, 0.2 and 0.1, so
                        ' their slopes are only 0.1 and 0.05 per degree. Example for August at 15:
                        ' 21.4 + 0.1 / 2 * 1 = 21.45, barely above its value at 14.
                        Start.Juli = 21.3
                        Ende.Juli = 21.5
                        Start.August = 21.4
                        Ende.August = 21.5
                        Start.September = 18.8
                        Ende.September = 19.6
                        Start.Oktober = 14.8
                        Ende.Oktober = 16.4
                        ' November starts 0.2 above the band edge but ends only 0.1 above it. Its
                        ' slope here is therefore (16.1 - 14.2) / 2 = 0.95 per degree, against 1.0
                        ' for January.
                        Start.November = 14.2
                        Ende.November = 16.1
                        Start.Dezember = 14
                        Ende.Dezember = 16

                        ' Must equal the lower bound of this Case, because the Start values belong
                        ' to this temperature.
                        Dt_Zulufttemperatur_mehr_8_Start = 14

                        ' Linear interpolation across the band. Example for April at supply air
                        ' 15: 15.6 + (16.9 - 15.6) / 2 * (15 - 14) = 15.6 + 0.65 = 16.25. At 16
                        ' the formula gives exactly Ende (16.9), which is also the Start of the
                        ' 16-18 band. For January to March and December the tabulated values equal
                        ' the band edges, so the result is simply the supply air temperature (e.g.
                        ' 14 + 2 / 2 * 1 = 15).
                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for May at 14.5: 17.9 + (18.8 - 17.9) / 2 * 0.5 = 18.125.
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for October at 15: 14.8 + (16.4 - 14.8) / 2 * 1 = 15.6. Across
                        ' this band October's lead over the supply air shrinks from 0.8 at 14 to
                        ' 0.4 at 16.
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for November at 14.5: 14.2 + 0.95 * 0.5 = 14.675.
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)


                    ' A supply air temperature of exactly 16 never reaches this case, because the
                    ' 14-16 case takes it first. The Start values here continue from that band's
                    ' Ende values.
                    Case 16 To 18
                        ' Example for April at a supply air of 16.5: 16.9 + (18.4 - 16.9) / 2 *
                        ' 0.5 = 17.275. This band's April slope is 0.75 per degree against 0.65
                        ' below 16, so the April curve is continuous at 16 but bends there.
                        Start.Januar = 16
                        Ende.Januar = 18
                        Start.Februar = 16
                        Ende.Februar = 18
                        Start.Maerz = 16
                        Ende.Maerz = 18
                        Start.April = 16.9
                        Ende.April = 18.4
                        Start.Mai = 18.8
                        Ende.Mai = 19.8
                        Start.Juni = 19.6
                        Ende.Juni = 20.2
                        ' July and August rise only 0.4 across this band, a slope of 0.2 per
                        ' degree. September rises 1.0, a slope of 0.5.
                        Start.Juli = 21.5
                        Ende.Juli = 21.9
                        Start.August = 21.5
                        Ende.August = 21.9
                        Start.September = 19.6
                        Ende.September = 20.6
                        Start.Oktober = 16.4
                        Ende.Oktober = 18.2
                        ' November starts at 16.1 but ends exactly on the band edge 18. Its lead
                        ' over the supply air therefore shrinks from 0.1 to 0 across this band.
                        Start.November = 16.1
                        Ende.November = 18
                        Start.Dezember = 16
                        Ende.Dezember = 18

                        ' A supply air of exactly 16 is taken by the 14-16 case. Here the offset
                        ' Zulufttemperatur - 16 is therefore above 0 and at most 2, and the weight
                        ' on Ende never exceeds 1.
                        Dt_Zulufttemperatur_mehr_8_Start = 16

                        ' January to March and December equal the band edges here as well, so the
                        ' formula reduces to the supply air. At 17: 16 + 2 / 2 * 1 = 17.
                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for April at 17.5: 16.9 + 0.75 * 1.5 = 18.025.
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for September at 18, the band's upper edge: 19.6 + (20.6 - 19.6)
                        ' / 2 * 2 = 20.6. That is the value the 18-20 band starts from.
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for November at 17: 16.1 + (18 - 16.1) / 2 * 1 = 17.05.
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)

                    ' Same layout as the bands before it; exactly 18 is handled by the 16-18 case.
                    Case 18 To 20
                        ' In this band November joins January to March and December in matching
                        ' both band edges. Those five months return the supply air temperature
                        ' unchanged, for example 19 at 19.
                        Start.Januar = 18
                        Ende.Januar = 20
                        Start.Februar = 18
                        Ende.Februar = 20
                        Start.Maerz = 18
                        Ende.Maerz = 20
                        ' April spans 1.8 here, a slope of 0.9 per degree, the widest rise among
                        ' April to September in this band.
                        Start.April = 18.4
                        Ende.April = 20.2
                        Start.Mai = 19.8
                        Ende.Mai = 21
                        Start.Juni = 20.2
                        Ende.Juni = 21.2
                        Start.Juli = 21.9
                        Ende.Juli = 22.7
                        Start.August = 21.9
                        Ende.August = 22.6
                        Start.September = 20.6
                        Ende.September = 21.8
                        Start.Oktober = 18.2
                        Ende.Oktober = 20.1
                        Start.November = 18
                        Ende.November = 20
                        Start.Dezember = 18
                        Ende.Dezember = 20

                        ' If this value differed from the Case's lower bound, for example 16, a
                        ' supply air of 19 would give an offset of 3 and push every month past its
                        ' Ende.
                        Dt_Zulufttemperatur_mehr_8_Start = 18

                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for May at 19: 19.8 + (21 - 19.8) / 2 * 1 = 20.4.
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for July at 19: 21.9 + (22.7 - 21.9) / 2 * 1 = 22.3.
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' October at exactly 20 lands in this band, not in 20-22: 18.2 + (20.1 -
                        ' 18.2) / 2 * 2 = 20.1. That is the 20-22 band's Start for October.
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)

                    ' Last band of the table. A supply air temperature above 22 falls through
                    ' every case, and no month of Dt is set.
                    Case 20 To 22
                        ' In this last band April and October also end on the band edge 22,
                        ' alongside the five months that match both edges. At a supply air of 22,
                        ' seven of the twelve months return exactly 22.
                        Start.Januar = 20
                        Ende.Januar = 22
                        Start.Februar = 20
                        Ende.Februar = 22
                        Start.Maerz = 20
                        Ende.Maerz = 22
                        ' April ends on the band edge 22 but starts 0.2 above 20. Its lead over
                        ' the supply air therefore shrinks from 0.2 to 0 across this band.
                        Start.April = 20.2
                        Ende.April = 22
                        Start.Mai = 21
                        Ende.Mai = 22.4
                        Start.Juni = 21.2
                        Ende.Juni = 22.6
                        Start.Juli = 22.7
                        Ende.Juli = 23.6
                        ' August ends at 23.7, the highest value in the first table, reached only
                        ' at a supply air of exactly 22.
                        Start.August = 22.6
                        Ende.August = 23.7
                        Start.September = 21.8
                        Ende.September = 23.2
                        Start.Oktober = 20.1
                        Ende.Oktober = 22
                        Start.November = 20
                        Ende.November = 22
                        Start.Dezember = 20
                        Ende.Dezember = 22

                        Dt_Zulufttemperatur_mehr_8_Start = 20

                        ' At the top edge 22 the offset is 2 and each month returns its Ende
                        ' value. For January: 20 + 2 / 2 * 2 = 22.
                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for June at 20.5: 21.2 + (22.6 - 21.2) / 2 * 0.5 = 21.55.
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for August at 21: 22.6 + 1.1 / 2 * 1 = 23.15.
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        ' Example for September at 22: 21.8 + 1.4 / 2 * 2 = 23.2.
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)

                End Select


            ' Operating times above 12 up to 24 inclusive. The result moves linearly from the
            ' 12-hour value toward the second table's value. The Start and Ende values in this
            ' branch repeat those of the first branch band for band. They must stay identical, or
            ' the result jumps between an operating time of exactly 12 and one just above it.
            Case 12 To 24
                ' Same supply air bands, boundaries and fall-through behaviour as for operating
                ' times up to 12; 16, 18 and 20 go to the lower band.
                Select Case Zulufttemperatur
                    ' Betriebszeit here is above 12 and at most 24, so the blend weight
                    ' (Betriebszeit - 12) / 12 runs from just above 0 to 1. Each hour moves the
                    ' result one twelfth of the way from the first table's value to the second's.
                    Case 14 To 16
                        ' At every band edge the first table is at least the second, for example
                        ' 21.3 against 19.5 for July at 14. Both are linear inside a band, so the
                        ' first-table value is never below the second-table value. In this branch
                        ' the result therefore never rises as the operating time grows.
                        Start.Januar = 14
                        Ende.Januar = 16
                        Start.Februar = 14
                        Ende.Februar = 16
                        Start.Maerz = 14
                        Ende.Maerz = 16
                        Start.April = 15.6
                        Ende.April = 16.9
                        Start.Mai = 17.9
                        Ende.Mai = 18.8
                        Start.Juni = 19.2
                        Ende.Juni = 19.6
                        Start.Juli = 21.3
                        Ende.Juli = 21.5
                        Start.August = 21.4
                        Ende.August = 21.5
                        Start.September = 18.8
                        Ende.September = 19.6
                        Start.Oktober = 14.8
                        Ende.Oktober = 16.4
                        Start.November = 14.2
                        Ende.November = 16.1
                        Start.Dezember = 14
                        Ende.Dezember = 16

                        ' Second table at the lower band edge. Each band's Ende_mehr_8 values
                        ' equal the next band's DT_Zulufttemperatur_mehr_8 values, so this table
                        ' is also continuous at the shared edges 16, 18 and 20.
                        DT_Zulufttemperatur_mehr_8.Januar = 14
                        ' January to March and December also match the band edges in the second
                        ' table. For those months both interpolated values equal the supply air,
                        ' so the operating time has no effect. January at 15 gives 15 at any
                        ' operating time.
                        DT_Zulufttemperatur_mehr_8.Februar = 14
                        DT_Zulufttemperatur_mehr_8.Maerz = 14
                        ' April drops from 15.6 in the first table to 14.9 here. At a supply air
                        ' of 14, April therefore falls by 0.7 over the full blend span from 12 to
                        ' 24.
                        DT_Zulufttemperatur_mehr_8.April = 14.9
                        DT_Zulufttemperatur_mehr_8.Mai = 16.5
                        DT_Zulufttemperatur_mehr_8.Juni = 17.6
                        ' July has the largest gap at this edge, 21.3 against 19.5. Example at
                        ' supply air 14 and operating time 18: 21.3 - (1.8 / 12) * 6 = 20.4.
                        DT_Zulufttemperatur_mehr_8.Juli = 19.5
                        DT_Zulufttemperatur_mehr_8.August = 19.8
                        DT_Zulufttemperatur_mehr_8.September = 17.5
                        DT_Zulufttemperatur_mehr_8.Oktober = 14.5
                        ' November differs from the first table by only 0.1 at both edges, 14.2
                        ' against 14.1 and 16.1 against 16. Its result barely moves with operating
                        ' time: at 14 and 24 hours it is 14.1.
                        DT_Zulufttemperatur_mehr_8.November = 14.1
                        DT_Zulufttemperatur_mehr_8.Dezember = 14


                        ' Second table at the upper band edge. It is interpolated with the same
                        ' lower edge and Delta_r as the first table.
                        Ende_mehr_8.Januar = 16
                        Ende_mehr_8.Februar = 16
                        Ende_mehr_8.Maerz = 16
                        Ende_mehr_8.April = 16.5
                        Ende_mehr_8.Mai = 17.7
                        Ende_mehr_8.Juni = 18.3
                        ' At the upper edge 16 the gaps between the two tables narrow for the
                        ' summer months: July 21.5 against 19.9 (1.6), August 21.5 against 20.1
                        ' (1.4), June 19.6 against 18.3 (1.3), May 18.8 against 17.7 (1.1).
                        Ende_mehr_8.Juli = 19.9
                        Ende_mehr_8.August = 20.1
                        Ende_mehr_8.September = 18.5
                        Ende_mehr_8.Oktober = 16.2
                        Ende_mehr_8.November = 16
                        Ende_mehr_8.Dezember = 16

                        ' Both tables use this lower edge, so they are read at the same offset
                        ' into the band.
                        Dt_Zulufttemperatur_mehr_8_Start = 14

                        ' Written out, this is A - (A - B) / 12 * (Betriebszeit - 12). A is the
                        ' value interpolated from Start and Ende, and B the value interpolated
                        ' from the second table. The divisor 12 is the length of the blend span
                        ' from 12 to 24, not the number of months: at 12 the result is A, at 24 it
                        ' is B. Example for April, supply air 15, operating time 18: A = 16.25, B
                        ' = 14.9 + (16.5 - 14.9) / 2 * 1 = 15.7, result = 16.25 - (0.55 / 12) * 6
                        ' = 15.975. The same expression is repeated for every month and band, so
                        ' any change to the blend must be made in all of them.
                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Januar + ((Ende_mehr_8.Januar - DT_Zulufttemperatur_mehr_8.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' February, like January, reduces to the supply air here. Both
                        ' interpolated values are Zulufttemperatur, their difference is 0, and the
                        ' Betriebszeit term drops out.
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Februar + ((Ende_mehr_8.Februar - DT_Zulufttemperatur_mehr_8.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Maerz + ((Ende_mehr_8.Maerz - DT_Zulufttemperatur_mehr_8.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for April at supply air 16 and operating time 24: the first
                        ' table gives 16.9 and the second 16.5. The result is 16.9 - (0.4 / 12) *
                        ' 12 = 16.5, exactly the second table's value.
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.April + ((Ende_mehr_8.April - DT_Zulufttemperatur_mehr_8.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for May at 15 and operating time 24: the first table gives 17.9
                        ' + 0.45 = 18.35 and the second 16.5 + (17.7 - 16.5) / 2 = 17.1. The
                        ' result is the second value, 17.1.
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Mai + ((Ende_mehr_8.Mai - DT_Zulufttemperatur_mehr_8.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juni + ((Ende_mehr_8.Juni - DT_Zulufttemperatur_mehr_8.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for July at 16 and operating time 13: the tables give 21.5 and
                        ' 19.9. The result is 21.5 - 1.6 / 12, about 21.367, one twelfth of the
                        ' way toward the second table.
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juli + ((Ende_mehr_8.Juli - DT_Zulufttemperatur_mehr_8.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.August + ((Ende_mehr_8.August - DT_Zulufttemperatur_mehr_8.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.September + ((Ende_mehr_8.September - DT_Zulufttemperatur_mehr_8.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Oktober + ((Ende_mehr_8.Oktober - DT_Zulufttemperatur_mehr_8.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for November at 14 and operating time 24: the tables give 14.2
                        ' and 14.1, and the result is 14.1.
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.November + ((Ende_mehr_8.November - DT_Zulufttemperatur_mehr_8.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Dezember + ((Ende_mehr_8.Dezember - DT_Zulufttemperatur_mehr_8.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)

                    ' Same blend for the 16-18 band. Its first-table values must match the 16-18
                    ' band used for operating times up to 12.
                    Case 16 To 18
                        Start.Januar = 16
                        Ende.Januar = 18
                        Start.Februar = 16
                        Ende.Februar = 18
                        Start.Maerz = 16
                        Ende.Maerz = 18
                        Start.April = 16.9
                        Ende.April = 18.4
                        Start.Mai = 18.8
                        Ende.Mai = 19.8
                        Start.Juni = 19.6
                        Ende.Juni = 20.2
                        Start.Juli = 21.5
                        Ende.Juli = 21.9
                        Start.August = 21.5
                        Ende.August = 21.9
                        Start.September = 19.6
                        Ende.September = 20.6
                        Start.Oktober = 16.4
                        Ende.Oktober = 18.2
                        Start.November = 16.1
                        Ende.November = 18
                        Start.Dezember = 16
                        Ende.Dezember = 18

                        ' Starts where the 14-16 band's Ende_mehr_8 values end, which keeps the
                        ' second table continuous at 16.
                        DT_Zulufttemperatur_mehr_8.Januar = 16
                        DT_Zulufttemperatur_mehr_8.Februar = 16
                        DT_Zulufttemperatur_mehr_8.Maerz = 16
                        DT_Zulufttemperatur_mehr_8.April = 16.5
                        DT_Zulufttemperatur_mehr_8.Mai = 17.7
                        DT_Zulufttemperatur_mehr_8.Juni = 18.3
                        DT_Zulufttemperatur_mehr_8.Juli = 19.9
                        DT_Zulufttemperatur_mehr_8.August = 20.1
                        DT_Zulufttemperatur_mehr_8.September = 18.5
                        DT_Zulufttemperatur_mehr_8.Oktober = 16.2
                        ' November lies on the band edges 16 and 18 in the second table. Its
                        ' second-table value equals the supply air, while the first-table value
                        ' stays up to 0.1 above it.
                        DT_Zulufttemperatur_mehr_8.November = 16
                        DT_Zulufttemperatur_mehr_8.Dezember = 16


                        ' Every Ende_mehr_8 value is at least the DT_Zulufttemperatur_mehr_8 value
                        ' for the same month and band. The second-table value therefore also never
                        ' falls as the supply air rises.
                        Ende_mehr_8.Januar = 18
                        Ende_mehr_8.Februar = 18
                        Ende_mehr_8.Maerz = 18
                        Ende_mehr_8.April = 18.2
                        Ende_mehr_8.Mai = 19
                        Ende_mehr_8.Juni = 19.4
                        ' At the edge 18, July is 21.9 in the first table against 20.6 here, a gap
                        ' of 1.3. At 16 the gap was 1.6.
                        Ende_mehr_8.Juli = 20.6
                        Ende_mehr_8.August = 20.8
                        Ende_mehr_8.September = 19.7
                        Ende_mehr_8.Oktober = 18.1
                        Ende_mehr_8.November = 18
                        Ende_mehr_8.Dezember = 18

                        ' Both interpolations in the formulas below subtract this one value. A
                        ' different value would shift the first-table and second-table results by
                        ' the same offset.
                        Dt_Zulufttemperatur_mehr_8_Start = 16

                        ' January returns the supply air unchanged for every operating time in
                        ' this band, because both tables match the edges 16 and 18.
                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Januar + ((Ende_mehr_8.Januar - DT_Zulufttemperatur_mehr_8.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Februar + ((Ende_mehr_8.Februar - DT_Zulufttemperatur_mehr_8.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Maerz + ((Ende_mehr_8.Maerz - DT_Zulufttemperatur_mehr_8.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.April + ((Ende_mehr_8.April - DT_Zulufttemperatur_mehr_8.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Mai + ((Ende_mehr_8.Mai - DT_Zulufttemperatur_mehr_8.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for June at 17 and operating time 21: the first table gives 19.6
                        ' + 0.3 = 19.9 and the second 18.3 + (19.4 - 18.3) / 2 = 18.85. The result
                        ' is 19.9 - (1.05 / 12) * 9 = 19.1125.
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juni + ((Ende_mehr_8.Juni - DT_Zulufttemperatur_mehr_8.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for July at 17 and operating time 24: the first table gives 21.5
                        ' + 0.2 = 21.7 and the second 19.9 + 0.35 = 20.25. The result equals the
                        ' second, 20.25.
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juli + ((Ende_mehr_8.Juli - DT_Zulufttemperatur_mehr_8.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.August + ((Ende_mehr_8.August - DT_Zulufttemperatur_mehr_8.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.September + ((Ende_mehr_8.September - DT_Zulufttemperatur_mehr_8.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Oktober + ((Ende_mehr_8.Oktober - DT_Zulufttemperatur_mehr_8.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for November at 16.5 and operating time 24: the first table
                        ' gives 16.1 + 0.95 * 0.5 = 16.575 and the second 16 + 2 / 2 * 0.5 = 16.5.
                        ' The result is 16.5.
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.November + ((Ende_mehr_8.November - DT_Zulufttemperatur_mehr_8.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Dezember + ((Ende_mehr_8.Dezember - DT_Zulufttemperatur_mehr_8.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)

                    ' Same blend for the 18-20 band. Its first-table values must match the 18-20
                    ' band used for operating times up to 12.
                    Case 18 To 20
                        Start.Januar = 18
                        Ende.Januar = 20
                        Start.Februar = 18
                        Ende.Februar = 20
                        Start.Maerz = 18
                        Ende.Maerz = 20
                        Start.April = 18.4
                        Ende.April = 20.2
                        Start.Mai = 19.8
                        Ende.Mai = 21
                        Start.Juni = 20.2
                        Ende.Juni = 21.2
                        Start.Juli = 21.9
                        Ende.Juli = 22.7
                        Start.August = 21.9
                        Ende.August = 22.6
                        Start.September = 20.6
                        Ende.September = 21.8
                        Start.Oktober = 18.2
                        Ende.Oktober = 20.1
                        Start.November = 18
                        Ende.November = 20
                        Start.Dezember = 18
                        Ende.Dezember = 20


                        ' Starts where the 16-18 band's Ende_mehr_8 values end, which keeps the
                        ' second table continuous at 18.
                        DT_Zulufttemperatur_mehr_8.Januar = 18
                        DT_Zulufttemperatur_mehr_8.Februar = 18
                        DT_Zulufttemperatur_mehr_8.Maerz = 18
                        DT_Zulufttemperatur_mehr_8.April = 18.2
                        DT_Zulufttemperatur_mehr_8.Mai = 19
                        DT_Zulufttemperatur_mehr_8.Juni = 19.4
                        DT_Zulufttemperatur_mehr_8.Juli = 20.6
                        DT_Zulufttemperatur_mehr_8.August = 20.8
                        DT_Zulufttemperatur_mehr_8.September = 19.7
                        ' October sits 0.1 below the first table at both edges, 18.1 against 18.2
                        ' and 20 against 20.1. Its blend moves the result by at most 0.1.
                        DT_Zulufttemperatur_mehr_8.Oktober = 18.1
                        ' November matches the band edges 18 and 20 in both tables here. Both
                        ' values are equal, and the operating time has no effect on November in
                        ' this band.
                        DT_Zulufttemperatur_mehr_8.November = 18
                        DT_Zulufttemperatur_mehr_8.Dezember = 18

                        ' At 20 the second table sits 0.5 to 1.0 below the first for May to
                        ' August: May 20.5 against 21, June 20.7 against 21.2, July 21.7 against
                        ' 22.7, August 21.7 against 22.6.
                        Ende_mehr_8.Januar = 20
                        Ende_mehr_8.Februar = 20
                        Ende_mehr_8.Maerz = 20
                        Ende_mehr_8.April = 20.1
                        Ende_mehr_8.Mai = 20.5
                        Ende_mehr_8.Juni = 20.7
                        Ende_mehr_8.Juli = 21.7
                        Ende_mehr_8.August = 21.7
                        Ende_mehr_8.September = 21.1
                        Ende_mehr_8.Oktober = 20
                        Ende_mehr_8.November = 20
                        Ende_mehr_8.Dezember = 20

                        Dt_Zulufttemperatur_mehr_8_Start = 18

                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Januar + ((Ende_mehr_8.Januar - DT_Zulufttemperatur_mehr_8.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Februar + ((Ende_mehr_8.Februar - DT_Zulufttemperatur_mehr_8.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Maerz + ((Ende_mehr_8.Maerz - DT_Zulufttemperatur_mehr_8.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.April + ((Ende_mehr_8.April - DT_Zulufttemperatur_mehr_8.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for May at 19 and operating time 15: the first table gives 19.8
                        ' + 0.6 = 20.4 and the second 19 + 0.75 = 19.75. The result is 20.4 -
                        ' (0.65 / 12) * 3 = 20.2375.
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Mai + ((Ende_mehr_8.Mai - DT_Zulufttemperatur_mehr_8.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juni + ((Ende_mehr_8.Juni - DT_Zulufttemperatur_mehr_8.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juli + ((Ende_mehr_8.Juli - DT_Zulufttemperatur_mehr_8.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.August + ((Ende_mehr_8.August - DT_Zulufttemperatur_mehr_8.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for September at 18.5 and operating time 18: the first table
                        ' gives 20.6 + 0.6 * 0.5 = 20.9 and the second 19.7 + 0.7 * 0.5 = 20.05.
                        ' The result is 20.9 - (0.85 / 12) * 6 = 20.475.
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.September + ((Ende_mehr_8.September - DT_Zulufttemperatur_mehr_8.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for October at 20 and operating time 24: the first table gives
                        ' 20.1 and the second 18.1 + 0.95 * 2 = 20. The result is 20, which is
                        ' also the 20-22 band's lower second-table value for October.
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Oktober + ((Ende_mehr_8.Oktober - DT_Zulufttemperatur_mehr_8.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.November + ((Ende_mehr_8.November - DT_Zulufttemperatur_mehr_8.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Dezember + ((Ende_mehr_8.Dezember - DT_Zulufttemperatur_mehr_8.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)


                    ' Same blend for the last band. Above 22 nothing matches, even for operating
                    ' times in the blend range.
                    Case 20 To 22
                        Start.Januar = 20
                        Ende.Januar = 22
                        Start.Februar = 20
                        Ende.Februar = 22
                        Start.Maerz = 20
                        Ende.Maerz = 22
                        Start.April = 20.2
                        Ende.April = 22
                        Start.Mai = 21
                        Ende.Mai = 22.4
                        Start.Juni = 21.2
                        Ende.Juni = 22.6
                        Start.Juli = 22.7
                        Ende.Juli = 23.6
                        Start.August = 22.6
                        Ende.August = 23.7
                        Start.September = 21.8
                        Ende.September = 23.2
                        Start.Oktober = 20.1
                        Ende.Oktober = 22
                        Start.November = 20
                        Ende.November = 22
                        Start.Dezember = 20
                        Ende.Dezember = 22

                        ' Starts where the 18-20 band's Ende_mehr_8 values end, which keeps the
                        ' second table continuous at 20.
                        DT_Zulufttemperatur_mehr_8.Januar = 20
                        DT_Zulufttemperatur_mehr_8.Februar = 20
                        DT_Zulufttemperatur_mehr_8.Maerz = 20
                        DT_Zulufttemperatur_mehr_8.April = 20.1
                        DT_Zulufttemperatur_mehr_8.Mai = 20.5
                        DT_Zulufttemperatur_mehr_8.Juni = 20.7
                        DT_Zulufttemperatur_mehr_8.Juli = 21.7
                        DT_Zulufttemperatur_mehr_8.August = 21.7
                        DT_Zulufttemperatur_mehr_8.September = 21.1
                        ' October also lies on the band edges 20 and 22 in the second table here,
                        ' so its second-table value equals the supply air. The first-table value
                        ' sits 0.1 above it at 20 and equals it at 22.
                        DT_Zulufttemperatur_mehr_8.Oktober = 20
                        DT_Zulufttemperatur_mehr_8.November = 20
                        DT_Zulufttemperatur_mehr_8.Dezember = 20

                        ' At 22, the top of both tables, the two agree for January to April and
                        ' October to December. At a supply air of 22 those seven months return 22
                        ' at every operating time.
                        Ende_mehr_8.Januar = 22
                        Ende_mehr_8.Februar = 22
                        Ende_mehr_8.Maerz = 22
                        Ende_mehr_8.April = 22
                        Ende_mehr_8.Mai = 22.2
                        Ende_mehr_8.Juni = 22.3
                        Ende_mehr_8.Juli = 23
                        Ende_mehr_8.August = 22.7
                        ' September has the largest gap at this edge, 23.2 in the first table
                        ' against 22 here (1.2), ahead of August at 1.0.
                        Ende_mehr_8.September = 22
                        Ende_mehr_8.Oktober = 22
                        Ende_mehr_8.November = 22
                        Ende_mehr_8.Dezember = 22

                        Dt_Zulufttemperatur_mehr_8_Start = 20

                        Dt.Januar = Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Januar + ((Ende.Januar - Start.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Januar + ((Ende_mehr_8.Januar - DT_Zulufttemperatur_mehr_8.Januar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Februar = Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Februar + ((Ende.Februar - Start.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Februar + ((Ende_mehr_8.Februar - DT_Zulufttemperatur_mehr_8.Februar) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Maerz = Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Maerz + ((Ende.Maerz - Start.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Maerz + ((Ende_mehr_8.Maerz - DT_Zulufttemperatur_mehr_8.Maerz) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' April at a supply air of 22 returns 22 for every operating time in this
                        ' branch. The first table gives 20.2 + 0.9 * 2 = 22 and the second 20.1 +
                        ' 0.95 * 2 = 22.
                        Dt.April = Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.April + ((Ende.April - Start.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.April + ((Ende_mehr_8.April - DT_Zulufttemperatur_mehr_8.April) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Mai = Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Mai + ((Ende.Mai - Start.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Mai + ((Ende_mehr_8.Mai - DT_Zulufttemperatur_mehr_8.Mai) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Juni = Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juni + ((Ende.Juni - Start.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juni + ((Ende_mehr_8.Juni - DT_Zulufttemperatur_mehr_8.Juni) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for July at 21 and operating time 12.5: the first table gives
                        ' 22.7 + 0.45 = 23.15 and the second 21.7 + 0.65 = 22.35. The result is
                        ' 23.15 - (0.8 / 12) * 0.5, about 23.117.
                        Dt.Juli = Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Juli + ((Ende.Juli - Start.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Juli + ((Ende_mehr_8.Juli - DT_Zulufttemperatur_mehr_8.Juli) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' Example for August at 22 and operating time 20: the first table gives
                        ' 23.7 and the second 22.7. The result is 23.7 - (1 / 12) * 8, about
                        ' 23.033.
                        Dt.August = Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.August + ((Ende.August - Start.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.August + ((Ende_mehr_8.August - DT_Zulufttemperatur_mehr_8.August) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.September = Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.September + ((Ende.September - Start.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.September + ((Ende_mehr_8.September - DT_Zulufttemperatur_mehr_8.September) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.Oktober = Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Oktober + ((Ende.Oktober - Start.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Oktober + ((Ende_mehr_8.Oktober - DT_Zulufttemperatur_mehr_8.Oktober) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        Dt.November = Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.November + ((Ende.November - Start.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.November + ((Ende_mehr_8.November - DT_Zulufttemperatur_mehr_8.November) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)
                        ' December is the last month written. After this line every month of Dt
                        ' has been set by this branch, and the function returns.
                        Dt.Dezember = Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start) - (((Start.Dezember + ((Ende.Dezember - Start.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start)) - (DT_Zulufttemperatur_mehr_8.Dezember + ((Ende_mehr_8.Dezember - DT_Zulufttemperatur_mehr_8.Dezember) / Delta_r) * (Zulufttemperatur - Dt_Zulufttemperatur_mehr_8_Start))) / 12) * (Betriebszeit - 12)

                End Select

        End Select
        ' Only Dt leaves this function; Start, Ende and the second table stay local. When no case
        ' matched, this function assigned no month of Dt.
        Return Dt


    End Function

End Class
