''' <summary>
''' Computes the figures of the one window record held in DLL_Bauteil and writes every result back
''' into that record; nothing is returned. Konstante, DLL_Energieeinsparverordnung, DLL_UWB and
''' DLL_Bauteil must be set before Berechnung is called.
''' </summary>
Public Class Class_WB_Bauteil_Fenster

    ''' <summary>
    ''' Supplies the climate series, diffuse intensities and day counts. It must be set before
    ''' Berechnung, since every gain reads from it.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Selects the rule set. 5, 6, 8, 10, 12 and 14 are handled, and 14 additionally applies f_neig
    ''' to UA and UA_Referenz.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer
    ''' <summary>
    ''' Berechnung reads every input from this record and writes every result back into it through
    ''' With blocks. The lookup and gain functions never touch it directly; they get its members as
    ''' arguments and return values that Berechnung stores here.
    ''' </summary>
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBTFenster
    ''' <summary>
    ''' A per-area surcharge, added as Flaeche × DLL_UWB to UA_UWB, UWB and the FX variants.
    ''' </summary>
    Public DLL_UWB As Single
    ''' <summary>
    ''' FS, FW and FF are overwritten at the start of every Berechnung, and FV depends on
    ''' DLL_Energieeinsparverordnung.
    ''' </summary>
    Public DLL_Faktor_FV, DLL_Faktor_FS, DLL_Faktor_FW, DLL_Faktor_FF As Single

    Sub Clear()

    End Sub

    ''' <summary>
    ''' The order of the steps matters. Area comes before every area-based figure. The calculation
    ''' direction and tilt come before f_neig, the shading factors and the radiation lookup. The
    ''' effective g-values come before the daily gains. .Strahlungsintensitaet must be set before
    ''' both the actual and the reference gains, which share it.
    ''' </summary>
    Sub Berechnung()

        ' This resets the outputs, so an inactive or unnamed window ends with zero losses, empty
        ' labels and neutral f_neig values of 1. Flaeche, UWert_Gesamt, the g-values, the gains
        ' and the Bauteilverfahren texts are not reset here and keep whatever the record held.
        With DLL_Bauteil
            ' The reset leaves several outputs untouched: the calculation direction, the seasonal
            ' shading factors, the effective g-values, Formfaktor, Sonnenschutz_Lang,
            ' Zone_Bauteillage_Lang and the export texts. An inactive or unnamed window therefore
            ' keeps these values from the last run in which it was active.
            .UA = 0
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .UWert_Referenz = 0
            .GWert_Referenz = 0
            .TD65_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0
            .UWB = 0
            .UWB_Referenz = 0
            .Zone_Temp_Kuehlung = 0
            .f_neig = 1
            .f_neig_Referenz = 1
        End With

        ' These factors are rewritten on every call, so values a caller sets in DLL_Faktor_FS,
        ' DLL_Faktor_FW or DLL_Faktor_FF beforehand never reach the calculation.
        DLL_Faktor_FS = 0.9
        ' DLL_Faktor_FW enters every effective g-value, for the actual and the reference window.
        ' The two blending functions receive it as a parameter and apply it outside their Min, so
        ' it scales the capped result as well.
        DLL_Faktor_FW = 0.9
        ' The gain functions read .Faktor_FF from the record, never this field. The 0.7 reaches
        ' them only when standard shading copies it into the record.
        DLL_Faktor_FF = 0.7

        ' Only 5, 6, 8, 10, 12 and 14 set DLL_Faktor_FV. Any other value leaves the field as it
        ' was, which is 0 on a new instance, and every effective g-value and every cooling gain
        ' then comes out as 0.
        Select Case DLL_Energieeinsparverordnung

            Case 5, 6
                DLL_Faktor_FV = 1
            Case 8, 10, 12
                DLL_Faktor_FV = 1
            ' Under 14 the 0.95 lowers every effective g-value and every cooling gain by five
            ' percent. For example, g 0.6 × FS 0.9 × FW 0.9 gives 0.486 under 5 to 12 and 0.4617
            ' under 14.
            Case 14
                DLL_Faktor_FV = 0.95

        End Select

        With DLL_Bauteil
            ' Both conditions are evaluated, because And does not short-circuit. In Visual Basic a
            ' Bezeichnung of Nothing compares equal to "", so an unnamed window is skipped and
            ' keeps the zeros from the reset.
            If .Aktiv = True And .Bezeichnung <> "" Then 'neu Fenster Aktiv V13

                ' Every known Nutzungsart sets Zone_Bauteillage to 1, so the label further down
                ' always takes the " / A" form. An unknown Nutzungsart leaves Zone_Bauteillage,
                ' FX, the reference values and Zone_Temp_Kuehlung as they were.
                Select Case .Nutzungsart
                    ' Cases 0 and 5 set no suffix, so their Bezeichnungszusatz keeps the empty
                    ' string from the reset. Each label text comes from My.Settings, so the
                    ' wording depends on the application settings and not on this code.
                    Case 0 'Außenfenster zu Aussenluft
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_1
                        .Zone_Bauteillage = 1
                    Case 1 'Wintergarten zu Aussenluft
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_2
                        ' For Wintergarten 2 the suffix reads " [WG 2]".
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Zone_Bauteillage = 1
                    Case 2 'Wintergarten zu Treppenhaus
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_3
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Zone_Bauteillage = 1
                    Case 3 'Wintergarten zu beheizter Nachbarzone
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_4
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Zone_Bauteillage = 1
                    Case 4 'Wintergarten zu unbeheizter Nachbarzone
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_5
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Zone_Bauteillage = 1
                    Case 5 'Innenfenster
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_6
                        .Zone_Bauteillage = 1
                End Select

                ' Example for Berechnungsart 0: 1.23 × 1.48 × 2 windows gives a Flaeche of 3.6408.
                ' Any Berechnungsart other than 0 and 2 keeps the previous Flaeche and, in the
                ' next block, the previous U-, g- and TD65 values.
                Select Case .Berechnungsart
                    Case 0
                        .Flaeche = .Fensterbreite * .Fensterhoehe * .Fensteranzahl
                    Case 2
                        ' With manufacturer figures the area is taken as entered, and width,
                        ' height and window count play no part in Flaeche.
                        .Flaeche = .Herstellerwerte_Flaeche
                End Select

                'Berechnungsart
                Select Case .Berechnungsart
                    Case 0

                        ' A new Class_Fenster is filled from the window's dimensions and the
                        ' U-values of glazing, frame and spacer. Only its UWERT is taken over; g
                        ' and TD65 come from the glazing alone.
                        Dim Fenster As New DLL_Structure.Class_Fenster
                        Fenster.Clear()

                        Fenster.Breite = .Fensterbreite
                        Fenster.Hoehe = .Fensterhoehe
                        Fenster.Rahmendicke = .Rahmendicke

                        Fenster.U_Wert_Verglasung = .Verglasung.UWert
                        Fenster.U_Wert_Rahmen = .Rahmen.UWert
                        Fenster.U_Wert_Abstandshalter = .Abstandshalter.UWert

                        ' UWERT is read right after this call, so Berechnung_Fenster must run
                        ' after all six inputs above have been assigned.
                        Fenster.Berechnung_Fenster()

                        .UWert_Gesamt = Fenster.UWERT
                        .GWert_Gesamt = .Verglasung.GWert
                        .TD65_Gesamt = .Verglasung.Teta_D65

                        'Herstellerwerte
                    Case 2

                        ' A Referenzfenster of 0 takes the manufacturer figures. Any other value
                        ' copies the stored reference-window figures, while Flaeche above still
                        ' comes from Herstellerwerte_Flaeche.
                        If .Referenzfenster = 0 Then
                            .UWert_Gesamt = .Herstellerwerte_UWert
                            .GWert_Gesamt = .Herstellerwerte_GWert
                            .TD65_Gesamt = .Herstellerwerte_TD65
                        Else
                            .UWert_Gesamt = .UWert_Referenzfenster
                            .GWert_Gesamt = .GWert_Referenzfenster
                            .TD65_Gesamt = .TD65_Referenzfenster
                        End If

                End Select

                ' FX turns UA into the FX-weighted losses below. With FX 0 for case 4, those
                ' losses are 0 for that window, while UA itself stays nonzero.
                Select Case .Nutzungsart
                    Case 0 'Außenfenster zu Aussenluft
                        .FX = 1
                    Case 1 'Wintergarten zu Aussenluft
                        ' A Wintergarten to outside air keeps 80 percent of its losses in the
                        ' FX-weighted figures. For example, a UA of 4.004 gives an FXUA of 0.8 ×
                        ' 4.004 = 3.2032.
                        .FX = 0.8
                    Case 2 'Wintergarten zu Treppenhaus
                        .FX = 0.7
                    Case 3 'Wintergarten zu beheizter Nachbarzone
                        .FX = 0.5
                    Case 4 'Wintergarten zu unbeheizter Nachbarzone
                        .FX = 0
                    Case 5 'Innenfenster
                        .FX = 1
                End Select

                ' A sum of 0 or less is a direction code in its own right. A positive sum means
                ' the window follows its wall: the wall's direction plus the offset is used, and
                ' .Neigung is overwritten in the record with the wall's tilt, so the window's own
                ' tilt is gone on later calls. The tables and lookups below only know codes -7 to
                ' 0. A result outside that range gives no direction label, shading factors of 0
                ' and no radiation series.
                Select Case .Himmelsrichtung + .Himmelsrichtung_Offset

                    Case Is <= 0
                        ' Example: direction -5 with offset 0 stays -5, and direction -2 with
                        ' offset -1 gives -3. The offset is added without any wrapping between the
                        ' codes.
                        .Himmelsrichtung_Berechnung = .Himmelsrichtung + .Himmelsrichtung_Offset

                    Case Is > 0
                        ' Example: window direction 1 with offset 0 on a wall of -6 gives -6.
                        ' Direction 1 with offset 1 on the same wall gives -5, because the offset
                        ' also shifts the wall direction.
                        .Himmelsrichtung_Berechnung = .Himmelsrichtung_Wand + .Himmelsrichtung_Offset
                        .Neigung = .Neigung_Wand

                End Select

                ' f_neig needs the final tilt, so it has to follow the wall lookup above. Interior
                ' windows keep a neutral 1.
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3, 4 'Außen, Wintergarten
                        ' The window's own glass type is used here. With glass type 1, a tilt of 0
                        ' gives 1.25 and a tilt of 90 gives 1.
                        .f_neig = Berechnung_f_neig(.Neigung, .Verglasung.Glastyp)
                    Case 5 'Innen
                        .f_neig = 1
                End Select

                Select Case .Nutzungsart
                    ' A Nutzungsart outside 0 to 5 skips the whole label lookup, so both direction
                    ' texts stay empty from the reset, and so does the exported short code.
                    Case 0, 1, 2, 3, 4, 5 'Außen, Wintergarten, Innen
                        ' The codes run -7 N, -6 W, -5 S, -4 O, -3 NW, -2 SW, -1 NO, 0 SO. The
                        ' lookup functions use the same codes.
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

                'Export
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz
                ' The export always writes "false" for both flags. Himmelsrichtung_XML copies the
                ' short code, which is empty when no direction code matched.
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                'Sonnenschutz / Beschriftung laden
                Select Case .Sonnenschutz_Art
                    ' Each Art from 0 to 17 has its own label from My.Settings. A higher Art
                    ' leaves Sonnenschutz_Lang as the record held it, because the reset does not
                    ' clear this text.
                    Case 0
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_0
                    Case 1
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_1
                    Case 2
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_2
                    Case 3
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_3
                    Case 4
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4
                    Case 5
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_5
                    Case 6
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_6
                    Case 7
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_7
                    Case 8
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_8
                    Case 9
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_9
                    Case 10
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_10
                    Case 11
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_11
                    Case 12
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_12
                    Case 13
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_13
                    Case 14
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_14
                    Case 15
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_15
                    Case 16
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_16
                    Case 17
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_17
                End Select

                Select Case .Sonnenschutz_Typ
                    Case 0 'ohne Sonnenschutz
                    Case 1 'manuell
                    Case 2 'strahlungsabhängig
                End Select

                'Verschattung
                If .Verschattung_Standard = False Then
                    ' Each of the three lookups is called for winter (last argument 0) and summer
                    ' (last argument 1). They need the final tilt and the calculation direction
                    ' set above.
                    .Faktor_F_h_Wert_Winter = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_h_Wert_Sommer = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 1)

                    ' The overhang table stops at class 3. A Faktor_F_o of 4 therefore returns 0,
                    ' and that zero makes the seasonal FS product below 0 as well.
                    .Faktor_F_o_Wert_Winter = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_o_Wert_Sommer = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 1)

                    ' Like the overhang lookup, the side-fin lookup handles classes 0 to 3 only. A
                    ' class of 4 gives 0 and zeroes the seasonal FS and, with it, that season's
                    ' effective g-value.
                    .Faktor_F_f_Wert_Winter = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_f_Wert_Sommer = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 1)

                    ' The product of the three factors becomes FS for the season. For example,
                    ' 0.92, 0.97 and 0.88 give 0.785.
                    .Faktor_FS_Winter = .Faktor_F_f_Wert_Winter * .Faktor_F_h_Wert_Winter * .Faktor_F_o_Wert_Winter
                    ' Summer and winter are multiplied separately, so one season can be reduced
                    ' far more than the other. For example, a summer overhang factor of 0.67 with
                    ' side 1 and horizon 1 gives a summer FS of 0.67, while the winter FS stays
                    ' near 1.
                    .Faktor_FS_Sommer = .Faktor_F_f_Wert_Sommer * .Faktor_F_h_Wert_Sommer * .Faktor_F_o_Wert_Sommer
                Else
                    ' Standard shading uses the fixed 0.9 for both seasons. This is the only place
                    ' .Faktor_FF is written, as 0.7. With individual shading the record keeps
                    ' whatever .Faktor_FF it already held, and the gains below still use it.
                    .Faktor_FS_Winter = DLL_Faktor_FS
                    .Faktor_FS_Sommer = DLL_Faktor_FS
                    .Faktor_FF = DLL_Faktor_FF
                End If

                ' Art 0 means no device. Example: g 0.6, FS 0.9, FW 0.9 and FV 0.95 give 0.6 × 0.9
                ' × 0.9 × 0.95 = 0.4617. Art also indexes .Verglasung.GWert_tot, so it must be a
                ' valid index there.
                Select Case .Sonnenschutz_Art
                    Case 0
                        ' Without a device, FS here is the seasonal product from the shading
                        ' block. Under standard shading both seasons share 0.9, so g 0.6 gives 0.6
                        ' × 0.9 × 0.9 × 1 = 0.486 for both seasons under 5 to 12.
                        .GWert_eff_Winter = .GWert_Gesamt * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                        .GWert_eff_Sommer = .GWert_Gesamt * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                    Case Else
                        ' Sonnenschutz_Typ decides how the device's g_tot enters. Typ 0 uses it
                        ' outright; 1 and 2 blend it with the bare glazing g. Any other Typ leaves
                        ' both effective g-values as the record already held them.
                        Select Case .Sonnenschutz_Typ
                            Case 0
                                ' Typ 0 ignores the glazing's own g and uses only the device's
                                ' g_tot. For example, g_tot 0.15 with FS 0.9, FW 0.9 and FV 1
                                ' gives 0.1215 for each season.
                                .GWert_eff_Winter = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                                .GWert_eff_Sommer = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                            Case 1
                                ' The manual function gets the seasonal FS but uses it only inside
                                ' its cap, FS × g. It does not multiply the blend, so with a
                                ' device FS can matter only when the blend exceeds FS × g.
                                .GWert_eff_Winter = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                                .GWert_eff_Sommer = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                            Case 2
                                ' The radiation-dependent variant takes the same arguments and
                                ' applies the same formula. Only its weight table differs, so it
                                ' can be swapped with the manual one without changing the call.
                                .GWert_eff_Winter = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                                .GWert_eff_Sommer = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                        End Select
                End Select

                ' These are fixed for every window, and neither value is read in this class.
                .Strahlungsabsorptionsgrad = 0.4
                .RSE = 0.04

                ' A tilt of exactly 45 still gets 1.
                Select Case .Neigung
                    Case Is > 45
                        ' Formfaktor is written here and nowhere else in this class, and no code
                        ' in this class reads it.
                        .Formfaktor = 0.5
                    Case Else
                        .Formfaktor = 1
                End Select

                ' Zone_Bauteillage is always 1 from the block above, so only the first case runs
                ' here.
                Select Case .Zone_Bauteillage
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                ' Example: Flaeche 3.64 and U 1.1 give a UA of 4.004; under 14 with f_neig 1.14 it
                ' becomes about 4.565. Any other Energieeinsparverordnung value leaves UA at the 0
                ' from the reset, while UA_UWB and UWB still get the area-based surcharge.
                Select Case DLL_Energieeinsparverordnung
                    Case 5, 6, 8, 10, 12
                        ' Under 5 to 12, UA is the plain product of area and U-value, with no tilt
                        ' factor. For example, Flaeche 2 and U 1.3 give 2.6.
                        .UA = .Flaeche * .UWert_Gesamt
                    Case 14
                        .UA = .Flaeche * .UWert_Gesamt * .f_neig
                End Select
                ' Example: Flaeche 3.64 and DLL_UWB 0.05 add 0.182 to UA.
                .UA_UWB = .UA + (.Flaeche * DLL_UWB)
                ' UWB holds the surcharge alone, so UA_UWB always equals UA + UWB after these two
                ' lines.
                .UWB = (.Flaeche * DLL_UWB)

                ' FXUA is built from .UA, so under 14 it does include f_neig, unlike FXUA_UWB on
                ' the next line. For example, UA 4.565 with FX 0.8 gives about 3.652.
                .FXUA = .UA * .FX
                ' This is built from Flaeche * UWert_Gesamt instead of .UA, so f_neig does not
                ' enter it even under 14. FX weights the surcharge as well.
                .FXUA_UWB = ((.Flaeche * .UWert_Gesamt) + (.Flaeche * DLL_UWB)) * .FX
                ' Here FX weights only the U part, not the surcharge. With Flaeche 2, U 1.3, FX
                ' 0.5 and DLL_UWB 0.1 this gives 1.3 + 0.2 = 1.5, while FXUA_UWB above gives (2.6
                ' + 0.2) × 0.5 = 1.4.
                .FXUA_UWB_EnEV = (.Flaeche * .UWert_Gesamt * .FX) + (.Flaeche * DLL_UWB)

                ' This is looked up with the calculation direction and the final tilt. The
                ' reference gains further down reuse the same result.

                .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung_Berechnung)

                ' The daily gains need both effective g-values and .Faktor_FF, so they must follow
                ' the shading block.
                .QS_day = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter, .GWert_eff_Sommer, .Faktor_FF, .Strahlungsintensitaet)

                ' QS_mth is formed from the QS_day just computed, using the day counts in
                ' Konstante. Only this monthly series carries a Jahr total. The summer g-value
                ' covers April to September here, while the cooling gains below use only July and
                ' September.
                .QS_mth = Berechnung_day_mth(.QS_day)

                ' With a device, each cooling month takes the larger of two gains. One is the
                ' shaded gain, g_tot times the month's direction-based intensity. The other is a
                ' floor, the window's g times the diffuse intensity for that month from Konstante.
                ' Example: g_tot 0.1 × 400 = 40 is below 0.6 × 80 = 48, so the floor with 80 is
                ' used. Neither FS nor FW enters these cooling gains, only FF and FV.
                If .Sonnenschutz_Art > 0 Then
                    ' Both sides of the test share Flaeche, Faktor_FF and FV, so comparing only g
                    ' × intensity picks the branch with the larger gain. If that shared product is
                    ' 0, both branches give 0.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli < .GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.Juli Then
                        ' These cooling gains are plain products with the intensity. They use
                        ' neither the 0.024 factor nor the day counts that QS_day and QS_mth
                        ' apply.
                        .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        ' Example: g_tot 0.1 × 600 = 60 beats 0.6 × 80 = 48, so the shaded gain
                        ' with 600 is used. With Flaeche 2, FF 0.7 and FV 1 this gives 0.1 × 2 ×
                        ' 0.7 × 600 = 84.
                        .QS_mth_Klima.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If

                    ' September is decided on its own, so July can take the floor while September
                    ' takes the shaded gain, or the other way round.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September < .GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.September Then
                        .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    ' Without a device, the window's g is applied directly to the direction-based
                    ' intensity.
                    .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    ' Example without a device: g 0.6, Flaeche 2, FF 0.7, FV 0.95 and a July
                    ' intensity of 500 give 399. September follows with its own intensity.
                    .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If

                ' The reference window depends only on Nutzungsart, not on the actual glazing.
                ' Interior windows get g and TD65 of 0, so their reference solar gains are 0.
                Select Case .Nutzungsart
                    ' A Nutzungsart outside 0 to 5 sets no reference values. U, g and TD65 then
                    ' stay 0 from the reset, and Glastyp_Referenz, which is not reset, keeps its
                    ' old value.
                    Case 0 'Außenfenster zu Aussenluft
                        ' Cases 0 to 4 are listed separately but all set the same four values: U
                        ' 1.3, g 0.6, TD65 0.78 and glass type 1.
                        .UWert_Referenz = 1.3
                        .GWert_Referenz = 0.6
                        .TD65_Referenz = 0.78
                        .Glastyp_Referenz = 1

                    Case 1, 2, 3 'Wintergarten zu Aussenluft, Treppenhaus, beheizter Nachbarzone
                        .UWert_Referenz = 1.3
                        .GWert_Referenz = 0.6
                        .TD65_Referenz = 0.78
                        .Glastyp_Referenz = 1

                    Case 4 'Wintergarten zu unbeheizter Nachbarzone
                        .UWert_Referenz = 1.3
                        .GWert_Referenz = 0.6
                        .TD65_Referenz = 0.78
                        .Glastyp_Referenz = 1

                    Case 5 'Innenfenster
                        ' Interior reference windows get U 1.8. A Flaeche of 2 thus gives a
                        ' reference loss of 3.6 before the surcharge is added.
                        .UWert_Referenz = 1.8
                        .GWert_Referenz = 0
                        .TD65_Referenz = 0
                        .Glastyp_Referenz = 1

                End Select

                ' The reference building gets a fixed surcharge, independent of DLL_UWB.
                Dim UWB_Referenz As Single = 0.05

                Select Case .Nutzungsart

                    Case 0, 1, 2, 3, 4 'Außen, Wintergarten
                        ' This uses the same tilt as the actual window but reference glass type 1,
                        ' so f_neig_Referenz can differ from f_neig.
                        .f_neig_Referenz = Berechnung_f_neig(.Neigung, .Glastyp_Referenz)

                    Case 5 'Innen
                        ' Interior windows keep a neutral 1, so under 14 their UA_Referenz is
                        ' plain Flaeche × 1.8.
                        .f_neig_Referenz = 1

                End Select

                'EnEV
                Select Case DLL_Energieeinsparverordnung
                    Case 5, 6, 8, 10, 12
                        ' Example: Flaeche 2 and U 1.3 give 2.6. Under 14 a flat window (tilt 0)
                        ' with reference glass type 1 gets f_neig_Referenz 1.25, so UA_Referenz is
                        ' 3.25. Any other regulation value leaves UA_Referenz at 0 from the reset.
                        .UA_Referenz = .Flaeche * .UWert_Referenz
                    Case 14
                        .UA_Referenz = .Flaeche * .UWert_Referenz * .f_neig_Referenz

                End Select

                ' With the fixed 0.05 and Flaeche 2 the surcharge is 0.1, so a UA_Referenz of 2.6
                ' becomes 2.7 and UWB_Referenz is 0.1.
                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche * UWB_Referenz)
                .UWB_Referenz = (.Flaeche * UWB_Referenz)

                ' As for the actual window, FXUA_Referenz takes the f_neig-weighted UA_Referenz,
                ' while the next line rebuilds the loss from area and U-value without f_neig.
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = ((.Flaeche * .UWert_Referenz) + (.Flaeche * UWB_Referenz)) * .FX
                ' FX weights only the U part here. With Flaeche 2, U 1.3 and FX 0.5 this gives 1.3
                ' + 0.1 = 1.4, while the line above gives (2.6 + 0.1) × 0.5 = 1.35.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche * .UWert_Referenz * .FX) + (.Flaeche * UWB_Referenz)

                ' Only the glazing g is swapped for GWert_Referenz. FS, FW, FV and the device
                ' g_tot of the actual glazing stay the same, so with a device and Typ 0 the
                ' reference g-values equal the actual ones.
                Select Case .Sonnenschutz_Art
                    Case 0
                        ' Without a device the reference g 0.6 takes the same seasonal FS as the
                        ' actual window. Under standard shading this gives 0.6 × 0.9 × 0.9 = 0.486
                        ' under 5 to 12.
                        .GWert_eff_Winter_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                        .GWert_eff_Sommer_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                    Case Else
                        Select Case .Sonnenschutz_Typ
                            Case 0
                                .GWert_eff_Winter_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                                .GWert_eff_Sommer_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                            Case 1
                                ' Here the blend mixes the actual device g_tot with
                                ' GWert_Referenz, and the cap becomes FS × GWert_Referenz. Typ 1
                                ' and 2 therefore give reference values that differ from the
                                ' actual ones whenever the glazing g differs from 0.6.
                                .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                                .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                            Case 2
                                .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                                .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                        End Select
                End Select

                ' This reuses .Strahlungsintensitaet and .Faktor_FF of the actual window, so both
                ' buildings see the same radiation and the same FF.
                .QS_day_Referenzgebaeude = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter_Referenzgebaeude, .GWert_eff_Sommer_Referenzgebaeude, .Faktor_FF, .Strahlungsintensitaet)
                ' This is the reference counterpart of QS_mth, with the same day counts from
                ' Konstante.
                .QS_mth_Referenzgebaeude = Berechnung_day_mth(.QS_day_Referenzgebaeude)

                ' The same floor rule as for the actual window applies, with GWert_Referenz as the
                ' window's g.
                If .Sonnenschutz_Art > 0 Then
                    ' For an interior window GWert_Referenz is 0. The floor is then 0, the test
                    ' fails for non-negative g_tot and intensity, and the shaded g_tot gain is
                    ' taken.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli < .GWert_Referenz * Konstante.Strahlungsintensitaet.Diffuse.Juli Then
                        .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        .QS_mth_Klima_Referenzgebaeude.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If

                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September < .GWert_Referenz * Konstante.Strahlungsintensitaet.Diffuse.September Then
                        .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima_Referenzgebaeude.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    ' Without a device the reference cooling gain is GWert_Referenz times the
                    ' direction-based intensity. For example, 0.6 × 2 × 0.7 × 1 × 500 = 420 for
                    ' July.
                    .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If

                ' This calls the lookup again with the same tilt and direction as
                ' .Strahlungsintensitaet, so it yields the same values. It is only stored in the
                ' record, and the reference gains above keep using .Strahlungsintensitaet.
                Dim Intensitaet_Referenz As DLL_Structure.Class_Structure.VarErgebnisse = Strahlungsintensitaet(.Neigung, .Himmelsrichtung_Berechnung)

                .Strahlungsintensitaet_Referenz = Intensitaet_Referenz

                ' Only the listed Bauteilverfahren codes set the three texts. Any other code
                ' leaves them as they were, since they are not reset at the top.
                Select Case .Bauteilverfahren

                    Case 0 '' EnEV - Anhang 2 - "Lfd. Nr."
                        ' FormatNumber rounds to two decimals in the current culture, so the text
                        ' may read 1,25 or 1.25.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        ' Code 0 shows the actual U-value but performs no check, so the limit and
                        ' the verdict both read "-".
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    ' Codes 11 and 12 share a limit of 1.3. For example, a U of 1.28 passes with
                    ' "erfüllt", and 1.35 gives "nicht erfüllt".
                    Case 11, 12
                        Dim UWert_Referenz As Single = 1.3
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz, 2).ToString
                        ' The check compares the unrounded value. A U of 1.304 is shown as 1.30
                        ' against a limit of 1.30 and still fails.
                        If .UWert_Gesamt <= UWert_Referenz Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 13 '' EnEV - Anhang 3 WSVO 1995 - "Wärmedurchgangskoeffizient U von Fenstern"
                        ' Code 13 has the strictest limit, 1.1. A U of 1.3 that passes under 11 or
                        ' 12 fails here.
                        Dim UWert_Referenz As Single = 1.1
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz, 2).ToString
                        If .UWert_Gesamt <= UWert_Referenz Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 14 '' EnEV - Anhang 4.1 - 4
                        ' Codes 14 and 18 use the same limit of 1.6 in separate cases. Since
                        ' Select Case matches exact values, the order of the cases has no effect.
                        Dim UWert_Referenz As Single = 1.6
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz, 2).ToString
                        If .UWert_Gesamt <= UWert_Referenz Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 18 '' EnEV - Anhang 4.1 - 4
                        Dim UWert_Referenz As Single = 1.6
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz, 2).ToString
                        If .UWert_Gesamt <= UWert_Referenz Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 15 '' EnEV - Anhang 4.2 - 3
                        ' Code 15 allows up to 1.8. For example, a U of 1.75 gives "erfüllt".
                        Dim UWert_Referenz As Single = 1.8
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz, 2).ToString
                        If .UWert_Gesamt <= UWert_Referenz Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 16, 17 '' EnEV - Anhang 4.3 - 3
                        ' Codes 16 and 17 allow up to 2, and the limit text reads 2.00 or 2,00
                        ' depending on the culture.
                        Dim UWert_Referenz As Single = 2
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz, 2).ToString
                        If .UWert_Gesamt <= UWert_Referenz Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case Else

                End Select

                ' Only cases 1 to 3 get 30; all other uses get 0.
                Select Case .Nutzungsart
                    Case 0
                        .Zone_Temp_Kuehlung = 0
                    Case 1
                        .Zone_Temp_Kuehlung = 30
                    Case 2
                        .Zone_Temp_Kuehlung = 30
                    Case 3
                        .Zone_Temp_Kuehlung = 30
                    Case 4
                        ' A Nutzungsart outside 0 to 5 sets nothing here, so Zone_Temp_Kuehlung
                        ' keeps the 0 from the reset.
                        .Zone_Temp_Kuehlung = 0
                    Case 5
                        .Zone_Temp_Kuehlung = 0
                End Select

            End If
        End With

    End Sub

    ''' <summary>
    ''' This interpolates a shading factor from fixed tables by direction group, shading class
    ''' Winkel (0 to 4) and tilt. It returns the winter value (WinterSommer 0) or the summer value
    ''' (1).
    ''' </summary>
    Function Horizontwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single

        ' Wert and the ten anchors start at 0 and are filled only by the matching table row. Every
        ' path that matches no row or no band therefore falls back to 0.
        Dim Wert, Nord_n, Nord_m, West_n, West_m, Suedwest_n, Suedwest_m, Sued_n, Sued_m, Suedost_n, Suedost_m As Single

        Try

            ' Direction codes share tables in pairs: -1/-3, -4/-6 and 0/-2. A code outside -7 to 0
            ' leaves all ten anchors at 0, so the result is 0.
            Select Case Himmelsrichtung

                ' In every direction table of this function, the Suedost pair, which is the 0°
                ' anchor, is the same for a given class: 0.96/0.98, 0.77/0.9, 0.54/0.76 and
                ' 0.35/0.57 for classes 1 to 4. At tilt 0 the direction therefore does not change
                ' the factor.
                Case -7 'Nord '-7
                    ' Select Case on a Single matches exact values only, so Winkel must be a whole
                    ' class from 0 to 4. A value of 1.5 or 5 matches nothing, leaves all anchors
                    ' at 0 and yields 0. Class 0 sets every anchor to 1, which means no reduction.
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.9
                            Nord_m = 0.88
                            Suedwest_n = 0.9
                            Suedwest_m = 0.89
                            West_n = 0.91
                            West_m = 0.91
                            Sued_n = 0.93
                            Sued_m = 0.95
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.8
                            Nord_m = 0.8
                            Suedwest_n = 0.8
                            Suedwest_m = 0.78
                            West_n = 0.81
                            West_m = 0.81
                            Sued_n = 0.85
                            Sued_m = 0.87
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.73
                            Nord_m = 0.75
                            Suedwest_n = 0.7
                            Suedwest_m = 0.68
                            West_n = 0.72
                            West_m = 0.71
                            Sued_n = 0.76
                            Sued_m = 0.77
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                        Case 4
                            Nord_n = 0.67
                            Nord_m = 0.71
                            Suedwest_n = 0.61
                            Suedwest_m = 0.6
                            West_n = 0.62
                            West_m = 0.61
                            Sued_n = 0.57
                            Sued_m = 0.59
                            Suedost_n = 0.35
                            Suedost_m = 0.57
                    End Select

                ' Example: class 4 at tilt 90 gives 0.65 for winter and 0.55 for summer before
                ' rounding. These are the Nord anchors of this table.
                Case -1, -3 '-1 NO, -3 NW 
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.88
                            Nord_m = 0.88
                            Suedwest_n = 0.89
                            Suedwest_m = 0.9
                            West_n = 0.9
                            West_m = 0.92
                            Sued_n = 0.93
                            Sued_m = 0.94
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.78
                            Nord_m = 0.74
                            Suedwest_n = 0.77
                            Suedwest_m = 0.77
                            West_n = 0.79
                            West_m = 0.81
                            Sued_n = 0.82
                            Sued_m = 0.86
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.7
                            Nord_m = 0.63
                            Suedwest_n = 0.67
                            Suedwest_m = 0.64
                            West_n = 0.68
                            West_m = 0.68
                            Sued_n = 0.72
                            Sued_m = 0.75
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                        Case 4
                            Nord_n = 0.65
                            Nord_m = 0.55
                            Suedwest_n = 0.59
                            Suedwest_m = 0.52
                            West_n = 0.59
                            West_m = 0.56
                            Sued_n = 0.53
                            Sued_m = 0.58
                            Suedost_n = 0.35
                            Suedost_m = 0.57
                    End Select

                ' Example: class 2 at tilt 45 returns the West anchors unchanged, 0.67 for winter
                ' and 0.84 for summer.
                Case -4, -6 ' Ost, West
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.83
                            Nord_m = 0.91
                            Suedwest_n = 0.86
                            Suedwest_m = 0.92
                            West_n = 0.88
                            West_m = 0.93
                            Sued_n = 0.91
                            Sued_m = 0.95
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.59
                            Nord_m = 0.79
                            Suedwest_n = 0.63
                            Suedwest_m = 0.81
                            West_n = 0.67
                            West_m = 0.84
                            Sued_n = 0.72
                            Sued_m = 0.87
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.49
                            Nord_m = 0.65
                            Suedwest_n = 0.49
                            Suedwest_m = 0.69
                            West_n = 0.52
                            West_m = 0.72
                            Sued_n = 0.57
                            Sued_m = 0.77
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                        Case 4
                            Nord_n = 0.44
                            Nord_m = 0.53
                            Suedwest_n = 0.41
                            Suedwest_m = 0.56
                            West_n = 0.43
                            West_m = 0.59
                            Sued_n = 0.41
                            Sued_m = 0.6
                            Suedost_n = 0.35
                            Suedost_m = 0.57
                    End Select

                ' Example: class 3 at tilt 60 returns the Suedwest anchors, 0.42 for winter and
                ' 0.78 for summer.
                Case 0, -2 '0 SO, -2 SW
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.88
                            Nord_m = 0.94
                            Suedwest_n = 0.9
                            Suedwest_m = 0.95
                            West_n = 0.91
                            West_m = 0.96
                            Sued_n = 0.92
                            Sued_m = 0.96
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.58
                            Nord_m = 0.86
                            Suedwest_n = 0.61
                            Suedwest_m = 0.88
                            West_n = 0.63
                            West_m = 0.89
                            Sued_n = 0.67
                            Sued_m = 0.9
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.41
                            Nord_m = 0.76
                            Suedwest_n = 0.42
                            Suedwest_m = 0.78
                            West_n = 0.44
                            West_m = 0.79
                            Sued_n = 0.49
                            Sued_m = 0.81
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                        Case 4
                            Nord_n = 0.32
                            Nord_m = 0.64
                            Suedwest_n = 0.31
                            Suedwest_m = 0.65
                            West_n = 0.33
                            West_m = 0.66
                            Sued_n = 0.33
                            Sued_m = 0.64
                            Suedost_n = 0.35
                            Suedost_m = 0.57
                    End Select

                ' Example: class 2 at tilt 90 gives 0.58 for winter and 0.93 for summer, and class
                ' 1 at tilt 30 gives 0.93 and 0.97.
                Case -5 ' Süd
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.9
                            Nord_m = 0.96
                            Suedwest_n = 0.91
                            Suedwest_m = 0.97
                            West_n = 0.91
                            West_m = 0.97
                            Sued_n = 0.93
                            Sued_m = 0.97
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.58
                            Nord_m = 0.93
                            Suedwest_n = 0.6
                            Suedwest_m = 0.93
                            West_n = 0.62
                            West_m = 0.93
                            Sued_n = 0.66
                            Sued_m = 0.93
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.38
                            Nord_m = 0.88
                            Suedwest_n = 0.39
                            Suedwest_m = 0.86
                            West_n = 0.41
                            West_m = 0.85
                            Sued_n = 0.46
                            Sued_m = 0.85
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                        Case 4
                            Nord_n = 0.28
                            Nord_m = 0.78
                            Suedwest_n = 0.28
                            Suedwest_m = 0.72
                            West_n = 0.3
                            West_m = 0.7
                            Sued_n = 0.31
                            Sued_m = 0.66
                            Suedost_n = 0.35
                            Suedost_m = 0.57
                    End Select

            End Select

            Dim Wert_1_Winter As Single = 0
            Dim Wert_1_Sommer As Single = 0
            Dim Wert_2_Winter As Single = 0
            Dim Wert_2_Sommer As Single = 0
            ' Schritt_Winkel holds the band width: 30 for the outer bands and 15 for the two
            ' middle ones. The change per degree is the anchor difference divided by that width.
            Dim Schritt_Winkel As Single = 0
            Dim Wert_Winter As Single = 0
            Dim Wert_Sommer As Single = 0

            ' The five value pairs act as anchors by tilt, as the bands below read them: Suedost_*
            ' at 0°, Sued_* at 30°, West_* at 45°, Suedwest_* at 60° and Nord_* at 90°. *_n feeds
            ' the winter value and *_m the summer value. A tilt exactly on a boundary goes to the
            ' lower band and returns that band's upper anchor unchanged, so the bands join without
            ' a jump. A tilt below 0 or above 90 matches no band and returns 0.
            If Neigung >= 0 And Neigung <= 30 Then
                'Neigung 0 - 30
                Wert_1_Winter = Suedost_n
                Wert_1_Sommer = Suedost_m
                Wert_2_Winter = Sued_n
                Wert_2_Sommer = Sued_m
                Schritt_Winkel = 30
                ' Example from the Sued table with class 2 at tilt 15: 0.77 − (0.77 − 0.66) / 30 ×
                ' 15 = 0.715 for winter.
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 0))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 0))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            ' Example from the Nord table with Winkel 1 at tilt 40: 0.93 − (0.93 − 0.91) / 15 × 10
            ' ≈ 0.9167 for winter.
            If Neigung > 30 And Neigung <= 45 Then
                'Neigung 30 - 45
                Wert_1_Winter = Sued_n
                Wert_1_Sommer = Sued_m
                Wert_2_Winter = West_n
                Wert_2_Sommer = West_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 30))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 30))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 45 And Neigung <= 60 Then
                'Neigung 45 - 60
                Wert_1_Winter = West_n
                Wert_1_Sommer = West_m
                Wert_2_Winter = Suedwest_n
                Wert_2_Sommer = Suedwest_m
                Schritt_Winkel = 15
                ' Example from the Ost/West table with class 1 at tilt 50: winter 0.88 − 0.02 / 15
                ' × 5 ≈ 0.8733, summer 0.93 − 0.01 / 15 × 5 ≈ 0.9267.
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 45))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 45))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 60 And Neigung <= 90 Then
                'Neigung 60 - 90
                Wert_1_Winter = Suedwest_n
                Wert_1_Sommer = Suedwest_m
                Wert_2_Winter = Nord_n
                Wert_2_Sommer = Nord_m
                Schritt_Winkel = 30
                ' Example from the Ost/West table with class 3 at tilt 75: winter stays 0.49,
                ' because both anchors are 0.49. Summer gives 0.69 − 0.04 / 30 × 15 = 0.67.
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 60))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 60))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            ' FormatNumber with -1 rounds to the regional default number of decimals, and the
            ' string is converted back to Single under the same culture. With two default
            ' decimals, 0.9167 comes back as 0.92. A WinterSommer other than 0 or 1 returns 0.
            Select Case WinterSommer
                Case 0
                    Wert = FormatNumber(Wert_Winter, -1)

                Case 1
                    Wert = FormatNumber(Wert_Sommer, -1)

            End Select
        Catch ex As Exception

        End Try

        ' Any exception is swallowed. The caller then gets 0, or whatever Wert held at that point,
        ' and cannot tell it from a real factor.
        Return Wert

    End Function

    ''' <summary>
    ''' Same scheme, bands and anchors as Horizontwinkel, with its own table. Winkel here runs only
    ''' from 0 to 3, so class 4 yields 0.
    ''' </summary>
    Function Ueberhangwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single

        Dim Wert, Nord_n, Nord_m, West_n, West_m, Suedwest_n, Suedwest_m, Sued_n, Sued_m, Suedost_n, Suedost_m As Single

        Try

            ' The direction codes are paired as in the horizon lookup: -1 with -3, -4 with -6, 0
            ' with -2, and -7 and -5 each alone.
            Select Case Himmelsrichtung

                ' In the Nord table, the winter anchors at 45°, 60° and 90° are 1 for every class.
                ' From 45 to 90 the winter factor is therefore 1 whatever the class, and only
                ' summer is reduced.
                Case -7 ' Nord
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 1
                            Nord_m = 0.99
                            Suedwest_n = 1
                            Suedwest_m = 0.96
                            West_n = 1
                            West_m = 0.87
                            Sued_n = 0.99
                            Sued_m = 0.83
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 1
                            Nord_m = 0.98
                            Suedwest_n = 1
                            Suedwest_m = 0.95
                            West_n = 1
                            West_m = 0.84
                            Sued_n = 0.99
                            Sued_m = 0.73
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 1
                            Nord_m = 0.96
                            Suedwest_n = 1
                            Suedwest_m = 0.93
                            West_n = 1
                            West_m = 0.82
                            Sued_n = 0.99
                            Sued_m = 0.67
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 2 gives 0.99 for winter and 0.91 for summer at any tilt from 60
                ' to 90, because both anchors of that band are equal.
                Case -1, -3 '-1 NO, -3 NW 
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 1
                            Nord_m = 0.95
                            Suedwest_n = 0.99
                            Suedwest_m = 0.95
                            West_n = 0.99
                            West_m = 0.93
                            Sued_n = 0.97
                            Sued_m = 0.91
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.99
                            Nord_m = 0.91
                            Suedwest_n = 0.99
                            Suedwest_m = 0.91
                            West_n = 0.98
                            West_m = 0.89
                            Sued_n = 0.96
                            Sued_m = 0.85
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.98
                            Nord_m = 0.85
                            Suedwest_n = 0.98
                            Suedwest_m = 0.87
                            West_n = 0.98
                            West_m = 0.84
                            Sued_n = 0.95
                            Sued_m = 0.8
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 3 at tilt 90 gives 0.87 for winter and 0.76 for summer.
                Case -4, -6 ' Ost, West
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.97
                            Nord_m = 0.92
                            Suedwest_n = 0.98
                            Suedwest_m = 0.96
                            West_n = 0.99
                            West_m = 0.96
                            Sued_n = 0.96
                            Sued_m = 0.95
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.93
                            Nord_m = 0.85
                            Suedwest_n = 0.97
                            Suedwest_m = 0.92
                            West_n = 0.97
                            West_m = 0.92
                            Sued_n = 0.97
                            Sued_m = 0.92
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.87
                            Nord_m = 0.76
                            Suedwest_n = 0.95
                            Suedwest_m = 0.86
                            West_n = 0.95
                            West_m = 0.88
                            Sued_n = 0.95
                            Sued_m = 0.88
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 3 at tilt 90 gives 0.8 for winter and 0.65 for summer, the lowest
                ' summer value of this table's class 3.
                Case 0, -2 '0 SO, -2 SW
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.96
                            Nord_m = 0.88
                            Suedwest_n = 0.99
                            Suedwest_m = 0.96
                            West_n = 1
                            West_m = 0.97
                            Sued_n = 1
                            Sued_m = 0.98
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.9
                            Nord_m = 0.77
                            Suedwest_n = 0.99
                            Suedwest_m = 0.91
                            West_n = 0.99
                            West_m = 0.94
                            Sued_n = 1
                            Sued_m = 0.96
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.8
                            Nord_m = 0.65
                            Suedwest_n = 0.97
                            Suedwest_m = 0.83
                            West_n = 0.99
                            West_m = 0.89
                            Sued_n = 0.99
                            Sued_m = 0.92
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' In this table the winter anchors at 30°, 45° and 60° are 1 for every class.
                ' Class 3 at tilt 50 gives 1 for winter and 0.89 − (0.89 − 0.74) / 15 × 5 = 0.84
                ' for summer.
                Case -5 ' Süd
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.97
                            Nord_m = 0.81
                            Suedwest_n = 1
                            Suedwest_m = 0.94
                            West_n = 1
                            West_m = 0.98
                            Sued_n = 1
                            Sued_m = 0.99
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.9
                            Nord_m = 0.68
                            Suedwest_n = 1
                            Suedwest_m = 0.87
                            West_n = 1
                            West_m = 0.95
                            Sued_n = 1
                            Sued_m = 0.99
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.79
                            Nord_m = 0.6
                            Suedwest_n = 1
                            Suedwest_m = 0.74
                            West_n = 1
                            West_m = 0.89
                            Sued_n = 1
                            Sued_m = 0.97
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

            End Select

            Dim Wert_1_Winter As Single = 0
            Dim Wert_1_Sommer As Single = 0
            Dim Wert_2_Winter As Single = 0
            Dim Wert_2_Sommer As Single = 0
            Dim Schritt_Winkel As Single = 0
            Dim Wert_Winter As Single = 0
            Dim Wert_Sommer As Single = 0

            If Neigung >= 0 And Neigung <= 30 Then
                'Neigung 0 - 30
                Wert_1_Winter = Suedost_n
                Wert_1_Sommer = Suedost_m
                Wert_2_Winter = Sued_n
                Wert_2_Sommer = Sued_m
                Schritt_Winkel = 30
                ' Example from the Nord table with class 1 at tilt 20: 0.96 − (0.96 − 0.99) / 30 ×
                ' 20 = 0.98. The anchor difference is negative here, so the value rises with the
                ' tilt.
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 0))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 0))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 30 And Neigung <= 45 Then
                'Neigung 30 - 45
                Wert_1_Winter = Sued_n
                Wert_1_Sommer = Sued_m
                Wert_2_Winter = West_n
                Wert_2_Sommer = West_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 30))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 30))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 45 And Neigung <= 60 Then
                'Neigung 45 - 60
                Wert_1_Winter = West_n
                Wert_1_Sommer = West_m
                Wert_2_Winter = Suedwest_n
                Wert_2_Sommer = Suedwest_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 45))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 45))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 60 And Neigung <= 90 Then
                'Neigung 60 - 90
                Wert_1_Winter = Suedwest_n
                Wert_1_Sommer = Suedwest_m
                Wert_2_Winter = Nord_n
                Wert_2_Sommer = Nord_m
                Schritt_Winkel = 30
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 60))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 60))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            Select Case WinterSommer
                Case 0
                    ' The factor is rounded the same way as in the horizon lookup, to the regional
                    ' default number of decimals.
                    Wert = FormatNumber(Wert_Winter, -1)

                Case 1
                    Wert = FormatNumber(Wert_Sommer, -1)

            End Select
        Catch ex As Exception

        End Try

        ' As in the horizon lookup, an exception is swallowed and the caller gets 0 or the value
        ' Wert held at that point.
        Return Wert

    End Function

    ''' <summary>
    ''' Same scheme, bands and anchors as Horizontwinkel, with its own table and classes 0 to 3
    ''' only.
    ''' </summary>
    Function Seitenwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single

        Dim Wert, Nord_n, Nord_m, West_n, West_m, Suedwest_n, Suedwest_m, Sued_n, Sued_m, Suedost_n, Suedost_m As Single

        Try

            ' The 0° anchors per class match those of the horizon and overhang tables, so at tilt
            ' 0 all three lookups give the same factor for a given class, for example 0.96 in
            ' winter for class 1.
            Select Case Himmelsrichtung

                ' The winter anchors at 30°, 60° and 90° are 1 for every class here. Class 3 at
                ' tilt 40 gives 1 − 0.01 / 15 × 10 ≈ 0.9933 for winter.
                Case -7 '-7{ N }
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 1
                            Nord_m = 0.94
                            Suedwest_n = 1
                            Suedwest_m = 0.89
                            West_n = 1
                            West_m = 0.82
                            Sued_n = 1
                            Sued_m = 0.84
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 1
                            Nord_m = 0.93
                            Suedwest_n = 1
                            Suedwest_m = 0.87
                            West_n = 0.99
                            West_m = 0.75
                            Sued_n = 1
                            Sued_m = 0.79
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 1
                            Nord_m = 0.93
                            Suedwest_n = 1
                            Suedwest_m = 0.87
                            West_n = 0.99
                            West_m = 0.69
                            Sued_n = 1
                            Sued_m = 0.78
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 1 at tilt 90 gives 0.97 for winter and 0.9 for summer.
                Case -1, -3 '-1 NO, -3 NW 
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.97
                            Nord_m = 0.9
                            Suedwest_n = 0.96
                            Suedwest_m = 0.87
                            West_n = 0.93
                            West_m = 0.87
                            Sued_n = 0.95
                            Sued_m = 0.86
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.96
                            Nord_m = 0.84
                            Suedwest_n = 0.95
                            Suedwest_m = 0.79
                            West_n = 0.92
                            West_m = 0.78
                            Sued_n = 0.94
                            Sued_m = 0.78
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.96
                            Nord_m = 0.76
                            Suedwest_n = 0.95
                            Suedwest_m = 0.69
                            West_n = 0.92
                            West_m = 0.65
                            Sued_n = 0.94
                            Sued_m = 0.66
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 3 at tilt 60 returns the Suedwest anchors, 0.69 for winter and
                ' 0.8 for summer.
                Case -4, -6 ' Ost, West
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.86
                            Nord_m = 0.94
                            Suedwest_n = 0.85
                            Suedwest_m = 0.93
                            West_n = 0.84
                            West_m = 0.91
                            Sued_n = 0.83
                            Sued_m = 0.89
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.79
                            Nord_m = 0.9
                            Suedwest_n = 0.78
                            Suedwest_m = 0.88
                            West_n = 0.75
                            West_m = 0.85
                            Sued_n = 0.77
                            Sued_m = 0.87
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.7
                            Nord_m = 0.84
                            Suedwest_n = 0.69
                            Suedwest_m = 0.8
                            West_n = 0.69
                            West_m = 0.75
                            Sued_n = 0.69
                            Sued_m = 0.78
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 3 at tilt 40 gives 0.74 − 0.01 / 15 × 10 ≈ 0.7333 for winter and
                ' 0.75 − 0.01 / 15 × 10 ≈ 0.7433 for summer.
                Case 0, -2 '0 SO, -2 SW
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.89
                            Nord_m = 0.9
                            Suedwest_n = 0.89
                            Suedwest_m = 0.9
                            West_n = 0.88
                            West_m = 0.89
                            Sued_n = 0.89
                            Sued_m = 0.9
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.84
                            Nord_m = 0.84
                            Suedwest_n = 0.83
                            Suedwest_m = 0.84
                            West_n = 0.82
                            West_m = 0.83
                            Sued_n = 0.83
                            Sued_m = 0.84
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.75
                            Nord_m = 0.76
                            Suedwest_n = 0.75
                            Suedwest_m = 0.76
                            West_n = 0.73
                            West_m = 0.74
                            Sued_n = 0.74
                            Sued_m = 0.75
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

                ' Example: class 2 at tilt 90 gives 0.81 for winter and 0.82 for summer.
                Case -5 ' Süd
                    Select Case Winkel
                        Case 0
                            Nord_n = 1
                            Nord_m = 1
                            Suedwest_n = 1
                            Suedwest_m = 1
                            West_n = 1
                            West_m = 1
                            Sued_n = 1
                            Sued_m = 1
                            Suedost_n = 1
                            Suedost_m = 1
                        Case 1
                            Nord_n = 0.89
                            Nord_m = 0.88
                            Suedwest_n = 0.9
                            Suedwest_m = 0.88
                            West_n = 0.9
                            West_m = 0.88
                            Sued_n = 0.9
                            Sued_m = 0.88
                            Suedost_n = 0.96
                            Suedost_m = 0.98
                        Case 2
                            Nord_n = 0.81
                            Nord_m = 0.82
                            Suedwest_n = 0.84
                            Suedwest_m = 0.81
                            West_n = 0.83
                            West_m = 0.81
                            Sued_n = 0.84
                            Sued_m = 0.81
                            Suedost_n = 0.77
                            Suedost_m = 0.9
                        Case 3
                            Nord_n = 0.7
                            Nord_m = 0.75
                            Suedwest_n = 0.73
                            Suedwest_m = 0.71
                            West_n = 0.74
                            West_m = 0.71
                            Sued_n = 0.74
                            Sued_m = 0.71
                            Suedost_n = 0.54
                            Suedost_m = 0.76
                    End Select

            End Select

            Dim Wert_1_Winter As Single = 0
            Dim Wert_1_Sommer As Single = 0
            Dim Wert_2_Winter As Single = 0
            Dim Wert_2_Sommer As Single = 0
            Dim Schritt_Winkel As Single = 0
            Dim Wert_Winter As Single = 0
            Dim Wert_Sommer As Single = 0

            If Neigung >= 0 And Neigung <= 30 Then
                'Neigung 0 - 30
                Wert_1_Winter = Suedost_n
                Wert_1_Sommer = Suedost_m
                Wert_2_Winter = Sued_n
                Wert_2_Sommer = Sued_m
                Schritt_Winkel = 30
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 0))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 0))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 30 And Neigung <= 45 Then
                'Neigung 30 - 45
                Wert_1_Winter = Sued_n
                Wert_1_Sommer = Sued_m
                Wert_2_Winter = West_n
                Wert_2_Sommer = West_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 30))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 30))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 45 And Neigung <= 60 Then
                'Neigung 45 - 60
                Wert_1_Winter = West_n
                Wert_1_Sommer = West_m
                Wert_2_Winter = Suedwest_n
                Wert_2_Sommer = Suedwest_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 45))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 45))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 60 And Neigung <= 90 Then
                'Neigung 60 - 90
                Wert_1_Winter = Suedwest_n
                Wert_1_Sommer = Suedwest_m
                Wert_2_Winter = Nord_n
                Wert_2_Sommer = Nord_m
                Schritt_Winkel = 30
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 60))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 60))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            Select Case WinterSommer
                Case 0
                    Wert = FormatNumber(Wert_Winter, -1)

                Case 1
                    Wert = FormatNumber(Wert_Sommer, -1)

            End Select
        Catch ex As Exception

        End Try

        ' An exception is swallowed as in the other lookups, so 0 is returned and a side-fin
        ' factor of 0 zeroes the seasonal FS in the caller.
        Return Wert

    End Function

    ''' <summary>
    ''' This blends the device g_tot with the bare g using a weight interpolated by tilt from a
    ''' per-direction table. The result is FW × FV × Min(weight × g_tot + (1 − weight) × g, FS × g),
    ''' returned for winter (0) or summer (1).
    ''' </summary>
    Function Sonnenschutzvorrichtung_Manuell(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Faktor_FS As Single, ByVal Faktor_FW As Single, ByVal Faktor_FV As Single, ByVal G_Senk As Single, ByVal G_tot As Single, ByVal WinterSommer As Single) As Single

        ' Here the ten anchors are blending weights for g_tot rather than shading factors, and
        ' they also start at 0.
        Dim Wert, Nord_n, Nord_m, West_n, West_m, Suedwest_n, Suedwest_m, Sued_n, Sued_m, Suedost_n, Suedost_m As Single
        Dim Wert_1_Winter, Wert_1_Sommer, Wert_2_Winter, Wert_2_Sommer, Schritt_Winkel, Wert_Winter, Wert_Sommer As Single

        Try

            ' The codes are grouped as in Horizontwinkel, with one weight pair per tilt anchor and
            ' no shading class. A code outside -7 to 0, or a tilt outside 0 to 90, leaves the
            ' weight at 0, and the formula then reduces to FW × FV × Min(g, FS × g).
            Select Case Himmelsrichtung

                ' In winter the Nord weights are 0 from 30° up, and only the 0° anchor has 0.24. A
                ' steep north window thus gets weight 0 in winter, and the result is FW × FV ×
                ' Min(g, FS × g), which equals FS × g × FW × FV whenever FS is at most 1.
                Case -7 ' Nord
                    Nord_n = 0
                    Nord_m = 0
                    Suedwest_n = 0
                    Suedwest_m = 0.03
                    West_n = 0
                    West_m = 0.3
                    Sued_n = 0
                    Sued_m = 0.55
                    Suedost_n = 0.24
                    Suedost_m = 0.74

                ' Example in summer at tilt 90 with weight 0.13, g_tot 0.1, g 0.6, FS 0.9, FW 0.9
                ' and FV 1: 0.013 + 0.522 = 0.535 is below 0.54, so the result is 0.535 × 0.9 =
                ' 0.4815.
                Case -1, -3 '-1 NO, -3 NW 
                    Nord_n = 0
                    Nord_m = 0.13
                    Suedwest_n = 0.01
                    Suedwest_m = 0.33
                    West_n = 0.02
                    West_m = 0.46
                    Sued_n = 0.05
                    Sued_m = 0.6
                    Suedost_n = 0.24
                    Suedost_m = 0.74

                ' Example in winter at tilt 90 with weight 0.34 and the same inputs: 0.034 + 0.396
                ' = 0.43 is below 0.54, so the result is 0.43 × 0.9 = 0.387.
                Case -4, -6 ' Ost, West
                    Nord_n = 0.34
                    Nord_m = 0.39
                    Suedwest_n = 0.36
                    Suedwest_m = 0.54
                    West_n = 0.34
                    West_m = 0.61
                    Sued_n = 0.32
                    Sued_m = 0.67
                    Suedost_n = 0.24
                    Suedost_m = 0.74

                ' At tilt 45 this pair of directions takes the West anchors directly, a weight of
                ' 0.59 in winter and 0.72 in summer.
                Case 0, -2 '0 SO, -2 SW
                    Nord_n = 0.63
                    Nord_m = 0.56
                    Suedwest_n = 0.63
                    Suedwest_m = 0.68
                    West_n = 0.59
                    West_m = 0.72
                    Sued_n = 0.53
                    Sued_m = 0.74
                    Suedost_n = 0.24
                    Suedost_m = 0.74

                ' Example in summer at tilt 90 with weight 0.67, g_tot 0.1, g 0.6, FS 0.9, FW 0.9
                ' and FV 1: 0.067 + 0.198 = 0.265, and 0.265 × 0.9 = 0.2385.
                Case -5 ' Süd
                    Nord_n = 0.71
                    Nord_m = 0.67
                    Suedwest_n = 0.69
                    Suedwest_m = 0.76
                    West_n = 0.66
                    West_m = 0.78
                    Sued_n = 0.6
                    Sued_m = 0.78
                    Suedost_n = 0.24
                    Suedost_m = 0.74

            End Select

            If Neigung >= 0 And Neigung <= 30 Then
                'Neigung 0 - 30
                Wert_1_Winter = Suedost_n
                Wert_1_Sommer = Suedost_m
                Wert_2_Winter = Sued_n
                Wert_2_Sommer = Sued_m
                Schritt_Winkel = 30
                ' Example from the Süd table at tilt 15: 0.24 − (0.24 − 0.6) / 30 × 15 = 0.42 for
                ' the winter weight. The weight rises with tilt here, because the 30° anchor is
                ' higher.
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 0))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 0))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 30 And Neigung <= 45 Then
                'Neigung 30 - 45
                Wert_1_Winter = Sued_n
                Wert_1_Sommer = Sued_m
                Wert_2_Winter = West_n
                Wert_2_Sommer = West_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 30))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 30))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 45 And Neigung <= 60 Then
                'Neigung 45 - 60
                Wert_1_Winter = West_n
                Wert_1_Sommer = West_m
                Wert_2_Winter = Suedwest_n
                Wert_2_Sommer = Suedwest_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 45))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 45))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 60 And Neigung <= 90 Then
                'Neigung 60 - 90
                Wert_1_Winter = Suedwest_n
                Wert_1_Sommer = Suedwest_m
                Wert_2_Winter = Nord_n
                Wert_2_Sommer = Nord_m
                Schritt_Winkel = 30
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 60))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 60))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            ' Example: weight 0.6, g_tot 0.15, g 0.6, FS 0.9, FW 0.9, FV 1 gives 0.09 + 0.24 =
            ' 0.33 against 0.54. The smaller value 0.33 × 0.9 gives 0.297. The Min caps the result
            ' at FS × g × FW × FV, the value without a device. Unlike the shading lookups, this
            ' result is not rounded.
            Select Case WinterSommer
                Case 0
                    Wert = Faktor_FW * Faktor_FV * Math.Min(Wert_Winter * G_tot + (1 - Wert_Winter) * G_Senk, Faktor_FS * G_Senk)

                Case 1
                    ' Summer uses Wert_Sommer, and the caller passes the summer FS for this case,
                    ' so the cap is the summer FS × g.
                    Wert = Faktor_FW * Faktor_FV * Math.Min(Wert_Sommer * G_tot + (1 - Wert_Sommer) * G_Senk, Faktor_FS * G_Senk)

            End Select
        Catch ex As Exception

        End Try

        ' An exception is swallowed, so the caller gets 0 or the value Wert held at that point as
        ' the effective g-value.
        Return Wert

    End Function

    ''' <summary>
    ''' Same scheme and formula as Sonnenschutzvorrichtung_Manuell, with its own weight table.
    ''' </summary>
    Function Sonnenschutzvorrichtung_Strahlungsabhaengig(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Faktor_FS As Single, ByVal Faktor_FW As Single, ByVal Faktor_FV As Single, ByVal G_Senk As Single, ByVal G_tot As Single, ByVal WinterSommer As Single) As Single

        ' The weights here play the same role as in the manual function. Every anchor in this
        ' table is at least the matching anchor there, so for the same inputs with g_tot below g,
        ' this result is never higher than the manual one.
        Dim Wert, Nord_n, Nord_m, West_n, West_m, Suedwest_n, Suedwest_m, Sued_n, Sued_m, Suedost_n, Suedost_m As Single
        Dim Wert_1_Winter, Wert_1_Sommer, Wert_2_Winter, Wert_2_Sommer, Schritt_Winkel, Wert_Winter, Wert_Sommer As Single

        Try

            Select Case Himmelsrichtung

                Case -7 ' Nord
                    Nord_n = 0
                    Nord_m = 0.1
                    Suedwest_n = 0
                    Suedwest_m = 0.43
                    West_n = 0.01
                    West_m = 0.64
                    Sued_n = 0.05
                    Sued_m = 0.8
                    ' The 0° anchor is 0.42 in winter and 0.89 in summer for every direction,
                    ' against 0.24 and 0.74 in the manual table.
                    Suedost_n = 0.42
                    Suedost_m = 0.89

                ' Example at tilt 90: weights of 0.03 in winter and 0.49 in summer.
                Case -1, -3 '-1 NO, -3 NW 
                    Nord_n = 0.03
                    Nord_m = 0.49
                    Suedwest_n = 0.05
                    Suedwest_m = 0.69
                    West_n = 0.08
                    West_m = 0.77
                    Sued_n = 0.14
                    Sued_m = 0.83
                    Suedost_n = 0.42
                    Suedost_m = 0.89

                ' Example at tilt 90: weights of 0.45 in winter and 0.7 in summer.
                Case -4, -6 ' Ost, West
                    Nord_n = 0.45
                    Nord_m = 0.7
                    Suedwest_n = 0.48
                    Suedwest_m = 0.81
                    West_n = 0.47
                    West_m = 0.84
                    Sued_n = 0.45
                    Sued_m = 0.87
                    Suedost_n = 0.42
                    Suedost_m = 0.89

                ' Example at tilt 60: the Suedwest anchors give weights of 0.7 in winter and 0.86
                ' in summer.
                Case 0, -2 '0 SO, -2 SW
                    Nord_n = 0.71
                    Nord_m = 0.77
                    Suedwest_n = 0.7
                    Suedwest_m = 0.86
                    West_n = 0.67
                    West_m = 0.88
                    Sued_n = 0.62
                    Sued_m = 0.89
                    Suedost_n = 0.42
                    Suedost_m = 0.89

                ' Example in summer at tilt 90 with weight 0.79, g_tot 0.1, g 0.6, FS 0.9, FW 0.9
                ' and FV 1: 0.079 + 0.126 = 0.205, and 0.205 × 0.9 = 0.1845, below the manual
                ' 0.2385 for the same case.
                Case -5 ' Süd
                    Nord_n = 0.77
                    Nord_m = 0.79
                    Suedwest_n = 0.75
                    Suedwest_m = 0.88
                    West_n = 0.72
                    West_m = 0.9
                    Sued_n = 0.67
                    Sued_m = 0.9
                    Suedost_n = 0.42
                    Suedost_m = 0.89

            End Select

            If Neigung >= 0 And Neigung <= 30 Then
                'Neigung 0 - 30
                Wert_1_Winter = Suedost_n
                Wert_1_Sommer = Suedost_m
                Wert_2_Winter = Sued_n
                Wert_2_Sommer = Sued_m
                Schritt_Winkel = 30
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 0))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 0))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 30 And Neigung <= 45 Then
                'Neigung 30 - 45
                Wert_1_Winter = Sued_n
                Wert_1_Sommer = Sued_m
                Wert_2_Winter = West_n
                Wert_2_Sommer = West_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 30))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 30))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 45 And Neigung <= 60 Then
                'Neigung 45 - 60
                Wert_1_Winter = West_n
                Wert_1_Sommer = West_m
                Wert_2_Winter = Suedwest_n
                Wert_2_Sommer = Suedwest_m
                Schritt_Winkel = 15
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 45))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 45))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            If Neigung > 60 And Neigung <= 90 Then
                'Neigung 60 - 90
                Wert_1_Winter = Suedwest_n
                Wert_1_Sommer = Suedwest_m
                Wert_2_Winter = Nord_n
                Wert_2_Sommer = Nord_m
                Schritt_Winkel = 30
                Wert_Winter = Wert_1_Winter - ((Wert_1_Winter - Wert_2_Winter) / Schritt_Winkel * (Neigung - 60))
                Wert_Sommer = Wert_1_Sommer - ((Wert_1_Sommer - Wert_2_Sommer) / Schritt_Winkel * (Neigung - 60))

                If Wert_Winter < 0 Then
                    Wert_Winter = Wert_Winter * -1
                End If

                If Wert_Sommer < 0 Then
                    Wert_Sommer = Wert_Sommer * -1
                End If

            End If

            Select Case WinterSommer
                Case 0
                    Wert = Faktor_FW * Faktor_FV * Math.Min(Wert_Winter * G_tot + (1 - Wert_Winter) * G_Senk, Faktor_FS * G_Senk)

                Case 1
                    Wert = Faktor_FW * Faktor_FV * Math.Min(Wert_Sommer * G_tot + (1 - Wert_Sommer) * G_Senk, Faktor_FS * G_Senk)

            End Select
        Catch ex As Exception

        End Try

        ' As in the manual variant, an exception is swallowed and 0 or the partial Wert is
        ' returned.
        Return Wert

    End Function

    ''' <summary>
    ''' This interpolates the twelve monthly intensities for a tilt from the per-direction series in
    ''' Konstante.Klimazone. It also picks the January, July and September values used for heating
    ''' and cooling.
    ''' </summary>
    Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Intensitaet is a new VarErgebnisse, so any field not set below keeps its initial value.
        ' Jahr is never set here.
        Dim Intensitaet As New DLL_Structure.Class_Structure.VarErgebnisse

        Try
            ' Solar gathers the five tilt series of the chosen direction, and only the two series
            ' that bracket the tilt are used afterwards.
            Dim Solar As New DLL_Structure.Class_Structure.VarSolar
            Dim Schritt_Winkel, Schritt_Start As Single
            Dim Wert_1, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse
            ' Each direction collects two triples of January, July and September values. The
            ' horizontal triple is the same for every direction, while the *_HR triple is the
            ' direction's own. The tilt decides at the end which triple is kept.
            Dim Wert_Heizen_Januar, Wert_Kuehlen_Juli, Wert_Kuehlen_September As Single
            Dim Wert_Heizen_Januar_HR, Wert_Kuehlen_Juli_HR, Wert_Kuehlen_September_HR As Single

            'Auswahl Klimazone
            Select Case Himmelsrichtung
                ' Unlike the shading tables, each of the eight codes has its own series here, so
                ' -1 and -3, for example, are looked up separately.
                Case -7
                    ' Solar_0 is shared by all directions, so at tilt 0 every direction gives the
                    ' same monthly values.
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.N.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.N.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.N.September
                ' -1 takes the NO series and -3 the NW series, from both Klimazone and
                ' Strahlungsintensitaet.
                Case -1
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.NO.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.NO.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.NO.September
                Case -3
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.NW.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.NW.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.NW.September
                ' -4 takes the O series and -6 the W series.
                Case -4
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.O.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.O.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.O.September
                Case -6
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.W.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.W.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.W.September
                ' 0 takes the SO series and -2 the SW series, and -5 below takes the S series.
                Case 0
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.SO.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.SO.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.SO.September
                Case -2
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.SW.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.SW.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.SW.September
                Case -5
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
                    Wert_Heizen_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Wert_Kuehlen_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Wert_Kuehlen_September = Konstante.Strahlungsintensitaet.Horizontal.September
                    Wert_Heizen_Januar_HR = Konstante.Strahlungsintensitaet.S.Januar
                    Wert_Kuehlen_Juli_HR = Konstante.Strahlungsintensitaet.S.Juli
                    Wert_Kuehlen_September_HR = Konstante.Strahlungsintensitaet.S.September
            End Select

            'Berechnung
            If Neigung >= 0 And Neigung <= 30 Then
                ' The bands are 0–30, 30–45, 45–60 and 60–90, and a tilt on a boundary goes to the
                ' lower band. Tilts below 0 or above 90 pick no band, so Wert_1, Wert_2 and
                ' Schritt_Winkel stay unset. Callers must keep the tilt within 0 to 90.
                Schritt_Winkel = 30
                Schritt_Start = 0
                Wert_1 = Solar.Solar_0
                Wert_2 = Solar.Solar_30
            End If
            ' A tilt above 30 and up to 45 interpolates between the 30° and 45° series over 15°.
            If Neigung > 30 And Neigung <= 45 Then
                Schritt_Winkel = 15
                Schritt_Start = 30
                Wert_1 = Solar.Solar_30
                Wert_2 = Solar.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Schritt_Winkel = 15
                Schritt_Start = 45
                Wert_1 = Solar.Solar_45
                Wert_2 = Solar.Solar_60
            End If
            ' Example: tilt 75 with 90 at 60° and 60 at 90° gives 90 − 30 / 30 × 15 = 75.
            If Neigung > 60 And Neigung <= 90 Then
                Schritt_Winkel = 30
                Schritt_Start = 60
                Wert_1 = Solar.Solar_60
                Wert_2 = Solar.Solar_90
            End If

            'Mittelwerte pro Monat
            Intensitaet.Januar = Wert_1.Januar - (((Wert_1.Januar - Wert_2.Januar) / Schritt_Winkel) * (Neigung - Schritt_Start))
            ' Each month is computed as Wert_1 − (Wert_1 − Wert_2) / Schritt_Winkel × (Neigung −
            ' Schritt_Start). Example: tilt 50 with 120 at 45° and 105 at 60° gives 120 − 15 / 15
            ' × 5 = 115.
            If Intensitaet.Januar < 0 Then
                Intensitaet.Januar = Intensitaet.Januar * (-1)
            End If
            ' The remaining eleven months repeat the formula with the same band, start and step,
            ' each on its own month of the two series.
            Intensitaet.Februar = Wert_1.Februar - (((Wert_1.Februar - Wert_2.Februar) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Februar < 0 Then
                Intensitaet.Februar = Intensitaet.Februar * (-1)
            End If
            Intensitaet.Maerz = Wert_1.Maerz - (((Wert_1.Maerz - Wert_2.Maerz) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Maerz < 0 Then
                Intensitaet.Maerz = Intensitaet.Maerz * (-1)
            End If
            Intensitaet.April = Wert_1.April - (((Wert_1.April - Wert_2.April) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.April < 0 Then
                Intensitaet.April = Intensitaet.April * (-1)
            End If
            Intensitaet.Mai = Wert_1.Mai - (((Wert_1.Mai - Wert_2.Mai) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Mai < 0 Then
                Intensitaet.Mai = Intensitaet.Mai * (-1)
            End If
            Intensitaet.Juni = Wert_1.Juni - (((Wert_1.Juni - Wert_2.Juni) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Juni < 0 Then
                Intensitaet.Juni = Intensitaet.Juni * (-1)
            End If
            ' The tilt-interpolated July and September values stay separate from Kuehl_Juli and
            ' Kuehl_September below, which are not interpolated by tilt.
            Intensitaet.Juli = Wert_1.Juli - (((Wert_1.Juli - Wert_2.Juli) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Juli < 0 Then
                Intensitaet.Juli = Intensitaet.Juli * (-1)
            End If
            Intensitaet.August = Wert_1.August - (((Wert_1.August - Wert_2.August) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.August < 0 Then
                Intensitaet.August = Intensitaet.August * (-1)
            End If
            Intensitaet.September = Wert_1.September - (((Wert_1.September - Wert_2.September) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.September < 0 Then
                Intensitaet.September = Intensitaet.September * (-1)
            End If
            Intensitaet.Oktober = Wert_1.Oktober - (((Wert_1.Oktober - Wert_2.Oktober) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Oktober < 0 Then
                Intensitaet.Oktober = Intensitaet.Oktober * (-1)
            End If
            Intensitaet.November = Wert_1.November - (((Wert_1.November - Wert_2.November) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.November < 0 Then
                Intensitaet.November = Intensitaet.November * (-1)
            End If
            Intensitaet.Dezember = Wert_1.Dezember - (((Wert_1.Dezember - Wert_2.Dezember) / Schritt_Winkel) * (Neigung - Schritt_Start))
            If Intensitaet.Dezember < 0 Then
                Intensitaet.Dezember = Intensitaet.Dezember * (-1)
            End If

            'Heizen und Kühlen
            Select Case Neigung
                ' Up to 60° inclusive, the heating and cooling values come from the horizontal
                ' series; above 60° they come from the direction's own series. A negative tilt
                ' matches neither case and leaves them at 0.
                Case 0 To 60
                    ' Case 0 To 60 is inclusive, so a tilt of 60 still takes the horizontal values
                    ' and 60.5 takes the direction's own ones. The horizontal values are the same
                    ' at 0° and at 60°.
                    Intensitaet.Heiz_Januar = Wert_Heizen_Januar
                    Intensitaet.Kuehl_Juli = Wert_Kuehlen_Juli
                    Intensitaet.Kuehl_September = Wert_Kuehlen_September
                Case Is > 60
                    ' Above 60 the values depend on the direction but not on the exact tilt, so 61
                    ' and 90 give the same three values.
                    Intensitaet.Heiz_Januar = Wert_Heizen_Januar_HR
                    Intensitaet.Kuehl_Juli = Wert_Kuehlen_Juli_HR
                    Intensitaet.Kuehl_September = Wert_Kuehlen_September_HR
            End Select

        Catch ex As Exception

        End Try

        ' Any exception is swallowed, and the months filled so far are returned with the rest at
        ' their initial values.
        Return Intensitaet

    End Function

    ''' <summary>
    ''' The daily gain per month is G_eff × Flaeche × Faktor_FF × intensity × 0.024. No yearly total
    ''' is formed here.
    ''' </summary>
    Function Berechnung_QS_day(ByVal Flaeche As Single, ByVal G_eff_Winter As Single, ByVal G_eff_Sommer As Single, ByVal Faktor_FF As Single, ByVal Strahlungsintensitaet As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Jahr of the daily series is never set here, so it keeps its initial value.
        Dim Energie_day As New DLL_Structure.Class_Structure.VarErgebnisse

        Try

            ' January to March and October to December use the winter g-value; April to September
            ' use the summer g-value. Example: G_eff 0.4617, Flaeche 3.64, FF 0.7 and intensity
            ' 100 give about 117.64 × 0.024 ≈ 2.823 per day.
            Energie_day.Januar = CSng(G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Januar * 0.024)
            Energie_day.Februar = CSng(G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Februar * 0.024)
            Energie_day.Maerz = CSng(G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Maerz * 0.024)
            ' April starts the summer half. The switch between the two g-values is fixed by month
            ' and does not depend on the climate data.
            Energie_day.April = CSng(G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.April * 0.024)
            Energie_day.Mai = CSng(G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Mai * 0.024)
            Energie_day.Juni = CSng(G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juni * 0.024)
            Energie_day.Juli = CSng(G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juli * 0.024)
            Energie_day.August = CSng(G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.August * 0.024)
            Energie_day.September = CSng(G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.September * 0.024)
            ' The literal 0.024 is a Double, so each product is computed in Double and CSng
            ' narrows it back to Single. October returns to the winter g-value.
            Energie_day.Oktober = CSng(G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Oktober * 0.024)
            Energie_day.November = CSng(G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.November * 0.024)
            Energie_day.Dezember = CSng(G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Dezember * 0.024)

        Catch ex As Exception

        End Try

        ' An exception is swallowed and the months filled before it are returned.
        Return Energie_day

    End Function

    ''' <summary>
    ''' Each month is multiplied by its day count from Konstante.Anzahl_Tage, and Jahr is the sum of
    ''' the twelve months. Example: 2.823 per day × 31 ≈ 87.5 for January.
    ''' </summary>
    Function Berechnung_day_mth(ByVal day As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Energie_mth As New DLL_Structure.Class_Structure.VarErgebnisse

        Try

            ' The day counts come from Konstante.Anzahl_Tage, so Konstante must be set. For
            ' example, a Februar day value of 2 with 28 days gives 56.
            Energie_mth.Januar = day.Januar * Konstante.Anzahl_Tage.Januar
            Energie_mth.Februar = day.Februar * Konstante.Anzahl_Tage.Februar
            Energie_mth.Maerz = day.Maerz * Konstante.Anzahl_Tage.Maerz
            Energie_mth.April = day.April * Konstante.Anzahl_Tage.April
            Energie_mth.Mai = day.Mai * Konstante.Anzahl_Tage.Mai
            Energie_mth.Juni = day.Juni * Konstante.Anzahl_Tage.Juni
            Energie_mth.Juli = day.Juli * Konstante.Anzahl_Tage.Juli
            Energie_mth.August = day.August * Konstante.Anzahl_Tage.August
            Energie_mth.September = day.September * Konstante.Anzahl_Tage.September
            Energie_mth.Oktober = day.Oktober * Konstante.Anzahl_Tage.Oktober
            Energie_mth.November = day.November * Konstante.Anzahl_Tage.November
            Energie_mth.Dezember = day.Dezember * Konstante.Anzahl_Tage.Dezember
            ' Jahr is summed only after all twelve months are set. For example, twelve months of
            ' 80 give 960.
            Energie_mth.Jahr = Energie_mth.Januar + Energie_mth.Februar + Energie_mth.Maerz + Energie_mth.April + Energie_mth.Mai + Energie_mth.Juni + Energie_mth.Juli + Energie_mth.August + Energie_mth.September + Energie_mth.Oktober + Energie_mth.November + Energie_mth.Dezember

        Catch ex As Exception

        End Try

        ' An exception is swallowed, and the months set before it are returned, with Jahr at its
        ' initial value if the sum was not reached.
        Return Energie_mth

    End Function

    ''' <summary>
    ''' This interpolates f_neig for glass types 0 to 2 from seven anchors, one every 15° from 0° to
    ''' 90°.
    ''' </summary>
    Function Berechnung_f_neig(ByVal Neigung As Single, ByVal Glastyp As Integer) As Single

        Dim Wert As Single
        Dim Wert_1, Wert_2, Schritt_Winkel As Single
        ' The seven anchors stand for 0°, 15°, 30°, 45°, 60°, 75° and 90°. The 90° anchor is 1 for
        ' each handled glass type, so vertical windows get a neutral factor.
        Dim Wert_Glastyp_1, Wert_Glastyp_2, Wert_Glastyp_3, Wert_Glastyp_4, Wert_Glastyp_5, Wert_Glastyp_6, Wert_Glastyp_7 As Single

        Try

            ' Only glass types 0, 1 and 2 have anchors. Any other type leaves all seven at 0, so
            ' f_neig is 0 and, under 14, UA and UA_Referenz become 0.
            Select Case Glastyp
                ' Glass type 0 has the highest anchors, from 1.3 at 0° down to 1. For example,
                ' tilt 10 gives 1.3 − 0.02 / 15 × 10 ≈ 1.2867.
                Case 0
                    Wert_Glastyp_1 = 1.3
                    Wert_Glastyp_2 = 1.28
                    Wert_Glastyp_3 = 1.25
                    Wert_Glastyp_4 = 1.23
                    Wert_Glastyp_5 = 1.21
                    Wert_Glastyp_6 = 1.14
                    Wert_Glastyp_7 = 1
                Case 1
                    Wert_Glastyp_1 = 1.25
                    Wert_Glastyp_2 = 1.22
                    Wert_Glastyp_3 = 1.19
                    Wert_Glastyp_4 = 1.15
                    Wert_Glastyp_5 = 1.13
                    Wert_Glastyp_6 = 1.08
                    Wert_Glastyp_7 = 1
                Case 2
                    Wert_Glastyp_1 = 1.2
                    Wert_Glastyp_2 = 1.16
                    Wert_Glastyp_3 = 1.13
                    Wert_Glastyp_4 = 1.07
                    Wert_Glastyp_5 = 1.05
                    Wert_Glastyp_6 = 1.02
                    Wert_Glastyp_7 = 1
            End Select

            ' A tilt below 0 takes the 0° anchor, and one above 90 takes the 90° anchor, which is
            ' 1 for every glass type.
            If Neigung < 0 Then
                Wert = Wert_Glastyp_1
            End If

            ' The bands share their boundary tilts, and at a shared tilt both bands give the same
            ' anchor, so the later band overwriting Wert changes nothing. Example: glass type 1 at
            ' 50° gives 1.15 − 0.02 / 15 × 5 ≈ 1.1433.
            If Neigung >= 0 And Neigung <= 15 Then
                Wert_1 = Wert_Glastyp_1
                Wert_2 = Wert_Glastyp_2
                Schritt_Winkel = 15
                Wert = Wert_1 - ((Wert_1 - Wert_2) / Schritt_Winkel * (Neigung - 0))
                If Wert < 0 Then
                    Wert = Wert * -1
                End If
            End If

            If Neigung >= 15 And Neigung <= 30 Then
                ' Example: glass type 2 at tilt 20 gives 1.16 − 0.03 / 15 × 5 = 1.15.
                Wert_1 = Wert_Glastyp_2
                Wert_2 = Wert_Glastyp_3
                Schritt_Winkel = 15
                Wert = Wert_1 - ((Wert_1 - Wert_2) / Schritt_Winkel * (Neigung - 15))
                If Wert < 0 Then
                    Wert = Wert * -1
                End If
            End If

            If Neigung >= 30 And Neigung <= 45 Then
                ' Example: glass type 0 at tilt 40 gives 1.25 − 0.02 / 15 × 10 ≈ 1.2367.
                Wert_1 = Wert_Glastyp_3
                Wert_2 = Wert_Glastyp_4
                Schritt_Winkel = 15
                Wert = Wert_1 - ((Wert_1 - Wert_2) / Schritt_Winkel * (Neigung - 30))
                If Wert < 0 Then
                    Wert = Wert * -1
                End If
            End If

            If Neigung >= 45 And Neigung <= 60 Then
                Wert_1 = Wert_Glastyp_4
                Wert_2 = Wert_Glastyp_5
                Schritt_Winkel = 15
                Wert = Wert_1 - ((Wert_1 - Wert_2) / Schritt_Winkel * (Neigung - 45))
                If Wert < 0 Then
                    Wert = Wert * -1
                End If
            End If

            If Neigung >= 60 And Neigung <= 75 Then
                ' Example: glass type 1 at tilt 70 gives 1.13 − 0.05 / 15 × 10 ≈ 1.0967.
                Wert_1 = Wert_Glastyp_5
                Wert_2 = Wert_Glastyp_6
                Schritt_Winkel = 15
                Wert = Wert_1 - ((Wert_1 - Wert_2) / Schritt_Winkel * (Neigung - 60))
                If Wert < 0 Then
                    Wert = Wert * -1
                End If
            End If

            If Neigung >= 75 And Neigung <= 90 Then
                ' Example: glass type 0 at tilt 80 gives 1.14 − 0.14 / 15 × 5 ≈ 1.0933, and tilt
                ' 90 gives exactly 1.
                Wert_1 = Wert_Glastyp_6
                Wert_2 = Wert_Glastyp_7
                Schritt_Winkel = 15
                Wert = Wert_1 - ((Wert_1 - Wert_2) / Schritt_Winkel * (Neigung - 75))
                If Wert < 0 Then
                    Wert = Wert * -1
                End If
            End If

            If Neigung > 90 Then
                Wert = Wert_Glastyp_7
            End If

            ' The return sits inside Try. If an exception occurs, the function runs off its end
            ' and returns 0.
            Return Wert

        Catch ex As Exception

        End Try

    End Function

End Class
