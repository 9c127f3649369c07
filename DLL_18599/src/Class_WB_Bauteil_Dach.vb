' Computes heat-loss sums, orientation labels, radiation values and pass/fail texts for one roof
' component record and writes them back into that record. A caller fills Konstante, DLL_Bauteil
' and DLL_UWB, then calls Berechnung. Berechnung zeroes the result fields. For an active, named
' record it then derives surface resistances, U-value, labels, area-weighted products for both the
' actual and a fixed reference build-up, and the verdict strings. Along the way it calls
' Strahlungsintensitaet. That function picks the orientation's tilt tables from Konstante and
' linearly interpolates monthly values for the roof's Neigung.
Imports DLL_Structure

Public Class Class_WB_Bauteil_Dach
    ''' <summary>
    ''' Source of the Solar_* tilt tables and of the horizontal and per-orientation monthly values
    ''' that Strahlungsintensitaet reads. It must be filled before Berechnung runs, because every
    ''' evaluated record reaches that function.
    ''' </summary>
    Public Konstante As Class_Structure.VarKonstante
    ''' <summary>
    ''' Serves as both input and output. Berechnung reads geometry, UWert and the selection codes
    ''' from this record and writes every computed figure back into it.
    ''' </summary>
    Public DLL_Bauteil As Class_Structure.VarBT
    ''' <summary>
    ''' Per-m² surcharge added to the actual U-value. It is multiplied by net area into UWB, UA_UWB
    ''' and the FXUA_UWB figures, while the reference side uses its own fixed 0.05 instead.
    ''' </summary>
    Public DLL_UWB As Single
    Public DLL_Energieeinsparverordnung As Integer

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: reset, labels and resistances, U-value, area products for actual
    ''' and reference, radiation, then the two verdict texts. Later steps read Neigung, RSI, RSE and
    ''' UWert as earlier steps left them.
    ''' </summary>
    Public Sub Berechnung()
        With DLL_Bauteil
            Select Case DLL_Energieeinsparverordnung
                Case 5, 6
                Case 8, 10, 12
                Case 14
            End Select

            ' The reset happens before the activity check, so a skipped record ends with zero sums
            ' and empty labels. UWert, Medium_XML, Formfaktor, Strahlungsabsorptionsgrad and the
            ' Bauteilverfahren and Mindestwaermeschutz texts are not reset. They keep their
            ' previous contents whenever a later branch does not assign them.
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
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0
            .UWB = 0
            .UWB_Referenz = 0
            .Zone_Temp_Kuehlung = 0

            Dim Ergebnis_Strahlung As Class_Structure.VarErgebnisse

            ' Only records with Aktiv True and a non-empty Bezeichnung are evaluated; all other
            ' records keep just the reset values.
            If .Aktiv = True And .Bezeichnung <> "" Then

                ' Only Nutzungsart 0 is mapped. It fixes Zone_Bauteillage to 1, which later
                ' selects Medium_XML "Aussenluft" and the zone label ending in " / A".
                Select Case .Nutzungsart
                    Case 0 'Kalte Dächer(Dachkalt)
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Dach_Nutzung_1
                        .Zone_Bauteillage = 1
                End Select

                ' Wärmeübergangskoeffizienten
                If .Bauteilaufbauten = 0 Then
                    ' These fixed surface resistances apply when no layer build-up is linked
                    ' (Bauteilaufbauten = 0). They feed the minimum-insulation check, where R =
                    ' 1/U - RSI - RSE.
                    .RSI = 0.1
                    .RSE = 0.04
                Else
                    ' With a linked build-up, the resistances come from the build-up so that the
                    ' R-value check matches the layered calculation.
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                ' U-Wert des Bauteils
                If .Bauteilaufbauten = 0 Then
                Else ' Berechnung aus Aufbau
                    ' Only a linked build-up overwrites UWert; with Bauteilaufbauten = 0 the
                    ' U-value already stored on the record is used unchanged.
                    .UWert = .UWert_Bauteilaufbauten
                End If

                ' For any other Nutzungsart, FX stays at the 0 from the reset. Every FX-weighted
                ' product below then becomes zero, except the unweighted bridge term in the EnEV
                ' variants.
                Select Case .Nutzungsart
                    Case 0 'Kalte Dächer(Dachkalt)
                        .FX = 1
                End Select

                ' Himmelsrichtung
                Select Case .Nutzungsart
                    Case 0 'Dächer(Dach)
                        ' The orientation code is Himmelsrichtung plus Himmelsrichtung_Offset,
                        ' ranging from -8 through 0. The same sum is passed to
                        ' Strahlungsintensitaet, whose cases use identical numbering. A sum
                        ' outside that range leaves both labels and Himmelsrichtung_XML empty.
                        Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                            ' The horizontal case forces Neigung to 0 before the Formfaktor test
                            ' and the radiation calls. So a roof entered at 50° but coded -8 gets
                            ' Formfaktor 1 and the 0-to-30 interpolation bracket.
                            Case -8 : .Himmelsrichtung_Kurz = "HOR" : .Himmelsrichtung_Lang = My.Settings.HR_Horizontal : .Neigung = 0
                            Case -7 : .Himmelsrichtung_Kurz = "N" : .Himmelsrichtung_Lang = My.Settings.HR_Nord
                            Case -6 : .Himmelsrichtung_Kurz = "W" : .Himmelsrichtung_Lang = My.Settings.HR_West
                            Case -5 : .Himmelsrichtung_Kurz = "S" : .Himmelsrichtung_Lang = My.Settings.HR_Sued
                            Case -4 : .Himmelsrichtung_Kurz = "O" : .Himmelsrichtung_Lang = My.Settings.HR_Ost
                            Case -3 : .Himmelsrichtung_Kurz = "NW" : .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                            Case -2 : .Himmelsrichtung_Kurz = "SW" : .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                            Case -1 : .Himmelsrichtung_Kurz = "NO" : .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                            Case 0 : .Himmelsrichtung_Kurz = "SO" : .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                        End Select
                End Select
                ' Bauteilorientierung für XML
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz

                ' Medium für XML
                Select Case .Zone_Bauteillage
                    ' Codes 2 and 3 both map to room air; any other Zone_Bauteillage leaves
                    ' Medium_XML as it was.
                    Case 1 : .Medium_XML = "Aussenluft"
                    Case 2, 3 : .Medium_XML = "Raumluft"
                End Select

                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"


                ' Transparent
                Select Case .Opak
                    Case 0 : .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                    Case 1 : .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                End Select

                ' Strahlungsabsorptionsgrad α
                Select Case .Opak_Material
                    ' Each material code maps to a fixed absorption factor. Code 9 and codes above
                    ' 10 have no case and keep the previous Strahlungsabsorptionsgrad.
                    Case 0 : .Strahlungsabsorptionsgrad = 0.4 'heller Farbton
                    Case 1 : .Strahlungsabsorptionsgrad = 0.6 'mittlerer Farbton
                    Case 2 : .Strahlungsabsorptionsgrad = 0.8 'dunkler Farbton
                    Case 3 : .Strahlungsabsorptionsgrad = 0.8 'Falzziegel
                    Case 4 : .Strahlungsabsorptionsgrad = 0.6 'Kupfer
                    Case 5 : .Strahlungsabsorptionsgrad = 0.6 'Verzinktes Blech
                    Case 6 : .Strahlungsabsorptionsgrad = 0.8 'Betondachziegel rot
                    Case 7 : .Strahlungsabsorptionsgrad = 0.2 'Betondachziegel weiss
                    Case 8 : .Strahlungsabsorptionsgrad = 0.6 'Strohdeckung
                    Case 10 : .Strahlungsabsorptionsgrad = 0.6 ' Susdachstein
                End Select

                ' Formfaktor F_F
                If .Neigung > 45 Then
                    ' The test is strictly greater than 45, so a 45° roof gets 1 and a 46° roof
                    ' gets 0.5.
                    .Formfaktor = 0.5
                Else
                    .Formfaktor = 1
                End If

                ' Zone_Bauteillage_Lang
                Select Case .Zone_Bauteillage
                    ' The outer side is shown as A for Zone_Bauteillage 1 and as U for 3; for 2
                    ' the second zone's name is shown.
                    Case 1 : .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2 : .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3 : .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                ' Wärmeübergang durch das Bauteil (je m2 Fläche)
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert

                ' Wärmedurchgangskoeffizient
                .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' All area terms use net area Flaeche - Abzugsflaeche. Example: Flaeche 100,
                ' Abzugsflaeche 10, UWert 0.25 and DLL_UWB 0.05 give UA 22.5, UWB 4.5 and UA_UWB
                ' 27. Net area is not clamped, so a larger Abzugsflaeche yields negative sums.
                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB

                .FXUA = .UA * .FX
                ' Here FX weights both the U-value part and the bridge part. With the numbers
                ' above and FX 1 this gives 27; with FX 0 it gives 0.
                .FXUA_UWB = ((.Flaeche - .Abzugsflaeche) * .UWert + (.Flaeche - .Abzugsflaeche) * DLL_UWB) * .FX
                ' The EnEV variant applies FX only to the U-value part and adds the bridge term in
                ' full. With FX 0 the example gives 0 + 4.5 = 4.5, and with FX 1 it equals
                ' FXUA_UWB.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' Strahlungsintensität
                Ergebnis_Strahlung = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
                ' Monthly values for the current tilt and orientation code; Neigung may already
                ' have been set to 0 by the horizontal case.
                .Strahlungsintensitaet = Ergebnis_Strahlung

                ' Werte U-WB-Referenz setzen
                .UWert_Referenz = 0.2
                ' The reference build-up uses fixed U 0.2 and surcharge 0.05 whatever the record's
                ' own values are, so only net area and FX move the reference figures. For 90 m²
                ' net this gives UA_Referenz 18, UWB_Referenz 4.5 and UA_UWB_Referenz 22.5.
                Dim UWB_Referenz_Wert As Single = 0.05

                ' Referenz
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz_Wert
                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB_Referenz_Wert
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz_Wert) * .FX
                ' Same split as on the actual side: FX weights only the U-value part, and the 0.05
                ' bridge term is added in full.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * UWB_Referenz_Wert

                ' Strahlungsintensität
                Ergebnis_Strahlung = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
                ' This call uses the same arguments as the earlier one, so the reference
                ' intensities equal the actual ones.
                .Strahlungsintensitaet_Referenz = Ergebnis_Strahlung

                ' Bauteilverfahren
                Select Case .Bauteilverfahren
                    ' Codes 21 to 24 share the limit 0.24, code 25 uses 0.2, and code 0 only
                    ' reports the actual value. Any other code leaves the three Bauteilverfahren
                    ' fields untouched. The test uses the unrounded UWert, so 0.244 displays as
                    ' 0.24 yet fails against 0.24.
                    Case 21, 22, 23, 24
                        Dim UWert_Soll As Single = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 25
                        Dim UWert_Soll As Single = 0.2
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString

                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                End Select

                'Mindestwärmeschutz
                Dim R_Wert_Ist As Single
                ' A positive U-value is required before dividing by it; a U of 0 or below reports
                ' "-" in all three fields.
                If .UWert > 0 Then
                    ' Example: UWert 0.25 with RSI 0.1 and RSE 0.04 gives 1/0.25 - 0.14 = 3.86,
                    ' which meets the 1.2 minimum below.
                    R_Wert_Ist = 1 / .UWert - .RSI - .RSE

                    ' Only Nutzungsart 0 has a minimum. For other kinds with a positive U-value,
                    ' the three Mindestwaermeschutz fields keep their previous contents.
                    Select Case .Nutzungsart
                        Case 0 'Dachkalt
                            Dim R_Wert_Soll As Single = 1.2
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert_Ist, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(R_Wert_Soll, 2).ToString

                            ' The comparison uses the unrounded value, so an R of exactly 1.2
                            ' passes.
                            If R_Wert_Ist >= R_Wert_Soll Then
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

                Select Case .Nutzungsart
                    Case 0 'Dach
                        .Zone_Temp_Kuehlung = 0
                End Select

            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns monthly values for a tilt in degrees and an orientation code from -8 to 0. Each
    ''' month is interpolated linearly between the two tabulated tilts that bracket Neigung. The
    ''' January, July and September values come from the horizontal table up to 60° and from the
    ''' orientation's vertical table above that.
    ''' </summary>
    Public Function Strahlungsintensitaet(Neigung As Single, Himmelsrichtung As Single) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Try

            Dim Klimazone_Neigung As New Class_Structure.VarSolar
            Dim HEIZ_Januar As Single
            Dim KUEHL_Juli As Single
            Dim KUEHL_September As Single
            ' Vertical-surface values, filled only for non-horizontal orientations and used only
            ' when Neigung exceeds 60.
            Dim HEIZ_Januar_90 As Single
            Dim KUEHL_Juli_90 As Single
            Dim KUEHL_September_90 As Single
            ' Neigung_Liste_1 holds the width of the tilt bracket and Neigung_Liste_2 its lower
            ' bound. Klimazone_1 and Klimazone_2 are the tables at the lower and upper bound.
            Dim Neigung_Liste_1 As Single
            Dim Neigung_Liste_2 As Single
            Dim Klimazone_1 As Class_Structure.VarErgebnisse
            Dim Klimazone_2 As Class_Structure.VarErgebnisse


            ' Every orientation shares the flat table Solar_0 and the horizontal January, July and
            ' September values. Each supplies its own tables at 30, 45, 60 and 90 degrees plus its
            ' own vertical values.
            Select Case Himmelsrichtung
                ' Only Solar_0 and the horizontal values are set here. Berechnung passes Neigung 0
                ' for this code, and at 0 the interpolation formula reduces to the Solar_0 value.
                Case -8 'HOR
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                Case -7 'N
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.N.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.N.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.N.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.N.September
                Case -1 'NO
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.NO.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.NO.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.NO.September
                Case -3 'NW
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.NW.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.NW.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.NW.September
                Case -4 'O
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.O.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.O.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.O.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.O.September
                Case -6 'W
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.W.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.W.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.W.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.W.September
                Case 0 'SO
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.SO.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.SO.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.SO.September
                Case -2 'SW
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.SW.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.SW.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.SW.September
                Case -5 'S
                    Klimazone_Neigung.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone_Neigung.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Klimazone_Neigung.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Klimazone_Neigung.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Klimazone_Neigung.Solar_90 = Konstante.Klimazone.S.Solar_90
                    HEIZ_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KUEHL_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KUEHL_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    HEIZ_Januar_90 = Konstante.Strahlungsintensitaet.S.Januar
                    KUEHL_Juli_90 = Konstante.Strahlungsintensitaet.S.Juli
                    KUEHL_September_90 = Konstante.Strahlungsintensitaet.S.September
            End Select

            ' Strahlungsintensität
            If Neigung >= 0 And Neigung <= 30 Then
                ' The brackets are 0–30 (width 30, base 0), above 30–45 (15, 30), above 45–60 (15,
                ' 45) and above 60–90 (30, 60). A boundary tilt belongs to the lower bracket, so
                ' 30 yields Solar_30 exactly. A tilt outside 0 to 90 matches no bracket, leaving
                ' the width at 0 and both tables unassigned.
                Neigung_Liste_1 = 30
                Neigung_Liste_2 = 0
                Klimazone_1 = Klimazone_Neigung.Solar_0
                Klimazone_2 = Klimazone_Neigung.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then
                Neigung_Liste_1 = 15
                Neigung_Liste_2 = 30
                Klimazone_1 = Klimazone_Neigung.Solar_30
                Klimazone_2 = Klimazone_Neigung.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Neigung_Liste_1 = 15
                Neigung_Liste_2 = 45
                Klimazone_1 = Klimazone_Neigung.Solar_45
                Klimazone_2 = Klimazone_Neigung.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Neigung_Liste_1 = 30
                Neigung_Liste_2 = 60
                Klimazone_1 = Klimazone_Neigung.Solar_60
                Klimazone_2 = Klimazone_Neigung.Solar_90
            End If

            'Januar
            Ergebnis.Januar = Klimazone_1.Januar - (Klimazone_1.Januar - Klimazone_2.Januar) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            ' Worked value: Neigung 40 falls in the 30–45 bracket. With a Solar_30 January of 50
            ' and a Solar_45 January of 44, the result is 50 - (50 - 44) / 15 * (40 - 30) = 46. A
            ' negative result is made positive; the remaining months repeat this pattern
            ' independently.
            If Ergebnis.Januar < 0 Then Ergebnis.Januar = Ergebnis.Januar * -1
            'Februar
            Ergebnis.Februar = Klimazone_1.Februar - (Klimazone_1.Februar - Klimazone_2.Februar) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Februar < 0 Then Ergebnis.Februar = Ergebnis.Februar * -1
            'März
            Ergebnis.Maerz = Klimazone_1.Maerz - (Klimazone_1.Maerz - Klimazone_2.Maerz) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Maerz < 0 Then Ergebnis.Maerz = Ergebnis.Maerz * -1
            'April
            Ergebnis.April = Klimazone_1.April - (Klimazone_1.April - Klimazone_2.April) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.April < 0 Then Ergebnis.April = Ergebnis.April * -1
            'Mai
            Ergebnis.Mai = Klimazone_1.Mai - (Klimazone_1.Mai - Klimazone_2.Mai) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Mai < 0 Then Ergebnis.Mai = Ergebnis.Mai * -1
            'Juni
            Ergebnis.Juni = Klimazone_1.Juni - (Klimazone_1.Juni - Klimazone_2.Juni) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Juni < 0 Then Ergebnis.Juni = Ergebnis.Juni * -1
            'Juli
            Ergebnis.Juli = Klimazone_1.Juli - (Klimazone_1.Juli - Klimazone_2.Juli) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Juli < 0 Then Ergebnis.Juli = Ergebnis.Juli * -1
            'August
            Ergebnis.August = Klimazone_1.August - (Klimazone_1.August - Klimazone_2.August) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.August < 0 Then Ergebnis.August = Ergebnis.August * -1
            'September
            Ergebnis.September = Klimazone_1.September - (Klimazone_1.September - Klimazone_2.September) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.September < 0 Then Ergebnis.September = Ergebnis.September * -1
            'Oktober
            Ergebnis.Oktober = Klimazone_1.Oktober - (Klimazone_1.Oktober - Klimazone_2.Oktober) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Oktober < 0 Then Ergebnis.Oktober = Ergebnis.Oktober * -1
            'November
            Ergebnis.November = Klimazone_1.November - (Klimazone_1.November - Klimazone_2.November) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.November < 0 Then Ergebnis.November = Ergebnis.November * -1
            'Dezember
            Ergebnis.Dezember = Klimazone_1.Dezember - (Klimazone_1.Dezember - Klimazone_2.Dezember) / Neigung_Liste_1 * (Neigung - Neigung_Liste_2)
            If Ergebnis.Dezember < 0 Then Ergebnis.Dezember = Ergebnis.Dezember * -1

            ' The seasonal values switch at 60°: 0 to 60 inclusive takes the horizontal set, and
            ' anything above takes the vertical set, so 60 is horizontal and 60.5 vertical. A
            ' negative tilt matches neither case and leaves these three fields unset.
            Select Case Neigung
                Case 0 To 60
                    Ergebnis.Heiz_Januar = HEIZ_Januar
                    Ergebnis.Kuehl_Juli = KUEHL_Juli
                    Ergebnis.Kuehl_September = KUEHL_September
                Case Is > 60
                    Ergebnis.Heiz_Januar = HEIZ_Januar_90
                    Ergebnis.Kuehl_Juli = KUEHL_Juli_90
                    Ergebnis.Kuehl_September = KUEHL_September_90
            End Select

        Catch ex As Exception

        End Try
        ' This is also reached after a caught exception, because the handler does nothing and
        ' falls through to return whatever Ergebnis holds at that point.
        Return Ergebnis
    End Function
End Class
