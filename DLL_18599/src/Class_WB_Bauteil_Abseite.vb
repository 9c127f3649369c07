' Calculates the heat-loss values of one building component and writes them back into the
' component structure in DLL_Bauteil. The caller first sets DLL_Bauteil, the per-area surcharge
' DLL_UWB and the regulation code, then calls Berechnung. Berechnung zeroes the result fields and
' stops there unless the component is active and named. Otherwise it sets surface resistances, the
' temperature factor, zone and XML labels, and actual and reference loss products, and rates the
' component against a target U-value and a minimum thermal resistance.
Imports System.Math

Public Class Class_WB_Bauteil_Abseite

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    Public DLL_UWB As Single
    Public DLL_Energieeinsparverordnung As Integer

    Sub New()

    End Sub

    Sub Clear()

    End Sub

#Region "Berechnung der Bauteileigenschaften"

    ''' <summary>
    ''' Reads and writes only DLL_Bauteil, DLL_UWB and DLL_Energieeinsparverordnung, so these must
    ''' be set before each call.
    ''' </summary>
    Sub Berechnung()

        Select Case DLL_Energieeinsparverordnung
            Case DLL_Structure.Class_Structure.Energieeinsparverordnung.EnEV2016, DLL_Structure.Class_Structure.Energieeinsparverordnung.GEG2020
            Case DLL_Structure.Class_Structure.Energieeinsparverordnung.EnEV2014, DLL_Structure.Class_Structure.Energieeinsparverordnung.EnEV2009, DLL_Structure.Class_Structure.Energieeinsparverordnung.EnEV2007
            Case DLL_Structure.Class_Structure.Energieeinsparverordnung.DIN_V_4108_6
        End Select

        With DLL_Bauteil

            'Löschen gewisser Eingabedaten
            .UA = 0
            ' Zeroing first means a component skipped by the Aktiv/Bezeichnung test below shows
            ' zero results. Zone labels, XML markers and assessment strings are not in this list
            ' and keep their earlier values when the component is skipped.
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
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0
            .UWB = 0
            .UWB_Referenz = 0
            .Zone_Temp_Kuehlung = 0

            If .Aktiv = True And .Bezeichnung <> "" Then

                '--------------------------------------------------------------------------------

                'Wandaufbau
                '^^^^^^^^^^

                Select Case .Nutzungsart
                    Case DLL_Structure.Class_Structure.Nutzungsart_Bauteil.Bauteil_180
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Abseite_Nutzung_1
                        ' Lage 3 later gives the zone label suffix "U" and the medium "Raumluft".
                        ' Other usage kinds keep whatever Zone_Bauteillage already holds.
                        .Zone_Bauteillage = 3
                End Select

                If .Bauteilaufbauten = 0 Then
                    ' When no layered build-up is linked (Bauteilaufbauten = 0), fixed resistances
                    ' of 0.13 inside and 0.08 outside are used. Otherwise the build-up's values
                    ' are used.
                    .RSI = 0.13
                    .RSE = 0.08
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                If .Bauteilaufbauten = 0 Then
                Else
                    ' The U-value is replaced only when a build-up is linked. Otherwise the
                    ' entered UWert stays.
                    .UWert = .UWert_Bauteilaufbauten
                End If

                Select Case .Nutzungsart
                    Case DLL_Structure.Class_Structure.Nutzungsart_Bauteil.Bauteil_180
                        ' Only Bauteil_180 gets a factor. Any other kind keeps FX = 0 from the
                        ' reset, which makes every FX product below zero.
                        .FX = 0.8 'Annahme in Anlehnung an DIN V 4108-6 12.03 - Tabelle C.3.2
                End Select


                'Zuordnung der Zone zum Bauteil
                '==============================
                Select Case .Zone_Bauteillage
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                'Definition der geotetischen Richtung
                '====================================
                .Himmelsrichtung_XML = "HOR"


                'Zuordnung des Mediums zum Bauteil
                '=================================
                Select Case .Zone_Bauteillage
                    Case 1 '-> zu Außenluft
                        .Medium_XML = "Aussenluft"
                    Case 2, 3 '-> zu Raumluft
                        .Medium_XML = "Raumluft"
                End Select

                'Zuordnung der Dachausstattung (Lichtkuppel) zum Bauteil
                '=====================================
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"


                'DIN V 18599-2 Berechnung, Tabelle: B.10
                '------------
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                ' All products use the net area Flaeche − Abzugsflaeche. Example: 50 − 10 = 40 m²,
                ' U = 0.3 and DLL_UWB = 0.05 give UA = 12, UA_UWB = 14 and UWB = 2.
                .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' Both variants reduce the whole product by FX. With the example, FXUA = 9.6 and
                ' FXUA_UWB = 14 × 0.8 = 11.2.
                .FXUA = .UA * .FX
                .FXUA_UWB = ((.Flaeche - .Abzugsflaeche) * .UWert + (.Flaeche - .Abzugsflaeche) * DLL_UWB) * .FX

                ' This variant applies FX only to the U-value part and adds the surcharge
                ' unreduced: 9.6 + 2 = 11.6.
                .FXUA_UWB_EnEV = ((.Flaeche - .Abzugsflaeche) * .UWert * .FX) + ((.Flaeche - .Abzugsflaeche) * DLL_UWB)

                'Referenzwerte
                '--------------

                .UWert_Referenz = 0.2 'DIN V 4108

                ' The reference uses fixed values of U 0.2 and surcharge 0.05 in place of the
                ' actual ones. For 40 m² this gives UA_Referenz 8, UA_UWB_Referenz 10,
                ' FXUA_Referenz 6.4, FXUA_UWB_Referenz 8 and the EnEV form 6.4 + 2 = 8.4.
                Dim UWB_Referenz As Single = 0.05

                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz
                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB_Referenz
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz) * .FX

                .FXUA_UWB_Referenz_EnEV = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX) + ((.Flaeche - .Abzugsflaeche) * UWB_Referenz)

                ' Only procedure codes 0, 41 and 42 are handled. Any other code leaves the three
                ' strings as they were. Under 41/42, U = 0.3 exceeds 0.24 and is rated "nicht
                ' erfüllt".
                Select Case .Bauteilverfahren
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 41, 42
                        Dim UWertSoll As Single = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWertSoll, 2).ToString
                        If .UWert <= UWertSoll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select


                'Bauteil Mindestwärmeschutz
                '--------------------------
                If .UWert > 0 Then
                    Dim Rges As Single = ((1 / .UWert) - .RSI - .RSE)

                    Select Case .Nutzungsart
                        Case DLL_Structure.Class_Structure.Nutzungsart_Bauteil.Bauteil_180
                            Dim RWertSoll As Single = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(Rges, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(RWertSoll, 2).ToString
                            If Rges >= RWertSoll Then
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

                'Bauteilparameter Zone
                '=====================
                Select Case .Nutzungsart
                    Case DLL_Structure.Class_Structure.Nutzungsart_Bauteil.Bauteil_180
                        ' The cooling temperature is set only for Bauteil_180. Other kinds keep 0
                        ' from the reset.
                        .Zone_Temp_Kuehlung = 35
                End Select

            End If
        End With

    End Sub

#End Region


End Class
