' Works out, for the zone held in DLL_Zone, internal heat gains from the zone's profile values and
' from monthly values already stored on the zone, and returns each result as a VarErgebnisse with
' twelve month fields plus Jahr. Every function reads the shared DLL_Zone state and uses Nutzung
' to choose between the Normal and WE data sets. The monthly variants scale by days per month and
' balance factors and sum Jahr themselves. The Klima variants fill only Juli and September,
' divided by a daily duration from Berechnung_Nutzungsdauer. Q_l_b_Normal/WE and the stored
' Summe_ungeregelte_Waermeertraege_Source sums must be set on the zone before the functions that
' read them are called.
Partial Public Class Class_18599_2_2018

#Region "Energiebedarf pro Monat"

#Region "Q_L_p"
    ''' <summary>
    ''' Builds the monthly person-related heat gain for the zone. It picks one profile field by
    ''' DLL_Zone.Waermezufuhr (niedrig, mittel, hoch) and one profile by Nutzung (Nutz or WE). Each
    ''' month is the profile value times Nettoflaeche divided by 1000, times that month's day count
    ''' from Konstante.Anzahl_Tage, times Bilanzanteil, times Anteil read as a percentage.
    ''' Bilanzanteil is used as a plain factor. Anteil is divided by 100, so 100 keeps the full
    ''' value and 50 halves it.
    ''' </summary>
    Public Function Berechnung_Source_Q_L_p(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Aktiv As Boolean, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' This start value is what the caller gets back unchanged when Aktiv is False, or when no
        ' Case below matches the level or the usage.
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)
        ' An inactive zone skips every calculation below, so none of its months are filled from
        ' the profile.
        If Aktiv = True Then
            ' The level decides which field is read: niedrig reads the _tief field, mittel reads
            ' _mittel and hoch reads _hoch. There is no Case Else, so any other level value
            ' returns the start value untouched.
            Select Case DLL_Zone.Waermezufuhr
                Case VarWaermezufuhr.niedrig
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Worked example: a profile value of 30 and 200 m² of Nettoflaeche
                            ' give 30 * 200 / 1000 = 6. With 31 days that is 186, with
                            ' Bilanzanteil 0.5 it is 93, and with Anteil 80 the result is 93 * 0.8
                            ' = 74.4.
                            Ergebnisse.Januar = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Februar = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Maerz = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.April = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Mai = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juni = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.August = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Oktober = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.November = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Dezember = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            ' Jahr is added up from the already scaled months, so it carries the
                            ' same Bilanzanteil and Anteil factors. With the example above it
                            ' equals 6 * 0.5 * 0.8 times the total day count of the year.
                            Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                        Case VarNutzung.WE
                            ' Same formula as the Nutz branch, but reading Nutzungsprofil_WE. A
                            ' change to the formula has to be made in all six month blocks to keep
                            ' the levels and usages consistent.
                            Ergebnisse.Januar = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Februar = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Maerz = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.April = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Mai = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juni = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.August = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Oktober = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.November = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Dezember = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                    End Select

                ' The mittel level uses the Intern_Waermezufuhr_Personen_mittel field. Apart from
                ' the field, the formula is the same as for niedrig.
                Case VarWaermezufuhr.mittel
                    'Anpassung mit 18599 Teil 10
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            Ergebnisse.Januar = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Februar = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Maerz = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.April = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Mai = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juni = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.August = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Oktober = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.November = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Dezember = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                        Case VarNutzung.WE
                            Ergebnisse.Januar = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Februar = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Maerz = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.April = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Mai = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juni = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.August = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Oktober = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.November = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Dezember = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                    End Select

                ' The hoch level uses the Intern_Waermezufuhr_Personen_hoch field with the same
                ' month-by-month formula.
                Case VarWaermezufuhr.hoch
                    'Anpassung mit 18599 Teil 10
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            Ergebnisse.Januar = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Februar = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Maerz = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.April = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Mai = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juni = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.August = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Oktober = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.November = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Dezember = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                        Case VarNutzung.WE
                            Ergebnisse.Januar = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Februar = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Maerz = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.April = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Mai = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juni = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.August = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Oktober = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.November = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Dezember = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / 1000) * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                    End Select
            End Select
        End If
        ' When Aktiv is True and both the level and the usage matched, all thirteen fields have
        ' been set.
        Return Ergebnisse
    End Function
#End Region

#Region "Klima_Q_L_p"

    ''' <summary>
    ''' Peak-style counterpart to Berechnung_Source_Q_L_p. It divides the profile value times
    ''' Nettoflaeche by the daily duration NDauer, with no day count, no /1000, no Bilanzanteil and
    ''' no Aktiv switch. Only Juli and September get a value.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_L_p(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
        ' NDauer keeps its default of 0 if Nutzung matches neither Case. A Single division by zero
        ' below then yields infinity or NaN rather than raising an exception.
        Dim NDauer As Single
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The daily RLT operating window (from/to) of the chosen profile is turned into
                ' the divisor by Berechnung_Nutzungsdauer.
                NDauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                NDauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select
        ' The start value is assigned only after NDauer is known. The months other than Juli and
        ' September, and Jahr, keep whatever Nullnummer(0) put there, because Jahr is not summed
        ' in this function.
        Ergebnisse = Nullnummer(0)
        ' The level selects the profile field in the same way as the monthly function: niedrig
        ' reads _tief, mittel reads _mittel and hoch reads _hoch.
        Select Case DLL_Zone.Waermezufuhr
            Case VarWaermezufuhr.niedrig
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Worked example: a profile value of 120, a Nettoflaeche of 100 and an
                        ' NDauer of 12 give 120 * 100 / 12 = 1000.
                        Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / (NDauer))
                        ' September gets exactly the same value as July, because nothing in the
                        ' formula depends on the month.
                        Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / (NDauer))
                    Case VarNutzung.WE
                        Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / (NDauer))
                        Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche) / (NDauer))
                End Select

            Case VarWaermezufuhr.mittel
                'Anpassung mit 18599 Teil 10
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / (NDauer))
                        Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / (NDauer))
                    Case VarNutzung.WE
                        Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / (NDauer))
                        Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche) / (NDauer))
                End Select

            ' The hoch level reads the _hoch field of the selected profile. An unmatched level
            ' leaves both months at the start value.
            Case VarWaermezufuhr.hoch
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / (NDauer))
                        Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / (NDauer))
                    Case VarNutzung.WE
                        Ergebnisse.Juli = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / (NDauer))
                        Ergebnisse.September = ((DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche) / (NDauer))
                End Select
        End Select
        ' Callers that need a yearly figure must not rely on Jahr here, because it is never
        ' computed in this function.
        Return Ergebnisse
    End Function
#End Region

#End Region

#Region "Q_L_L"
    ''' <summary>
    ''' Takes the monthly values the zone already holds in Q_l_b_Normal or Q_l_b_WE, or zeros when
    ''' Aktiv is False. Jahr is recomputed as the sum of the twelve months.
    ''' </summary>
    Public Function Berechnung_Source_Q_L_L(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Aktiv As Boolean) As DLL_Structure.Class_Structure.VarErgebnisse
        ' The start value survives as the result for any Nutzung value that matches neither Case.
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse = Nullnummer(0)
        'Werte vom Klimamodul holen
        Select Case Nutzung
            ' Only the twelve months are copied from the stored data. The stored Jahr is not used,
            ' so the result's Jahr always comes from the sum at the end.
            Case VarNutzung.Nutz
                Ergebnisse.Januar = DLL_Zone.Q_l_b_Normal.Januar
                Ergebnisse.Februar = DLL_Zone.Q_l_b_Normal.Februar
                Ergebnisse.Maerz = DLL_Zone.Q_l_b_Normal.Maerz
                Ergebnisse.April = DLL_Zone.Q_l_b_Normal.April
                Ergebnisse.Mai = DLL_Zone.Q_l_b_Normal.Mai
                Ergebnisse.Juni = DLL_Zone.Q_l_b_Normal.Juni
                Ergebnisse.Juli = DLL_Zone.Q_l_b_Normal.Juli
                Ergebnisse.August = DLL_Zone.Q_l_b_Normal.August
                Ergebnisse.September = DLL_Zone.Q_l_b_Normal.September
                Ergebnisse.Oktober = DLL_Zone.Q_l_b_Normal.Oktober
                Ergebnisse.November = DLL_Zone.Q_l_b_Normal.November
                Ergebnisse.Dezember = DLL_Zone.Q_l_b_Normal.Dezember
            Case VarNutzung.WE
                Ergebnisse.Januar = DLL_Zone.Q_l_b_WE.Januar
                Ergebnisse.Februar = DLL_Zone.Q_l_b_WE.Februar
                Ergebnisse.Maerz = DLL_Zone.Q_l_b_WE.Maerz
                Ergebnisse.April = DLL_Zone.Q_l_b_WE.April
                Ergebnisse.Mai = DLL_Zone.Q_l_b_WE.Mai
                Ergebnisse.Juni = DLL_Zone.Q_l_b_WE.Juni
                Ergebnisse.Juli = DLL_Zone.Q_l_b_WE.Juli
                Ergebnisse.August = DLL_Zone.Q_l_b_WE.August
                Ergebnisse.September = DLL_Zone.Q_l_b_WE.September
                Ergebnisse.Oktober = DLL_Zone.Q_l_b_WE.Oktober
                Ergebnisse.November = DLL_Zone.Q_l_b_WE.November
                Ergebnisse.Dezember = DLL_Zone.Q_l_b_WE.Dezember

        End Select
        'Falls Zone aktiv = False dann werden alle Q_l = 0
        If Aktiv = False Then
            ' The copy above has already run, so an inactive zone has its months overwritten with
            ' zero rather than skipping the read.
            Ergebnisse.Januar = 0
            Ergebnisse.Februar = 0
            Ergebnisse.Maerz = 0
            Ergebnisse.April = 0
            Ergebnisse.Mai = 0
            Ergebnisse.Juni = 0
            Ergebnisse.Juli = 0
            Ergebnisse.August = 0
            Ergebnisse.September = 0
            Ergebnisse.Oktober = 0
            Ergebnisse.November = 0
            Ergebnisse.Dezember = 0
            Ergebnisse.Jahr = 0
        End If
        ' This runs after the Aktiv check, so an inactive zone gets 0 here. An active zone gets
        ' the plain sum of the copied months, for example twelve months of 50 give 600.
        Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
        Return Ergebnisse
    End Function

#Region "Klima_Q_L_L"
    ''' <summary>
    ''' Counterpart to Berechnung_Source_Klima_Q_L_p for the stored monthly values. The July and
    ''' September entries of Q_l_b_Normal or Q_l_b_WE are divided by the daily RLT duration, and
    ''' every other month is left at the start value. Nettoflaeche is not used, because the stored
    ''' values are taken as they are.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_L_L(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
        Dim NDauer As Single
        ' NDauer comes from the same RLT window as in the person-related Klima function, so both
        ' Klima results share one divisor. An unmatched Nutzung leaves it at 0, and the Single
        ' division then gives infinity or NaN.
        Select Case Nutzung
            Case VarNutzung.Nutz
                NDauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                NDauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select
        ' This is assigned before the second Select, so an unmatched Nutzung returns the start
        ' value unchanged.
        Ergebnisse = Nullnummer(0)
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Worked example: a stored July value of 2400 with an NDauer of 12 gives 2400 / 12
                ' = 200.
                Ergebnisse.Juli = DLL_Zone.Q_l_b_Normal.Juli / NDauer
                Ergebnisse.September = DLL_Zone.Q_l_b_Normal.September / NDauer
            Case VarNutzung.WE
                Ergebnisse.Juli = DLL_Zone.Q_l_b_WE.Juli / NDauer
                Ergebnisse.September = DLL_Zone.Q_l_b_WE.September / NDauer
        End Select

        ' Jahr is not summed here, as in the other Klima function.
        Return Ergebnisse
    End Function
#End Region

#End Region

#Region "Q_L_h"
    ''' <summary>
    ''' Returns the zone's stored sum of unregulated heat gains for the Normal or WE usage,
    ''' depending on the pass counter. Other code is expected to store that sum on DLL_Zone between
    ''' passes.
    ''' </summary>
    Public Function Berechnung_Source_Q_L_h(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Anzahl_Durchlauf As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
        With DLL_Zone
            ' Anzahl_Durchlauf is a Single, so Case 1 matches only exactly 1.0. Values below 1
            ' match no Case, Ergebnisse is never assigned, and its default value is returned.
            Select Case Anzahl_Durchlauf
                ' On the first pass there is no stored sum from an earlier pass to reuse, so the
                ' result starts from Nullnummer(0).
                Case 1
                    Ergebnisse = Nullnummer(0)
                ' Any value above 1 takes this branch, including fractional values such as 1.5.
                Case Is > 1
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The stored sum is assigned whole, so its month values and its Jahr
                            ' are passed on exactly as they are held on DLL_Zone.
                            Ergebnisse = .Summe_ungeregelte_Waermeertraege_Source_Normal
                        Case VarNutzung.WE
                            Ergebnisse = .Summe_ungeregelte_Waermeertraege_Source_WE
                    End Select
            End Select
        End With
        ' For a Nutzung that matches neither Case on a later pass, Ergebnisse is also left
        ' unassigned and its default is returned.
        Return Ergebnisse
    End Function

#End Region

End Class
