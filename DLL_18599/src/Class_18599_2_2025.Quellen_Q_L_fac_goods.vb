' Turns a zone's per-area daily value into results per month and year, taking that value from
' either its normal or its WE usage profile. DLL_Zone.Waermezufuhr selects one of three levels
' (tief, mittel, hoch) and Nutzung selects the profile, so each method reads one of six profile
' fields. Berechnung_Source_Q_L_fac scales the value by net floor area, days per month from
' Konstante.Anzahl_Tage, Bilanzanteil and a percentage share, then sums the months into Jahr.
' Berechnung_Source_Klima_Q_L_fac instead divides by a daily duration from
' Berechnung_Nutzungsdauer and fills only the July and September slots. The two goods methods
' return an unfilled VarErgebnisse.
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2025


    ''' <summary>
    ''' Builds the monthly and yearly figures for one zone and one profile. Each month equals level
    ''' value × Nettoflaeche / 1000 × days in that month × Bilanzanteil × Anteil/100. Anteil is
    ''' therefore a percentage, where 100 keeps the full amount, while Bilanzanteil is a plain
    ''' factor. Example: value 5, area 200, Januar with 31 days, Bilanzanteil 1 and Anteil 50 give 5
    ''' × 200 / 1000 = 1 per day, × 31 = 31, × 1 × 0.5 = 15.5.
    ''' </summary>
    Public Function Berechnung_Source_Q_L_fac(Nutzung As VarNutzung, Bilanzanteil As Single, Aktiv As Boolean, Anteil As Single) As VarErgebnisse ' DIN 18599-10 Tabelle 4
      Dim Erg As New DLL_Structure.Class_Structure.VarErgebnisse
      ' The object built on the previous line is replaced at once by the result of Nullnummer(0).
      ' Every path below that sets nothing returns exactly that result: Aktiv False, a
      ' Waermezufuhr other than 0, 1 or 2, a Nutzung other than Nutz or WE, or a level value of
      ' zero or less.
      Erg = Nullnummer(0)
      ' With Aktiv False no field is computed, whatever Bilanzanteil and Anteil hold.
      If Aktiv = True Then

        ' The same integer switch picks the level in both fac methods. When a level is added or
        ' renumbered, 0, 1 and 2 must stay paired with tief, mittel and hoch in both places.
        Select Case DLL_Zone.Waermezufuhr
          Case 0 ' Tabelle 4 DIN 18599-10

            ' Nutz reads Nutzungsprofil_Normal and WE reads Nutzungsprofil_WE. The formula is
            ' otherwise identical in both arms and in all three levels, so a change to it has to
            ' be made in six places.
            Select Case Nutzung
              Case VarNutzung.Nutz
                ' The guard uses strict greater-than, so a profile value of exactly zero leaves
                ' every month and Jahr at what Nullnummer(0) returned rather than writing computed
                ' zeros.
                If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                  ' Multiplication and division run left to right in Single arithmetic: value ×
                  ' area first, then /1000, then days, Bilanzanteil and the share. Anteil / 100 is
                  ' a floating-point division, so an Anteil of 37.5 contributes 0.375 and is not
                  ' truncated.
                  Erg.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                  Erg.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                  Erg.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                  Erg.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                  Erg.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                  Erg.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                  Erg.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                  Erg.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                  Erg.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                  Erg.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                  Erg.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                  Erg.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                  ' Jahr is the sum of the twelve month fields just written, so it must be
                  ' computed after them. It is not derived from a yearly day count, and changing
                  ' one month's formula alone would still flow into Jahr only through this sum.
                  Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
                End If
              ' Same computation as the Nutz arm above, fed from the WE profile's tief value.
              Case VarNutzung.WE
                If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                  Erg.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                  Erg.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                  Erg.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                  Erg.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                  Erg.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                  Erg.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                  Erg.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                  Erg.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                  Erg.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                  Erg.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                  Erg.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                  Erg.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                  ' Jahr for the WE profile is summed the same way from its own twelve months.
                  Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
                End If
            End Select


          ' Level 1 reads the mittel fields; the formulas match level 0 term by term.
          Case 1 ' Tabelle 4 DIN 18599-10
            Select Case Nutzung
              Case VarNutzung.Nutz
                If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                  Erg.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                  Erg.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                  Erg.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                  Erg.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                  Erg.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                  Erg.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                  Erg.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                  Erg.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                  Erg.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                  Erg.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                  Erg.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                  Erg.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                  Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
                End If
              Case VarNutzung.WE
                If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                  Erg.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                  Erg.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                  Erg.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                  Erg.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                  Erg.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                  Erg.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                  Erg.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                  Erg.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                  Erg.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                  Erg.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                  Erg.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                  Erg.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                  Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
                End If
            End Select

          ' Level 2 reads the hoch fields; again only the source field differs from level 0.
          Case 2 ' Tabelle 4 DIN 18599-10

            Select Case Nutzung
              Case VarNutzung.Nutz
                If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                  Erg.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                  Erg.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                  Erg.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                  Erg.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                  Erg.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                  Erg.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                  Erg.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                  Erg.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                  Erg.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                  Erg.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                  Erg.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                  Erg.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                  Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
                End If
              Case VarNutzung.WE
                If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                  Erg.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                  Erg.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                  Erg.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                  Erg.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                  Erg.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                  Erg.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                  Erg.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                  Erg.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                  Erg.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                  Erg.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                  Erg.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                  Erg.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                  Erg.Jahr = Erg.Januar + Erg.Februar + Erg.Maerz + Erg.April + Erg.Mai + Erg.Juni + Erg.Juli + Erg.August + Erg.September + Erg.Oktober + Erg.November + Erg.Dezember
                End If
            End Select
        End Select

      End If
      ' Returns the Nullnummer(0) result, modified only by the one branch that matches both
      ' Waermezufuhr and Nutzung.
      Return Erg
    End Function

    ''' <summary>
    ''' Computes level value × Nettoflaeche / Nutzdauer, with no day count and no /1000, and with no
    ''' Bilanzanteil, share or Aktiv switch. Example: value 5, area 200 and a Nutzdauer of 10 give 5
    ''' × 200 / 10 = 100, which is written into Juli and September only.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_L_fac(Nutzung As VarNutzung) As VarErgebnisse ' DIN 18599-10 Tabelle 4
      Dim Erg As New DLL_Structure.Class_Structure.VarErgebnisse

      ' Nutzdauer comes from the profile's daily RLT operating window, chosen by the same Nutzung
      ' as the level value. A zone's normal and WE profiles may therefore divide by different
      ' durations.
      Dim Nutzdauer As Single
      Select Case Nutzung
        Case VarNutzung.Nutz
          ' Berechnung_Nutzungsdauer receives the window's from and to times; its result is the
          ' divisor in every branch below.
          Nutzdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
        Case VarNutzung.WE
          Nutzdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
      End Select

      ' Nullnummer(0) replaces the new object here too. It is called after Nutzdauer is set but
      ' before any level value is checked.
      Erg = Nullnummer(0)

      ' Same level switch as in Berechnung_Source_Q_L_fac, so for one zone the fac and Klima
      ' results come from the same level field.
      Select Case DLL_Zone.Waermezufuhr

        Case 0 ' Tabelle D.5 DIN 18599-10

          Select Case Nutzung
            Case VarNutzung.Nutz
              ' As in the fac method, a value of zero or less skips the writes, so Juli and
              ' September keep their Nullnummer(0) values.
              If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                ' Juli and September receive the same number. No other month is written, and
                ' neither is Jahr, so Jahr keeps what Nullnummer(0) returned and is not the sum of
                ' these two.
                Erg.Juli = (DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzdauer)
                Erg.September = (DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzdauer)
              End If
            ' WE arm of level 0: it reads Nutzungsprofil_WE and divides by the Nutzdauer computed
            ' from the WE window.
            Case VarNutzung.WE
              If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                Erg.Juli = (DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzdauer)
                Erg.September = (DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzdauer)
              End If
          End Select


        ' Level 1 uses the mittel fields with the same two assignments.
        Case 1 ' Tabelle D.5 DIN 18599-10
          Select Case Nutzung
            Case VarNutzung.Nutz
              If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                Erg.Juli = (DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer)
                Erg.September = (DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer)
              End If
            Case VarNutzung.WE
              If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                Erg.Juli = (DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer)
                Erg.September = (DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer)
              End If
          End Select

        ' Level 2 uses the hoch fields; only the source field differs from the other levels.
        Case 2 ' Tabelle D.5 DIN 18599-10
          Select Case Nutzung
            Case VarNutzung.Nutz
              If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                Erg.Juli = (DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer)
                Erg.September = (DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer)
              End If
            Case VarNutzung.WE
              If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                Erg.Juli = (DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer)
                Erg.September = (DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer)
              End If
          End Select

      End Select

      ' No share, Bilanzanteil or day-count scaling is applied to this result.
      Return Erg
    End Function


    ''' <summary>
    ''' Returns a freshly constructed VarErgebnisse for every argument combination. Nothing here
    ''' reads the zone, and unlike the fac methods the result is not taken from Nullnummer(0).
    ''' </summary>
    Public Function Berechnung_Source_Q_L_goods(Nutzung As VarNutzung, Bilanzanteil As Single, Aktiv As Boolean, Anteil As Single) As VarErgebnisse
      If Aktiv = True Then
      End If
      Dim EBME As New DLL_Structure.Class_Structure.VarErgebnisse
      Return EBME
    End Function

    ''' <summary>
    ''' Likewise returns a newly constructed VarErgebnisse without reading Nutzung or the zone.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_L_goods(Nutzung As VarNutzung) As VarErgebnisse
      Dim EBME As New DLL_Structure.Class_Structure.VarErgebnisse

      Return EBME
    End Function

  End Class
