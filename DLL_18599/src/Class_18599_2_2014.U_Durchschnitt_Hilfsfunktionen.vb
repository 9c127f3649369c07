' Computes zone envelope figures from the component arrays DLL_Bauteil, DLL_Bauteil_Fenster and
' DLL_Bauteil_Sohle and from DLL_Zone: the enclosing area, the window share, a transmission figure
' per area, area-weighted mean U-values and the areas behind them. It also looks up limit tables
' for those means, keyed on DLL_EnEV, DLL_Anlass, the zone's Raum_Solltemperatur category and, for
' the KfW variants, a Stufe. The remaining helpers work on VarErgebnisse monthly series (sums,
' constant series, yearly sum, average, monthly minimum) or turn start and end hours into a usage
' duration. Every method reads shared class state, and only the Korrektur_UWert fallback writes to
' it, so the methods can run in any order once the arrays and Anzahl_ counters are loaded.
' Berechnung_HT_vorh takes the enclosing area as an argument, which Berechnung_Umfassungsflaeche
' can supply.
Imports DLL_18599.Class_18599_2_2014.VarNutzung
Imports DLL_Structure

Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' Nutz is 1 and WE is 2. The Imports at the top brings these members into scope, so the rest
    ''' of the class can write them without the enum name.
    ''' </summary>
    Enum VarNutzung As Long
        Nutz = 1
        WE = 2
    End Enum


#Region "Berechnungen"


    ''' <summary>
    ''' Returns the zone's system air change rate from Nutzungsprofil_Normal. A Wohnungslueftung_Nr
    ''' of 0 gives 0. A positive number gives Anlagenluftwechsel_Bedarfsgefuehrt when
    ''' Nutzungsbedingter_Mindestaußenluftwechsel equals 1, and
    ''' Anlagenluftwechsel_nicht_Bedarfsgefuehrt otherwise. A negative number matches no case and
    ''' leaves Wert at 0.
    ''' </summary>
    Public Function Berechnung_n_ABL_WB() As Single
        Dim Wert As Single = 0
        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0 'keine WB Anlage
                Wert = 0
            Case Is > 0
                ' The Case 1, 2 branch and the Case Else branch read the same fields, so the
                ' result does not depend on WLA_Anlagentyp.
                Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    Case 1, 2
                        If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                            Wert = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                        Else
                            Wert = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                        End If
                    Case Else
                        If DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1 Then
                            Wert = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                        Else
                            Wert = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                        End If
                End Select
        End Select
        Return Wert

    End Function


    'Berechnung der Umfassungsfläche Atemp
    Public Function Berechnung_Umfassungsflaeche() As Single


        ' Sums the envelope area. Opaque components count as Flaeche minus Abzugsflaeche, windows
        ' by Flaeche, and slabs by Flaeche with no deduction. Example: a 100 m² wall with
        ' Abzugsflaeche 20 adds 80, its 20 m² window adds 20 and an 80 m² slab adds 80, giving
        ' 180. An exception is caught, and the sum reached so far is returned.
        Try

            Dim Laufindex As Single

            ' The function name serves as the accumulator, so it is set to 0 before the loops add
            ' to it.
            Berechnung_Umfassungsflaeche = 0

            ' Each loop runs from 0 up to and including its Anzahl_ counter, so the counters act
            ' as the last index rather than as a count.
            For Laufindex = 0 To Anzahl_Bauteil
                Berechnung_Umfassungsflaeche += DLL_Bauteil(Laufindex).Flaeche - DLL_Bauteil(Laufindex).Abzugsflaeche ' brutto Fläche
            Next

            For Laufindex = 0 To Anzahl_Bauteil_Fenster
                Berechnung_Umfassungsflaeche += DLL_Bauteil_Fenster(Laufindex).Flaeche ' brutto Fläche
            Next

            For Laufindex = 0 To Anzahl_Bauteil_Sohle
                Berechnung_Umfassungsflaeche += DLL_Bauteil_Sohle(Laufindex).Flaeche ' brutto = netto Fläche
            Next

        Catch ex As Exception

        End Try


    End Function


    Public Function Berechnung_Fensterflaechenanteil() As Single


        ' Only elements whose Berechnung_Fensterflaechenanteil flag is True are counted. The
        ' result is window area divided by window plus opaque area. Example: flagged windows of 30
        ' m² and flagged walls and slabs of 170 m² give 30 / 200 = 0.15.
        Try

            Dim Laufindex As Single
            Dim Flaeche_Fenster As Single = 0
            Dim Flaeche_Gesamt As Single = 0

            For Laufindex = 0 To Anzahl_Bauteil
                If DLL_Bauteil(Laufindex).Berechnung_Fensterflaechenanteil = True Then Flaeche_Gesamt += DLL_Bauteil(Laufindex).Flaeche - DLL_Bauteil(Laufindex).Abzugsflaeche ' brutto Fläche
            Next

            For Laufindex = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(Laufindex).Berechnung_Fensterflaechenanteil = True Then Flaeche_Fenster += DLL_Bauteil_Fenster(Laufindex).Flaeche ' brutto Fläche
            Next

            ' Slabs add to the opaque total, not to the window total, so they only enlarge the
            ' denominator.
            For Laufindex = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Laufindex).Berechnung_Fensterflaechenanteil = True Then Flaeche_Gesamt += DLL_Bauteil_Sohle(Laufindex).Flaeche ' brutto = netto Fläche
            Next

            ' Checking the window area first returns 0 for a zone without flagged windows. It also
            ' keeps the denominator above zero whenever the opaque sum is not negative.
            If Flaeche_Fenster > 0 Then
                Berechnung_Fensterflaechenanteil = Flaeche_Fenster / (Flaeche_Fenster + Flaeche_Gesamt)
            Else
                Berechnung_Fensterflaechenanteil = 0
            End If

        Catch ex As Exception

        End Try


    End Function


    'Berechnung des Wärmeverlusts HT EnEV Vorhanden
    Public Function Berechnung_HT_vorh(ByVal Bruttovolumen As Single, ByVal Umfassungsflaeche As Single) As Single

        Dim laufindex As Single

        Dim HT_AU As Single = 0
        Dim HT_U As Single = 0
        Dim HT_S As Single = 0

        ' Adds FXUA_UWB_EnEV for three groups: opaque and window elements with Zone_Bauteillage 1,
        ' opaque elements with Zone_Bauteillage 3, and slabs with Zone_Bauteillage 1. The total is
        ' then divided by the Umfassungsflaeche passed in. Example: sums of 150, 30 and 20 over an
        ' area of 400 give 200 / 400 = 0.5.
        Try

            ''''''''''''''''''''''''''''''''AU''''''''''''''''''''''''''''''''
            For laufindex = 0 To Anzahl_Bauteil
                If DLL_Bauteil(laufindex).Zone_Bauteillage = 1 Then
                    HT_AU += DLL_Bauteil(laufindex).FXUA_UWB_EnEV
                End If
            Next

            For laufindex = 0 To Anzahl_Bauteil_Fenster
                If DLL_Bauteil_Fenster(laufindex).Zone_Bauteillage = 1 Then
                    HT_AU += DLL_Bauteil_Fenster(laufindex).FXUA_UWB_EnEV
                End If
            Next

            ''''''''''''''''''''''''''''''''U''''''''''''''''''''''''''''''''
            For laufindex = 0 To Anzahl_Bauteil
                ' Value 3 is collected only from the opaque array. Windows and slabs with value 3
                ' are not counted.
                If DLL_Bauteil(laufindex).Zone_Bauteillage = 3 Then
                    HT_U += DLL_Bauteil(laufindex).FXUA_UWB_EnEV
                End If
            Next

            ''''''''''''''''''''''''''''''''S''''''''''''''''''''''''''''''''
            For laufindex = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(laufindex).Zone_Bauteillage = 1 Then ' Außenluft 
                    HT_S += DLL_Bauteil_Sohle(laufindex).FXUA_UWB_EnEV
                End If
            Next

            ''''''''''''''''''''''''''''''''Gesamt''''''''''''''''''''''''''''''''
            If Umfassungsflaeche > 0 Then
                ' The three partial sums are added before the single division, so each group is
                ' weighted by its share of the whole area.
                Berechnung_HT_vorh = (HT_AU + HT_U + HT_S) / Umfassungsflaeche
            Else
                ' An area of zero or less gives 0 instead of a division by zero.
                Berechnung_HT_vorh = 0
            End If

        Catch ex As Exception

        End Try
    End Function

    'Berechnung der Durchschnitts U-Wert vorh 2.3.2(2)
    Public Function Berechnung_U_Durchschnitt_Opake_vorh() As Single


        ' Returns the area-weighted mean of UWert over opaque parts, computed as the sum of area
        ' times U divided by the sum of area. Elements with Zone_Bauteillage 1 count with their
        ' full U. Elements with 3, and slabs with 1, count with full area but half their U.
        ' Example: a 100 m² wall with U 0.3 gives 30 and a 50 m² part with value 3 and U 0.4 gives
        ' 10, so 40 / 150 ≈ 0.267.
        Try

            Dim Laufindex As Single

            Dim Flaeche As Single = 0
            Dim U_Flaeche As Single = 0


            For Laufindex = 0 To Anzahl_Bauteil
                With DLL_Bauteil(Laufindex)
                    Select Case .Zone_Bauteillage
                        Case 1
                            Flaeche += .Flaeche - .Abzugsflaeche
                            U_Flaeche += (.Flaeche - .Abzugsflaeche) * .UWert
                        Case 3
                            Flaeche += .Flaeche - .Abzugsflaeche
                            U_Flaeche += (.Flaeche - .Abzugsflaeche) * .UWert * 0.5
                    End Select
                End With
            Next


            For Laufindex = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(Laufindex).Zone_Bauteillage = 1 Then
                    With DLL_Bauteil_Sohle(Laufindex)
                        Select Case .Zone_Bauteillage
                            Case 1
                                ' With Korrekturwerte_anwenden True, Korrekturflaeche is also
                                ' removed from the slab area, and Korrektur_UWert replaces UWert.
                                ' The factor 0.5 still applies.
                                Select Case .Korrekturwerte_anwenden
                                    Case False
                                        Flaeche += .Flaeche - .Abzugsflaeche
                                        U_Flaeche += (.Flaeche - .Abzugsflaeche) * .UWert * 0.5
                                    Case True
                                        ' A Korrektur_UWert of 0 is treated as unset and replaced
                                        ' by UWert. The assignment is made on the slab element
                                        ' itself, so it remains after this call for every later
                                        ' reader.
                                        If .Korrektur_UWert = 0 Then .Korrektur_UWert = .UWert
                                        Flaeche += .Flaeche - .Abzugsflaeche - .Korrekturflaeche
                                        U_Flaeche += (.Flaeche - .Abzugsflaeche - .Korrekturflaeche) * .Korrektur_UWert * 0.5
                                End Select
                        End Select
                    End With
                End If
            Next

            ' This Flaeche equals what Berechnung_U_Durchschnitt_Opake_Flaeche returns, so the
            ' selection rules of both methods have to change together. A zero or negative area
            ' gives 0.
            If Flaeche > 0 Then
                Berechnung_U_Durchschnitt_Opake_vorh = U_Flaeche / Flaeche
            Else
                Berechnung_U_Durchschnitt_Opake_vorh = 0
            End If

        Catch ex As Exception

        End Try
    End Function

    'Berechnung der Durchschnitts U-Wert vorh 2.3.2(2)
    Public Function Berechnung_U_Durchschnitt_Transparent_vorh() As Single

        ' Returns the area-weighted mean of UWert_Gesamt over window-array elements with
        ' Zone_Bauteillage 1 and Nutzungsart 0 to 4. Nutzungsart 5 and any other value are left
        ' out of both sums. Example: 10 m² at 1.3 and 2 m² at 1.8 give (13 + 3.6) / 12 ≈ 1.38.
        Try

            Dim Laufindex As Single

            Dim Flaeche_FT As Single = 0
            Dim U_Flaeche As Single = 0


            For Laufindex = 0 To Anzahl_Bauteil_Fenster
                With DLL_Bauteil_Fenster(Laufindex)
                    Select Case .Zone_Bauteillage
                        Case 1
                            Select Case .Nutzungsart
                                Case 0, 1, 2, 3, 4  ' Fenster, Tür, Tor, Glasbaustein, Lichtband
                                    Flaeche_FT += .Flaeche
                                    U_Flaeche += .Flaeche * .UWert_Gesamt
                                Case 5 ' Dachfenster opak

                            End Select
                    End Select
                End With
            Next

            ' The area here matches Berechnung_U_Durchschnitt_Transparent_Flaeche. If no element
            ' matches, the result is 0.
            If Flaeche_FT > 0 Then
                Berechnung_U_Durchschnitt_Transparent_vorh = U_Flaeche / Flaeche_FT
            Else
                Berechnung_U_Durchschnitt_Transparent_vorh = 0
            End If

        Catch ex As Exception

        End Try


    End Function


#Region "EnEV Anlagen C zulässig"


    '-----------------Anlage 7 Durchschnitts U-Werte - zulässig nach EnEV-----------------
    'Berechnung der maximalen Durchschnitts U-Wert zul. nach Anlage 1
    Public Function Berechnung_U_Durchschnitt_Opake_zul() As Single


        ' Looks up the limit by DLL_EnEV, then by DLL_Anlass (0 is Neubau, any other value
        ' Bestandsbau), then by DLL_Zone.Raum_Solltemperatur 0, 1 or 2. A DLL_EnEV other than 5 or
        ' 6, or a category outside 0 to 2, matches no branch, so a result of 0 means no table
        ' entry was found.
        Try


            Select Case DLL_EnEV
                Case 5
                    Select Case DLL_Anlass
                        Case 0 'Neubau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.35
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.5
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.35
                            End Select
                        ' For DLL_EnEV 5 each Bestandsbau value is 1.4 times the Neubau value:
                        ' 0.35 × 1.4 = 0.49 and 0.5 × 1.4 = 0.7.
                        Case Else 'Bestandsbau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.49
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.7
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.49
                            End Select
                    End Select

                Case 6
                    Select Case DLL_Anlass
                        ' Under DLL_EnEV 6 the Wohn and teil categories differ for Neubau (0.28
                        ' against 0.35) but share 0.49 for Bestandsbau.
                        Case 0 'Neubau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.28
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.5
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.35
                            End Select
                        Case Else 'Bestandsbau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.49 ' Wert gemäß Anforderung Seite 11
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.7
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Opake_zul = 0.49
                            End Select
                    End Select
                Case Else

            End Select

        Catch ex As Exception

        End Try
    End Function


    'Berechnung der maximalen Durchschnitts U-Wert zul. nach Anlage 1
    Public Function Berechnung_U_Durchschnitt_KfW_Opake_zul(ByVal Stufe As Integer) As Single


        ' Only DLL_EnEV 6 yields values here, chosen by Raum_Solltemperatur and by Stufe 100, 70
        ' or 55, and Wohn and teil share one table. DLL_EnEV 5 and 8 are set to 0 explicitly. Any
        ' other EnEV value, category or Stufe also returns 0, and DLL_Anlass is not consulted.
        Try

            Select Case DLL_EnEV
                Case 8
                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0
                Case 5
                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0
                Case 6
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0 ' Wohn
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22
                            End Select
                        Case 1 ' Nicht
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.58
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.43
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.35
                            End Select
                        Case 2 ' teil
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.34
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.26
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Opake_zul = 0.22
                            End Select
                    End Select
            End Select

        Catch ex As Exception

        End Try
    End Function
    'Berechnung der maximalen Durchschnitts U-Wert zul. nach Anlage 1
    Public Function Berechnung_U_Durchschnitt_Transparent_zul() As Single


        ' Uses the same key structure as Berechnung_U_Durchschnitt_Opake_zul with its own table,
        ' and unmatched keys return 0. For DLL_EnEV 5, Bestandsbau again equals Neubau times 1.4:
        ' 1.9 becomes 2.66 and 2.8 becomes 3.92.
        Try

            Select Case DLL_EnEV
                Case 5
                    Select Case DLL_Anlass
                        Case 0 'Neubau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Transparent_zul = 1.9
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Transparent_zul = 2.8
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Transparent_zul = 1.9
                            End Select
                        Case Else 'Bestandsbau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Transparent_zul = 2.66
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Transparent_zul = 3.92
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Transparent_zul = 2.66
                            End Select
                    End Select

                Case 6
                    Select Case DLL_Anlass
                        Case 0 'Neubau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Transparent_zul = 1.5
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Transparent_zul = 2.8
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Transparent_zul = 1.9
                            End Select
                        Case Else 'Bestandsbau
                            Select Case DLL_Zone.Raum_Solltemperatur
                                Case 0 ' Wohn
                                    Berechnung_U_Durchschnitt_Transparent_zul = 2.66
                                Case 1 ' Nicht
                                    Berechnung_U_Durchschnitt_Transparent_zul = 3.92
                                Case 2 ' teil
                                    Berechnung_U_Durchschnitt_Transparent_zul = 2.66
                            End Select
                    End Select
                Case Else

            End Select

        Catch ex As Exception

        End Try
    End Function


    'Berechnung der maximalen Durchschnitts U-Wert zul. nach Anlage 1
    Public Function Berechnung_U_Durchschnitt_KfW_Transparent_zul(ByVal Stufe As Integer) As Single


        ' Mirrors Berechnung_U_Durchschnitt_KfW_Opake_zul: only DLL_EnEV 6 gives limits for Stufe
        ' 100, 70 or 55, and Wohn and teil share a table. A result of 0 therefore stands for no
        ' KfW-specific entry, not for a limit of zero.
        Try

            Select Case DLL_EnEV
                Case 8 ' KfW Keine Werte sondern volle EnEV fordert - Wert auf Null setzen
                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 0
                Case 5 ' KfW Keine Werte sondern volle EnEV fordert - Wert auf Null setzen
                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 0
                Case 6 ' KfW EnEV 2009
                    Select Case DLL_Zone.Raum_Solltemperatur
                        Case 0 ' Wohn
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2
                            End Select
                        Case 1 ' Nicht
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 3.2
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 2.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 2.2
                            End Select
                        Case 2 ' teil
                            Select Case Stufe
                                Case 100
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.8
                                Case 70
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.4
                                Case 55
                                    Berechnung_U_Durchschnitt_KfW_Transparent_zul = 1.2
                            End Select
                    End Select
            End Select

        Catch ex As Exception

        End Try

    End Function

#End Region


    'Berechnung der Flächen in m² für Bewertung nach Anlage 1  Pkt. 2.3.2
    Public Function Berechnung_U_Durchschnitt_Opake_Flaeche() As Single


        ' Returns the denominator of Berechnung_U_Durchschnitt_Opake_vorh without any U weighting.
        ' It covers the net area of opaque elements with Zone_Bauteillage 1 or 3 and of slabs with
        ' 1, less Korrekturflaeche where Korrekturwerte_anwenden is True. Unlike that method, it
        ' never writes Korrektur_UWert.
        Try

            Dim laufindex As Single

            Dim Flaeche As Single = 0

            For laufindex = 0 To Anzahl_Bauteil
                With DLL_Bauteil(laufindex)
                    Select Case .Zone_Bauteillage
                        Case 1
                            Flaeche += .Flaeche - .Abzugsflaeche
                        Case 3
                            Flaeche += .Flaeche - .Abzugsflaeche
                    End Select
                End With
            Next


            For laufindex = 0 To Anzahl_Bauteil_Sohle
                If DLL_Bauteil_Sohle(laufindex).Zone_Bauteillage = 1 Then
                    With DLL_Bauteil_Sohle(laufindex)
                        Select Case .Zone_Bauteillage
                            Case 1
                                Select Case .Korrekturwerte_anwenden
                                    Case False
                                        Flaeche += .Flaeche - .Abzugsflaeche
                                    Case True
                                        Flaeche += .Flaeche - .Abzugsflaeche - .Korrekturflaeche
                                End Select
                        End Select
                    End With
                End If
            Next


            ' A negative total, which occurs when Abzugsflaeche or Korrekturflaeche exceed
            ' Flaeche, is returned as 0.
            If Flaeche > 0 Then
                Berechnung_U_Durchschnitt_Opake_Flaeche = Flaeche
            Else
                Berechnung_U_Durchschnitt_Opake_Flaeche = 0
            End If

        Catch ex As Exception

        End Try
    End Function


    'Berechnung der Flächen in m² für Bewertung nach Anlage 1 Pkt. 2.3.2 (2)
    Public Function Berechnung_U_Durchschnitt_Transparent_Flaeche() As Single
        ' Returns the gross area of window-array elements with Zone_Bauteillage 1 and Nutzungsart
        ' 0 to 4, the same area that divides the sum in
        ' Berechnung_U_Durchschnitt_Transparent_vorh. Nutzungsart 5 adds nothing.
        Try

            Dim Laufindex As Single

            Dim Flaeche_FT As Single = 0


            For Laufindex = 0 To Anzahl_Bauteil_Fenster
                With DLL_Bauteil_Fenster(Laufindex)
                    Select Case .Zone_Bauteillage
                        Case 1
                            Select Case .Nutzungsart
                                Case 0, 1, 2, 3, 4  ' Fenster, Tür, Tor, Glasbaustein, Lichtband
                                    Flaeche_FT += .Flaeche
                                Case 5 ' Dachfenster opak

                            End Select
                    End Select
                End With
            Next

            If Flaeche_FT > 0 Then
                Berechnung_U_Durchschnitt_Transparent_Flaeche = Flaeche_FT
            Else
                Berechnung_U_Durchschnitt_Transparent_Flaeche = 0
            End If

        Catch ex As Exception

        End Try
    End Function

#Region "Arithmetische Funktionen"

    'Addition 
    Public Function Addition(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse


        ' Adds two monthly series field by field. Jahr is taken as the sum of the inputs' Jahr
        ' fields rather than recomputed from the months, so any mismatch in an input carries over.
        ' Value is not assigned.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Addition.April = Wert_1.April + Wert_2.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli
        Addition.August = Wert_1.August + Wert_2.August
        Addition.September = Wert_1.September + Wert_2.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Addition.November = Wert_1.November + Wert_2.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr

    End Function

    'Addition 
    Public Function Addition(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse


        ' Three-input form of the same field-by-field sum, with Jahr again added from the inputs.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr

    End Function

    'Addition 
    Public Function Addition(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse


        ' Four-input form; the overloads in this file cover two to six inputs, so more inputs need
        ' nested calls.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr

    End Function

    'Addition 
    Public Function Addition(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse


        ' Five-input form of the field-by-field sum.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr

    End Function

    'Addition 
    Public Function Addition(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_6 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse


        ' Six-input form of the field-by-field sum.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar + Wert_6.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar + Wert_6.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz + Wert_6.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April + Wert_6.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai + Wert_6.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni + Wert_6.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli + Wert_6.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August + Wert_6.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September + Wert_6.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober + Wert_6.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November + Wert_6.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember + Wert_6.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr + Wert_6.Jahr

    End Function

    ''' <summary>
    ''' Builds a series with every month set to Wert, Jahr set to the sum of the twelve months (12 ×
    ''' Wert) and Value set to Wert. Example: Wert 2.5 gives Jahr 30, and Nullnummer(0) gives an
    ''' all-zero series that can start a running Addition.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Nullnummer.Januar + Nullnummer.Februar + Nullnummer.Maerz + Nullnummer.April + Nullnummer.Mai + Nullnummer.Juni + Nullnummer.Juli + Nullnummer.August + Nullnummer.September + Nullnummer.Oktober + Nullnummer.November + Nullnummer.Dezember
        Nullnummer.Value = Wert
    End Function

#End Region

#Region "Ergebnisse"

    'Erstellt aus Anfangs- und Endzeit die Nutzungsdauer in Stunden
    Public Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single

        ' Makes three separate checks. Equal times give 0, and a later end up to 24 gives the
        ' difference. An end before the start wraps past midnight, so 22 to 6 gives 24 − 22 + 6 =
        ' 8 hours. An end above 24 with Ende greater than Anfang meets none of the checks and
        ' returns the default 0.
        If Anfang = Ende Then
            Berechnung_Nutzungsdauer = 0
        End If
        If Ende > Anfang And Ende <= 24 Then
            Berechnung_Nutzungsdauer = Ende - Anfang
        End If
        If Anfang > Ende Then
            Berechnung_Nutzungsdauer = 24 - Anfang + Ende
        End If

    End Function

    'Berechnung Jahressumme
    Public Function Jahressumme(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        ' Adds only the twelve month fields and ignores Wert.Jahr, so the result can differ from
        ' Jahr when that field was filled another way, for example by Addition.
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function

    'Berechnung Durchschnittsbildung
    Public Function Durchschnitt(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        ' Returns the plain mean of the twelve months, each weighted equally regardless of month
        ' length; months summing to 60 give 5.
        Durchschnitt = (Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember) / 12
    End Function

    'Monatliches Minimum zweier Ergebnisse
    Public Function Min_Wert(ByVal Wert1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Takes the smaller of the two values month by month.
        Min_Wert.Januar = Math.Min(Wert1.Januar, Wert2.Januar)
        Min_Wert.Februar = Math.Min(Wert1.Februar, Wert2.Februar)
        Min_Wert.Maerz = Math.Min(Wert1.Maerz, Wert2.Maerz)
        Min_Wert.April = Math.Min(Wert1.April, Wert2.April)
        Min_Wert.Mai = Math.Min(Wert1.Mai, Wert2.Mai)
        Min_Wert.Juni = Math.Min(Wert1.Juni, Wert2.Juni)
        Min_Wert.Juli = Math.Min(Wert1.Juli, Wert2.Juli)
        Min_Wert.August = Math.Min(Wert1.August, Wert2.August)
        Min_Wert.September = Math.Min(Wert1.September, Wert2.September)
        Min_Wert.Oktober = Math.Min(Wert1.Oktober, Wert2.Oktober)
        Min_Wert.November = Math.Min(Wert1.November, Wert2.November)
        Min_Wert.Dezember = Math.Min(Wert1.Dezember, Wert2.Dezember)

        ' Jahr is the sum of the monthly minima, which can fall below both yearly totals. Wert1
        ' with Januar 5 and Februar 1 and Wert2 with Januar 2 and Februar 4 give 2 + 1 = 3, while
        ' each input totals 6. Value is not assigned.
        Min_Wert.Jahr = Min_Wert.Januar + Min_Wert.Februar + Min_Wert.Maerz + Min_Wert.April + Min_Wert.Mai + Min_Wert.Juni + Min_Wert.Juli + Min_Wert.August + Min_Wert.September + Min_Wert.Oktober + Min_Wert.November + Min_Wert.Dezember

    End Function


#End Region

#End Region

End Class
