''' <summary>
''' Energy figures for one window component, computed by Berechnung and written back into
''' DLL_Bauteil. Konstante supplies the climate-zone solar tables used by Strahlung.
''' </summary>
Public Class Class_Fenster
    ''' <summary>
    ''' Strahlung reads Klimazone.Solar_0 and the direction tables N, NO, NW, O, W, SO, SW and S
    ''' from this member. It must therefore be filled before Berechnung runs for use types 0 or 5,
    ''' the only use types whose branch calls Strahlung.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Berechnung reads every input from this member and writes every result back into it through
    ''' its With block. Callers set the window's inputs here, call Berechnung, then read the results
    ''' from this same member.
    ''' </summary>
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBTFenster
    ''' <summary>
    ''' Thermal-bridge surcharge per square metre. It is added to FXUA_UWB for use types 0, 1, 2, 3
    ''' and 5, and to FXUA_UWB_EnEV for use types 0 and 5. The reference figures ignore it and use
    ''' 0.05.
    ''' </summary>
    Public DLL_UWB As Single
    ''' <summary>
    ''' Berechnung compares this against 0, 1 and 2 when it chooses the FX weight. 0 weights by use
    ''' type, and 1 and 2 give FX 1.
    ''' </summary>
    Public DLL_Berechnungsverfahren As Single
    ''' <summary>
    ''' Selects table 0 or 1 in Horizontwinkel, Ueberhangwinkel and Seitenwinkel. With individual
    ''' shading, any other value makes all three return 0, so Wert_FS and every solar gain of the
    ''' window become 0.
    ''' </summary>
    Public DLL_GEOLage As Single

    ''' <summary>
    ''' Read only for use type 4, where it replaces GWert_Gesamt after the glazing, manufacturer or
    ''' reference-window g-value has been set.
    ''' </summary>
    Public DLL_GWert_Wintergarten As Single

    Sub Clear()

    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: reset the results, then labels, area, U and g, FX weight,
    ''' orientation, shading and reduction factors, losses and gains, and finally the component
    ''' check. Later steps read what earlier ones wrote. The reduction factor needs the effective
    ''' orientation, and the losses need area, U and FX. A window that is inactive or has an empty
    ''' Bezeichnung ends with only the reset values.
    ''' </summary>
    Sub Berechnung()
        ' Every name below that starts with a dot refers to a field of DLL_Bauteil.
        With DLL_Bauteil
            'Bauteil
            .Flaeche = 0
            ' The reset covers the loss, gain and label fields only. Himmelsrichtung_Berechnung,
            ' Neigung, the Wert_ factors, UWert_Referenz, GWert_Referenz, the XML fields, the zone
            ' label and the Bauteilverfahren texts are not reset, so an inactive or unnamed window
            ' keeps whatever they held from an earlier run.
            .UWert_Gesamt = 0
            .GWert_Gesamt = 0
            .FX = 0
            .UA = 0
            .FXUA = 0
            .FXUA_UWB = 0
            ' Nullnummer(0) sets all twelve months, Jahr and Value to 0.
            .SolarErgebnisse = Nullnummer(0)

            .UA_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .SolarErgebnisse_Referenz = Nullnummer(0)

            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .Sonnenschutz_Lang = ""

            'Variablen
            Dim Uc As Single

            'EnEV
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0

            ' Only active windows that have a designation are calculated.
            If .Aktiv = True And .Bezeichnung <> "" Then
                ' Only codes 0 to 5 have labels. Any other use type leaves Nutzungsart_Lang and
                ' Bezeichnungszusatz empty from the reset.
                Select Case .Nutzungsart
                    Case 0
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_1
                    Case 1
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_2
                        ' Use types 1 to 4 carry the conservatory number in the designation
                        ' suffix.
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                    Case 2
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_3
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                    Case 3
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_4
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                    Case 4
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_5
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                    Case 5
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_6
                End Select

                Select Case .Berechnungsart
                    Case 0
                        ' Example: 1.2 m × 1.4 m × 3 windows = 5.04 m². Any Berechnungsart other
                        ' than 0 or 2 leaves the area and the U-value at 0.
                        .Flaeche = .Fensterbreite * .Fensterhoehe * .Fensteranzahl
                    Case 2
                        ' The manufacturer's area is taken as given, and Fensteranzahl is not
                        ' applied to it.
                        .Flaeche = .Herstellerwerte_Flaeche
                End Select

                Select Case .Berechnungsart
                    Case 0
                        ' This object is of a different type from this class, the one in the
                        ' DLL_Structure namespace. A fresh instance is made for every calculated
                        ' window, so no values carry over between windows.
                        Dim Berechnung As New DLL_Structure.Class_Fenster
                        Berechnung.Clear()

                        ' Only one window's dimensions go in; the count enters through the area
                        ' alone.
                        Berechnung.Breite = .Fensterbreite
                        Berechnung.Hoehe = .Fensterhoehe
                        Berechnung.Rahmendicke = .Rahmendicke

                        ' The three U-values come from the glazing, frame and spacer records
                        ' chosen for the window.
                        Berechnung.U_Wert_Verglasung = .Verglasung.UWert
                        Berechnung.U_Wert_Rahmen = .Rahmen.UWert
                        Berechnung.U_Wert_Abstandshalter = .Abstandshalter.UWert

                        ' This call must come after all six inputs are set and before UWERT is
                        ' read. UWERT is then the combined U-value for one window of the given
                        ' size.
                        Berechnung.Berechnung_Fenster()

                        .UWert_Gesamt = Berechnung.UWERT

                        ' For calculated windows the g-value is taken unchanged from the glazing
                        ' record.
                        .GWert_Gesamt = .Verglasung.GWert
                    Case 2
                        ' Referenzfenster 0 means the manufacturer's own values. Any other value
                        ' uses the values taken from the referenced window.
                        If .Referenzfenster = 0 Then
                            .UWert_Gesamt = .Herstellerwerte_UWert
                            .GWert_Gesamt = .Herstellerwerte_GWert
                        Else
                            .UWert_Gesamt = .UWert_Referenzfenster
                            .GWert_Gesamt = .GWert_Referenzfenster
                        End If
                End Select

                ' Only procedure 0 weights losses by use type; procedures 1 and 2 count every
                ' window fully. Any other value leaves FX at 0 from the reset, so every
                ' FX-weighted loss becomes 0.
                Select Case DLL_Berechnungsverfahren
                    Case 0
                        Select Case .Nutzungsart
                            Case 0, 5
                                .FX = 1
                            Case 1
                                .FX = 0.8
                            ' Example under procedure 0: use type 2 with UA 2.2 gives FXUA 2.2 ×
                            ' 0.7 = 1.54.
                            Case 2
                                .FX = 0.7
                            Case 3
                                .FX = 0.5
                            Case 4
                                .FX = 0
                        End Select
                    ' Procedures 1 and 2 give FX 1 to every use type, including type 4. The loss
                    ' branch for type 4 below still sets all of its losses to 0.
                    Case 1, 2
                        .FX = 1
                End Select

                'Transmissionswärmeverlust
                If (.Himmelsrichtung + .Himmelsrichtung_Offset) <= 0 Then
                    ' Example: direction -5 with offset 0 gives -5 (south) and keeps the window's
                    ' own tilt. A positive sum switches to the wall: Himmelsrichtung 1, offset 0
                    ' and wall direction -4 give -4 (east), and the wall's tilt replaces Neigung.
                    .Himmelsrichtung_Berechnung = .Himmelsrichtung + .Himmelsrichtung_Offset
                ElseIf .Himmelsrichtung + .Himmelsrichtung_Offset > 0 Then
                    .Himmelsrichtung_Berechnung = .Himmelsrichtung_Wand + .Himmelsrichtung_Offset

                    ' Neigung is overwritten in DLL_Bauteil itself, not just used for this run.
                    ' Strahlung below and later runs see the wall's tilt.
                    .Neigung = .Neigung_Wand
                End If

                Select Case .Nutzungsart
                    ' Only use types 0 to 5 get orientation labels. Any other type leaves them
                    ' empty even when the direction code is valid.
                    Case 0, 1, 2, 3, 4, 5
                        ' Codes run from -7 to 0. Any other result leaves both labels empty from
                        ' the reset at the top.
                        Select Case .Himmelsrichtung_Berechnung
                            Case -7
                                .Himmelsrichtung_Kurz = "N"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord
                            Case -6
                                .Himmelsrichtung_Kurz = "W"
                                .Himmelsrichtung_Lang = My.Settings.HR_West
                            Case -5
                                .Himmelsrichtung_Kurz = "S"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued
                            Case -4
                                .Himmelsrichtung_Kurz = "O"
                                .Himmelsrichtung_Lang = My.Settings.HR_Ost
                            Case -3
                                .Himmelsrichtung_Kurz = "NW"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                            Case -2
                                .Himmelsrichtung_Kurz = "SW"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                            Case -1
                                .Himmelsrichtung_Kurz = "NO"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                            Case 0
                                .Himmelsrichtung_Kurz = "SO"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                        End Select
                End Select

                ' This is an empty string when the direction code or the use type matched no case
                ' above.
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz

                ' Both flags are always the text "false" for every window calculated here.
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                ' Only types 0 to 8 are labelled. Sonnenschutz maps the same range to its
                ' reduction factors.
                Select Case .Sonnenschutz_Art
                    Case 0
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_0
                    Case 1
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_1
                    Case 2
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_2
                    Case 3
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_3
                    Case 4
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_4
                    Case 5
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_5
                    Case 6
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_6
                    Case 7
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_7
                    Case 8
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_8
                End Select

                ' When Verschattung_Standard is True the three lookups are skipped, so Wert_F_h,
                ' Wert_F_o and Wert_F_f keep whatever they held before.
                If .Verschattung_Standard = False Then
                    ' Each lookup takes the class index stored for the window and the effective
                    ' direction code from above. A window that inherits the wall's direction is
                    ' therefore looked up under the wall's direction.
                    .Wert_F_h = Horizontwinkel(.Faktor_F_h, .Himmelsrichtung_Berechnung)
                    .Wert_F_o = Ueberhangwinkel(.Faktor_F_o, .Himmelsrichtung_Berechnung)
                    .Wert_F_f = Seitenwinkel(.Faktor_F_f, .Himmelsrichtung_Berechnung)

                    ' Product of the three shading factors, e.g. table 0, south, classes 2/1/1:
                    ' 0.85 × 0.9 × 0.94 = 0.7191. The flat 0.9 below applies when standard shading
                    ' is chosen.
                    .Wert_FS = .Wert_F_h * .Wert_F_o * .Wert_F_f
                Else
                    .Wert_FS = 0.9
                End If

                ' FF and FW are fixed for every window. Only FS and FC vary between windows.
                .Wert_FF = 0.7
                ' Example: sun protection type 4 with standard shading gives 0.9 × 0.25 × 0.7 ×
                ' 0.9 = 0.14175 as Wert_FSCFW.
                .Wert_FC = Sonnenschutz(.Sonnenschutz_Art)
                .Wert_FW = 0.9
                ' Combined reduction for solar gains. With standard shading and no sun protection:
                ' 0.9 × 1 × 0.7 × 0.9 = 0.567.
                .Wert_FSCFW = .Wert_FS * .Wert_FC * .Wert_FF * .Wert_FW

                ' This label is rebuilt from Zone1 on every run and always ends in " / A".
                .Zone_Bauteillage_Lang = .Zone1 & " / A"

                ' Use types 0 and 5 get losses and solar gains, types 1 to 3 get losses only, and
                ' type 4 gets nothing. Under procedure 0 the FX for type 4 is 0 anyway.
                Select Case .Nutzungsart
                    Case 0, 5
                        .UA = .Flaeche * .UWert_Gesamt
                        .FXUA = .UA * .FX
                        ' The thermal-bridge surcharge is per square metre of window and is added
                        ' after the FX weighting. Example: 2 m², U 1.1, FX 1, DLL_UWB 0.05 give UA
                        ' 2.2, FXUA 2.2 and FXUA_UWB 2.3.
                        .FXUA_UWB = .FXUA + .Flaeche * DLL_UWB
                        ' This is the same formula as FXUA_UWB written in one expression, so for
                        ' use types 0 and 5 the EnEV figure equals FXUA_UWB.
                        .FXUA_UWB_EnEV = .Flaeche * .UWert_Gesamt * .FX + .Flaeche * DLL_UWB

                        ' Neigung may be the wall's tilt set above. Wert_FSCFW enters as a factor,
                        ' so a 0 from an unmatched shading lookup gives zero gains in every month.
                        .SolarErgebnisse = Strahlung(.Neigung, .Himmelsrichtung_Berechnung, .GWert_Gesamt, .Flaeche, .Wert_FSCFW)

                        Select Case .Nutzungsart
                            Case 0
                                .UWert_Referenz = 1.3
                                .GWert_Referenz = 0.6
                            Case 5
                                ' Type 5 has a reference g of 0, so its reference solar gains are
                                ' always 0.
                                .UWert_Referenz = 1.8
                                .GWert_Referenz = 0
                        End Select

                        ' Example: 2 m², use type 0, FX 1 gives UA_Referenz 2.6 and FXUA_Referenz
                        ' 2.6. FXUA_UWB_Referenz is 2.6 + 0.1 = 2.7, and the EnEV reference is the
                        ' same 2.7.
                        .UA_Referenz = .Flaeche * .UWert_Referenz
                        .FXUA_Referenz = .UA_Referenz * .FX
                        ' The reference always uses the fixed surcharge 0.05, whatever DLL_UWB is
                        ' set to.
                        .FXUA_UWB_Referenz = .FXUA_Referenz + .Flaeche * 0.05
                        .FXUA_UWB_Referenz_EnEV = .Flaeche * .UWert_Referenz * .FX + .Flaeche * 0.05

                        ' The reference gains reuse the actual window's area, tilt, orientation
                        ' and reduction factor, so only the g-value differs from the actual
                        ' result.
                        .SolarErgebnisse_Referenz = Strahlung(.Neigung, .Himmelsrichtung_Berechnung, .GWert_Referenz, .Flaeche, .Wert_FSCFW)
                    Case 1, 2, 3
                        ' Example: use type 1 under procedure 0, 2 m², U 1.1, DLL_UWB 0.05. UA is
                        ' 2.2, FXUA is 2.2 × 0.8 = 1.76, and FXUA_UWB is 1.76 + 0.1 = 1.86.
                        .UA = .Flaeche * .UWert_Gesamt
                        .FXUA = .UA * .FX
                        .FXUA_UWB = .FXUA + .Flaeche * DLL_UWB
                        ' For use types 1 to 3 no EnEV loss is counted for the window itself.
                        .FXUA_UWB_EnEV = 0

                        .SolarErgebnisse = Nullnummer(0)

                        Select Case .Nutzungsart
                            Case 1, 2, 3
                                ' Every use type that reaches this branch gets the same reference
                                ' pair, 1.3 and 0.6.
                                .UWert_Referenz = 1.3
                                .GWert_Referenz = 0.6
                        End Select

                        ' Continuing the example: UA_Referenz is 2.6 and FXUA_Referenz is 2.08.
                        ' FXUA_UWB_Referenz and its EnEV figure are both 2.18, while the actual
                        ' EnEV figure stays 0.
                        .UA_Referenz = .Flaeche * .UWert_Referenz
                        .FXUA_Referenz = .UA_Referenz * .FX
                        .FXUA_UWB_Referenz = .FXUA_Referenz + .Flaeche * 0.05
                        .FXUA_UWB_Referenz_EnEV = .Flaeche * .UWert_Referenz * .FX + .Flaeche * 0.05

                        ' Use types 1 to 3 have no solar gains, actual or reference, whatever
                        ' their g-value.
                        .SolarErgebnisse_Referenz = Nullnummer(0)
                    Case 4
                        ' For use type 4 the window's g-value is replaced by the conservatory
                        ' value, and all loss and gain results stay 0.
                        .GWert_Gesamt = DLL_GWert_Wintergarten

                        .UA = 0
                        .FXUA = 0
                        .FXUA_UWB = 0
                        .FXUA_UWB_EnEV = 0

                        .SolarErgebnisse = Nullnummer(0)

                        .UA_Referenz = 0
                        .FXUA_Referenz = 0
                        .FXUA_UWB_Referenz = 0
                        .FXUA_UWB_Referenz_EnEV = 0

                        .SolarErgebnisse_Referenz = Nullnummer(0)
                End Select

                ' Procedure 0 has no limit. Codes not listed leave the three Bauteilverfahren
                ' texts as they were, because they are not part of the reset at the top.
                Select Case .Bauteilverfahren
                    Case 0
                        ' FormatNumber already returns a String with two decimals in the current
                        ' culture's number format, and ToString keeps it as it is. For example,
                        ' 1.234 gives "1.23", or "1,23" under a German culture.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"

                        .Bauteilverfahren_Bewertung = "-"
                    ' Limits by code: 11 and 12 use 1.3, 13 uses 1.1, 14 and 18 use 1.6, 15 uses
                    ' 1.8, and 16 and 17 use 2. Each branch writes all three texts.
                    Case 11, 12
                        Uc = 1.3

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Uc, 2).ToString

                        ' The check compares the unrounded U-value, while both texts are rounded
                        ' to two places. U 1.304 shows as 1.30 against 1.30 and is still "nicht
                        ' erfüllt".
                        If .UWert_Gesamt <= Uc Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 13
                        ' Equality counts as met. U 1.1 gives "erfüllt", and U 1.15 gives "nicht
                        ' erfüllt".
                        Uc = 1.1

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Uc, 2).ToString

                        If .UWert_Gesamt <= Uc Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 14
                        ' Codes 14 and 18 share this limit but sit in separate branches with
                        ' identical steps, so a change to one must be repeated in the other.
                        Uc = 1.6


                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Uc, 2).ToString

                        If .UWert_Gesamt <= Uc Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 18
                        Uc = 1.6

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Uc, 2).ToString

                        If .UWert_Gesamt <= Uc Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 15
                        Uc = 1.8


                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Uc, 2).ToString

                        If .UWert_Gesamt <= Uc Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 16, 17
                        ' The limit 2 appears as "2.00" in the Soll text because of the
                        ' two-decimal formatting.
                        Uc = 2

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(Uc, 2).ToString

                        If .UWert_Gesamt <= Uc Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Horizon shading factor F_h. DLL_GEOLage picks one of two tables (0 or 1). Directions are
    ''' grouped as south (-5), SO, SW, O and W (0, -2, -4, -6), and NO, NW and N (-1, -3, -7).
    ''' Winkel is a class index from 0 to 4, and 0 means no reduction. Any GEOLage, direction or
    ''' index outside these falls through and returns 0, which zeroes Wert_FS and with it all solar
    ''' gains.
    ''' </summary>
    Function Horizontwinkel(Winkel As Single, Himmelsrichtung As Single) As Single
        ' The result is multiplied into Wert_FS, so each value here scales the window's monthly
        ' solar gains directly.
        Select Case DLL_GEOLage
            Case 0
                Select Case Himmelsrichtung
                    ' Example: table 0, south, class 3 returns 0.62. The same class returns 0.7
                    ' for SO, SW, O or W and 0.94 for the northern group.
                    Case -5
                        ' Winkel is a Single compared exactly, so a fractional class such as 1.5
                        ' matches no case and returns 0.
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.97
                            Case 2
                                Return 0.85
                            Case 3
                                Return 0.62
                            Case 4
                                Return 0.46
                        End Select
                    Case 0, -2, -4, -6
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.95
                            Case 2
                                Return 0.82
                            Case 3
                                Return 0.7
                            Case 4
                                Return 0.61
                        End Select
                    Case -1, -3, -7
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 1
                            Case 2
                                Return 0.98
                            Case 3
                                Return 0.94
                            Case 4
                                Return 0.9
                        End Select
                End Select
            ' In the south group table 1 reduces more than table 0. Class 2 gives 0.68 here
            ' against 0.85 in table 0.
            Case 1
                Select Case Himmelsrichtung
                    Case -5
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.94
                            Case 2
                                Return 0.68
                            Case 3
                                Return 0.49
                            Case 4
                                Return 0.4
                        End Select
                    Case 0, -2, -4, -6
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.92
                            Case 2
                                Return 0.75
                            Case 3
                                Return 0.62
                            Case 4
                                Return 0.56
                        End Select
                    Case -1, -3, -7
                        Select Case Winkel
                            Case 0
                                Return 1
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

    ''' <summary>
    ''' Overhang factor F_o, laid out like Horizontwinkel, but Winkel runs only from 0 to 3. Index 4
    ''' or any unmatched input returns 0.
    ''' </summary>
    Function Ueberhangwinkel(Winkel As Single, Himmelsrichtung As Single) As Single
        ' Winkel is compared exactly against 0 to 3. Class 4, which Horizontwinkel accepts,
        ' returns 0 here.
        Select Case DLL_GEOLage
            Case 0
                Select Case Himmelsrichtung
                    Case -5
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.9
                            Case 2
                                Return 0.74
                            Case 3
                                ' Table 0, south, class 3 returns 0.5, the strongest overhang
                                ' reduction in either table.
                                Return 0.5
                        End Select
                    Case 0, -2, -4, -6
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.89
                            Case 2
                                Return 0.76
                            Case 3
                                Return 0.58
                        End Select
                    Case -1, -3, -7
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.8
                            Case 3
                                Return 0.66
                        End Select
                End Select
            ' Example: table 1, SW (-2), class 2 returns 0.79.
            Case 1
                Select Case Himmelsrichtung
                    Case -5
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.93
                            Case 2
                                Return 0.8
                            Case 3
                                Return 0.6
                        End Select
                    Case 0, -2, -4, -6
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.79
                            Case 3
                                Return 0.61
                        End Select
                    Case -1, -3, -7
                        Select Case Winkel
                            Case 0
                                Return 1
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

    ''' <summary>
    ''' Side-fin factor F_f, same layout with Winkel from 0 to 3. In table 0 the northern directions
    ''' are never reduced. Unmatched input returns 0.
    ''' </summary>
    Function Seitenwinkel(Winkel As Single, Himmelsrichtung As Single) As Single
        ' A side-fin class of 4 or any fraction matches nothing and returns 0, which drops Wert_FS
        ' and the solar gains to 0.
        Select Case DLL_GEOLage
            Case 0
                Select Case Himmelsrichtung
                    Case -5
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.94
                            Case 2
                                Return 0.84
                            Case 3
                                Return 0.72
                        End Select
                    Case 0, -2, -4, -6
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.92
                            Case 2
                                Return 0.84
                            Case 3
                                Return 0.75
                        End Select
                    Case -1, -3, -7
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 1
                            Case 2
                                Return 1
                            Case 3
                                Return 1
                        End Select
                End Select
            ' In table 1 the northern group is reduced only slightly. Classes 1 to 3 all give
            ' 0.99.
            Case 1
                Select Case Himmelsrichtung
                    Case -5
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.94
                            Case 2
                                Return 0.86
                            Case 3
                                Return 0.74
                        End Select
                    Case 0, -2, -4, -6
                        Select Case Winkel
                            Case 0
                                Return 1
                            Case 1
                                Return 0.91
                            Case 2
                                Return 0.83
                            Case 3
                                Return 0.75
                        End Select
                    Case -1, -3, -7
                        Select Case Winkel
                            Case 0
                                Return 1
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

    ''' <summary>
    ''' Reduction factor F_C for sun-protection types 0 to 8. Type 0 and any unknown type give 1,
    ''' i.e. no reduction. An unknown type also leaves Sonnenschutz_Lang empty, since the labels
    ''' above cover only 0 to 8.
    ''' </summary>
    Function Sonnenschutz(Art As Single) As Single
        ' Each value passes through FormatNumber, which returns a String in the current culture's
        ' format. It comes back as a Single through implicit conversion on Return. Every value
        ' here has at most two decimals.
        Select Case Art
            Case 0
                Return FormatNumber(1, -1)
            Case 1
                Return FormatNumber(0.75, -1)
            Case 2
                Return FormatNumber(0.8, -1)
            Case 3
                Return FormatNumber(0.9, -1)
            Case 4
                ' Type 4 gives the strongest reduction, 0.25. Types 6 and 8 both give 0.5.
                Return FormatNumber(0.25, -1)
            Case 5
                Return FormatNumber(0.3, -1)
            Case 6
                Return FormatNumber(0.5, -1)
            Case 7
                Return FormatNumber(0.4, -1)
            Case 8
                Return FormatNumber(0.5, -1)
            Case Else
                Return FormatNumber(1, -1)
        End Select
    End Function

    ''' <summary>
    ''' Monthly solar gains: irradiance for the orientation, interpolated to the tilt, times area,
    ''' g-value, reduction factor and a per-month factor.
    ''' </summary>
    Function Strahlung(Neigung As Single, Himmelsrichtung As Single, G_Wert As Single, Flaeche As Single, Abminderung As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Any exception ends the calculation early. The function then returns with the months
        ' assigned up to that point, and months not reached keep their default.
        Try
            ' Solar collects the five tilt tables of one direction. Solar_Neigung holds the
            ' monthly irradiance interpolated to the given tilt.
            Dim Solar As New DLL_Structure.Class_Structure.VarSolar
            Dim Solar_Neigung As New DLL_Structure.Class_Structure.VarErgebnisse

            ' Solar_0 is the same for every direction, since a horizontal surface has no
            ' orientation.
            Select Case Himmelsrichtung
                Case -7
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                Case -1
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                Case -3
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                Case -4
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                Case -6
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                Case 0
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                Case -2
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                Case -5
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
            End Select

            'Geg. Anteile
            Dim N_a As Single
            Dim AW_Neig_a As Single

            ' A_a and A_b take whole tilt tables from Solar. If Neigung lies outside 0 to 90, none
            ' of the four blocks below runs, and A_a, A_b, N_a and AW_Neig_a keep their defaults.
            Dim A_a As DLL_Structure.Class_Structure.VarErgebnisse
            Dim A_b As DLL_Structure.Class_Structure.VarErgebnisse

            ' The brackets are 0–30, 30–45, 45–60 and 60–90. N_a is the bracket width and
            ' AW_Neig_a its lower bound. A boundary tilt belongs to the lower bracket and gives
            ' the tabulated value exactly, e.g. 30 gives Solar_30. Only tilts from 0 to 90 are
            ' bracketed.
            If Neigung >= 0 And Neigung <= 30 Then
                N_a = 30
                AW_Neig_a = 0

                A_a = Solar.Solar_0
                A_b = Solar.Solar_30
            End If

            ' Example: Neigung 45 falls in this bracket with offset 15 over width 15, giving
            ' exactly Solar_45. Neigung 45.5 moves to the next bracket.
            If Neigung > 30 And Neigung <= 45 Then
                N_a = 15
                AW_Neig_a = 30

                A_a = Solar.Solar_30
                A_b = Solar.Solar_45
            End If

            If Neigung > 45 And Neigung <= 60 Then
                N_a = 15
                AW_Neig_a = 45

                A_a = Solar.Solar_45
                A_b = Solar.Solar_60
            End If

            ' Example: a vertical window, Neigung 90, gives offset 30 over width 30, so the result
            ' is exactly Solar_90.
            If Neigung > 60 And Neigung <= 90 Then
                N_a = 30
                AW_Neig_a = 60

                A_a = Solar.Solar_60
                A_b = Solar.Solar_90
            End If

            ' Linear interpolation between the two tabulated tilts that bracket Neigung: value =
            ' A_a - (A_a - A_b) / width × (Neigung - lower bound). For Neigung 40, with 100 at 30°
            ' and 70 at 45°: 100 - 30 / 15 × 10 = 80.
            Solar_Neigung.Januar = A_a.Januar - (A_a.Januar - A_b.Januar) / N_a * (Neigung - AW_Neig_a)
            ' Each month is interpolated on its own with the same bracket, width and offset, so
            ' the months never mix.
            Solar_Neigung.Februar = A_a.Februar - (A_a.Februar - A_b.Februar) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.Maerz = A_a.Maerz - (A_a.Maerz - A_b.Maerz) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.April = A_a.April - (A_a.April - A_b.April) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.Mai = A_a.Mai - (A_a.Mai - A_b.Mai) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.Juni = A_a.Juni - (A_a.Juni - A_b.Juni) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.Juli = A_a.Juli - (A_a.Juli - A_b.Juli) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.August = A_a.August - (A_a.August - A_b.August) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.September = A_a.September - (A_a.September - A_b.September) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.Oktober = A_a.Oktober - (A_a.Oktober - A_b.Oktober) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.November = A_a.November - (A_a.November - A_b.November) / N_a * (Neigung - AW_Neig_a)
            Solar_Neigung.Dezember = A_a.Dezember - (A_a.Dezember - A_b.Dezember) / N_a * (Neigung - AW_Neig_a)

            ' The monthly factor is the number of days × 0.024: 31 days give 0.744, 30 give 0.72,
            ' and February always uses 28 days, 0.672. Only the twelve months are assigned here;
            ' Jahr and Value are not.
            Strahlung.Januar = Solar_Neigung.Januar * Flaeche * G_Wert * Abminderung * 0.744
            Strahlung.Februar = Solar_Neigung.Februar * Flaeche * G_Wert * Abminderung * 0.672
            ' Example for March with 80 interpolated, 2 m², g 0.6 and reduction 0.567: 80 × 2 ×
            ' 0.6 × 0.567 × 0.744 ≈ 40.50.
            Strahlung.Maerz = Solar_Neigung.Maerz * Flaeche * G_Wert * Abminderung * 0.744
            Strahlung.April = Solar_Neigung.April * Flaeche * G_Wert * Abminderung * 0.72
            Strahlung.Mai = Solar_Neigung.Mai * Flaeche * G_Wert * Abminderung * 0.744
            Strahlung.Juni = Solar_Neigung.Juni * Flaeche * G_Wert * Abminderung * 0.72
            Strahlung.Juli = Solar_Neigung.Juli * Flaeche * G_Wert * Abminderung * 0.744
            Strahlung.August = Solar_Neigung.August * Flaeche * G_Wert * Abminderung * 0.744
            Strahlung.September = Solar_Neigung.September * Flaeche * G_Wert * Abminderung * 0.72
            Strahlung.Oktober = Solar_Neigung.Oktober * Flaeche * G_Wert * Abminderung * 0.744
            Strahlung.November = Solar_Neigung.November * Flaeche * G_Wert * Abminderung * 0.72
            Strahlung.Dezember = Solar_Neigung.Dezember * Flaeche * G_Wert * Abminderung * 0.744
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns a result with every month set to Wert, Jahr as their sum (12 × Wert) and Value as
    ''' Wert. Nullnummer(0) gives an all-zero result.
    ''' </summary>
    Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' The result is built in the function-name variable, field by field, and returned at the
        ' end.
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
        ' Jahr is the sum of the twelve assigned months. For example, Wert 1.5 gives Jahr 18.
        Nullnummer.Jahr = Nullnummer.Januar +
            Nullnummer.Februar +
            Nullnummer.Maerz +
            Nullnummer.April +
            Nullnummer.Mai +
            Nullnummer.Juni +
            Nullnummer.Juli +
            Nullnummer.August +
            Nullnummer.September +
            Nullnummer.Oktober +
            Nullnummer.November +
            Nullnummer.Dezember

        Nullnummer.Value = Wert

        Return Nullnummer
    End Function
End Class
