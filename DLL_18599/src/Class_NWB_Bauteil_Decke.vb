''' <summary>
''' Calculates the heat-loss figures, reference values and pass/fail checks for one ceiling
''' component held in DLL_Bauteil, and writes every result back into that same record. Berechnung
''' first resets the main output fields. For an active, named component it then derives labels,
''' surface resistances, the factor FX, the products UA and FXUA (with and without DLL_UWB),
''' reference-building values, the component-method and minimum-insulation verdicts, and a cooling
''' zone temperature. For the irradiance it calls Strahlungsintensitaet, which takes monthly values
''' from the climate tables in Konstante for the component's orientation and interpolates them
''' linearly over the tilt. Konstante, DLL_Bauteil and the DLL_ settings must all be filled before
''' Berechnung is called.
''' </summary>
Public Class Class_NWB_Bauteil_Decke

    ''' <summary>
    ''' Climate tables read by Strahlungsintensitaet: the shared Solar_0 row, the 30/45/60/90 degree
    ''' rows per orientation, and the January/July/September values for horizontal and for each
    ''' orientation.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    ''' <summary>
    ''' Component record that Berechnung reads its inputs from and writes its results into, through
    ''' the With block.
    ''' </summary>
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT

    Public DLL_UWB As Single '[W/(m²*K)] Wärmedurchgangskoeffizient der angrenzender Erdreich oder UEB
    ''' <summary>
    ''' Compared in Berechnung only against the values 0, 1 and 2 to pick a set of reference
    ''' U-values; any other value leaves the reference U-value and UWB_Ref at 0.
    ''' </summary>
    Public DLL_Gebaeude_Solltemperatur As Single '[°C] Solltemperatur Gebäude
    ''' <summary>
    ''' When True, Berechnung replaces the reference value UWB_Ref with the actual DLL_UWB, so the
    ''' UWB terms of the reference and actual component are equal.
    ''' </summary>
    Public DLL_Anbau As Boolean = False ' Beiwert für die verringerten Transmissionswärmeverluste wegen Bauteil im Anbau
    Public DLL_Energieeinsparverordnung As Integer '{5=2007;6=2009;8=2013;10=2014;12=2016;14=2017;16=2024}

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Results are produced only for a component with Aktiv True and a non-empty Bezeichnung;
    ''' otherwise only the reset block below takes effect.
    ''' </summary>
    Public Sub Berechnung()

        Select Case DLL_Energieeinsparverordnung
            Case 5, 6
                'nach EnEV 2007
            Case 8, 10, 12
                'nach EnEV 2013
            Case 14
                'nach EnEV 2017
        End Select

        With DLL_Bauteil

            ' =========================
            ' Vorbelegung
            ' =========================

            .UA = 0
            ' These outputs are zeroed or blanked on every call, so an inactive component reports
            ' 0 for all transmission products. Fields not listed here keep the values of an
            ' earlier call when the guard skips: Strahlungsabsorptionsgrad, Formfaktor,
            ' Zone_Bauteillage_Lang, the XML fields, Strahlungsintensitaet and the
            ' Bauteilverfahren/Mindestwaermeschutz strings.
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            ' RSI and RSE are reset here and set again further down, either to fixed defaults or
            ' to the values from the layer build-up.
            .RSI = 0
            .RSE = 0
            .UWert_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .UWB = 0
            .UWB_Referenz = 0
            ' The guard that follows uses And, which evaluates both sides; both conditions must
            ' hold for any calculation to run.
            .Zone_Temp_Kuehlung = 0

            ' =========================
            ' Berechnung
            ' =========================

            If .Aktiv = True And .Bezeichnung <> "" Then
                ' =========================
                ' Nutzungsart_Lang
                ' =========================

                Select Case .Nutzungsart

                    ' The label comes from the application settings for codes 0 to 4; any other
                    ' Nutzungsart leaves the label blank from the reset.
                    Case 0
                        .Nutzungsart_Lang = My.MySettings.Default.Beschriftung_Decke_Nutzung_1 'Außenluft

                    Case 1
                        .Nutzungsart_Lang = My.MySettings.Default.Beschriftung_Decke_Nutzung_2 'Dachräume

                    Case 2
                        .Nutzungsart_Lang = My.MySettings.Default.Beschriftung_Decke_Nutzung_3 'Tiefgaragendecke

                    Case 3
                        .Nutzungsart_Lang = My.MySettings.Default.Beschriftung_Decke_Nutzung_4 'beheizte Nebenräume

                    Case 4
                        .Nutzungsart_Lang = My.MySettings.Default.Beschriftung_Decke_Nutzung_5 'Oben offene Garage

                End Select

                ' =========================
                ' Übernehme der Bauteilaufbauten in das Bauteil
                ' =========================

                If .Bauteilaufbauten = 0 Then
                    ' Without a linked layer build-up (Bauteilaufbauten = 0), fixed values 0.1 and
                    ' 0.04 are used; with one, the resistances stored for that build-up are used.
                    .RSI = 0.1
                    .RSE = 0.04
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                ' When no layer build-up is linked, UWert keeps the value already in the record;
                ' otherwise it is overwritten with the build-up's U-value. Every product below
                ' uses the U-value chosen here.
                If .Bauteilaufbauten = 0 Then
                Else
                    .UWert = .UWert_Bauteilaufbauten
                End If

                ' =========================
                ' Berechnung FX
                ' Norm-Außentemperaturen für den Luftaustausch nach DIN V 4108-6:2003-06, Tabelle 3
                ' =========================

                Select Case .Nutzungsart
                    ' FX scales UA into FXUA per Nutzungsart; codes outside 0 to 4 leave FX at 0,
                    ' so FXUA and FXUA_Referenz become 0 as well.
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

                ' =========================
                ' Opak_Lang
                ' =========================

                Select Case .Opak

                    ' Opak 0 and 1 map to the no/yes labels from the settings; other values leave
                    ' Opak_Lang blank.
                    Case 0
                        .Opak_Lang = My.MySettings.Default.Beschriftung_Opak_Nein

                    Case 1
                        .Opak_Lang = My.MySettings.Default.Beschriftung_Opak_Ja

                End Select

                ' =========================
                ' Strahlungsabsorptionsgrad
                ' =========================

                Select Case .Opak_Material
                    ' Absorption coefficient per Opak_Material code 0 to 8; an unknown code keeps
                    ' the previous value, because this field is not reset.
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

                ' =========================
                ' Formfaktor angrenzenes Gebaeudeteil
                ' =========================

                Select Case .Neigung
                    ' Tilts from 0 through 45 degrees count as flat and get factor 1; steeper
                    ' tilts get 0.5. A negative Neigung matches neither case and keeps the old
                    ' Formfaktor.
                    Case 0 To 45
                        .Formfaktor = 1

                    Case Is > 45
                        .Formfaktor = 0.5

                End Select

                ' =========================
                ' Zone Bauteillage Lang
                ' =========================

                Select Case .Zone_Bauteillage

                    ' The label is built from Zone1 plus a suffix for the neighbour side: " / A"
                    ' for case 1, Zone2 for case 2, " / U" for case 3. For example, Zone1 "Z1"
                    ' with case 2 and Zone2 "Z2" gives "Z1 / Z2".
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"

                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2

                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"

                End Select

                ' =========================
                ' XML Daten definieren
                ' =========================

                .Himmelsrichtung_XML = "HOR"

                ' Bauteillage 1 borders outside air; 2 and 3 border room air for the XML export.
                ' Any other code leaves Medium_XML unchanged.
                Select Case .Zone_Bauteillage

                    Case 1
                        .Medium_XML = "Aussenluft"

                    Case 2, 3
                        .Medium_XML = "Raumluft"

                End Select

                ' A ceiling is always exported as horizontal, with no skylight and no curtain-wall
                ' flag, whatever its own Neigung and Himmelsrichtung.
                .Lichtkuppel_XML = "false"

                ' The products below all use the net area Flaeche − Abzugsflaeche. With net area
                ' 45, UWert 0.3, DLL_UWB 0.05 and FX 0.5 they give UA_UWB 15.75, UWB 2.25, FXUA
                ' 6.75 and FXUA_UWB 9.0. The DLL_UWB part is added after FX is applied, so FX does
                ' not scale it.
                .Vorhangfassade_XML = "false"

                ' =========================
                ' UA = (Flaeche - Abzugsflaeche) * UWert
                ' =========================

                .UA = (.Flaeche - .Abzugsflaeche) * .UWert

                ' =========================
                ' UA_UWB = UA + (Flaeche - Abzugsflaeche) * UWB
                ' =========================

                .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' =========================
                ' UWB = (Flaeche - Abzugsflaeche) * UWB
                ' =========================

                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' =========================
                ' FXUA = UA * FX
                ' =========================

                .FXUA = .UA * .FX

                ' =========================
                ' FXUA_UWB = FXUA + (Flaeche - Abzugsflaeche) * UWB
                ' =========================

                .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' Berechnung der Bestrahlungsstärke
                ' Net area is Flaeche minus Abzugsflaeche throughout, e.g. 50 minus 5 times UWert
                ' 0.3 gives UA 13.5.
                .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung)

                ' =========================
                ' Referenzbauteil Variante 2
                ' =========================

                ' Referenz UWB
                Dim UWB_Ref As Single

                ' Reference values follow the same formulas as the actual ones, but with a
                ' tabulated U-value and UWB_Ref. For example, setting 0 with Nutzungsart 0 and a
                ' net area of 45 gives UWert_Referenz 0.28, UA_Referenz 12.6, UWB_Referenz 2.25
                ' and UA_UWB_Referenz 14.85. A Solltemperatur value other than 0, 1 or 2 matches
                ' no case, so UWert_Referenz stays 0 from the reset and UWB_Ref stays 0.
                Select Case DLL_Gebaeude_Solltemperatur

                    ' Values 0 and 2 share one table, which is stricter for outside air (0.28) and
                    ' for Nutzungsart 3 and 4 (0.2). Attics and underground-garage ceilings get
                    ' 0.35.
                    Case 0, 2

                        ' UWert Referenz
                        Select Case .Nutzungsart

                            Case 0
                                .UWert_Referenz = 0.28

                            Case 1, 2
                                .UWert_Referenz = 0.35

                            Case 3
                                .UWert_Referenz = 0.2

                            Case 4
                                .UWert_Referenz = 0.2

                        End Select

                        ' Referenz UWB
                        UWB_Ref = 0.05

                    ' Value 1 uses 0.35 for every Nutzungsart and doubles the reference UWB to
                    ' 0.1.
                    Case 1

                        ' UWert Referenz
                        Select Case .Nutzungsart

                            Case 0
                                .UWert_Referenz = 0.35

                            Case 1, 2
                                .UWert_Referenz = 0.35

                            Case 3
                                .UWert_Referenz = 0.35

                            Case 4
                                .UWert_Referenz = 0.35

                        End Select

                        ' Referenz UWB
                        UWB_Ref = 0.1

                End Select


                'angrenzende Gebäude
                If DLL_Anbau = True Then
                    ' This runs after the table choice, so for an annex it overrides 0.05 or 0.1
                    ' with the actual DLL_UWB. For example, DLL_UWB 0.03 on 45 m² makes
                    ' UWB_Referenz 1.35.
                    UWB_Ref = DLL_UWB
                End If


                ' =========================
                ' UA_Referenz = (Flaeche - Abzugsflaeche) * UWert_Referenz
                ' =========================

                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz

                ' =========================
                ' UA_UWB_Referenz = UA_Referenz + (Flaeche - Abzugsflaeche) * UWB_Referenz
                ' =========================

                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Ref

                ' =========================
                ' UWB_Referenz = (Flaeche - Abzugsflaeche) * UWB_Referenz
                ' =========================

                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB_Ref

                ' =========================
                ' FXUA_Referenz = UA_Referenz * FX
                ' =========================

                .FXUA_Referenz = .UA_Referenz * .FX

                ' =========================
                ' FXUA_UWB_Referenz = FXUA_Referenz + (Flaeche - Abzugsflaeche) * UWB_Referenz
                ' =========================

                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Ref

                ' =========================
                ' Berechnung der Bestrahlungsstärke Referenzbauteil
                ' =========================

                Dim Ergebnis_Referenz As DLL_Structure.Class_Structure.VarErgebnisse = Strahlungsintensitaet(.Neigung, .Himmelsrichtung)
                ' The reference irradiance is computed from the same Neigung and Himmelsrichtung
                ' as the actual one, so both results hold the same values.
                .Strahlungsintensitaet_Referenz = Ergebnis_Referenz

                ' =========================
                ' Bauteilverfahren
                ' =========================

                Dim UWert_Soll As Single

                ' Code 0 reports the actual U-value with no requirement. Codes 31, 33, 34 and 35
                ' require at most 0.24, and code 32 at most 0.5. Any other code leaves all three
                ' Bauteilverfahren strings as they were.
                Select Case .Bauteilverfahren

                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    Case 31, 33, 34, 35
                        ' Decken:
                        UWert_Soll = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        ' The check uses the unrounded U-value while the display uses two
                        ' decimals. UWert 0.244 is shown as 0.24 against a limit of 0.24 but is
                        ' rated "nicht erfüllt", because 0.244 > 0.24.
                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 32
                        ' Decken:
                        UWert_Soll = 0.5
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                End Select

                ' =========================
                ' Mindestwärmeschutz
                ' =========================

                Dim RWert_Ist As Single
                ' The thermal resistance of the layers is the total resistance 1/U minus the two
                ' surface resistances. It can only be computed for a positive U-value, which is
                ' why the check below is needed.
                Dim RWert_Soll As Single

                If .UWert > 0 Then
                    ' With UWert 0.8, RSI 0.1 and RSE 0.04: 1/0.8 − 0.14 = 1.11. That fails the
                    ' 1.2 limit for outside air but meets the 0.9 limit for the other uses.
                    RWert_Ist = 1 / .UWert - .RSI - .RSE

                    Select Case .Nutzungsart

                        ' Ceilings against outside air must reach R ≥ 1.2; codes 1 to 4 need only
                        ' 0.9. Any other Nutzungsart leaves the three Mindestwaermeschutz strings
                        ' unchanged.
                        Case 0
                            RWert_Soll = 1.2
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(RWert_Ist, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(RWert_Soll, 2).ToString
                            If RWert_Ist >= RWert_Soll Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If

                        Case 1, 2, 3, 4
                            RWert_Soll = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(RWert_Ist, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(RWert_Soll, 2).ToString
                            If RWert_Ist >= RWert_Soll Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If

                    End Select
                Else
                    ' A U-value of 0 or less shows dashes instead of dividing by zero.
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If

                ' =========================
                ' Zone_Temp_Kuehlung
                ' =========================

                Select Case .Nutzungsart

                    ' Cooling boundary temperature per Nutzungsart: 0 for outside air and open
                    ' garage, 30 for attic and underground garage, 35 for heated side rooms. Other
                    ' codes keep the 0 set in the reset.
                    Case 0
                        .Zone_Temp_Kuehlung = 0

                    Case 1
                        .Zone_Temp_Kuehlung = 30

                    Case 2
                        .Zone_Temp_Kuehlung = 30

                    Case 3
                        .Zone_Temp_Kuehlung = 35

                    Case 4
                        .Zone_Temp_Kuehlung = 0

                End Select

            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns twelve monthly irradiance values for the given tilt, plus January/July/September
    ''' values, from the climate tables in Konstante. Himmelsrichtung is matched against the codes
    ''' −7 to 0, and Neigung should lie between 0 and 90 degrees.
    ''' </summary>
    Public Function Strahlungsintensitaet(Neigung As Single, Himmelsrichtung As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Ergebnis As DLL_Structure.Class_Structure.VarErgebnisse = Nothing

        Try

            ' ===============================================
            ' Deklarieren der 6 Himmelsrichtungen
            ' ===============================================

            Dim Solar As DLL_Structure.Class_Structure.VarSolar

            ' ===============================================
            ' Deklarieren der 3 Monate
            ' ===============================================

            Dim HeizJanuar As Single
            Dim KuehlJuli As Single
            Dim KuehlSeptember As Single

            Dim HeizJanuarNO As Single
            Dim KuehlJuliNO As Single
            Dim KuehlSeptemberNO As Single

            ' ===============================================
            ' Zuweisung der 6 Himmelsrichtungen
            ' ===============================================

            Select Case Himmelsrichtung

                    ' HOR
                Case -7
                    ' Every orientation shares Klimazone.Solar_0, the flat row. Code −7
                    ' (horizontal) takes its 30 to 90 degree rows and its orientation-specific
                    ' monthly values from the N tables.
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate N
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.N.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.N.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.N.September

                    ' NO
                Case -1
                    ' Each remaining case fills the same fields from its own orientation's tables.
                    ' Only the Solar_30 to Solar_90 rows and the NO-suffixed monthly values differ
                    ' between cases; the horizontal Januar/Juli/September values are identical in
                    ' all of them.
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate NO
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.NO.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.NO.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.NO.September

                    ' NW
                Case -3
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate NW
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.NW.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.NW.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.NW.September

                    ' O
                Case -4
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate O
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.O.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.O.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.O.September

                    ' W
                Case -6
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate W
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.W.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.W.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.W.September

                    ' SO
                Case 0
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate SO
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.SO.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.SO.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.SO.September

                    ' SW
                Case -2
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate SW
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.SW.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.SW.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.SW.September

                    ' S 
                Case -5
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
                    ' Zuweisung der 3 Monate
                    HeizJanuar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    KuehlJuli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    KuehlSeptember = Konstante.Strahlungsintensitaet.Horizontal.September
                    ' Zuweisung der 3 Monate S
                    HeizJanuarNO = Konstante.Strahlungsintensitaet.S.Januar
                    KuehlJuliNO = Konstante.Strahlungsintensitaet.S.Juli
                    KuehlSeptemberNO = Konstante.Strahlungsintensitaet.S.September

            End Select

            ' Diff =maximaler Winkel - minimaler Winkel
            Dim Diff As Single

            ' minimaler Winkel
            Dim Minimum0 As Single

            ' Strahlungsmenge index 0
            Dim Solar_Index_0 As DLL_Structure.Class_Structure.VarErgebnisse = Nothing

            ' Strahlungsmenge index 1
            Dim Solar_Index_1 As DLL_Structure.Class_Structure.VarErgebnisse = Nothing

            ' ===============================================
            ' 1. Strahlungsmenge für die Neigung > 0° & <= 30°
            ' ===============================================

            If Neigung >= 0 And Neigung <= 30 Then

                ' Each band picks the two tabulated rows that enclose the tilt, plus the band
                ' width Diff and the lower bound Minimum0. A tilt of exactly 30, 45 or 60 falls
                ' into the lower band, which returns that row's own value at its upper end.
                Diff = 30
                Minimum0 = 0
                Solar_Index_0 = Solar.Solar_0
                Solar_Index_1 = Solar.Solar_30

            End If


            ' ===============================================
            ' 1. Strahlungsmenge für die Neigung > 30° & <= 45°
            ' ===============================================

            If Neigung > 30 And Neigung <= 45 Then

                ' The 30 to 45 degree band, with width 15, is used for example by Neigung 40.
                Diff = 15
                Minimum0 = 30
                Solar_Index_0 = Solar.Solar_30
                Solar_Index_1 = Solar.Solar_45

            End If

            ' ===============================================
            ' 1. Strahlungsmenge für die Neigung > 45° & <= 60°
            ' ===============================================

            If Neigung > 45 And Neigung <= 60 Then

                Diff = 15
                Minimum0 = 45
                Solar_Index_0 = Solar.Solar_45
                Solar_Index_1 = Solar.Solar_60

            End If

            ' ===============================================
            ' 1. Strahlungsmenge für die Neigung > 60° & <= 90°
            ' ===============================================

            If Neigung > 60 And Neigung <= 90 Then

                ' Tilts outside 0 to 90 match no band: Diff keeps 0 and both rows keep their
                ' initial values.
                Diff = 30
                Minimum0 = 60
                Solar_Index_0 = Solar.Solar_60
                Solar_Index_1 = Solar.Solar_90

            End If

            ' ===============================================
            ' 2. Januar
            ' ===============================================

            Ergebnis.Januar = Solar_Index_0.Januar - (Solar_Index_0.Januar - Solar_Index_1.Januar) / Diff * (Neigung - Minimum0)
            ' Linear interpolation: value at Minimum0 minus the slope times the distance into the
            ' band. For example, Neigung 40 with Solar_30.Januar 60 and Solar_45.Januar 51 gives
            ' 60 − 9/15·10 = 54. A negative result is turned positive, and every month below
            ' repeats this with its own fields.
            If Ergebnis.Januar < 0 Then
                Ergebnis.Januar = Ergebnis.Januar * -1
            End If

            ' ===============================================
            ' 2. Februar
            ' ===============================================

            Ergebnis.Februar = Solar_Index_0.Februar - (Solar_Index_0.Februar - Solar_Index_1.Februar) / Diff * (Neigung - Minimum0)
            If Ergebnis.Februar < 0 Then
                Ergebnis.Februar = Ergebnis.Februar * -1
            End If

            ' ===============================================
            ' 2. März
            ' ===============================================

            Ergebnis.Maerz = Solar_Index_0.Maerz - (Solar_Index_0.Maerz - Solar_Index_1.Maerz) / Diff * (Neigung - Minimum0)
            If Ergebnis.Maerz < 0 Then
                Ergebnis.Maerz = Ergebnis.Maerz * -1
            End If

            ' ===============================================
            ' 2. April
            ' ===============================================

            Ergebnis.April = Solar_Index_0.April - (Solar_Index_0.April - Solar_Index_1.April) / Diff * (Neigung - Minimum0)
            If Ergebnis.April < 0 Then
                Ergebnis.April = Ergebnis.April * -1
            End If

            ' ===============================================
            ' 2. Mai
            ' ===============================================

            Ergebnis.Mai = Solar_Index_0.Mai - (Solar_Index_0.Mai - Solar_Index_1.Mai) / Diff * (Neigung - Minimum0)
            If Ergebnis.Mai < 0 Then
                Ergebnis.Mai = Ergebnis.Mai * -1
            End If

            ' ===============================================
            ' 2. Juni
            ' ===============================================

            Ergebnis.Juni = Solar_Index_0.Juni - (Solar_Index_0.Juni - Solar_Index_1.Juni) / Diff * (Neigung - Minimum0)
            If Ergebnis.Juni < 0 Then
                Ergebnis.Juni = Ergebnis.Juni * -1
            End If

            ' ===============================================
            ' 2. Juli
            ' ===============================================

            Ergebnis.Juli = Solar_Index_0.Juli - (Solar_Index_0.Juli - Solar_Index_1.Juli) / Diff * (Neigung - Minimum0)
            If Ergebnis.Juli < 0 Then
                Ergebnis.Juli = Ergebnis.Juli * -1
            End If

            ' ===============================================
            ' 2. August
            ' ===============================================

            Ergebnis.August = Solar_Index_0.August - (Solar_Index_0.August - Solar_Index_1.August) / Diff * (Neigung - Minimum0)
            If Ergebnis.August < 0 Then
                Ergebnis.August = Ergebnis.August * -1
            End If

            ' ===============================================
            ' 2. September
            ' ===============================================

            Ergebnis.September = Solar_Index_0.September - (Solar_Index_0.September - Solar_Index_1.September) / Diff * (Neigung - Minimum0)
            If Ergebnis.September < 0 Then
                Ergebnis.September = Ergebnis.September * -1
            End If

            ' ===============================================
            ' 2. Oktober
            ' ===============================================

            Ergebnis.Oktober = Solar_Index_0.Oktober - (Solar_Index_0.Oktober - Solar_Index_1.Oktober) / Diff * (Neigung - Minimum0)
            If Ergebnis.Oktober < 0 Then
                Ergebnis.Oktober = Ergebnis.Oktober * -1
            End If

            ' ===============================================
            ' 2. November
            ' ===============================================

            Ergebnis.November = Solar_Index_0.November - (Solar_Index_0.November - Solar_Index_1.November) / Diff * (Neigung - Minimum0)
            If Ergebnis.November < 0 Then
                Ergebnis.November = Ergebnis.November * -1
            End If

            ' ===============================================
            ' 2. Dezember
            ' ===============================================

            Ergebnis.Dezember = Solar_Index_0.Dezember - (Solar_Index_0.Dezember - Solar_Index_1.Dezember) / Diff * (Neigung - Minimum0)
            If Ergebnis.Dezember < 0 Then
                Ergebnis.Dezember = Ergebnis.Dezember * -1
            End If

            ' Tilts from 0 through 60 take the horizontal January/July/September values; steeper
            ' tilts take the orientation's own values. A negative Neigung matches neither case, so
            ' these three fields are not set.
            Select Case Neigung
                Case 0 To 60
                    Ergebnis.Heiz_Januar = HeizJanuar
                    Ergebnis.Kuehl_Juli = KuehlJuli
                    Ergebnis.Kuehl_September = KuehlSeptember
                Case Is > 60
                    Ergebnis.Heiz_Januar = HeizJanuarNO
                    Ergebnis.Kuehl_Juli = KuehlJuliNO
                    Ergebnis.Kuehl_September = KuehlSeptemberNO
            End Select

        Catch ex As Exception

        End Try

        ' Ergebnis holds whatever fields were assigned before the return; the months are filled in
        ' order January to December.
        Return Ergebnis

    End Function

End Class
