''' <summary>
''' Computes the heat-loss figures, solar radiation and check results for one roof component held in
''' DLL_Bauteil and writes every result back into that record. Berechnung reads the public fields,
''' so they must be set before it runs. It resets the outputs, maps the orientation code to labels,
''' picks the absorption and form factors, and derives area-weighted transmission values for the
''' actual and reference cases. Strahlungsintensitaet reads the climate tables in Konstante and
''' interpolates monthly radiation for the roof's tilt; Berechnung calls it once for the actual and
''' once for the reference result. The orientation step comes first because the horizontal case sets
''' Neigung to 0, which the later steps then read.
''' </summary>
Public Class Class_NWB_Bauteil_Dach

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
            ' Only the outputs listed here are cleared. Zone_Bauteillage_Lang, the XML fields,
            ' Strahlungsabsorptionsgrad, Formfaktor and the check texts are written only in the
            ' active branch below, so an inactive component keeps their earlier values.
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

                ' Use 0 is the only handled use. Any other value leaves Nutzungsart_Lang empty,
                ' leaves FX at 0 and writes no orientation labels.
                Select Case .Nutzungsart
                    Case 0
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Dach_Nutzung_1
                End Select

                ' Without a layered construction (0), fixed surface resistances of 0.1 and 0.04
                ' apply; otherwise the construction's values are used. Either pair is subtracted
                ' from 1/U in the R-value check.
                If .Bauteilaufbauten = 0 Then
                    .RSI = 0.1
                    .RSE = 0.04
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

                Select Case .Nutzungsart
                    Case 0
                        .FX = 1
                End Select

                Select Case .Nutzungsart
                    Case 0
                        ' The orientation code is the stored direction plus its offset. Only -8 to
                        ' 0 are mapped, and any other sum leaves both labels empty.
                        ' Strahlungsintensitaet below receives the same sum.
                        Dim Himmelsrichtung_Offset As Single = .Himmelsrichtung + .Himmelsrichtung_Offset
                        ' Horizontal also forces Neigung to 0, so Formfaktor becomes 1 further
                        ' down and the radiation interpolation returns the 0-degree values.
                        If Himmelsrichtung_Offset = -8 Then
                            .Himmelsrichtung_Kurz = "HOR"
                            .Himmelsrichtung_Lang = My.Settings.HR_Horizontal
                            .Neigung = 0
                        ElseIf Himmelsrichtung_Offset = -7 Then
                            .Himmelsrichtung_Kurz = "N"
                            .Himmelsrichtung_Lang = My.Settings.HR_Nord
                        ElseIf Himmelsrichtung_Offset = -6 Then
                            .Himmelsrichtung_Kurz = "W"
                            .Himmelsrichtung_Lang = My.Settings.HR_West
                        ElseIf Himmelsrichtung_Offset = -5 Then
                            .Himmelsrichtung_Kurz = "S"
                            .Himmelsrichtung_Lang = My.Settings.HR_Sued
                        ElseIf Himmelsrichtung_Offset = -4 Then
                            .Himmelsrichtung_Kurz = "O"
                            .Himmelsrichtung_Lang = My.Settings.HR_Ost
                        ElseIf Himmelsrichtung_Offset = -3 Then
                            .Himmelsrichtung_Kurz = "NW"
                            .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                        ElseIf Himmelsrichtung_Offset = -2 Then
                            .Himmelsrichtung_Kurz = "SW"
                            .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                        ElseIf Himmelsrichtung_Offset = -1 Then
                            .Himmelsrichtung_Kurz = "NO"
                            .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                        ElseIf Himmelsrichtung_Offset = 0 Then
                            .Himmelsrichtung_Kurz = "SO"
                            .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                        End If
                End Select

                ' The XML direction copies the short label, so an unmapped orientation code
                ' exports an empty string.
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz
                Select Case .Zone_Bauteillage
                    Case 1
                        .Medium_XML = "Aussenluft"
                    Case 2, 3
                        .Medium_XML = "Raumluft"
                End Select

                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                Select Case .Opak
                    Case 0
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                    Case 1
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                End Select

                ' Material 0 gives 0.4 and material 7 gives 0.2. Materials 1, 4, 5 and 8 give 0.6,
                ' and materials 2, 3 and 6 give 0.8. Any other code leaves the previous value.
                Select Case .Opak_Material
                    Case 0
                        .Strahlungsabsorptionsgrad = 0.4
                    Case 1
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 2
                        .Strahlungsabsorptionsgrad = 0.8
                    Case 3
                        .Strahlungsabsorptionsgrad = 0.8
                    Case 4
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 5
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 6
                        .Strahlungsabsorptionsgrad = 0.8
                    Case 7
                        .Strahlungsabsorptionsgrad = 0.2
                    Case 8
                        .Strahlungsabsorptionsgrad = 0.6
                End Select

                ' Tilts from 0 to 45 degrees give form factor 1 and steeper tilts give 0.5; for
                ' example, 30 gives 1 and 50 gives 0.5. A negative tilt matches neither case and
                ' keeps the previous value.
                Select Case .Neigung
                    Case 0 To 45
                        .Formfaktor = 1
                    Case Is > 45
                        .Formfaktor = 0.5
                End Select

                ' Position 1 appends "/ A" to the first zone name, 2 joins both zone names, and 3
                ' appends "/ U"; any other position leaves the label unchanged.
                Select Case .Zone_Bauteillage
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                ' Example with Flaeche 50, Abzugsflaeche 10, UWert 0.25, DLL_UWB 0.05 and FX 1:
                ' the net area is 40, UA is 10, UWB is 2, UA_UWB is 12, FXUA is 10 and FXUA_UWB is
                ' 12. The bridge term is added without the FX weighting.
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .UA_UWB = .UA + ((.Flaeche - .Abzugsflaeche) * DLL_UWB)
                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB
                .FXUA = .UA * .FX
                .FXUA_UWB = .FXUA + ((.Flaeche - .Abzugsflaeche) * DLL_UWB)

                Dim Einheit As DLL_Structure.Class_Structure.VarErgebnisse
                ' The tilt, possibly just forced to 0, and the same orientation sum as above
                ' select and interpolate the monthly radiation.
                Einheit = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
                .Strahlungsintensitaet = Einheit

                ' Setpoint class 0 or 2 gives a reference U of 0.2 with bridge allowance 0.05, and
                ' class 1 gives 0.35 with 0.1. Any other value leaves both at 0, so every
                ' reference product is 0 unless DLL_Anbau applies.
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

                ' Continuing the example with setpoint class 0: UA_Referenz is 40 × 0.2 = 8,
                ' UWB_Referenz is 40 × 0.05 = 2, UA_UWB_Referenz is 10, FXUA_Referenz is 8 and
                ' FXUA_UWB_Referenz is 10.
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                .UA_UWB_Referenz = .UA_Referenz + ((.Flaeche - .Abzugsflaeche) * UWB)
                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + ((.Flaeche - .Abzugsflaeche) * UWB)
                ' The reference radiation comes from a second call with the same tilt and
                ' orientation, so both results are built from identical inputs.
                Einheit = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
                .Strahlungsintensitaet_Referenz = Einheit

                ' Codes 21 to 24 are checked against 0.24 and code 25 against 0.2. Code 0 shows
                ' only the actual value, and any other code writes nothing, leaving the earlier
                ' texts.
                Select Case .Bauteilverfahren
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 21 To 24
                        Dim Bauteilverfahren_UWert_Soll As Single = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Bauteilverfahren_UWert_Soll, 2).ToString
                        If .UWert <= Bauteilverfahren_UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 25
                        Dim Bauteilverfahren_UWert_Soll As Single = 0.2
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Bauteilverfahren_UWert_Soll, 2).ToString
                        ' The rating uses the unrounded U-value while the display is rounded to
                        ' two places, so 0.204 shows as 0.20 yet is rated nicht erfüllt.
                        If .UWert <= Bauteilverfahren_UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case Else

                End Select
                ' The resistance is 1/U minus both surface resistances. For example, U 0.5 with
                ' the defaults gives 2 - 0.1 - 0.04 = 1.86, which meets the 1.2 requirement. A
                ' U-value of 0 or less gets dashes instead of a division, and a use other than 0
                ' leaves the texts unchanged.
                If .UWert > 0 Then
                    Dim Bauteilverfahren_RWert_Vorhanden, Bauteilverfahren_RWert_Vorgabe As Single
                    Bauteilverfahren_RWert_Vorhanden = 1 / .UWert - .RSI - .RSE
                    Select Case .Nutzungsart
                        Case 0
                            Bauteilverfahren_RWert_Vorgabe = 1.2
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

                ' For the roof, use 0 keeps the cooling zone temperature at the same 0 as the
                ' reset.
                Select Case .Nutzungsart
                    Case 0
                        .Zone_Temp_Kuehlung = 0
                End Select

            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the monthly radiation on the surface for a tilt and orientation, plus the January,
    ''' July and September values. Orientation codes -8 to 0 are handled; -8 (horizontal) loads
    ''' only the horizontal values. Any other code matches no case, so no table values are loaded
    ''' for it. Any exception is
    ''' swallowed, and the caller then gets the object created on the next line with whatever was
    ''' filled in before the failure.
    ''' </summary>
    Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Strahlungsintensitaet = New DLL_Structure.Class_Structure.VarErgebnisse

        Try
            ' Solar gathers the radiation tables at 0, 30, 45, 60 and 90 degrees for the chosen
            ' orientation. The 0-degree table is the same for every orientation.
            Dim Solar As DLL_Structure.Class_Structure.VarSolar
            ' The horizontal January, July and September values are loaded for every handled
            ' orientation. The vertical ones come from the orientation's own table and stay 0 for
            ' horizontal.
            Dim Heizung_Januar, Kuehlung_Juli, Kuehlung_September As Single
            Dim Heizung_Januar_Senkrecht, Kuehlung_Juli_Senkrecht, Kuehlung_September_Senkrecht As Single
            ' The codes match the labels set in Berechnung: -7 N, -6 W, -5 S, -4 O, -3 NW, -2 SW,
            ' -1 NO and 0 SO.
            Select Case Himmelsrichtung
                Case -8 'Horizontal
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                Case -7 'Nord
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.N.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.N.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.N.September
                Case -1 'Nordost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.NO.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.NO.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.NO.September
                Case -3 'Nordwest
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.NW.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.NW.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.NW.September
                Case -4 'Ost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.O.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.O.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.O.September
                Case -6 'West
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.W.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.W.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.W.September
                Case 0 'Suedost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.SO.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.SO.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.SO.September
                Case -2 'Suedwest
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.SW.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.SW.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.SW.September
                Case -5 'Sued
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
                    Heizung_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heizung_Januar_Senkrecht = Konstante.Strahlungsintensitaet.S.Januar
                    Kuehlung_Juli_Senkrecht = Konstante.Strahlungsintensitaet.S.Juli
                    Kuehlung_September_Senkrecht = Konstante.Strahlungsintensitaet.S.September
            End Select

            ' Winkel1 is the width of the tilt bracket in degrees and Winkel2 is its lower bound.
            Dim Winkel1, Winkel2 As Single
            Dim Solar_Von, Solar_Bis As DLL_Structure.Class_Structure.VarErgebnisse

            ' The boundary tilts 30, 45 and 60 fall into the lower bracket, whose upper end yields
            ' exactly the upper table value, so the result is continuous across brackets. A tilt
            ' outside 0 to 90 matches no bracket and leaves Winkel1 at 0.
            If Neigung >= 0 And Neigung <= 30 Then
                Winkel1 = 30
                Winkel2 = 0
                Solar_Von = Solar.Solar_0
                Solar_Bis = Solar.Solar_30
            End If

            If Neigung > 30 And Neigung <= 45 Then
                Winkel1 = 15
                Winkel2 = 30
                Solar_Von = Solar.Solar_30
                Solar_Bis = Solar.Solar_45
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Winkel1 = 15
                Winkel2 = 45
                Solar_Von = Solar.Solar_45
                Solar_Bis = Solar.Solar_60
            End If

            If Neigung > 60 And Neigung <= 90 Then
                Winkel1 = 30
                Winkel2 = 60
                Solar_Von = Solar.Solar_60
                Solar_Bis = Solar.Solar_90
            End If

            ' Each month is interpolated linearly as Von - (Von - Bis) / Winkel1 × (Neigung -
            ' Winkel2). For example, at tilt 40 with 100 at 30 degrees and 85 at 45 degrees: 100 -
            ' 15 / 15 × 10 = 90. At tilt 0 the factor is 0, so each month equals its 0-degree
            ' value.
            With Strahlungsintensitaet
                .Januar = Solar_Von.Januar - ((((Solar_Von.Januar - Solar_Bis.Januar) / Winkel1) * (Neigung - Winkel2)))
                ' A negative month result is replaced by its magnitude, so no month ends up below
                ' 0; the same step follows every month.
                If .Januar < 0 Then .Januar = .Januar * -1
                .Februar = Solar_Von.Februar - ((((Solar_Von.Februar - Solar_Bis.Februar) / Winkel1) * (Neigung - Winkel2)))
                If .Februar < 0 Then .Februar = .Februar * -1
                .Maerz = Solar_Von.Maerz - ((((Solar_Von.Maerz - Solar_Bis.Maerz) / Winkel1) * (Neigung - Winkel2)))
                If .Maerz < 0 Then .Maerz = .Maerz * -1
                .April = Solar_Von.April - ((((Solar_Von.April - Solar_Bis.April) / Winkel1) * (Neigung - Winkel2)))
                If .April < 0 Then .April = .April * -1
                .Mai = Solar_Von.Mai - ((((Solar_Von.Mai - Solar_Bis.Mai) / Winkel1) * (Neigung - Winkel2)))
                If .Mai < 0 Then .Mai = .Mai * -1
                .Juni = Solar_Von.Juni - ((((Solar_Von.Juni - Solar_Bis.Juni) / Winkel1) * (Neigung - Winkel2)))
                If .Juni < 0 Then .Juni = .Juni * -1
                .Juli = Solar_Von.Juli - ((((Solar_Von.Juli - Solar_Bis.Juli) / Winkel1) * (Neigung - Winkel2)))
                If .Juli < 0 Then .Juli = .Juli * -1
                .August = Solar_Von.August - ((((Solar_Von.August - Solar_Bis.August) / Winkel1) * (Neigung - Winkel2)))
                If .August < 0 Then .August = .August * -1
                .September = Solar_Von.September - ((((Solar_Von.September - Solar_Bis.September) / Winkel1) * (Neigung - Winkel2)))
                If .September < 0 Then .September = .September * -1
                .Oktober = Solar_Von.Oktober - ((((Solar_Von.Oktober - Solar_Bis.Oktober) / Winkel1) * (Neigung - Winkel2)))
                If .Oktober < 0 Then .Oktober = .Oktober * -1
                .November = Solar_Von.November - ((((Solar_Von.November - Solar_Bis.November) / Winkel1) * (Neigung - Winkel2)))
                If .November < 0 Then .November = .November * -1
                .Dezember = Solar_Von.Dezember - ((((Solar_Von.Dezember - Solar_Bis.Dezember) / Winkel1) * (Neigung - Winkel2)))
                If .Dezember < 0 Then .Dezember = .Dezember * -1

                ' Tilts up to 60 degrees take the horizontal January, July and September values,
                ' and steeper tilts take the orientation's vertical ones. A negative tilt matches
                ' neither case and leaves these three fields unset.
                Select Case Neigung
                    Case 0 To 60
                        .Heiz_Januar = Heizung_Januar
                        .Kuehl_Juli = Kuehlung_Juli
                        .Kuehl_September = Kuehlung_September
                    Case Is > 60
                        .Heiz_Januar = Heizung_Januar_Senkrecht
                        .Kuehl_Juli = Kuehlung_Juli_Senkrecht
                        .Kuehl_September = Kuehlung_September_Senkrecht
                End Select
            End With
        Catch ex As Exception

        End Try

    End Function

End Class
