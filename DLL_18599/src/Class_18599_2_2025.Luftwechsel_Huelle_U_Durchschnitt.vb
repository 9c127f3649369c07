Partial Public Class Class_18599_2_2025

#Region "DLL INPUT"

#End Region

#Region "Struct Funktions"

    ''' <summary>
    ''' Nutz reads Nutzungsprofil_Normal and WE reads Nutzungsprofil_WE. Any other VarNutzung value
    ''' returns 0.
    ''' </summary>
    Function Berechnung_n_ABL_NWB(Nutzung As VarNutzung) As Single
        ' The result multiplies a profile rate by Nettoflaeche or by Anzahl_Personen. It therefore
        ' scales with the size of the zone, unlike Berechnung_n_ZUL_WB and Berechnung_n_ABL_WB,
        ' which return the profile value as it is.
        Dim n_ABL_NWB As Single = 0
        Dim AUL_NWB_Nutz As Single
        Select Case Nutzung
            Case VarNutzung.Nutz 'Nutz
                AUL_NWB_Nutz = Me.Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, Me.DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE 'WE
                AUL_NWB_Nutz = Me.Berechnung_Nutzungsdauer(Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, Me.DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz 'Nutz
                ' The Nutz and WE branches test the same zone field,
                ' Mindestaussenluftvolumenstrom. They differ only in which profile the rate is
                ' read from.
                Select Case Me.DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0
                        ' Mindestaussenluftvolumenstrom 0 uses the area-related rate times
                        ' Nettoflaeche, and 1 uses the per-person rate times Anzahl_Personen. Any
                        ' other value returns 0.
                        n_ABL_NWB = Me.DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen * Me.DLL_Zone.Nettoflaeche
                    Case 1
                        ' Example: a per-person rate of 30 with 4 persons gives 30 × 4 = 120. For
                        ' a positive Nettoflaeche, dividing by it and then multiplying by it again
                        ' leaves this product unchanged.
                        n_ABL_NWB = Me.DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * Me.DLL_Zone.Anzahl_Personen / Me.DLL_Zone.Nettoflaeche * Me.DLL_Zone.Nettoflaeche
                End Select
            Case VarNutzung.WE 'WE
                Select Case Me.DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0
                        ' Example: an area rate of 2 on a Nettoflaeche of 150 gives 300.
                        n_ABL_NWB = Me.DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen * Me.DLL_Zone.Nettoflaeche 'NWB
                    Case 1
                        ' This is the same per-person product as in the Nutz branch, using the WE
                        ' profile's rate instead.
                        n_ABL_NWB = Me.DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * Me.DLL_Zone.Anzahl_Personen / Me.DLL_Zone.Nettoflaeche * Me.DLL_Zone.Nettoflaeche 'NWB
                End Select
                If Me.DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True Then
                    ' This must stay after the Select above so that the flag overrides whichever
                    ' rate was chosen there.
                    n_ABL_NWB = 0 'Abluft wird separat berechnet (dehalb 0)
                End If

        End Select
        Return n_ABL_NWB
    End Function
    ''' <summary>
    ''' No ventilation system (Nr 0) and decentral systems both give 0. Only central systems take a
    ''' rate from Nutzungsprofil_Normal.
    ''' </summary>
    Function Berechnung_n_ZUL_WB() As Single
        ' The 0.0# literal is a Double that is narrowed to Single. This starting 0 is what comes
        ' back for Nr 0, for decentral systems and for an unmatched
        ' Nutzungsbedingter_Mindestaußenluftwechsel.
        Dim n_ZUL_WB As Single = 0.0#
        ' Wohnungslueftung is read only inside the Case Is > 0 branch, so a zone with Nr 0 never
        ' touches that object.
        Select Case Me.DLL_Zone.Wohnungslueftung_Nr
            Case 0
                n_ZUL_WB = 0
            ' A negative Wohnungslueftung_Nr falls through both cases, so it returns 0 like 0
            ' does.
            Case Is > 0
                'ZUL
                Select Case Me.DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    ' For decentral systems supply is 0, while Berechnung_n_ABL_WB still returns
                    ' an extract rate for the same zone.
                    Case 1, 2 'dezentrale Wohnungslüftung
                        n_ZUL_WB = 0 'abgedeckt durch Fensterlüftung
                    ' Every WLA_Anlagentyp other than 1 and 2 is treated as central, including 0
                    ' and negative values. Berechnung_n_ABL_WB makes the same split.
                    Case Else 'zentrale Wohnungslüftung
                        ' A value outside 0 to 2 leaves the rate at 0.
                        Select Case Me.DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                            Case 0 'nicht bedarfsgeführt
                                ' The three rates come only from Nutzungsprofil_Normal. There is
                                ' no weekend variant here, unlike Berechnung_n_ABL_NWB, which can
                                ' read Nutzungsprofil_WE.
                                n_ZUL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                            Case 1 'bedarfsgeführt
                                ' The profile value is taken without any area or person factor, so
                                ' it does not change with Nettoflaeche.
                                n_ZUL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                            Case 2 'raumweise bedarfsgeführt
                                n_ZUL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                        End Select
                End Select
        End Select
        ' For a central system this equals what Berechnung_n_ABL_WB returns for the same zone,
        ' because both read the same three profile fields with the same selector.
        Return n_ZUL_WB
    End Function

    ''' <summary>
    ''' For decentral systems the rate depends on DLL_Referenzgebaeude. For central systems it
    ''' depends only on Nutzungsbedingter_Mindestaußenluftwechsel, as in Berechnung_n_ZUL_WB.
    ''' </summary>
    Function Berechnung_n_ABL_WB() As Single
        ' This 0 is returned for Nr 0 or below. It is also returned for a
        ' Nutzungsbedingter_Mindestaußenluftwechsel outside 0 to 2 on the paths that read the
        ' profile.
        Dim n_ABL_WB As Single = 0.0#
        Select Case Me.DLL_Zone.Wohnungslueftung_Nr
            Case 0
                n_ABL_WB = 0
            ' As in Berechnung_n_ZUL_WB, Wohnungslueftung is only read for a positive Nr.
            Case Is > 0
                'ABL
                Select Case Me.DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    Case 1, 2 'dezentrale Wohnungslüftung
                        ' For the actual building, decentral extract uses the same three profile
                        ' rates as central systems. The two system types therefore differ only in
                        ' supply, which Berechnung_n_ZUL_WB sets to 0 for decentral systems.
                        If Me.DLL_Referenzgebaeude = False Then
                            ' A value outside 0 to 2 matches no case and leaves the rate at 0.
                            Select Case Me.DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                                Case 0 'nicht bedarfsgeführt
                                    n_ABL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                                Case 1 'bedarfsgeführt
                                    n_ABL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                                Case 2 'raumweise bedarfsgeführt
                                    n_ABL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                            End Select
                        Else
                            ' The reference building takes the zone's
                            ' Anlagenluftwechsel_Referenzgebaeude regardless of demand control.
                            ' Central systems below do not look at DLL_Referenzgebaeude.
                            If Me.DLL_Referenzgebaeude = True Then
                                n_ABL_WB = Me.DLL_Zone.Anlagenluftwechsel_Referenzgebaeude
                            End If
                        End If

                    Case Else 'zentrale Wohnungslüftung
                        Select Case Me.DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel
                            Case 0 'nicht bedarfsgeführt
                                n_ABL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                            Case 1 'bedarfsgeführt
                                ' Example: with selector 1 and an
                                ' Anlagenluftwechsel_Bedarfsgefuehrt of 0.4, both this method and
                                ' Berechnung_n_ZUL_WB return 0.4 for a central system.
                                n_ABL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                            Case 2 'raumweise bedarfsgeführt
                                n_ABL_WB = Me.DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
                        End Select
                End Select
        End Select
        Return n_ABL_WB
    End Function

    ''' <summary>
    ''' Opaque parts count net of Abzugsflaeche, while windows and Sohle count with their gross
    ''' Flaeche. Every Zone_Bauteillage counts here, unlike in the HT and U sums.
    ''' </summary>
    Function Berechnung_Umfassungsflaeche() As Single
        ' The variable is declared without an initializer, so it holds the Single default of 0 if
        ' the Try block fails before its first assignment.
        Dim Umfassungsflaeche As Single
        ' Any exception, such as an array shorter than its Anzahl field, is swallowed. The sum
        ' gathered up to that point is then returned. The other methods here behave the same way.
        Try
            Umfassungsflaeche = 0.0F
            Dim i As Single

            ' The upper bound is inclusive, so DLL_Bauteil is read at Anzahl_Bauteil + 1
            ' positions. An Anzahl_Bauteil of -1 skips the loop entirely.
            For i = 0 To Me.Anzahl_Bauteil
                ' Example: a wall of 100 with an Abzugsflaeche of 20 adds 80. A window of 20 then
                ' adds 20 and a Sohle of 50 adds 50, for a total of 150.
                Umfassungsflaeche += Me.DLL_Bauteil(i).Flaeche - Me.DLL_Bauteil(i).Abzugsflaeche
            Next

            For i = 0 To Me.Anzahl_Bauteil_Fenster
                Umfassungsflaeche = Umfassungsflaeche + Me.DLL_Bauteil_Fenster(i).Flaeche
            Next

            For i = 0 To Me.Anzahl_Bauteil_Sohle
                Umfassungsflaeche = Umfassungsflaeche + Me.DLL_Bauteil_Sohle(i).Flaeche
            Next

        Catch ex As Exception

        End Try

        Return Umfassungsflaeche
    End Function

    ''' <summary>
    ''' Share = flagged transparent / (flagged transparent + flagged opaque). For example, 30 of
    ''' windows and 70 of net wall give 30 / 100 = 0.3.
    ''' </summary>
    Function Berechnung_Fensterflaechenanteil() As Single
        ' The share is assigned only after all three loops. A failure inside a loop therefore
        ' returns 0, not a partial share.
        Dim Fensterflaechenanteil As Single
        Try
            Dim i As Single
            Dim Opake_Flaechen As Single = 0.0F
            Dim Transparente_Flaechen As Single = 0.0F

            For i = 0 To Me.Anzahl_Bauteil
                ' A part counts only when its own Berechnung_Fensterflaechenanteil flag is True.
                ' Unflagged parts are left out of both the numerator and the denominator.
                If Me.DLL_Bauteil(i).Berechnung_Fensterflaechenanteil = True Then

                    ' Opaque walls count net of Abzugsflaeche, the same net area that
                    ' Berechnung_Umfassungsflaeche adds.
                    Opake_Flaechen += Me.DLL_Bauteil(i).Flaeche - Me.DLL_Bauteil(i).Abzugsflaeche
                End If
            Next

            For i = 0 To Me.Anzahl_Bauteil_Fenster
                If Me.DLL_Bauteil_Fenster(i).Berechnung_Fensterflaechenanteil = True Then
                    ' Windows count their full Flaeche, and no deduction is taken in this sum.
                    Transparente_Flaechen = Transparente_Flaechen + Me.DLL_Bauteil_Fenster(i).Flaeche
                End If
            Next

            For i = 0 To Me.Anzahl_Bauteil_Sohle
                If Me.DLL_Bauteil_Sohle(i).Berechnung_Fensterflaechenanteil = True Then
                    ' Flagged Sohle parts add their gross Flaeche to the opaque side with no
                    ' Abzugsflaeche taken off, unlike the DLL_Bauteil walls above.
                    Opake_Flaechen = Opake_Flaechen + Me.DLL_Bauteil_Sohle(i).Flaeche
                End If
            Next

            ' With no flagged transparent area the share is 0, even if opaque area is flagged. The
            ' division is only reached with a positive denominator.
            If Transparente_Flaechen > 0 Then
                ' The share stays between 0 and 1 as long as the opaque sum is not negative.
                ' Example: 30 transparent with 0 opaque gives 1.
                Fensterflaechenanteil = Transparente_Flaechen / (Transparente_Flaechen + Opake_Flaechen)
            Else
                Fensterflaechenanteil = 0
            End If


        Catch ex As Exception

        End Try
        Return Fensterflaechenanteil
    End Function


    ''' <summary>
    ''' Sums FXUA_UWB_EnEV of walls and windows on lage 1, parts on lage 3 and Sohle on lage 1, then
    ''' divides by Umfassungsflaeche. For example, a sum of 300 over 600 gives 0.5.
    ''' </summary>
    Public Function Berechnung_HT_vorh(ByVal Bruttovolumen As Single, ByVal Umfassungsflaeche As Single) As Single
        ' The result is set only after all four loops, so a failure inside any loop returns 0.
        Dim HT_Bedarf As Single
        ' The three partial sums exist only for grouping. They are added with equal weight before
        ' the single division.
        Dim HT_Bedarf_Mauer As Single = 0.0F
        Dim HT_Bedarf_Erde As Single = 0.0F
        Dim HT_Bedarf_Erde_Oberkante As Single = 0.0F
        Try
            Dim i As Single
            ' Each wall contributes its stored FXUA_UWB_EnEV as given. No area or U-value is
            ' recomputed here.
            For i = 0 To Me.Anzahl_Bauteil
                ' Other lage values drop out of the numerator, but Berechnung_Umfassungsflaeche
                ' still counts their area in the divisor.
                If Me.DLL_Bauteil(i).Zone_Bauteillage = 1 Then
                    HT_Bedarf_Mauer = HT_Bedarf_Mauer + Me.DLL_Bauteil(i).FXUA_UWB_EnEV
                End If
            Next
            ' Windows on lage 1 go into the same sum as lage 1 walls.
            For i = 0 To Me.Anzahl_Bauteil_Fenster
                If Me.DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    HT_Bedarf_Mauer = HT_Bedarf_Mauer + Me.DLL_Bauteil_Fenster(i).FXUA_UWB_EnEV
                End If
            Next
            ' A second pass over DLL_Bauteil picks up the lage 3 parts. Their FXUA_UWB_EnEV counts
            ' in full here, whereas the opaque U mean halves the U-product of lage 3 parts.
            For i = 0 To Me.Anzahl_Bauteil
                If Me.DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                    HT_Bedarf_Erde = HT_Bedarf_Erde + Me.DLL_Bauteil(i).FXUA_UWB_EnEV
                End If
            Next
            ' Sohle parts are tested for lage 1, not lage 3. They add their FXUA_UWB_EnEV without
            ' the correction-value handling used in the opaque U mean.
            For i = 0 To Me.Anzahl_Bauteil_Sohle
                If Me.DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                    HT_Bedarf_Erde_Oberkante = HT_Bedarf_Erde_Oberkante + Me.DLL_Bauteil_Sohle(i).FXUA_UWB_EnEV
                End If
            Next

            ' A zero or negative Umfassungsflaeche returns 0 instead of dividing.
            If Umfassungsflaeche > 0 Then
                ' Umfassungsflaeche is used exactly as the caller passes it and is not recomputed
                ' here.
                HT_Bedarf = (HT_Bedarf_Mauer + HT_Bedarf_Erde + HT_Bedarf_Erde_Oberkante) / Umfassungsflaeche

            Else
                HT_Bedarf = 0
            End If

        Catch ex As Exception

        End Try
        Return HT_Bedarf
    End Function

    ''' <summary>
    ''' Returns the area-weighted mean U of the opaque parts: the sum of net area × U × weight
    ''' divided by the sum of net area. The weight is 1 for lage 1 walls and 0.5 for lage 3 walls
    ''' and lage 1 Sohle. Windows are not read in this method.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Opake_vorh() As Single
        Dim U_Durchschnitt_OPAK As Single
        Dim U_Durchsch_Opake_Flaeche As Single = 0.0F
        Dim U_Durchsch_Opake_U_Produkt As Single = 0.0F
        Try
            Dim i As Single
            Select Case Me.DLL_Gesetz
                ' Only these Gesetz values are evaluated. Any other value leaves both sums at 0,
                ' so the method returns 0.
                Case 5, 6, 8, 10, 12, 14
                    ' Only lage 1 and lage 3 are matched. Any other Zone_Bauteillage adds to
                    ' neither the area sum nor the product sum.
                    For i = 0 To Me.Anzahl_Bauteil
                        With Me.DLL_Bauteil(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    ' The net area is Flaeche minus Abzugsflaeche, the same figure
                                    ' that Berechnung_Umfassungsflaeche adds for walls.
                                    U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche
                                    U_Durchsch_Opake_U_Produkt += (.Flaeche - .Abzugsflaeche) * .UWert
                                Case 3
                                    U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche
                                    ' Lage 3 parts add their full net area to the denominator but
                                    ' only half their U-product. Example: 100 at U 0.4 on lage 1
                                    ' plus 100 at U 0.4 on lage 3 give (40 + 20) / 200 = 0.3.
                                    U_Durchsch_Opake_U_Produkt += ((.Flaeche - .Abzugsflaeche) * .UWert * 0.5)
                            End Select
                        End With
                    Next i

                    ' Only Sohle parts on lage 1 pass this If. The inner Select tests the same
                    ' field again and selects the same parts.
                    For i = 0 To Me.Anzahl_Bauteil_Sohle
                        If Me.DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                            With Me.DLL_Bauteil_Sohle(i)
                                Select Case .Zone_Bauteillage
                                    Case 1
                                        ' Without correction values, the full net area and the
                                        ' part's own UWert are used.
                                        If .Korrekturwerte_anwenden = False Then
                                            U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche
                                            ' Sohle parts on lage 1 are always weighted with 0.5,
                                            ' with or without correction values.
                                            U_Durchsch_Opake_U_Produkt += ((.Flaeche - .Abzugsflaeche) * .UWert * 0.5)

                                        Else
                                            If .Korrekturwerte_anwenden = True Then
                                                If .Korrektur_UWert = 0 Then
                                                    ' This writes into the caller's Sohle element. A
                                                    ' Korrektur_UWert of 0 is replaced by UWert and
                                                    ' stays set after the call, so later calls and other
                                                    ' readers of DLL_Bauteil_Sohle see the copied value.
                                                    .Korrektur_UWert = .UWert
                                                End If
                                                ' With correction values, Korrekturflaeche is taken
                                                ' off the net area and the rest is weighted with
                                                ' Korrektur_UWert.
                                                ' Berechnung_U_Durchschnitt_Opake_Flaeche subtracts
                                                ' the same area, so both results describe the same
                                                ' set.
                                                U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche - .Korrekturflaeche
                                                ' Example: Flaeche 100, Abzugsflaeche 10,
                                                ' Korrekturflaeche 20 and Korrektur_UWert 0.3 add 70
                                                ' to the area and 70 × 0.3 × 0.5 = 10.5 to the
                                                ' product.
                                                U_Durchsch_Opake_U_Produkt += ((.Flaeche - .Abzugsflaeche - .Korrekturflaeche) * .Korrektur_UWert * 0.5)
                                            End If
                                        End If
                                End Select
                            End With
                        End If
                    Next

                Case Else

            End Select

            ' With no qualifying area the mean is 0 instead of a division by zero. A result of 0
            ' can therefore mean no parts as well as an unhandled Gesetz.
            If U_Durchsch_Opake_Flaeche > 0 Then
                ' Multiplying this mean by Berechnung_U_Durchschnitt_Opake_Flaeche returns the
                ' product sum. With the summary example, 0.3 × 200 = 60.
                U_Durchschnitt_OPAK = U_Durchsch_Opake_U_Produkt / U_Durchsch_Opake_Flaeche
            Else
                U_Durchschnitt_OPAK = 0
            End If

        Catch ex As Exception

        End Try
        Return U_Durchschnitt_OPAK
    End Function

    ''' <summary>
    ''' Computes the area-weighted mean of UWert_Gesamt over lage 1 windows, using their gross
    ''' Flaeche. DLL_Gesetz decides which windows count, through the Nutzungsart filter and, from
    ''' Gesetz 8 on, the Is_Lichtband filter.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Transparent_vorh() As Single
        Dim U_Durchschnitt_Transparent As Single
        Dim Durchsch_Transparente_Flaeche As Single = 0.0F
        Dim Durchsch_Transparentes_U_Produkt As Single = 0.0F
        Try
            Dim i As Single
            Select Case Me.DLL_Gesetz
                Case 5, 6
                    ' Windows on any lage other than 1 are skipped in both Gesetz groups.
                    For i = 0 To Me.Anzahl_Bauteil_Fenster
                        With Me.DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage

                                Case 1
                                    ' For Gesetz 5 and 6 only Nutzungsart 0 to 3 count, and
                                    ' Nutzungsart 5 or any other value is left out. Is_Lichtband
                                    ' is not checked, so skylight strips are part of this mean.
                                    Select Case .Nutzungsart
                                        Case 0, 1, 2, 3
                                            Durchsch_Transparente_Flaeche += .Flaeche
                                            ' Example: 10 at 1.3 and 30 at 1.1 give (13 + 33) / 40
                                            ' = 1.15.
                                            Durchsch_Transparentes_U_Produkt += .Flaeche * .UWert_Gesamt
                                        Case 5
                                    End Select


                            End Select
                        End With
                    Next i

                Case 8, 10, 12, 14
                    For i = 0 To Me.Anzahl_Bauteil_Fenster
                        With Me.DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    ' From Gesetz 8 on, skylight strips are split off into
                                    ' Berechnung_U_Durchschnitt_Lichtband_vorh, and Nutzungsart 5
                                    ' counts too. Nutzungsart values other than 0 to 3 and 5 are
                                    ' still left out.
                                    If .Is_Lichtband = False Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3
                                                Durchsch_Transparente_Flaeche += .Flaeche
                                                Durchsch_Transparentes_U_Produkt += .Flaeche * .UWert_Gesamt
                                            ' Nutzungsart 5 is summed exactly like 0 to 3, so
                                            ' splitting them into two cases changes nothing for
                                            ' Gesetz 8 and later.
                                            Case 5
                                                Durchsch_Transparente_Flaeche += .Flaeche
                                                Durchsch_Transparentes_U_Produkt += .Flaeche * .UWert_Gesamt
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i

                ' Any other Gesetz leaves both sums at 0, so the mean returned is 0.
                Case Else
            End Select

            If Durchsch_Transparente_Flaeche > 0 Then
                ' Berechnung_U_Durchschnitt_Transparent_Flaeche uses the same Gesetz, lage and
                ' Nutzungsart filters. Its area times this mean gives back the product sum.
                U_Durchschnitt_Transparent = Durchsch_Transparentes_U_Produkt / Durchsch_Transparente_Flaeche
            Else
                U_Durchschnitt_Transparent = 0
            End If

        Catch ex As Exception

        End Try
        Return U_Durchschnitt_Transparent
    End Function

    ''' <summary>
    ''' Computes the area-weighted mean of UWert_Gesamt over lage 1 windows whose Is_Lichtband is
    ''' True. It is the counterpart of the transparent mean for Gesetz 8, 10, 12 and 14.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Lichtband_vorh() As Single
        Dim U_Durchschnitt_Lichtband As Single
        Dim Durchsch_Lichtband_Flaeche As Single = 0.0F
        Dim Durchsch_Lichtband_U_Produkt As Single = 0.0F
        Try
            Dim i As Single
            Select Case Me.DLL_Gesetz
                ' The skylight sum stays 0 for Gesetz 5 and 6, so those strips are only seen in
                ' the transparent mean.
                Case 5, 6
                    'Keine LIchtbänder betrachten!, wird in der späteren Erweiterung (ab 2021?) anders!
                Case 8, 10, 12, 14
                    For i = 0 To Me.Anzahl_Bauteil_Fenster
                        With Me.DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    ' Together with the Is_Lichtband = False test in the
                                    ' transparent mean, each lage 1 window with Nutzungsart 0 to 3
                                    ' or 5 falls into exactly one of the two means for these
                                    ' Gesetz values.
                                    If .Is_Lichtband = True Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3
                                                Durchsch_Lichtband_Flaeche += .Flaeche
                                                Durchsch_Lichtband_U_Produkt += .Flaeche * .UWert_Gesamt
                                            Case 5
                                                Durchsch_Lichtband_Flaeche += .Flaeche
                                                ' Example: strips of 12 at 2.0 and 8 at 2.5 give (24
                                                ' + 20) / 20 = 2.2.
                                                Durchsch_Lichtband_U_Produkt += .Flaeche * .UWert_Gesamt
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i

                ' Any other Gesetz skips the loop, so the mean returned is 0.
                Case Else

            End Select

            If Durchsch_Lichtband_Flaeche > 0 Then
                U_Durchschnitt_Lichtband = Durchsch_Lichtband_U_Produkt / Durchsch_Lichtband_Flaeche
            Else
                U_Durchschnitt_Lichtband = 0
            End If

        Catch ex As Exception

        End Try
        Return U_Durchschnitt_Lichtband
    End Function

    ''' <summary>
    ''' Returns a fixed upper limit for the opaque mean. It is chosen by DLL_Gesetz, then
    ''' DLL_Anlass, then DLL_Anbau for Gesetz 8 to 14, then Raum_Solltemperatur. No building part is
    ''' read.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Opake_zul() As Single
        ' The limit starts at the Single default of 0, which is what an unmatched Gesetz or
        ' Raum_Solltemperatur returns.
        Dim zul_U_Durchschnitt_Opak As Single
        Try
            Select Case Me.DLL_Gesetz
                Case 5
                    ' A DLL_Anlass of 0 selects the base table. Every other value, including
                    ' negative ones, takes the Case Else table.
                    Select Case DLL_Anlass
                        Case 0
                            ' Raum_Solltemperatur 0 and 2 share a limit. Any value outside 0 to 2
                            ' leaves the limit at 0.
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' The Double literal is narrowed to Single on assignment, so
                                    ' 0.35 is stored as the nearest Single value.
                                    zul_U_Durchschnitt_Opak = 0.35
                                Case 1
                                    zul_U_Durchschnitt_Opak = 0.5
                                Case 2
                                    zul_U_Durchschnitt_Opak = 0.35
                            End Select
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' For Gesetz 5, other occasions multiply the new-build value
                                    ' by 1.4 directly, without the 1.25 step: 0.49 = 0.35 × 1.4
                                    ' and 0.7 = 0.5 × 1.4.
                                    zul_U_Durchschnitt_Opak = 0.49
                                Case 1
                                    zul_U_Durchschnitt_Opak = 0.7
                                Case 2
                                    zul_U_Durchschnitt_Opak = 0.49
                            End Select
                    End Select

                ' Gesetz 6 lowers the Raum_Solltemperatur 0 and 2 limit to 0.28 but keeps 0.5 for
                ' Raum_Solltemperatur 1.
                Case 6
                    Select Case DLL_Anlass
                        Case 0
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    zul_U_Durchschnitt_Opak = 0.28
                                Case 1
                                    zul_U_Durchschnitt_Opak = 0.5
                                Case 2
                                    zul_U_Durchschnitt_Opak = 0.28
                            End Select
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' 0.392 = 0.28 × 1.4, the Gesetz 6 new-build value with the
                                    ' same factor.
                                    zul_U_Durchschnitt_Opak = 0.392
                                Case 1
                                    zul_U_Durchschnitt_Opak = 0.7
                                Case 2
                                    zul_U_Durchschnitt_Opak = 0.392
                            End Select
                    End Select

                ' Gesetz 8 uses the same Anlass 0 values as Gesetz 6 but adds a DLL_Anbau branch.
                ' Its other-Anlass values also differ: 0.56 here against 0.392 for Gesetz 6, both
                ' for Raum_Solltemperatur 0.
                Case 8
                    Select Case DLL_Anlass
                        Case 0
                            ' DLL_Anbau is read only when DLL_Anlass is 0.
                            If Me.DLL_Anbau = False Then
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Opak = 0.28
                                    Case 1
                                        zul_U_Durchschnitt_Opak = 0.5
                                    Case 2
                                        zul_U_Durchschnitt_Opak = 0.28
                                End Select
                            Else
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        ' Math.Round rounds halves to even by default. The
                                        ' extension values therefore come out as 0.28 × 1.25 =
                                        ' 0.35 → 0.4 and 0.5 × 1.25 = 0.625 → 0.6, not 0.7.
                                        ' Changing the rounding mode changes the permitted value.
                                        zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1)
                                    Case 1
                                        zul_U_Durchschnitt_Opak = Math.Round(0.5 * 1.25, 1)
                                    Case 2
                                        zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1)
                                End Select
                            End If

                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' For any DLL_Anlass other than 0, DLL_Anbau is ignored and
                                    ' the rounded extension value is multiplied by 1.4, e.g. 0.4 ×
                                    ' 1.4 = 0.56 and 0.6 × 1.4 = 0.84.
                                    zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1) * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Opak = Math.Round(0.5 * 1.25, 1) * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1) * 1.4
                            End Select
                    End Select

                ' Gesetz 10, 12 and 14 share one branch whose values equal the Gesetz 8 branch in
                ' every case. Changing only one of the two branches makes them differ.
                Case 10, 12, 14
                    Select Case DLL_Anlass
                        Case 0
                            If Me.DLL_Anbau = False Then
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Opak = 0.28
                                    Case 1
                                        zul_U_Durchschnitt_Opak = 0.5
                                    Case 2
                                        zul_U_Durchschnitt_Opak = 0.28
                                End Select
                            Else
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        ' Math.Round works on the Double product, and the rounded
                                        ' value is narrowed to Single only on assignment.
                                        zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1)
                                    Case 1
                                        zul_U_Durchschnitt_Opak = Math.Round(0.5 * 1.25, 1)
                                    Case 2
                                        zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1)
                                End Select
                            End If

                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1) * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Opak = Math.Round(0.5 * 1.25, 1) * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Opak = Math.Round(0.28 * 1.25, 1) * 1.4
                            End Select
                    End Select

                ' Any other Gesetz leaves the limit at 0. The transparent and skylight limits do
                ' the same.
                Case Else

            End Select

        Catch ex As Exception

        End Try
        Return zul_U_Durchschnitt_Opak
    End Function

    ''' <summary>
    ''' Uses the same DLL_Gesetz, DLL_Anlass, DLL_Anbau and Raum_Solltemperatur lookup as
    ''' Berechnung_U_Durchschnitt_Opake_zul, with its own values, and reads no window.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Transparent_zul() As Single
        Dim zul_U_Durchschnitt_Transparent As Single
        Try
            Select Case Me.DLL_Gesetz
                Case 5
                    Select Case DLL_Anlass
                        Case 0
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    zul_U_Durchschnitt_Transparent = 1.9
                                Case 1
                                    zul_U_Durchschnitt_Transparent = 2.8
                                Case 2
                                    zul_U_Durchschnitt_Transparent = 1.9
                            End Select
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' 1.9 × 1.4 ≈ 2.66 and 2.8 × 1.4 ≈ 3.92. Both are computed in
                                    ' Double and narrowed to Single on assignment.
                                    zul_U_Durchschnitt_Transparent = 1.9 * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Transparent = 2.8 * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Transparent = 1.9 * 1.4
                            End Select
                    End Select
                Case 6
                    Select Case DLL_Anlass
                        Case 0
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    zul_U_Durchschnitt_Transparent = 1.5
                                Case 1
                                    zul_U_Durchschnitt_Transparent = 2.8
                                Case 2
                                    ' This is the only table where Raum_Solltemperatur 2 differs
                                    ' from 0: 1.9 instead of 1.5.
                                    zul_U_Durchschnitt_Transparent = 1.9
                            End Select
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' Example: 1.5 × 1.4 = 2.1 for Raum_Solltemperatur 0, and 1.9
                                    ' × 1.4 ≈ 2.66 for Raum_Solltemperatur 2.
                                    zul_U_Durchschnitt_Transparent = 1.5 * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Transparent = 2.8 * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Transparent = 1.9 * 1.4
                            End Select
                    End Select

                ' Gesetz 8 drops the Raum_Solltemperatur 2 exception of Gesetz 6, so 0 and 2 share
                ' 1.5 again.
                Case 8
                    Select Case DLL_Anlass
                        Case 0
                            If Me.DLL_Anbau = False Then
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Transparent = 1.50
                                    Case 1
                                        zul_U_Durchschnitt_Transparent = 2.8
                                    Case 2
                                        zul_U_Durchschnitt_Transparent = 1.50
                                End Select
                            Else
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        ' 1.5 × 1.25 = 1.875 rounds to 1.9, and 2.8 × 1.25 = 3.5
                                        ' keeps its value.
                                        zul_U_Durchschnitt_Transparent = Math.Round(1.5 * 1.25, 1)
                                    Case 1
                                        zul_U_Durchschnitt_Transparent = Math.Round(2.8 * 1.25, 1)
                                    Case 2
                                        zul_U_Durchschnitt_Transparent = Math.Round(1.50 * 1.25, 1)
                                End Select
                            End If
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' The other-Anlass values are the rounded extension values
                                    ' times 1.4: 1.9 × 1.4 ≈ 2.66 and 3.5 × 1.4 = 4.9.
                                    zul_U_Durchschnitt_Transparent = Math.Round(1.5 * 1.25, 1) * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Transparent = Math.Round(2.8 * 1.25, 1) * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Transparent = Math.Round(1.50 * 1.25, 1) * 1.4
                            End Select
                    End Select
                ' The values equal the Gesetz 8 branch case for case.
                Case 10, 12, 14
                    Select Case DLL_Anlass
                        Case 0
                            If Me.DLL_Anbau = False Then
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Transparent = 1.50
                                    Case 1
                                        zul_U_Durchschnitt_Transparent = 2.8
                                    Case 2
                                        zul_U_Durchschnitt_Transparent = 1.50
                                End Select
                            Else
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Transparent = Math.Round(1.5 * 1.25, 1)
                                    Case 1
                                        zul_U_Durchschnitt_Transparent = Math.Round(2.8 * 1.25, 1)
                                    Case 2
                                        zul_U_Durchschnitt_Transparent = Math.Round(1.50 * 1.25, 1)
                                End Select
                            End If
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    zul_U_Durchschnitt_Transparent = Math.Round(1.5 * 1.25, 1) * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Transparent = Math.Round(2.8 * 1.25, 1) * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Transparent = Math.Round(1.50 * 1.25, 1) * 1.4
                            End Select
                    End Select
                Case Else

            End Select

        Catch ex As Exception

        End Try
        Return zul_U_Durchschnitt_Transparent
    End Function

    ''' <summary>
    ''' Uses the same lookup as the two other limit functions. Nonzero values occur only for Gesetz
    ''' 8, 10, 12 and 14, the same Gesetz values for which Berechnung_U_Durchschnitt_Lichtband_vorh
    ''' sums any strips.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Lichtband_zul() As Single
        Dim zul_U_Durchschnitt_Lichtband As Single
        Try
            Select Case Me.DLL_Gesetz
                ' Gesetz 5 and 6 have no skylight limit, so the result stays 0.
                Case 5
                    'Keine Lichtbänder betrachten!
                Case 6
                    'Keine Lichtbänder betrachten!
                Case 8
                    Select Case DLL_Anlass
                        Case 0
                            If Me.DLL_Anbau = False Then
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Lichtband = 2.5
                                    Case 1
                                        zul_U_Durchschnitt_Lichtband = 3.1
                                    Case 2
                                        zul_U_Durchschnitt_Lichtband = 2.5
                                End Select
                            Else
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        ' With half-to-even rounding, 2.5 × 1.25 = 3.125 gives
                                        ' 3.1, while 3.1 × 1.25 = 3.875 gives 3.9.
                                        zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1)
                                    Case 1
                                        zul_U_Durchschnitt_Lichtband = Math.Round(3.1 * 1.25, 1)
                                    Case 2
                                        zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1)
                                End Select
                            End If
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    ' Example: 3.1 × 1.4 = 4.34 for Raum_Solltemperatur 0 and 2,
                                    ' and 3.9 × 1.4 = 5.46 for Raum_Solltemperatur 1.
                                    zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1) * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Lichtband = Math.Round(3.1 * 1.25, 1) * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1) * 1.4
                            End Select
                    End Select
                ' The values equal the Gesetz 8 branch case for case.
                Case 10, 12, 14
                    Select Case DLL_Anlass
                        Case 0
                            If Me.DLL_Anbau = False Then
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Lichtband = 2.5
                                    Case 1
                                        zul_U_Durchschnitt_Lichtband = 3.1
                                    Case 2
                                        zul_U_Durchschnitt_Lichtband = 2.5
                                End Select
                            Else
                                Select Case Me.DLL_Zone.Raum_Solltemperatur
                                    Case 0
                                        zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1)
                                    Case 1
                                        zul_U_Durchschnitt_Lichtband = Math.Round(3.1 * 1.25, 1)
                                    Case 2
                                        zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1)
                                End Select
                            End If
                        Case Else
                            Select Case Me.DLL_Zone.Raum_Solltemperatur
                                Case 0
                                    zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1) * 1.4
                                Case 1
                                    zul_U_Durchschnitt_Lichtband = Math.Round(3.1 * 1.25, 1) * 1.4
                                Case 2
                                    zul_U_Durchschnitt_Lichtband = Math.Round(2.5 * 1.25, 1) * 1.4
                            End Select
                    End Select
                Case Else

            End Select

        Catch ex As Exception

        End Try
        Return zul_U_Durchschnitt_Lichtband
    End Function

    ''' <summary>
    ''' Returns only the area behind Berechnung_U_Durchschnitt_Opake_vorh. Its filters must stay in
    ''' step with that method so that area and mean cover the same parts.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Opake_Flaeche() As Single
        ' The result is set only after the loops, so a failure inside them returns 0 rather than
        ' the partial sum.
        Dim U_Durchschnitt_OPAK_Flaeche As Single
        Dim U_Durchsch_Opake_Flaeche As Single = 0.0F
        Try
            Dim i As Single
            Select Case Me.DLL_Gesetz
                Case 5, 6, 8, 10, 12, 14
                    ' This uses the same lage 1 and lage 3 filter as the opaque mean. Lage 3 parts
                    ' count with their full net area here too, because the 0.5 weight applies only
                    ' to the U-product.
                    For i = 0 To Me.Anzahl_Bauteil
                        With Me.DLL_Bauteil(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche
                                Case 3
                                    U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche
                            End Select
                        End With
                    Next i

                    For i = 0 To Me.Anzahl_Bauteil_Sohle
                        If Me.DLL_Bauteil_Sohle(i).Zone_Bauteillage = 1 Then
                            With Me.DLL_Bauteil_Sohle(i)
                                Select Case .Zone_Bauteillage
                                    Case 1
                                        ' This method never writes Korrektur_UWert. The area is
                                        ' therefore the same whether or not
                                        ' Berechnung_U_Durchschnitt_Opake_vorh has run first.
                                        If .Korrekturwerte_anwenden = False Then
                                            U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche
                                        Else
                                            If .Korrekturwerte_anwenden = True Then
                                                ' Example: Flaeche 100, Abzugsflaeche 10 and
                                                ' Korrekturflaeche 20 add 70, the same area the
                                                ' opaque mean uses.
                                                U_Durchsch_Opake_Flaeche += .Flaeche - .Abzugsflaeche - .Korrekturflaeche
                                            End If
                                        End If
                                End Select
                            End With
                        End If
                    Next

                Case Else

            End Select

            ' This check only maps a zero or negative sum to 0. A positive sum is returned
            ' unchanged.
            If U_Durchsch_Opake_Flaeche > 0 Then
                U_Durchschnitt_OPAK_Flaeche = U_Durchsch_Opake_Flaeche
            Else
                U_Durchschnitt_OPAK_Flaeche = 0
            End If

        Catch ex As Exception

        End Try
        Return U_Durchschnitt_OPAK_Flaeche
    End Function

    ''' <summary>
    ''' Returns only the area behind Berechnung_U_Durchschnitt_Transparent_vorh. This includes
    ''' leaving out Nutzungsart 5 for Gesetz 5 and 6.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Transparent_Flaeche() As Single
        Dim U_Durchschnitt_Transparent_Flaeche As Single
        Dim Durchsch_Transparente_Flaeche As Single = 0.0F

        Try
            Dim i As Single
            Select Case Me.DLL_Gesetz
                Case 5, 6
                    ' For Gesetz 5 and 6, Is_Lichtband is not tested, matching the transparent
                    ' mean. Skylight strips therefore count in this area.
                    For i = 0 To Me.Anzahl_Bauteil_Fenster
                        With Me.DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage

                                Case 1
                                    Select Case .Nutzungsart
                                        Case 0, 1, 2, 3
                                            Durchsch_Transparente_Flaeche += .Flaeche
                                        Case 5
                                    End Select

                            End Select
                        End With
                    Next i

                Case 8, 10, 12, 14
                    For i = 0 To Me.Anzahl_Bauteil_Fenster
                        With Me.DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    If .Is_Lichtband = False Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3
                                                Durchsch_Transparente_Flaeche += .Flaeche
                                            ' Nutzungsart 5 counts from Gesetz 8 on, as it does in
                                            ' the mean.
                                            Case 5
                                                Durchsch_Transparente_Flaeche += .Flaeche
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i

                Case Else
            End Select

            If Durchsch_Transparente_Flaeche > 0 Then
                U_Durchschnitt_Transparent_Flaeche = Durchsch_Transparente_Flaeche
            Else
                U_Durchschnitt_Transparent_Flaeche = 0
            End If

        Catch ex As Exception

        End Try
        Return U_Durchschnitt_Transparent_Flaeche
    End Function

    ''' <summary>
    ''' Returns only the area behind Berechnung_U_Durchschnitt_Lichtband_vorh, and it is 0 for
    ''' Gesetz 5 and 6.
    ''' </summary>
    Function Berechnung_U_Durchschnitt_Lichtband_Flaeche() As Single
        Dim U_Durchschnitt_Lichtband_Flaeche As Single
        Dim Durchsch_Lichtband_Flaeche As Single = 0.0F
        Try
            Dim i As Single
            Select Case Me.DLL_Gesetz
                Case 5, 6
                    'Keine LIchtbänder betrachten!, wird in der späteren Erweiterung (ab 2021?) anders!
                Case 8, 10, 12, 14
                    ' Mirrors the transparent area loop with the Is_Lichtband test inverted. For
                    ' these Gesetz values the two areas together cover every lage 1 window with
                    ' Nutzungsart 0 to 3 or 5.
                    For i = 0 To Me.Anzahl_Bauteil_Fenster
                        With Me.DLL_Bauteil_Fenster(i)
                            Select Case .Zone_Bauteillage
                                Case 1
                                    If .Is_Lichtband = True Then
                                        Select Case .Nutzungsart
                                            Case 0, 1, 2, 3
                                                Durchsch_Lichtband_Flaeche += .Flaeche
                                            Case 5
                                                Durchsch_Lichtband_Flaeche += .Flaeche
                                        End Select
                                    End If
                            End Select
                        End With
                    Next i

                Case Else

            End Select

            ' Example: strips of 12 and 8 give an area of 20, which matches the denominator of the
            ' skylight mean.
            If Durchsch_Lichtband_Flaeche > 0 Then
                U_Durchschnitt_Lichtband_Flaeche = Durchsch_Lichtband_Flaeche
            Else
                U_Durchschnitt_Lichtband_Flaeche = 0
            End If

        Catch ex As Exception

        End Try
        Return U_Durchschnitt_Lichtband_Flaeche
    End Function

#End Region

End Class
