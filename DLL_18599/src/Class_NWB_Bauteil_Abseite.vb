''' <summary>
''' Computes the heat-loss figures and check results for one Abseite component held in DLL_Bauteil
''' and writes every result back into that record. Berechnung reads the public fields, so they must
''' be set before it runs. It first resets the outputs. For an active component it then derives
''' area-weighted transmission values for the actual case and for a reference case chosen by
''' DLL_Gebaeude_Solltemperatur, and fills the component-method and minimum-insulation check texts.
''' </summary>
Public Class Class_NWB_Bauteil_Abseite

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    Public DLL_UWB As Single
    Public DLL_Gebaeude_Solltemperatur As Single
    Public DLL_Anbau As Boolean = False
    Public DLL_Energieeinsparverordnung As Integer

    Public Sub Clear()

    End Sub

    Public Sub Berechnung()

        Dim UWB As Single

        With DLL_Bauteil
            Select Case DLL_Energieeinsparverordnung
                Case 5, 6 'EnEV 2002 Neubau
                Case 8, 10, 12 'EnEV 2009 und EnEV 2014 Neubau
                Case 14 ' EnEV 2016 Neubau
            End Select
            ' Only the outputs listed here are cleared. Zone_Bauteillage_Lang, Medium_XML,
            ' Himmelsrichtung_XML and the check texts are written only inside the active branch,
            ' so an inactive component keeps their earlier values.
            .UA = 0
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .RSI = 0
            .RSE = 0
            .UWert_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .UWB = 0
            .UWB_Referenz = 0
            .Zone_Temp_Kuehlung = 0

            ' Components that are inactive or unnamed stop here, keeping the zeros and empty
            ' strings set above.
            If .Aktiv <> False And .Bezeichnung <> "" Then

                Select Case .Nutzungsart
                    Case 0
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Abseite_Nutzung_1
                End Select

                ' Without a layered construction (0), fixed surface resistances of 0.13 and 0.08
                ' apply; otherwise the construction's values are used. Either pair is subtracted
                ' in the R-value check further down.
                If .Bauteilaufbauten = 0 Then
                    .RSI = 0.13
                    .RSE = 0.08
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                ' A chosen construction overwrites UWert; with 0, the U-value already stored in
                ' the record is kept.
                If .Bauteilaufbauten = 0 Then
                Else
                    .UWert = .UWert_Bauteilaufbauten
                End If

                ' Only use 0 sets FX. Any other use leaves FX at its reset 0, which makes FXUA and
                ' FXUA_Referenz 0.
                Select Case .Nutzungsart
                    Case 0
                        .FX = 0.8
                End Select

                Select Case .Zone_Bauteillage
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                ' Example with Flaeche 50, Abzugsflaeche 10, UWert 0.25, DLL_UWB 0.05 and FX 0.8:
                ' the net area is 40, UA is 10, UWB is 2, UA_UWB is 12, FXUA is 8 and FXUA_UWB is
                ' 10. The bridge term is added without the FX weighting.
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .UA_UWB = .UA + ((.Flaeche - .Abzugsflaeche) * DLL_UWB)
                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB
                .FXUA = .UA * .FX
                .FXUA_UWB = .FXUA + ((.Flaeche - .Abzugsflaeche) * DLL_UWB)

                ' Setpoint class 0 or 2 gives a reference U of 0.2 with bridge allowance 0.05, and
                ' class 1 gives 0.35 with 0.1. Any other value leaves both at 0, so the reference
                ' products are 0 unless DLL_Anbau applies.
                Select Case DLL_Gebaeude_Solltemperatur
                    Case 0, 2 'Normale Gebäude, Büro
                        .UWert_Referenz = 0.2
                        UWB = 0.05
                    Case 1 'Normale Gebäude, Wohnungen (Splitvariante)
                        .UWert_Referenz = 0.35
                        UWB = 0.1
                End Select

                ' For an extension, the reference uses the same bridge allowance as the actual
                ' case, so UWB_Referenz equals UWB.
                If DLL_Anbau = True Then UWB = DLL_UWB

                ' The XML direction is fixed to horizontal here, while Himmelsrichtung_Kurz stays
                ' empty from the reset.
                .Himmelsrichtung_XML = "HOR"
                Select Case .Zone_Bauteillage
                    Case 1
                        .Medium_XML = "Aussenluft"
                    Case 2, 3
                        .Medium_XML = "Raumluft"
                End Select

                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                .UA_UWB_Referenz = .UA_Referenz + ((.Flaeche - .Abzugsflaeche) * UWB)
                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + ((.Flaeche - .Abzugsflaeche) * UWB)

                ' Codes 41 and 42 are checked against 0.24. Code 0 shows only the actual value,
                ' and any other code writes nothing, leaving the earlier texts.
                Select Case .Bauteilverfahren
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 41, 42
                        Dim Bauteilverfahren_UWert_Soll As Single = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Bauteilverfahren_UWert_Soll, 2).ToString
                        ' The rating uses the unrounded U-value while the display is rounded to
                        ' two places, so 0.244 shows as 0.24 yet is rated nicht erfüllt.
                        If .UWert <= Bauteilverfahren_UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case Else

                End Select
                ' The resistance is 1/U minus both surface resistances. For example, U 0.5 with
                ' the defaults gives 2 - 0.13 - 0.08 = 1.79, which meets 0.9. A U-value of 0 or
                ' less gets dashes instead of a division.
                If .UWert > 0 Then
                    Dim Bauteilverfahren_RWert_Vorhanden, Bauteilverfahren_RWert_Vorgabe As Single
                    Bauteilverfahren_RWert_Vorhanden = 1 / .UWert - .RSI - .RSE
                    Select Case .Nutzungsart
                        Case 0
                            Bauteilverfahren_RWert_Vorgabe = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(Bauteilverfahren_RWert_Vorhanden, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(Bauteilverfahren_RWert_Vorgabe, 2).ToString
                            If Bauteilverfahren_RWert_Vorhanden >= Bauteilverfahren_RWert_Vorgabe Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                    End Select
                Else
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If

                ' For use 0, the cooling zone temperature is set to 35; other uses keep the reset
                ' 0.
                Select Case .Nutzungsart
                    Case 0
                        .Zone_Temp_Kuehlung = 35
                End Select

            End If
        End With
    End Sub

End Class
