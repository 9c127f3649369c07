' Computes monthly solar heat-flow sums for components in zone position 1, reading the component
' arrays DLL_Bauteil and DLL_Bauteil_Fenster held by the partial class without changing them. Each
' function starts from Nullnummer(0) and loops inclusively up to Anzahl_Bauteil or
' Anzahl_Bauteil_Fenster. It keeps only components whose Zone_Bauteillage is 1 and adds each one's
' share into a VarErgebnisse. DLL_Referenzgebaeude decides whether actual or reference inputs are
' read, so the same function serves both the existing and the reference building. The opaque
' function derives gains itself as absorbed radiation minus a loss term Formfaktor * 5 *
' Emissionsgrad * 10, while the transparent functions only sum precomputed per-window monthly
' values.
Imports System
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    '----------------------------------------------------------------------------
    'Eingabedaten

	'Anzahl der Bauteile

    'Anzahl der Bauteile_Fensterflächen

    'Berechnung der Referenz- oder Bestandsanlage()

    'Source: Strahlung
    Public Function Berechnung_Source_Klima_Q_S_op(Nutzung As VarNutzung) As VarErgebnisse

        'Deklaration der Variablen
        Dim Emissionsgrad, i As Single
        ' Accumulator for all components; any field a function never adds to keeps whatever
        ' Nullnummer(0) returned.
        Dim Ergebnisse As VarErgebnisse

        'Zahlenkonstanten
        Emissionsgrad = 0.9

        'Nullung
        Ergebnisse = Nullnummer(0)

        'Berechnung erfolgt über das Gesamtgebäude
        If DLL_Referenzgebaeude = False Then

            'Berechnung Bauteile
            'Sommer
            For i = 0 To Anzahl_Bauteil

                ' Only opaque components (Opak = 1) in zone position 1 count; VB's And evaluates
                ' both comparisons, and every index from 0 to Anzahl_Bauteil must exist in
                ' DLL_Bauteil.
                If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                    ' Gain is added only when absorbed radiation strictly exceeds the loss term;
                    ' with Emissionsgrad 0.9 the right side is Formfaktor * 45, so for Formfaktor
                    ' 0.5 a component needs Strahlungsabsorptionsgrad * Kuehl_Juli above 22.5, and
                    ' equal or smaller values add nothing.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Kuehl_Juli > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                        ' Contribution is RSE * UWert * net area (Flaeche minus Abzugsflaeche) *
                        ' excess radiation. Example: RSE 0.04, UWert 0.3, Flaeche 12,
                        ' Abzugsflaeche 2, Strahlungsabsorptionsgrad 0.5, Kuehl_Juli 200 and
                        ' Formfaktor 0.5 give 0.04 * 0.3 * 10 * (100 - 22.5) = 9.3.
                        Ergebnisse.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Kuehl_Juli - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10)
                    End If

                    ' September repeats the July test with Kuehl_September; the two months are
                    ' judged independently, so a component can add to one month and not the other.
                    If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Kuehl_September > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then

                        Ergebnisse.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Kuehl_September - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10)
                    End If

                End If

            Next i

            'Winter
            For i = 0 To Anzahl_Bauteil_Fenster

                ' Windows add into the same July and September sums; only Nutzungsart 5
                ' contributes, cases 0 to 4 add nothing, and any other value matches no case and
                ' is skipped as well.
                Select Case DLL_Bauteil_Fenster(i).Nutzungsart

                    'Büro
                    Case 5

                        ' Windows are filtered by zone position only; no Opak test applies to
                        ' them.
                        If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                            'Sommer
                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Kuehl_Juli > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                ' Same formula as for opaque parts, but with UWert_Gesamt and the
                                ' full Flaeche, because no Abzugsflaeche is subtracted for
                                ' windows.
                                Ergebnisse.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Kuehl_Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                            End If

                            If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Kuehl_September > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                Ergebnisse.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Kuehl_September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                            End If
                        End If

                    'Nicht-Büro
                    Case 0 To 4
                        ' These usages leave both months unchanged.
                        Ergebnisse.Juli += 0
                        Ergebnisse.September += 0

                End Select

            Next i

            'Berechnung der Referenzanlage
        Else

            'Bauteile
            If DLL_Referenzgebaeude = True Then

                'Sommer
                For i = 0 To Anzahl_Bauteil
                    ' Reference branch: same filter and formulas as above, but each opaque
                    ' component uses Strahlungsintensitaet_Referenz and UWert_Referenz; area,
                    ' absorptance, RSE and Formfaktor stay the actual values.
                    If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Kuehl_Juli > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Ergebnisse.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Kuehl_Juli - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10)
                        End If

                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Kuehl_September > DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Ergebnisse.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Kuehl_September - DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10)
                        End If

                    End If

                Next i

                'Winter
                For i = 0 To Anzahl_Bauteil_Fenster

                    ' Reference windows follow the same Nutzungsart rule as the actual branch, so
                    ' only value 5 contributes.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart

                        'Büro
                        Case 5

                            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                                'Sommer
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Kuehl_Juli > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Reference windows read UWert_Referenz instead of
                                    ' UWert_Gesamt, together with the reference radiation
                                    ' intensities, while Flaeche stays the actual window area.
                                    Ergebnisse.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Kuehl_Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                                End If

                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Kuehl_September > DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Ergebnisse.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Kuehl_September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                                End If
                            End If

                        'Nicht-Büro
                        Case 0 To 4
                            Ergebnisse.Juli += 0
                            Ergebnisse.September += 0

                    End Select

                Next i

            End If

        End If

        ' Only Juli and September are filled; every other month and Jahr stay as Nullnummer(0)
        ' left them.
        Berechnung_Source_Klima_Q_S_op = Ergebnisse

    End Function

    'Source: Strahlung transparent (Q_S_tr)
    Public Function Berechnung_Source_Q_S_tr(Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

        'Deklaration der Variablen
        Dim i As Single
        Dim Ergebnisse As VarErgebnisse

        'Nullung
        Ergebnisse = Nullnummer(0)

        'Berechnung erfolgt über das Gesamtgebäude
        If DLL_Referenzgebaeude = False Then

            'Berechnung Bauteile
            'Sommer und Winter
            For i = 0 To Anzahl_Bauteil_Fenster

                ' The zone test comes before the usage test, so a window outside zone position 1
                ' is skipped whatever its Nutzungsart.
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    ' Here Nutzungsart 0 to 4 contributes and 5 adds nothing, the reverse of the
                    ' window part of Berechnung_Source_Klima_Q_S_op; values outside 0 to 5 match
                    ' no case and also add nothing.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart

                        'Büro
                        Case 0 To 4

                            ' Each month takes the window's precomputed QS_mth value scaled by
                            ' Bilanzanteil; for example QS_mth.Januar 120 with Bilanzanteil 0.5
                            ' adds 60, and a Bilanzanteil of 0 leaves every sum at its start
                            ' value.
                            Ergebnisse.Januar += DLL_Bauteil_Fenster(i).QS_mth.Januar * Bilanzanteil
                            Ergebnisse.Februar += DLL_Bauteil_Fenster(i).QS_mth.Februar * Bilanzanteil
                            Ergebnisse.Maerz += DLL_Bauteil_Fenster(i).QS_mth.Maerz * Bilanzanteil
                            Ergebnisse.April += DLL_Bauteil_Fenster(i).QS_mth.April * Bilanzanteil
                            Ergebnisse.Mai += DLL_Bauteil_Fenster(i).QS_mth.Mai * Bilanzanteil
                            Ergebnisse.Juni += DLL_Bauteil_Fenster(i).QS_mth.Juni * Bilanzanteil
                            Ergebnisse.Juli += DLL_Bauteil_Fenster(i).QS_mth.Juli * Bilanzanteil
                            Ergebnisse.August += DLL_Bauteil_Fenster(i).QS_mth.August * Bilanzanteil
                            Ergebnisse.September += DLL_Bauteil_Fenster(i).QS_mth.September * Bilanzanteil
                            Ergebnisse.Oktober += DLL_Bauteil_Fenster(i).QS_mth.Oktober * Bilanzanteil
                            Ergebnisse.November += DLL_Bauteil_Fenster(i).QS_mth.November * Bilanzanteil
                            Ergebnisse.Dezember += DLL_Bauteil_Fenster(i).QS_mth.Dezember * Bilanzanteil
                            ' Jahr is summed from each window's own QS_mth.Jahr rather than
                            ' recomputed from the twelve monthly sums, so it agrees with them only
                            ' if the per-window inputs do.
                            Ergebnisse.Jahr += DLL_Bauteil_Fenster(i).QS_mth.Jahr * Bilanzanteil

                        'Nicht-Büro
                        Case 5
                            Ergebnisse.Januar += 0
                            Ergebnisse.Februar += 0
                            Ergebnisse.Maerz += 0
                            Ergebnisse.April += 0
                            Ergebnisse.Mai += 0
                            Ergebnisse.Juni += 0
                            Ergebnisse.Juli += 0
                            Ergebnisse.August += 0
                            Ergebnisse.September += 0
                            Ergebnisse.Oktober += 0
                            Ergebnisse.November += 0
                            Ergebnisse.Dezember += 0
                            Ergebnisse.Jahr += 0

                    End Select

                End If

            Next i

            'Berechung der Referenzanlage
        Else

            'Bauteiltransmission
            If DLL_Referenzgebaeude = True Then

                'Sommer und Winter
                For i = 0 To Anzahl_Bauteil_Fenster

                    ' Reference branch mirrors the actual one under the same zone and usage
                    ' filters, reading QS_mth_Referenzgebaeude instead of QS_mth.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart

                            'Büro
                            Case 0 To 4

                                Ergebnisse.Januar += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Januar * Bilanzanteil
                                Ergebnisse.Februar += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Februar * Bilanzanteil
                                Ergebnisse.Maerz += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Maerz * Bilanzanteil
                                Ergebnisse.April += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.April * Bilanzanteil
                                Ergebnisse.Mai += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Mai * Bilanzanteil
                                Ergebnisse.Juni += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Juni * Bilanzanteil
                                Ergebnisse.Juli += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Juli * Bilanzanteil
                                Ergebnisse.August += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.August * Bilanzanteil
                                Ergebnisse.September += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.September * Bilanzanteil
                                Ergebnisse.Oktober += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Oktober * Bilanzanteil
                                Ergebnisse.November += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.November * Bilanzanteil
                                Ergebnisse.Dezember += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Dezember * Bilanzanteil
                                Ergebnisse.Jahr += DLL_Bauteil_Fenster(i).QS_mth_Referenzgebaeude.Jahr * Bilanzanteil

                            'Nicht-Büro
                            Case 5
                                Ergebnisse.Januar += 0
                                Ergebnisse.Februar += 0
                                Ergebnisse.Maerz += 0
                                Ergebnisse.April += 0
                                Ergebnisse.Mai += 0
                                Ergebnisse.Juni += 0
                                Ergebnisse.Juli += 0
                                Ergebnisse.August += 0
                                Ergebnisse.September += 0
                                Ergebnisse.Oktober += 0
                                Ergebnisse.November += 0
                                Ergebnisse.Dezember += 0
                                Ergebnisse.Jahr += 0

                        End Select

                    End If

                Next i

            End If

        End If

        ' All twelve months and Jahr can be filled here, unlike in the two Klima functions.
        Berechnung_Source_Q_S_tr = Ergebnisse

    End Function

    Public Function Berechnung_Source_Klima_Q_S_tr(Nutzung As VarNutzung) As VarErgebnisse

        'Deklaration der Variablen
        Dim i As Single
        ' Only Juli and September of this accumulator are ever added to.
        Dim Ergebnisse As VarErgebnisse

        'Nullung
        Ergebnisse = Nullnummer(0)

        'Berechnung erfolgt über das Gesamtgebäude
        For i = 0 To Anzahl_Bauteil_Fenster

            ' DLL_Referenzgebaeude does not change inside the loop, so every window takes the same
            ' branch.
            Select Case DLL_Referenzgebaeude

                'Berechnung der Bestandsanlage
                Case False

                    ' Only windows in zone position 1 with Nutzungsart 0 to 4 add to the sums;
                    ' Nutzungsart 5 and any value outside 0 to 5 add nothing.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart

                            'Büro
                            Case 0 To 4

                                ' Cooling-case values from QS_mth_Klima are summed as they are,
                                ' with no Bilanzanteil factor, because this function takes no such
                                ' parameter.
                                Ergebnisse.Juli += DLL_Bauteil_Fenster(i).QS_mth_Klima.Juli
                                Ergebnisse.September += DLL_Bauteil_Fenster(i).QS_mth_Klima.September

                            'Nicht-Büro
                            Case 5
                                Ergebnisse.Juli += 0
                                Ergebnisse.September += 0

                        End Select

                    End If

                'Berechung der Referenzanlage
                Case True

                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart

                            'Büro
                            Case 0 To 4

                                ' The reference building reads QS_mth_Klima_Referenzgebaeude under
                                ' the same zone and usage filters.
                                Ergebnisse.Juli += DLL_Bauteil_Fenster(i).QS_mth_Klima_Referenzgebaeude.Juli
                                Ergebnisse.September += DLL_Bauteil_Fenster(i).QS_mth_Klima_Referenzgebaeude.September

                            'Nicht-Büro
                            Case 5
                                Ergebnisse.Juli += 0
                                Ergebnisse.September += 0

                        End Select

                    End If

            End Select

        Next i

        ' Months other than Juli and September, and Jahr, stay as Nullnummer(0) set them.
        Berechnung_Source_Klima_Q_S_tr = Ergebnisse

    End Function

    'Berechung des interne Lastenwärmestroms (Q_S_ti)
    Public Function Berechnung_Source_Q_S_ti(Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse

    End Function
    '------------------------------------------------------------------------------------------------------------------
    'Berechung des internen solaren Wärmestrom (Q_S_ti) im Jahresverlauf aus opaken Bauteilen
    Public Function Berechnung_Source_Klima_Q_S_ti(Nutzung As VarNutzung) As VarErgebnisse

    End Function

End Class
