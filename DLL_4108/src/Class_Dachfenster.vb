' Computes, for one roof-window component, its area, overall U-value and g-value, heat-loss
' products with and without a per-area surcharge, matching reference values, monthly solar gains,
' and a pass/fail check against a U-value limit. The caller fills the public fields (the component
' record, the climate constants, the surcharge and the location flag) and then calls Berechnung,
' which writes its results back into DLL_Bauteil. Berechnung hands the window U-value to
' Class_Fenster, and takes the shading factors from the three angle-table functions and
' Sonnenschutz. Strahlung then interpolates the climate-zone irradiation by tilt and scales it
' month by month.
Imports System.Math
Imports DLL_Structure.Class_Structure
''' <summary>
''' An instance keeps no private working state; everything one Berechnung call produces lives in
''' DLL_Bauteil, so a second component needs its own record assigned before the next call.
''' </summary>
Public Class Class_Dachfenster



#Region "Variablendefinitionen"

    '### Variablendefinitionen ##########################################################################################################
    Public Konstante As VarKonstante
    ''' <summary>
    ''' The component being calculated: Berechnung reads its inputs from this record and writes
    ''' every derived value back into it, so it serves as both input and output.
    ''' </summary>
    Public DLL_Bauteil As VarBTFenster

    ''' <summary>
    ''' Per-area surcharge: Berechnung multiplies it by the area and adds it to FX times UA on the
    ''' actual side, while the reference side uses a fixed 0.05 instead.
    ''' </summary>
    Public DLL_UWB As Single
    Public DLL_Berechnungsverfahren As Single
    ''' <summary>
    ''' Selects which of the two table sets the shading functions use (0 or 1); any other value
    ''' matches no case there, and those functions then return 0.
    ''' </summary>
    Public DLL_GEOLage As Single


    '### Variablendefinitionen ##########################################################################################################
#End Region

    Public Sub Clear()


    End Sub

#Region "Berechnung"

    ''' <summary>
    ''' Runs the calculation for DLL_Bauteil in a fixed order: reset, labels, area, U and g values,
    ''' direction, shading, solar gains, heat-loss products, reference values and the U-value check.
    ''' The order matters because later steps read fields set by earlier ones; for example Strahlung
    ''' needs Flaeche, GWert_Gesamt, the final Neigung and Himmelsrichtung_Berechnung.
    ''' </summary>
    Public Sub Berechnung()

        With DLL_Bauteil

            ' Only these outputs are reset, so an inactive or unnamed component reports zero heat
            ' loss and empty labels, while fields such as Flaeche, the reference products and
            ' SolarErgebnisse keep whatever they held before.
            .UA = 0
            .FXUA = 0
            .FX = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0

            ' A component that is switched off or has an empty designation skips everything below
            ' and keeps only the reset values.
            If .Aktiv = True And .Bezeichnung <> "" Then

                ' Turns the usage code into display text; a code outside 0 to 3 leaves
                ' Nutzungsart_Lang empty from the reset.
                Select Case .Nutzungsart
                    Case 0 : .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_1
                    Case 1 : .Nutzungsart_Lang = "Glasdach"
                    Case 2 : .Nutzungsart_Lang = "Lichtband"
                    Case 3 : .Nutzungsart_Lang = "Lichtkuppel"
                End Select

                ' Area by calculation mode: mode 0 multiplies width, height and count, e.g. 1.2 x
                ' 1.4 x 2 = 3.36, and mode 2 takes the manufacturer area. Any other mode leaves
                ' Flaeche as stored.
                Select Case .Berechnungsart
                    Case 0 : .Flaeche = .Fensterbreite * .Fensterhoehe * .Fensteranzahl
                    Case 2 : .Flaeche = .Herstellerwerte_Flaeche
                End Select

                ' The same mode now decides where U and g come from: mode 0 computes them, mode 2
                ' takes stored values, and any other mode keeps the values already in the record.
                Select Case .Berechnungsart
                    Case 0

                        ' Class_Fenster derives the window U-value from the dimensions, the frame
                        ' thickness and the U-values of glazing, frame and spacer. Clear runs
                        ' before the inputs are set, and UWERT is read only after
                        ' Berechnung_Fenster has run.
                        Dim Fenster As New DLL_Structure.Class_Fenster

                        With Fenster
                            .Clear()
                            .Breite = DLL_Bauteil.Fensterbreite
                            .Hoehe = DLL_Bauteil.Fensterhoehe
                            .Rahmendicke = DLL_Bauteil.Rahmendicke
                            .U_Wert_Verglasung = DLL_Bauteil.Verglasung.UWert
                            .U_Wert_Rahmen = DLL_Bauteil.Rahmen.UWert
                            .U_Wert_Abstandshalter = DLL_Bauteil.Abstandshalter.UWert

                            'Berechnung 
                            .Berechnung_Fenster()

                            DLL_Bauteil.UWert_Gesamt = Fenster.UWERT
                            ' In this mode the total g-value is the glazing g-value, taken over
                            ' unchanged.
                            DLL_Bauteil.GWert_Gesamt = DLL_Bauteil.Verglasung.GWert

                        End With

                    Case 2
                        ' A Referenzfenster value of 0 selects the manufacturer U and g values;
                        ' any other value takes the values stored for the reference window.
                        If DLL_Bauteil.Referenzfenster = 0 Then
                            DLL_Bauteil.UWert_Gesamt = .Herstellerwerte_UWert
                            DLL_Bauteil.GWert_Gesamt = .Herstellerwerte_GWert
                        Else
                            DLL_Bauteil.UWert_Gesamt = .UWert_Referenzfenster
                            DLL_Bauteil.GWert_Gesamt = .GWert_Referenzfenster
                        End If
                End Select

                ' All four usage types get the factor 1.0. Any other code leaves FX at 0 from the
                ' reset, so FXUA becomes 0 and FXUA_UWB reduces to the surcharge term alone.
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3 : .FX = 1.0
                End Select

                ' The direction codes handled below run from -8 to 0. A sum above 0 switches to
                ' the roof direction plus the offset and copies the roof pitch into Neigung.
                ' Example: Himmelsrichtung -5 with offset 0 gives -5 directly, while
                ' Himmelsrichtung 1 with offset 0 uses Himmelsrichtung_Dach instead.
                Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                    Case Is <= 0 : .Himmelsrichtung_Berechnung = .Himmelsrichtung + .Himmelsrichtung_Offset
                    Case Is > 0 : .Himmelsrichtung_Berechnung = .Himmelsrichtung_Dach + .Himmelsrichtung_Offset : .Neigung = .Neigung_Dach
                End Select

                Select Case .Nutzungsart
                    Case 0, 1, 2, 3
                        ' Maps the calculation direction to a short code and a localized long
                        ' text. -8 is the horizontal case and also forces Neigung to 0, so
                        ' Strahlung later interpolates at the start of the 0 to 30 range and
                        ' yields the Solar_0 values. A code outside -8 to 0 leaves both labels
                        ' empty.
                        Select Case .Himmelsrichtung_Berechnung
                            Case -8
                                .Himmelsrichtung_Kurz = "HOR"
                                .Himmelsrichtung_Lang = My.Settings.HR_Horizontal
                                .Neigung = 0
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

                ' The XML export reuses the short direction code, and both flags are written as
                ' the literal text false for every component that reaches this point.
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz

                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                ' Only the display text is chosen here; the numeric factor for the same code comes
                ' from Sonnenschutz further down.
                Select Case .Sonnenschutz_Art
                    Case 0 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_0
                    Case 1 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_1
                    Case 2 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_2
                    Case 3 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_3
                    Case 4 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_4
                    Case 5 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_5
                    Case 6 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_6
                    Case 7 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_7
                    Case 8 : .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_8
                End Select

                ' The Faktor fields are passed as table steps, 0 to 4 for the horizon and 0 to 3
                ' for overhang and side. With individual shading the three factors are multiplied,
                ' e.g. 0.85 x 0.89 x 0.92 = 0.696 rounded; with standard shading a flat 0.9
                ' replaces that product.
                If .Verschattung_Standard = False Then
                    .Wert_F_h = Horizontwinkel(.Faktor_F_h, .Himmelsrichtung_Berechnung)
                    .Wert_F_o = Ueberhangwinkel(.Faktor_F_o, .Himmelsrichtung_Berechnung)
                    .Wert_F_f = Seitenwinkel(.Faktor_F_f, .Himmelsrichtung_Berechnung)
                    .Wert_FS = .Wert_F_h * .Wert_F_o * .Wert_F_f
                Else
                    .Wert_FS = 0.9
                End If

                ' Only the shading factor varies with the input here; FF and FW are fixed at 0.7
                ' and 0.9.
                .Wert_FF = 0.7
                .Wert_FC = Sonnenschutz(.Sonnenschutz_Art)
                .Wert_FW = 0.9

                ' The combined reduction with standard shading and Sonnenschutz_Art 0 is 0.9 x 1 x
                ' 0.7 x 0.9 = 0.567, and this same value scales both the actual and the reference
                ' solar gains.
                .Wert_FSCFW = .Wert_FS * .Wert_FC * .Wert_FF * .Wert_FW

                'Berechnung 
                .SolarErgebnisse = Strahlung(.Neigung, .Himmelsrichtung_Berechnung, .GWert_Gesamt, .Flaeche, .Wert_FSCFW)
                ' The zone label is Zone1 followed by the fixed suffix / A.
                .Zone_Bauteillage_Lang = .Zone1 & " / A"
                ' Heat-loss products: with Flaeche 2.0, U 1.3, FX 1 and DLL_UWB 0.1, UA = 2.6,
                ' FXUA = 2.6 and FXUA_UWB = 2.6 + 0.2 = 2.8. The EnEV variant repeats the same
                ' formula in one expression and so gives the same number.
                .UA = .Flaeche * .UWert_Gesamt
                .FXUA = .UA * .FX
                .FXUA_UWB = .FXUA + .Flaeche * DLL_UWB
                .FXUA_UWB_EnEV = .Flaeche * .UWert_Gesamt * .FX + .Flaeche * DLL_UWB

                ' Reference U and g values are assigned for usage codes 0 and 3 only; for codes 1
                ' and 2 the reference values already in the record are used.
                Select Case .Nutzungsart
                    Case 0 : .UWert_Referenz = 1.4 : .GWert_Referenz = 0.6
                    Case 3 : .UWert_Referenz = 2.7 : .GWert_Referenz = 0.64
                End Select

                ' The reference side mirrors the actual calculation with the reference U-value and
                ' a fixed surcharge of 0.05 per area unit: for Flaeche 2.0 and code 0, UA_Referenz
                ' = 2.8 and FXUA_UWB_Referenz = 2.8 + 0.1 = 2.9.
                .UA_Referenz = .Flaeche * .UWert_Referenz
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + .Flaeche * 0.05
                .FXUA_UWB_Referenz_EnEV = .Flaeche * .UWert_Referenz * .FX + .Flaeche * 0.05
                ' Reference solar gains use the reference g-value but the component's own area,
                ' tilt, direction and reduction factor.
                .SolarErgebnisse_Referenz = Strahlung(.Neigung, .Himmelsrichtung_Berechnung, .GWert_Referenz, .Flaeche, .Wert_FSCFW)

                ' The limit for the check below, set only in the branches that compare against it.
                Dim UW_max As Single

                ' The component method code picks the limit: 11 and 12 use 1.3, 13 uses 1.1, 14
                ' and 18 use 1.6, 15 uses 1.8, and 16 and 17 use 2.0. Code 0 only reports the
                ' actual value with dashes, and any other code leaves the three result fields
                ' unchanged.
                Select Case .Bauteilverfahren

                    Case 0

                        ' FormatNumber with two digits produces display text in the current
                        ' regional format; UWert_Gesamt itself is not rounded.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    Case 11, 12

                        UW_max = 1.3

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UW_max, 2).ToString

                        ' The limit is inclusive: with UW_max 1.3, a U-value of exactly 1.3
                        ' passes. The comparison uses the unrounded value while the texts show two
                        ' decimals, so 1.304 fails even though both texts read 1.30.
                        If .UWert_Gesamt <= UW_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 13

                        UW_max = 1.1

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UW_max, 2).ToString

                        If .UWert_Gesamt <= UW_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 14

                        UW_max = 1.6

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UW_max, 2).ToString

                        If .UWert_Gesamt <= UW_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 18

                        ' Code 18 repeats the code 14 branch with the same limit of 1.6.
                        UW_max = 1.6

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UW_max, 2).ToString

                        If .UWert_Gesamt <= UW_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 15

                        UW_max = 1.8

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UW_max, 2).ToString

                        If .UWert_Gesamt <= UW_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 16, 17

                        ' The highest limit in the table; a U-value of 2.0 still passes, 2.01 does
                        ' not.
                        UW_max = 2.0

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UW_max, 2).ToString

                        If .UWert_Gesamt <= UW_max Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                End Select

            End If

        End With

    End Sub

#End Region

#Region "Unterprogramme"

    '### Verschattung ####################################################################################################################
    Function Horizontwinkel(ByVal Winkel As Single, ByVal Himmelsrichtung As Single) As Single

        ' Returns the horizon factor from a fixed table, chosen by location set, direction group
        ' and step 0 to 4. South (-5), the group 0, -2, -4, -6 and the group -1, -3, -7 each have
        ' their own column; example: set 0, direction -5, step 2 gives 0.85. A combination with no
        ' matching case, including the horizontal code -8, ends the function without Return, and
        ' it yields the Single default 0.
        Select Case DLL_GEOLage
            Case 0

                Select Case Himmelsrichtung
                    Case -5 'Süd
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.97
                            Case 2
                                Return 0.85
                            Case 3
                                Return 0.62
                            Case 4
                                Return 0.46
                        End Select
                    Case 0, -2, -4, -6 ' SO/SW/O/W
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.95
                            Case 2
                                Return 0.82
                            Case 3
                                Return 0.7
                            Case 4
                                Return 0.61
                        End Select
                    Case -1, -3, -7 ' NO/NW/N
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 1.0
                            Case 2
                                Return 0.98
                            Case 3
                                Return 0.94
                            Case 4
                                Return 0.9
                        End Select

                End Select
            ' Second table set, used when DLL_GEOLage is 1; same structure with different values,
            ' e.g. south step 2 gives 0.68 here.
            Case 1

                Select Case Himmelsrichtung
                    Case -5 'Süd
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.94
                            Case 2
                                Return 0.68
                            Case 3
                                Return 0.49
                            Case 4
                                Return 0.4
                        End Select
                    Case 0, -2, -4, -6 ' SO/SW/O/W
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.92
                            Case 2
                                Return 0.75
                            Case 3
                                Return 0.62
                            Case 4
                                Return 0.56
                        End Select
                    Case -1, -3, -7 ' NO/NW/N
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.99
                            Case 2
                                Return 0.95
                            Case 3
                                Return 0.92
                            Case 4
                                Return 0.89
                        End Select

                End Select
        End Select
    End Function

    Function Ueberhangwinkel(ByVal Winkel As Single, ByVal Himmelsrichtung As Single) As Single

        ' Overhang factor, built like Horizontwinkel but with steps 0 to 3 only, so a step of 4
        ' matches nothing and yields 0. Example: set 0, direction -2, step 3 gives 0.58.
        Select Case DLL_GEOLage
            Case 0

                Select Case Himmelsrichtung
                    Case -5 'Süd
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.9
                            Case 2
                                Return 0.74
                            Case 3
                                Return 0.5
                        End Select
                    Case 0, -2, -4, -6 ' SO/SW/O/W
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.89
                            Case 2
                                Return 0.76
                            Case 3
                                Return 0.58
                        End Select
                    Case -1, -3, -7 ' NO/NW/N
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.8
                            Case 3
                                Return 0.66
                        End Select

                End Select

            ' In set 1 the north group differs from set 0 only at step 3, with 0.65 against 0.66.
            Case 1

                Select Case Himmelsrichtung
                    Case -5 'Süd
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.93
                            Case 2
                                Return 0.8
                            Case 3
                                Return 0.6
                        End Select
                    Case 0, -2, -4, -6 ' SO/SW/O/W
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.79
                            Case 3
                                Return 0.61
                        End Select
                    Case -1, -3, -7 ' NO/NW/N
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.8
                            Case 3
                                Return 0.65
                        End Select

                End Select
        End Select
    End Function

    Function Seitenwinkel(ByVal Winkel As Single, ByVal Himmelsrichtung As Single) As Single

        ' Side-fin factor with steps 0 to 3 and the same selection scheme. In set 0 the north
        ' group stays at 1.0 for every step, so side shading never lowers Wert_FS for those
        ' directions.
        Select Case DLL_GEOLage
            Case 0

                Select Case Himmelsrichtung
                    Case -5 'Süd
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.94
                            Case 2
                                Return 0.84
                            Case 3
                                Return 0.72
                        End Select
                    Case 0, -2, -4, -6 ' SO/SW/O/W
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.92
                            Case 2
                                Return 0.84
                            Case 3
                                Return 0.75
                        End Select
                    Case -1, -3, -7 ' NO/NW/N
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 1.0
                            Case 2
                                Return 1.0
                            Case 3
                                Return 1.0
                        End Select

                End Select
            Case 1

                Select Case Himmelsrichtung
                    Case -5 'Süd
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.94
                            Case 2
                                Return 0.86
                            Case 3
                                Return 0.74
                        End Select
                    Case 0, -2, -4, -6 ' SO/SW/O/W
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.83
                            Case 3
                                Return 0.75
                        End Select
                    ' In set 1 the north group is 0.99 at every step above 0.
                    Case -1, -3, -7 ' NO/NW/N
                        Select Case Winkel
                            Case 0
                                Return 1.0
                            Case 1
                                Return 0.99
                            Case 2
                                Return 0.99
                            Case 3
                                Return 0.99
                        End Select

                End Select
        End Select
    End Function

    '### Sonnenschutz ###################################################################################################################
    Function Sonnenschutz(ByVal Art As Single) As Single

        ' Returns the sun-protection factor for codes 0 to 8, e.g. code 4 gives 0.25; unknown
        ' codes fall back to 1, which leaves the combined product unaffected. Each value goes
        ' through FormatNumber with -1 digits, which formats it as text with the regional default
        ' digit count, and the return type converts that text back to Single.
        Select Case Art
            Case 0 : Return FormatNumber(1, -1)
            Case 1 : Return FormatNumber(0.75, -1)
            Case 2 : Return FormatNumber(0.8, -1)
            Case 3 : Return FormatNumber(0.9, -1)
            Case 4 : Return FormatNumber(0.25, -1)
            Case 5 : Return FormatNumber(0.3, -1)
            Case 6 : Return FormatNumber(0.5, -1)
            Case 7 : Return FormatNumber(0.4, -1)
            Case 8 : Return FormatNumber(0.5, -1)
            Case Else : Return FormatNumber(1, -1)
        End Select

    End Function

    '### Solarberechnung ################################################################################################################
    Function Strahlung(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal G_Wert As Single, ByVal Flaeche As Single, ByVal Abminderung As Single) As VarErgebnisse

        ' Builds the monthly solar gain for one surface. It picks the irradiation values for the
        ' direction, interpolates linearly between the two tabulated tilts around Neigung, then
        ' multiplies by area, g-value, reduction factor and a fixed per-month multiplier. Any
        ' exception is caught and discarded; the function then ends without Return and yields the
        ' default value of VarErgebnisse.
        Try
            Dim SOLAR_WERTE As VarSolar
            Dim Solar_Neigung As VarErgebnisse

            ' Every direction shares the zone's horizontal Solar_0 values, and the tilted values
            ' come from the matching direction table. The horizontal code -8 sets only Solar_0,
            ' which is enough because Berechnung forces Neigung to 0 for it.
            Select Case Himmelsrichtung
                Case -8 'HOR
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                Case -7 'N
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.N.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.N.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.N.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.N.Solar_90
                Case -1 'NO
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.NO.Solar_90
                Case -3 'NW
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.NW.Solar_90
                Case -4 'O
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.O.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.O.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.O.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.O.Solar_90
                Case -6 'W
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.W.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.W.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.W.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.W.Solar_90
                Case 0 'SO
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.SO.Solar_90
                Case -2 'SW
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.SW.Solar_90
                Case -5 'S
                    SOLAR_WERTE.Solar_0 = Konstante.Klimazone.Solar_0
                    SOLAR_WERTE.Solar_30 = Konstante.Klimazone.S.Solar_30
                    SOLAR_WERTE.Solar_45 = Konstante.Klimazone.S.Solar_45
                    SOLAR_WERTE.Solar_60 = Konstante.Klimazone.S.Solar_60
                    SOLAR_WERTE.Solar_90 = Konstante.Klimazone.S.Solar_90
            End Select

            ' X is the width of the tilt interval and Y its lower bound; both feed the
            ' interpolation formula below.
            Dim X, Y As Single
            Dim Solar_Grundwert_2, Solar_Endwert_2 As VarErgebnisse

            ' Tilt intervals are 0 to 30, above 30 to 45, above 45 to 60 and above 60 to 90, each
            ' with the tabulated values at its two ends. A tilt of exactly 30 falls in the first
            ' interval and resolves to the Solar_30 value, the same result the next interval would
            ' give.
            If Neigung >= 0 And Neigung <= 30 Then
                X = 30
                Y = 0
                Solar_Grundwert_2 = SOLAR_WERTE.Solar_0
                Solar_Endwert_2 = SOLAR_WERTE.Solar_30
            End If

            If Neigung > 30 And Neigung <= 45 Then
                X = 15
                Y = 30
                Solar_Grundwert_2 = SOLAR_WERTE.Solar_30
                Solar_Endwert_2 = SOLAR_WERTE.Solar_45
            End If

            If Neigung > 45 And Neigung <= 60 Then
                X = 15
                Y = 45
                Solar_Grundwert_2 = SOLAR_WERTE.Solar_45
                Solar_Endwert_2 = SOLAR_WERTE.Solar_60
            End If

            If Neigung > 60 And Neigung <= 90 Then
                X = 30
                Y = 60
                Solar_Grundwert_2 = SOLAR_WERTE.Solar_60
                Solar_Endwert_2 = SOLAR_WERTE.Solar_90
            End If


            ' Linear interpolation per month: value = lower - (lower - upper) / X * (Neigung - Y).
            ' Example: Neigung 40 uses Solar_30 = 60 and Solar_45 = 45 with X 15 and Y 30, giving
            ' 60 - (15 / 15) x 10 = 50.
            Solar_Neigung.Januar = Solar_Grundwert_2.Januar - (((Solar_Grundwert_2.Januar - Solar_Endwert_2.Januar) / X) * (Neigung - Y))
            Solar_Neigung.Februar = Solar_Grundwert_2.Februar - (((Solar_Grundwert_2.Februar - Solar_Endwert_2.Februar) / X) * (Neigung - Y))
            Solar_Neigung.Maerz = Solar_Grundwert_2.Maerz - (((Solar_Grundwert_2.Maerz - Solar_Endwert_2.Maerz) / X) * (Neigung - Y))
            Solar_Neigung.April = Solar_Grundwert_2.April - (((Solar_Grundwert_2.April - Solar_Endwert_2.April) / X) * (Neigung - Y))
            Solar_Neigung.Mai = Solar_Grundwert_2.Mai - (((Solar_Grundwert_2.Mai - Solar_Endwert_2.Mai) / X) * (Neigung - Y))
            Solar_Neigung.Juni = Solar_Grundwert_2.Juni - (((Solar_Grundwert_2.Juni - Solar_Endwert_2.Juni) / X) * (Neigung - Y))
            Solar_Neigung.Juli = Solar_Grundwert_2.Juli - (((Solar_Grundwert_2.Juli - Solar_Endwert_2.Juli) / X) * (Neigung - Y))
            Solar_Neigung.August = Solar_Grundwert_2.August - (((Solar_Grundwert_2.August - Solar_Endwert_2.August) / X) * (Neigung - Y))
            Solar_Neigung.September = Solar_Grundwert_2.September - (((Solar_Grundwert_2.September - Solar_Endwert_2.September) / X) * (Neigung - Y))
            Solar_Neigung.Oktober = Solar_Grundwert_2.Oktober - (((Solar_Grundwert_2.Oktober - Solar_Endwert_2.Oktober) / X) * (Neigung - Y))
            Solar_Neigung.November = Solar_Grundwert_2.November - (((Solar_Grundwert_2.November - Solar_Endwert_2.November) / X) * (Neigung - Y))
            Solar_Neigung.Dezember = Solar_Grundwert_2.Dezember - (((Solar_Grundwert_2.Dezember - Solar_Endwert_2.Dezember) / X) * (Neigung - Y))

            Dim Solar As VarErgebnisse
            ' The month multiplier is 0.744, 0.72 or 0.672, with February alone at 0.672; every
            ' other term in the product is the same for all twelve months.
            Solar.Januar = Solar_Neigung.Januar * Flaeche * G_Wert * Abminderung * 0.744
            Solar.Februar = Solar_Neigung.Februar * Flaeche * G_Wert * Abminderung * 0.672
            Solar.Maerz = Solar_Neigung.Maerz * Flaeche * G_Wert * Abminderung * 0.744
            Solar.April = Solar_Neigung.April * Flaeche * G_Wert * Abminderung * 0.72
            Solar.Mai = Solar_Neigung.Mai * Flaeche * G_Wert * Abminderung * 0.744
            Solar.Juni = Solar_Neigung.Juni * Flaeche * G_Wert * Abminderung * 0.72
            Solar.Juli = Solar_Neigung.Juli * Flaeche * G_Wert * Abminderung * 0.744
            Solar.August = Solar_Neigung.August * Flaeche * G_Wert * Abminderung * 0.744
            Solar.September = Solar_Neigung.September * Flaeche * G_Wert * Abminderung * 0.72
            Solar.Oktober = Solar_Neigung.Oktober * Flaeche * G_Wert * Abminderung * 0.744
            Solar.November = Solar_Neigung.November * Flaeche * G_Wert * Abminderung * 0.72
            Solar.Dezember = Solar_Neigung.Dezember * Flaeche * G_Wert * Abminderung * 0.744

            Return Solar

        Catch ex As Exception

        End Try

    End Function

#End Region


End Class
