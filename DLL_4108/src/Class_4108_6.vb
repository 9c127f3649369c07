' Holds the building record and per-category arrays of envelope components, and sums them into
' transmission results on that record. Callers set the DLL_Anzahl_* counts, call Clear to size the
' arrays, fill the elements, and then call Berechnung. Berechnung picks the normal or the
' reference-building pair of calculations from DLL_Referenzgebaeude. Berechnung_Allgemein reads
' every array element from index 0 up to its count and writes all areas, ratios and HT values into
' DLL_Wohnbau and its Ergebnisse_Projekt, which act as shared state for the later step.
#Region "Imports"
Imports System
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.ApplicationServices

#End Region

Partial Public Class Class_4108_6
#Region "Deklarationen 4108-6"

    ''' <summary>
    ''' Supplies Faktor_Volumenumrechnung_4108, which converts gross volume to usable area in
    ''' Berechnung_Allgemein.
    ''' </summary>
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Target of every total, ratio and result written by Berechnung_Allgemein, and the source of
    ''' volume, storey height and thermal bridge settings.
    ''' </summary>
    Public DLL_Wohnbau As VarWohnbau

    ''' <summary>
    ''' Each array is sized by Clear to its matching count plus one, because the loops run from 0 to
    ''' the count inclusive.
    ''' </summary>
    Public DLL_Bauteil_Wand() As VarBT
    Public DLL_Bauteil_Sohle() As VarBT
    Public DLL_Bauteil_Decke() As VarBT
    Public DLL_Bauteil_Dach() As VarBT
    Public DLL_Bauteil_Abseite() As VarBT
    Public DLL_Bauteil_Keller() As VarBT
    Public DLL_Bauteil_Fenster() As VarBTFenster
    Public DLL_Bauteil_Dachfenster() As VarBTFenster
    Public DLL_Bauteil_Wintergarten() As VarBTWintergarten
    Public DLL_Bauteil_TWD() As VarBTTWD

    ''' <summary>
    ''' Each count is the highest index, not the number of elements. Clear converts it with CInt,
    ''' which rounds halves to even: 2.5 gives 2 and 3.5 gives 4. The Single loop counter then stops
    ''' at or below the count.
    ''' </summary>
    Public DLL_Anzahl_Wand As Single
    Public DLL_Anzahl_Sohle As Single
    Public DLL_Anzahl_Decke As Single
    Public DLL_Anzahl_Dach As Single
    Public DLL_Anzahl_Keller As Single
    Public DLL_Anzahl_Abseite As Single
    Public DLL_Anzahl_Fenster As Single
    Public DLL_Anzahl_Dachfenster As Single
    Public DLL_Anzahl_Wintergarten As Single
    Public DLL_Anzahl_TWD As Single

    ''' <summary>
    ''' When True, Berechnung runs the reference-building pair of calculations instead of the normal
    ''' pair.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Referenz_Anbau As Boolean = False

    ''' <summary>
    ''' Reallocates every array without Preserve, so existing elements are dropped. Call it after
    ''' the counts are set and before the elements are filled, or the loops in Berechnung_Allgemein
    ''' can index past the array ends.
    ''' </summary>
    Public Sub Clear()
        ReDim DLL_Bauteil_Wand(CInt(DLL_Anzahl_Wand))
        ReDim DLL_Bauteil_Sohle(CInt(DLL_Anzahl_Sohle))
        ReDim DLL_Bauteil_Decke(CInt(DLL_Anzahl_Decke))
        ReDim DLL_Bauteil_Dach(CInt(DLL_Anzahl_Dach))
        ReDim DLL_Bauteil_Abseite(CInt(DLL_Anzahl_Abseite))
        ReDim DLL_Bauteil_Keller(CInt(DLL_Anzahl_Keller))
        ReDim DLL_Bauteil_Fenster(CInt(DLL_Anzahl_Fenster))
        ReDim DLL_Bauteil_Dachfenster(CInt(DLL_Anzahl_Dachfenster))
        ReDim DLL_Bauteil_Wintergarten(CInt(DLL_Anzahl_Wintergarten))
        ReDim DLL_Bauteil_TWD(CInt(DLL_Anzahl_TWD))
    End Sub

    ''' <summary>
    ''' The general step comes first because it sets the totals on DLL_Wohnbau that the step after
    ''' it can read.
    ''' </summary>
    Public Sub Berechnung()
        If DLL_Referenzgebaeude = False Then
            Call Berechnung_Allgemein()
            Call Berechnung_MBV()
        Else
            Call Berechnung_Allgemein_Referenzgebaeude()
            Call Berechnung_MBV_Referenzgebaeude()
        End If
    End Sub

    ''' <summary>
    ''' Sums every component category into envelope area, window and wall areas and the FXUA totals,
    ''' then derives the window ratio, A/Ve, the thermal bridge surcharge and HT.
    ''' </summary>
    Public Sub Berechnung_Allgemein()

        Dim i As Single
        With DLL_Wohnbau
            ' Default usable area is volume times the constant factor. For storey heights outside
            ' 2.5 to 3, the code uses (1/h - 0.04) * V instead. With h = 3.2 and V = 1000, this
            ' gives (0.3125 - 0.04) * 1000 = 272.5.
            .ANutz = .Bruttovolumen * Konstante.Faktor_Volumenumrechnung_4108
            If .Geschosshoehe < 2.5 Or .Geschosshoehe > 3 Then
                .ANutz = (1 / .Geschosshoehe - 0.04) * .Bruttovolumen
            End If
            ' All accumulators are zeroed first, so a repeated call does not add onto the totals
            ' of the previous run.
            .Umfassungsflaeche = 0
            .Fensterflaeche = 0
            .Fensterflaeche_ohne_Tuer = 0
            .Tuerflaeche = 0
            .Aussenwandflaeche = 0
            .Ergebnisse_Projekt.Gesamt_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Wand_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Sohle_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Decke_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Dach_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Keller_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Abseite_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Fenster_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_Dachfenster_FXUA = 0
            .Ergebnisse_Projekt.Gesamt_TWD_FXUA = 0

            .Gesamt_Wand_Flaeche = 0
            .Gesamt_Sohle_Flaeche = 0
            .Gesamt_Decke_Flaeche = 0
            .Gesamt_Dach_Flaeche = 0
            .Gesamt_Keller_Flaeche = 0
            .Gesamt_Abseite_Flaeche = 0
            .Gesamt_Fenster_Flaeche = 0
            .Gesamt_Dachfenster_Flaeche = 0
            .Gesamt_TWD_Flaeche = 0

            ' additive Überlagerung der HT Werte
            For i = 0 To DLL_Anzahl_Wand
                ' A component with FXUA equal to 0 is skipped completely, so its area counts
                ' toward no total. A counted component adds its net area: for example, 50 minus 12
                ' deductions adds 38 to the envelope area and to the wall total.
                If DLL_Bauteil_Wand(i).FXUA <> 0 Then
                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Wand(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_Wand_FXUA += DLL_Bauteil_Wand(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Wand(i).Flaeche - DLL_Bauteil_Wand(i).Abzugsflaeche)
                    .Gesamt_Wand_Flaeche += (DLL_Bauteil_Wand(i).Flaeche - DLL_Bauteil_Wand(i).Abzugsflaeche)
                    ' Components flagged for the window ratio add their net area to
                    ' Aussenwandflaeche, which later forms part of the ratio's denominator.
                    If DLL_Bauteil_Wand(i).Berechnung_Fensterflaechenanteil = True Then
                        .Aussenwandflaeche += (DLL_Bauteil_Wand(i).Flaeche - DLL_Bauteil_Wand(i).Abzugsflaeche)
                    End If
                End If
            Next
            For i = 0 To DLL_Anzahl_Sohle
                If DLL_Bauteil_Sohle(i).FXUA <> 0 Then
                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Sohle(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_Sohle_FXUA += DLL_Bauteil_Sohle(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Sohle(i).Flaeche - DLL_Bauteil_Sohle(i).Abzugsflaeche)
                    .Gesamt_Sohle_Flaeche += (DLL_Bauteil_Sohle(i).Flaeche - DLL_Bauteil_Sohle(i).Abzugsflaeche)
                    If DLL_Bauteil_Sohle(i).Berechnung_Fensterflaechenanteil = True Then
                        .Aussenwandflaeche += (DLL_Bauteil_Sohle(i).Flaeche - DLL_Bauteil_Sohle(i).Abzugsflaeche)
                    End If
                End If
            Next
            For i = 0 To DLL_Anzahl_Decke
                If DLL_Bauteil_Decke(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Decke(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_Decke_FXUA += DLL_Bauteil_Decke(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Decke(i).Flaeche - DLL_Bauteil_Decke(i).Abzugsflaeche)
                    .Gesamt_Decke_Flaeche += (DLL_Bauteil_Decke(i).Flaeche - DLL_Bauteil_Decke(i).Abzugsflaeche)
                    If DLL_Bauteil_Decke(i).Berechnung_Fensterflaechenanteil = True Then
                        .Aussenwandflaeche += (DLL_Bauteil_Decke(i).Flaeche - DLL_Bauteil_Decke(i).Abzugsflaeche)
                    End If
                End If
            Next
            For i = 0 To DLL_Anzahl_Dach
                If DLL_Bauteil_Dach(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Dach(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_Dach_FXUA += DLL_Bauteil_Dach(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Dach(i).Flaeche - DLL_Bauteil_Dach(i).Abzugsflaeche)
                    .Gesamt_Dach_Flaeche += (DLL_Bauteil_Dach(i).Flaeche - DLL_Bauteil_Dach(i).Abzugsflaeche)
                    If DLL_Bauteil_Dach(i).Berechnung_Fensterflaechenanteil = True Then
                        .Aussenwandflaeche += (DLL_Bauteil_Dach(i).Flaeche - DLL_Bauteil_Dach(i).Abzugsflaeche)
                    End If
                End If

            Next
            For i = 0 To DLL_Anzahl_Abseite
                If DLL_Bauteil_Abseite(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Abseite(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_Abseite_FXUA += DLL_Bauteil_Abseite(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Abseite(i).Flaeche - DLL_Bauteil_Abseite(i).Abzugsflaeche)
                    .Gesamt_Abseite_Flaeche += (DLL_Bauteil_Abseite(i).Flaeche - DLL_Bauteil_Abseite(i).Abzugsflaeche)
                    If DLL_Bauteil_Abseite(i).Berechnung_Fensterflaechenanteil = True Then
                        .Aussenwandflaeche += (DLL_Bauteil_Abseite(i).Flaeche - DLL_Bauteil_Abseite(i).Abzugsflaeche)
                    End If
                End If


            Next
            For i = 0 To DLL_Anzahl_Keller
                If DLL_Bauteil_Keller(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Keller(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_Keller_FXUA += DLL_Bauteil_Keller(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Keller(i).Flaeche - DLL_Bauteil_Keller(i).Abzugsflaeche)

                    .Gesamt_Keller_Flaeche += (DLL_Bauteil_Keller(i).Flaeche - DLL_Bauteil_Keller(i).Abzugsflaeche)
                    If DLL_Bauteil_Keller(i).Berechnung_Fensterflaechenanteil = True Then
                        ' Basement components with Nutzungsart 0 to 2 count as wall area and 3 or
                        ' 4 as window area. Any other value is counted in the envelope but in
                        ' neither ratio term.
                        Select Case DLL_Bauteil_Keller(i).Nutzungsart
                            Case Is = 0, 1, 2
                                .Aussenwandflaeche += (DLL_Bauteil_Keller(i).Flaeche - DLL_Bauteil_Keller(i).Abzugsflaeche)
                            Case Is = 3, 4
                                .Fensterflaeche += (DLL_Bauteil_Keller(i).Flaeche - DLL_Bauteil_Keller(i).Abzugsflaeche)
                        End Select
                    End If
                End If


            Next

            ' These components use their gross Flaeche with no deduction, unlike the opaque
            ' categories above.
            For i = 0 To DLL_Anzahl_TWD
                If DLL_Bauteil_TWD(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_TWD(i).FXUA
                    .Ergebnisse_Projekt.Gesamt_TWD_FXUA += DLL_Bauteil_TWD(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_TWD(i).Flaeche)
                    .Gesamt_TWD_Flaeche += (DLL_Bauteil_TWD(i).Flaeche)
                    If DLL_Bauteil_TWD(i).Berechnung_Fensterflaechenanteil = True Then
                        .Aussenwandflaeche += (DLL_Bauteil_TWD(i).Flaeche)
                    End If
                End If
            Next

            ' Windows always add their gross area to the envelope and the window total; only the
            ' flag decides whether they enter the ratio.
            For i = 0 To DLL_Anzahl_Fenster
                If DLL_Bauteil_Fenster(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Fenster(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Fenster(i).Flaeche)

                    .Ergebnisse_Projekt.Gesamt_Fenster_FXUA += DLL_Bauteil_Fenster(i).FXUA
                    .Gesamt_Fenster_Flaeche += (DLL_Bauteil_Fenster(i).Flaeche)
                    ' Fensterflaeche takes every flagged window, doors included. Nutzungsart 0 to
                    ' 4 also goes to Fensterflaeche_ohne_Tuer, 5 goes to Tuerflaeche, and other
                    ' values go to neither split.
                    If DLL_Bauteil_Fenster(i).Berechnung_Fensterflaechenanteil = True Then
                        .Fensterflaeche += (DLL_Bauteil_Fenster(i).Flaeche)
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                            Case Is = 0, 1, 2, 3, 4
                                .Fensterflaeche_ohne_Tuer += (DLL_Bauteil_Fenster(i).Flaeche)
                            Case Is = 5
                                .Tuerflaeche += (DLL_Bauteil_Fenster(i).Flaeche)
                        End Select
                    End If
                End If
            Next
            ' Roof windows enter the ratio only for Nutzungsart 0 to 3, and then add to both
            ' Fensterflaeche and Fensterflaeche_ohne_Tuer.
            For i = 0 To DLL_Anzahl_Dachfenster
                If DLL_Bauteil_Dachfenster(i).FXUA <> 0 Then

                    .Ergebnisse_Projekt.Gesamt_FXUA += DLL_Bauteil_Dachfenster(i).FXUA
                    .Umfassungsflaeche += (DLL_Bauteil_Dachfenster(i).Flaeche)
                    .Ergebnisse_Projekt.Gesamt_Dachfenster_FXUA += DLL_Bauteil_Dachfenster(i).FXUA
                    .Gesamt_Dachfenster_Flaeche += (DLL_Bauteil_Dachfenster(i).Flaeche)
                    If DLL_Bauteil_Dachfenster(i).Berechnung_Fensterflaechenanteil = True Then
                        Select Case DLL_Bauteil_Dachfenster(i).Nutzungsart
                            Case Is = 0, 1, 2, 3
                                .Fensterflaeche += (DLL_Bauteil_Dachfenster(i).Flaeche)
                                .Fensterflaeche_ohne_Tuer += (DLL_Bauteil_Dachfenster(i).Flaeche)
                        End Select
                    End If

                End If
            Next
            ' The ratio is window area over window plus wall area: 30 and 120 give 30 / 150 = 0.2.
            ' The guard avoids 0 / 0 when there is no window area.
            .Fensterflaechenanteil = 0
            If .Fensterflaeche > 0 Then
                .Fensterflaechenanteil = .Fensterflaeche / (.Fensterflaeche + .Aussenwandflaeche)
            Else
                .Fensterflaechenanteil = 0
            End If
            ' Envelope area over volume: 400 and 1000 give A_VE = 0.4 and VE_A = 2.5. With zero
            ' volume, both fields keep whatever values they already had.
            If .Bruttovolumen > 0 Then
                .Ergebnisse_Projekt.A_VE = .Umfassungsflaeche / .Bruttovolumen
                If .Ergebnisse_Projekt.A_VE > 0 Then
                    .Ergebnisse_Projekt.VE_A = 1 / .Ergebnisse_Projekt.A_VE
                End If
            End If

            ' The factor selects the surcharge per unit of envelope area: 0 gives 0, 1 gives 0.05,
            ' 2 gives 0.10, 3 gives 0.15 and 5 gives 0.03. Case 4 uses Waermebrueckenfaktor_Wert,
            ' but only when the area is positive. Other values, and case 4 with no area, leave
            ' UWB_A and UWB_Wert unchanged. Case 2 with an area of 400 gives UWB_A = 40.
            Select Case .Waermebrueckenfaktor
                Case Is = 0
                    .Ergebnisse_Projekt.UWB_A = 0.0 * .Umfassungsflaeche
                    .Ergebnisse_Projekt.UWB_Wert = 0
                Case Is = 1
                    .Ergebnisse_Projekt.UWB_A = 0.05 * .Umfassungsflaeche
                    .Ergebnisse_Projekt.UWB_Wert = 0.05
                Case Is = 2
                    .Ergebnisse_Projekt.UWB_A = 0.1 * .Umfassungsflaeche
                    .Ergebnisse_Projekt.UWB_Wert = 0.1
                Case Is = 3
                    .Ergebnisse_Projekt.UWB_A = 0.15 * .Umfassungsflaeche
                    .Ergebnisse_Projekt.UWB_Wert = 0.15

                Case Is = 4
                    If .Umfassungsflaeche > 0 Then
                        .Ergebnisse_Projekt.UWB_A = .Umfassungsflaeche * .Waermebrueckenfaktor_Wert
                        .Ergebnisse_Projekt.UWB_Wert = .Waermebrueckenfaktor_Wert
                    End If
                Case Is = 5
                    .Ergebnisse_Projekt.UWB_A = 0.03 * .Umfassungsflaeche
                    .Ergebnisse_Projekt.UWB_Wert = 0.03
            End Select

            ' HT is the thermal bridge surcharge plus the summed FXUA: 40 + 200 gives 240.
            .Ergebnisse_Projekt.HT = .Ergebnisse_Projekt.UWB_A + .Ergebnisse_Projekt.Gesamt_FXUA

            ' Specific HT per unit of envelope area: 240 / 400 = 0.6. It stays 0 when no component
            ' added area.
            .Ergebnisse_Projekt.HT_vorh = 0
            If .Umfassungsflaeche > 0 Then
                .Ergebnisse_Projekt.HT_vorh = .Ergebnisse_Projekt.HT / .Umfassungsflaeche
            End If

        End With
    End Sub




#End Region

End Class
