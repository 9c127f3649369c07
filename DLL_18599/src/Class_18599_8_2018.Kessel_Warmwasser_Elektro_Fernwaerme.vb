' Computes hot-water generator values for one zone and one system: a boiler coefficient looked up
' by boiler kind and energy carrier, and monthly generator, loss and auxiliary results for
' electric and district-heat generators. The two Berechnung routines read the current zone
' (DLL_Zone), the system index DLL_Anlagennummer and results already held in DLL_Zone_Ergebnisse
' such as .Q_N. They write their results back into DLL_Zone_Ergebnisse for either the normal-use
' or the WE profile, as chosen by the Nutzung argument. That shared state, including .Q_N, must
' therefore be filled before either routine is called. Both routines show an error in a message
' box and do not pass it to the caller.
Option Explicit On
Partial Public Class Class_18599_8_2018


#Region "Berechnungsfunktionen"

#Region "Warmwasser"

#Region "Funktionen"

    ''' <summary>
    ''' Returns a coefficient chosen by boiler kind and, for kinds 1 to 4 and 26 only, also by
    ''' energy carrier. For example, kind 3 with carrier 13 gives 0.002, kind 3 with carrier 7 gives
    ''' 0, and kind 10 gives 0.0004 for any carrier. Kinds 20 to 25, 27 to 40 and any kind below 1
    ''' or above 40 all give 0.
    ''' </summary>
    Public Function Function_Erzeuger_Kessel_K(ByVal Kesselart As Integer, ByVal Energietraeger As Integer) As Single

        ' A runtime error resumes at the next statement, so if no assignment is reached the
        ' function returns its default of 0.
        On Error Resume Next

        Select Case Kesselart

            'Konstantdruckkessel
            Case 1 To 4, 26
                Select Case Energietraeger
                    Case 0, 2, 15, 16
                        Function_Erzeuger_Kessel_K = 0.0004
                    Case 1, 12, 13, 14
                        Function_Erzeuger_Kessel_K = 0.002
                    ' Carrier 5 gets the same 0.0004 as carriers 0, 2, 15 and 16, but is listed as
                    ' a separate case.
                    Case 5
                        Function_Erzeuger_Kessel_K = 0.0004
                    Case Else
                        Function_Erzeuger_Kessel_K = 0
                End Select

                'Gleitdruckkesse
            Case 5 To 19
                Function_Erzeuger_Kessel_K = 0.0004

                'BHKW
            Case 27 To 40
                Function_Erzeuger_Kessel_K = 0

            Case Else
                Function_Erzeuger_Kessel_K = 0

        End Select

    End Function

#End Region

    ''' <summary>
    ''' For electric generators, sets the generation factor and then assigns Nullnummer(0) to the
    ''' auxiliary, loss and generator results of the chosen profile.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Elektro(ByVal Nutzung As DLL_18599.Class_18599_8_2018.VarNutzung)

        Try

            With DLL_Zone_Ergebnisse



                ' Only types 60 (factor 1.01) and 61 (factor 1) set the factor; any other type
                ' keeps whatever value .Q_w_g_Faktor already held.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                    Case 60
                        .Q_w_g_Faktor = 1.01

                    Case 61
                        .Q_w_g_Faktor = 1

                End Select

                ' Only the profile named by Nutzung is overwritten; the other profile keeps its
                ' earlier results.
                Select Case Nutzung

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

            ' The exception is reported to the user and swallowed, so the caller carries on with
            ' whatever results were written before the failure.
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' For district heat, derives a station coefficient, a temperature level and monthly generator
    ''' values for the chosen profile, then fills the loss and auxiliary results from the placement
    ''' and control settings.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Fernwaerme(ByVal Nutzung As DLL_18599.Class_18599_8_2018.VarNutzung)

        Try

            With DLL_Zone_Ergebnisse

                Dim Nettogrundflaeche As Single = DLL_Zone.Nettoflaeche

                ' When the reference-area override is active, its value replaces the net floor
                ' area used later in the circulation term Zirk.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then

                    Nettogrundflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche

                End If

                Dim Bilanzierungszeitraum As Single
                Dim Nutzungsdauer As Single


                Dim v_i As DLL_Structure.Class_Structure.VarErgebnisse

                Dim Faktor As Single

                ' Picks the per-profile inputs: v_i is the monthly series subtracted from tf
                ' below, and Faktor is the profile's balance share, which scales each month's day
                ' fraction.
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        'Berechnung Tage normaler Nutzung
                        Bilanzierungszeitraum = 365 * DLL_Zone.Bilanzanteil_Normal

                        'Berechnung Nutzungsdauer
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)

                        'Daten für Nutzungsprofil
                        v_i = DLL_v_i_Erzeuger_Normal
                        Faktor = DLL_Zone.Bilanzanteil_Normal

                    Case VarNutzung.WE

                        'Berechnung Tage normaler Nutzung
                        Bilanzierungszeitraum = 365 * DLL_Zone.Bilanzanteil_WE

                        'Berechnung Nutzungsdauer
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)

                        'Daten für Nutzungsprofil
                        v_i = DLL_v_i_Erzeuger_WE
                        Faktor = DLL_Zone.Bilanzanteil_WE

                End Select

                'Daten für Nicht-Konditionierte Zone
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = False Then

                    ' A generator outside the conditioned zone uses the unheated table instead,
                    ' for either profile.
                    v_i = Tabelle_9_unbeheizt()

                End If

                ' Only type 100 is handled; for any other type this method writes no results, and
                ' earlier values stay in place.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                    'Fernwärme 
                    Case 100

                        ' Values 0 and 2 compute the station results, value 1 sets all three
                        ' result sets of the profile to Nullnummer(0), and any other value leaves
                        ' them untouched.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Gleicher_Erzeuger_Heizung

                            Case 0, 2

                                Dim Txt_Fw_Hst As Single = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Art_Hausstation
                                Dim Klasse_Hst As Single
                                Dim t_st As Single
                                Dim b As Single

                                ' Station kind 0 to 3 fixes t_st and the weight b, and insulation
                                ' class 0 to 3 fixes Klasse_Hst. A kind or class outside 0 to 3
                                ' leaves these variables at 0. Klasse_Hst 0 makes v_w, and so
                                ' every monthly value, 0.
                                If Txt_Fw_Hst = 0 Then

                                    t_st = 105
                                    b = 0.6

                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                        Case 0 : Klasse_Hst = 3.5
                                        Case 1 : Klasse_Hst = 4.0
                                        Case 2 : Klasse_Hst = 4.4
                                        Case 3 : Klasse_Hst = 4.9
                                    End Select

                                ElseIf Txt_Fw_Hst = 1 Then

                                    t_st = 150
                                    b = 0.4

                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                        Case 0 : Klasse_Hst = 3.1
                                        Case 1 : Klasse_Hst = 3.5
                                        Case 2 : Klasse_Hst = 3.9
                                        Case 3 : Klasse_Hst = 4.3
                                    End Select

                                ElseIf Txt_Fw_Hst = 2 Then

                                    t_st = 110
                                    b = 0.5

                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                        Case 0 : Klasse_Hst = 2.8
                                        Case 1 : Klasse_Hst = 3.2
                                        Case 2 : Klasse_Hst = 3.5
                                        Case 3 : Klasse_Hst = 3.9
                                    End Select

                                ElseIf Txt_Fw_Hst = 3 Then

                                    t_st = 180
                                    b = 0.4

                                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                        Case 0 : Klasse_Hst = 2.6
                                        Case 1 : Klasse_Hst = 3.0
                                        Case 2 : Klasse_Hst = 3.3
                                        Case 3 : Klasse_Hst = 3.7
                                    End Select

                                End If

                                ' Reads .Q_N from the results, so it must already be computed for
                                ' this zone.
                                Dim Volumen_WW_Stunde As Single = .Q_N

                                ' Multiplies the coefficient by the cube root of .Q_N; for
                                ' example, Klasse_Hst 3.5 and .Q_N 1000 give 3.5 * 10 = 35.
                                Dim v_w As Single = Klasse_Hst * (Volumen_WW_Stunde) ^ (1 / 3)

                                ' Zirk is used as a share of 24 in tl and rises with area, from 10
                                ' toward about 24.3; an area of 500 gives 10 + 1/0.17 ≈ 15.88.
                                ' Above roughly 35000 it passes 24. An area of 0 makes 50/0
                                ' infinite in Single arithmetic, so Zirk becomes 10 without an
                                ' exception.
                                Dim Zirk As Single = 10 + (1 / (0.07 + 50 / Nettogrundflaeche))

                                ' Blends 40 and 50 by Zirk, which equals 40 + 10 * Zirk / 24; Zirk
                                ' 15.88 gives about 46.62.
                                Dim tl As Single = ((40 * (24 - Zirk) / 24) + (50 * Zirk / 24))

                                ' Weights t_st by b and tl by the remainder; kind 0 (105 and 0.6)
                                ' with tl 46.62 gives 63 + 18.65 = 81.65.
                                Dim tf As Single = (b * t_st) + (1 - b) * tl

                                Select Case Nutzung

                                    Case VarNutzung.Nutz

                                        ' Each month multiplies v_w by the gap between tf and that
                                        ' month's v_i, times the month's share of 365 days scaled
                                        ' by Faktor. For example, v_w 35, tf 81.65, v_i 20, 31
                                        ' days and Faktor 1 give 35 * 61.65 * 0.0849 ≈ 183.3. A
                                        ' month whose v_i exceeds tf yields a negative value,
                                        ' which is kept as is.
                                        .Q_w_g_Normal.Januar = v_w * (tf - v_i.Januar) * (Konstante.Anzahl_Tage.Januar / 365 * Faktor)
                                        .Q_w_g_Normal.Februar = v_w * (tf - v_i.Februar) * (Konstante.Anzahl_Tage.Februar / 365 * Faktor)
                                        .Q_w_g_Normal.Maerz = v_w * (tf - v_i.Maerz) * (Konstante.Anzahl_Tage.Maerz / 365 * Faktor)
                                        .Q_w_g_Normal.April = v_w * (tf - v_i.April) * (Konstante.Anzahl_Tage.April / 365 * Faktor)
                                        .Q_w_g_Normal.Mai = v_w * (tf - v_i.Mai) * (Konstante.Anzahl_Tage.Mai / 365 * Faktor)
                                        .Q_w_g_Normal.Juni = v_w * (tf - v_i.Juni) * (Konstante.Anzahl_Tage.Juni / 365 * Faktor)
                                        .Q_w_g_Normal.Juli = v_w * (tf - v_i.Juli) * (Konstante.Anzahl_Tage.Juli / 365 * Faktor)
                                        .Q_w_g_Normal.August = v_w * (tf - v_i.August) * (Konstante.Anzahl_Tage.August / 365 * Faktor)
                                        .Q_w_g_Normal.September = v_w * (tf - v_i.September) * (Konstante.Anzahl_Tage.September / 365 * Faktor)
                                        .Q_w_g_Normal.Oktober = v_w * (tf - v_i.Oktober) * (Konstante.Anzahl_Tage.Oktober / 365 * Faktor)
                                        .Q_w_g_Normal.November = v_w * (tf - v_i.November) * (Konstante.Anzahl_Tage.November / 365 * Faktor)
                                        .Q_w_g_Normal.Dezember = v_w * (tf - v_i.Dezember) * (Konstante.Anzahl_Tage.Dezember / 365 * Faktor)


                                        ' Placement 0 gives the loss result the same monthly
                                        ' values as the generator result, and placement 1 assigns
                                        ' Nullnummer(0). Any other value leaves the loss result
                                        ' unchanged.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation_Aufstellung

                                            Case 0

                                                .Q_w_g_l_Normal = .Q_w_g_Normal

                                            Case 1

                                                .Q_w_g_l_Normal = Nullnummer(0)

                                        End Select

                                    Case VarNutzung.WE

                                        ' Uses the same monthly formula as the normal profile,
                                        ' with Faktor holding the WE balance share, and writes to
                                        ' the WE results.
                                        .Q_w_g_WE.Januar = v_w * (tf - v_i.Januar) * (Konstante.Anzahl_Tage.Januar / 365 * Faktor)
                                        .Q_w_g_WE.Februar = v_w * (tf - v_i.Februar) * (Konstante.Anzahl_Tage.Februar / 365 * Faktor)
                                        .Q_w_g_WE.Maerz = v_w * (tf - v_i.Maerz) * (Konstante.Anzahl_Tage.Maerz / 365 * Faktor)
                                        .Q_w_g_WE.April = v_w * (tf - v_i.April) * (Konstante.Anzahl_Tage.April / 365 * Faktor)
                                        .Q_w_g_WE.Mai = v_w * (tf - v_i.Mai) * (Konstante.Anzahl_Tage.Mai / 365 * Faktor)
                                        .Q_w_g_WE.Juni = v_w * (tf - v_i.Juni) * (Konstante.Anzahl_Tage.Juni / 365 * Faktor)
                                        .Q_w_g_WE.Juli = v_w * (tf - v_i.Juli) * (Konstante.Anzahl_Tage.Juli / 365 * Faktor)
                                        .Q_w_g_WE.August = v_w * (tf - v_i.August) * (Konstante.Anzahl_Tage.August / 365 * Faktor)
                                        .Q_w_g_WE.September = v_w * (tf - v_i.September) * (Konstante.Anzahl_Tage.September / 365 * Faktor)
                                        .Q_w_g_WE.Oktober = v_w * (tf - v_i.Oktober) * (Konstante.Anzahl_Tage.Oktober / 365 * Faktor)
                                        .Q_w_g_WE.November = v_w * (tf - v_i.November) * (Konstante.Anzahl_Tage.November / 365 * Faktor)
                                        .Q_w_g_WE.Dezember = v_w * (tf - v_i.Dezember) * (Konstante.Anzahl_Tage.Dezember / 365 * Faktor)

                                        ' Follows the same placement rule as the normal profile,
                                        ' applied to the WE loss result.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation_Aufstellung

                                            Case 0

                                                .Q_w_g_l_WE = .Q_w_g_WE


                                            Case 1

                                                .Q_w_g_l_WE = Nullnummer(0)

                                        End Select

                                End Select

                                'Hilfsenergie
                                Select Case Nutzung

                                    Case VarNutzung.Nutz

                                        ' Flow-temperature control 0 assigns Nullnummer(0) and
                                        ' control 1 assigns Nullnummer(10) to the auxiliary
                                        ' result; any other value leaves it as it was.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung

                                            Case 0

                                                .Q_w_g_aux_Normal = Nullnummer(0)

                                            Case 1

                                                .Q_w_g_aux_Normal = Nullnummer(10)

                                        End Select

                                    Case VarNutzung.WE

                                        ' Applies the same control rule to the WE auxiliary
                                        ' result.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung

                                            Case 0

                                                .Q_w_g_aux_WE = Nullnummer(0)

                                            Case 1

                                                .Q_w_g_aux_WE = Nullnummer(10)

                                        End Select

                                End Select


                            ' When the generator setting is 1, all three results of the profile
                            ' get Nullnummer(0) instead of being calculated.
                            Case 1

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
                End Select

            End With

        Catch ex As Exception

            ' As in the electric routine, the message is shown and the exception is not rethrown,
            ' so results written before the error remain.
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try

    End Sub


#End Region

#End Region

End Class
