' Supplies monthly temperature values and a monthly heating-period flag, each as one value per
' calendar month in the structures from Class_Structure. Tabelle_4_Teil_3 picks hardcoded monthly
' temperature sums by a Rueckwaermzahl key. It uses the 12 h column for short operating times and
' interpolates linearly between the 12 h and 24 h columns above 12 hours. Tabelle_7_Teil_6 instead
' derives each month from the climate zone outdoor temperatures in Konstante.Klimazone, blending
' them toward a fixed 21 by the given factor and rounding to one decimal.
' Berechnung_Heizperiode_fuer_Lueftung turns a monthly heat quantity into per-month booleans using
' a fixed threshold. The functions call none of each other, so their order of use does not matter.
Imports DLL_Structure

Partial Public Class Class_18599_2_2025

#Region "18599-10_2018 ehemalige Excel Berechnung 4.1 Verluste durch Wärmeübertragung an das Erdreich"

    ''' <summary>
    ''' Monatliche Temperatursummen nach Gradzahltab.min kann man auf 21 erhöhen        (fix angenommen, Aussentemperatur und Rueckwaermzahl)
    ''' Der Zusammenhang zwischen der (einfachen) Rückwärmzahl und der Betriebszeit
    ''' wird für Betriebszeiten von 12 h und 24 h der jeweiligen austretenden monatlichen Temperatursumme (bezogen auf 
    ''' die Solltemperaturabsenkung von 21 K) entnommen.
    ''' Für andere Betriebszeiten im Bereich zwischen 12 h und 24 h kann der ermittelte Wert linear 
    ''' interpoliert werden, vgl. Beispiel 1 nach Bild 5.
    ''' Für Gebäude mit Betriebszeiten unter 12 Stunden pro Tag gilt grundsätzlich die kürzeste Betriebszeit nach Tabelle 4.
    ''' </summary>
    Public Function Tabelle_4_Teil_3(Betriebszeit As Single, Rueckwaermzahl As Single) As Class_Structure.VarErgebnisse

        ' Btx is the value handed back to the caller, while Btx12 and Btx24 hold the table columns
        ' for 12 h and 24 h operation. Any combination of inputs that no Case below fills returns
        ' Btx exactly as it is initialised here.
        Dim Btx As Class_Structure.VarErgebnisse = Nothing
        Dim Btx12 As Class_Structure.VarErgebnisse = Nothing
        Dim Btx24 As Class_Structure.VarErgebnisse = Nothing

        ' The cases are tested in order, so an operating time of exactly 12 matches the first
        ' branch and never reaches the interpolating one. Values above 24 match neither branch and
        ' leave Btx untouched.
        Select Case Betriebszeit

            ' Every operating time of 12 hours or less, including zero or negative input, uses the
            ' 12 h column unchanged. No interpolation is done in this branch.
            Case Is <= 12

                ' Rueckwaermzahl is matched by exact equality against the keys 0, 45, 60 and 75.
                ' Any other value, such as 50 or a computed 44.99, matches no Case and the result
                ' stays as initialised.
                Select Case Rueckwaermzahl
                    Case 0
                        Btx12.Januar = -1.1
                        Btx12.Februar = 1.1
                        Btx12.Maerz = 4.9
                        Btx12.April = 11.4
                        Btx12.Mai = 14.9
                        Btx12.Juni = 17.5
                        Btx12.Juli = 19.8
                        Btx12.August = 19.9
                        Btx12.September = 16.1
                        Btx12.Oktober = 10
                        Btx12.November = 5.4
                        Btx12.Dezember = 1.5

                        ' The 12 h values are copied month by month, so in this branch Btx is
                        ' identical to Btx12 and Btx24 is never used.
                        Btx.Januar = Btx12.Januar
                        Btx.Februar = Btx12.Februar
                        Btx.Maerz = Btx12.Maerz
                        Btx.April = Btx12.April
                        Btx.Mai = Btx12.Mai
                        Btx.Juni = Btx12.Juni
                        Btx.Juli = Btx12.Juli
                        Btx.August = Btx12.August
                        Btx.September = Btx12.September
                        Btx.Oktober = Btx12.Oktober
                        Btx.November = Btx12.November
                        Btx.Dezember = Btx12.Dezember

                    ' Across the keys, higher Rueckwaermzahl values give higher and flatter
                    ' monthly values. For example, January rises from -1.1 at key 0 to 17 at key
                    ' 75, while August only rises from 19.9 to 22.9.
                    Case 45
                        Btx12.Januar = 9.8
                        Btx12.Februar = 11
                        Btx12.Maerz = 13.2
                        Btx12.April = 16.7
                        Btx12.Mai = 18.7
                        Btx12.Juni = 20.2
                        Btx12.Juli = 21.7
                        Btx12.August = 21.8
                        Btx12.September = 19.5
                        Btx12.Oktober = 16
                        Btx12.November = 13.4
                        Btx12.Dezember = 11.2

                        Btx.Januar = Btx12.Januar
                        Btx.Februar = Btx12.Februar
                        Btx.Maerz = Btx12.Maerz
                        Btx.April = Btx12.April
                        Btx.Mai = Btx12.Mai
                        Btx.Juni = Btx12.Juni
                        Btx.Juli = Btx12.Juli
                        Btx.August = Btx12.August
                        Btx.September = Btx12.September
                        Btx.Oktober = Btx12.Oktober
                        Btx.November = Btx12.November
                        Btx.Dezember = Btx12.Dezember

                    Case 60
                        Btx12.Januar = 13.4
                        Btx12.Februar = 14.3
                        Btx12.Maerz = 15.9
                        Btx12.April = 18.5
                        Btx12.Mai = 19.9
                        Btx12.Juni = 21
                        Btx12.Juli = 22.3
                        Btx12.August = 22.3
                        Btx12.September = 20.6
                        Btx12.Oktober = 17.9
                        Btx12.November = 16
                        Btx12.Dezember = 14.5

                        Btx.Januar = Btx12.Januar
                        Btx.Februar = Btx12.Februar
                        Btx.Maerz = Btx12.Maerz
                        Btx.April = Btx12.April
                        Btx.Mai = Btx12.Mai
                        Btx.Juni = Btx12.Juni
                        Btx.Juli = Btx12.Juli
                        Btx.August = Btx12.August
                        Btx.September = Btx12.September
                        Btx.Oktober = Btx12.Oktober
                        Btx.November = Btx12.November
                        Btx.Dezember = Btx12.Dezember

                    Case 75
                        Btx12.Januar = 17
                        Btx12.Februar = 17.6
                        Btx12.Maerz = 18.6
                        Btx12.April = 20.2
                        Btx12.Mai = 21.1
                        Btx12.Juni = 21.8
                        Btx12.Juli = 22.9
                        Btx12.August = 22.9
                        Btx12.September = 21.7
                        Btx12.Oktober = 19.8
                        Btx12.November = 18.7
                        Btx12.Dezember = 17.7

                        Btx.Januar = Btx12.Januar
                        Btx.Februar = Btx12.Februar
                        Btx.Maerz = Btx12.Maerz
                        Btx.April = Btx12.April
                        Btx.Mai = Btx12.Mai
                        Btx.Juni = Btx12.Juni
                        Btx.Juli = Btx12.Juli
                        Btx.August = Btx12.August
                        Btx.September = Btx12.September
                        Btx.Oktober = Btx12.Oktober
                        Btx.November = Btx12.November
                        Btx.Dezember = Btx12.Dezember
                End Select

            ' This branch is reached only for operating times above 12 and up to 24, since exactly
            ' 12 was taken by the first Case. Each key loads both the 12 h and the 24 h column and
            ' then interpolates between them.
            Case 12 To 24

                Select Case Rueckwaermzahl
                    Case 0
                        Btx12.Januar = -1.1
                        Btx12.Februar = 1.1
                        Btx12.Maerz = 4.9
                        Btx12.April = 11.4
                        Btx12.Mai = 14.9
                        Btx12.Juni = 17.5
                        Btx12.Juli = 19.8
                        Btx12.August = 19.9
                        Btx12.September = 16.1
                        Btx12.Oktober = 10
                        Btx12.November = 5.4
                        Btx12.Dezember = 1.5

                        ' The 24 h column is lower than or equal to the 12 h column in every month
                        ' for each key below. The interpolated result therefore falls from the 12
                        ' h value toward the 24 h value as operating time grows.
                        Btx24.Januar = -1.3
                        Btx24.Februar = 0.6
                        Btx24.Maerz = 4
                        Btx24.April = 9.5
                        Btx24.Mai = 12.9
                        Btx24.Juni = 15.7
                        Btx24.Juli = 18
                        Btx24.August = 18.3
                        Btx24.September = 14.5
                        Btx24.Oktober = 9.1
                        Btx24.November = 4.7
                        Btx24.Dezember = 1.3

                        ' Each month uses linear interpolation: the gap between the 24 h and 12 h
                        ' values is divided over 12 hours and scaled by the hours beyond 12. At 24
                        ' hours the result equals the 24 h value, and just above 12 it is close to
                        ' the 12 h value.
                        Btx.Januar = Btx12.Januar + (Btx24.Januar - Btx12.Januar) / 12 * (Betriebszeit - 12)
                        Btx.Februar = Btx12.Februar + (Btx24.Februar - Btx12.Februar) / 12 * (Betriebszeit - 12)
                        Btx.Maerz = Btx12.Maerz + (Btx24.Maerz - Btx12.Maerz) / 12 * (Betriebszeit - 12)
                        Btx.April = Btx12.April + (Btx24.April - Btx12.April) / 12 * (Betriebszeit - 12)
                        Btx.Mai = Btx12.Mai + (Btx24.Mai - Btx12.Mai) / 12 * (Betriebszeit - 12)
                        Btx.Juni = Btx12.Juni + (Btx24.Juni - Btx12.Juni) / 12 * (Betriebszeit - 12)
                        Btx.Juli = Btx12.Juli + (Btx24.Juli - Btx12.Juli) / 12 * (Betriebszeit - 12)
                        Btx.August = Btx12.August + (Btx24.August - Btx12.August) / 12 * (Betriebszeit - 12)
                        Btx.September = Btx12.September + (Btx24.September - Btx12.September) / 12 * (Betriebszeit - 12)
                        Btx.Oktober = Btx12.Oktober + (Btx24.Oktober - Btx12.Oktober) / 12 * (Betriebszeit - 12)
                        Btx.November = Btx12.November + (Btx24.November - Btx12.November) / 12 * (Betriebszeit - 12)
                        Btx.Dezember = Btx12.Dezember + (Btx24.Dezember - Btx12.Dezember) / 12 * (Betriebszeit - 12)

                    Case 45
                        Btx12.Januar = 9.8
                        Btx12.Februar = 11
                        Btx12.Maerz = 13.2
                        Btx12.April = 16.7
                        Btx12.Mai = 18.7
                        Btx12.Juni = 20.2
                        Btx12.Juli = 21.7
                        Btx12.August = 21.8
                        Btx12.September = 19.5
                        Btx12.Oktober = 16
                        Btx12.November = 13.4
                        Btx12.Dezember = 11.2

                        Btx24.Januar = 9.7
                        Btx24.Februar = 10.7
                        Btx24.Maerz = 12.7
                        Btx24.April = 15.7
                        Btx24.Mai = 17.5
                        Btx24.Juni = 19.1
                        Btx24.Juli = 20.5
                        Btx24.August = 20.7
                        Btx24.September = 18.5
                        Btx24.Oktober = 15.5
                        Btx24.November = 13
                        Btx24.Dezember = 11.1

                        ' Worked example for key 45 at 18 hours in January: 9.8 + (9.7 - 9.8) / 12
                        ' * (18 - 12) = 9.8 - 0.05 = 9.75. Unlike Tabelle_7_Teil_6, these results
                        ' are not rounded.
                        Btx.Januar = Btx12.Januar + (Btx24.Januar - Btx12.Januar) / 12 * (Betriebszeit - 12)
                        Btx.Februar = Btx12.Februar + (Btx24.Februar - Btx12.Februar) / 12 * (Betriebszeit - 12)
                        Btx.Maerz = Btx12.Maerz + (Btx24.Maerz - Btx12.Maerz) / 12 * (Betriebszeit - 12)
                        Btx.April = Btx12.April + (Btx24.April - Btx12.April) / 12 * (Betriebszeit - 12)
                        Btx.Mai = Btx12.Mai + (Btx24.Mai - Btx12.Mai) / 12 * (Betriebszeit - 12)
                        Btx.Juni = Btx12.Juni + (Btx24.Juni - Btx12.Juni) / 12 * (Betriebszeit - 12)
                        Btx.Juli = Btx12.Juli + (Btx24.Juli - Btx12.Juli) / 12 * (Betriebszeit - 12)
                        Btx.August = Btx12.August + (Btx24.August - Btx12.August) / 12 * (Betriebszeit - 12)
                        Btx.September = Btx12.September + (Btx24.September - Btx12.September) / 12 * (Betriebszeit - 12)
                        Btx.Oktober = Btx12.Oktober + (Btx24.Oktober - Btx12.Oktober) / 12 * (Betriebszeit - 12)
                        Btx.November = Btx12.November + (Btx24.November - Btx12.November) / 12 * (Betriebszeit - 12)
                        Btx.Dezember = Btx12.Dezember + (Btx24.Dezember - Btx12.Dezember) / 12 * (Betriebszeit - 12)
                    Case 60
                        Btx12.Januar = 13.4
                        Btx12.Februar = 14.3
                        Btx12.Maerz = 15.9
                        Btx12.April = 18.5
                        Btx12.Mai = 19.9
                        Btx12.Juni = 21
                        Btx12.Juli = 22.3
                        Btx12.August = 22.3
                        Btx12.September = 20.6
                        Btx12.Oktober = 17.9
                        Btx12.November = 16
                        Btx12.Dezember = 14.5

                        Btx24.Januar = 13.3
                        Btx24.Februar = 14.1
                        Btx24.Maerz = 15.5
                        Btx24.April = 17.7
                        Btx24.Mai = 19.1
                        Btx24.Juni = 20.2
                        Btx24.Juli = 21.4
                        Btx24.August = 21.5
                        Btx24.September = 19.9
                        Btx24.Oktober = 17.5
                        Btx24.November = 15.8
                        Btx24.Dezember = 14.4

                        ' For key 60 at 24 hours in April: 18.5 + (17.7 - 18.5) / 12 * 12 = 17.7,
                        ' which is exactly the 24 h table value.
                        Btx.Januar = Btx12.Januar + (Btx24.Januar - Btx12.Januar) / 12 * (Betriebszeit - 12)
                        Btx.Februar = Btx12.Februar + (Btx24.Februar - Btx12.Februar) / 12 * (Betriebszeit - 12)
                        Btx.Maerz = Btx12.Maerz + (Btx24.Maerz - Btx12.Maerz) / 12 * (Betriebszeit - 12)
                        Btx.April = Btx12.April + (Btx24.April - Btx12.April) / 12 * (Betriebszeit - 12)
                        Btx.Mai = Btx12.Mai + (Btx24.Mai - Btx12.Mai) / 12 * (Betriebszeit - 12)
                        Btx.Juni = Btx12.Juni + (Btx24.Juni - Btx12.Juni) / 12 * (Betriebszeit - 12)
                        Btx.Juli = Btx12.Juli + (Btx24.Juli - Btx12.Juli) / 12 * (Betriebszeit - 12)
                        Btx.August = Btx12.August + (Btx24.August - Btx12.August) / 12 * (Betriebszeit - 12)
                        Btx.September = Btx12.September + (Btx24.September - Btx12.September) / 12 * (Betriebszeit - 12)
                        Btx.Oktober = Btx12.Oktober + (Btx24.Oktober - Btx12.Oktober) / 12 * (Betriebszeit - 12)
                        Btx.November = Btx12.November + (Btx24.November - Btx12.November) / 12 * (Betriebszeit - 12)
                        Btx.Dezember = Btx12.Dezember + (Btx24.Dezember - Btx12.Dezember) / 12 * (Betriebszeit - 12)

                    Case 75
                        Btx12.Januar = 17
                        Btx12.Februar = 17.6
                        Btx12.Maerz = 18.6
                        Btx12.April = 20.2
                        Btx12.Mai = 21.1
                        Btx12.Juni = 21.8
                        Btx12.Juli = 22.9
                        Btx12.August = 22.9
                        Btx12.September = 21.7
                        Btx12.Oktober = 19.8
                        Btx12.November = 18.7
                        Btx12.Dezember = 17.7

                        ' For key 75, January (17) and December (17.7) have identical 12 h and 24
                        ' h values. Interpolation therefore returns those two months unchanged for
                        ' any operating time in this branch.
                        Btx24.Januar = 17
                        Btx24.Februar = 17.5
                        Btx24.Maerz = 18.3
                        Btx24.April = 19.7
                        Btx24.Mai = 20.6
                        Btx24.Juni = 21.3
                        Btx24.Juli = 22.2
                        Btx24.August = 22.3
                        Btx24.September = 21.2
                        Btx24.Oktober = 19.6
                        Btx24.November = 18.5
                        Btx24.Dezember = 17.7

                        Btx.Januar = Btx12.Januar + (Btx24.Januar - Btx12.Januar) / 12 * (Betriebszeit - 12)
                        Btx.Februar = Btx12.Februar + (Btx24.Februar - Btx12.Februar) / 12 * (Betriebszeit - 12)
                        Btx.Maerz = Btx12.Maerz + (Btx24.Maerz - Btx12.Maerz) / 12 * (Betriebszeit - 12)
                        Btx.April = Btx12.April + (Btx24.April - Btx12.April) / 12 * (Betriebszeit - 12)
                        Btx.Mai = Btx12.Mai + (Btx24.Mai - Btx12.Mai) / 12 * (Betriebszeit - 12)
                        Btx.Juni = Btx12.Juni + (Btx24.Juni - Btx12.Juni) / 12 * (Betriebszeit - 12)
                        Btx.Juli = Btx12.Juli + (Btx24.Juli - Btx12.Juli) / 12 * (Betriebszeit - 12)
                        Btx.August = Btx12.August + (Btx24.August - Btx12.August) / 12 * (Betriebszeit - 12)
                        Btx.September = Btx12.September + (Btx24.September - Btx12.September) / 12 * (Betriebszeit - 12)
                        Btx.Oktober = Btx12.Oktober + (Btx24.Oktober - Btx12.Oktober) / 12 * (Betriebszeit - 12)
                        Btx.November = Btx12.November + (Btx24.November - Btx12.November) / 12 * (Betriebszeit - 12)
                        Btx.Dezember = Btx12.Dezember + (Btx24.Dezember - Btx12.Dezember) / 12 * (Betriebszeit - 12)
                End Select
        End Select

        ' Every Case that matches writes all twelve months together, so the result is either fully
        ' filled from the table or left entirely as initialised.
        Return Btx

    End Function

    ''' <summary>
    ''' Derives each month as Aussentemperatur + Rueckwaermzahl * (21 - Aussentemperatur), which is
    ''' a weighted blend between the outdoor value and 21. A factor of 0 returns the outdoor
    ''' temperature and a factor of 1 returns 21. The result lies between the two only for factors
    ''' from 0 to 1. This differs from the 0 to 75 keys that Tabelle_4_Teil_3 matches on.
    ''' </summary>
    Public Function Tabelle_7_Teil_6(Rueckwaermzahl As Single) As Class_Structure.VarErgebnisse

        ' Although labelled a difference, this value enters the formula as a temperature from
        ' which the monthly outdoor value is subtracted. Changing it moves the point that every
        ' month is pulled toward.
        Dim FormelF21 As Single = 21			'21K Differenz
        ' Bth is filled for all twelve months below, so no field keeps its initial value.
        Dim Bth As Class_Structure.VarErgebnisse

        ' Worked example with an outdoor temperature of -1.0 and a factor of 0.45: -1.0 + 0.45 *
        ' (21 - (-1.0)) = -1.0 + 9.9 = 8.9. Each month is rounded separately to one decimal, and
        ' Math.Round with a digit count rounds exact midpoints to the even digit.
        Bth.Januar = Math.Round(Konstante.Klimazone.Aussentemperatur.Januar + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Januar)), 1)
        Bth.Februar = Math.Round(Konstante.Klimazone.Aussentemperatur.Februar + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Februar)), 1)
        Bth.Maerz = Math.Round(Konstante.Klimazone.Aussentemperatur.Maerz + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Maerz)), 1)
        Bth.April = Math.Round(Konstante.Klimazone.Aussentemperatur.April + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.April)), 1)
        Bth.Mai = Math.Round(Konstante.Klimazone.Aussentemperatur.Mai + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Mai)), 1)
        Bth.Juni = Math.Round(Konstante.Klimazone.Aussentemperatur.Juni + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Juni)), 1)
        Bth.Juli = Math.Round(Konstante.Klimazone.Aussentemperatur.Juli + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Juli)), 1)
        Bth.August = Math.Round(Konstante.Klimazone.Aussentemperatur.August + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.August)), 1)
        Bth.September = Math.Round(Konstante.Klimazone.Aussentemperatur.September + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.September)), 1)
        Bth.Oktober = Math.Round(Konstante.Klimazone.Aussentemperatur.Oktober + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Oktober)), 1)
        Bth.November = Math.Round(Konstante.Klimazone.Aussentemperatur.November + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.November)), 1)
        ' Every month reads the climate data held in Konstante.Klimazone at the time of the call.
        ' The function must be called again if that data changes afterwards.
        Bth.Dezember = Math.Round(Konstante.Klimazone.Aussentemperatur.Dezember + (Rueckwaermzahl * (FormelF21 - Konstante.Klimazone.Aussentemperatur.Dezember)), 1)

        ' The returned values depend only on the factor and the current outdoor temperatures.
        ' Nothing from Tabelle_4_Teil_3 or from operating time enters here.
        Return Bth
        'Bemerkung: 
        'in Gleichung 71
        'geht ebenfalls ein Beitrag ein, der auf der Kellerunter-seite bzw. in der kältesten Gebäudezone entsteht (unterste Zeile der Tabelle 7). 
        'Liegen dort die monatlichen Mittelwerte bis zu 0,5 K unter der Erdreichtemperatur nach 
        'DIN 14791, die sich ebenfalls als monatliche Mittelwerte ergibt, so wird der Beitrag zu 0 
        'gesetzt. 

        'Bei starken Schwankungen der unterirdischen monatlichen Mittelwerte an der kältesten Position ist an-
        'gesichts des sich ergebenden Wärmestromes zu überlegen, ob nicht eine bessere Wärmedäm-
        'mung der unterirdischen Bauteile vorzusehen oder zu gewährleisten ist (die Überprüfung kann 
        'anstelle der Tabelle 7 geeignet auch mittels einer Wärmebrückensimulation für die kälteste Posi-
        'tion erfolgen; dabei ist auch eine Tragkonstruktion der Bodenplatte für eine druckfeste Wärme-
        'dämmung zu berücksichtigen).

    End Function

#End Region

#Region "18599-6_2018 Berechnung der thermischen Verluste durch Transmission (ohne 4.2.4 Fensterabdeckungen (Rolladenkästen)"

    ''' <summary>
    ''' Takes the usage, Nutz or WE, as the only input.
    ''' </summary>
    Public Function Berechnung_H_V_z_Fx(Nutzung As VarNutzung) As Single
    End Function

    Public Function Berechnung_H_V_z(Nutzung As VarNutzung) As Single
    End Function

#End Region

#Region "18599-8_2018 Heizperiode"

    ''' <summary>
    ''' 4.2	Berechnung der Energiebilanz einer Zone innerhalb der Heizperiode  (S. 9)
    ''' </summary>
    ''' <param name="Q_h_b">Nutzbarer Wärmeertrag in der Heizperiode von Monat 1 bis Monat 12 [Wh/Monat]</param>
    ''' <returns>Je Monat True, wenn der Monat zur Heizperiode für Lüftung gehört</returns>
    ''' <remarks>Heizperiode [M]  19.4.2024</remarks>
    Public Function Berechnung_Heizperiode_fuer_Lueftung(Q_h_b As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisseBoolean
        ' Result receives an explicit True or False for every month below, so no month keeps its
        ' default value.
        Dim Result As Class_Structure.VarErgebnisseBoolean

        ' The comparison is a strict greater-than, so a month with Q_h_b of exactly 1 is not part
        ' of the period while 1.01 is. In the Wh per month of the parameter description, the
        ' threshold is 1 Wh. Zero and negative monthly values both yield False.
        Dim Lueftungsbereich_Ende As Single = 1     'Heizperiode für Lüftung

        'Heizperiode für Lueftung (ausgewählt werden nur die Monate wo Q_h_b > 1 ist!)
        If Q_h_b.Januar > Lueftungsbereich_Ende Then Result.Januar = True Else Result.Januar = False
        ' Each month is judged only on its own value with no look at neighbouring months, so the
        ' flagged months need not be contiguous. For example, a January of 500 with a February of
        ' 0.8 gives True and then False.
        If Q_h_b.Februar > Lueftungsbereich_Ende Then Result.Februar = True Else Result.Februar = False
        If Q_h_b.Maerz > Lueftungsbereich_Ende Then Result.Maerz = True Else Result.Maerz = False
        If Q_h_b.April > Lueftungsbereich_Ende Then Result.April = True Else Result.April = False
        If Q_h_b.Mai > Lueftungsbereich_Ende Then Result.Mai = True Else Result.Mai = False
        If Q_h_b.Juni > Lueftungsbereich_Ende Then Result.Juni = True Else Result.Juni = False
        If Q_h_b.Juli > Lueftungsbereich_Ende Then Result.Juli = True Else Result.Juli = False
        If Q_h_b.August > Lueftungsbereich_Ende Then Result.August = True Else Result.August = False
        If Q_h_b.September > Lueftungsbereich_Ende Then Result.September = True Else Result.September = False
        If Q_h_b.Oktober > Lueftungsbereich_Ende Then Result.Oktober = True Else Result.Oktober = False
        If Q_h_b.November > Lueftungsbereich_Ende Then Result.November = True Else Result.November = False
        If Q_h_b.Dezember > Lueftungsbereich_Ende Then Result.Dezember = True Else Result.Dezember = False

        ' The boolean structure mirrors the month layout of the input, so callers can pair each
        ' flag with the same month of Q_h_b or any other monthly result.
        Return Result

    End Function

#End Region

End Class
