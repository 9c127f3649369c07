' Computes the heat-loss, reference and check values for one wall component held in DLL_Bauteil,
' writing every result back into that same structure. The caller fills Konstante, DLL_Bauteil and
' the DLL_ settings, then calls Berechnung. Berechnung first resets the transmission and label
' fields, leaves early for inactive or unnamed components, and then derives labels, surface
' resistances, the reduction factor FX, area-based transmission values with and without the
' thermal-bridge surcharge, and the matching reference values. Berechnung also calls
' Strahlungsintensitaet, which looks up Konstante tables by direction code and interpolates
' monthly irradiance linearly across tilt bands.
Imports DLL_Structure.Class_Structure

Public Class Class_NWB_Bauteil_Wand
    ''' <summary>
    ''' Holds the per-direction climate and irradiance tables that Strahlungsintensitaet reads; the
    ''' caller has to fill it before Berechnung runs.
    ''' </summary>
    Public Konstante As VarKonstante

    ''' <summary>
    ''' Serves as both the input and the output of Berechnung: the entered values (area, U-value,
    ''' use, direction, tilt, codes) are read from it and all derived results are written back into
    ''' it.
    ''' </summary>
    Public DLL_Bauteil As VarBT

    ''' <summary>
    ''' Multiplied by the net area (Flaeche minus Abzugsflaeche) to give UWB, and added on top of UA
    ''' and FXUA; when DLL_Anbau is True it also replaces the reference surcharge.
    ''' </summary>
    Public DLL_UWB As Single    'Wärmebrückenzuschlag; wird vom übergeordneten Programm übergeben
    ''' <summary>
    ''' Chooses the reference table: 0 and 2 share one set of reference U-values with a 0.05
    ''' surcharge, 1 uses 0.35 for every use with 0.1; any other value leaves UWert_Referenz at 0
    ''' and the reference surcharge at 0 unless DLL_Anbau is set.
    ''' </summary>
    Public DLL_Gebaeude_Solltemperatur As Single    'Gebäudesolltemperatur; wird vom übergeordneten Programm übergeben
    ''' <summary>
    ''' When True, the reference surcharge is taken from DLL_UWB, so UWB and UWB_Referenz come out
    ''' equal for the same net area.
    ''' </summary>
    Public DLL_Anbau As Boolean = False 'Gebäude Anbau; wird vom übergeordneten Programm übergeben
    Public DLL_Energieeinsparverordnung As Integer  'Hauptmenü, Energieeinsparverordnung

    Public Sub Clear()
    End Sub

    ''' <summary>
    ''' Runs the whole calculation for DLL_Bauteil in a fixed order: reset, early exit, labels and
    ''' resistances, FX, direction, actual values, reference values, component procedure check,
    ''' minimum insulation check and cooling temperature. UWert and RSI/RSE have to be settled
    ''' before the area products and the R check that use them.
    ''' </summary>
    Public Sub Berechnung()
        With DLL_Bauteil
            Select Case DLL_Energieeinsparverordnung
                Case 5, 6
            End Select
            Select Case DLL_Energieeinsparverordnung
                Case 8, 10, 12

                Case 14
            End Select
            ' The reset runs before the Aktiv and Bezeichnung checks, so an excluded component
            ' ends with zero UA, FXUA, UWB and reference values and empty labels. Fields such as
            ' Himmelsrichtung_XML, Medium_XML, the irradiance results and the check texts are not
            ' part of this reset and keep whatever they held before.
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
        End With
        With DLL_Bauteil
            ' A component counts only when it is active and has a non-empty name; otherwise the
            ' zeroed values from the reset are the result.
            If .Aktiv = False Then Exit Sub
            If .Bezeichnung = "" Then Exit Sub
            'Bezeichnungen ermitteln
            Select Case .Nutzungsart
                ' Each use code maps to its own label from the application settings; a code
                ' outside 0 to 6 leaves Nutzungsart_Lang empty from the reset.
                Case 0
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_1
                Case 1
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_2
                Case 2
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_3
                Case 3
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_4
                    ' The conservatory uses 3, 4 and 5 append the conservatory number, so
                    ' Wintergarten = 2 gives the suffix " [WG 2]"; the other uses keep the empty
                    ' suffix.
                    .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                Case 4
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_5
                    .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                Case 5
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_6
                    .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                Case 6
                    .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_7
            End Select
            'Wärmeübergangswiderstände
            If .Bauteilaufbauten = 0 Then
                ' Without a layer build-up the resistances depend only on the position code; a
                ' position other than 1, 2 or 3 leaves RSI and RSE at 0 from the reset.
                Select Case .Zone_Bauteillage
                    Case 1  'außenluftberührte Wand
                        .RSI = 0.13
                        .RSE = 0.04
                    Case 2  'unbeheizter Raum zum Außenklima, Dachraum (ungedämmtes Dach)
                        .RSI = 0.04
                        .RSE = 0.04
                    Case 3  'innenliegende Wand; Boden gegen unterer Raum
                        .RSI = 0.13 'oder 0,17
                        .RSE = 0.04
                End Select
            Else
                ' With a build-up, RSI and RSE are taken from it, and right after this block UWert
                ' is overwritten with the build-up U-value; without a build-up the entered UWert
                ' is used unchanged.
                .RSI = .RSI_Bauteilaufbauten
                .RSE = .RSE_Bauteilaufbauten
            End If
            'U-Wert
            If .Bauteilaufbauten <> 0 Then .UWert = .UWert_Bauteilaufbauten
            'Transmissionsminderungsfaktor
            Select Case .Nutzungsart
                ' The reduction factor scales only the U·A part further down; a use code outside 0
                ' to 6 leaves FX at 0, which makes FXUA and FXUA_Referenz 0 as well.
                Case 0  'Beheizter Raum
                    .FX = 1
                Case 1  'Treppenhaus
                    .FX = 0.5
                Case 2  'Technikraum
                    .FX = 0.8
                Case 3  'Wintergarten mit hochgesteckter Wärmedämmung
                    .FX = 0.8
                Case 4  'Wintergarten ohne hochgesteckter Wärmedämmung
                    .FX = 0.7
                Case 5  'Wintergarten ohne hochgesteckter Wärmedämmung
                    .FX = 0.5
                Case 6  'Unbeheizter Raum
                    .FX = 1
            End Select
            'Himmelsrichtung
            Select Case .Nutzungsart
                ' Only the heated room and the three conservatory uses get a real orientation; the
                ' direction code is the sum of Himmelsrichtung and Himmelsrichtung_Offset and only
                ' results from -7 to 0 set the labels.
                Case 0, 3, 4, 5
                    ' A sum outside -7 to 0 leaves the short and long labels empty from the reset
                    ' and Himmelsrichtung_XML unchanged. For example, Himmelsrichtung -3 with
                    ' offset -2 gives -5 and so the south labels.
                    Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                        Case -7
                            .Himmelsrichtung_Kurz = "N"
                            .Himmelsrichtung_XML = "N"
                            .Himmelsrichtung_Lang = My.Settings.HR_Nord
                        Case -6
                            .Himmelsrichtung_Kurz = "W"
                            .Himmelsrichtung_XML = "W"
                            .Himmelsrichtung_Lang = My.Settings.HR_West
                        Case -5
                            .Himmelsrichtung_Kurz = "S"
                            .Himmelsrichtung_XML = "S"
                            .Himmelsrichtung_Lang = My.Settings.HR_Sued
                        Case -4
                            .Himmelsrichtung_Kurz = "O"
                            .Himmelsrichtung_XML = "O"
                            .Himmelsrichtung_Lang = My.Settings.HR_Ost
                        Case -3
                            .Himmelsrichtung_Kurz = "NW"
                            .Himmelsrichtung_XML = "NW"
                            .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                        Case -2
                            .Himmelsrichtung_Kurz = "SW"
                            .Himmelsrichtung_XML = "SW"
                            .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                        Case -1
                            .Himmelsrichtung_Kurz = "NO"
                            .Himmelsrichtung_XML = "NO"
                            .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                        Case 0
                            .Himmelsrichtung_Kurz = "SO"
                            .Himmelsrichtung_XML = "SO"
                            .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                    End Select
                ' Staircase, technical room and unheated room get "N" for the XML export only;
                ' their short and long direction labels stay empty.
                Case 1, 2, 6
                    .Himmelsrichtung_XML = "N"
            End Select
            Select Case .Zone_Bauteillage
                Case 1  'außenluftberührtes Bauteil
                    ' Position 1 exports outside air as the medium, positions 2 and 3 export room
                    ' air; any other position leaves Medium_XML unchanged.
                    .Medium_XML = "Aussenluft"
                Case 2, 3 'wärmeübertragendes Bauteil zur Außenluft
                    .Medium_XML = "Raumluft"
            End Select
            ' A wall is always exported as neither a roof light nor a curtain wall.
            .Lichtkuppel_XML = "false"
            .Vorhangfassade_XML = "false"
            Select Case .Opak
                Case 0
                    .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                Case 1
                    .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
            End Select
            ' The absorption coefficient depends only on the surface material code; it is not part
            ' of the reset, so an unlisted code keeps the previous value.
            Select Case .Opak_Material
                Case 0  'Sonstiges
                    .Strahlungsabsorptionsgrad = 0.4
                Case 1  'Aluminium, mittel
                    .Strahlungsabsorptionsgrad = 0.6
                Case 2  'Aluminium dunkel
                    .Strahlungsabsorptionsgrad = 0.8
                Case 3  'Betondachstein, dunkelbraun bis schwarz
                    .Strahlungsabsorptionsgrad = 0.8
                Case 4  'Beton hellgrau
                    .Strahlungsabsorptionsgrad = 0.6 'oder 0,4
                Case 5  'Blech beschichtet
                    .Strahlungsabsorptionsgrad = 0.6
                Case 6  'Pappe Bitumen
                    .Strahlungsabsorptionsgrad = 0.8
                Case 7  'Ziegel rot
                    .Strahlungsabsorptionsgrad = 0.2
                Case 8  'Ziegel dunkel / dunkelbraun
                    .Strahlungsabsorptionsgrad = 0.6
            End Select
            ' Tilts from 0 to 45 inclusive give a form factor of 1, and anything above 45 (such as
            ' 45.5) gives 0.5; a negative tilt leaves Formfaktor unchanged.
            Select Case .Neigung
                Case 0 To 45
                    .Formfaktor = 1 'oder 0,5
                Case Is > 45
                    .Formfaktor = 0.5 'oder 1
            End Select
            Select Case .Zone_Bauteillage
                Case 1
                    ' Builds the zone label from Zone1 plus a suffix chosen by position, for
                    ' example Zone1 "EG" gives "EG / A"; position 2 uses the second zone name
                    ' instead.
                    .Zone_Bauteillage_Lang = .Zone1 & " / A"
                Case 2
                    .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                Case 3
                    .Zone_Bauteillage_Lang = .Zone1 & " / U"
            End Select
            ' Every area product uses the net area Flaeche minus Abzugsflaeche, with no lower
            ' bound. Example: Flaeche 20, Abzugsflaeche 4, UWert 0.25, DLL_UWB 0.05, FX 0.5 gives
            ' net 16, UA 4, UWB 0.8, UA_UWB 4.8, FXUA 2 and FXUA_UWB 2.8, so the surcharge is
            ' added without being scaled by FX.
            .UA = (.Flaeche - .Abzugsflaeche) * .UWert
            .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
            .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB
            .FXUA = .UA * .FX
            .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
            ' The irradiance lookup uses .Himmelsrichtung plus .Himmelsrichtung_Offset, the same
            ' direction as the labels above.
            .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
            ' Starts at 0 and is set only by the Solltemperatur cases or by the DLL_Anbau override
            ' below.
            Dim UWB_Referenz As Single
            Select Case DLL_Gebaeude_Solltemperatur
                ' Under settings 0 and 2 the reference U-value depends on the use, ranging from
                ' 0.2 for the technical room to 0.35 for staircase, conservatories and unheated
                ' room.
                Case 0, 2
                    Select Case .Nutzungsart
                        Case 0
                            .UWert_Referenz = 0.28
                        Case 1
                            .UWert_Referenz = 0.35
                        Case 2
                            .UWert_Referenz = 0.2 'oder 0,25
                        Case 3, 4, 5
                            .UWert_Referenz = 0.35 'oder 0,31
                        Case 6
                            .UWert_Referenz = 0.35
                    End Select
                    UWB_Referenz = 0.05
                ' Under setting 1 every listed use gets the same reference U-value of 0.35, and
                ' the reference surcharge doubles to 0.1.
                Case 1
                    Select Case .Nutzungsart
                        Case 0
                            .UWert_Referenz = 0.35
                        Case 1  'Treppenhaus
                            .UWert_Referenz = 0.35
                        Case 2
                            .UWert_Referenz = 0.35
                        Case 3, 4, 5
                            .UWert_Referenz = 0.35
                        Case 6
                            .UWert_Referenz = 0.35
                    End Select
                    UWB_Referenz = 0.1
            End Select
            ' This runs after the temperature selection, so for a building extension the passed-in
            ' surcharge wins over the tabulated 0.05 or 0.1.
            If DLL_Anbau = True Then
                UWB_Referenz = DLL_UWB
            End If
            ' The reference values mirror the actual ones, with the same net area and FX. Example:
            ' setting 0, use 0, net area 16 gives UA_Referenz 4.48, UWB_Referenz 0.8,
            ' UA_UWB_Referenz 5.28, and with FX 1 FXUA_Referenz 4.48 and FXUA_UWB_Referenz 5.28.
            .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
            .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz
            .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB_Referenz
            .FXUA_Referenz = .UA_Referenz * .FX
            .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz
            ' Called with the same tilt and direction as the actual lookup and reading the same
            ' Konstante tables, so the reference irradiance gets the same monthly values.
            Dim Berechnung2 As VarErgebnisse = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
            .Strahlungsintensitaet_Referenz = Berechnung2
            'Bauteilverfahren ermitteln
            Select Case .Bauteilverfahren
                ' Without a procedure only the actual U-value is shown, rounded to two decimals by
                ' FormatNumber with current culture formatting.
                Case 0  'kein Verfahren
                    .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                    .Bauteilverfahren_UWert_Soll = "-"
                    .Bauteilverfahren_Bewertung = "-"
                ' Procedures 1 to 5 all test against the fixed limit 0.24, comparing the unrounded
                ' Single. So UWert 0.241 shows as 0.24 yet is rated "nicht erfüllt". A code
                ' outside 0 to 5 leaves the three texts unchanged, since they are not reset.
                Case 1 To 5
                    Dim UWert_Ist As Single = .UWert
                    Dim UWert_Soll As Single = 0.24
                    .Bauteilverfahren_UWert_Ist = FormatNumber(UWert_Ist, 2).ToString
                    .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                    If UWert_Ist <= UWert_Soll Then
                        .Bauteilverfahren_Bewertung = "erfüllt"
                    Else
                        .Bauteilverfahren_Bewertung = "nicht erfüllt"
                    End If
            End Select
            'Mindestwärmeschutz ermitteln
            If .UWert > 0 Then
                ' The U > 0 guard keeps the reciprocal finite. The layer resistance is the total
                ' resistance 1/U minus both surface resistances. Example: U 0.5 with RSI 0.13 and
                ' RSE 0.04 gives 2 - 0.17 = 1.83 ≥ 1.2, which is "erfüllt"; U 0.8 gives 1.25 -
                ' 0.17 = 1.08, which is "nicht erfüllt".
                Dim R As Single = (1 / .UWert) - .RSI - .RSE
                Select Case .Nutzungsart
                    Case 0, 1, 2    'Beheizter Raum, Treppenhaus, Technikraum
                        Dim Mindestwaermeschutz As Single = 1.2
                        .Mindestwaermeschutz_RWert_Ist = FormatNumber(R, 2).ToString
                        .Mindestwaermeschutz_RWert_Soll = FormatNumber(Mindestwaermeschutz, 2).ToString
                        If R >= Mindestwaermeschutz Then
                            .Mindestwaermeschutz_Bewertung = "erfüllt"
                        Else
                            .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                        End If
                    ' Conservatories and unheated rooms get no minimum requirement; a use code
                    ' outside 0 to 6 leaves the three texts unchanged.
                    Case 3, 4, 5, 6    'Wintergarten, Unbeheizter Raum
                        .Mindestwaermeschutz_RWert_Ist = "-"
                        .Mindestwaermeschutz_RWert_Soll = "-"
                        .Mindestwaermeschutz_Bewertung = "Keine Anforderung"
                End Select
            Else
                ' A U-value of zero or below cannot give a resistance, so all three texts become
                ' dashes.
                .Mindestwaermeschutz_RWert_Ist = "-"
                .Mindestwaermeschutz_RWert_Soll = "-"
                .Mindestwaermeschutz_Bewertung = "-"
            End If
            'Zonentemperatur Kühlung ermitteln
            Select Case .Nutzungsart
                ' Heated and unheated rooms get 0, staircases and conservatories 30 and technical
                ' rooms 35; an unlisted use keeps the 0 from the reset.
                Case 0  'Beheizter Raum
                    .Zone_Temp_Kuehlung = 0
                Case 1  'Treppenhaus
                    .Zone_Temp_Kuehlung = 30
                Case 2  'Technikraum
                    .Zone_Temp_Kuehlung = 35
                Case 3  'Wintergarten mit hochgesteckter Wärmedämmung
                    .Zone_Temp_Kuehlung = 30
                Case 4  'Wintergarten ohne hochgesteckter Wärmedämmung
                    .Zone_Temp_Kuehlung = 30
                Case 5  'Wintergarten ohne hochgesteckter Wärmedämmung
                    .Zone_Temp_Kuehlung = 30
                Case 6  'Unbeheizter Raum
                    .Zone_Temp_Kuehlung = 0
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns twelve monthly irradiance values for a surface with the given tilt and direction
    ''' code, plus the three heating and cooling values. It first picks the direction's tilt rows
    ''' 30, 45, 60 and 90 together with the shared horizontal row, then interpolates linearly
    ''' between the two rows around the tilt. An exception from the Konstante lookups is caught, and
    ''' whatever has been filled in by then is returned.
    ''' </summary>
    Public Function Strahlungsintensitaet(Neigung As Single, Himmelsrichtung As Single) As VarErgebnisse
        Dim Transformieren As VarErgebnisse
        Dim Strahlung As VarSolar
        ' The first three hold the horizontal values, which every direction shares; the
        ' "oberer_Wert" three hold the values for the chosen direction, and the tilt selection at
        ' the end decides which set is returned.
        Dim Heiz_Januar, Kuehl_Juli, Kuehl_September As Single
        Dim Heiz_Januar_oberer_Wert, Kuehl_Juli_oberer_Wert, Kuehl_September_oberer_Wert As Single
        Dim Deltaalpha, untererWinkel As Single
        Dim oberer_Wert_Jan As VarErgebnisse
        Dim unterer_Wert_Jan As VarErgebnisse
        Try
            ' The codes -7 to 0 use the same order as the direction labels in Berechnung; any
            ' other code matches no case, so Strahlung and the six values stay at their initial
            ' state.
            Select Case Himmelsrichtung
                Case -7
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.N.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.N.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.N.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.N.September
                Case -1
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.NO.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.NO.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.NO.September
                Case -3
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.NW.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.NW.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.NW.September
                Case -4
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.O.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.O.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.O.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.O.September
                Case -6
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.W.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.W.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.W.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.W.September
                Case 0
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.SO.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.SO.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.SO.September
                Case -2
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.SW.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.SW.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.SW.September
                Case -5
                    Strahlung.Solar_0 = Konstante.Klimazone.Solar_0
                    Strahlung.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Strahlung.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Strahlung.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Strahlung.Solar_90 = Konstante.Klimazone.S.Solar_90
                    Heiz_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Januar_oberer_Wert = Konstante.Strahlungsintensitaet.S.Januar
                    Kuehl_Juli_oberer_Wert = Konstante.Strahlungsintensitaet.S.Juli
                    Kuehl_September_oberer_Wert = Konstante.Strahlungsintensitaet.S.September
            End Select
            ' The bands are 0–30, 30–45, 45–60 and 60–90, each closed at the top. oberer_Wert_Jan
            ' takes the row at untererWinkel and unterer_Wert_Jan the row at untererWinkel +
            ' Deltaalpha, and they hold all twelve months. Only tilts from 0 to 90 select a band,
            ' and a tilt of exactly 30 gives exactly the 30° row.
            If (Neigung >= 0 And Neigung <= 30) Then
                Deltaalpha = 30
                untererWinkel = 0
                oberer_Wert_Jan = Strahlung.Solar_0
                unterer_Wert_Jan = Strahlung.Solar_30
            End If
            If (Neigung > 30 And Neigung <= 45) Then
                Deltaalpha = 15
                untererWinkel = 30
                oberer_Wert_Jan = Strahlung.Solar_30
                unterer_Wert_Jan = Strahlung.Solar_45
            End If
            If (Neigung > 45 And Neigung <= 60) Then
                Deltaalpha = 15
                untererWinkel = 45
                oberer_Wert_Jan = Strahlung.Solar_45
                unterer_Wert_Jan = Strahlung.Solar_60
            End If
            If (Neigung > 60 And Neigung <= 90) Then
                Deltaalpha = 30
                untererWinkel = 60
                oberer_Wert_Jan = Strahlung.Solar_60
                unterer_Wert_Jan = Strahlung.Solar_90
            End If
            ' Each month uses value(t) = row_low − (row_low − row_high) / Deltaalpha × (t −
            ' untererWinkel). For example, with a 30° value of 50 and a 45° value of 35, tilt 40
            ' gives 50 − 15 / 15 × 10 = 40.
            Transformieren.Januar = oberer_Wert_Jan.Januar - ((oberer_Wert_Jan.Januar - unterer_Wert_Jan.Januar) / (Deltaalpha) * (Neigung - untererWinkel))
            ' A negative result is replaced by its magnitude, so no monthly value is returned
            ' below zero; the same step follows each of the other eleven months.
            If Transformieren.Januar < 0 Then Transformieren.Januar = Transformieren.Januar * (-1)
            Transformieren.Februar = oberer_Wert_Jan.Februar - ((oberer_Wert_Jan.Februar - unterer_Wert_Jan.Februar) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Februar < 0 Then Transformieren.Februar = Transformieren.Februar * (-1)
            Transformieren.Maerz = oberer_Wert_Jan.Maerz - ((oberer_Wert_Jan.Maerz - unterer_Wert_Jan.Maerz) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Maerz < 0 Then Transformieren.Maerz = Transformieren.Maerz * (-1)
            Transformieren.April = oberer_Wert_Jan.April - ((oberer_Wert_Jan.April - unterer_Wert_Jan.April) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.April < 0 Then Transformieren.April = Transformieren.April * (-1)
            Transformieren.Mai = oberer_Wert_Jan.Mai - ((oberer_Wert_Jan.Mai - unterer_Wert_Jan.Mai) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Mai < 0 Then Transformieren.Mai = Transformieren.Mai * (-1)
            Transformieren.Juni = oberer_Wert_Jan.Juni - ((oberer_Wert_Jan.Juni - unterer_Wert_Jan.Juni) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Juni < 0 Then Transformieren.Juni = Transformieren.Juni * (-1)
            Transformieren.Juli = oberer_Wert_Jan.Juli - ((oberer_Wert_Jan.Juli - unterer_Wert_Jan.Juli) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Juli < 0 Then Transformieren.Juli = Transformieren.Juli * (-1)
            Transformieren.August = oberer_Wert_Jan.August - ((oberer_Wert_Jan.August - unterer_Wert_Jan.August) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.August < 0 Then Transformieren.August = Transformieren.August * (-1)
            Transformieren.September = oberer_Wert_Jan.September - ((oberer_Wert_Jan.September - unterer_Wert_Jan.September) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.September < 0 Then Transformieren.September = Transformieren.September * (-1)
            Transformieren.Oktober = oberer_Wert_Jan.Oktober - ((oberer_Wert_Jan.Oktober - unterer_Wert_Jan.Oktober) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Oktober < 0 Then Transformieren.Oktober = Transformieren.Oktober * (-1)
            Transformieren.November = oberer_Wert_Jan.November - ((oberer_Wert_Jan.November - unterer_Wert_Jan.November) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.November < 0 Then Transformieren.November = Transformieren.November * (-1)
            Transformieren.Dezember = oberer_Wert_Jan.Dezember - ((oberer_Wert_Jan.Dezember - unterer_Wert_Jan.Dezember) / (Deltaalpha) * (Neigung - untererWinkel))
            If Transformieren.Dezember < 0 Then Transformieren.Dezember = Transformieren.Dezember * (-1)
            ' Up to 60° the horizontal heating and cooling values are returned, and above 60° the
            ' direction-specific ones; a negative tilt matches neither case, so these three fields
            ' keep their initial values.
            Select Case Neigung
                Case 0 To 60
                    Transformieren.Heiz_Januar = Heiz_Januar
                    Transformieren.Kuehl_Juli = Kuehl_Juli
                    Transformieren.Kuehl_September = Kuehl_September
                Case Is > 60
                    Transformieren.Heiz_Januar = Heiz_Januar_oberer_Wert
                    Transformieren.Kuehl_Juli = Kuehl_Juli_oberer_Wert
                    Transformieren.Kuehl_September = Kuehl_September_oberer_Wert
            End Select
        Catch ex As Exception
        End Try
        ' Also reached after a caught exception, in which case only the fields filled in before
        ' the failure carry values.
        Return Transformieren
    End Function

End Class
