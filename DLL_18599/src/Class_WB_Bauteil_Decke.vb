''' <summary>
''' Computes derived heat-transfer values, labels and ratings for the single record held in
''' DLL_Bauteil, and writes every result back into that same record. Berechnung first zeroes or
''' blanks the result fields. For an active record with a non-empty Bezeichnung, it then derives
''' labels, surface resistances, FX, absorption and form factors and zone texts from the record's
''' coded choices. After that it computes area-weighted products, a reference set with fixed U
''' values, and pass/fail texts. Strahlungsintensitaet interpolates monthly values from the tables
''' in Konstante by tilt and direction code, and Berechnung calls it for both the actual and the
''' reference field. Konstante, DLL_Bauteil and DLL_UWB must be assigned before Berechnung runs.
''' </summary>
Public Class Class_WB_Bauteil_Decke

    ''' <summary>
    ''' Supplies the Klimazone and Strahlungsintensitaet tables that the Strahlungsintensitaet
    ''' function reads, so it must be filled before Berechnung, which calls that function.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Both input and output of Berechnung. Coded choices such as Nutzungsart, Opak_Material,
    ''' Neigung and Himmelsrichtung are read from it, and all derived values are written back into
    ''' it, so the caller reads the results from this same field afterwards.
    ''' </summary>
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    ''' <summary>
    ''' Per-area surcharge added in the actual UA_UWB, UWB and FX products. The reference products
    ''' use a fixed 0.05 instead, so changing this field never moves any reference value.
    ''' </summary>
    Public DLL_UWB As Single
    Public DLL_Energieeinsparverordnung As Integer

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Fills the record's derived fields in dependency order. Nutzungsart sets Zone_Bauteillage
    ''' before the zone text and Medium blocks read it. RSI, RSE and UWert are settled before the
    ''' area products and the Rwert check. FX is set before any FX product. Moving a block above the
    ''' one it reads from would make it use values left over from the previous call.
    ''' </summary>
    Public Sub Berechnung()

        With DLL_Bauteil

            Select Case DLL_Energieeinsparverordnung

                Case 5, 6

                Case 8, 10, 12

                Case 14

            End Select

            ' Results are reset first, so an inactive or unnamed record ends with zeros and empty
            ' labels rather than values from an earlier run. Fields not listed here are not reset
            ' and keep their previous content in that case, for example Zone_Bauteillage,
            ' Strahlungsabsorptionsgrad and the Bauteilverfahren and Mindestwaermeschutz texts.
            .UA = 0
            .UA_UWB = 0
            ' FX is reset to 0. If Nutzungsart matches no case below, FX stays 0, and every FX
            ' product of both the actual and the reference set comes out 0.
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0

            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""

            ' For a computed record, RSI and RSE are always reassigned below, so this reset only
            ' matters for inactive or unnamed records.
            .RSI = 0
            .RSE = 0

            .UWert_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0

            ' These two hold the variant in which only the U term is scaled by FX and the
            ' surcharge is added unscaled.
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0

            .UWB = 0
            .UWB_Referenz = 0

            .Zone_Temp_Kuehlung = 0

            ' Only an active record with a non-empty Bezeichnung gets computed values. Otherwise
            ' the method ends in the reset state above.
            If .Aktiv = True Then
                If Not .Bezeichnung = "" Then

                    ' Holds the U-value limit for the Bauteilverfahren check further down. It is
                    ' assigned only in the cases 31 to 35.
                    Dim Bauteil As Single

                    ' Per-area surcharge for the reference set. It is fixed at 0.05 further down
                    ' rather than taken from DLL_UWB.
                    Dim UWB_Referenz As Single
                    Dim Strahlungsintensitaet_Referenz As DLL_Structure.Class_Structure.VarErgebnisse

                    ' ============================================================================================================
                    ' Nutzungsart
                    ' ============================================================================================================
                    Select Case .Nutzungsart
                        ' Each Nutzungsart code picks a label from the application settings and
                        ' the Zone_Bauteillage code that later selects the zone suffix and the
                        ' Medium text. Codes 0 and 4 give zone 1, and codes 1 to 3 give zone 3.
                        ' Any other code leaves both fields as they were, since neither is reset
                        ' above.
                        Case 0
                            .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_1
                            .Zone_Bauteillage = 1
                        Case 1
                            .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_2
                            .Zone_Bauteillage = 3
                        Case 2
                            .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_3
                            .Zone_Bauteillage = 3
                        Case 3
                            .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_4
                            .Zone_Bauteillage = 3
                        Case 4
                            .Nutzungsart_Lang = My.Settings.Beschriftung_Decke_Nutzung_5
                            .Zone_Bauteillage = 1
                        Case Else

                    End Select

                    ' ============================================================================================================
                    ' Wärmeübergangswiderstände RSi & RSe
                    ' ============================================================================================================
                    If .Bauteilaufbauten = 0 Then
                        ' Without a Bauteilaufbauten reference, the fixed pair RSI 0.1 and RSE
                        ' 0.04 is used. Their sum of 0.14 is subtracted in the Rwert check further
                        ' down.
                        .RSI = 0.1
                        .RSE = 0.04
                    Else
                        ' With a Bauteilaufbauten reference, both resistances come from that
                        ' construction, which also supplies the U value in the next block.
                        .RSI = .RSI_Bauteilaufbauten
                        .RSE = .RSE_Bauteilaufbauten
                    End If

                    ' ============================================================================================================
                    ' U-Wert 
                    ' ============================================================================================================
                    If .Bauteilaufbauten = 0 Then

                    Else
                        ' UWert is overwritten only when a Bauteilaufbauten reference exists. With
                        ' 0, the record's own UWert as set by the caller feeds every product
                        ' below.
                        .UWert = .UWert_Bauteilaufbauten
                    End If

                    ' ============================================================================================================
                    ' Minderungsfaktor FX
                    ' ============================================================================================================
                    Select Case .Nutzungsart
                        ' FX by Nutzungsart is 1 for codes 0 and 4, 0.5 for 1, 0.35 for 2 and 0.8
                        ' for 3. It scales UA in FXUA and in all FX products of both the actual
                        ' and the reference set.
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
                        Case Else

                    End Select

                    ' ============================================================================================================
                    ' Opak
                    ' ============================================================================================================
                    Select Case .Opak
                        ' Opak only selects one of two labels from the settings. Any other code
                        ' leaves Opak_Lang empty from the reset.
                        Case 0
                            .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                        Case 1
                            .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                        Case Else

                    End Select

                    ' ============================================================================================================
                    ' Opako Material
                    ' ============================================================================================================
                    Select Case .Opak_Material

                        ' Maps Opak_Material to a Strahlungsabsorptionsgrad between 0.2 and 0.8.
                        ' Code 9 and codes above 10 fall through and keep the value from a
                        ' previous call, because this field is not reset.
                        Case 0
                            .Strahlungsabsorptionsgrad = 0.4        ' helle Wandoberfläche
                        Case 1
                            .Strahlungsabsorptionsgrad = 0.6        ' mittlere Wandoberfläche
                        Case 2
                            .Strahlungsabsorptionsgrad = 0.8        ' dunkle Wandoberfläche
                        Case 3
                            .Strahlungsabsorptionsgrad = 0.8
                        Case 4
                            .Strahlungsabsorptionsgrad = 0.6
                        Case 5
                            .Strahlungsabsorptionsgrad = 0.6
                        Case 6
                            .Strahlungsabsorptionsgrad = 0.8
                        Case 7
                            .Strahlungsabsorptionsgrad = 0.2        ' Fenster
                        Case 8
                            .Strahlungsabsorptionsgrad = 0.6        ' beidseitig begehbar
                        Case 10
                            .Strahlungsabsorptionsgrad = 0.6        ' beidseitig nicht begehbar
                        Case Else


                    End Select

                    ' ============================================================================================================
                    ' Formfaktor
                    ' ============================================================================================================
                    If .Neigung > 45 Then
                        ' Tilts above 45 give Formfaktor 0.5, while 45 and below give 1. For
                        ' example, Neigung 45 yields 1 and Neigung 46 yields 0.5.
                        .Formfaktor = 0.5
                    Else
                        .Formfaktor = 1
                    End If

                    ' ============================================================================================================
                    ' Zone_Bauteillage_Lang
                    ' ============================================================================================================
                    Select Case .Zone_Bauteillage
                        ' Builds the zone text from Zone1 plus a suffix: the literal A for code 1,
                        ' Zone2 for code 2 and the literal U for code 3. The Nutzungsart block
                        ' never sets code 2, so that branch applies only when Nutzungsart matched
                        ' no case and the stored value was already 2.
                        Case 1
                            .Zone_Bauteillage_Lang = .Zone1 & " / " & "A"
                        Case 2
                            .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                        Case 3
                            .Zone_Bauteillage_Lang = .Zone1 & " / " & "U"
                        Case Else

                    End Select

                    ' ============================================================================================================
                    ' Himmelsrichtung_XML
                    ' ============================================================================================================
                    .Himmelsrichtung_XML = "HOR"

                    ' ============================================================================================================
                    ' Medium_XML
                    ' ============================================================================================================
                    Select Case .Zone_Bauteillage
                        ' The Medium text follows the zone code: 1 gives Aussenluft, and 2 or 3
                        ' give Raumluft. Any other code leaves the previous text.
                        Case 1
                            .Medium_XML = "Aussenluft"
                        Case 2, 3
                            .Medium_XML = "Raumluft"
                    End Select

                    ' ============================================================================================================
                    ' Lichtkuppel_XML
                    ' ============================================================================================================
                    .Lichtkuppel_XML = "false"

                    ' ============================================================================================================
                    ' Vorhangfassade_XML
                    ' ============================================================================================================
                    .Vorhangfassade_XML = "false"

                    ' ============================================================================================================
                    ' UA
                    ' ============================================================================================================
                    .UA = (.Flaeche - .Abzugsflaeche) * .UWert

                    ' ============================================================================================================
                    ' UA + UWB
                    ' ============================================================================================================
                    .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                    ' ============================================================================================================
                    ' UWB
                    ' ============================================================================================================
                    .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB

                    ' ============================================================================================================
                    ' FX * UA
                    ' ============================================================================================================
                    .FXUA = .UA * .FX

                    ' ============================================================================================================
                    ' FX * (UA + UWB)
                    ' ============================================================================================================
                    .FXUA_UWB = ((.Flaeche - .Abzugsflaeche) * .UWert _
                                 + (.Flaeche - .Abzugsflaeche) * DLL_UWB) * .FX

                    ' ============================================================================================================
                    ' FX * UA + UWB
                    ' ============================================================================================================
                    .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX _
                                     + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                    ' ============================================================================================================
                    ' Strahlungsintensitäten
                    ' ============================================================================================================
                    .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung)

                    ' ============================================================================================================
                    ' Referenz UA
                    ' ============================================================================================================
                    Select Case .Nutzungsart
                        ' Reference U values by Nutzungsart are 0.28 for code 0, 0.35 for 1 and 2,
                        ' and 0.2 for 3 and 4, and an unknown code keeps the reset 0. They mirror
                        ' the actual products above, each built on the net area Flaeche minus
                        ' Abzugsflaeche. With net area 45, UWert 0.2, DLL_UWB 0.05 and FX 0.5, the
                        ' actual values are UA 9, UWB 2.25, UA_UWB 11.25, FXUA 4.5, FXUA_UWB 5.625
                        ' and FXUA_UWB_EnEV 6.75. The last differs because only its UA term is
                        ' scaled by FX.
                        Case 0
                            .UWert_Referenz = 0.28
                        Case 1, 2
                            .UWert_Referenz = 0.35
                        Case 3
                            .UWert_Referenz = 0.2
                        Case 4
                            .UWert_Referenz = 0.2
                        Case Else

                    End Select
                    ' The reference surcharge is a constant here, independent of DLL_UWB, so the
                    ' reference products vary only with area, Nutzungsart and FX.
                    UWB_Referenz = 0.05
                    ' The reference set uses the same formulas as the actual set, with
                    ' UWert_Referenz and the fixed surcharge. For Nutzungsart 1 (FX 0.5) and net
                    ' area 45, UA_Referenz is 15.75, UWB_Referenz 2.25, UA_UWB_Referenz 18,
                    ' FXUA_Referenz 7.875, FXUA_UWB_Referenz 9 and FXUA_UWB_Referenz_EnEV 10.125.
                    .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz

                    ' ============================================================================================================
                    ' Referenz UA + UWB
                    ' ============================================================================================================
                    .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz

                    ' ============================================================================================================
                    ' Referenz UWB
                    ' ============================================================================================================
                    .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB_Referenz

                    ' ============================================================================================================
                    ' Referenz FX * UA
                    ' ============================================================================================================
                    .FXUA_Referenz = .UA_Referenz * .FX

                    ' ============================================================================================================
                    ' Referenz FX * (UA + UWB)
                    ' ============================================================================================================
                    .FXUA_UWB_Referenz = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz _
                                          + (.Flaeche - .Abzugsflaeche) * UWB_Referenz) * .FX

                    ' ============================================================================================================
                    ' Referenz FX * UA + UWB
                    ' ============================================================================================================
                    .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX _
                                           + (.Flaeche - .Abzugsflaeche) * UWB_Referenz

                    ' ============================================================================================================
                    ' Strahlungsintensitäten
                    ' ============================================================================================================
                    Strahlungsintensitaet_Referenz = Strahlungsintensitaet(.Neigung, .Himmelsrichtung)
                    ' The reference intensity is computed from the same tilt and direction as
                    ' .Strahlungsintensitaet, so both fields end up with identical monthly values.
                    .Strahlungsintensitaet_Referenz = Strahlungsintensitaet_Referenz

                    ' ============================================================================================================
                    ' Anforderungen
                    ' ============================================================================================================
                    Select Case .Bauteilverfahren

                        ' Code 0 reports the actual U value without a limit, so Soll and Bewertung
                        ' show a dash.
                        Case 0

                            ' FormatNumber rounds to two decimals and uses the current culture's
                            ' separators, so these fields hold display text.
                            .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                            .Bauteilverfahren_UWert_Soll = "-"
                            .Bauteilverfahren_Bewertung = "-"

                        ' Codes 31, 33, 34 and 35 share the limit 0.24. The check uses <=, so a
                        ' UWert of exactly 0.24 is rated erfüllt and 0.25 is not.
                        Case 31, 33, 34, 35

                            Bauteil = 0.24

                            ' The comparison uses the unrounded UWert, so 0.244 displays as 0.24
                            ' in Ist but is still rated nicht erfüllt against 0.24.
                            .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                            .Bauteilverfahren_UWert_Soll = FormatNumber(Bauteil, 2).ToString

                            If .UWert <= Bauteil Then
                                .Bauteilverfahren_Bewertung = "erfüllt"
                            Else
                                .Bauteilverfahren_Bewertung = "nicht erfüllt"
                            End If

                        ' Code 32 uses the limit 0.5 with the same <= comparison, so UWert 0.45
                        ' passes and 0.55 fails.
                        Case 32

                            Bauteil = 0.5

                            .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                            .Bauteilverfahren_UWert_Soll = FormatNumber(Bauteil, 2).ToString

                            If .UWert <= Bauteil Then
                                .Bauteilverfahren_Bewertung = "erfüllt"
                            Else
                                .Bauteilverfahren_Bewertung = "nicht erfüllt"
                            End If

                        ' Any other code leaves all three Bauteilverfahren texts from the previous
                        ' call, since they are not reset at the start.
                        Case Else


                    End Select

                    ' ============================================================================================================
                    ' Mindestwärmeschutz DIN 4108-2-2013-02
                    ' ============================================================================================================
                    If .UWert > 0 Then

                        Dim Rwert As Single
                        Dim SollRwert As Single

                        ' Rwert is 1/UWert minus RSI and RSE. With UWert 0.5 and the default
                        ' resistances, that is 2 minus 0.14, which gives 1.86. The UWert > 0 guard
                        ' keeps this division away from zero and negative values.
                        Rwert = 1 / .UWert - .RSI - .RSE

                        Select Case .Nutzungsart

                            ' Nutzungsart 0 requires at least 1.2, so the 1.86 example is erfüllt.
                            ' A UWert of 0.8 gives 1.25 minus 0.14, which is 1.11, and is nicht
                            ' erfüllt.
                            Case 0
                                SollRwert = 1.2
                                ' Ist and Soll are stored as two-decimal text, while the
                                ' comparison uses the unrounded Rwert. A value of 1.196 therefore
                                ' displays as 1.20 yet is rated nicht erfüllt.
                                .Mindestwaermeschutz_RWert_Ist = FormatNumber(Rwert, 2).ToString
                                .Mindestwaermeschutz_RWert_Soll = FormatNumber(SollRwert, 2).ToString
                                If Rwert >= SollRwert Then
                                    .Mindestwaermeschutz_Bewertung = "erfüllt"
                                Else
                                    .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                                End If

                            ' Codes 1 to 4 require only 0.9, so the same UWert 0.8 with Rwert 1.11
                            ' passes. Any other Nutzungsart leaves the three Mindestwaermeschutz
                            ' texts unchanged.
                            Case 1, 2, 3, 4
                                SollRwert = 0.9
                                .Mindestwaermeschutz_RWert_Ist = FormatNumber(Rwert, 2).ToString
                                .Mindestwaermeschutz_RWert_Soll = FormatNumber(SollRwert, 2).ToString
                                If Rwert >= SollRwert Then
                                    .Mindestwaermeschutz_Bewertung = "erfüllt"
                                Else
                                    .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                                End If

                        End Select

                    Else
                        ' A zero or negative UWert is not inverted, and all three texts show a
                        ' dash instead.
                        .Mindestwaermeschutz_RWert_Ist = "-"
                        .Mindestwaermeschutz_RWert_Soll = "-"
                        .Mindestwaermeschutz_Bewertung = "-"
                    End If

                    ' ============================================================================================================
                    ' Zone_Temp_Kuehlung 
                    ' ============================================================================================================
                    Select Case .Nutzungsart
                        ' Zone_Temp_Kuehlung by Nutzungsart is 0 for codes 0 and 4, 30 for 1 and
                        ' 2, and 35 for 3. Other codes keep the 0 from the reset.
                        Case 0, 4
                            .Zone_Temp_Kuehlung = 0 ' Nicht Beheizt
                        Case 1
                            .Zone_Temp_Kuehlung = 30
                        Case 2
                            .Zone_Temp_Kuehlung = 30
                        Case 3
                            .Zone_Temp_Kuehlung = 35
                        Case Else

                    End Select

                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns monthly values for a surface. It picks the table set in Konstante that matches the
    ''' Himmelsrichtung code, then interpolates linearly between the two tabulated tilts that
    ''' bracket Neigung. It also fills the heating and cooling fields chosen by tilt. All fields are
    ''' written on the function's implicit return variable, so the caller receives whatever was
    ''' assigned when the function ends.
    ''' </summary>
    Public Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Any exception is caught and discarded, and the function then returns the result as
        ' filled up to that point.
        Try

            ' Holds the five tilt columns 0, 30, 45, 60 and 90 for the selected direction code.
            ' Solar_0 is taken from the same Klimazone.Solar_0 in every case.
            Dim Solar As DLL_Structure.Class_Structure.VarSolar

            ' Heating and cooling values from the horizontal table, used when Neigung is 0 to 60.
            Dim Strahlungsintensitaet_Horizontal_Heizung As Single
            Dim Strahlungsintensitaet_Horizontal_Kuehlung_Juli As Single
            Dim Strahlungsintensitaet_Horizontal_Kuehlung_September As Single

            ' Heating and cooling values from the sub-table matching the direction code, used when
            ' Neigung exceeds 60.
            Dim Strahlungsintensitaet_60_Heizung As Single
            Dim Strahlungsintensitaet_60_Kuehlung_Juli As Single
            Dim Strahlungsintensitaet_60_Kuehlung_September As Single

            ' Width and lower bound of the tilt band that contains Neigung, set by the band tests
            ' below.
            Dim Neigung_Schritt As Single
            Dim Neigung_Start As Single

            ' Tabulated monthly values at the lower and upper tilt of that band.
            Dim Himmelsrichtung_Kleiner As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Himmelsrichtung_Groesser As DLL_Structure.Class_Structure.VarErgebnisse

            ' Each of the eight direction codes, -7 through 0, selects one Klimazone sub-table and
            ' one Strahlungsintensitaet sub-table of the same name. The horizontal Januar, Juli
            ' and September values are loaded identically in every case.
            Select Case Himmelsrichtung

                Case -7

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.N.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.N.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.N.September

                Case -1

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.NO.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.NO.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.NO.September

                Case -3

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.NW.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.NW.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.NW.September

                Case -4

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.O.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.O.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.O.September

                Case -6

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.W.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.W.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.W.September

                Case 0

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.SO.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.SO.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.SO.September

                Case -2

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.SW.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.SW.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.SW.September

                Case -5

                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90

                    Strahlungsintensitaet_Horizontal_Heizung = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlungsintensitaet_Horizontal_Kuehlung_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlungsintensitaet_Horizontal_Kuehlung_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Strahlungsintensitaet_60_Heizung = Konstante.Strahlungsintensitaet.S.Januar
                    Strahlungsintensitaet_60_Kuehlung_Juli = Konstante.Strahlungsintensitaet.S.Juli
                    Strahlungsintensitaet_60_Kuehlung_September = Konstante.Strahlungsintensitaet.S.September

                ' Any other code leaves Solar and the six intensity locals at their default
                ' values.
                Case Else
                    ' Nicht sinnvoll
            End Select

            ' The bands are 0 to 30 with step 30, above 30 to 45 with step 15, above 45 to 60 with
            ' step 15, and above 60 to 90 with step 30. Each boundary belongs to the lower band,
            ' and at its top the interpolation lands exactly on the upper column. For example,
            ' Neigung 30 gives Solar_30 and Neigung 45 gives Solar_45.
            If Neigung >= 0 And Neigung <= 30 Then
                Neigung_Schritt = 30
                Neigung_Start = 0
                Himmelsrichtung_Kleiner = Solar.Solar_0
                Himmelsrichtung_Groesser = Solar.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then
                Neigung_Schritt = 15
                Neigung_Start = 30
                Himmelsrichtung_Kleiner = Solar.Solar_30
                Himmelsrichtung_Groesser = Solar.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Neigung_Schritt = 15
                Neigung_Start = 45
                Himmelsrichtung_Kleiner = Solar.Solar_45
                Himmelsrichtung_Groesser = Solar.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Neigung_Schritt = 30
                Neigung_Start = 60
                Himmelsrichtung_Kleiner = Solar.Solar_60
                Himmelsrichtung_Groesser = Solar.Solar_90
            End If

            ' =============================================================================================================================================
            ' Strahlungsintensitäten bei unterschiedlichen Neigungen
            ' =============================================================================================================================================
            Strahlungsintensitaet.Januar = Himmelsrichtung_Kleiner.Januar - (Himmelsrichtung_Kleiner.Januar - Himmelsrichtung_Groesser.Januar) / Neigung_Schritt * (Neigung - Neigung_Start)
            ' The line above computes lower minus (lower minus upper) divided by step, times
            ' (Neigung minus start). For Neigung 40 with lower 90 and upper 60, that is 90 minus
            ' 30/15 times 10, which gives 70. A negative result is negated here. The same
            ' interpolate-then-negate step repeats for each of the twelve months with the same
            ' band and offset.
            If Strahlungsintensitaet.Januar < 0 Then
                Strahlungsintensitaet.Januar = Strahlungsintensitaet.Januar * -1
            End If

            Strahlungsintensitaet.Februar = Himmelsrichtung_Kleiner.Februar - (Himmelsrichtung_Kleiner.Februar - Himmelsrichtung_Groesser.Februar) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Februar < 0 Then
                Strahlungsintensitaet.Februar = Strahlungsintensitaet.Februar * -1
            End If

            Strahlungsintensitaet.Maerz = Himmelsrichtung_Kleiner.Maerz - (Himmelsrichtung_Kleiner.Maerz - Himmelsrichtung_Groesser.Maerz) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Maerz < 0 Then
                Strahlungsintensitaet.Maerz = Strahlungsintensitaet.Maerz * -1
            End If

            Strahlungsintensitaet.April = Himmelsrichtung_Kleiner.April - (Himmelsrichtung_Kleiner.April - Himmelsrichtung_Groesser.April) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.April < 0 Then
                Strahlungsintensitaet.April = Strahlungsintensitaet.April * -1
            End If

            Strahlungsintensitaet.Mai = Himmelsrichtung_Kleiner.Mai - (Himmelsrichtung_Kleiner.Mai - Himmelsrichtung_Groesser.Mai) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Mai < 0 Then
                Strahlungsintensitaet.Mai = Strahlungsintensitaet.Mai * -1
            End If

            Strahlungsintensitaet.Juni = Himmelsrichtung_Kleiner.Juni - (Himmelsrichtung_Kleiner.Juni - Himmelsrichtung_Groesser.Juni) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Juni < 0 Then
                Strahlungsintensitaet.Juni = Strahlungsintensitaet.Juni * -1
            End If

            ' Juli and September here are interpolated by tilt. Kuehl_Juli and Kuehl_September
            ' below are instead taken unchanged from a table.
            Strahlungsintensitaet.Juli = Himmelsrichtung_Kleiner.Juli - (Himmelsrichtung_Kleiner.Juli - Himmelsrichtung_Groesser.Juli) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Juli < 0 Then
                Strahlungsintensitaet.Juli = Strahlungsintensitaet.Juli * -1
            End If

            Strahlungsintensitaet.August = Himmelsrichtung_Kleiner.August - (Himmelsrichtung_Kleiner.August - Himmelsrichtung_Groesser.August) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.August < 0 Then
                Strahlungsintensitaet.August = Strahlungsintensitaet.August * -1
            End If

            Strahlungsintensitaet.September = Himmelsrichtung_Kleiner.September - (Himmelsrichtung_Kleiner.September - Himmelsrichtung_Groesser.September) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.September < 0 Then
                Strahlungsintensitaet.September = Strahlungsintensitaet.September * -1
            End If

            Strahlungsintensitaet.Oktober = Himmelsrichtung_Kleiner.Oktober - (Himmelsrichtung_Kleiner.Oktober - Himmelsrichtung_Groesser.Oktober) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Oktober < 0 Then
                Strahlungsintensitaet.Oktober = Strahlungsintensitaet.Oktober * -1
            End If

            Strahlungsintensitaet.November = Himmelsrichtung_Kleiner.November - (Himmelsrichtung_Kleiner.November - Himmelsrichtung_Groesser.November) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.November < 0 Then
                Strahlungsintensitaet.November = Strahlungsintensitaet.November * -1
            End If

            ' Dezember completes the twelve monthly fields. The seasonal fields below do not use
            ' any of these interpolated values.
            Strahlungsintensitaet.Dezember = Himmelsrichtung_Kleiner.Dezember - (Himmelsrichtung_Kleiner.Dezember - Himmelsrichtung_Groesser.Dezember) / Neigung_Schritt * (Neigung - Neigung_Start)
            If Strahlungsintensitaet.Dezember < 0 Then
                Strahlungsintensitaet.Dezember = Strahlungsintensitaet.Dezember * -1
            End If

            Select Case Neigung

                ' =============================================================================================================================================
                ' EnEV Heizphase
                ' DIN V 18599-2: T.12 Kopfzeile Dezember
                ' geneigte Fläche 0° <= Neigung <= 60°
                ' =============================================================================================================================================
                Case 0 To 60
                    ' Neigung 0 through 60 inclusive uses the horizontal values for Heiz_Januar,
                    ' Kuehl_Juli and Kuehl_September regardless of the direction code, so a tilt
                    ' of exactly 60 still counts here.
                    Strahlungsintensitaet.Heiz_Januar = Strahlungsintensitaet_Horizontal_Heizung
                    Strahlungsintensitaet.Kuehl_Juli = Strahlungsintensitaet_Horizontal_Kuehlung_Juli
                    Strahlungsintensitaet.Kuehl_September = Strahlungsintensitaet_Horizontal_Kuehlung_September

                ' Above 60, the values come from the direction-specific sub-table loaded in the
                ' first Select Case. A negative Neigung matches neither case and leaves these
                ' three fields unassigned.
                Case Is > 60
                    Strahlungsintensitaet.Heiz_Januar = Strahlungsintensitaet_60_Heizung
                    Strahlungsintensitaet.Kuehl_Juli = Strahlungsintensitaet_60_Kuehlung_Juli
                    Strahlungsintensitaet.Kuehl_September = Strahlungsintensitaet_60_Kuehlung_September

            End Select

        Catch ex As Exception

        End Try

    End Function

End Class
