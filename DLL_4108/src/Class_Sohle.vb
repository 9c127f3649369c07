' Computes heat-loss figures and requirement checks for a floor slab record held in DLL_Bauteil,
' and writes every result back into that same structure. Berechnung first clears the output
' fields. Then, only for an active record with a non-empty Bezeichnung, it fills defaults for the
' slab dimensions and derives labels, RSI, RSE and UWert. Next it picks FX from a table keyed by
' Nutzungsart, the area-to-half-perimeter ratio and the layer resistance. Finally it computes the
' actual and reference losses and two pass/fail ratings. The caller sets DLL_Bauteil, DLL_UWB and
' DLL_Berechnungsverfahren before calling Berechnung and reads the results from DLL_Bauteil
' afterwards.
Option Strict Off
Option Explicit On

Public Class Class_Sohle
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    ''' <summary>
    ''' Surcharge per square metre of net area (Flaeche minus Abzugsflaeche), added onto FXUA to
    ''' give FXUA_UWB and FXUA_UWB_EnEV.
    ''' </summary>
    Public DLL_UWB As Single
    ''' <summary>
    ''' Chooses how FX is found: 0 uses the table below, 1 or 2 give a flat 0.6, and any other value
    ''' leaves FX at 0.
    ''' </summary>
    Public DLL_Berechnungsverfahren As Single
    Public Sub Clear()

    End Sub
    Public Sub Berechnung()

        ' The reset means a record that fails the Aktiv/Bezeichnung test ends with zero losses and
        ' empty labels. Fields not cleared here, such as Zone_Bauteillage_Lang, UWert_Referenz and
        ' the rating strings, keep whatever an earlier run wrote.
        With DLL_Bauteil
            .UA = 0
            .FXUA = 0
            .FX = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .RSI = 0
            .RSE = 0

            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0

            If (.Aktiv = True) And Not (.Bezeichnung = "") Then
                ' A product of zero means either slab dimension is missing. Both then fall back to
                ' the net area and the full Umfang, so a value entered for only one of them is
                ' overwritten too.
                If (.Bodenplattenmass_Flaeche * .Bodenplattenmass_Umfang = 0) Then
                    .Bodenplattenmass_Flaeche = .Flaeche - .Abzugsflaeche
                    .Bodenplattenmass_Umfang = .Umfang
                End If
                ' Values outside 0 to 6 leave Nutzungsart_Lang empty. Only case 6 adds the
                ' winter-garden suffix, because Bezeichnungszusatz was cleared above.
                Select Case .Nutzungsart
                    Case 0
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_1
                    Case 1
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2
                    Case 2
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_3
                    Case 3
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_4
                    Case 4
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_5
                    Case 5
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_6
                    Case 6
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_7
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                End Select

                ' Without a linked layer build-up, RSI defaults to 0.17 and UWert is taken as
                ' entered; otherwise RSI, RSE and UWert all come from the build-up. All three must
                ' be set before the FX step, which uses them.
                If (.Bauteilaufbauten = 0) Then
                    .RSI = 0.17
                    'RSE ist immer=0
                    .RSE = 0
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                If (.Bauteilaufbauten = 0) Then
                    'Uwert ist eine Eingabe
                Else
                    .UWert = .UWert_Bauteilaufbauten
                End If

                'Fx-Faktor
                Dim Flaechenverhaeltnis As Single
                Dim Schichtwiderstand As Single
                Select Case DLL_Berechnungsverfahren
                    Case 0
                        'EnEV mit EnEV-Formel / Standardformel - Fx-Faktorverfahren
                        If (.Bodenplattenmass_Umfang > 0) And (.UWert > 0) And (.Bodenplattenmass_Flaeche > 0) Then
                            ' Ratio of slab area to half its perimeter: area 100 and perimeter 40
                            ' give 100 / 20 = 5, which falls in the 5 To 10 band.
                            ' Schichtwiderstand is 1/UWert minus RSI and RSE, so UWert 0.5 with
                            ' RSI 0.17 and RSE 0 gives 1.83, which is above 1. With Nutzungsart 0,
                            ' that yields FX 0.5.
                            Flaechenverhaeltnis = .Bodenplattenmass_Flaeche / (0.5 * .Bodenplattenmass_Umfang)
                            Schichtwiderstand = (1 / .UWert) - .RSI - .RSE
                            .FX = 0
                            ' Nutzungsart 1, 2 and 4 ignore Schichtwiderstand, 6 gives FX 0, and a
                            ' value outside 0 to 6 leaves FX at 0.
                            Select Case .Nutzungsart
                                Case 0
                                    Select Case Flaechenverhaeltnis
                                        Case Is < 5
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.45
                                                Case Is > 1
                                                    .FX = 0.6
                                            End Select
                                        Case 5 To 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.4
                                                Case Is > 1
                                                    .FX = 0.5
                                            End Select
                                        Case Is > 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.25
                                                Case Is > 1
                                                    .FX = 0.35
                                            End Select
                                    End Select
                                Case 1
                                    Select Case Flaechenverhaeltnis
                                        Case Is < 5
                                            .FX = 0.3
                                        Case 5 To 10
                                            .FX = 0.25
                                        Case Is > 10
                                            .FX = 0.2
                                    End Select
                                Case 2
                                    Select Case Flaechenverhaeltnis
                                        Case Is < 5
                                            .FX = 0.25
                                        Case 5 To 10
                                            .FX = 0.2
                                        Case Is > 10
                                            .FX = 0.15
                                    End Select
                                Case 3
                                    Select Case Flaechenverhaeltnis
                                        Case Is < 5
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.3
                                                Case Is > 1
                                                    .FX = 0.45
                                            End Select
                                        Case 5 To 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.25
                                                Case Is > 1
                                                    .FX = 0.4
                                            End Select
                                        Case Is > 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.2
                                                Case Is > 1
                                                    .FX = 0.35
                                            End Select
                                    End Select
                                Case 4
                                    .FX = 0.9
                                Case 5
                                    Select Case Flaechenverhaeltnis
                                        Case Is < 5
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.2
                                                Case Is > 1
                                                    .FX = 0.55
                                            End Select
                                        Case 5 To 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.15
                                                Case Is > 1
                                                    .FX = 0.5
                                            End Select
                                        Case Is > 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.1
                                                Case Is > 1
                                                    .FX = 0.35
                                            End Select
                                    End Select
                                Case 6
                                    .FX = 0
                            End Select
                        End If
                    Case 1, 2
                        .FX = 0.6
                End Select

                'Zone Bauteillage
                Select Case .Zone_Bauteillage
                    ' Codes other than 1, 2 and 3 leave Zone_Bauteillage_Lang unchanged.
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                'XML-Werte
                .Himmelsrichtung_XML = "HOR"
                ' These export strings, like the direction above, are the same constants for every
                ' slab record.
                .Medium_XML = "Aussenluft"
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                ' Net area is Flaeche minus Abzugsflaeche: 120 minus 20 gives 100. With UWert 0.3,
                ' FX 0.5 and DLL_UWB 0.05 this gives UA 30, FXUA 15 and FXUA_UWB 15 + 5 = 20, and
                ' FXUA_UWB_EnEV repeats the same sum in one expression. Nutzungsart 6 zeroes all
                ' loss values instead. Other codes leave UA, FXUA and FXUA_UWB at the zero set
                ' above.
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3, 4, 5
                        'Ergebnisse Übertragung
                        .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                        .FXUA = .UA * .FX
                        .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                        .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                        'Referenzausführung
                        .UWert_Referenz = 0.35
                        ' The reference case replaces UWert with a fixed 0.35 and DLL_UWB with a
                        ' fixed 0.05, but reuses this record's FX. With net area 100 and FX 0.5,
                        ' FXUA_UWB_Referenz is 100 × 0.35 × 0.5 + 5 = 22.5.
                        .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                        .FXUA_Referenz = .UA_Referenz * .FX
                        .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * 0.05
                        .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * 0.05
                    Case 6
                        'kein beheizter Raum
                        .UA = 0
                        .FXUA = 0
                        .FXUA_UWB = 0

                        .UA_Referenz = 0
                        .FXUA_Referenz = 0
                        .FXUA_UWB_Referenz = 0

                        .FXUA_UWB_Referenz_EnEV = 0
                End Select

                Dim U_Wert_Berechnungsverfahren_Grenzwert, Waermedurchlasswiderstand, Waermedurchlasswiderstand_Grenzwert As Single
                ' Bauteilverfahren 0 shows only the actual U value. Codes 51, 52 and 54 check
                ' UWert against 0.3 and code 53 against 0.5, so UWert 0.35 is "nicht erfüllt"
                ' under 51 but "erfüllt" under 53. Any other code leaves the three strings
                ' unchanged. FormatNumber gives two decimals in the current culture's format.
                Select Case .Bauteilverfahren
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    Case 51, 52, 54
                        U_Wert_Berechnungsverfahren_Grenzwert = 0.3
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_Berechnungsverfahren_Grenzwert, 2).ToString
                        If .UWert <= U_Wert_Berechnungsverfahren_Grenzwert Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 53
                        U_Wert_Berechnungsverfahren_Grenzwert = 0.5
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_Berechnungsverfahren_Grenzwert, 2).ToString
                        If .UWert <= U_Wert_Berechnungsverfahren_Grenzwert Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                ' The resistance is 1/UWert minus RSI and RSE, compared with 0.9. UWert 0.9 with
                ' RSI 0.17 gives about 0.94 and passes, while UWert 1.0 gives 0.83 and fails. A
                ' UWert of zero or below skips the division and shows dashes, and a Nutzungsart
                ' outside 0 to 6 leaves the strings unchanged.
                If .UWert > 0 Then
                    Waermedurchlasswiderstand = (1 / .UWert) - .RSI - .RSE
                    Select Case .Nutzungsart
                        Case 0, 1, 2, 3, 4, 5
                            'Mindestwärmeschutz
                            Waermedurchlasswiderstand_Grenzwert = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(Waermedurchlasswiderstand, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(Waermedurchlasswiderstand_Grenzwert, 2).ToString

                            If Waermedurchlasswiderstand >= Waermedurchlasswiderstand_Grenzwert Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                        Case 6
                            .Mindestwaermeschutz_RWert_Ist = "-"
                            .Mindestwaermeschutz_RWert_Soll = "-"
                            .Mindestwaermeschutz_Bewertung = "Keine Anforderung"
                    End Select
                Else
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If
            End If

        End With
    End Sub

End Class
