' Loads a fixed reference climate into two shared records of VB_Konstante. Klimazone receives
' monthly and annual outdoor, indoor, brine and groundwater temperatures. It also receives monthly
' solar irradiation for the horizontal plane and for eight orientations at tilts of 30, 45, 60 and
' 90 degrees, while Strahlungsintensitaet receives radiation intensities, a temperature and a
' diffuse value for Januar, Juli and September. Referenzklima_2009_Laden writes all of these as
' literals in one pass, with nothing computed or read from elsewhere apart from the display name.
' Code reading these records sees this climate only after the sub has run, and running it again
' writes the same numbers once more.
#Region "Importe"


#End Region

Partial Public Module Modul_Variablen

    '*************************Konstante Variable*********************************

#Region "konstante Variable"

#End Region

#Region "Sub"
    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is the field assignments below. The
    ''' name is MySprache applied to My.Settings.Beschriftung_Referenzklima with " (EnEV 2009)"
    ''' appended, so it is the one value that can differ between runs if the setting changes. The
    ''' outdoor temperature Jahr matches the monthly mean: the twelve months sum to 107.3, and 107.3
    ''' / 12 = 8.94, stored as 8.9. The indoor temperature is a flat 19.0 in every month and in
    ''' Jahr.
    ''' </summary>
    Public Sub Referenzklima_2009_Laden()

        'Jedes Bundesland kennt die Referenzklimazone
        'Klimazone Name
        With VB_Konstante.Klimazone
            'Außentemperatur aus der DIN V 18599 - 10
            'Aussentemperatur T_L
            .Name = MySprache(My.Settings.Beschriftung_Referenzklima) & " (EnEV 2009)"
            'Januar
            .Aussentemperatur.Januar = -1.3
            'Februar
            .Aussentemperatur.Februar = 0.6
            'Maerz
            .Aussentemperatur.Maerz = 4.1
            'April
            .Aussentemperatur.April = 9.5
            'Mai
            .Aussentemperatur.Mai = 12.9
            'Juni
            .Aussentemperatur.Juni = 15.7
            'Juli
            .Aussentemperatur.Juli = 18
            'August
            .Aussentemperatur.August = 18.3
            'September
            .Aussentemperatur.September = 14.4
            'Oktober
            .Aussentemperatur.Oktober = 9.1
            'November
            .Aussentemperatur.November = 4.7
            'Dezember
            .Aussentemperatur.Dezember = 1.3
            'Jahr
            .Aussentemperatur.Jahr = 8.9

            'Innentemperatur
            'Januar
            .Innentemperatur.Januar = 19.0
            'Februar
            .Innentemperatur.Februar = 19.0
            'Maerz
            .Innentemperatur.Maerz = 19.0
            'April
            .Innentemperatur.April = 19.0
            'Mai
            .Innentemperatur.Mai = 19.0
            'Juni
            .Innentemperatur.Juni = 19.0
            'Juli
            .Innentemperatur.Juli = 19.0
            'August
            .Innentemperatur.August = 19.0
            'September
            .Innentemperatur.September = 19.0
            'Oktober
            .Innentemperatur.Oktober = 19.0
            'November
            .Innentemperatur.November = 19.0
            'Dezember
            .Innentemperatur.Dezember = 19.0
            'Jahr
            .Innentemperatur.Jahr = 19.0

            'Soletemperatur
            .Soletemperatur.Januar = 1.3
            ' Brine temperature follows a slow annual curve peaking at 4.2 in Juli and August. Its
            ' Jahr of 2.8 is the monthly mean rounded to one decimal: the twelve values sum to
            ' 34.1, and 34.1 / 12 = 2.84. Jahr is a separate literal, so changing any month also
            ' needs a matching change there.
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
            ' Groundwater temperature stays between 9.1 and 11.8 all year. Jahr again equals the
            ' monthly mean: the months sum to 126.0, and 126.0 / 12 = 10.5.
            .Grundwassertemperatur.Januar = 9.1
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
            .Grundwassertemperatur.Jahr = 10.5

            'Solare Einstrahlung in Kwh/m²mon
            'Solare Einstrahlung
            'Horizontal

            .Solar_0.Januar = 33
            ' Horizontal irradiation sits in Solar_0 directly on Klimazone, while tilted surfaces
            ' are reached through an orientation member and then a tilt member, as in .S.Solar_30.
            ' The values are whole kWh/m² per month. The Jahr figures of the solar series are
            ' literals of their own and are not derived from the months in this sub, so editing a
            ' month leaves Jahr unchanged.
            .Solar_0.Februar = 52
            .Solar_0.Maerz = 82
            .Solar_0.April = 190
            .Solar_0.Mai = 211
            .Solar_0.Juni = 256
            .Solar_0.Juli = 255
            .Solar_0.August = 179
            .Solar_0.September = 135
            .Solar_0.Oktober = 75
            .Solar_0.November = 39
            .Solar_0.Dezember = 22
            .Solar_0.Jahr = 1120
            'S
            .S.Solar_30.Januar = 51
            .S.Solar_30.Februar = 67
            .S.Solar_30.Maerz = 99
            .S.Solar_30.April = 210
            .S.Solar_30.Mai = 213
            .S.Solar_30.Juni = 250
            .S.Solar_30.Juli = 252
            .S.Solar_30.August = 186
            .S.Solar_30.September = 157
            .S.Solar_30.Oktober = 93
            .S.Solar_30.November = 55
            .S.Solar_30.Dezember = 31
            .S.Solar_30.Jahr = 1216

            ' Steeper south tilts gain in winter but lose in summer. Januar rises from 51 at 30
            ' degrees to 57 at 45 and 60 at 60, while Juni falls from 250 to 231 to 203.
            .S.Solar_45.Januar = 57
            .S.Solar_45.Februar = 71
            .S.Solar_45.Maerz = 101
            .S.Solar_45.April = 205
            .S.Solar_45.Mai = 200
            .S.Solar_45.Juni = 231
            .S.Solar_45.Juli = 235
            .S.Solar_45.August = 178
            .S.Solar_45.September = 157
            .S.Solar_45.Oktober = 97
            .S.Solar_45.November = 59
            .S.Solar_45.Dezember = 34
            .S.Solar_45.Jahr = 1187

            ' At 60 degrees the south Jahr literal is 1104, below the 1187 at 45 degrees. The
            ' summer months drop further, for example Juni by 28, than the winter months rise, for
            ' example Januar by 3.
            .S.Solar_60.Januar = 60
            .S.Solar_60.Februar = 71
            .S.Solar_60.Maerz = 98
            .S.Solar_60.April = 190
            .S.Solar_60.Mai = 179
            .S.Solar_60.Juni = 203
            .S.Solar_60.Juli = 208
            .S.Solar_60.August = 162
            .S.Solar_60.September = 150
            .S.Solar_60.Oktober = 95
            .S.Solar_60.November = 60
            .S.Solar_60.Dezember = 35
            .S.Solar_60.Jahr = 1104

            ' The vertical south surface has the lowest summer values of the four south tilts,
            ' such as Juni 130 against 250 at 30 degrees. Its Januar of 56 still exceeds the 51 of
            ' the 30-degree tilt.
            .S.Solar_90.Januar = 56
            .S.Solar_90.Februar = 61
            .S.Solar_90.Maerz = 80
            .S.Solar_90.April = 137
            .S.Solar_90.Mai = 119
            .S.Solar_90.Juni = 130
            .S.Solar_90.Juli = 135
            .S.Solar_90.August = 112
            .S.Solar_90.September = 115
            .S.Solar_90.Oktober = 81
            .S.Solar_90.November = 54
            .S.Solar_90.Dezember = 33
            .S.Solar_90.Jahr = 810
            'SO
            .SO.Solar_30.Januar = 45
            .SO.Solar_30.Februar = 62
            .SO.Solar_30.Maerz = 93
            .SO.Solar_30.April = 203
            .SO.Solar_30.Mai = 211
            .SO.Solar_30.Juni = 248
            .SO.Solar_30.Juli = 251
            .SO.Solar_30.August = 183
            .SO.Solar_30.September = 149
            .SO.Solar_30.Oktober = 87
            .SO.Solar_30.November = 49
            .SO.Solar_30.Dezember = 28
            .SO.Solar_30.Jahr = 1608

            .SO.Solar_45.Januar = 49
            .SO.Solar_45.Februar = 64
            .SO.Solar_45.Maerz = 92
            .SO.Solar_45.April = 198
            .SO.Solar_45.Mai = 200
            .SO.Solar_45.Juni = 232
            .SO.Solar_45.Juli = 236
            .SO.Solar_45.August = 175
            .SO.Solar_45.September = 148
            .SO.Solar_45.Oktober = 88
            .SO.Solar_45.November = 51
            .SO.Solar_45.Dezember = 30
            .SO.Solar_45.Jahr = 1561

            .SO.Solar_60.Januar = 49
            .SO.Solar_60.Februar = 62
            .SO.Solar_60.Maerz = 88
            .SO.Solar_60.April = 185
            .SO.Solar_60.Mai = 182
            .SO.Solar_60.Juni = 208
            .SO.Solar_60.Juli = 213
            .SO.Solar_60.August = 161
            .SO.Solar_60.September = 140
            .SO.Solar_60.Oktober = 85
            .SO.Solar_60.November = 51
            .SO.Solar_60.Dezember = 30
            .SO.Solar_60.Jahr = 1453

            ' Vertical south-east keeps Januar at 44, below the 56 of vertical south, and reaches
            ' a Jahr of 1110 against 810 for vertical south.
            .SO.Solar_90.Januar = 44
            .SO.Solar_90.Februar = 52
            .SO.Solar_90.Maerz = 70
            .SO.Solar_90.April = 140
            .SO.Solar_90.Mai = 132
            .SO.Solar_90.Juni = 146
            .SO.Solar_90.Juli = 153
            .SO.Solar_90.August = 120
            .SO.Solar_90.September = 109
            .SO.Solar_90.Oktober = 69
            .SO.Solar_90.November = 44
            .SO.Solar_90.Dezember = 26
            .SO.Solar_90.Jahr = 1110
            'SW
            .SW.Solar_30.Januar = 45
            .SW.Solar_30.Februar = 62
            .SW.Solar_30.Maerz = 93
            .SW.Solar_30.April = 203
            .SW.Solar_30.Mai = 211
            .SW.Solar_30.Juni = 248
            .SW.Solar_30.Juli = 251
            .SW.Solar_30.August = 183
            .SW.Solar_30.September = 149
            .SW.Solar_30.Oktober = 87
            .SW.Solar_30.November = 49
            .SW.Solar_30.Dezember = 28
            .SW.Solar_30.Jahr = 1608

            .SW.Solar_45.Januar = 49
            .SW.Solar_45.Februar = 64
            .SW.Solar_45.Maerz = 92
            .SW.Solar_45.April = 198
            .SW.Solar_45.Mai = 200
            .SW.Solar_45.Juni = 232
            .SW.Solar_45.Juli = 236
            .SW.Solar_45.August = 175
            .SW.Solar_45.September = 148
            .SW.Solar_45.Oktober = 88
            .SW.Solar_45.November = 51
            .SW.Solar_45.Dezember = 30
            .SW.Solar_45.Jahr = 1561

            .SW.Solar_60.Januar = 49
            .SW.Solar_60.Februar = 62
            .SW.Solar_60.Maerz = 88
            .SW.Solar_60.April = 185
            .SW.Solar_60.Mai = 182
            .SW.Solar_60.Juni = 208
            .SW.Solar_60.Juli = 213
            .SW.Solar_60.August = 161
            .SW.Solar_60.September = 140
            .SW.Solar_60.Oktober = 85
            .SW.Solar_60.November = 51
            .SW.Solar_60.Dezember = 30
            .SW.Solar_60.Jahr = 1453

            .SW.Solar_90.Januar = 44
            .SW.Solar_90.Februar = 52
            .SW.Solar_90.Maerz = 70
            .SW.Solar_90.April = 140
            .SW.Solar_90.Mai = 132
            .SW.Solar_90.Juni = 146
            .SW.Solar_90.Juli = 153
            .SW.Solar_90.August = 120
            .SW.Solar_90.September = 109
            .SW.Solar_90.Oktober = 69
            .SW.Solar_90.November = 44
            .SW.Solar_90.Dezember = 26
            .SW.Solar_90.Jahr = 1110
            'O
            .O.Solar_30.Januar = 33
            .O.Solar_30.Februar = 51
            .O.Solar_30.Maerz = 78
            .O.Solar_30.April = 181
            .O.Solar_30.Mai = 199
            .O.Solar_30.Juni = 238
            .O.Solar_30.Juli = 240
            .O.Solar_30.August = 170
            .O.Solar_30.September = 129
            .O.Solar_30.Oktober = 72
            .O.Solar_30.November = 38
            .O.Solar_30.Dezember = 21
            .O.Solar_30.Jahr = 1451

            .O.Solar_45.Januar = 32
            .O.Solar_45.Februar = 49
            .O.Solar_45.Maerz = 74
            .O.Solar_45.April = 172
            .O.Solar_45.Mai = 187
            .O.Solar_45.Juni = 221
            .O.Solar_45.Juli = 224
            .O.Solar_45.August = 160
            .O.Solar_45.September = 123
            .O.Solar_45.Oktober = 69
            .O.Solar_45.November = 37
            .O.Solar_45.Dezember = 20
            .O.Solar_45.Jahr = 1369

            .O.Solar_60.Januar = 30
            .O.Solar_60.Februar = 46
            .O.Solar_60.Maerz = 68
            .O.Solar_60.April = 160
            .O.Solar_60.Mai = 171
            .O.Solar_60.Juni = 201
            .O.Solar_60.Juli = 205
            .O.Solar_60.August = 148
            .O.Solar_60.September = 114
            .O.Solar_60.Oktober = 65
            .O.Solar_60.November = 35
            .O.Solar_60.Dezember = 19
            .O.Solar_60.Jahr = 1261

            ' Vertical east ends with a Jahr of 975, which is above the 810 of vertical south even
            ' though its Januar of 25 is far lower than south's 56.
            .O.Solar_90.Januar = 25
            .O.Solar_90.Februar = 37
            .O.Solar_90.Maerz = 53
            .O.Solar_90.April = 125
            .O.Solar_90.Mai = 131
            .O.Solar_90.Juni = 150
            .O.Solar_90.Juli = 156
            .O.Solar_90.August = 115
            .O.Solar_90.September = 90
            .O.Solar_90.Oktober = 51
            .O.Solar_90.November = 28
            .O.Solar_90.Dezember = 15
            .O.Solar_90.Jahr = 975
            'W
            .W.Solar_30.Januar = 33
            .W.Solar_30.Februar = 51
            .W.Solar_30.Maerz = 78
            .W.Solar_30.April = 181
            .W.Solar_30.Mai = 199
            .W.Solar_30.Juni = 238
            .W.Solar_30.Juli = 240
            .W.Solar_30.August = 170
            .W.Solar_30.September = 129
            .W.Solar_30.Oktober = 72
            .W.Solar_30.November = 38
            .W.Solar_30.Dezember = 21
            .W.Solar_30.Jahr = 1451

            .W.Solar_45.Januar = 32
            .W.Solar_45.Februar = 49
            .W.Solar_45.Maerz = 74
            .W.Solar_45.April = 172
            .W.Solar_45.Mai = 187
            .W.Solar_45.Juni = 221
            .W.Solar_45.Juli = 224
            .W.Solar_45.August = 160
            .W.Solar_45.September = 123
            .W.Solar_45.Oktober = 69
            .W.Solar_45.November = 37
            .W.Solar_45.Dezember = 20
            .W.Solar_45.Jahr = 1369

            .W.Solar_60.Januar = 30
            .W.Solar_60.Februar = 46
            .W.Solar_60.Maerz = 68
            .W.Solar_60.April = 160
            .W.Solar_60.Mai = 171
            .W.Solar_60.Juni = 201
            .W.Solar_60.Juli = 205
            .W.Solar_60.August = 148
            .W.Solar_60.September = 114
            .W.Solar_60.Oktober = 65
            .W.Solar_60.November = 35
            .W.Solar_60.Dezember = 19
            .W.Solar_60.Jahr = 1261

            .W.Solar_90.Januar = 25
            .W.Solar_90.Februar = 37
            .W.Solar_90.Maerz = 53
            .W.Solar_90.April = 125
            .W.Solar_90.Mai = 131
            .W.Solar_90.Juni = 150
            .W.Solar_90.Juli = 156
            .W.Solar_90.August = 115
            .W.Solar_90.September = 90
            .W.Solar_90.Oktober = 51
            .W.Solar_90.November = 28
            .W.Solar_90.Dezember = 15
            .W.Solar_90.Jahr = 975
            'NW
            .NW.Solar_30.Januar = 22
            .NW.Solar_30.Februar = 39
            .NW.Solar_30.Maerz = 63
            .NW.Solar_30.April = 151
            .NW.Solar_30.Mai = 180
            .NW.Solar_30.Juni = 222
            .NW.Solar_30.Juli = 221
            .NW.Solar_30.August = 150
            .NW.Solar_30.September = 105
            .NW.Solar_30.Oktober = 57
            .NW.Solar_30.November = 28
            .NW.Solar_30.Dezember = 16
            .NW.Solar_30.Jahr = 1254

            .NW.Solar_45.Januar = 20
            .NW.Solar_45.Februar = 35
            .NW.Solar_45.Maerz = 56
            .NW.Solar_45.April = 132
            .NW.Solar_45.Mai = 158
            .NW.Solar_45.Juni = 194
            .NW.Solar_45.Juli = 194
            .NW.Solar_45.August = 133
            .NW.Solar_45.September = 91
            .NW.Solar_45.Oktober = 51
            .NW.Solar_45.November = 26
            .NW.Solar_45.Dezember = 14
            .NW.Solar_45.Jahr = 1103

            .NW.Solar_60.Januar = 18
            .NW.Solar_60.Februar = 32
            .NW.Solar_60.Maerz = 49
            .NW.Solar_60.April = 116
            .NW.Solar_60.Mai = 139
            .NW.Solar_60.Juni = 168
            .NW.Solar_60.Juli = 170
            .NW.Solar_60.August = 118
            .NW.Solar_60.September = 81
            .NW.Solar_60.Oktober = 46
            .NW.Solar_60.November = 23
            .NW.Solar_60.Dezember = 13
            .NW.Solar_60.Jahr = 972

            .NW.Solar_90.Januar = 14
            .NW.Solar_90.Februar = 25
            .NW.Solar_90.Maerz = 38
            .NW.Solar_90.April = 89
            .NW.Solar_90.Mai = 105
            .NW.Solar_90.Juni = 124
            .NW.Solar_90.Juli = 128
            .NW.Solar_90.August = 90
            .NW.Solar_90.September = 62
            .NW.Solar_90.Oktober = 35
            .NW.Solar_90.November = 18
            .NW.Solar_90.Dezember = 10
            .NW.Solar_90.Jahr = 740
            'NO
            .NO.Solar_30.Januar = 22
            .NO.Solar_30.Februar = 39
            .NO.Solar_30.Maerz = 63
            .NO.Solar_30.April = 151
            .NO.Solar_30.Mai = 180
            .NO.Solar_30.Juni = 222
            .NO.Solar_30.Juli = 221
            .NO.Solar_30.August = 150
            .NO.Solar_30.September = 105
            .NO.Solar_30.Oktober = 57
            .NO.Solar_30.November = 28
            .NO.Solar_30.Dezember = 16
            .NO.Solar_30.Jahr = 1254

            .NO.Solar_45.Januar = 20
            .NO.Solar_45.Februar = 35
            .NO.Solar_45.Maerz = 56
            .NO.Solar_45.April = 132
            .NO.Solar_45.Mai = 158
            .NO.Solar_45.Juni = 194
            .NO.Solar_45.Juli = 194
            .NO.Solar_45.August = 133
            .NO.Solar_45.September = 91
            .NO.Solar_45.Oktober = 51
            .NO.Solar_45.November = 26
            .NO.Solar_45.Dezember = 14
            .NO.Solar_45.Jahr = 1103

            .NO.Solar_60.Januar = 18
            .NO.Solar_60.Februar = 32
            .NO.Solar_60.Maerz = 49
            .NO.Solar_60.April = 116
            .NO.Solar_60.Mai = 139
            .NO.Solar_60.Juni = 168
            .NO.Solar_60.Juli = 170
            .NO.Solar_60.August = 118
            .NO.Solar_60.September = 81
            .NO.Solar_60.Oktober = 46
            .NO.Solar_60.November = 23
            .NO.Solar_60.Dezember = 13
            .NO.Solar_60.Jahr = 972

            .NO.Solar_90.Januar = 14
            .NO.Solar_90.Februar = 25
            .NO.Solar_90.Maerz = 38
            .NO.Solar_90.April = 89
            .NO.Solar_90.Mai = 105
            .NO.Solar_90.Juni = 124
            .NO.Solar_90.Juli = 128
            .NO.Solar_90.August = 90
            .NO.Solar_90.September = 62
            .NO.Solar_90.Oktober = 35
            .NO.Solar_90.November = 18
            .NO.Solar_90.Dezember = 10
            .NO.Solar_90.Jahr = 740
            'N
            .N.Solar_30.Januar = 20
            .N.Solar_30.Februar = 34
            .N.Solar_30.Maerz = 54
            .N.Solar_30.April = 137
            .N.Solar_30.Mai = 173
            .N.Solar_30.Juni = 217
            .N.Solar_30.Juli = 214
            .N.Solar_30.August = 142
            .N.Solar_30.September = 90
            .N.Solar_30.Oktober = 49
            .N.Solar_30.November = 26
            .N.Solar_30.Dezember = 15
            .N.Solar_30.Jahr = 1171

            .N.Solar_45.Januar = 19
            .N.Solar_45.Februar = 32
            .N.Solar_45.Maerz = 47
            .N.Solar_45.April = 101
            .N.Solar_45.Mai = 143
            .N.Solar_45.Juni = 184
            .N.Solar_45.Juli = 180
            .N.Solar_45.August = 115
            .N.Solar_45.September = 66
            .N.Solar_45.Oktober = 45
            .N.Solar_45.November = 24
            .N.Solar_45.Dezember = 14
            .N.Solar_45.Jahr = 970

            ' Between 45 and 60 degrees the north Jahr drops from 970 to 786, because the summer
            ' months fall sharply while the winter months barely change; Januar only goes from 19
            ' to 17.
            .N.Solar_60.Januar = 17
            .N.Solar_60.Februar = 29
            .N.Solar_60.Maerz = 44
            .N.Solar_60.April = 79
            .N.Solar_60.Mai = 109
            .N.Solar_60.Juni = 143
            .N.Solar_60.Juli = 139
            .N.Solar_60.August = 90
            .N.Solar_60.September = 59
            .N.Solar_60.Oktober = 41
            .N.Solar_60.November = 22
            .N.Solar_60.Dezember = 13
            .N.Solar_60.Jahr = 786


            ' The vertical north surface closes the Klimazone data with the lowest Jahr literal of
            ' the whole set, 590.
            .N.Solar_90.Januar = 14
            .N.Solar_90.Februar = 23
            .N.Solar_90.Maerz = 34
            .N.Solar_90.April = 64
            .N.Solar_90.Mai = 81
            .N.Solar_90.Juni = 99
            .N.Solar_90.Juli = 100
            .N.Solar_90.August = 70
            .N.Solar_90.September = 48
            .N.Solar_90.Oktober = 33
            .N.Solar_90.November = 18
            .N.Solar_90.Dezember = 10
            .N.Solar_90.Jahr = 590

        End With
        ' Strahlungsintensitaet holds intensities in W/m² rather than monthly sums. Only Januar,
        ' Juli and September are assigned for each entry, so every other month keeps whatever it
        ' held before this sub ran, and no Jahr entry is written.
        With VB_Konstante.Strahlungsintensitaet
            'Strahlungsintensität (nach DIN 8599-10)
            'W/m²
            'Horizontal
            .Horizontal.Januar = 0
            ' Januar is 0 for the horizontal plane, every orientation and the diffuse entry, while
            ' Temperatur for Januar is -12. The horizontal plane has the highest Juli value in
            ' this record, 861.
            .Horizontal.Juli = 861
            .Horizontal.September = 629

            'S
            .S.Januar = 0
            ' For south, the September value of 783 exceeds the Juli value of 604. On the
            ' horizontal plane, Juli is the higher of the two.
            .S.Juli = 604
            .S.September = 783
            'SO
            .SO.Januar = 0
            ' South-east and south-west share the Juli value of 688, but every entry is its own
            ' literal and nothing links mirrored orientations, so each has to be edited on its
            ' own.
            .SO.Juli = 688
            .SO.September = 783
            'SW
            .SW.Januar = 0
            .SW.Juli = 688
            .SW.September = 777
            'O
            .O.Januar = 0
            ' East and west carry the same pair: 729 in Juli and 613 in September.
            .O.Juli = 729
            .O.September = 613
            'W
            .W.Januar = 0
            .W.Juli = 729
            .W.September = 613
            'NW
            .NW.Januar = 0
            ' North-west and north-east share 512 for Juli, and their September values are written
            ' separately.
            .NW.Juli = 512
            .NW.September = 227
            'NO
            .NO.Januar = 0
            .NO.Juli = 512
            .NO.September = 277
            'N
            .N.Januar = 0
            ' North has the lowest Juli and September intensities of all orientations, 163 and
            ' 108.
            .N.Juli = 163
            .N.September = 108


            'Temperatur
            .Temperatur.Januar = -12
            ' Temperatur pairs each of the three months with an air temperature, ranging from -12
            ' in Januar to 24.6 in Juli.
            .Temperatur.Juli = 24.6
            .Temperatur.September = 18.9


            'Diffuse 
            .Diffuse.Januar = 0
            ' Diffuse is set for the same three months only, with 139 in Juli and 108 in
            ' September.
            .Diffuse.Juli = 139
            .Diffuse.September = 108

        End With
    End Sub

#End Region

End Module
