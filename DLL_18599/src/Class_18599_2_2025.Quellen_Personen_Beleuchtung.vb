' Computes a zone's monthly internal heat sources and returns each as a VarErgebnisse of twelve
' months plus a year total. One part scales a per-area heat rate from the active usage profile
' (Nutzungsprofil_Normal or Nutzungsprofil_WE) by net floor area and days per month. Another part
' copies the zone's stored Q_l_b monthly values. The Klima variants fill only July and September,
' dividing by the daily RLT operating hours from Berechnung_Nutzungsdauer. Every function reads
' shared state on DLL_Zone, and Berechnung_Source_Q_L_h also depends on the calculation pass
' number. Option Strict Off allows implicit narrowing conversions in this file, and Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Imports System.Math
Imports DLL_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Returns the monthly internal heat input for the chosen profile at the heat level set in
    ''' DLL_Zone.Waermezufuhr (0, 1 or 2). Anteil is a percentage and is divided by 100;
    ''' Bilanzanteil is applied as a plain factor. Example: rate 5, area 200, Bilanzanteil 0.5,
    ''' Anteil 80 gives 5 * 200 / 1000 = 1.0, then for a 31-day month 1.0 * 31 * 0.5 * 0.8 = 12.4.
    ''' </summary>
    Function Berechnung_Source_Q_L_p(Nutzung As VarNutzung, Bilanzanteil As Single, Aktiv As Boolean, Anteil As Single) As Class_Structure.VarErgebnisse
        Dim temp As New Class_Structure.VarErgebnisse

        ' This zeroed base is what gets returned when Aktiv is False, when Waermezufuhr is not 0,
        ' 1 or 2, or when Nutzung matches neither profile.
        temp = Nullnummer(0)

        ' With Aktiv False, nothing below runs, so the caller gets back the Nullnummer(0) result
        ' and not a partial computation.
        If Aktiv = True Then

            ' The level is an integer code on the zone, and each code reads a different rate field
            ' of the profile: 0 reads the _tief rate, 1 the _mittel rate and 2 the _hoch rate. The
            ' three branches use the same formula and differ only in that field.
            Select Case DLL_Zone.Waermezufuhr
                Case 0
                    '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | tief -------------------------------------------------------------------
                    '                          Januar                          =       Interne Wärmequellen und -senken | § 12 Tabelle 2      *   Konstante fuer nichtwohnbauliche Raeume    *   Netto Flaeche   *  2,678400E+01     *  Gewichtungsfaktor der jeweiligen Bilanzzone und deren Nutzungsprofils |
                    Select Case Nutzung
                        ' Nutz reads Nutzungsprofil_Normal and WE reads Nutzungsprofil_WE. Apart
                        ' from that, both branches are identical, so any change to the formula has
                        ' to be made in all six month blocks of this function.
                        Case VarNutzung.Nutz
                            ' Only Anzahl_Tage changes from month to month; the rate, the area,
                            ' the division by 1000 and both shares stay fixed. Each month's value
                            ' is therefore proportional to its day count, e.g. a 28-day February
                            ' gives 28/31 of the January value.
                            temp.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            temp.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            temp.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            temp.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            temp.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            temp.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            temp.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            temp.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            temp.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            temp.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            temp.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            temp.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            ' Jahr is built by summing the twelve rounded month values, not by
                            ' computing it separately, so it always equals the sum of the months
                            ' shown.
                            temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember

                        ' Same formula as the Nutz branch, but with the WE profile's low rate.
                        Case VarNutzung.WE
                            temp.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            temp.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            temp.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            temp.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            temp.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            temp.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            temp.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            temp.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            temp.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            temp.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            temp.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            temp.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember

                    End Select

                ' Mittel level: same structure as level 0, but it reads
                ' Intern_Waermezufuhr_mittel.
                Case 1
                    '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | mittel -------------------------------------------------------------------
                    '                          Januar                          =       Interne Wärmequellen und -senken | § 12 Tabelle 2      *   Konstante fuer nichtwohnbauliche Raeume    *   Netto Flaeche   *  2,678400E+01     *  Gewichtungsfaktor der jeweiligen Bilanzzone und deren Nutzungsprofils |
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            temp.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            temp.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            temp.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            temp.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            temp.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            temp.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            temp.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            temp.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            temp.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            temp.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            temp.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            temp.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember

                        Case VarNutzung.WE
                            temp.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            temp.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            temp.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            temp.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            temp.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            temp.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            temp.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            temp.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            temp.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            temp.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            temp.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            temp.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember

                    End Select

                ' Hoch level: same structure again, reading Intern_Waermezufuhr_hoch.
                Case 2
                    '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | hoch -------------------------------------------------------------------
                    '                          Januar                          =       Interne Wärmequellen und -senken | § 12 Tabelle 2      *   Konstante fuer nichtwohnbauliche Raeume    *   Netto Flaeche   *  2,678400E+01     *  Gewichtungsfaktor der jeweiligen Bilanzzone und deren Nutzungsprofils |
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            temp.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            temp.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            temp.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            temp.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            temp.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            temp.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            temp.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            temp.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            temp.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            temp.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            temp.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            temp.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember

                        Case VarNutzung.WE
                            temp.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                            temp.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                            temp.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                            temp.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                            temp.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                            temp.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                            temp.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                            temp.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                            temp.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                            temp.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                            temp.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                            temp.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                            temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember

                    End Select

            End Select
        End If


        ' Returning via the function name keeps the pattern used across this class; temp holds
        ' either the zeroed base or all twelve months plus Jahr.
        Berechnung_Source_Q_L_p = temp
    End Function
    ''' <summary>
    ''' Returns a July/September heat load per operating hour for cooling calculations. It takes
    ''' rate * area / Nutzungsdauer, with no /1000, no day count and no Bilanzanteil or Anteil, so
    ''' its scale differs from Berechnung_Source_Q_L_p. Example: rate 10, area 100, 12 hours gives
    ''' 1000 / 12 ≈ 83.33.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_L_p(Nutzung As VarNutzung) As Class_Structure.VarErgebnisse

        Dim temp As New Class_Structure.VarErgebnisse
        Dim Nutzungsdauer As Single

        ' The daily hours come from the RLT start and end times of the same profile chosen by
        ' Nutzung. If Nutzung matches neither case, Nutzungsdauer stays 0.
        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | Juli und September -------------------------------------------------------------------
        'Juli            =         Interne Wärmequellen und -senken | § 12 Tabelle 2   *   Netto Flaeche   / Nutzungsdauer

        temp = Nullnummer(0)


        ' As in the monthly version, Waermezufuhr 0/1/2 chooses between the tief, mittel and hoch
        ' rate. Any other value leaves the whole zeroed base in place.
        Select Case DLL_Zone.Waermezufuhr
            Case 0
                '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | tief -------------------------------------------------------------------
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' July and September get the same value, since neither the rate nor the
                        ' hours depend on the month. If Nutzungsdauer is 0, this Single division
                        ' gives infinity (or NaN for a zero numerator) instead of throwing.
                        temp.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        temp.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer

                    Case VarNutzung.WE
                        temp.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        temp.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer

                End Select

            Case 1
                '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | mittel -------------------------------------------------------------------
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        temp.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        temp.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer

                    Case VarNutzung.WE
                        temp.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        temp.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer

                End Select
            Case 2
                '------------------------------------- Interne Wärmequellen und -senken | § 12 Tabelle 2 | hoch -------------------------------------------------------------------
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        temp.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        temp.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer

                    Case VarNutzung.WE
                        temp.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        temp.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer

                End Select

        End Select

        ' Only Juli and September are assigned, so every other month and Jahr keep their values
        ' from Nullnummer(0); callers should read only these two months.
        Berechnung_Source_Klima_Q_L_p = temp

    End Function
    ''' <summary>
    ''' Copies the zone's precomputed Q_l_b monthly values for the chosen profile. It then zeroes
    ''' them when Aktiv is False and recomputes Jahr from the months.
    ''' </summary>
    Function Berechnung_Source_Q_L_L(Nutzung As VarNutzung, Bilanzanteil As Single, Aktiv As Boolean) As Class_Structure.VarErgebnisse

        Dim temp As New Class_Structure.VarErgebnisse
        temp = Nullnummer(0)

        ' The copy is taken month by month, not by assigning the whole Q_l_b value, so Jahr is not
        ' taken from the source and is recomputed below.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Nutz copies Q_l_b_Normal; the WE branch below copies Q_l_b_WE field for field in
                ' the same order.
                temp.Januar = DLL_Zone.Q_l_b_Normal.Januar
                temp.Februar = DLL_Zone.Q_l_b_Normal.Februar
                temp.Maerz = DLL_Zone.Q_l_b_Normal.Maerz
                temp.April = DLL_Zone.Q_l_b_Normal.April
                temp.Mai = DLL_Zone.Q_l_b_Normal.Mai
                temp.Juni = DLL_Zone.Q_l_b_Normal.Juni
                temp.Juli = DLL_Zone.Q_l_b_Normal.Juli
                temp.August = DLL_Zone.Q_l_b_Normal.August
                temp.September = DLL_Zone.Q_l_b_Normal.September
                temp.Oktober = DLL_Zone.Q_l_b_Normal.Oktober
                temp.November = DLL_Zone.Q_l_b_Normal.November
                temp.Dezember = DLL_Zone.Q_l_b_Normal.Dezember

            Case VarNutzung.WE
                temp.Januar = DLL_Zone.Q_l_b_WE.Januar
                temp.Februar = DLL_Zone.Q_l_b_WE.Februar
                temp.Maerz = DLL_Zone.Q_l_b_WE.Maerz
                temp.April = DLL_Zone.Q_l_b_WE.April
                temp.Mai = DLL_Zone.Q_l_b_WE.Mai
                temp.Juni = DLL_Zone.Q_l_b_WE.Juni
                temp.Juli = DLL_Zone.Q_l_b_WE.Juli
                temp.August = DLL_Zone.Q_l_b_WE.August
                temp.September = DLL_Zone.Q_l_b_WE.September
                temp.Oktober = DLL_Zone.Q_l_b_WE.Oktober
                temp.November = DLL_Zone.Q_l_b_WE.November
                temp.Dezember = DLL_Zone.Q_l_b_WE.Dezember
        End Select
        ' Aktiv False replaces every copied month of either case with 0, so Jahr at the end also
        ' comes out as 0.
        If Aktiv = False Then
            temp.Januar = 0
            temp.Februar = 0
            temp.Maerz = 0
            temp.April = 0
            temp.Mai = 0
            temp.Juni = 0
            temp.Juli = 0
            temp.August = 0
            temp.September = 0
            temp.Oktober = 0
            temp.November = 0
            temp.Dezember = 0
            temp.Jahr = 0
        End If

        ' This recomputation runs in both cases, so Jahr is always the sum of the twelve months
        ' that are returned.
        temp.Jahr = temp.Januar + temp.Februar + temp.Maerz + temp.April + temp.Mai + temp.Juni + temp.Juli + temp.August + temp.September + temp.Oktober + temp.November + temp.Dezember


        ' The returned months are the Q_l_b values as stored on DLL_Zone, with no area or share
        ' factor applied here.
        Berechnung_Source_Q_L_L = temp
    End Function
    ''' <summary>
    ''' July/September counterpart of Berechnung_Source_Q_L_L: it divides the stored Q_l_b month
    ''' value by the profile's daily RLT hours. Example: a Juli value of 240 with 12 hours gives 20.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_L_L(Nutzung As VarNutzung) As Class_Structure.VarErgebnisse
        Dim temp As New Class_Structure.VarErgebnisse
        Dim Nutzungsdauer As Single

        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        ' Reset to the zeroed base after Nutzungsdauer is computed, so only the two months
        ' assigned below carry values.
        temp = Nullnummer(0)

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Unlike the profile-rate version, the numerator here is month-specific, so July
                ' and September can differ. A Nutzungsdauer of 0 makes both results infinity or
                ' NaN.
                temp.Juli = DLL_Zone.Q_l_b_Normal.Juli / Nutzungsdauer
                temp.September = DLL_Zone.Q_l_b_Normal.September / Nutzungsdauer

            Case VarNutzung.WE
                temp.Juli = DLL_Zone.Q_l_b_WE.Juli / Nutzungsdauer
                temp.September = DLL_Zone.Q_l_b_WE.September / Nutzungsdauer
        End Select

        ' Jahr is not recomputed here, so it keeps whatever Nullnummer(0) set.
        Berechnung_Source_Klima_Q_L_L = temp
    End Function

    ''' <summary>
    ''' Returns the uncontrolled heat gains for the profile depending on the calculation pass: zeros
    ''' on pass 1, and from pass 2 on the sums stored on DLL_Zone. Code that fills those sums must
    ''' therefore run before any pass numbered above 1. Bilanzanteil is not applied to the returned
    ''' values.
    ''' </summary>
    Function Berechnung_Source_Q_L_h(Nutzung As VarNutzung, Bilanzanteil As Single, Anzahl_Durchlauf As Single) As Class_Structure.VarErgebnisse
        Dim temp As Class_Structure.VarErgebnisse

        With DLL_Zone

            ' Anzahl_Durchlauf is a Single, so Case 1 matches exactly 1.0 and Case Is > 1 matches
            ' any larger value, e.g. 1.5. Values at or below 0, or between 0 and 1, match neither
            ' case, and temp is returned without being assigned.
            Select Case Anzahl_Durchlauf
                Case 1
                    'Im 1. Durchlauf den Wert auf 0 setzen
                    temp = Nullnummer(0)
                ' The stored sums come from DLL_Zone and not from this pass, so every later pass
                ' uses the values that were present when the call was made.
                Case Is > 1
                    'ab dem zweiten Durchlauf die Mittelwerte übernehmen
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' temp takes the stored VarErgebnisse for the profile as a whole, Jahr
                            ' included; no month is recomputed here.
                            temp = .Summe_ungeregelte_Waermeertraege_Source_Normal
                        Case VarNutzung.WE
                            temp = .Summe_ungeregelte_Waermeertraege_Source_WE
                    End Select

            End Select
        End With


        ' On pass 1 the result is the Nullnummer(0) base, so the first pass runs without any
        ' uncontrolled-gain contribution.
        Berechnung_Source_Q_L_h = temp
    End Function
End Class
