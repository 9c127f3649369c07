''' <summary>
''' Computes the heat-loss, labelling and solar values for one wall, reading its inputs from the
''' VarBT record in DLL_Bauteil and writing every result back into that same record. The caller
''' fills Konstante, DLL_Bauteil, DLL_UWB and DLL_Energieeinsparverordnung, then calls Berechnung.
''' Berechnung first clears the result fields, then, for an active and named wall, works through
''' these steps in order: usage-dependent labels and zone, surface resistances, reduction factor,
''' orientation texts, actual and reference heat-transfer sums, the U-value and minimum-insulation
''' checks, and the cooling zone temperature. Strahlungsintensitaet turns a tilt and an orientation
''' into monthly radiation values by interpolating between the tabulated tilts 0, 30, 45, 60 and 90
''' degrees held in Konstante.
''' </summary>
Public Class Class_WB_Bauteil_Wand

#Region "Globale Variablen allgemein"
    ' Variable zur Übergabe der Konstanten aus der Auszeichnung!'
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
#End Region

#Region "Eingabe aus Auszeichnung"
    ' Variable mit den Eingabeparametern für dieses Bauteil!'
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    ' Variablen mit den Eingabegrößen, welche unabhängig vom Bauteil sind!'
    Public DLL_UWB As Single
    ' Variable für die Auswahl der Energieeinsparverordnung!'
    Public DLL_Energieeinsparverordnung As Integer
#End Region


    Public Sub Clear()
        ' Prozedur zur Leerung des Bauteils!'
    End Sub


    ''' <summary>
    ''' Runs the whole wall calculation in place on DLL_Bauteil, so after it returns the caller
    ''' reads the results from that field. Several later steps depend on Zone_Bauteillage and FX set
    ''' by earlier Select blocks, so the order of the blocks matters. Konstante must already hold
    ''' the climate tables, because the call to Strahlungsintensitaet reads them.
    ''' </summary>
    Public Sub Berechnung()
        ' Prozedur zur Durchführung der gesamten Berechnungen!'

        ' Verweis auf Variable vom Typ VarBT'
        With DLL_Bauteil

            ' Verweis auf ausgewählte Energieeinsparverordnung
            Select Case DLL_Energieeinsparverordnung
                Case 5, 6
                    '***************************************************
                    '* Energieeinsparverordnung 2009 & 2013   *
                    '***************************************************
                    ' Nichts
                Case 8, 10, 12
                    '***************************************************
                    '* Energieeinsparverordnung               *
                    '* vom 02.12.2015                         *
                    '***************************************************
                    ' Nichts
                Case 14
                    '***************************************************
                    '* Gebäudeenergiegesetz                   *
                    '***************************************************
                    ' Nichts
            End Select

            ' Temporäre Variablen!'
            ' This call uses the same tilt and direction as the actual value, so the reference
            ' radiation always equals the actual radiation.
            Dim Strahlungsintensitaet_Referenz As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Mindestwaermeschutz_UWert_Soll As Single

            ' Löschen der Bauteilergebnisse!'
            .UA = 0
            ' The results are reset before the activity check, so a wall that has been switched
            ' off or left unnamed since the last run reports zeros and empty labels, not the
            ' values from that run.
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

            ' Wenn Bauteil existiert, dann führe die Berechnung aus!'
            If .Aktiv = True And .Bezeichnung <> "" Then

                ' Beschriftung durchführen!'
                Select Case .Nutzungsart
                    ' Nutzungsart selects both the display text and Zone_Bauteillage. Zone 1
                    ' covers usages 0, 3, 4 and 5, zone 2 covers usage 6, and zone 3 covers usages
                    ' 1 and 2. Zone_Bauteillage then drives RSI/RSE, Medium_XML and
                    ' Zone_Bauteillage_Lang further down. A Nutzungsart outside 0 to 6 matches no
                    ' case, so Zone_Bauteillage keeps whatever value it already had.
                    Case 0      ' Wohnen, Nutzungsengität'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_1
                        .Zone_Bauteillage = 1
                    Case 1      ' Nicht Wohnen, Spitzboden'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_2
                        .Zone_Bauteillage = 3
                    Case 2      ' Nicht Wohnen, Treppenraum'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_3
                        .Zone_Bauteillage = 3
                    Case 3      ' Nicht Wohnen, Wintergarten'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_4
                        ' Appends the Wintergarten number to the name, so Wintergarten 2 gives the
                        ' suffix " [WG 2]". Usages 4 and 5 build the same suffix.
                        .Bezeichnungszusatz = " [WG " & CStr(.Wintergarten) & "]"
                        .Zone_Bauteillage = 1
                    Case 4      ' Nicht Wohnen, Tiefgarage'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_5
                        .Bezeichnungszusatz = " [WG " & CStr(.Wintergarten) & "]"
                        .Zone_Bauteillage = 1
                    Case 5      ' Nicht Wohnen, Nebenraum'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_6
                        .Bezeichnungszusatz = " [WG " & CStr(.Wintergarten) & "]"
                        .Zone_Bauteillage = 1
                    Case 6      ' Nicht Wohnen, Theater'
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Wand_Nutzung_7
                        .Zone_Bauteillage = 2
                End Select

                ' Bauteilverfahren durchführen!'
                If .Bauteilaufbauten = False Then
                    ' These surface resistances are used only when no layer build-up exists. Zones
                    ' 1 and 3 both get 0.13 inside and 0.04 outside, while zone 2 gets 0.04 on
                    ' both faces. They feed the R-value check in the minimum-insulation block.
                    Select Case .Zone_Bauteillage
                        Case 1      ' Ohne Zone'
                            .RSI = 0.13
                            .RSE = 0.04
                        Case 2      ' Zone B'
                            .RSI = 0.04
                            .RSE = 0.04
                        Case 3      ' Zone U oder A'
                            .RSI = 0.13
                            .RSE = 0.04
                    End Select
                Else
                    ' With a layer build-up, both resistances come from the build-up, so the
                    ' zone-based defaults above are not applied.
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If
                ' With a layer build-up, its calculated U-value overwrites the entered .UWert.
                ' Every later loss sum and check uses whichever value ends up here.
                If .Bauteilaufbauten = False Then
                    ' .UWert ist Eingabe'
                Else
                    ' .UWert ergibt sich durch das Bauteilverfahren!'
                    .UWert = .UWert_Bauteilaufbauten
                End If

                ' Abminderungsfaktor F_X nach DIN EN ISO 13789!'
                Select Case .Nutzungsart
                    Case 0      ' Wohnen, Nutzungsengität'
                        ' FX scales the transmission loss by the usage of the adjoining space. A
                        ' full loss (1) applies to usages 0 and 6, and reduced factors from 0.5 to
                        ' 0.8 apply to the unheated neighbour types. FX is used in FXUA, FXUA_UWB
                        ' and their reference and EnEV variants.
                        .FX = 1
                    Case 1      ' Nicht Wohnen, Spitzboden'
                        .FX = 0.5
                    Case 2      ' Nicht Wohnen, Treppenraum'
                        .FX = 0.8
                    Case 3      ' Nicht Wohnen, Wintergarten'
                        .FX = 0.8
                    Case 4      ' Nicht Wohnen, Tiefgarage'
                        .FX = 0.7
                    Case 5      ' Nicht Wohnen, Nebenraum'
                        .FX = 0.5
                    Case 6      ' Nicht Wohnen, Theater'
                        .FX = 1
                End Select

                ' Bestimmung der Himmelsrichtung!'
                Select Case .Nutzungsart
                    ' Orientation texts are set only for usages 0, 3, 4 and 5, the zone-1 walls.
                    ' For usages 1, 2 and 6, Himmelsrichtung_Kurz and Himmelsrichtung_Lang stay
                    ' empty from the reset, and only the XML value is set to "N". The radiation
                    ' call further down still uses the real orientation for every usage.
                    Case 0, 3, 4, 5
                        ' The stored direction and its offset are added and compared directly with
                        ' the Ausrichtung members, with no wrap-around. A sum that matches no
                        ' member selects no case, and the short and long texts stay empty.
                        Select Case (.Himmelsrichtung + .Himmelsrichtung_Offset)
                            Case DLL_Structure.Class_Structure.Ausrichtung.Nord
                                ' Nordseite'
                                .Himmelsrichtung_Kurz = "N"
                                .Himmelsrichtung_XML = "N"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord
                            Case DLL_Structure.Class_Structure.Ausrichtung.West
                                ' Westseite'
                                .Himmelsrichtung_Kurz = "W"
                                .Himmelsrichtung_XML = "W"
                                .Himmelsrichtung_Lang = My.Settings.HR_West
                            Case DLL_Structure.Class_Structure.Ausrichtung.Sued
                                ' Südseite'
                                .Himmelsrichtung_Kurz = "S"
                                .Himmelsrichtung_XML = "S"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued
                            Case DLL_Structure.Class_Structure.Ausrichtung.Ost
                                ' Ostseite'
                                .Himmelsrichtung_Kurz = "O"
                                .Himmelsrichtung_XML = "O"
                                .Himmelsrichtung_Lang = My.Settings.HR_Ost
                            Case DLL_Structure.Class_Structure.Ausrichtung.NordWest
                                ' NordWestseite'
                                .Himmelsrichtung_Kurz = "NW"
                                .Himmelsrichtung_XML = "NW"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                            Case DLL_Structure.Class_Structure.Ausrichtung.SuedWest
                                ' SuedWestseite'
                                .Himmelsrichtung_Kurz = "SW"
                                .Himmelsrichtung_XML = "SW"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                            Case DLL_Structure.Class_Structure.Ausrichtung.NordOst
                                ' NordOstseite'
                                .Himmelsrichtung_Kurz = "NO"
                                .Himmelsrichtung_XML = "NO"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                            Case DLL_Structure.Class_Structure.Ausrichtung.SuedOst
                                ' SuedOstseite'
                                .Himmelsrichtung_Kurz = "SO"
                                .Himmelsrichtung_XML = "SO"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                        End Select
                    Case 1, 2, 6
                        ' Standard ist Norden'
                        .Himmelsrichtung_XML = "N"
                End Select

                ' Medium angrenzender Bereich'
                Select Case .Zone_Bauteillage
                    ' Zone 1 borders outside air; zones 2 and 3 border indoor air. The result only
                    ' fills the XML medium text.
                    Case 1
                        ' Medium ist Außenluft'
                        .Medium_XML = "Aussenluft"
                    Case 2, 3
                        ' Medium ist Raumluft'
                        .Medium_XML = "Raumluft"
                End Select

                ' Lichtkuppel'
                .Lichtkuppel_XML = "false"

                ' Vorhangsfassade'
                .Vorhangfassade_XML = "false"

                ' Opakzustand anpassen!'
                Select Case .Opak
                    ' Opak 0 and 1 map to the two configured labels. Any other value leaves
                    ' Opak_Lang empty from the reset.
                    Case 0
                        ' Nein'
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                    Case 1
                        ' Ja'
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                End Select

                ' Opake Materialart (Farbe)
                Select Case .Opak_Material
                    ' Maps the colour index of an opaque surface to its radiation absorption
                    ' coefficient. An index without a case leaves Strahlungsabsorptionsgrad at the
                    ' value it already had, because this field is not part of the reset above.
                    Case 0
                        ' mittel'
                        .Strahlungsabsorptionsgrad = 0.4
                    Case 1
                        ' schwarz'
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 2
                        ' mittelbraun'
                        .Strahlungsabsorptionsgrad = 0.8
                    Case 3
                        ' mittelschwarzgruen'
                        .Strahlungsabsorptionsgrad = 0.8
                    Case 4
                        ' mittelrot'
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 5
                        ' mittelblau'
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 6
                        ' hellbraun'
                        .Strahlungsabsorptionsgrad = 0.8
                    Case 7
                        ' hellrot'
                        .Strahlungsabsorptionsgrad = 0.2
                    Case 8
                        ' mittelgrau'
                        .Strahlungsabsorptionsgrad = 0.6
                    Case 10
                        ' weiss'
                        .Strahlungsabsorptionsgrad = 0.6
                End Select

                ' Bestimmung des Formfaktors!'
                If .Neigung > 45 Then
                    ' Neigung größer 45°'
                    .Formfaktor = 0.5
                Else
                    ' Neigung 45° und kleiner'
                    .Formfaktor = 1
                End If

                ' Gibt Bauteillage an'
                Select Case .Zone_Bauteillage
                    ' Builds the position label from Zone1 plus the neighbour. For example, Zone1
                    ' "Z1" gives "Z1 / A" for zone 1, "Z1 / U" for zone 3, and "Z1 / " followed by
                    ' Zone2 for zone 2.
                    Case 1
                        ' ohne Zone, an Außenluft'
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & "A"
                    Case 2
                        ' Zone B'
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        ' Zone U und A'
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & "U"
                End Select

                ' Berechnung'
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB
                .FXUA = .UA * .FX
                ' FXUA_UWB reduces both the U-value part and the UWB surcharge by FX. With the
                ' numbers above and FX 0.5, that gives (4.8 + 0.8) * 0.5 = 2.8.
                .FXUA_UWB = ((.Flaeche - .Abzugsflaeche) * .UWert + (.Flaeche - .Abzugsflaeche) * DLL_UWB) * .FX
                ' The EnEV variant reduces only the U-value part by FX and adds the full
                ' surcharge. With the same numbers it gives 4.8 * 0.5 + 0.8 = 3.2, compared with
                ' 2.8 for FXUA_UWB.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' Strahlungsintensitäten'
                ' Aktuelle'
                .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
                ' Referenz'
                Select Case .Nutzungsart
                    ' Fixed reference U-values per usage for the reference building. Usage 0 uses
                    ' 0.28, usage 2 uses 0.2, and every other usage uses 0.35. A Nutzungsart
                    ' outside 0 to 6 leaves UWert_Referenz at the 0 set by the reset.
                    Case 0      ' Wohnen, Nutzungsebene'
                        .UWert_Referenz = 0.28
                    Case 1      ' Nicht Wohnen, Spitzboden'
                        .UWert_Referenz = 0.35
                    Case 2      ' Nicht Wohnen, Treppenraum'
                        .UWert_Referenz = 0.2
                    Case 3, 4, 5      ' Nicht Wohnen, Wintergarten'
                        .UWert_Referenz = 0.35
                    Case 6      ' Nicht Wohnen, Theater'
                        .UWert_Referenz = 0.35
                End Select
                ' 0.05 plays the role for the reference values that DLL_UWB plays for the actual
                ' values, as the per-area surcharge on the net area.
                Mindestwaermeschutz_UWert_Soll = 0.05
                ' Mirrors the actual-value sums with UWert_Referenz. For example, a net area of
                ' 16, usage 0 (0.28) and FX 1 give UA_Referenz = 4.48, UWB_Referenz = 0.8 and
                ' UA_UWB_Referenz = 5.28.
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * Mindestwaermeschutz_UWert_Soll
                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * Mindestwaermeschutz_UWert_Soll
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz + _
                            (.Flaeche - .Abzugsflaeche) * Mindestwaermeschutz_UWert_Soll) * .FX
                ' As with the actual values, only the U-value part is multiplied by FX here, and
                ' the full 0.05 surcharge is added after that.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + _
                                           (.Flaeche - .Abzugsflaeche) * Mindestwaermeschutz_UWert_Soll
                ' Strahlungsintensitäten'
                Strahlungsintensitaet_Referenz = Strahlungsintensitaet(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset)
                ' Aktuelle'
                .Strahlungsintensitaet_Referenz = Strahlungsintensitaet_Referenz

                ' Bauteilverfahren nach EnEV'
                Select Case .Bauteilverfahren
                    ' Bauteilverfahren 0 reports only the actual U-value with no requirement.
                    ' Values 1 to 5 all test against the same limit, 0.24. The values are
                    ' formatted to two decimals in the current culture.
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 1, 2, 3, 4, 5
                        Dim UWert_max As Single
                        UWert_max = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_max, 2).ToString
                        ' The comparison uses the unrounded U-value. For example, 0.24 passes
                        ' ("erfüllt"), while 0.25 fails ("nicht erfüllt").
                        If .UWert <= UWert_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                ' Mindestwärmeschutz'
                If .UWert > 0 Then
                    Dim RWert As Single
                    ' The thermal resistance of the layers is the total resistance minus both
                    ' surface resistances. For example, UWert 0.5 with RSI 0.13 and RSE 0.04 gives
                    ' 2 - 0.17 = 1.83.
                    RWert = 1 / (.UWert) - .RSI - .RSE
                    Select Case .Nutzungsart
                        Case 0, 1, 2
                            ' Usages 0, 1 and 2 must reach R 1.2, so the 1.83 from the example
                            ' passes. Usage 6 matches neither case in this Select, so its three
                            ' Mindestwaermeschutz fields keep the values they already had.
                            Dim R_min As Single = 1.2
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(RWert, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(R_min, 2).ToString
                            If RWert >= R_min Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                        ' Walls toward the wintergarden, garage and ancillary-room usages are
                        ' reported as having no minimum-insulation requirement, so no R-value is
                        ' shown.
                        Case 3, 4, 5
                            .Mindestwaermeschutz_RWert_Ist = "-"
                            .Mindestwaermeschutz_RWert_Soll = "-"
                            .Mindestwaermeschutz_Bewertung = "Keine Anforderung"
                    End Select
                Else
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If

                ' Raumlufttemperaturen'
                Select Case .Nutzungsart
                    ' Sets the adjoining zone temperature used for cooling. Usages 0 and 6 give 0,
                    ' the stairwell gives 35, and every other unheated neighbour gives 30.
                    Case 0      ' Wohnen, Nutzungsengität'
                        .Zone_Temp_Kuehlung = 0
                    Case 1      ' Nicht Wohnen, Spitzboden'
                        .Zone_Temp_Kuehlung = 30
                    Case 2      ' Nicht Wohnen, Treppenraum'
                        .Zone_Temp_Kuehlung = 35
                    Case 3      ' Nicht Wohnen, Wintergarten'
                        .Zone_Temp_Kuehlung = 30
                    Case 4      ' Nicht Wohnen, Tiefgarage'
                        .Zone_Temp_Kuehlung = 30
                    Case 5      ' Nicht Wohnen, Nebenraum'
                        .Zone_Temp_Kuehlung = 30
                    Case 6      ' Nicht Wohnen, Theater'
                        .Zone_Temp_Kuehlung = 0
                End Select

            End If      ' Ende der Berechnung!'

        End With

    End Sub


    ''' <summary>
    ''' Returns twelve monthly radiation values for a surface with the given tilt in degrees and
    ''' orientation. They are interpolated linearly between the two tabulated tilts around the
    ''' input. The January, July and September values for heating and cooling are taken unchanged
    ''' from the horizontal table or from the orientation table, depending on the tilt. All tables
    ''' are read from Konstante, which must be filled before the call.
    ''' </summary>
    Public Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As DLL_Structure.Class_Structure.VarErgebnisse


        ' Temporäre Variable für die Strahlungsintensitäten!'
        Dim Aktuelle_Strahlungsintensitaet As DLL_Structure.Class_Structure.VarErgebnisse = Nothing
        ' Temporäre Variable für die Solarkonstanten!'
        Dim Klimazone As DLL_Structure.Class_Structure.VarSolar = Nothing
        Dim Heiz_Winter_Horizontal As Single, Kuehl_Sommer1_Horizontal As Single, Kuehl_Sommer2_Horizontal As Single
        Dim Heiz_Winter_Vertikal As Single, Kuehl_Sommer1_Vertikal As Single, Kuehl_Sommer2_Vertikal As Single
        ' Hilfsvariablen für die Neigungsmatrix!'
        Dim Strahlungsintensitaet_Delta_Neigung As Single, Strahlungsintensitaet_Bezugsneigung As Single
        ' Hilfsfunktionen für die Neigungsmatrix!'
        Dim Klimazone_Delta_Neigung As DLL_Structure.Class_Structure.VarErgebnisse = Nothing, F1 As DLL_Structure.Class_Structure.VarErgebnisse = Nothing

        ' Any exception ends the processing, and the result is returned as far as it was filled.
        ' Fields not yet reached keep their default values.
        Try

            ' Bestimmung der Himmelsrichtung
            Select Case Himmelsrichtung
                ' Each orientation case copies that direction's tabulated values for 30, 45, 60
                ' and 90 degrees into Klimazone. Solar_0 comes from the same shared table in every
                ' case, so a flat surface gets one value regardless of orientation. The horizontal
                ' January, July and September values are also the same in every case, and only the
                ' vertical ones change with the direction.
                Case DLL_Structure.Class_Structure.Ausrichtung.Nord
                    ' Nordseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.N.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.N.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.N.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.N.September
                Case DLL_Structure.Class_Structure.Ausrichtung.NordOst
                    ' Nordostseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.NO.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.NO.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.NO.September
                Case DLL_Structure.Class_Structure.Ausrichtung.NordWest
                    ' Nordwestseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.NW.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.NW.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.NW.September
                Case DLL_Structure.Class_Structure.Ausrichtung.Ost
                    ' Ostseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.O.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.O.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.O.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.O.September
                Case DLL_Structure.Class_Structure.Ausrichtung.West
                    ' Westseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.W.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.W.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.W.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.W.September
                Case DLL_Structure.Class_Structure.Ausrichtung.SuedOst
                    ' Südostseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.SO.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.SO.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.SO.September
                Case DLL_Structure.Class_Structure.Ausrichtung.SuedWest
                    ' Südwestseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.SW.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.SW.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.SW.September
                Case DLL_Structure.Class_Structure.Ausrichtung.Sued
                    ' Südseite'
                    ' Klimawerte'
                    Klimazone.Solar_0 = Konstante.Klimazone.Solar_0
                    Klimazone.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Klimazone.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Klimazone.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Klimazone.Solar_90 = Konstante.Klimazone.S.Solar_90
                    ' Strahlungsintensität aus der Neigung bestimmen!'
                    Heiz_Winter_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Kuehl_Sommer1_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Kuehl_Sommer2_Horizontal = Konstante.Strahlungsintensitaet.Horizontal.September
                    Heiz_Winter_Vertikal = Konstante.Strahlungsintensitaet.S.Januar
                    Kuehl_Sommer1_Vertikal = Konstante.Strahlungsintensitaet.S.Juli
                    Kuehl_Sommer2_Vertikal = Konstante.Strahlungsintensitaet.S.September
            End Select

            ' Matrix-Block aus den Strahlungsintensitäten (Degressionsverfahren)'
            If Neigung >= 0 And Neigung <= 30 Then
                ' The four blocks select the tilt interval that encloses Neigung. Together they
                ' cover 0 to 90 degrees. Each block sets the interval width, its lower tilt, the
                ' table at the lower tilt (Klimazone_Delta_Neigung) and the table at the upper
                ' tilt (F1). The boundaries belong to the lower interval: 30 uses the 0 to 30
                ' block, and 45 uses the 30 to 45 block.
                Strahlungsintensitaet_Delta_Neigung = 30
                Strahlungsintensitaet_Bezugsneigung = 0
                Klimazone_Delta_Neigung = Klimazone.Solar_0
                F1 = Klimazone.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then
                Strahlungsintensitaet_Delta_Neigung = 15
                Strahlungsintensitaet_Bezugsneigung = 30
                Klimazone_Delta_Neigung = Klimazone.Solar_30
                F1 = Klimazone.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Strahlungsintensitaet_Delta_Neigung = 15
                Strahlungsintensitaet_Bezugsneigung = 45
                Klimazone_Delta_Neigung = Klimazone.Solar_45
                F1 = Klimazone.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Strahlungsintensitaet_Delta_Neigung = 30
                Strahlungsintensitaet_Bezugsneigung = 60
                Klimazone_Delta_Neigung = Klimazone.Solar_60
                F1 = Klimazone.Solar_90
            End If

            ' HeizWinter'
            Aktuelle_Strahlungsintensitaet.Januar = Klimazone_Delta_Neigung.Januar - (Klimazone_Delta_Neigung.Januar - F1.Januar) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            ' A negative interpolated value is turned positive, so -3 becomes 3. The same step
            ' follows every month.
            If Aktuelle_Strahlungsintensitaet.Januar < 0 Then
                Aktuelle_Strahlungsintensitaet.Januar = Aktuelle_Strahlungsintensitaet.Januar * -1
            End If
            Aktuelle_Strahlungsintensitaet.Februar = Klimazone_Delta_Neigung.Februar - (Klimazone_Delta_Neigung.Februar - F1.Februar) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Februar < 0 Then
                Aktuelle_Strahlungsintensitaet.Februar = Aktuelle_Strahlungsintensitaet.Februar * -1
            End If
            Aktuelle_Strahlungsintensitaet.Maerz = Klimazone_Delta_Neigung.Maerz - (Klimazone_Delta_Neigung.Maerz - F1.Maerz) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Maerz < 0 Then
                Aktuelle_Strahlungsintensitaet.Maerz = Aktuelle_Strahlungsintensitaet.Maerz * -1
            End If

            ' Sommer1'
            Aktuelle_Strahlungsintensitaet.April = Klimazone_Delta_Neigung.April - (Klimazone_Delta_Neigung.April - F1.April) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.April < 0 Then
                Aktuelle_Strahlungsintensitaet.April = Aktuelle_Strahlungsintensitaet.April * -1
            End If
            Aktuelle_Strahlungsintensitaet.Mai = Klimazone_Delta_Neigung.Mai - (Klimazone_Delta_Neigung.Mai - F1.Mai) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Mai < 0 Then
                Aktuelle_Strahlungsintensitaet.Mai = Aktuelle_Strahlungsintensitaet.Mai * -1
            End If
            Aktuelle_Strahlungsintensitaet.Juni = Klimazone_Delta_Neigung.Juni - (Klimazone_Delta_Neigung.Juni - F1.Juni) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Juni < 0 Then
                Aktuelle_Strahlungsintensitaet.Juni = Aktuelle_Strahlungsintensitaet.Juni * -1
            End If
            Aktuelle_Strahlungsintensitaet.Juli = Klimazone_Delta_Neigung.Juli - (Klimazone_Delta_Neigung.Juli - F1.Juli) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Juli < 0 Then
                Aktuelle_Strahlungsintensitaet.Juli = Aktuelle_Strahlungsintensitaet.Juli * -1
            End If

            ' Sommer2'
            Aktuelle_Strahlungsintensitaet.August = Klimazone_Delta_Neigung.August - (Klimazone_Delta_Neigung.August - F1.August) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.August < 0 Then
                Aktuelle_Strahlungsintensitaet.August = Aktuelle_Strahlungsintensitaet.August * -1
            End If
            Aktuelle_Strahlungsintensitaet.September = Klimazone_Delta_Neigung.September - (Klimazone_Delta_Neigung.September - F1.September) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.September < 0 Then
                Aktuelle_Strahlungsintensitaet.September = Aktuelle_Strahlungsintensitaet.September * -1
            End If

            ' HeizWinter'
            Aktuelle_Strahlungsintensitaet.Oktober = Klimazone_Delta_Neigung.Oktober - (Klimazone_Delta_Neigung.Oktober - F1.Oktober) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Oktober < 0 Then
                Aktuelle_Strahlungsintensitaet.Oktober = Aktuelle_Strahlungsintensitaet.Oktober * -1
            End If
            Aktuelle_Strahlungsintensitaet.November = Klimazone_Delta_Neigung.November - (Klimazone_Delta_Neigung.November - F1.November) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.November < 0 Then
                Aktuelle_Strahlungsintensitaet.November = Aktuelle_Strahlungsintensitaet.November * -1
            End If
            ' All twelve months repeat the same expression. A change to the interpolation
            ' therefore has to be made in each of the twelve statements, or the months will
            ' disagree.
            Aktuelle_Strahlungsintensitaet.Dezember = Klimazone_Delta_Neigung.Dezember - (Klimazone_Delta_Neigung.Dezember - F1.Dezember) / Strahlungsintensitaet_Delta_Neigung * (Neigung - Strahlungsintensitaet_Bezugsneigung)
            If Aktuelle_Strahlungsintensitaet.Dezember < 0 Then
                Aktuelle_Strahlungsintensitaet.Dezember = Aktuelle_Strahlungsintensitaet.Dezember * -1
            End If

            ' Zwischenausgabe der Horizontalen Strahlungsintensität'
            Select Case Neigung
                ' Tilts from 0 to 60 inclusive take the horizontal January, July and September
                ' values, and anything above 60 takes the values for this orientation. A negative
                ' tilt matches neither case, so these three fields keep their default values.
                Case 0 To 60
                    ' Strahlungsintensität abhängig von der Neigung ist Horizontal'
                    Aktuelle_Strahlungsintensitaet.Heiz_Januar = Heiz_Winter_Horizontal
                    Aktuelle_Strahlungsintensitaet.Kuehl_Juli = Kuehl_Sommer1_Horizontal
                    Aktuelle_Strahlungsintensitaet.Kuehl_September = Kuehl_Sommer2_Horizontal
                Case Is > 60
                    ' Strahlungsintensität abhängig von der Neigung ist Vertikal'
                    Aktuelle_Strahlungsintensitaet.Heiz_Januar = Heiz_Winter_Vertikal
                    Aktuelle_Strahlungsintensitaet.Kuehl_Juli = Kuehl_Sommer1_Vertikal
                    Aktuelle_Strahlungsintensitaet.Kuehl_September = Kuehl_Sommer2_Vertikal
            End Select
        Catch ex As Exception
        End Try
        ' Berechnung stores the returned record in .Strahlungsintensitaet and, through a second
        ' call with the same arguments, in .Strahlungsintensitaet_Referenz.
        Return Aktuelle_Strahlungsintensitaet

    End Function


End Class
