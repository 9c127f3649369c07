Option Strict Off
Option Explicit On
Imports DLL_Structure.Class_Structure
Imports System.Drawing.Printing
Imports DLL_Lock.Class_Lock
Imports dotnetCharting.WinForms

Partial Public Module Modul_Variablen
    ''' <summary>
    ''' Fills the shared reference climate and the peak radiation table with fixed values. Every
    ''' field named here is overwritten on each call, so edits made to them before a reload are
    ''' lost. The months of Strahlungsintensitaet other than Januar, Juli and September are not
    ''' touched and keep whatever they held before.
    ''' </summary>
    Sub Referenzklima_2012_Laden()
        ' Loads one fixed reference climate into two structures held on VB_Konstante, using no
        ' input other than the localized zone name. The first With block writes Klimazone: four
        ' monthly temperature series, each with a Jahr figure, then the Solar_0 row and four Solar
        ' rows for each of the eight groups S, SO, SW, O, W, NW, NO and N. The second block writes
        ' Strahlungsintensitaet, which holds point values for three months, plus a matching
        ' temperature and diffuse value. Every value except Name is a literal and no line reads a
        ' field set earlier, so the order of the assignments does not affect the result.
        With VB_Konstante.Klimazone
            ' The name is looked up through MySprache once, at load time. A later language switch
            ' does not rename the zone until this sub runs again.
            .Name = MySprache(My.Settings.Beschriftung_Referenzklima)

            ' Jahr below is the mean of the twelve months rounded to one decimal:
            ' (1.0+1.9+4.7+9.2+14.1+16.7+19.0+18.6+14.3+9.5+4.1+0.9)/12 = 114.0/12 = 9.5. Nothing
            ' recomputes it, so a changed month needs a matching Jahr.
            .Aussentemperatur.Januar = 1.0
            ' Februar at 1.9 sits above Januar at 1.0, and Dezember at 0.9 is the coldest month of
            ' the row, so a search for the minimum outdoor month returns Dezember, not Januar.
            .Aussentemperatur.Februar = 1.9
            .Aussentemperatur.Maerz = 4.7
            .Aussentemperatur.April = 9.2
            .Aussentemperatur.Mai = 14.1
            .Aussentemperatur.Juni = 16.7
            ' Juli equals the constant indoor value of 19.0 set below, so the indoor-minus-outdoor
            ' difference is exactly 0.0 in Juli, while in Januar it is 19.0 - 1.0 = 18.0.
            .Aussentemperatur.Juli = 19.0
            .Aussentemperatur.August = 18.6
            .Aussentemperatur.September = 14.3
            ' Oktober and Jahr both hold 9.5, but they are separate literals, so a change to one
            ' must not be copied into the other.
            .Aussentemperatur.Oktober = 9.5
            .Aussentemperatur.November = 4.1
            .Aussentemperatur.Dezember = 0.9
            .Aussentemperatur.Jahr = 9.5

            'Innentemperatur 19 Grad nach EnEV
            .Innentemperatur.Januar = 19.0
            ' The same literal is repeated for every month, with no loop or shared constant, so
            ' changing the indoor value means editing all thirteen Innentemperatur lines, Jahr
            ' included.
            .Innentemperatur.Februar = 19.0
            .Innentemperatur.Maerz = 19.0
            .Innentemperatur.April = 19.0
            .Innentemperatur.Mai = 19.0
            .Innentemperatur.Juni = 19.0
            .Innentemperatur.Juli = 19.0
            .Innentemperatur.August = 19.0
            .Innentemperatur.September = 19.0
            .Innentemperatur.Oktober = 19.0
            .Innentemperatur.November = 19.0
            .Innentemperatur.Dezember = 19.0
            ' Jahr is kept equal to the months so yearly and monthly paths use the same indoor
            ' value.
            .Innentemperatur.Jahr = 19.0

            ' Jahr is the rounded monthly mean here too: 34.1/12 = 2.84, stored as 2.8.
            .Soletemperatur.Januar = 1.3
            ' The row climbs from 1.3 in Januar to its peak of 4.2, which is held in both Juli and
            ' August, then falls to 1.7 in Dezember, a spread of only 2.9 over the year.
            .Soletemperatur.Februar = 1.6
            .Soletemperatur.Maerz = 2.1
            .Soletemperatur.April = 2.9
            .Soletemperatur.Mai = 3.4
            .Soletemperatur.Juni = 3.9
            .Soletemperatur.Juli = 4.2
            .Soletemperatur.August = 4.2
            .Soletemperatur.September = 3.7
            .Soletemperatur.Oktober = 2.9
            .Soletemperatur.November = 2.2
            .Soletemperatur.Dezember = 1.7
            .Soletemperatur.Jahr = 2.8

            ' Jahr is the monthly mean: 126.0/12 = 10.5. Keep it in step when editing a month.
            .Grundwassertemperatur.Januar = 9.1
            ' This row varies far less than the outdoor row. It runs from 9.1 in Januar to 11.8 in
            ' August, a range of 2.7, against 19.0 - 0.9 = 18.1 for Aussentemperatur.
            .Grundwassertemperatur.Februar = 9.4
            .Grundwassertemperatur.Maerz = 9.9
            .Grundwassertemperatur.April = 10.6
            .Grundwassertemperatur.Mai = 11.0
            .Grundwassertemperatur.Juni = 11.4
            .Grundwassertemperatur.Juli = 11.7
            .Grundwassertemperatur.August = 11.8
            .Grundwassertemperatur.September = 11.2
            .Grundwassertemperatur.Oktober = 10.5
            .Grundwassertemperatur.November = 9.9
            .Grundwassertemperatur.Dezember = 9.5
            ' As with Aussentemperatur, Oktober and Jahr carry the same value, 10.5 here, through
            ' separate literals.
            .Grundwassertemperatur.Jahr = 10.5

            ' Jahr for the solar rows is stored on its own and is not derived from the months.
            ' Here the months add up to 1463 while Jahr is 1072, so editing a month leaves Jahr
            ' unchanged, and summing months will not reproduce it.
            .Solar_0.Januar = 29.0
            ' Solar_0 sits directly on Klimazone without a group prefix, so it is the one Solar
            ' row that is not reached through S, SO, SW, O, W, NW, NO or N.
            .Solar_0.Februar = 44.0
            .Solar_0.Maerz = 97.0
            .Solar_0.April = 189.0
            .Solar_0.Mai = 221.0
            ' Juni is the row maximum at 241, and Juli is lower at 210, so the peak of this row
            ' does not fall in Juli, the warmest month of Aussentemperatur.
            .Solar_0.Juni = 241.0
            .Solar_0.Juli = 210.0
            .Solar_0.August = 180.0
            .Solar_0.September = 127.0
            .Solar_0.Oktober = 77.0
            .Solar_0.November = 31.0
            .Solar_0.Dezember = 17.0
            ' In the rows checked, Jahr lies near 0.73 of the month total: 1072/1463 here,
            ' 838/1144 for S.Solar_90 and 365/499 for N.Solar_90. It is still a separate literal,
            ' so a month edit needs a hand-made Jahr edit.
            .Solar_0.Jahr = 1072.0

            ' Every group from here on has the same layout: Solar_30, Solar_45, Solar_60 and
            ' Solar_90, each with twelve months plus Jahr. A group or tilt left out would keep the
            ' values from an earlier load.
            .S.Solar_30.Januar = 50.0
            ' S.Solar_30 gives 50 for Januar against 29 for Solar_0, while Juni is 241 in both
            ' rows, so the two rows differ mostly in the winter months.
            .S.Solar_30.Februar = 55.0
            .S.Solar_30.Maerz = 121.0
            .S.Solar_30.April = 217.0
            .S.Solar_30.Mai = 230.0
            .S.Solar_30.Juni = 241.0
            .S.Solar_30.Juli = 208.0
            .S.Solar_30.August = 199.0
            .S.Solar_30.September = 157.0
            .S.Solar_30.Oktober = 110.0
            .S.Solar_30.November = 41.0
            .S.Solar_30.Dezember = 26.0
            ' As with Solar_0, this Jahr does not equal the month total (1655), so monthly and
            ' yearly results can't be checked against each other by summing.
            .S.Solar_30.Jahr = 1211.0
            ' In S the Januar value rises through Solar_30, Solar_45 and Solar_60 (50, 57, 61) and
            ' drops only at Solar_90 (59), whereas Juni falls at every step (241, 224, 197, 124).
            .S.Solar_45.Januar = 57.0
            ' Februar is below Januar in this row (56 against 57), so a month series here need not
            ' rise from the start of the year.
            .S.Solar_45.Februar = 56.0
            .S.Solar_45.Maerz = 124.0
            .S.Solar_45.April = 214.0
            .S.Solar_45.Mai = 218.0
            .S.Solar_45.Juni = 224.0
            .S.Solar_45.Juli = 194.0
            .S.Solar_45.August = 193.0
            .S.Solar_45.September = 160.0
            .S.Solar_45.Oktober = 119.0
            .S.Solar_45.November = 44.0
            .S.Solar_45.Dezember = 29.0
            .S.Solar_45.Jahr = 1195.0
            .S.Solar_60.Januar = 61.0
            .S.Solar_60.Februar = 55.0
            .S.Solar_60.Maerz = 121.0
            .S.Solar_60.April = 201.0
            .S.Solar_60.Mai = 196.0
            .S.Solar_60.Juni = 197.0
            .S.Solar_60.Juli = 172.0
            .S.Solar_60.August = 178.0
            .S.Solar_60.September = 155.0
            .S.Solar_60.Oktober = 121.0
            .S.Solar_60.November = 44.0
            .S.Solar_60.Dezember = 31.0
            .S.Solar_60.Jahr = 1122.0
            ' S.Solar_90 peaks in April at 147, not in summer, and its Januar value of 59 exceeds
            ' Februar at 47. The highest month therefore differs from row to row and has to be
            ' found by search rather than assumed.
            .S.Solar_90.Januar = 59.0
            .S.Solar_90.Februar = 47.0
            .S.Solar_90.Maerz = 98.0
            .S.Solar_90.April = 147.0
            .S.Solar_90.Mai = 132.0
            .S.Solar_90.Juni = 124.0
            .S.Solar_90.Juli = 113.0
            .S.Solar_90.August = 127.0
            .S.Solar_90.September = 123.0
            .S.Solar_90.Oktober = 106.0
            .S.Solar_90.November = 39.0
            .S.Solar_90.Dezember = 29.0
            ' Within S, Jahr falls as the Solar suffix rises: 1211, 1195, 1122, 838. The same
            ' falling order holds in each of the other seven groups below, checked row by row.
            .S.Solar_90.Jahr = 838.0

            ' SO is written in the same row order as S but with its own values; its Jahr runs
            ' 1179, 1159, 1092, 841, so every group must be edited on its own.
            .SO.Solar_30.Januar = 46.0
            .SO.Solar_30.Februar = 52.0
            .SO.Solar_30.Maerz = 114.0
            .SO.Solar_30.April = 214.0
            .SO.Solar_30.Mai = 227.0
            .SO.Solar_30.Juni = 242.0
            .SO.Solar_30.Juli = 212.0
            .SO.Solar_30.August = 194.0
            .SO.Solar_30.September = 147.0
            .SO.Solar_30.Oktober = 102.0
            .SO.Solar_30.November = 38.0
            .SO.Solar_30.Dezember = 23.0
            .SO.Solar_30.Jahr = 1179.0
            .SO.Solar_45.Januar = 51.0
            .SO.Solar_45.Februar = 53.0
            .SO.Solar_45.Maerz = 116.0
            .SO.Solar_45.April = 212.0
            .SO.Solar_45.Mai = 217.0
            .SO.Solar_45.Juni = 229.0
            .SO.Solar_45.Juli = 201.0
            .SO.Solar_45.August = 188.0
            .SO.Solar_45.September = 148.0
            .SO.Solar_45.Oktober = 107.0
            .SO.Solar_45.November = 39.0
            .SO.Solar_45.Dezember = 25.0
            .SO.Solar_45.Jahr = 1159.0
            .SO.Solar_60.Januar = 54.0
            .SO.Solar_60.Februar = 51.0
            .SO.Solar_60.Maerz = 112.0
            .SO.Solar_60.April = 201.0
            .SO.Solar_60.Mai = 198.0
            .SO.Solar_60.Juni = 207.0
            .SO.Solar_60.Juli = 183.0
            .SO.Solar_60.August = 175.0
            .SO.Solar_60.September = 141.0
            .SO.Solar_60.Oktober = 107.0
            .SO.Solar_60.November = 38.0
            .SO.Solar_60.Dezember = 26.0
            .SO.Solar_60.Jahr = 1092.0
            .SO.Solar_90.Januar = 50.0
            .SO.Solar_90.Februar = 42.0
            .SO.Solar_90.Maerz = 90.0
            .SO.Solar_90.April = 156.0
            .SO.Solar_90.Mai = 143.0
            .SO.Solar_90.Juni = 146.0
            .SO.Solar_90.Juli = 132.0
            .SO.Solar_90.August = 130.0
            .SO.Solar_90.September = 111.0
            .SO.Solar_90.Oktober = 91.0
            .SO.Solar_90.November = 32.0
            .SO.Solar_90.Dezember = 23.0
            .SO.Solar_90.Jahr = 841.0

            ' SW stays below SO at every suffix, with Jahr 1133, 1098, 1021, 771 against 1179,
            ' 1159, 1092, 841. The two groups are independent literals, not one derived from the
            ' other.
            .SW.Solar_30.Januar = 40.0
            .SW.Solar_30.Februar = 49.0
            .SW.Solar_30.Maerz = 110.0
            .SW.Solar_30.April = 201.0
            .SW.Solar_30.Mai = 222.0
            .SW.Solar_30.Juni = 234.0
            .SW.Solar_30.Juli = 201.0
            .SW.Solar_30.August = 188.0
            .SW.Solar_30.September = 145.0
            .SW.Solar_30.Oktober = 96.0
            .SW.Solar_30.November = 37.0
            .SW.Solar_30.Dezember = 23.0
            .SW.Solar_30.Jahr = 1133.0
            .SW.Solar_45.Januar = 43.0
            .SW.Solar_45.Februar = 48.0
            .SW.Solar_45.Maerz = 110.0
            .SW.Solar_45.April = 195.0
            .SW.Solar_45.Mai = 209.0
            .SW.Solar_45.Juni = 218.0
            .SW.Solar_45.Juli = 188.0
            .SW.Solar_45.August = 181.0
            .SW.Solar_45.September = 145.0
            .SW.Solar_45.Oktober = 99.0
            .SW.Solar_45.November = 38.0
            .SW.Solar_45.Dezember = 24.0
            .SW.Solar_45.Jahr = 1098.0
            .SW.Solar_60.Januar = 44.0
            .SW.Solar_60.Februar = 46.0
            .SW.Solar_60.Maerz = 105.0
            .SW.Solar_60.April = 181.0
            .SW.Solar_60.Mai = 190.0
            .SW.Solar_60.Juni = 195.0
            .SW.Solar_60.Juli = 169.0
            .SW.Solar_60.August = 167.0
            .SW.Solar_60.September = 138.0
            .SW.Solar_60.Oktober = 97.0
            .SW.Solar_60.November = 37.0
            .SW.Solar_60.Dezember = 25.0
            .SW.Solar_60.Jahr = 1021.0
            .SW.Solar_90.Januar = 40.0
            .SW.Solar_90.Februar = 36.0
            .SW.Solar_90.Maerz = 83.0
            .SW.Solar_90.April = 136.0
            .SW.Solar_90.Mai = 137.0
            .SW.Solar_90.Juni = 135.0
            .SW.Solar_90.Juli = 120.0
            .SW.Solar_90.August = 123.0
            .SW.Solar_90.September = 108.0
            .SW.Solar_90.Oktober = 80.0
            .SW.Solar_90.November = 31.0
            .SW.Solar_90.Dezember = 22.0
            .SW.Solar_90.Jahr = 771.0

            ' O and W below have similar shapes but different sizes; O.Solar_30 Jahr is 1042 and
            ' W.Solar_30 Jahr is 978, and each O row stays above the matching W row for Jahr.
            .O.Solar_30.Januar = 31.0
            .O.Solar_30.Februar = 43.0
            .O.Solar_30.Maerz = 95.0
            .O.Solar_30.April = 189.0
            .O.Solar_30.Mai = 211.0
            .O.Solar_30.Juni = 231.0
            .O.Solar_30.Juli = 205.0
            .O.Solar_30.August = 173.0
            .O.Solar_30.September = 122.0
            .O.Solar_30.Oktober = 77.0
            .O.Solar_30.November = 30.0
            .O.Solar_30.Dezember = 17.0
            .O.Solar_30.Jahr = 1042.0
            .O.Solar_45.Januar = 31.0
            .O.Solar_45.Februar = 41.0
            .O.Solar_45.Maerz = 91.0
            .O.Solar_45.April = 181.0
            .O.Solar_45.Mai = 198.0
            .O.Solar_45.Juni = 217.0
            .O.Solar_45.Juli = 194.0
            .O.Solar_45.August = 163.0
            .O.Solar_45.September = 115.0
            .O.Solar_45.Oktober = 74.0
            .O.Solar_45.November = 28.0
            .O.Solar_45.Dezember = 16.0
            .O.Solar_45.Jahr = 988.0
            .O.Solar_60.Januar = 30.0
            .O.Solar_60.Februar = 38.0
            .O.Solar_60.Maerz = 85.0
            .O.Solar_60.April = 170.0
            .O.Solar_60.Mai = 180.0
            .O.Solar_60.Juni = 198.0
            .O.Solar_60.Juli = 179.0
            .O.Solar_60.August = 150.0
            .O.Solar_60.September = 106.0
            .O.Solar_60.Oktober = 70.0
            .O.Solar_60.November = 26.0
            .O.Solar_60.Dezember = 15.0
            .O.Solar_60.Jahr = 912.0
            .O.Solar_90.Januar = 25.0
            .O.Solar_90.Februar = 29.0
            .O.Solar_90.Maerz = 68.0
            .O.Solar_90.April = 134.0
            .O.Solar_90.Mai = 137.0
            .O.Solar_90.Juni = 150.0
            .O.Solar_90.Juli = 138.0
            .O.Solar_90.August = 115.0
            .O.Solar_90.September = 83.0
            .O.Solar_90.Oktober = 55.0
            .O.Solar_90.November = 20.0
            .O.Solar_90.Dezember = 12.0
            .O.Solar_90.Jahr = 707.0

            ' In W no month rises from one suffix to the next. Januar runs 25, 24, 22, 17 and Juni
            ' 219, 201, 181, 136, unlike S, where Januar rises up to Solar_60. Dezember holds 16
            ' for both Solar_30 and Solar_45.
            .W.Solar_30.Januar = 25.0
            .W.Solar_30.Februar = 40.0
            .W.Solar_30.Maerz = 90.0
            .W.Solar_30.April = 172.0
            .W.Solar_30.Mai = 202.0
            .W.Solar_30.Juni = 219.0
            .W.Solar_30.Juli = 188.0
            .W.Solar_30.August = 165.0
            .W.Solar_30.September = 120.0
            .W.Solar_30.Oktober = 70.0
            .W.Solar_30.November = 29.0
            .W.Solar_30.Dezember = 16.0
            .W.Solar_30.Jahr = 978.0
            .W.Solar_45.Januar = 24.0
            .W.Solar_45.Februar = 36.0
            .W.Solar_45.Maerz = 84.0
            .W.Solar_45.April = 159.0
            .W.Solar_45.Mai = 187.0
            .W.Solar_45.Juni = 201.0
            .W.Solar_45.Juli = 174.0
            .W.Solar_45.August = 153.0
            .W.Solar_45.September = 112.0
            .W.Solar_45.Oktober = 65.0
            .W.Solar_45.November = 27.0
            .W.Solar_45.Dezember = 16.0
            .W.Solar_45.Jahr = 907.0
            .W.Solar_60.Januar = 22.0
            .W.Solar_60.Februar = 33.0
            .W.Solar_60.Maerz = 78.0
            .W.Solar_60.April = 146.0
            .W.Solar_60.Mai = 169.0
            .W.Solar_60.Juni = 181.0
            .W.Solar_60.Juli = 157.0
            .W.Solar_60.August = 139.0
            .W.Solar_60.September = 103.0
            .W.Solar_60.Oktober = 60.0
            .W.Solar_60.November = 25.0
            .W.Solar_60.Dezember = 14.0
            .W.Solar_60.Jahr = 824.0
            .W.Solar_90.Januar = 17.0
            .W.Solar_90.Februar = 24.0
            .W.Solar_90.Maerz = 60.0
            .W.Solar_90.April = 114.0
            .W.Solar_90.Mai = 127.0
            .W.Solar_90.Juni = 136.0
            .W.Solar_90.Juli = 117.0
            .W.Solar_90.August = 105.0
            .W.Solar_90.September = 79.0
            .W.Solar_90.Oktober = 47.0
            .W.Solar_90.November = 19.0
            .W.Solar_90.Dezember = 11.0
            .W.Solar_90.Jahr = 628.0

            ' Dezember reaches 7 in the Solar_90 row of NW, NO and N alike, which is the lowest
            ' month value anywhere in the Klimazone table.
            .NW.Solar_30.Januar = 16.0
            .NW.Solar_30.Februar = 32.0
            .NW.Solar_30.Maerz = 68.0
            .NW.Solar_30.April = 139.0
            .NW.Solar_30.Mai = 178.0
            .NW.Solar_30.Juni = 199.0
            .NW.Solar_30.Juli = 173.0
            .NW.Solar_30.August = 138.0
            .NW.Solar_30.September = 91.0
            .NW.Solar_30.Oktober = 47.0
            .NW.Solar_30.November = 22.0
            .NW.Solar_30.Dezember = 12.0
            .NW.Solar_30.Jahr = 817.0
            .NW.Solar_45.Januar = 15.0
            .NW.Solar_45.Februar = 28.0
            .NW.Solar_45.Maerz = 58.0
            .NW.Solar_45.April = 116.0
            .NW.Solar_45.Mai = 151.0
            .NW.Solar_45.Juni = 169.0
            .NW.Solar_45.Juli = 149.0
            .NW.Solar_45.August = 116.0
            .NW.Solar_45.September = 77.0
            .NW.Solar_45.Oktober = 40.0
            .NW.Solar_45.November = 20.0
            .NW.Solar_45.Dezember = 11.0
            .NW.Solar_45.Jahr = 695.0
            .NW.Solar_60.Januar = 13.0
            .NW.Solar_60.Februar = 25.0
            .NW.Solar_60.Maerz = 50.0
            .NW.Solar_60.April = 101.0
            .NW.Solar_60.Mai = 130.0
            .NW.Solar_60.Juni = 144.0
            .NW.Solar_60.Juli = 128.0
            .NW.Solar_60.August = 99.0
            .NW.Solar_60.September = 66.0
            .NW.Solar_60.Oktober = 35.0
            .NW.Solar_60.November = 18.0
            .NW.Solar_60.Dezember = 9.0
            .NW.Solar_60.Jahr = 600.0
            .NW.Solar_90.Januar = 11.0
            .NW.Solar_90.Februar = 18.0
            .NW.Solar_90.Maerz = 38.0
            .NW.Solar_90.April = 78.0
            .NW.Solar_90.Mai = 96.0
            .NW.Solar_90.Juni = 108.0
            .NW.Solar_90.Juli = 95.0
            .NW.Solar_90.August = 74.0
            .NW.Solar_90.September = 51.0
            .NW.Solar_90.Oktober = 28.0
            .NW.Solar_90.November = 13.0
            .NW.Solar_90.Dezember = 7.0
            .NW.Solar_90.Jahr = 451.0

            ' NO runs above NW at every suffix (Jahr 861, 746, 651, 493 against 817, 695, 600,
            ' 451), in the same way that SO runs above SW and O above W.
            .NO.Solar_30.Januar = 17.0
            .NO.Solar_30.Februar = 34.0
            .NO.Solar_30.Maerz = 71.0
            .NO.Solar_30.April = 151.0
            .NO.Solar_30.Mai = 185.0
            .NO.Solar_30.Juni = 209.0
            .NO.Solar_30.Juli = 187.0
            .NO.Solar_30.August = 144.0
            .NO.Solar_30.September = 93.0
            .NO.Solar_30.Oktober = 50.0
            .NO.Solar_30.November = 22.0
            .NO.Solar_30.Dezember = 12.0
            .NO.Solar_30.Jahr = 861.0
            .NO.Solar_45.Januar = 15.0
            .NO.Solar_45.Februar = 29.0
            .NO.Solar_45.Maerz = 61.0
            .NO.Solar_45.April = 131.0
            .NO.Solar_45.Mai = 160.0
            .NO.Solar_45.Juni = 181.0
            .NO.Solar_45.Juli = 167.0
            .NO.Solar_45.August = 123.0
            .NO.Solar_45.September = 79.0
            .NO.Solar_45.Oktober = 42.0
            .NO.Solar_45.November = 20.0
            .NO.Solar_45.Dezember = 11.0
            .NO.Solar_45.Jahr = 746.0
            .NO.Solar_60.Januar = 14.0
            .NO.Solar_60.Februar = 26.0
            .NO.Solar_60.Maerz = 54.0
            .NO.Solar_60.April = 114.0
            .NO.Solar_60.Mai = 139.0
            .NO.Solar_60.Juni = 157.0
            .NO.Solar_60.Juli = 148.0
            .NO.Solar_60.August = 107.0
            .NO.Solar_60.September = 68.0
            .NO.Solar_60.Oktober = 36.0
            .NO.Solar_60.November = 18.0
            .NO.Solar_60.Dezember = 9.0
            .NO.Solar_60.Jahr = 651.0
            .NO.Solar_90.Januar = 11.0
            .NO.Solar_90.Februar = 19.0
            .NO.Solar_90.Maerz = 41.0
            .NO.Solar_90.April = 87.0
            .NO.Solar_90.Mai = 104.0
            .NO.Solar_90.Juni = 116.0
            .NO.Solar_90.Juli = 112.0
            .NO.Solar_90.August = 81.0
            .NO.Solar_90.September = 52.0
            .NO.Solar_90.Oktober = 29.0
            .NO.Solar_90.November = 13.0
            .NO.Solar_90.Dezember = 7.0
            .NO.Solar_90.Jahr = 493.0

            ' N has the lowest Jahr of the eight groups at each suffix: 766, 608, 482 and 365 for
            ' Solar_30 through Solar_90.
            .N.Solar_30.Januar = 16.0
            .N.Solar_30.Februar = 29.0
            .N.Solar_30.Maerz = 56.0
            .N.Solar_30.April = 128.0
            .N.Solar_30.Mai = 172.0
            .N.Solar_30.Juni = 197.0
            .N.Solar_30.Juli = 175.0
            .N.Solar_30.August = 129.0
            .N.Solar_30.September = 77.0
            .N.Solar_30.Oktober = 36.0
            .N.Solar_30.November = 21.0
            .N.Solar_30.Dezember = 11.0
            .N.Solar_30.Jahr = 766.0
            .N.Solar_45.Januar = 15.0
            .N.Solar_45.Februar = 26.0
            .N.Solar_45.Maerz = 43.0
            .N.Solar_45.April = 90.0
            .N.Solar_45.Mai = 136.0
            .N.Solar_45.Juni = 161.0
            .N.Solar_45.Juli = 145.0
            .N.Solar_45.August = 95.0
            .N.Solar_45.September = 56.0
            .N.Solar_45.Oktober = 33.0
            .N.Solar_45.November = 19.0
            .N.Solar_45.Dezember = 10.0
            .N.Solar_45.Jahr = 608.0
            .N.Solar_60.Januar = 13.0
            .N.Solar_60.Februar = 24.0
            .N.Solar_60.Maerz = 39.0
            .N.Solar_60.April = 71.0
            .N.Solar_60.Mai = 101.0
            .N.Solar_60.Juni = 119.0
            .N.Solar_60.Juli = 113.0
            .N.Solar_60.August = 72.0
            .N.Solar_60.September = 50.0
            .N.Solar_60.Oktober = 30.0
            .N.Solar_60.November = 17.0
            .N.Solar_60.Dezember = 9.0
            .N.Solar_60.Jahr = 482.0
            .N.Solar_90.Januar = 10.0
            .N.Solar_90.Februar = 18.0
            .N.Solar_90.Maerz = 31.0
            .N.Solar_90.April = 58.0
            .N.Solar_90.Mai = 75.0
            .N.Solar_90.Juni = 83.0
            .N.Solar_90.Juli = 81.0
            .N.Solar_90.August = 57.0
            .N.Solar_90.September = 41.0
            .N.Solar_90.Oktober = 25.0
            .N.Solar_90.November = 13.0
            .N.Solar_90.Dezember = 7.0
            ' This is the last Klimazone assignment. After End With, the second block works on
            ' Strahlungsintensitaet, a different structure whose month fields hold point values
            ' rather than totals.
            .N.Solar_90.Jahr = 365.0
        End With

        ' This table holds single peak values for the three months set below, not monthly totals
        ' like the Solar rows above. Its month fields are only meaningful for Januar, Juli and
        ' September.
        With VB_Konstante.Strahlungsintensitaet
            ' January radiation is written as 0 explicitly rather than left alone, so values from
            ' an earlier load are cleared. Readers get 0 for every group in January, not a missing
            ' value.
            .Horizontal.Januar = 0.0
            ' Horizontal comes first and is the only field with no counterpart among the eight
            ' groups. The groups follow in the same order as in Klimazone, which makes the two
            ' tables easy to compare line by line.
            .S.Januar = 0.0
            .SO.Januar = 0.0
            .SW.Januar = 0.0
            .O.Januar = 0.0
            .W.Januar = 0.0
            .NW.Januar = 0.0
            .NO.Januar = 0.0
            .N.Januar = 0.0

            ' In July the paired groups carry equal values (690/690, 739/739, 533/533), but in
            ' September they differ (785/791, 645/651, 321/306). The pairs therefore cannot share
            ' one field.
            .Horizontal.Juli = 927.0
            ' S rises most from Juli to September, from 605 to 783, an increase of 178, against 95
            ' for SO and 101 for SW. O, W, NW, NO and N all fall over the same step.
            .S.Juli = 605.0
            .SO.Juli = 690.0
            .SW.Juli = 690.0
            .O.Juli = 739.0
            .W.Juli = 739.0
            .NW.Juli = 533.0
            .NO.Juli = 533.0
            ' N.Juli at 164 is the smallest July value, under a fifth of the 927 for Horizontal.
            .N.Juli = 164.0

            ' Horizontal drops from 927 in Juli to 709 in September, so in September S, SO and SW
            ' (783, 785, 791) all exceed Horizontal.
            .Horizontal.September = 709.0
            .S.September = 783.0
            .SO.September = 785.0
            .SW.September = 791.0
            .O.September = 645.0
            .W.September = 651.0
            .NW.September = 321.0
            .NO.September = 306.0
            .N.September = 132.0


            ' One temperature per set month goes with the radiation values above. January pairs
            ' -12 with zero radiation, and July and September pair 25 and 20.3 with their peaks.
            ' Changing one month's radiation without its temperature mixes two cases.
            .Temperatur.Januar = -12.0
            ' The integer literal is converted on assignment under Option Strict Off, so it gives
            ' the same stored value as 25.0.
            .Temperatur.Juli = 25
            ' September pairs 20.3 with its values. Juli keeps the higher temperature of 25, even
            ' though S, SO and SW carry larger radiation values in September.
            .Temperatur.September = 20.3

            ' Diffuse is filled for the same three months only, with January again 0 to match the
            ' zeroed radiation.
            .Diffuse.Januar = 0.0
            ' Diffuse stays well below Horizontal in both filled months: 139 of 927 in Juli and
            ' 108 of 709 in September, about 15 percent in each case.
            .Diffuse.Juli = 139.0
            .Diffuse.September = 108.0
        End With
    End Sub


End Module
