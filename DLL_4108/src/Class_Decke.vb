Imports DLL_Structure.Class_Structure

''' <summary>
''' Heat-loss, reference, opaque-gain and minimum-insulation results for one ceiling or roof
''' element, written back into DLL_Bauteil.
''' </summary>
Public Class Class_Decke
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Berechnung reads the element's inputs from this field and writes every result back into it,
    ''' so the caller sets it before the call and reads the results from it afterwards.
    ''' </summary>
    Public DLL_Bauteil As VarBT
    ''' <summary>
    ''' Surcharge per square metre of net area, added to FXUA to give FXUA_UWB and FXUA_UWB_EnEV;
    ''' the reference results use a fixed 0.05 per square metre instead of this value.
    ''' </summary>
    Public DLL_UWB As Single

    ''' <summary>
    ''' The constructor assigns nothing, so Konstante, DLL_Bauteil and DLL_UWB keep their defaults
    ''' until the caller sets them.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' The body is empty, so calling Clear changes no field and earlier results remain until the
    ''' next Berechnung.
    ''' </summary>
    Public Sub Clear()


    End Sub
    ''' <summary>
    ''' Fills the computed fields of DLL_Bauteil from its inputs. DLL_UWB must be set first, and
    ''' Konstante too when Opak is 1.
    ''' </summary>
    Public Sub Berechnung()

        With DLL_Bauteil
            ' Only the fields reset here are cleared for an inactive or unnamed element; reference
            ' values and check texts keep their earlier contents.
            .UA = 0                                                     'UA-Wert [W/K]
            .FXUA = 0                                                   'FXUA-Wert [W/K]
            .FX = 0                                                     'FX-Wert [-]
            .FXUA_UWB = 0
            ' Nothing later in this class writes the two direction texts or Bezeichnungszusatz, so
            ' for a ceiling they stay empty even when the element is active.
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .RSI = 0                                                    'RSI-Wert [m²K/W]
            .RSE = 0                                                    'RSE-Wert [m²K/W]
            .FXUA_UWB_EnEV = 0                                          'UWB ohne 3*b-Korrektur für EnEV
            .FXUA_UWB_Referenz_EnEV = 0

            ' Both conditions must hold; otherwise the element keeps the zero and empty results
            ' set above.
            If .Aktiv = True And .Bezeichnung <> "" Then

                'Nutzungsart übertragen-------------------------------------------------------------------------
                Select Case .Nutzungsart
                    ' Use codes 0 to 4 get a label; any other code leaves Nutzungsart_Lang empty
                    ' from the reset, keeps FX at 0 and leaves the reference U-value unchanged
                    ' further down.
                    Case 0
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_1
                    Case 1
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_2
                    Case 2
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_3
                    Case 3
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_4
                    Case 4
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_5
                End Select

                'ohne Bauteil-U-Berechnung----------------------------------------------------------------------
                If .Bauteilaufbauten = 0 Then
                    ' Fixed surface resistances when no build-up is selected, 0.14 in total; they
                    ' feed the minimum-insulation R-value and, through RSE, the opaque gain.
                    .RSI = 0.1                                              '[m²K/W]
                    .RSE = 0.04                                             '[m²K/W]
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    ' With a build-up, both resistances come from it, so changing them shifts the
                    ' R-value check and the opaque gains together.
                    .RSE = .RSE_Bauteilaufbauten
                End If

                'U-Wert wird nicht mehr direkt eingegeben (Fehler 13.0.0)
                If .Bauteilaufbauten = 0 Then

                Else
                    ' Without a build-up, UWert keeps the entered value and is used unchanged in
                    ' every result below.
                    .UWert = .UWert_Bauteilaufbauten
                End If

                'Berechnung von FX------------------------------------------------------------------------------
                Select Case .Nutzungsart
                    ' FX scales UA into FXUA; a code outside 0 to 4 keeps the 0 from the reset,
                    ' which makes FXUA and FXUA_Referenz zero while UA stays nonzero.
                    Case 0
                        .FX = 1
                    Case 1
                        .FX = 0.5
                    Case 2
                        .FX = 0.35
                    Case 3
                        .FX = 0.8
                    Case 4
                        .FX = 1
                End Select

                'Berechnung von Opak----------------------------------------------------------------------------
                Select Case .Opak
                    ' An Opak code other than 0 or 1 leaves Opak_Lang empty and both opaque result
                    ' sets as an earlier call left them.
                    Case 0
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                        ' Without opaque gains, every month, the year and Value are set to zero.
                        .OpakErgebnisse = Nullnummer(0)
                        ' The reference set is cleared here too, because the later reference gain
                        ' calculation only runs when Opak is 1.
                        .OpakErgebnisse_Referenz = Nullnummer(0)

                    Case 1
                        ' This call comes after RSE and UWert are settled above, since both enter
                        ' the gain formula directly.
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Ja

                        'Ermittlung Opak-Wert
                        .OpakErgebnisse = OpakBerechnung(.Neigung, .Himmelsrichtung, .UWert, .Flaeche,
                                                         .Abzugsflaeche, .RSE)
                        ' The reference values follow below, once UWert_Referenz is set.

                End Select

                'XML übertragen---------------------------------------------------------------------------------
                .Zone_Bauteillage_Lang = .Zone1 & " / A"
                ' Fixed to horizontal regardless of Neigung or Himmelsrichtung.
                .Himmelsrichtung_XML = "HOR"

                'ohne Bauteilaufbau----------------------------------------------------------------------------
                .Medium_XML = "Aussenluft"
                ' Stored as the text "false", not as a Boolean, like the other XML fields.
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                'Bauteil UA, FXUA, FX-------------------------------------------------------------------------
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .FXUA = .UA * .FX
                ' Example: net area 80 m² and UWert 0.25 give UA 20; use code 1 gives FX 0.5 and
                ' FXUA 10; DLL_UWB 0.05 adds 80 × 0.05 = 4, so FXUA_UWB is 14.
                .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                ' Same terms as FXUA_UWB, written out in full, so the two results are equal here.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                'Bauteil UA, FXUA, FX--------------------------------------------------------------------------
                Select Case .Nutzungsart
                    ' Reference U-value per use code; UWert_Referenz is not in the reset block, so
                    ' a code outside 0 to 4 makes the reference results reuse the value from an
                    ' earlier call.
                    Case 0
                        .UWert_Referenz = 0.28
                    Case 1
                        .UWert_Referenz = 0.35
                    Case 2
                        .UWert_Referenz = 0.35
                    Case 3
                        .UWert_Referenz = 0.2
                    Case 4
                        .UWert_Referenz = 0.2
                End Select
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                ' The reference gains use the reference U-value with the element's own tilt,
                ' direction, area and RSE; since U enters the gain formula as a plain factor, they
                ' differ from OpakErgebnisse only by the ratio of the two U-values.
                If .Opak = 1 Then .OpakErgebnisse_Referenz = OpakBerechnung(.Neigung, .Himmelsrichtung, .UWert_Referenz, .Flaeche, .Abzugsflaeche, .RSE)
                ' FXUA_Referenz uses the element's own FX, so it is zero whenever FX is zero.
                .FXUA_Referenz = .UA_Referenz * .FX
                ' The reference uses a fixed 0.05 per m² of net area instead of DLL_UWB, so it
                ' does not follow the element's own surcharge.
                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * 0.05
                ' Same terms as FXUA_UWB_Referenz, written out, so the two reference results are
                ' equal here.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * 0.05

                'Berechnung Vergleich Bauteilverfahren---------------------------------------------------------
                Dim UWert_Soll_Decke As Single
                ' Codes other than 0, 31 to 35 leave the three result texts as they were.
                Select Case .Bauteilverfahren
                    'keine Bewertung
                    Case 0
                        ' Code 0 only reports the actual U-value, with no limit and no rating.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    'Wärmedämmung / Tabelle, vereinfachtes Verfahren (Nein, siehe anderes Bauteilverfahren)
                    Case 31, 33, 34, 35
                        'U-Wert Bestand
                        UWert_Soll_Decke = 0.24
                        ' Codes 31, 33, 34 and 35 share this one limit and the same texts.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        ' FormatNumber rounds to two decimals using the current culture's
                        ' separators, so the texts may show a decimal comma.
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll_Decke, 2).ToString
                        ' The check compares the unrounded U-value, so 0.244 is shown as 0.24 yet
                        ' fails the 0.24 limit; keep the comparison and the displayed text in mind
                        ' together when changing either.
                        If .UWert <= UWert_Soll_Decke Then
                            ' A U-value exactly at the limit passes, since the test is less than
                            ' or equal.
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    'Flachdach / Tabelle, vereinfachtes Verfahren (Nein, siehe anderes Bauteilverfahren)
                    Case 32
                        'U-Wert Bestand
                        UWert_Soll_Decke = 0.5
                        ' Code 32 uses the looser limit of 0.5 with the same unrounded comparison
                        ' as the other codes.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll_Decke, 2).ToString
                        If .UWert <= UWert_Soll_Decke Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                'Berechnung Mindestwärmeschutz-----------------------------------------------------------------
                If .UWert > 0 Then
                    ' Declared inside the branch, so both values exist only when UWert is
                    ' positive.
                    Dim R_Wert_Ist_Decke As Single
                    Dim R_Wert_Soll_Decke As Single

                    ' Thermal resistance of the layers alone, without surface resistances.
                    ' Example: U 0.5, RSI 0.1, RSE 0.04 give 2 − 0.14 = 1.86, which meets the 1.2
                    ' required for use 0.
                    R_Wert_Ist_Decke = 1 / .UWert - .RSI - .RSE

                    'Soll-Wert
                    Select Case .Nutzungsart
                        ' Use code 0 needs at least 1.2 and codes 1 to 4 need 0.9; any other code
                        ' leaves the three texts as an earlier call left them. The resistance
                        ' turns negative when 1/U is below RSI plus RSE, for example UWert 8 gives
                        ' 0.125 − 0.14 = −0.015, which fails either limit.
                        Case 0
                            R_Wert_Soll_Decke = 1.2
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert_Ist_Decke, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(R_Wert_Soll_Decke, 2).ToString
                            ' A resistance exactly equal to the requirement, such as 1.2 for code
                            ' 0, is rated as met.
                            If R_Wert_Ist_Decke >= R_Wert_Soll_Decke Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                        ' Codes 1 to 4 share one requirement, so they cannot differ here without
                        ' splitting this case.
                        Case 1, 2, 3, 4
                            R_Wert_Soll_Decke = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert_Ist_Decke, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(R_Wert_Soll_Decke, 2).ToString
                            If R_Wert_Ist_Decke >= R_Wert_Soll_Decke Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                    End Select
                Else
                    ' A zero or negative U-value skips the check, which also keeps 1/U from
                    ' dividing by zero.
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Returns monthly opaque solar gains for the given tilt in degrees and direction. Jahr and
    ''' Value are not filled, and an exception inside returns the values set up to that point.
    ''' </summary>
    Public Function OpakBerechnung(ByVal Neigung As Single, ByVal Himmelsrichtung As Single,
                                   ByVal U_Wert As Single, ByVal Flaeche As Single, ByVal Abzugsflaeche As Single,
                                   ByVal RSE As Single) As VarErgebnisse

        Try

            ' Width of the tilt band in degrees and its lower edge, both used by the interpolation
            ' below.
            Dim Solar_Spanne As Single
            Dim Solar_von As Single
            ' Monthly radiation at the lower and upper edge of the chosen tilt band.
            Dim Solar_anteilig_von As VarErgebnisse
            Dim Solar_anteilig_bis As VarErgebnisse

            Dim Solar_Spanne_angepasst As VarErgebnisse
            ' The five tilt tables for the selected direction, gathered here so the band selection
            ' below does not depend on direction.
            Dim Solar_Radiation As VarSolar

            'Solarradiation auswählen-----------------------------------------------------------------------------
            Select Case Himmelsrichtung
                ' Every direction uses the same Solar_0 table; only the 30, 45, 60 and 90 degree
                ' tables come from the direction's own entry. A direction matching none of the
                ' eight cases fills nothing here.
                Case Himmelsrichtungen.N
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.N.Solar_90
                Case Himmelsrichtungen.NO
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.NO.Solar_90
                Case Himmelsrichtungen.NW
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.NW.Solar_90
                Case Himmelsrichtungen.O
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.O.Solar_90
                Case Himmelsrichtungen.W
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.W.Solar_90
                Case Himmelsrichtungen.S
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.S.Solar_90
                Case Himmelsrichtungen.SW
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.SW.Solar_90
                Case Himmelsrichtungen.SO
                    Solar_Radiation.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_Radiation.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar_Radiation.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar_Radiation.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar_Radiation.Solar_90 = Konstante.Klimazone.SO.Solar_90
            End Select

            'Solarradiation anpassen------------------------------------------------------------------------------
            If Neigung >= 0 And Neigung <= 30 Then
                ' Each band includes its upper edge: a tilt of exactly 30 falls in this band and
                ' yields Solar_30 exactly, and 45, 60 and 90 likewise close their bands; tilts
                ' below 0 or above 90 match no band.
                Solar_Spanne = 30
                Solar_von = 0
                Solar_anteilig_von = Solar_Radiation.Solar_0
                Solar_anteilig_bis = Solar_Radiation.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then
                Solar_Spanne = 15
                Solar_von = 30
                Solar_anteilig_von = Solar_Radiation.Solar_30
                Solar_anteilig_bis = Solar_Radiation.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Solar_Spanne = 15
                Solar_von = 45
                Solar_anteilig_von = Solar_Radiation.Solar_45
                Solar_anteilig_bis = Solar_Radiation.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Solar_Spanne = 30
                Solar_von = 60
                Solar_anteilig_von = Solar_Radiation.Solar_60
                Solar_anteilig_bis = Solar_Radiation.Solar_90
            End If
            ' Linear interpolation between the two band ends. Example: tilt 40 lies in 30..45, so
            ' with Solar_30 = 100 and Solar_45 = 85 the result is 100 − (15 / 15) × 10 = 90.
            Solar_Spanne_angepasst.Januar = Solar_anteilig_von.Januar - (Solar_anteilig_von.Januar - Solar_anteilig_bis.Januar) / Solar_Spanne * (Neigung - Solar_von)
            ' All twelve months use the identical formula, so a change to one month must be
            ' repeated in the others.
            Solar_Spanne_angepasst.Februar = Solar_anteilig_von.Februar - (Solar_anteilig_von.Februar - Solar_anteilig_bis.Februar) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.Maerz = Solar_anteilig_von.Maerz - (Solar_anteilig_von.Maerz - Solar_anteilig_bis.Maerz) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.April = Solar_anteilig_von.April - (Solar_anteilig_von.April - Solar_anteilig_bis.April) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.Mai = Solar_anteilig_von.Mai - (Solar_anteilig_von.Mai - Solar_anteilig_bis.Mai) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.Juni = Solar_anteilig_von.Juni - (Solar_anteilig_von.Juni - Solar_anteilig_bis.Juni) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.Juli = Solar_anteilig_von.Juli - (Solar_anteilig_von.Juli - Solar_anteilig_bis.Juli) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.August = Solar_anteilig_von.August - (Solar_anteilig_von.August - Solar_anteilig_bis.August) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.September = Solar_anteilig_von.September - (Solar_anteilig_von.September - Solar_anteilig_bis.September) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.Oktober = Solar_anteilig_von.Oktober - (Solar_anteilig_von.Oktober - Solar_anteilig_bis.Oktober) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.November = Solar_anteilig_von.November - (Solar_anteilig_von.November - Solar_anteilig_bis.November) / Solar_Spanne * (Neigung - Solar_von)
            Solar_Spanne_angepasst.Dezember = Solar_anteilig_von.Dezember - (Solar_anteilig_von.Dezember - Solar_anteilig_bis.Dezember) / Solar_Spanne * (Neigung - Solar_von)

            'Opak berechnen--------------------------------------------------------------------------------------
            OpakBerechnung.Januar = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Januar / 2 - 20) * 0.744
            ' Each month's gain is U × net area × RSE × (radiation ÷ 2 − 20) × a month factor:
            ' 0.672 for February, 0.72 for April, June, September and November, and 0.744 for the
            ' rest. Example: U 0.25, net area 80, RSE 0.04 and radiation 100 give 0.8 × 30 × 0.744
            ' = 17.856 in a 0.744 month. Radiation below 40 makes the bracket, and so the month's
            ' gain, negative.
            OpakBerechnung.Februar = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Februar / 2 - 20) * 0.672
            OpakBerechnung.Maerz = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Maerz / 2 - 20) * 0.744
            OpakBerechnung.April = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.April / 2 - 20) * 0.72
            OpakBerechnung.Mai = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Mai / 2 - 20) * 0.744
            OpakBerechnung.Juni = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Juni / 2 - 20) * 0.72
            OpakBerechnung.Juli = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Juli / 2 - 20) * 0.744
            OpakBerechnung.August = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.August / 2 - 20) * 0.744
            OpakBerechnung.September = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.September / 2 - 20) * 0.72
            OpakBerechnung.Oktober = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Oktober / 2 - 20) * 0.744
            OpakBerechnung.November = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.November / 2 - 20) * 0.72
            OpakBerechnung.Dezember = U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Spanne_angepasst.Dezember / 2 - 20) * 0.744
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Fills all twelve months with Wert. Jahr becomes twelve times Wert and Value becomes Wert
    ''' itself.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        ' Berechnung calls this with Wert 0 to clear both opaque result sets when Opak is 0.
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
        ' Jahr is summed from the twelve month fields, so it agrees with Jahressumme of the
        ' result; Wert 2 gives Jahr 24.
        Nullnummer.Jahr = Nullnummer.Januar + Nullnummer.Februar + Nullnummer.Maerz + Nullnummer.April + Nullnummer.Mai + Nullnummer.Juni +
                          Nullnummer.Juli + Nullnummer.August + Nullnummer.September + Nullnummer.Oktober + Nullnummer.November + Nullnummer.Dezember
        ' Value holds Wert itself, not a total, unlike Jahr.
        Nullnummer.Value = Wert
    End Function
    ''' <summary>
    ''' Sums the twelve months only; Jahr and Value are not read.
    ''' </summary>
    Public Function Jahressumme(Wert As VarErgebnisse) As Single
        ' Applied to a result of OpakBerechnung, this gives the annual total that function leaves
        ' unfilled.
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August +
                      Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

End Class
