' Computes the monthly hot-water generator results for one zone's hot-water system, picked by
' DLL_Anlagennummer, for either the Nutz or the WE usage period, and writes them into
' DLL_Zone_Ergebnisse. The electric routine sets Q_w_g_Faktor for type codes 60 and 61 and fills
' the chosen period's Q_w_g, Q_w_g_l and Q_w_g_aux with Nullnummer(0). The district-heating
' routine acts only for type code 100. It takes an operating temperature, a spread fraction and
' h_tw_max from the station variant and insulation class, and derives a mean heating-water
' temperature from the reference area. It then multiplies that temperature's difference to monthly
' values v by a size factor built from Q_N and by each month's share of the year. Both routines
' rely on DLL_Zone, DLL_Anlagennummer and earlier results such as Q_N being set before the call,
' and write only the fields of the period they are given.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2014
    'Neu 2014

    'Variablendeklaration InputDaten
    'Input Zonen

    'Variablendeklaration Ergebnisse
    'Ergebnisse DLLs allgemein

#Region "Berechnung Warmwasser:"
    ''' <summary>
    ''' The period passed in decides which group of fields receives Nullnummer(0); the fields of the
    ''' other period are left exactly as they were, while Q_w_g_Faktor is shared by both periods.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Elektro(ByVal Nutzung As VarNutzung)
        Dim val1 As Single
        Dim Erzeuger_Typ As Single
        Try

            With DLL_Zone_Ergebnisse
                'Initialisierungen: 
                val1 = 0
                ' Erzeuger_Typ is held as a Single and compared against exact whole-number codes,
                ' so any code other than 60 or 61 matches neither branch below.
                Erzeuger_Typ = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                'Gleichung 1
                If Erzeuger_Typ = 60 Then  'Durchlauferh./ ausreichenden Leitungslänge von der Wasserentnahmestelle bis zum Erhitzer
                    ' Type 60 makes the factor one percent above 1 and type 61 sets it to exactly
                    ' 1; for every other type Q_w_g_Faktor is not written and keeps the value it
                    ' had before this call.
                    .Q_w_g_Faktor = 1.01
                ElseIf Erzeuger_Typ = 61 Then  'Kleinspeicher/Durchlauferh. bei geringer Länge der Wasserleitung bis zur Entnahmestelle 
                    .Q_w_g_Faktor = 1
                End If

                'Gleichung 5/ Gleichung 8
                Select Case Nutzung
                    ' Only the three fields of the Nutz period are replaced here; a period value
                    ' outside Nutz and WE writes nothing.
                    Case VarNutzung.Nutz
                        .Q_w_g_aux_Normal = Nullnummer(0)
                        .Q_w_g_l_Normal = Nullnummer(0)
                        .Q_w_g_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_w_g_aux_WE = Nullnummer(0)
                        .Q_w_g_l_WE = Nullnummer(0)
                        .Q_w_g_WE = Nullnummer(0)
                End Select
            End With
        Catch ex As Exception
            ' Any exception is shown to the user and then swallowed, so the caller gets no error
            ' and any field already assigned before the failure stays changed.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    'DIN 18599 Versand_20_01_2011
    Public Sub Berechnung_Warmwasser_Fernwaerme(ByVal Nutzung As VarNutzung)
        Dim Summe_Bilanzanteil_Nutzung As Single
        ' h carries the period's Bilanzanteil and scales every monthly result, while
        ' Nettogrundflaeche is the area used in equation (62).
        Dim Nettogrundflaeche As Single, h As Single
        Dim Temp_Solltemperatur As Single, q_w_bez As Single
        Dim Betriebstemperatur As Single, Spreizung As Single
        Dim Daemmklasse As Single, h_tw_max As Single
        Dim Q_p_w_max As Single, Faktor2 As Single
        Dim Solltemperatur_6tage_3continuierlich_24h As Single, Monatsmitteltemperatur As Single
        Dim Gleicher_Erzeuger_Heizung As Single
        Dim Nutzungsdauer_h As Single, Erzeuger_Typ As Single, Version As Single
        ' v supplies the twelve monthly values that are subtracted from the mean heating-water
        ' temperature; it comes from the period's generator values unless the installation zone is
        ' unheated.
        Dim v As VarErgebnisse
        Try

            With DLL_Zone_Ergebnisse
                'Initialisierungen: 
                Nettogrundflaeche = DLL_Zone.Nettoflaeche 'NummerN3
                ' The stored reference area takes the place of the net floor area, and it is also
                ' what Nettogrundflaeche feeds into the temperature-hours formula.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then
                    'Anstatt Nettogrundfläche als Bezugsgröße, wird die hier hinterlegte Größe verwendet.
                    Nettogrundflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche
                End If

                ' Each case reads the Bilanzanteil and generator values of its own period, so the
                ' Nutz and WE results are computed from separate inputs.
                Select Case Nutzung  'Temperaturen: siehe Kap. 9.5.4 Gleichung (154)
                    Case VarNutzung.Nutz
                        Summe_Bilanzanteil_Nutzung = 365 * DLL_Zone.Bilanzanteil_Normal
                        Nutzungsdauer_h = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        v = DLL_v_i_Erzeuger_Normal
                        h = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Summe_Bilanzanteil_Nutzung = 365 * DLL_Zone.Bilanzanteil_WE
                        Nutzungsdauer_h = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        v = DLL_v_i_Erzeuger_WE
                        h = DLL_Zone.Bilanzanteil_WE
                End Select

                'Nutzung unbeheizt
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    ' This check must come after the period Select so that it overrides v; it
                    ' applies to both periods whenever Erzeuger_Zone is 0.
                    v = Tabelle_9_unbeheizt()
                End If

                'Gleichung 5/ Gleichung 8
                q_w_bez = .q_w_b  'Nummer W4
                Erzeuger_Typ = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ  'Nummer ?

                ' For any type other than 100 nothing in this routine is written, so whatever
                ' results this period already held remain in place.
                If Erzeuger_Typ = 100 Then  'Fernwärme
                    Gleicher_Erzeuger_Heizung = DLL_Zone.Warmwasser(DLL_Anlagennummer).Gleicher_Erzeuger_Heizung
                    ' Codes 0 and 2 take the full calculation, code 1 sets the period's results
                    ' through Nullnummer(0), and any other code writes nothing.
                    Select Case Gleicher_Erzeuger_Heizung
                        Case 0, 2  'Nicht gleicher wie Heizung, Combianlage
                            ' Station variants 0 to 3 each set their own constants; for any other
                            ' code Betriebstemperatur, Spreizung and h_tw_max keep their default
                            ' of 0, so Faktor2 becomes 0 and every monthly result comes out as 0.
                            Version = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Art_Hausstation
                            'DIN 18599 Versand_20_01_2011

                            If Version = 0 Then 'einstufig/ unterstationsart mit Ladeeinrichtung ungeregelt 
                                Betriebstemperatur = 105
                                Spreizung = 0.6
                                ' Within each variant a higher insulation class gives a larger
                                ' h_tw_max; a class outside 0 to 3 leaves h_tw_max at 0, which
                                ' again zeroes all monthly results.
                                Daemmklasse = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse   'Nummer ?
                                If Daemmklasse = 0 Then '0= Überstationsanlage hoher Dämmstandard (vor 1977)
                                    h_tw_max = 3.5
                                ElseIf Daemmklasse = 1 Then
                                    h_tw_max = 4
                                ElseIf Daemmklasse = 2 Then
                                    h_tw_max = 4.4
                                ElseIf Daemmklasse = 3 Then
                                    h_tw_max = 4.9
                                End If

                            ElseIf Version = 1 Then 'zweistugig/ unterstationsart mit Ladeeinrichtung geregelt
                                Betriebstemperatur = 150
                                Spreizung = 0.4
                                Daemmklasse = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse   'Nummer ?
                                If Daemmklasse = 0 Then '0= Überstationsanlage hoher Dämmstandard (vor 1977)
                                    h_tw_max = 3.1
                                ElseIf Daemmklasse = 1 Then
                                    h_tw_max = 3.5
                                ElseIf Daemmklasse = 2 Then
                                    h_tw_max = 3.9
                                ElseIf Daemmklasse = 3 Then
                                    h_tw_max = 4.3
                                End If

                            ElseIf Version = 2 Then 'einstugig/Wärmeübertrager
                                Betriebstemperatur = 110
                                Spreizung = 0.5
                                Daemmklasse = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse   'Nummer ?
                                If Daemmklasse = 0 Then '0= Überstationsanlage hoher Dämmstandard (vor 1977)
                                    h_tw_max = 2.8
                                ElseIf Daemmklasse = 1 Then
                                    h_tw_max = 3.2
                                ElseIf Daemmklasse = 2 Then
                                    h_tw_max = 3.5
                                ElseIf Daemmklasse = 3 Then
                                    h_tw_max = 3.9
                                End If

                            ElseIf Version = 3 Then 'zweistufig/Wärmeübertrager
                                Betriebstemperatur = 180
                                Spreizung = 0.4
                                Daemmklasse = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse   'Nummer ?
                                If Daemmklasse = 0 Then
                                    h_tw_max = 2.6
                                ElseIf Daemmklasse = 1 Then
                                    h_tw_max = 3
                                ElseIf Daemmklasse = 2 Then
                                    h_tw_max = 3.3
                                ElseIf Daemmklasse = 3 Then
                                    h_tw_max = 3.7
                                End If
                            End If

                            ' Q_N has to be computed for this zone before this routine runs,
                            ' because it sets the size term of every monthly value.
                            Q_p_w_max = .Q_N  'Nummer X6
                            ' The cube root grows slowly with size: with h_tw_max 3.5 and Q_N 1000
                            ' the root is 10 and Faktor2 is 35. The power is computed in Double
                            ' and narrowed to Single under Option Strict Off, and a negative Q_N
                            ' gives NaN.
                            Faktor2 = h_tw_max * (Q_p_w_max ^ (1 / 3))

                            'Gleichung (62)
                            Solltemperatur_6tage_3continuierlich_24h = 10 + (1 / (0.07 + (50 / Nettogrundflaeche)))  'Nummer V3

                            'Gleichung (63)
                            Monatsmitteltemperatur = 40 * (24 - Solltemperatur_6tage_3continuierlich_24h) / 24 + 50 * Solltemperatur_6tage_3continuierlich_24h / 24  'Nummer V4 = Thetas (Tabelle 55)

                            'Berechnung der mittleren Heizwassertemperatur Gleichung (61)
                            Temp_Solltemperatur = Spreizung * Betriebstemperatur + (1 - Spreizung) * Monatsmitteltemperatur

                            ' With a reference area of 500, equation (62) gives 10 + 1/(0.07 +
                            ' 0.1) ≈ 15.88 and equation (63) gives 40 + 10·15.88/24 ≈ 46.62. For
                            ' variant 0 the mean temperature is then 0.6·105 + 0.4·46.62 ≈ 81.65.
                            ' An area of 0 makes 50/0 infinite in Single arithmetic, so the first
                            ' value drops to 10 instead of raising an error.
                            Select Case Nutzung
                                ' Each month is Faktor2 times (mean temperature minus that month's
                                ' v) times the month's days over 365, weighted by h. With Faktor2
                                ' 35, mean 81.65, v.Januar 20 and h 1, January is 35·61.65·31/365
                                ' ≈ 183.3. A month whose v exceeds the mean yields a negative
                                ' value, which is stored unchanged.
                                Case VarNutzung.Nutz
                                    'Jan
                                    .Q_w_g_Normal.Januar = Faktor2 * (Temp_Solltemperatur - v.Januar) * (Konstante.Anzahl_Tage.Januar / 365 * h)

                                    'Feb
                                    .Q_w_g_Normal.Februar = Faktor2 * (Temp_Solltemperatur - v.Februar) * (Konstante.Anzahl_Tage.Februar / 365 * h)

                                    'März
                                    .Q_w_g_Normal.Maerz = Faktor2 * (Temp_Solltemperatur - v.Maerz) * (Konstante.Anzahl_Tage.Maerz / 365 * h)

                                    'April
                                    .Q_w_g_Normal.April = Faktor2 * (Temp_Solltemperatur - v.April) * (Konstante.Anzahl_Tage.April / 365 * h)

                                    'Mai
                                    .Q_w_g_Normal.Mai = Faktor2 * (Temp_Solltemperatur - v.Mai) * (Konstante.Anzahl_Tage.Mai / 365 * h)

                                    'Juni
                                    .Q_w_g_Normal.Juni = Faktor2 * (Temp_Solltemperatur - v.Juni) * (Konstante.Anzahl_Tage.Juni / 365 * h)

                                    'Juli
                                    .Q_w_g_Normal.Juli = Faktor2 * (Temp_Solltemperatur - v.Juli) * (Konstante.Anzahl_Tage.Juli / 365 * h)

                                    'August
                                    .Q_w_g_Normal.August = Faktor2 * (Temp_Solltemperatur - v.August) * (Konstante.Anzahl_Tage.August / 365 * h)

                                    'September
                                    .Q_w_g_Normal.September = Faktor2 * (Temp_Solltemperatur - v.September) * (Konstante.Anzahl_Tage.September / 365 * h)

                                    'Oktober
                                    .Q_w_g_Normal.Oktober = Faktor2 * (Temp_Solltemperatur - v.Oktober) * (Konstante.Anzahl_Tage.Oktober / 365 * h)

                                    'November
                                    .Q_w_g_Normal.November = Faktor2 * (Temp_Solltemperatur - v.November) * (Konstante.Anzahl_Tage.November / 365 * h)

                                    'Dezember
                                    .Q_w_g_Normal.Dezember = Faktor2 * (Temp_Solltemperatur - v.Dezember) * (Konstante.Anzahl_Tage.Dezember / 365 * h)

                                    ' Placement code 0 makes the loss equal to the monthly results
                                    ' just computed, and code 1 sets it through Nullnummer(0). Any
                                    ' other code leaves Q_w_g_l_Normal as it was before the call,
                                    ' so it may not match the new monthly values.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation_Aufstellung
                                        Case 0  'Nebenverbraucher beheizt
                                            .Q_w_g_l_Normal = .Q_w_g_Normal
                                        Case 1  'Nebenverbraucher unbeheizt
                                            .Q_w_g_l_Normal = Nullnummer(0)
                                    End Select
                                ' The WE branch repeats the same monthly formula with the same
                                ' factor and mean temperature, differing only in the v and h
                                ' picked earlier for WE, and it writes only the WE fields.
                                Case VarNutzung.WE
                                    'Jan
                                    .Q_w_g_WE.Januar = Faktor2 * (Temp_Solltemperatur - v.Januar) * (Konstante.Anzahl_Tage.Januar / 365 * h)

                                    'Feb
                                    .Q_w_g_WE.Februar = Faktor2 * (Temp_Solltemperatur - v.Februar) * (Konstante.Anzahl_Tage.Februar / 365 * h)

                                    'März
                                    .Q_w_g_WE.Maerz = Faktor2 * (Temp_Solltemperatur - v.Maerz) * (Konstante.Anzahl_Tage.Maerz / 365 * h)

                                    'April
                                    .Q_w_g_WE.April = Faktor2 * (Temp_Solltemperatur - v.April) * (Konstante.Anzahl_Tage.April / 365 * h)

                                    'Mai
                                    .Q_w_g_WE.Mai = Faktor2 * (Temp_Solltemperatur - v.Mai) * (Konstante.Anzahl_Tage.Mai / 365 * h)

                                    'Juni
                                    .Q_w_g_WE.Juni = Faktor2 * (Temp_Solltemperatur - v.Juni) * (Konstante.Anzahl_Tage.Juni / 365 * h)

                                    'Juli
                                    .Q_w_g_WE.Juli = Faktor2 * (Temp_Solltemperatur - v.Juli) * (Konstante.Anzahl_Tage.Juli / 365 * h)

                                    'August
                                    .Q_w_g_WE.August = Faktor2 * (Temp_Solltemperatur - v.August) * (Konstante.Anzahl_Tage.August / 365 * h)

                                    'September
                                    .Q_w_g_WE.September = Faktor2 * (Temp_Solltemperatur - v.September) * (Konstante.Anzahl_Tage.September / 365 * h)

                                    'Oktober
                                    .Q_w_g_WE.Oktober = Faktor2 * (Temp_Solltemperatur - v.Oktober) * (Konstante.Anzahl_Tage.Oktober / 365 * h)

                                    'November
                                    .Q_w_g_WE.November = Faktor2 * (Temp_Solltemperatur - v.November) * (Konstante.Anzahl_Tage.November / 365 * h)

                                    'Dezember
                                    .Q_w_g_WE.Dezember = Faktor2 * (Temp_Solltemperatur - v.Dezember) * (Konstante.Anzahl_Tage.Dezember / 365 * h)

                                    ' The same placement rule applies to the WE loss; an unlisted
                                    ' placement code leaves Q_w_g_l_WE untouched.
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation_Aufstellung
                                        Case 0  'Nebenverbraucher beheizt
                                            .Q_w_g_l_WE = .Q_w_g_WE
                                        Case 1  'Nebenverbraucher unbeheizt
                                            .Q_w_g_l_WE = Nullnummer(0)
                                    End Select
                            End Select

                            'Hilfsenergie prüfen, Gleichung (B9)
                            'Gleichung 5/ Gleichung 8
                            Select Case Nutzung
                                ' The auxiliary energy depends only on the flow-temperature
                                ' control code: 0 uses Nullnummer(0), 1 uses Nullnummer(10), and
                                ' any other code leaves the period's aux field unchanged.
                                Case VarNutzung.Nutz
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                                        Case 0  'konstant
                                            .Q_w_g_aux_Normal = Nullnummer(0)
                                        Case 1  'geregelt
                                            .Q_w_g_aux_Normal = Nullnummer(10)
                                    End Select

                                Case VarNutzung.WE
                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                                        Case 0  'konstant
                                            .Q_w_g_aux_WE = Nullnummer(0)
                                        Case 1  'geregelt
                                            .Q_w_g_aux_WE = Nullnummer(10)
                                    End Select
                            End Select

                        ' When hot water uses the same generator as heating, all three result
                        ' fields of the period are set through Nullnummer(0), so no separate
                        ' generator result is produced here for hot water.
                        Case 1   'Wie Heizung
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    .Q_w_g_Normal = Nullnummer(0)
                                    .Q_w_g_aux_Normal = Nullnummer(0)
                                    .Q_w_g_l_Normal = Nullnummer(0)
                                Case VarNutzung.WE
                                    .Q_w_g_WE = Nullnummer(0)
                                    .Q_w_g_aux_WE = Nullnummer(0)
                                    .Q_w_g_l_WE = Nullnummer(0)
                            End Select
                    End Select
                End If

            End With
        Catch ex As Exception
            ' As in the electric routine, the exception ends the calculation silently after the
            ' message box, and results written before the failure, such as some of the months,
            ' stay in place.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
