' Builds monthly result records for the zone in DLL_Zone from either the Nutz or the WE profile,
' reading DLL_Zone and Konstante without writing to them. The two _p methods use the profile's
' Intern_Waermezufuhr_Personen_tief, _mittel or _hoch value, selected by DLL_Zone.Waermezufuhr =
' 0, 1 or 2, multiplied by Nettoflaeche. The two _L methods read the zone's Q_l_b_Normal or
' Q_l_b_WE series, so those series must already be filled before these methods are called. The
' plain methods fill all twelve months and Jahr. The Klima methods fill only Juli and September,
' dividing by the daily RLT duration that Berechnung_Nutzungsdauer returns. Every method starts
' its result from Nullnummer(0), so any field a branch does not write keeps that value.
Option Strict Off
Option Explicit On
Imports DLL_Structure
Partial Public Class Class_18599_2_2014
    ''' <summary>
    ''' Each month is computed as the selected person heat value × Nettoflaeche / 1000 × that
    ''' month's day count × Bilanzanteil × Anteil / 100. Anteil is treated as a percentage, but
    ''' Bilanzanteil is a plain factor. For example, Bilanzanteil = 0.5 with Anteil = 50 gives a
    ''' quarter of the full value.
    ''' </summary>
    Function Berechnung_Source_Q_L_source_p(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Aktiv As Boolean, ByVal Anteil As Single) As Class_Structure.VarErgebnisse

        ' Nullnummer(0) is the fallback result. It is returned unchanged when no branch below
        ' assigns the months, for example when Waermezufuhr is not 0, 1 or 2, or when Nutzung is
        ' neither Nutz nor WE.
        Berechnung_Source_Q_L_source_p = Nullnummer(0)

        ' zu is a Single, so Waermezufuhr is converted implicitly under Option Strict Off. A value
        ' such as 1.5 then matches none of the three branches and the result stays as
        ' Nullnummer(0) gave it.
        Dim zu As Single
        ' Aktiv gates the whole calculation. When it is False nothing below runs, so an inactive
        ' profile returns the Nullnummer(0) record as it is.
        If Aktiv = True Then
            ' The outer With targets DLL_Zone only to read Waermezufuhr. The inner With blocks
            ' switch to the result record, which is why every profile field below carries the full
            ' DLL_Zone prefix.
            With DLL_Zone
                zu = .Waermezufuhr
                ' Waermezufuhr picks the level: 0 uses _tief, 1 uses _mittel and 2 uses _hoch.
                ' Berechnung_Source_Klima_Q_L_source_p repeats the same mapping, so a change to
                ' the levels must be made in both methods.
                If zu = 0 Then ' Büro etc.
                    ' Nutzung picks the profile: Nutz reads Nutzungsprofil_Normal and WE reads
                    ' Nutzungsprofil_WE. There is no Case Else, so any other value writes nothing.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            With Berechnung_Source_Q_L_source_p
                                ' Worked case: _tief = 30, Nettoflaeche = 200, Anzahl_Tage.Januar
                                ' = 31, Bilanzanteil = 1 and Anteil = 100 give 30 × 200 / 1000 ×
                                ' 31 × 1 × 1 = 186. Months differ only through their day count in
                                ' Konstante.Anzahl_Tage.
                                .Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                .Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                .Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                .April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                .Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                .Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                .Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                .August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                .September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                .Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                .November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                .Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' In this branch Jahr is the plain sum of the twelve months just
                                ' written and is not scaled again. Any scaling change to the
                                ' monthly lines therefore carries into Jahr automatically.
                                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                            End With
                        Case VarNutzung.WE
                            With Berechnung_Source_Q_L_source_p
                                ' This uses the same formula as the Nutz case. Only the profile
                                ' source, Nutzungsprofil_WE, differs, so both cases must be edited
                                ' together.
                                .Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                .Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                .Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                .April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                .Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                .Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                .Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                .August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                .September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                .Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                .November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                .Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                            End With
                    End Select
                ElseIf zu = 1 Then  'Versammlung
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            With Berechnung_Source_Q_L_source_p
                                ' Worked case: _mittel = 50, Nettoflaeche = 100, a 28-day Februar,
                                ' Bilanzanteil = 1 and Anteil = 50 give 50 × 100 / 1000 × 28 × 1 ×
                                ' 0.5 = 70 for Februar.
                                .Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                .Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                .Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                .April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                .Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                .Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                .Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                .August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                .September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                .Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                .November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                .Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                            End With
                        Case VarNutzung.WE
                            With Berechnung_Source_Q_L_source_p
                                .Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                .Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                .Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                .April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                .Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                .Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                .Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                .August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                .September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                .Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                .November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                .Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                            End With
                    End Select
                ElseIf zu = 2 Then ' Schule, Kita
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            With Berechnung_Source_Q_L_source_p
                                ' Apart from the _hoch field, the formula is identical to the
                                ' other levels. A higher level changes the result only in
                                ' proportion to its stored value.
                                .Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                .Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                .Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                .April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                .Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                .Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                .Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                .August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                .September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                .Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                .November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                .Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                            End With
                        Case VarNutzung.WE
                            With Berechnung_Source_Q_L_source_p
                                ' This is the WE counterpart of level 2. Jahr is again summed from
                                ' the twelve months on the following lines.
                                .Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                .Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                .Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                .April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                .Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                .Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                .Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                .August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                .September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                .Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                .November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                .Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
                            End With
                    End Select
                End If
            End With
        End If
    End Function
    ''' <summary>
    ''' Only Juli and September are written. Each is the profile's person heat value, at the level
    ''' chosen by Waermezufuhr, × Nettoflaeche / the daily RLT duration. Unlike
    ''' Berechnung_Source_Q_L_source_p, it takes no Aktiv, Bilanzanteil or Anteil, applies no /1000
    ''' or day count, and does not sum Jahr.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_L_source_p(ByVal Nutzung As VarNutzung) As Class_Structure.VarErgebnisse

        ' The duration is computed before the result is reset. For a Nutzung other than Nutz or WE
        ' it stays 0, and in that case no value is written below either.
        Dim Nutzdauer_RLT_Sommer As Single
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Berechnung_Nutzungsdauer receives the profile's Taegliche_Betriebszeit_RLT_von
                ' and _bis. Its result is the only divisor in this method, so those times must
                ' yield a nonzero duration for a finite value.
                Nutzdauer_RLT_Sommer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                Nutzdauer_RLT_Sommer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        ' Only Juli and September are assigned below. The other months and Jahr keep exactly what
        ' Nullnummer(0) supplies.
        Berechnung_Source_Klima_Q_L_source_p = Nullnummer(0)

        Dim zu As Single
        With DLL_Zone
            ' zu goes through the same implicit Single conversion as in the _p method. A
            ' non-integer Waermezufuhr therefore leaves Juli and September untouched.
            zu = .Waermezufuhr
            If zu = 0 Then ' Büro etc.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        With Berechnung_Source_Klima_Q_L_source_p
                            ' Worked case: _tief = 30, Nettoflaeche = 200 and a duration of 10
                            ' give 30 × 200 / 10 = 600. There is no day count, so the value does
                            ' not depend on the month's length.
                            .Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                            ' September uses the same expression as Juli, so the two fields are
                            ' equal for any input.
                            .September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                        End With
                    Case VarNutzung.WE
                        With Berechnung_Source_Klima_Q_L_source_p
                            .Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                            .September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_tief * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                        End With
                End Select
            ElseIf zu = 1 Then  'Versammlung
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        With Berechnung_Source_Klima_Q_L_source_p
                            ' Level 1 divides the _mittel value times Nettoflaeche by the same
                            ' duration. For example, 50 × 100 / 8 = 625.
                            .Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                            .September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                        End With
                    Case VarNutzung.WE
                        With Berechnung_Source_Klima_Q_L_source_p
                            .Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                            .September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_mittel * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                        End With
                End Select
            ElseIf zu = 2 Then ' Schule, Kita
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        With Berechnung_Source_Klima_Q_L_source_p
                            ' Level 2 uses _hoch. Any Waermezufuhr outside 0 to 2 writes nothing.
                            .Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                            .September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                        End With
                    Case VarNutzung.WE
                        With Berechnung_Source_Klima_Q_L_source_p
                            .Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                            .September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Personen_hoch * DLL_Zone.Nettoflaeche / Nutzdauer_RLT_Sommer
                        End With
                End Select
            End If
        End With
    End Function
    ''' <summary>
    ''' Copies the zone's monthly Q_l_b values for the chosen profile into a fresh result. With Aktiv
    ''' False every month is 0.
    ''' </summary>
    Function Berechnung_Source_Q_L_source_L(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Aktiv As Boolean) As Class_Structure.VarErgebnisse

        ' For Nutz and WE all twelve months are overwritten below. Nullnummer(0) therefore only
        ' shows through when Nutzung is some other value.
        Berechnung_Source_Q_L_source_L = Nullnummer(0)

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Q_l_b_Normal.Jahr is not copied. The result's Jahr is rebuilt from these months
                ' at the end, so it always matches the copied months.
                With Berechnung_Source_Q_L_source_L
                    .Januar = DLL_Zone.Q_l_b_Normal.Januar
                    .Februar = DLL_Zone.Q_l_b_Normal.Februar
                    .Maerz = DLL_Zone.Q_l_b_Normal.Maerz
                    .April = DLL_Zone.Q_l_b_Normal.April
                    .Mai = DLL_Zone.Q_l_b_Normal.Mai
                    .Juni = DLL_Zone.Q_l_b_Normal.Juni
                    .Juli = DLL_Zone.Q_l_b_Normal.Juli
                    .August = DLL_Zone.Q_l_b_Normal.August
                    .September = DLL_Zone.Q_l_b_Normal.September
                    .Oktober = DLL_Zone.Q_l_b_Normal.Oktober
                    .November = DLL_Zone.Q_l_b_Normal.November
                    .Dezember = DLL_Zone.Q_l_b_Normal.Dezember
                End With
            Case VarNutzung.WE
                ' The WE case reads Q_l_b_WE in the same order. This method only reads these
                ' series, so they must be filled on DLL_Zone beforehand.
                With Berechnung_Source_Q_L_source_L
                    .Januar = DLL_Zone.Q_l_b_WE.Januar
                    .Februar = DLL_Zone.Q_l_b_WE.Februar
                    .Maerz = DLL_Zone.Q_l_b_WE.Maerz
                    .April = DLL_Zone.Q_l_b_WE.April
                    .Mai = DLL_Zone.Q_l_b_WE.Mai
                    .Juni = DLL_Zone.Q_l_b_WE.Juni
                    .Juli = DLL_Zone.Q_l_b_WE.Juli
                    .August = DLL_Zone.Q_l_b_WE.August
                    .September = DLL_Zone.Q_l_b_WE.September
                    .Oktober = DLL_Zone.Q_l_b_WE.Oktober
                    .November = DLL_Zone.Q_l_b_WE.November
                    .Dezember = DLL_Zone.Q_l_b_WE.Dezember
                End With
        End Select
        With Berechnung_Source_Q_L_source_L
            ' For an inactive profile, every month is forced to 0 after the copy.
            ' The copied values therefore never reach the caller in that case.
            If Aktiv = False Then
                .Januar = 0
                .Februar = 0
                .Maerz = 0
                .April = 0
                .Mai = 0
                .Juni = 0
                .Juli = 0
                .August = 0
                .September = 0
                .Oktober = 0
                .November = 0
                .Dezember = 0
                .Jahr = 0
            End If
            ' Jahr is summed after the zeroing, so an inactive profile also yields Jahr = 0. This
            ' is the only place where Jahr is summed for Nutz. If Nutzung is neither Nutz nor WE, it
            ' sums whatever Nullnummer(0) gave.
            .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
        End With
    End Function
    ''' <summary>
    ''' Returns Juli and September of the zone's Q_l_b series for the chosen profile, each divided
    ''' by that profile's daily RLT duration. The other months and Jahr are not written. There is no
    ''' Aktiv parameter, so values are produced whether or not the profile is active.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_L_source_L(ByVal Nutzung As VarNutzung) As Class_Structure.VarErgebnisse

        ' The duration lookup is the same as in Berechnung_Source_Klima_Q_L_source_p. Both Klima
        ' methods divide by this value, so it must be nonzero for a finite result.
        Dim Nutzdauer_RLT_Sommer As Single
        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzdauer_RLT_Sommer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                Nutzdauer_RLT_Sommer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        ' The reset happens after the duration is known. The Select below fills only two fields of
        ' this record.
        Berechnung_Source_Klima_Q_L_source_L = Nullnummer(0)

        Select Case Nutzung
            Case VarNutzung.Nutz
                With Berechnung_Source_Klima_Q_L_source_L
                    ' Worked case: Q_l_b_Normal.Juli = 1200 with a duration of 12 gives 1200 / 12
                    ' = 100. The monthly total is divided by daily hours directly, with no day
                    ' count in between.
                    .Juli = DLL_Zone.Q_l_b_Normal.Juli / Nutzdauer_RLT_Sommer
                    .September = DLL_Zone.Q_l_b_Normal.September / Nutzdauer_RLT_Sommer
                End With
            Case VarNutzung.WE
                With Berechnung_Source_Klima_Q_L_source_L
                    ' The WE case mirrors the Nutz case using Q_l_b_WE. For any other Nutzung,
                    ' both months stay as Nullnummer(0) gave them.
                    .Juli = DLL_Zone.Q_l_b_WE.Juli / Nutzdauer_RLT_Sommer
                    .September = DLL_Zone.Q_l_b_WE.September / Nutzdauer_RLT_Sommer
                End With
        End Select

    End Function

End Class
