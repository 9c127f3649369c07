''' <summary>
''' This computes transmission, solar and climate gains for one roof window, glass roof, strip light
''' or light dome, plus the matching reference-building values and the U-value limit check. Results
''' are written into DLL_Bauteil.
''' </summary>
Public Class Class_NWB_Bauteil_Dachfenster


    ''' <summary>
    ''' This must be assigned before Berechnung. Its climate tables, diffuse and cooling intensities
    ''' and month lengths feed radiation, climate gains and monthly totals.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' This is the code that selects the rule set. 14 applies f_neig to UA and sets FV to 0.9; 5,
    ''' 6, 8, 10 and 12 use the plain products.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer
    ''' <summary>
    ''' Compared against 0, 1 and 2 to pick the reference U-values and thermal bridge surcharge.
    ''' </summary>
    Public DLL_Gebaeude_Solltemperatur As Single
    ''' <summary>
    ''' When True, the reference building takes the actual DLL_UWB instead of its own surcharge.
    ''' </summary>
    Public DLL_Anbau As Boolean = False
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBTFenster
    ''' <summary>
    ''' Thermal bridge surcharge per m² of window area, added to UA.
    ''' </summary>
    Public DLL_UWB As Single
    Public DLL_Faktor_FV As Single
    Public DLL_Faktor_FS As Single
    Public DLL_Faktor_FW As Single
    Public DLL_Faktor_FF As Single

    'Methoden
    Public Sub Clear()

    End Sub
    ''' <summary>
    ''' This runs the full chain for one component: it clears the results, derives area and U, g and
    ''' TD65, applies orientation and tilt, shading, transmission and solar gains, then repeats the
    ''' same for the reference building and checks the component limit. Konstante and the DLL_
    ''' fields must be set beforehand.
    ''' </summary>
    Public Sub Berechnung()

        ' All results are cleared first, so an inactive or unnamed component reports zero losses
        ' and the neutral f_neig of 1.
        With DLL_Bauteil
            ' The loss products are zeroed before the active check, but inputs and intermediate
            ' values such as Flaeche, UWert_Gesamt, GWert_Gesamt, the FS factors and GWert_eff_*
            ' are not in this list. A part that is skipped, or that fails a later Select Case,
            ' therefore still shows whatever the caller or an earlier run stored there.
            .UA = 0
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0
            ' Clearing the direction names matters on the active path as well. An orientation code
            ' outside -8..0 matches no name later, so without this reset the part would keep the
            ' names of the orientation it had on the previous call.
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            ' With the reference U-value at 0, an unmatched setpoint category gives UA_Referenz =
            ' A × 0 = 0. UA_UWB_Referenz then reduces to A × UWB_Ref, which is itself 0 unless
            ' DLL_Anbau copies DLL_UWB into it.
            .UWert_Referenz = 0
            .GWert_Referenz = 0
            .TD65_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0

            ' UWB and UWB_Referenz hold the bare thermal-bridge amounts. Zeroing them means an
            ' inactive part reports no surcharge, even though DLL_UWB itself keeps its value.
            .UWB = 0
            .UWB_Referenz = 0

            ' This is cleared here and, for usage types 0..3, set to 0 again at the end of the
            ' active path. Every route through Berechnung therefore leaves it at 0.
            .Zone_Temp_Kuehlung = 0

            ' 1 is the neutral value of f_neig and leaves UA unchanged if no usage type matches.
            .f_neig = 1
            ' The reference factor also starts neutral. Only rule set 14 multiplies it into
            ' UA_Referenz, so under the other codes it is reported but does not change any loss.
            .f_neig_Referenz = 1

            ' Allgmeingültige Vorgaben
            ' Festlegen der min. Werte
            DLL_Faktor_FS = 0.9 ' Sonnenschutzvorrichtung 
            DLL_Faktor_FW = 0.9 ' Fensterrahmen Vorhangfassade
            DLL_Faktor_FF = 0.7 ' Lichtkuppel
            ' For codes 5, 6, 8, 10 and 12, FV is 1; for 14 it is 0.9. Any other code leaves
            ' DLL_Faktor_FV as it was, which is 0 on a fresh instance, and that makes every g_eff,
            ' solar gain and climate gain product 0.
            Select Case DLL_Energieeinsparverordnung
                ' Codes 5 and 6 and codes 8, 10 and 12 sit in separate arms with identical bodies,
                ' so all five behave the same and the split changes no result.
                Case 5, 6
                    DLL_Faktor_FV = 1 ' EnEV 2009
                Case 8, 10, 12
                    DLL_Faktor_FV = 1 ' EnEV 2009
                ' Under 14 every gain shrinks by a tenth compared with the other codes. With g
                ' 0.6, FS 0.9 and FW 0.9, g_eff becomes 0.6 × 0.9 × 0.9 × 0.9 = 0.4374 instead of
                ' 0.486, and the climate gains drop by the same factor.
                Case 14
                    DLL_Faktor_FV = 0.9
            End Select
            ' Only an active component with a non-empty name is calculated. Any other component
            ' keeps the cleared results and gets no solar gains, since those fields are left as
            ' they were.
            If .Aktiv = True And .Bezeichnung <> "" Then
                ' Eingabeaufbereitung ' Standardwerte überschreiben durch Standardwerterechner
                ' Eingabeaufbereitung

                Select Case .Nutzungsart
                    ' Usage type 0 is the plain roof window. Types 1..3 all count as strip glazing
                    ' for Is_Lichtband. An unlisted type leaves Nutzungsart_Lang empty and
                    ' Is_Lichtband unchanged.
                    Case 0
                        ' Only type 0 takes its label from the settings. The other three use fixed
                        ' German text, so changing the settings renames just the plain window.
                        ' Is_Lichtband is False for type 0 alone.
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_1
                        .Is_Lichtband = False
                    Case 1
                        .Nutzungsart_Lang = "Glasdach"
                        .Is_Lichtband = True
                    Case 2
                        .Nutzungsart_Lang = "Lichtband"
                        .Is_Lichtband = True
                    Case 3
                        .Nutzungsart_Lang = "Lichtkuppel"
                        .Is_Lichtband = True
                End Select

                ' Variablen
                Select Case .Berechnungsart
                    Case 0
                        ' The area comes from the clear opening times the count. For example, 1.2
                        ' m × 1.4 m × 3 = 5.04 m². A Berechnungsart other than 0 or 2 leaves
                        ' Flaeche as it was stored.
                        .Flaeche = .Fensterbreite * .Fensterhoehe * .Fensteranzahl
                    ' Manufacturer mode takes the area as entered, without multiplying by
                    ' Fensteranzahl. An area of 0 from either mode makes UA, UWB, QS_day and the
                    ' climate gains 0, while f_neig and g_eff are still worked out as usual.
                    Case 2
                        .Flaeche = .Herstellerwerte_Flaeche
                End Select
                ' U-Wert Glas
                Select Case .Berechnungsart
                    Case 0
                        ' The window U-value is built from the glazing, frame and spacer U-values
                        ' over the given size and frame width. g and TD65 are taken from the
                        ' glazing alone.
                        Dim Fenster As New DLL_Structure.Class_Fenster
                        ' A new helper is created for every component and cleared before the sizes
                        ' and the three component U-values are handed over, so no value can pass
                        ' from one window's calculation to the next.
                        Fenster.Clear()
                        ' Only one unit's width and height are passed. Fensteranzahl enters the
                        ' area above but not the U-value, so three identical windows have the same
                        ' U as one.
                        Fenster.Breite = .Fensterbreite
                        Fenster.Hoehe = .Fensterhoehe
                        Fenster.Rahmendicke = .Rahmendicke
                        Fenster.U_Wert_Verglasung = .Verglasung.UWert
                        Fenster.U_Wert_Rahmen = .Rahmen.UWert
                        Fenster.U_Wert_Abstandshalter = .Abstandshalter.UWert
                        ' UWERT is read only after this call, so all six inputs must be set before
                        ' it and the read must stay after it.
                        Fenster.Berechnung_Fenster()
                        ' The composite U feeds UA through the rule-set switch below. It is also
                        ' the value that the component limit check at the end shows and tests.
                        .UWert_Gesamt = Fenster.UWERT
                        ' g and TD65 come from the glazing record alone. They do not depend on the
                        ' size or frame width passed to the helper.
                        .GWert_Gesamt = .Verglasung.GWert
                        .TD65_Gesamt = .Verglasung.Teta_D65
                    Case 2 'Hersteller
                        ' Manufacturer mode takes U, g and TD65 directly and skips the composite
                        ' window calculation. Other Berechnungsart values leave the three values
                        ' as they were stored.
                        .UWert_Gesamt = .Herstellerwerte_UWert
                        .GWert_Gesamt = .Herstellerwerte_GWert
                        .TD65_Gesamt = .Herstellerwerte_TD65
                End Select

                ' f_x_Wert für schräge Fenster
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3
                        ' FX stays 1 for every usage type handled here, so FXUA equals UA. An
                        ' unlisted usage type keeps the reset 0.
                        .FX = 1
                End Select


                ' Himmelsrichtung
                Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                    ' A sum of 0 or below is the part's own orientation code, from -8 (horizontal)
                    ' to 0 (SO). A positive sum means the part follows its roof: both the
                    ' direction and the tilt are taken from the roof, and Neigung is overwritten
                    ' in the component.
                    Case <= 0
                        ' For example, Himmelsrichtung -6 with an offset of 1 sums to -5. Every
                        ' table then uses the south rows, and the name becomes "S".
                        .Himmelsrichtung_Berechnung = .Himmelsrichtung + .Himmelsrichtung_Offset
                    ' Himmelsrichtung_Dach plus the offset must land in -8..0. Any other result
                    ' matches no name below and leaves every shading table and radiation value at
                    ' 0.
                    Case > 0
                        ' For example, Himmelsrichtung 1 with offset 0 sums to 1, which is
                        ' positive, so a roof direction of -4 gives code -4 and the east rows
                        ' apply.
                        .Himmelsrichtung_Berechnung = .Himmelsrichtung_Dach + .Himmelsrichtung_Offset
                        ' The roof tilt is copied before f_neig is taken, so f_neig, the shading
                        ' tables and the radiation all use the roof tilt. The copy stays in the
                        ' component after the call.
                        .Neigung = .Neigung_Dach
                End Select

                ' f_neig Wert
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3
                        ' f_neig is taken here from the tilt as entered, before the horizontal
                        ' case below sets Neigung to 0. Moving this step after the orientation
                        ' block would change the actual building's value for horizontal parts.
                        ' Under rule set 14 it scales UA; for example, glass type 1 at 40° gives
                        ' 1.19 − (1.19 − 1.15) / 15 × 10 ≈ 1.163.
                        .f_neig = Berechnung_f_neig(.Neigung, .Verglasung.Glastyp)
                End Select

                ' Kurzbezeichnung Himmelsrichtung für XML
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3
                        ' Codes -8..0 map to the short direction key used for XML and a display
                        ' name. A code outside this range leaves both names empty.
                        Select Case .Himmelsrichtung_Berechnung
                            ' This is the only direction case that changes an input (Neigung). The
                            ' other eight cases only set names.
                            Case -8
                                .Himmelsrichtung_Kurz = "HOR"
                                .Himmelsrichtung_Lang = My.Settings.HR_Horizontal
                                ' A horizontal part is treated as tilt 0 by every later table:
                                ' shading, manual and radiation-dependent devices, radiation, and
                                ' the reference f_neig. The value is written into the component
                                ' itself, so a later Berechnung on the same component starts from
                                ' 0 and also gets f_neig at 0°.
                                .Neigung = 0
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

                ' The XML direction is the short key. The light-dome and curtain-wall flags are
                ' always written as "false" here, whatever the usage type.
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                ' Sonnenschutz
                Select Case .Sonnenschutz_Art
                    ' This only provides the display text for the device; codes 0..17 map to
                    ' settings entries, and other codes leave the text as stored.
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
                    Case 0

                    Case 1
                        GoTo raus
                    Case 2

                End Select
raus:
                ' Verschattungsfaktoren
                If .Verschattung_Standard = False Then
                    ' Berechnung der Verschattungsfaktoren
                    ' Horizontwinkel        2.7
                    .Faktor_F_h_Wert_Winter = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 0)
                    ' Faktor_F_h accepts classes 0..4. Faktor_F_o and Faktor_F_f accept only 0..3.
                    ' An unlisted class returns 0, and through the product below that drives FS,
                    ' and with it every solar gain, to 0.
                    .Faktor_F_h_Wert_Sommer = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 1)
                    ' Überhangwinkel        2.8
                    .Faktor_F_o_Wert_Winter = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 0)
                    ' The summer overhang value reads the max column of the same row. With
                    ' overhang class 0, both seasons give 1 for every listed orientation and any
                    ' tilt from 0 to 90.
                    .Faktor_F_o_Wert_Sommer = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 1)
                    ' Seitenwinkel  2.9
                    .Faktor_F_f_Wert_Winter = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 0)
                    ' For the horizontal code -8 at tilt 0, all three functions return 1 whatever
                    ' class is entered, so a flat part is never reduced by these tables.
                    .Faktor_F_f_Wert_Sommer = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 1)
                    ' Faktor_FS             2.4
                    .Faktor_FS_Winter = .Faktor_F_f_Wert_Winter * .Faktor_F_h_Wert_Winter * .Faktor_F_o_Wert_Winter
                    ' Each of the three factors is rounded inside its own function, but the
                    ' product is not. So 0.63 × 0.96 = 0.6048 is stored as it is.
                    .Faktor_FS_Sommer = .Faktor_F_f_Wert_Sommer * .Faktor_F_h_Wert_Sommer * .Faktor_F_o_Wert_Sommer
                Else
                    ' Standard shading uses the same fixed 0.9 for winter and summer and sets the
                    ' component's Faktor_FF to 0.7. In the computed branch Faktor_FF is not
                    ' touched here, so the value already stored on the component is used for
                    ' gains.
                    .Faktor_FS_Winter = DLL_Faktor_FS
                    .Faktor_FS_Sommer = DLL_Faktor_FS
                    .Faktor_FF = DLL_Faktor_FF
                End If

                ' Effektiver Gesamtenergiedurchlassgrad
                If .Sonnenschutz_Art = 0 Then
                    ' Without a shading device, g_eff = g × FS × FW × FV. For example, 0.6 × 0.9 ×
                    ' 0.9 × 1 = 0.486. Winter and summer differ only through FS.
                    .GWert_eff_Winter = .GWert_Gesamt * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                    .GWert_eff_Sommer = .GWert_Gesamt * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                Else
                    ' Type 0 uses the glazing's total g with device, indexed by Sonnenschutz_Art.
                    ' Types 1 and 2 blend that g with the bare g by a tilt- and
                    ' orientation-dependent share. GWert_eff is not in the reset at the top, so a
                    ' type outside 0..2 leaves the values of an earlier call in place.
                    Select Case .Sonnenschutz_Typ
                        Case 0
                            ' GWert_tot is read from .Verglasung even when Berechnungsart 2 took g
                            ' from manufacturer data. Sonnenschutz_Art must be a valid index into
                            ' GWert_tot.
                            .GWert_eff_Winter = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                            .GWert_eff_Sommer = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV

                        Case 1
                            ' The manual device function already multiplies by FW and FV, so its
                            ' result is used as it is. G_Senk is the bare g and G_tot the device
                            ' value, and the last argument picks the winter or summer share
                            ' column.
                            .GWert_eff_Winter = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)

                        Case 2
                            ' The radiation-controlled device takes exactly the same arguments.
                            ' Only its own share table differs, so swapping Sonnenschutz_Typ 1 and
                            ' 2 changes just that table.
                            .GWert_eff_Winter = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)

                    End Select

                End If

                ' 7. Zonierung

                Select Case .Zone_Bauteillage
                    Case 1
                        ' The zone label is the first zone plus a marker: "A" for type 1, the
                        ' second zone for type 2, and "U" for type 3. Other types keep the stored
                        ' label.
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    ' If Zone2 is empty, the label ends in " / ". The value is joined as it is,
                    ' without any check.
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & "U"
                End Select

                ' 8. Gerichtete Grössen
                ' 8.1 Flächen
                Select Case DLL_Energieeinsparverordnung
                    Case 5, 6, 8, 10, 12
                        ' Example for code 10: 5.04 m² × 1.3 = 6.552 W/K.
                        .UA = .Flaeche * .UWert_Gesamt
                    Case 14
                        ' With f_neig 1.163 under code 14, the same window gives 6.552 × 1.163 ≈
                        ' 7.62. A code outside both lists leaves UA at its reset 0, while UA_UWB
                        ' below still receives the surcharge.
                        .UA = .Flaeche * .UWert_Gesamt * .f_neig
                End Select
                ' The thermal bridge surcharge is area × DLL_UWB. For example, 5.04 × 0.05 = 0.252
                ' is added to UA and also stored on its own in UWB.
                .UA_UWB = .UA + .Flaeche * DLL_UWB
                .UWB = .Flaeche * DLL_UWB
                ' FX is 1 for every handled usage type, so FXUA equals UA. The surcharge in
                ' FXUA_UWB is added after FX is applied and is not scaled by it.
                .FXUA = .UA * .FX
                .FXUA_UWB = .FXUA + .Flaeche * DLL_UWB

                ' 9. Strahlung
                ' 9.1 Direkte Strahlung
                .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung_Berechnung)
                ' Daily solar gain per month uses winter g_eff for October–March and summer g_eff
                ' for April–September.
                .QS_day = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter, .GWert_eff_Sommer, .Faktor_FF, .Strahlungsintensitaet)
                ' The monthly values are the daily ones times the month lengths, and Jahr is their
                ' sum. The reference building reuses the same radiation record later, so both
                ' sides see identical intensities.
                .QS_mth = Berechnung_day_mth(.QS_day)

                ' 9.2 Klimabedingte Wärmequellen
                If .Sonnenschutz_Art > 0 Then
                    ' With a device fitted, each cooling month picks one of two paths. If the
                    ' shaded direct gain (g_tot × I_Kuehl) is below the unshaded diffuse gain
                    ' (bare g × I_diffuse), the diffuse path is used; otherwise the shaded
                    ' direct path is used. This keeps the month from dropping under what diffuse
                    ' light alone brings through. The test and the diffuse result both use
                    ' GWert_Gesamt.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli < .GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.Juli Then 'Juli
                        ' Climate gain = g × A × FF × FV × I, with no FW. For example, 0.6 × 5.04
                        ' × 0.7 × 1 × 100 ≈ 211.7.
                        .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        ' This is the shaded direct path. For example, g_tot 0.1 and I_Kuehl 300
                        ' give 30, which is not below 0.6 × 40 = 24, so the result is 0.1 × 5.04 ×
                        ' 0.7 × 1 × 300 = 105.84.
                        .QS_mth_Klima.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If
                    ' September follows the same rule as July with the September intensities. Only
                    ' these two months are set in QS_mth_Klima here.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September < .GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.September Then 'September
                        .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    'Juli
                    .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    'September
                    .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If
                ' Referenzgebäude
                ' U-Wert                         9.3 Referenzgröße
                Dim UWB_Ref As Single
                ' Setpoint categories 0 and 2 share one reference set, and category 1 has its own.
                ' They differ only in the plain window U-value (1.4 versus 1.9) and the thermal
                ' bridge surcharge (0.05 versus 0.1). The value is a Single compared numerically,
                ' so 0.5 matches nothing. In that case UWB_Ref stays 0 and the reference U, g and
                ' TD65 stay at their reset value 0.
                Select Case DLL_Gebaeude_Solltemperatur
                    Case 0, 2
                        ' The reference values depend only on the usage type and never on the
                        ' actual glazing. A usage type outside 0..3 leaves U, g and TD65 at 0.
                        Select Case .Nutzungsart
                            Case 0 'Fenster
                                .UWert_Referenz = 1.4
                                .GWert_Referenz = 0.6
                                .TD65_Referenz = 0.78
                                ' Every reference usage type uses glass type 1, so f_neig_Referenz
                                ' runs from 1.25 at 0° down to 1 at 90°.
                                .Glastyp_Referenz = 1
                            Case 1 'Glasdach(rechteckig)
                                .UWert_Referenz = 2.7
                                .GWert_Referenz = 0.63
                                .TD65_Referenz = 0.76
                                .Glastyp_Referenz = 1
                            Case 2 'Lichtband/Sheddach
                                .UWert_Referenz = 2.4
                                .GWert_Referenz = 0.55
                                .TD65_Referenz = 0.48
                                .Glastyp_Referenz = 1
                            Case 3 'Lichtkuppel
                                .UWert_Referenz = 2.7
                                .GWert_Referenz = 0.64
                                .TD65_Referenz = 0.59
                                .Glastyp_Referenz = 1
                        End Select
                        ' UWB_Ref is a local and starts at 0 on every call, so it never carries a
                        ' surcharge over from an earlier component.
                        UWB_Ref = 0.05
                    Case 1
                        Select Case .Nutzungsart
                            Case 0 'Fenster
                                .UWert_Referenz = 1.9
                                .GWert_Referenz = 0.6
                                .TD65_Referenz = 0.78
                                .Glastyp_Referenz = 1
                            Case 1 'Glasdach(rechteckig)
                                .UWert_Referenz = 2.7
                                .GWert_Referenz = 0.63
                                .TD65_Referenz = 0.76
                                .Glastyp_Referenz = 1
                            Case 2 'Lichtband/Sheddach
                                .UWert_Referenz = 2.4
                                .GWert_Referenz = 0.55
                                .TD65_Referenz = 0.48
                                .Glastyp_Referenz = 1
                            Case 3 'Lichtkuppel
                                .UWert_Referenz = 2.7
                                .GWert_Referenz = 0.64
                                .TD65_Referenz = 0.59
                                .Glastyp_Referenz = 1
                        End Select
                        ' Category 1 with 5.04 m² gives a reference surcharge of 5.04 × 0.1 =
                        ' 0.504, twice that of categories 0 and 2.
                        UWB_Ref = 0.1
                End Select

                ' Once this is set, the reference surcharge equals the actual one, so thermal
                ' bridges add the same amount on both sides.
                If DLL_Anbau = True Then UWB_Ref = DLL_UWB

                ' f_neig Wert Referenzgebäude
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3
                        ' By this point a horizontal part carries Neigung = 0, so the reference
                        ' gets the flat value of glass type 1 (1.25), while the actual f_neig came
                        ' from the entered tilt. Glastyp_Referenz is not part of the reset at the
                        ' top. If DLL_Gebaeude_Solltemperatur matches no case, it keeps whatever
                        ' it held before.
                        .f_neig_Referenz = Berechnung_f_neig(.Neigung, .Glastyp_Referenz)
                End Select

                ' Abmessungen
                Select Case DLL_Energieeinsparverordnung
                    Case 5, 6, 8, 10, 12
                        ' Same rule-set split as the actual building. For example, under code 14,
                        ' 5.04 m² × 1.4 × 1.25 = 8.82 W/K for a window with flat reference f_neig.
                        .UA_Referenz = .Flaeche * .UWert_Referenz
                    ' Example under code 10 for a window in category 0: 5.04 × 1.4 = 7.056 W/K,
                    ' with no tilt factor.
                    Case 14
                        .UA_Referenz = .Flaeche * .UWert_Referenz * .f_neig_Referenz
                End Select
                ' With UWB_Ref = 0.05 and 5.04 m², the surcharge is 0.252. It is added to UA and
                ' also kept on its own in UWB_Referenz.
                .UA_UWB_Referenz = .UA_Referenz + .Flaeche * UWB_Ref
                .UWB_Referenz = .Flaeche * UWB_Ref
                ' FX is 1 for all four usage types, so FXUA_Referenz equals UA_Referenz. Any other
                ' usage type keeps FX at its reset value 0 and zeroes both FX products.
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + .Flaeche * UWB_Ref

                ' Gesamtenergiedurchlaß mit Verschattungsfaktoren
                If .Sonnenschutz_Art = 0 Then
                    ' The reference building reuses the actual part's FS, shading device type and
                    ' device g_tot. Only the bare g is swapped for GWert_Referenz, so the
                    ' reference reacts to the actual shading entries.
                    .GWert_eff_Winter_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                    .GWert_eff_Sommer_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                Else
                    ' With device type 0, the reference g_eff does not depend on GWert_Referenz at
                    ' all; it is the same product as the actual building's.
                    Select Case .Sonnenschutz_Typ
                        Case 0
                            .GWert_eff_Winter_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                            .GWert_eff_Sommer_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV

                        Case 1
                            ' In the device functions only G_Senk changes to GWert_Referenz. The
                            ' share tables, FS and g_tot are those of the actual part, so the cap
                            ' FS × g now uses the reference g.
                            .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)

                        Case 2
                            .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                    End Select
                End If

                ' Q - Wärmemengen
                .QS_day_Referenzgebaeude = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter_Referenzgebaeude, .GWert_eff_Sommer_Referenzgebaeude, .Faktor_FF, .Strahlungsintensitaet)
                ' The reference daily gains use the actual area, FF and radiation, so they differ
                ' from the actual gains only through g_eff. This step scales them by the same
                ' month lengths.
                .QS_mth_Referenzgebaeude = Berechnung_day_mth(.QS_day_Referenzgebaeude)

                ' 9.2 Klimabedingte Wärmequellen
                If .Sonnenschutz_Art > 0 Then
                    ' This is the climate-gain rule from above with GWert_Referenz as the bare g.
                    ' Here the same GWert_Referenz appears in both the test and the diffuse
                    ' result.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli < .GWert_Referenz * Konstante.Strahlungsintensitaet.Diffuse.Juli Then 'Juli
                        ' Example for a light dome: GWert_Referenz 0.64, A 5.04, FF 0.7, FV 1 and
                        ' a diffuse value of 40 give 0.64 × 5.04 × 0.7 × 40 ≈ 90.3.
                        .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        .QS_mth_Klima_Referenzgebaeude.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If
                    ' The test puts the actual device's g_tot against the reference g. A device
                    ' with a lower g_tot therefore moves the reference month onto the diffuse path
                    ' sooner.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September < .GWert_Referenz * Konstante.Strahlungsintensitaet.Diffuse.September Then 'September
                        .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima_Referenzgebaeude.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    'Juli
                    .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    'September
                    .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If

                ' Verschattungsfaktoren
                Select Case .Sonnenschutz_Art
                    ' An unshaded part gets 0.7, and device types 1..13 get 0.15. Types 14..17
                    ' match nothing and keep the value from an earlier call, because this field is
                    ' not reset.
                    Case 0
                        ' The coefficient depends only on the device code. Orientation, tilt and
                        ' Sonnenschutz_Typ do not affect it.
                        .C_TL_Vers_SA_Referenz = 0.7
                    Case 1 To 13
                        .C_TL_Vers_SA_Referenz = 0.15
                End Select

                ' Worst Case
                Select Case .Himmelsrichtung_Berechnung
                    ' These are hours per day without and with the shading device active, and each
                    ' pair adds up to 24. For example, 0.8 × 24 = 19.2 and 0.2 × 24 = 4.8, and the
                    ' 0.67/0.33 split gives 16.08 and 7.92. Codes that match no Case keep earlier
                    ' values, because these fields are not reset.
                    Case -7, -3, -1
                        ' The northern codes get all 24 hours without the device active.
                        .t_TL_SNA_Referenz = 24
                        .t_TL_SA_Referenz = 0
                    Case -6, -4
                        .t_TL_SNA_Referenz = 0.8 * 24
                        .t_TL_SA_Referenz = 0.2 * 24
                    Case -5, -2, 0
                        .t_TL_SNA_Referenz = 0.67 * 24
                        .t_TL_SA_Referenz = 0.33 * 24
                    ' Horizontal repeats the northern split of 24 and 0 in its own arm.
                    Case -8
                        .t_TL_SNA_Referenz = 24
                        .t_TL_SA_Referenz = 0
                End Select

                ' Berechneter Wert des Gesamtenergiedurchlassgrades für die Wntlastungsberechnung
                .teta_eff_SNA_Referenz = .TD65_Referenz * .Faktor_FF * DLL_Faktor_FV * DLL_Faktor_FW

                ' U-Werte Bauteilverfahren EnEV 2014
                Select Case .Bauteilverfahren 'EnEV 2014
                    ' The limit check compares the unrounded U-value but shows both values rounded
                    ' to two places in the current culture's format, with a decimal comma on
                    ' German settings. So 1.304 shows as "1,30" against "1,30" and still reads
                    ' "nicht erfüllt". Equality passes. Codes not listed leave all three strings
                    ' from an earlier call.
                    Case 0 ' keine Angabe
                        ' Without a class, the actual U is still shown rounded to two places, and
                        ' both the target and the rating are dashes.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 11, 12 ' Fenster
                        ' Window classes 11 and 12 share this limit.
                        Dim UWert_Soll As Single = 1.3 'Sonst Fenster 1,7 'GK Katalog
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        ' Example: a composite U of 1.25 passes against 1.3 and shows "1,25" and
                        ' "1,30" on German settings, while 1.35 fails.
                        If .UWert_Gesamt <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 13 ' Schaufenster und Geschäftshaustür
                        ' Class 13 has the lowest limit in this list, 1.1. A manufacturer U of 1.1
                        ' passes and 1.11 fails.
                        Dim UWert_Soll As Single = 1.1 'Sonst Schaufenster und Geschäftshaustür 2,9 'GK Katalog
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert_Gesamt <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 14 ' Dachfenster
                        Dim UWert_Soll As Single = 1.6 'Sonst, Dachfenster 2,7 'GK Katalog
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert_Gesamt <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 18 'Dachüberstandsfront
                        ' This shares the 1.6 limit with roof windows.
                        Dim UWert_Soll As Single = 1.6 'Sonst 1,9 'GK Katalog
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert_Gesamt <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    ' Class 15 allows 1.8, so a U of 1.7 fails under class 14 but passes here.
                    Case 15 ' Verglasung der Dacheinbauelemente
                        Dim UWert_Soll As Single = 1.8 'Sonst, Verglasung der Dacheinbauelemente 2,7 'GK Katalog
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert_Gesamt <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    ' Classes 16 and 17 share the highest limit in this list, 2.
                    Case 16, 17 ' Fassade und Vorhangfassade
                        Dim UWert_Soll As Single = 2 'Sonst Fassade und Vorhangfassade 2,4 'GK Katalog
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        If .UWert_Gesamt <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                ' 10. Temperaturleitwerte
                Select Case .Nutzungsart
                    Case 0
                        .Zone_Temp_Kuehlung = 0
                    Case 1
                        .Zone_Temp_Kuehlung = 0
                    Case 2
                        .Zone_Temp_Kuehlung = 0
                    Case 3
                        .Zone_Temp_Kuehlung = 0
                End Select

            End If
        End With
    End Sub

    ''' <summary>
    ''' This returns the horizon shading factor for a tilt of 0..90°, an angle class and an
    ''' orientation code. WinterSommer 0 reads the min column and 1 the max column; any other value,
    ''' or any exception, returns 0.
    ''' </summary>
    Public Function Horizontwinkel(Neigung As Single, Winkel As Single, Himmelsrichtung As Single, WinterSommer As Single) As Single
        ' Any exception in the block is caught and discarded, and the function then returns 0.
        ' Because the caller multiplies the three factors, a 0 from any one of them sets FS to 0.
        Try
            ' Every row starts at 0, so a combination that the tables below do not set
            ' interpolates toward 0 instead of raising an error.
            Dim Neig_90_min As Single = 0
            Dim Neig_90_max As Single = 0
            Dim Neig_60_min As Single = 0
            Dim Neig_60_max As Single = 0
            Dim Neig_45_min As Single = 0
            Dim Neig_45_max As Single = 0
            Dim Neig_30_min As Single = 0
            Dim Neig_30_max As Single = 0
            Dim Neig_0_min As Single = 0
            Dim Neig_0_max As Single = 0
            ' Each orientation has a table over tilts 0, 30, 45, 60 and 90. Class 0 means no
            ' obstruction and gives 1 everywhere. The horizontal code sets only the 0° row, which
            ' is enough because horizontal parts arrive with tilt 0.
            Select Case Himmelsrichtung
                ' The horizontal code ignores Winkel, so even class 4 or an unlisted class gives 1
                ' at 0°. Called directly with code -8 and a tilt of 15°, the interpolation runs
                ' toward the unset 30° row and returns 1 − 1 / 30 × 15 = 0.5.
                Case -8 'Horizontal
                    Neig_0_min = 1
                    Neig_0_max = 1
                Case -7 'N
                    ' Winkel is a Single compared with whole numbers, so a fractional class such
                    ' as 1.5 matches no Case and leaves all rows at 0.
                    Select Case Winkel
                        ' Class 0 is unshaded for every tilt. Classes 1..4 get increasingly strong
                        ' obstruction, and an unlisted class leaves every row at 0.
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.9
                            Neig_90_max = 0.88
                            Neig_60_min = 0.9
                            Neig_60_max = 0.89
                            Neig_45_min = 0.91
                            Neig_45_max = 0.91
                            Neig_30_min = 0.93
                            Neig_30_max = 0.95
                            ' The 0° row of each class is the same for every orientation, here
                            ' 0.96 and 0.98. At low tilts the result therefore hardly depends on
                            ' direction.
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.8
                            Neig_90_max = 0.8
                            Neig_60_min = 0.8
                            Neig_60_max = 0.78
                            Neig_45_min = 0.81
                            Neig_45_max = 0.81
                            Neig_30_min = 0.85
                            Neig_30_max = 0.87
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.73
                            Neig_90_max = 0.75
                            Neig_60_min = 0.7
                            Neig_60_max = 0.68
                            Neig_45_min = 0.72
                            Neig_45_max = 0.71
                            Neig_30_min = 0.76
                            Neig_30_max = 0.77
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                        Case 4
                            Neig_90_min = 0.67
                            Neig_90_max = 0.71
                            Neig_60_min = 0.61
                            Neig_60_max = 0.6
                            Neig_45_min = 0.62
                            Neig_45_max = 0.61
                            Neig_30_min = 0.57
                            Neig_30_max = 0.59
                            Neig_0_min = 0.35
                            Neig_0_max = 0.57
                    End Select
                ' North-east and north-west share one table, as do east and west and the two south
                ' diagonals. Only north and south have tables of their own.
                Case -1, -3 'NO, NW
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.88
                            Neig_90_max = 0.88
                            Neig_60_min = 0.89
                            Neig_60_max = 0.9
                            Neig_45_min = 0.9
                            Neig_45_max = 0.92
                            Neig_30_min = 0.93
                            Neig_30_max = 0.94
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.78
                            Neig_90_max = 0.74
                            Neig_60_min = 0.77
                            Neig_60_max = 0.77
                            Neig_45_min = 0.79
                            Neig_45_max = 0.81
                            Neig_30_min = 0.82
                            Neig_30_max = 0.86
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.7
                            Neig_90_max = 0.63
                            Neig_60_min = 0.67
                            Neig_60_max = 0.64
                            Neig_45_min = 0.68
                            Neig_45_max = 0.68
                            Neig_30_min = 0.72
                            Neig_30_max = 0.75
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                        Case 4
                            Neig_90_min = 0.65
                            Neig_90_max = 0.55
                            Neig_60_min = 0.59
                            Neig_60_max = 0.52
                            Neig_45_min = 0.59
                            Neig_45_max = 0.56
                            Neig_30_min = 0.53
                            Neig_30_max = 0.58
                            Neig_0_min = 0.35
                            Neig_0_max = 0.57
                    End Select
                Case -4, -6 'O, W
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.83
                            Neig_90_max = 0.91
                            Neig_60_min = 0.86
                            Neig_60_max = 0.92
                            Neig_45_min = 0.88
                            Neig_45_max = 0.93
                            Neig_30_min = 0.91
                            Neig_30_max = 0.95
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.59
                            Neig_90_max = 0.79
                            Neig_60_min = 0.63
                            Neig_60_max = 0.81
                            Neig_45_min = 0.67
                            Neig_45_max = 0.84
                            Neig_30_min = 0.72
                            Neig_30_max = 0.87
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.49
                            Neig_90_max = 0.65
                            Neig_60_min = 0.49
                            Neig_60_max = 0.69
                            Neig_45_min = 0.52
                            Neig_45_max = 0.72
                            Neig_30_min = 0.57
                            Neig_30_max = 0.77
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                        Case 4
                            Neig_90_min = 0.44
                            Neig_90_max = 0.53
                            Neig_60_min = 0.41
                            Neig_60_max = 0.56
                            Neig_45_min = 0.43
                            Neig_45_max = 0.59
                            Neig_30_min = 0.41
                            Neig_30_max = 0.6
                            Neig_0_min = 0.35
                            Neig_0_max = 0.57
                    End Select
                ' For the south diagonals, the summer column stays well above winter at steep
                ' tilts. For example, class 3 at 90° gives 0.41 in winter and 0.76 in summer.
                Case 0, -2 'SO, SW
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.88
                            Neig_90_max = 0.94
                            Neig_60_min = 0.9
                            Neig_60_max = 0.95
                            Neig_45_min = 0.91
                            Neig_45_max = 0.96
                            Neig_30_min = 0.92
                            Neig_30_max = 0.96
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.58
                            Neig_90_max = 0.86
                            Neig_60_min = 0.61
                            Neig_60_max = 0.88
                            Neig_45_min = 0.63
                            Neig_45_max = 0.89
                            Neig_30_min = 0.67
                            Neig_30_max = 0.9
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.41
                            Neig_90_max = 0.76
                            Neig_60_min = 0.42
                            Neig_60_max = 0.78
                            Neig_45_min = 0.44
                            Neig_45_max = 0.79
                            Neig_30_min = 0.49
                            Neig_30_max = 0.81
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                        Case 4
                            Neig_90_min = 0.32
                            Neig_90_max = 0.64
                            Neig_60_min = 0.31
                            Neig_60_max = 0.65
                            Neig_45_min = 0.33
                            Neig_45_max = 0.66
                            Neig_30_min = 0.33
                            Neig_30_max = 0.64
                            Neig_0_min = 0.35
                            Neig_0_max = 0.57
                    End Select
                ' South class 4 at 90° gives 0.28 in winter and 0.78 in summer, a gap of 0.5
                ' between the two seasons.
                Case -5 'S
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.9
                            Neig_90_max = 0.96
                            Neig_60_min = 0.91
                            Neig_60_max = 0.97
                            Neig_45_min = 0.91
                            Neig_45_max = 0.97
                            Neig_30_min = 0.93
                            Neig_30_max = 0.97
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.58
                            Neig_90_max = 0.93
                            Neig_60_min = 0.6
                            Neig_60_max = 0.93
                            Neig_45_min = 0.62
                            Neig_45_max = 0.93
                            Neig_30_min = 0.66
                            Neig_30_max = 0.93
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.38
                            Neig_90_max = 0.88
                            Neig_60_min = 0.39
                            Neig_60_max = 0.86
                            Neig_45_min = 0.41
                            Neig_45_max = 0.85
                            Neig_30_min = 0.46
                            Neig_30_max = 0.85
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                        Case 4
                            Neig_90_min = 0.28
                            Neig_90_max = 0.78
                            Neig_60_min = 0.28
                            Neig_60_max = 0.72
                            Neig_45_min = 0.3
                            Neig_45_max = 0.7
                            Neig_30_min = 0.31
                            Neig_30_max = 0.66
                            Neig_0_min = 0.35
                            Neig_0_max = 0.57
                    End Select
            End Select

            ' Wert_min and Wert_max take a band's lower-tilt row, and the two Neig_vorher values
            ' take its upper-tilt row. If no band matches, the result stays 0.
            Dim Wert_min As Single = 0
            Dim Wert_max As Single = 0
            Dim Wert_min_Neig_vorher As Single = 0
            Dim Wert_max_Neig_vorher As Single = 0
            Dim Differenz As Single = 0
            Dim Werte_zwischen_min As Single = 0
            Dim Werte_zwischen_max As Single = 0

            ' The result is a linear interpolation between the two neighbouring tilt rows. For
            ' example, south class 2 at 40° gives 0.66 − (0.66 − 0.62) / 15 × 10 ≈ 0.633. The
            ' bands are closed at the top, so exactly 30° uses the first band and yields the 30°
            ' value. A tilt below 0 or above 90 matches no band and gives 0.
            If Neigung >= 0 And Neigung <= 30 Then
                Wert_min = Neig_0_min
                Wert_max = Neig_0_max
                Wert_min_Neig_vorher = Neig_30_min
                Wert_max_Neig_vorher = Neig_30_max
                Differenz = 30
                ' At 0° the result is the 0° row and at 30° the 30° row, with a linear change in
                ' between. For example, north class 3 in winter at 15° gives 0.54 − (0.54 − 0.76)
                ' / 30 × 15 = 0.65.
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 0)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 0)

                ' Inside a band the result lies between two non-negative row values, so with these
                ' tables the sign flip changes nothing.
                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            ' This band opens just above 30, so each tilt falls into exactly one band and no later
            ' If overwrites an earlier result.
            If Neigung > 30 And Neigung <= 45 Then
                Wert_min = Neig_30_min
                Wert_max = Neig_30_max
                Wert_min_Neig_vorher = Neig_45_min
                Wert_max_Neig_vorher = Neig_45_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 30)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 30)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Wert_min = Neig_45_min
                Wert_max = Neig_45_max
                Wert_min_Neig_vorher = Neig_60_min
                Wert_max_Neig_vorher = Neig_60_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 45)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 45)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            ' The steep band spans 30°. For example, east or west class 2 in winter at 70° gives
            ' 0.63 − 0.04 / 30 × 10 ≈ 0.617, which rounds to 0.62.
            If Neigung > 60 And Neigung <= 90 Then
                Wert_min = Neig_60_min
                Wert_max = Neig_60_max
                Wert_min_Neig_vorher = Neig_90_min
                Wert_max_Neig_vorher = Neig_90_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 60)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 60)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            ' The result goes through FormatNumber with −1 digits and back to Single, so it is
            ' rounded to the regional default number of decimals; on usual settings 0.633 becomes
            ' 0.63.
            Select Case WinterSommer
                ' FormatNumber returns text, which is converted back to Single on assignment using
                ' the current culture. The decimal separator used to format is therefore the same
                ' one used to parse.
                Case 0
                    Horizontwinkel = FormatNumber(Werte_zwischen_min, -1)
                Case 1
                    Horizontwinkel = FormatNumber(Werte_zwischen_max, -1)
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This is the overhang factor, with the same layout, interpolation and rounding as
    ''' Horizontwinkel, but angle classes only go up to 3. Class 4 therefore returns 0.
    ''' </summary>
    Public Function Ueberhangwinkel(Neigung As Single, Winkel As Single, Himmelsrichtung As Single, WinterSommer As Single) As Single
        Try
            Dim Neig_90_min As Single = 0
            Dim Neig_90_max As Single = 0
            Dim Neig_60_min As Single = 0
            Dim Neig_60_max As Single = 0
            Dim Neig_45_min As Single = 0
            Dim Neig_45_max As Single = 0
            Dim Neig_30_min As Single = 0
            Dim Neig_30_max As Single = 0
            Dim Neig_0_min As Single = 0
            Dim Neig_0_max As Single = 0
            ' The overhang rows keep the winter column at or near 1 for steep north tilts. For
            ' example, north class 3 gives 1 at 45°, 60° and 90°, so there a north part loses only
            ' summer gains.
            Select Case Himmelsrichtung
                ' For code -8 the overhang class is ignored, as in the horizon function.
                Case -8 'Horizontal
                    Neig_0_min = 1
                    Neig_0_max = 1
                Case -7 'N
                    ' Class 0 means no overhang. The 0° row is the same for every orientation, so
                    ' tilts near 0 converge on one value regardless of direction.
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 1
                            Neig_90_max = 0.99
                            Neig_60_min = 1
                            Neig_60_max = 0.96
                            Neig_45_min = 1
                            Neig_45_max = 0.87
                            Neig_30_min = 0.99
                            Neig_30_max = 0.83
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 1
                            Neig_90_max = 0.98
                            Neig_60_min = 1
                            Neig_60_max = 0.95
                            Neig_45_min = 1
                            Neig_45_max = 0.84
                            Neig_30_min = 0.99
                            Neig_30_max = 0.73
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 1
                            Neig_90_max = 0.96
                            Neig_60_min = 1
                            Neig_60_max = 0.93
                            Neig_45_min = 1
                            Neig_45_max = 0.82
                            Neig_30_min = 0.99
                            Neig_30_max = 0.67
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                Case -1, -3 'NO, NW
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 1
                            Neig_90_max = 0.95
                            Neig_60_min = 0.99
                            Neig_60_max = 0.95
                            Neig_45_min = 0.99
                            Neig_45_max = 0.93
                            Neig_30_min = 0.97
                            Neig_30_max = 0.91
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.99
                            Neig_90_max = 0.91
                            Neig_60_min = 0.99
                            Neig_60_max = 0.91
                            Neig_45_min = 0.98
                            Neig_45_max = 0.89
                            Neig_30_min = 0.96
                            Neig_30_max = 0.85
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.98
                            Neig_90_max = 0.85
                            Neig_60_min = 0.98
                            Neig_60_max = 0.87
                            Neig_45_min = 0.98
                            Neig_45_max = 0.84
                            Neig_30_min = 0.95
                            Neig_30_max = 0.8
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                Case -4, -6 'O, W
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.97
                            Neig_90_max = 0.92
                            Neig_60_min = 0.98
                            Neig_60_max = 0.96
                            Neig_45_min = 0.99
                            Neig_45_max = 0.96
                            Neig_30_min = 0.96
                            Neig_30_max = 0.95
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.93
                            Neig_90_max = 0.85
                            Neig_60_min = 0.97
                            Neig_60_max = 0.92
                            Neig_45_min = 0.97
                            Neig_45_max = 0.92
                            Neig_30_min = 0.97
                            Neig_30_max = 0.92
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.87
                            Neig_90_max = 0.76
                            Neig_60_min = 0.95
                            Neig_60_max = 0.86
                            Neig_45_min = 0.95
                            Neig_45_max = 0.88
                            Neig_30_min = 0.95
                            Neig_30_max = 0.88
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                ' For the south diagonals, the winter value drops fastest toward 90°. For example,
                ' class 3 gives 0.99 at 45° but 0.8 at 90°.
                Case 0, -2 'SO, SW
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.96
                            Neig_90_max = 0.88
                            Neig_60_min = 0.99
                            Neig_60_max = 0.96
                            Neig_45_min = 1
                            Neig_45_max = 0.97
                            Neig_30_min = 1
                            Neig_30_max = 0.98
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.9
                            Neig_90_max = 0.77
                            Neig_60_min = 0.99
                            Neig_60_max = 0.91
                            Neig_45_min = 0.99
                            Neig_45_max = 0.94
                            Neig_30_min = 1
                            Neig_30_max = 0.96
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.8
                            Neig_90_max = 0.65
                            Neig_60_min = 0.97
                            Neig_60_max = 0.83
                            Neig_45_min = 0.99
                            Neig_45_max = 0.89
                            Neig_30_min = 0.99
                            Neig_30_max = 0.92
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                ' South class 3 in winter stays at 1 from 30° to 60°, so in winter an overhang
                ' only starts to count above 60°.
                Case -5 'S
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.97
                            Neig_90_max = 0.81
                            Neig_60_min = 1
                            Neig_60_max = 0.94
                            Neig_45_min = 1
                            Neig_45_max = 0.98
                            Neig_30_min = 1
                            Neig_30_max = 0.99
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.9
                            Neig_90_max = 0.68
                            Neig_60_min = 1
                            Neig_60_max = 0.87
                            Neig_45_min = 1
                            Neig_45_max = 0.95
                            Neig_30_min = 1
                            Neig_30_max = 0.99
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.79
                            Neig_90_max = 0.6
                            Neig_60_min = 1
                            Neig_60_max = 0.74
                            Neig_45_min = 1
                            Neig_45_max = 0.89
                            Neig_30_min = 1
                            Neig_30_max = 0.97
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
            End Select

            Dim Wert_min As Single = 0
            Dim Wert_max As Single = 0
            Dim Wert_min_Neig_vorher As Single = 0
            Dim Wert_max_Neig_vorher As Single = 0
            Dim Differenz As Single = 0
            Dim Werte_zwischen_min As Single = 0
            Dim Werte_zwischen_max As Single = 0

            If Neigung >= 0 And Neigung <= 30 Then
                Wert_min = Neig_0_min
                Wert_max = Neig_0_max
                Wert_min_Neig_vorher = Neig_30_min
                Wert_max_Neig_vorher = Neig_30_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 0)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 0)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            ' Example, south class 2 at 40°: winter reads 1 at both 30° and 45° and gives 1.
            ' Summer gives 0.99 − 0.04 / 15 × 10 ≈ 0.963, which rounds to 0.96.
            If Neigung > 30 And Neigung <= 45 Then
                Wert_min = Neig_30_min
                Wert_max = Neig_30_max
                Wert_min_Neig_vorher = Neig_45_min
                Wert_max_Neig_vorher = Neig_45_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 30)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 30)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Wert_min = Neig_45_min
                Wert_max = Neig_45_max
                Wert_min_Neig_vorher = Neig_60_min
                Wert_max_Neig_vorher = Neig_60_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 45)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 45)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            ' Example, south class 3 in winter at 70°: 1 − 0.21 / 30 × 10 = 0.93.
            If Neigung > 60 And Neigung <= 90 Then
                Wert_min = Neig_60_min
                Wert_max = Neig_60_max
                Wert_min_Neig_vorher = Neig_90_min
                Wert_max_Neig_vorher = Neig_90_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 60)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 60)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            ' A WinterSommer value other than 0 or 1 assigns nothing, so the function returns 0
            ' and the FS product in Berechnung becomes 0.
            Select Case WinterSommer
                Case 0
                    Ueberhangwinkel = FormatNumber(Werte_zwischen_min, -1)
                Case 1
                    Ueberhangwinkel = FormatNumber(Werte_zwischen_max, -1)
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This is the side-fin factor, built the same way as Ueberhangwinkel with classes 0..3. An
    ''' unlisted class, tilt or orientation returns 0.
    ''' </summary>
    Public Function Seitenwinkel(Neigung As Single, Winkel As Single, Himmelsrichtung As Single, WinterSommer As Single) As Single
        Try
            Dim Neig_90_min As Single = 0
            Dim Neig_90_max As Single = 0
            Dim Neig_60_min As Single = 0
            Dim Neig_60_max As Single = 0
            Dim Neig_45_min As Single = 0
            Dim Neig_45_max As Single = 0
            Dim Neig_30_min As Single = 0
            Dim Neig_30_max As Single = 0
            Dim Neig_0_min As Single = 0
            Dim Neig_0_max As Single = 0
            ' The side-fin tables mainly differ from the overhang tables in which column falls.
            ' For north the winter column stays near 1 while summer drops: class 3 at 45° gives
            ' 0.99 and 0.69.
            Select Case Himmelsrichtung
                Case -8 'Horizontal
                    Neig_0_min = 1
                    Neig_0_max = 1
                Case -7 'N
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 1
                            Neig_90_max = 0.94
                            Neig_60_min = 1
                            Neig_60_max = 0.89
                            Neig_45_min = 1
                            Neig_45_max = 0.82
                            Neig_30_min = 1
                            Neig_30_max = 0.84
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 1
                            Neig_90_max = 0.93
                            Neig_60_min = 1
                            Neig_60_max = 0.87
                            Neig_45_min = 0.99
                            Neig_45_max = 0.75
                            Neig_30_min = 1
                            Neig_30_max = 0.79
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 1
                            Neig_90_max = 0.93
                            Neig_60_min = 1
                            Neig_60_max = 0.87
                            Neig_45_min = 0.99
                            Neig_45_max = 0.69
                            Neig_30_min = 1
                            Neig_30_max = 0.78
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                Case -1, -3 'NO, NW
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.97
                            Neig_90_max = 0.9
                            Neig_60_min = 0.96
                            Neig_60_max = 0.87
                            Neig_45_min = 0.93
                            Neig_45_max = 0.87
                            Neig_30_min = 0.95
                            Neig_30_max = 0.86
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.96
                            Neig_90_max = 0.84
                            Neig_60_min = 0.95
                            Neig_60_max = 0.79
                            Neig_45_min = 0.92
                            Neig_45_max = 0.78
                            Neig_30_min = 0.94
                            Neig_30_max = 0.78
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.96
                            Neig_90_max = 0.76
                            Neig_60_min = 0.95
                            Neig_60_max = 0.69
                            Neig_45_min = 0.92
                            Neig_45_max = 0.65
                            Neig_30_min = 0.94
                            Neig_30_max = 0.66
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                ' East and west fins reduce winter more than summer. For example, class 1 at 90°
                ' gives 0.86 in winter and 0.94 in summer.
                Case -4, -6 'O, W
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.86
                            Neig_90_max = 0.94
                            Neig_60_min = 0.85
                            Neig_60_max = 0.93
                            Neig_45_min = 0.84
                            Neig_45_max = 0.91
                            Neig_30_min = 0.83
                            Neig_30_max = 0.89
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.79
                            Neig_90_max = 0.9
                            Neig_60_min = 0.78
                            Neig_60_max = 0.88
                            Neig_45_min = 0.75
                            Neig_45_max = 0.85
                            Neig_30_min = 0.77
                            Neig_30_max = 0.87
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.7
                            Neig_90_max = 0.84
                            Neig_60_min = 0.69
                            Neig_60_max = 0.8
                            Neig_45_min = 0.69
                            Neig_45_max = 0.75
                            Neig_30_min = 0.69
                            Neig_30_max = 0.78
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                ' For the south diagonals the two columns are close. Class 2 at 90° gives 0.84 in
                ' both seasons.
                Case 0, -2 'SO, SW
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.89
                            Neig_90_max = 0.9
                            Neig_60_min = 0.89
                            Neig_60_max = 0.9
                            Neig_45_min = 0.88
                            Neig_45_max = 0.89
                            Neig_30_min = 0.89
                            Neig_30_max = 0.9
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.84
                            Neig_90_max = 0.84
                            Neig_60_min = 0.83
                            Neig_60_max = 0.84
                            Neig_45_min = 0.82
                            Neig_45_max = 0.83
                            Neig_30_min = 0.83
                            Neig_30_max = 0.84
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.75
                            Neig_90_max = 0.76
                            Neig_60_min = 0.75
                            Neig_60_max = 0.76
                            Neig_45_min = 0.73
                            Neig_45_max = 0.74
                            Neig_30_min = 0.74
                            Neig_30_max = 0.75
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
                ' South class 1 gives 0.88 in summer at every tilt from 30° to 90°, so only low
                ' tilts move the summer value.
                Case -5 'S
                    Select Case Winkel
                        Case 0
                            Neig_90_min = 1
                            Neig_90_max = 1
                            Neig_60_min = 1
                            Neig_60_max = 1
                            Neig_45_min = 1
                            Neig_45_max = 1
                            Neig_30_min = 1
                            Neig_30_max = 1
                            Neig_0_min = 1
                            Neig_0_max = 1
                        Case 1
                            Neig_90_min = 0.89
                            Neig_90_max = 0.88
                            Neig_60_min = 0.9
                            Neig_60_max = 0.88
                            Neig_45_min = 0.9
                            Neig_45_max = 0.88
                            Neig_30_min = 0.9
                            Neig_30_max = 0.88
                            Neig_0_min = 0.96
                            Neig_0_max = 0.98
                        Case 2
                            Neig_90_min = 0.81
                            Neig_90_max = 0.82
                            Neig_60_min = 0.84
                            Neig_60_max = 0.81
                            Neig_45_min = 0.83
                            Neig_45_max = 0.81
                            Neig_30_min = 0.84
                            Neig_30_max = 0.81
                            Neig_0_min = 0.77
                            Neig_0_max = 0.9
                        Case 3
                            Neig_90_min = 0.7
                            Neig_90_max = 0.75
                            Neig_60_min = 0.73
                            Neig_60_max = 0.71
                            Neig_45_min = 0.74
                            Neig_45_max = 0.71
                            Neig_30_min = 0.74
                            Neig_30_max = 0.71
                            Neig_0_min = 0.54
                            Neig_0_max = 0.76
                    End Select
            End Select

            Dim Wert_min As Single = 0
            Dim Wert_max As Single = 0
            Dim Wert_min_Neig_vorher As Single = 0
            Dim Wert_max_Neig_vorher As Single = 0
            Dim Differenz As Single = 0
            Dim Werte_zwischen_min As Single = 0
            Dim Werte_zwischen_max As Single = 0

            If Neigung >= 0 And Neigung <= 30 Then
                Wert_min = Neig_0_min
                Wert_max = Neig_0_max
                Wert_min_Neig_vorher = Neig_30_min
                Wert_max_Neig_vorher = Neig_30_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 0)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 0)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            If Neigung > 30 And Neigung <= 45 Then
                Wert_min = Neig_30_min
                Wert_max = Neig_30_max
                Wert_min_Neig_vorher = Neig_45_min
                Wert_max_Neig_vorher = Neig_45_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 30)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 30)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            ' Example, east class 2 at 50°: winter gives 0.75 − (0.75 − 0.78) / 15 × 5 = 0.76, and
            ' summer gives 0.85 + 0.01 = 0.86. Rows that rise with tilt work the same way as
            ' falling rows, because the difference keeps its sign.
            If Neigung > 45 And Neigung <= 60 Then
                Wert_min = Neig_45_min
                Wert_max = Neig_45_max
                Wert_min_Neig_vorher = Neig_60_min
                Wert_max_Neig_vorher = Neig_60_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 45)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 45)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Wert_min = Neig_60_min
                Wert_max = Neig_60_max
                Wert_min_Neig_vorher = Neig_90_min
                Wert_max_Neig_vorher = Neig_90_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 60)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 60)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            Select Case WinterSommer
                Case 0
                    ' The result is rounded here as in the other two shading functions, so all
                    ' three factors reach the FS product already rounded.
                    Seitenwinkel = FormatNumber(Werte_zwischen_min, -1)
                Case 1
                    Seitenwinkel = FormatNumber(Werte_zwischen_max, -1)
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This gives the effective g of a manually operated device: FW × FV × min(a × g_tot + (1 − a)
    ''' × g, FS × g). The share a comes from the min column in winter and the max column in summer.
    ''' The result is not rounded.
    ''' </summary>
    Public Function Sonnenschutzvorrichtung_Manuell(Neigung As Single, Himmelsrichtung As Single, Faktor_FS As Single, Faktor_FW As Single, Faktor_FV As Single, G_Senk As Single, G_tot As Single, WinterSommer As Single) As Single
        Try
            ' All rows start at 0, so an orientation outside -8..0 or a tilt outside 0..90 leaves
            ' the share a at 0. The result then becomes FW × FV × min(g, FS × g), which equals FW
            ' × FV × FS × g when FS is at most 1.
            Dim Neig_90_min As Single = 0
            Dim Neig_90_max As Single = 0
            Dim Neig_60_min As Single = 0
            Dim Neig_60_max As Single = 0
            Dim Neig_45_min As Single = 0
            Dim Neig_45_max As Single = 0
            Dim Neig_30_min As Single = 0
            Dim Neig_30_max As Single = 0
            Dim Neig_0_min As Single = 0
            Dim Neig_0_max As Single = 0
            Dim Wert_min As Single = 0
            Dim Wert_max As Single = 0
            Dim Wert_min_Neig_vorher As Single = 0
            Dim Wert_max_Neig_vorher As Single = 0
            Dim Differenz As Single = 0
            Dim Werte_zwischen_min As Single = 0
            Dim Werte_zwischen_max As Single = 0

            ' The table holds the share a for each orientation and tilt, from 0 to 1. For a
            ' horizontal part only the 0° row is set, so a is 0.24 in winter and 0.74 in summer.
            Select Case Himmelsrichtung
                Case -8 'Horizontal
                    Neig_0_min = 0.24
                    Neig_0_max = 0.74
                ' The north winter shares are 0 from 30° up. In winter a steep north part
                ' therefore uses the bare g capped at FS × g, as if no device were fitted.
                Case -7 'N
                    Neig_90_min = 0
                    Neig_90_max = 0
                    Neig_60_min = 0
                    Neig_60_max = 0.03
                    Neig_45_min = 0
                    Neig_45_max = 0.3
                    Neig_30_min = 0
                    Neig_30_max = 0.55
                    Neig_0_min = 0.24
                    Neig_0_max = 0.74
                Case -1, -3 'NO, NW
                    Neig_90_min = 0
                    Neig_90_max = 0.13
                    Neig_60_min = 0.01
                    Neig_60_max = 0.33
                    Neig_45_min = 0.02
                    Neig_45_max = 0.46
                    Neig_30_min = 0.05
                    Neig_30_max = 0.6
                    Neig_0_min = 0.24
                    Neig_0_max = 0.74
                Case -4, -6 'O, W
                    Neig_90_min = 0.34
                    Neig_90_max = 0.39
                    Neig_60_min = 0.36
                    Neig_60_max = 0.54
                    Neig_45_min = 0.34
                    Neig_45_max = 0.61
                    Neig_30_min = 0.32
                    Neig_30_max = 0.67
                    Neig_0_min = 0.24
                    Neig_0_max = 0.74
                ' The south diagonals at 90° have a higher winter share (0.63) than summer share
                ' (0.56). At lower tilts the order reverses.
                Case 0, -2 'SO, SW
                    Neig_90_min = 0.63
                    Neig_90_max = 0.56
                    Neig_60_min = 0.63
                    Neig_60_max = 0.68
                    Neig_45_min = 0.59
                    Neig_45_max = 0.72
                    Neig_30_min = 0.53
                    Neig_30_max = 0.74
                    Neig_0_min = 0.24
                    Neig_0_max = 0.74
                Case -5 'S
                    Neig_90_min = 0.71
                    Neig_90_max = 0.67
                    Neig_60_min = 0.69
                    Neig_60_max = 0.76
                    Neig_45_min = 0.66
                    Neig_45_max = 0.78
                    Neig_30_min = 0.6
                    Neig_30_max = 0.78
                    Neig_0_min = 0.24
                    Neig_0_max = 0.74
            End Select

            ' The bands and interpolation match the shading functions. For example, on the east
            ' table at 20° the winter share is 0.24 − (0.24 − 0.32) / 30 × 20 ≈ 0.293.
            If Neigung >= 0 And Neigung <= 30 Then
                Wert_min = Neig_0_min
                Wert_max = Neig_0_max
                Wert_min_Neig_vorher = Neig_30_min
                Wert_max_Neig_vorher = Neig_30_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 0)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 0)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            If Neigung > 30 And Neigung <= 45 Then
                Wert_min = Neig_30_min
                Wert_max = Neig_30_max
                Wert_min_Neig_vorher = Neig_45_min
                Wert_max_Neig_vorher = Neig_45_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 30)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 30)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Wert_min = Neig_45_min
                Wert_max = Neig_45_max
                Wert_min_Neig_vorher = Neig_60_min
                Wert_max_Neig_vorher = Neig_60_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 45)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 45)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Wert_min = Neig_60_min
                Wert_max = Neig_60_max
                Wert_min_Neig_vorher = Neig_90_min
                Wert_max_Neig_vorher = Neig_90_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 60)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 60)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            Select Case WinterSommer
                Case 0
                    ' The cap FS × g means the device never yields more than the part would pass
                    ' with its fixed shading alone. For example, with south at 90° and a = 0.71:
                    ' 0.71 × 0.1 + 0.29 × 0.6 = 0.245, which is below 0.9 × 0.6 = 0.54, so 0.245 ×
                    ' 0.9 × 1 ≈ 0.221.
                    Sonnenschutzvorrichtung_Manuell = Faktor_FW * Faktor_FV * Math.Min(Werte_zwischen_min * G_tot + (1 - Werte_zwischen_min) * G_Senk, Faktor_FS * G_Senk)
                ' Summer example, south at 90° with a = 0.67: 0.067 + 0.198 = 0.265, which is
                ' below 0.54, so the result is 0.9 × 0.265 ≈ 0.239. North at 90° has a = 0, so the
                ' bare 0.6 is capped to 0.54, and the result of 0.486 equals plain g × FS × FW ×
                ' FV.
                Case 1
                    Sonnenschutzvorrichtung_Manuell = Faktor_FW * Faktor_FV * Math.Min(Werte_zwischen_max * G_tot + (1 - Werte_zwischen_max) * G_Senk, Faktor_FS * G_Senk)
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This is the radiation-controlled device. The formula is the same as for the manual device,
    ''' but the shares a are higher, so more of g_tot counts in.
    ''' </summary>
    Public Function Sonnenschutzvorrichtung_Strahlungsabhaengig(Neigung As Single, Himmelsrichtung As Single, Faktor_FS As Single, Faktor_FW As Single, Faktor_FV As Single, G_Senk As Single, G_tot As Single, WinterSommer As Single) As Single
        Try
            Dim Neig_90_min As Single = 0
            Dim Neig_90_max As Single = 0
            Dim Neig_60_min As Single = 0
            Dim Neig_60_max As Single = 0
            Dim Neig_45_min As Single = 0
            Dim Neig_45_max As Single = 0
            Dim Neig_30_min As Single = 0
            Dim Neig_30_max As Single = 0
            Dim Neig_0_min As Single = 0
            Dim Neig_0_max As Single = 0
            Dim Wert_min As Single = 0
            Dim Wert_max As Single = 0
            Dim Wert_min_Neig_vorher As Single = 0
            Dim Wert_max_Neig_vorher As Single = 0
            Dim Differenz As Single = 0
            Dim Werte_zwischen_min As Single = 0
            Dim Werte_zwischen_max As Single = 0

            ' Every share here is at least as large as the manual one for the same orientation,
            ' tilt and season. As long as g_tot is not above g, this device therefore never gives
            ' a higher g_eff than the manual one.
            Select Case Himmelsrichtung
                Case -8 'Horizontal
                    Neig_0_min = 0.42
                    Neig_0_max = 0.89
                Case -7 'N
                    Neig_90_min = 0
                    Neig_90_max = 0.1
                    Neig_60_min = 0
                    Neig_60_max = 0.43
                    Neig_45_min = 0.01
                    Neig_45_max = 0.64
                    Neig_30_min = 0.05
                    Neig_30_max = 0.8
                    Neig_0_min = 0.42
                    Neig_0_max = 0.89
                Case -1, -3 'NO, NW
                    Neig_90_min = 0.03
                    Neig_90_max = 0.49
                    Neig_60_min = 0.05
                    Neig_60_max = 0.69
                    Neig_45_min = 0.08
                    Neig_45_max = 0.77
                    Neig_30_min = 0.14
                    Neig_30_max = 0.83
                    Neig_0_min = 0.42
                    Neig_0_max = 0.89
                Case -4, -6 'O, W
                    Neig_90_min = 0.45
                    Neig_90_max = 0.7
                    Neig_60_min = 0.48
                    Neig_60_max = 0.81
                    Neig_45_min = 0.47
                    Neig_45_max = 0.84
                    Neig_30_min = 0.45
                    Neig_30_max = 0.87
                    Neig_0_min = 0.42
                    Neig_0_max = 0.89
                Case 0, -2 'SO, SW
                    Neig_90_min = 0.71
                    Neig_90_max = 0.77
                    Neig_60_min = 0.7
                    Neig_60_max = 0.86
                    Neig_45_min = 0.67
                    Neig_45_max = 0.88
                    Neig_30_min = 0.62
                    Neig_30_max = 0.89
                    Neig_0_min = 0.42
                    Neig_0_max = 0.89
                Case -5 'S
                    Neig_90_min = 0.77
                    Neig_90_max = 0.79
                    Neig_60_min = 0.75
                    Neig_60_max = 0.88
                    Neig_45_min = 0.72
                    Neig_45_max = 0.9
                    Neig_30_min = 0.67
                    Neig_30_max = 0.9
                    Neig_0_min = 0.42
                    Neig_0_max = 0.89
            End Select

            ' Example, east at 20° in winter: 0.42 − (0.42 − 0.45) / 30 × 20 = 0.44, against 0.293
            ' for the manual device.
            If Neigung >= 0 And Neigung <= 30 Then
                Wert_min = Neig_0_min
                Wert_max = Neig_0_max
                Wert_min_Neig_vorher = Neig_30_min
                Wert_max_Neig_vorher = Neig_30_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 0)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 0)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            If Neigung > 30 And Neigung <= 45 Then
                Wert_min = Neig_30_min
                Wert_max = Neig_30_max
                Wert_min_Neig_vorher = Neig_45_min
                Wert_max_Neig_vorher = Neig_45_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 30)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 30)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Wert_min = Neig_45_min
                Wert_max = Neig_45_max
                Wert_min_Neig_vorher = Neig_60_min
                Wert_max_Neig_vorher = Neig_60_max
                Differenz = 15
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 45)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 45)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then
                Wert_min = Neig_60_min
                Wert_max = Neig_60_max
                Wert_min_Neig_vorher = Neig_90_min
                Wert_max_Neig_vorher = Neig_90_max
                Differenz = 30
                Werte_zwischen_min = Wert_min - (Wert_min - Wert_min_Neig_vorher) / Differenz * (Neigung - 60)
                Werte_zwischen_max = Wert_max - (Wert_max - Wert_max_Neig_vorher) / Differenz * (Neigung - 60)

                If Werte_zwischen_min < 0 Then Werte_zwischen_min = Werte_zwischen_min * -1
                If Werte_zwischen_max < 0 Then Werte_zwischen_max = Werte_zwischen_max * -1
            End If

            Select Case WinterSommer
                Case 0
                    ' For a horizontal part the winter share is 0.42. With g_tot 0.1, g 0.6, FS
                    ' 0.9, FW 0.9 and FV 1, this gives 0.9 × min(0.042 + 0.348, 0.54) = 0.351.
                    Sonnenschutzvorrichtung_Strahlungsabhaengig = Faktor_FW * Faktor_FV * Math.Min(Werte_zwischen_min * G_tot + (1 - Werte_zwischen_min) * G_Senk, Faktor_FS * G_Senk)
                ' Summer example, horizontal: 0.89 × 0.1 + 0.11 × 0.6 = 0.155, so with FW 0.9 and
                ' FV 1 the result is 0.9 × 0.155 ≈ 0.14, against about 0.207 for the manual
                ' device.
                Case 1
                    Sonnenschutzvorrichtung_Strahlungsabhaengig = Faktor_FW * Faktor_FV * Math.Min(Werte_zwischen_max * G_tot + (1 - Werte_zwischen_max) * G_Senk, Faktor_FS * G_Senk)
            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' This interpolates the monthly radiation on the surface for the tilt and orientation, and
    ''' also sets the January heating and July/September cooling intensities. The tilt must lie in
    ''' 0..90; outside that, no band is chosen.
    ''' </summary>
    Public Function Strahlungsintensitaet(Neigung As Single, Himmelsrichtung As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Any exception is caught and discarded, and the function returns the record with the
        ' months it had filled up to that point.
        Try
            ' Solar_0 collects the monthly series for the five tilt rows. For the horizontal code,
            ' only its 0° and 30° slots are filled.
            Dim Solar_0 As DLL_Structure.Class_Structure.VarSolar
            ' The Solar_0_* values hold the horizontal heating and cooling intensities used up to
            ' 60°. The Solar_ab_60_* values hold those of the orientation for steeper tilts.
            Dim Solar_0_Januar As Single
            Dim Solar_0_Juli As Single
            Dim Solar_0_September As Single
            Dim Solar_ab_60_Januar As Single
            Dim Solar_ab_60_Juli As Single
            Dim Solar_ab_60_September As Single
            ' Wert_min and Wert_max receive the lower-tilt and upper-tilt rows of the chosen band
            ' as complete monthly series.
            Dim Wert_min As DLL_Structure.Class_Structure.VarErgebnisse
            Dim Wert_max As DLL_Structure.Class_Structure.VarErgebnisse
            Select Case Himmelsrichtung
                ' A horizontal part fills both the 0° and 30° slots with the horizontal series.
                ' Since its tilt is 0, the interpolation returns the horizontal series unchanged.
                ' The ab_60 values stay 0.
                Case -8 ' horizontal 
                    ' Both slots point at the same horizontal series, so any tilt from 0 to 30
                    ' returns that series unchanged.
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.Solar_0
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September
                Case -7 ' Nord
                    ' Every orientation shares the horizontal series at 0° and adds its own series
                    ' for 30, 45, 60 and 90.
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.N.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    ' These orientation-specific cooling and heating intensities only apply to
                    ' tilts above 60°.
                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.N.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.N.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.N.September
                ' North-east and north-west are read from separate climate series here, unlike the
                ' shading tables, where they share one set of rows. East and west are separate
                ' here as well.
                Case -1 ' Nordost
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.NO.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.NO.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.NO.September
                Case -3 ' Nordwest
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.NW.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.NW.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.NW.September
                Case -4 ' Ost
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.O.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.O.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.O.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.O.September
                Case -6 ' West
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.W.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.W.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.W.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.W.September
                ' Code 0 is south-east, the only orientation whose code is not negative.
                Case 0 ' Südost
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.SO.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.SO.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.SO.September
                Case -2 ' Südwest
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.SW.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.SW.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.SW.September
                Case -5 ' Süd
                    Solar_0.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar_0.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar_0.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar_0.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar_0.Solar_90 = Konstante.Klimazone.S.Solar_90
                    Solar_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Solar_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Solar_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Solar_ab_60_Januar = Konstante.Strahlungsintensitaet.S.Januar
                    Solar_ab_60_Juli = Konstante.Strahlungsintensitaet.S.Juli
                    Solar_ab_60_September = Konstante.Strahlungsintensitaet.S.September
            End Select


            ' Unlike in the shading functions, Wert_min_Neig_vorher here holds the lower edge tilt
            ' of the band (0, 30, 45 or 60). The formula subtracts it from the tilt.
            Dim Wert_min_Neig_vorher As Single = 0
            Dim Differenz As Single = 0
            ' The bands match the shading tables: 0–30, 30–45, 45–60 and 60–90, each closed at the
            ' top.
            If Neigung >= 0 And Neigung <= 30 Then
                Differenz = 30
                Wert_min_Neig_vorher = 0
                Wert_min = Solar_0.Solar_0
                Wert_max = Solar_0.Solar_30
            End If
            ' Each band opens just above its lower edge, so exactly 30° is served by the 0–30 band
            ' and returns the 30° series.
            If Neigung > 30 And Neigung <= 45 Then
                Differenz = 15
                Wert_min_Neig_vorher = 30
                Wert_min = Solar_0.Solar_30
                Wert_max = Solar_0.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                Differenz = 15
                Wert_min_Neig_vorher = 45
                Wert_min = Solar_0.Solar_45
                Wert_max = Solar_0.Solar_60
            End If
            ' Between 60° and 90°, the 60° and 90° series are blended over 30°. For example, at
            ' 75° the result is their mean, since a − (a − b) / 30 × 15 = (a + b) / 2.
            If Neigung > 60 And Neigung <= 90 Then
                Differenz = 30
                Wert_min_Neig_vorher = 60
                Wert_min = Solar_0.Solar_60
                Wert_max = Solar_0.Solar_90
            End If
            ' The value is interpolated within the band. For example, at 40° with 60 at 30° and 54
            ' at 45°, the result is 60 − 6 / 15 × 10 = 56. The same rule applies to each month.
            Strahlungsintensitaet.Januar = Wert_min.Januar - (Wert_min.Januar - Wert_max.Januar) / Differenz * (Neigung - Wert_min_Neig_vorher)
            ' The sign flip mirrors the shading functions. With non-negative series and a tilt
            ' inside a band, the interpolated value is already non-negative.
            If Strahlungsintensitaet.Januar < 0 Then Strahlungsintensitaet.Januar = Strahlungsintensitaet.Januar * -1
            Strahlungsintensitaet.Februar = Wert_min.Februar - (Wert_min.Februar - Wert_max.Februar) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Februar < 0 Then Strahlungsintensitaet.Februar = Strahlungsintensitaet.Februar * -1
            Strahlungsintensitaet.Maerz = Wert_min.Maerz - (Wert_min.Maerz - Wert_max.Maerz) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Maerz < 0 Then Strahlungsintensitaet.Maerz = Strahlungsintensitaet.Maerz * -1
            Strahlungsintensitaet.April = Wert_min.April - (Wert_min.April - Wert_max.April) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.April < 0 Then Strahlungsintensitaet.April = Strahlungsintensitaet.April * -1
            Strahlungsintensitaet.Mai = Wert_min.Mai - (Wert_min.Mai - Wert_max.Mai) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Mai < 0 Then Strahlungsintensitaet.Mai = Strahlungsintensitaet.Mai * -1
            Strahlungsintensitaet.Juni = Wert_min.Juni - (Wert_min.Juni - Wert_max.Juni) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Juni < 0 Then Strahlungsintensitaet.Juni = Strahlungsintensitaet.Juni * -1
            ' The July and September values from this interpolation feed QS_day. The climate gains
            ' use the separate Kuehl_ fields set below.
            Strahlungsintensitaet.Juli = Wert_min.Juli - (Wert_min.Juli - Wert_max.Juli) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Juli < 0 Then Strahlungsintensitaet.Juli = Strahlungsintensitaet.Juli * -1
            Strahlungsintensitaet.August = Wert_min.August - (Wert_min.August - Wert_max.August) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.August < 0 Then Strahlungsintensitaet.August = Strahlungsintensitaet.August * -1
            Strahlungsintensitaet.September = Wert_min.September - (Wert_min.September - Wert_max.September) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.September < 0 Then Strahlungsintensitaet.September = Strahlungsintensitaet.September * -1
            Strahlungsintensitaet.Oktober = Wert_min.Oktober - (Wert_min.Oktober - Wert_max.Oktober) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Oktober < 0 Then Strahlungsintensitaet.Oktober = Strahlungsintensitaet.Oktober * -1
            Strahlungsintensitaet.November = Wert_min.November - (Wert_min.November - Wert_max.November) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.November < 0 Then Strahlungsintensitaet.November = Strahlungsintensitaet.November * -1
            Strahlungsintensitaet.Dezember = Wert_min.Dezember - (Wert_min.Dezember - Wert_max.Dezember) / Differenz * (Neigung - Wert_min_Neig_vorher)
            If Strahlungsintensitaet.Dezember < 0 Then Strahlungsintensitaet.Dezember = Strahlungsintensitaet.Dezember * -1
            ' At tilts up to and including 60°, the climate months use horizontal intensities; at
            ' steeper tilts they use the orientation's own values. A negative tilt matches neither
            ' case and leaves these three values unset.
            Select Case Neigung
                ' Case 0 To 60 includes both ends, so at exactly 60° the climate fields still use
                ' the horizontal values, even though the monthly interpolation already returns the
                ' orientation's 60° series.
                Case 0 To 60
                    Strahlungsintensitaet.Heiz_Januar = Solar_0_Januar
                    Strahlungsintensitaet.Kuehl_Juli = Solar_0_Juli
                    Strahlungsintensitaet.Kuehl_September = Solar_0_September
                ' In Berechnung a horizontal part never reaches this arm, because its tilt has
                ' been set to 0.
                Case Is > 60
                    Strahlungsintensitaet.Heiz_Januar = Solar_ab_60_Januar
                    Strahlungsintensitaet.Kuehl_Juli = Solar_ab_60_Juli
                    Strahlungsintensitaet.Kuehl_September = Solar_ab_60_September
            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' This gives the daily solar gain per month: g_eff × A × FF × I × 0.024, using winter g for
    ''' October–March and summer g for April–September.
    ''' </summary>
    Public Function Berechnung_QS_day(Flaeche As Single, G_eff_Winter As Single, G_eff_Sommer As Single, Faktor_FF As Single, Strahlungsintensitaet As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Each month multiplies the same four inputs by its own intensity. Across the year, only
        ' the choice between winter and summer g changes.
        Try
            ' 0.024 is 24 h / 1000, which turns a mean power per m² in W into kWh per day. For
            ' example, 0.486 × 5.04 × 0.7 × 50 × 0.024 ≈ 2.06.
            Berechnung_QS_day.Januar = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Januar * 0.024
            Berechnung_QS_day.Februar = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Februar * 0.024
            Berechnung_QS_day.Maerz = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Maerz * 0.024
            ' April is the first month with summer g_eff. With FS at 0.63 in winter and 0.93 in
            ' summer, the g_eff factor for April is about 1.48 times that of March for the same
            ' glazing.
            Berechnung_QS_day.April = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.April * 0.024
            Berechnung_QS_day.Mai = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Mai * 0.024
            Berechnung_QS_day.Juni = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juni * 0.024
            Berechnung_QS_day.Juli = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juli * 0.024
            Berechnung_QS_day.August = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.August * 0.024
            Berechnung_QS_day.September = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.September * 0.024
            ' October switches back to winter g_eff for the rest of the year.
            Berechnung_QS_day.Oktober = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Oktober * 0.024
            Berechnung_QS_day.November = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.November * 0.024
            ' No Jahr value is set on the daily record. An annual sum is built only for the
            ' monthly totals.
            Berechnung_QS_day.Dezember = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Dezember * 0.024
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Daily values are scaled by the month lengths from Konstante, and Jahr is the sum of the
    ''' twelve monthly values. For example, 2.06 × 31 ≈ 63.9 for January.
    ''' </summary>
    Public Function Berechnung_day_mth(day As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Every month reads its length from Konstante, so Konstante must be assigned before the
        ' first call.
        Try
            Berechnung_day_mth.Januar = day.Januar * Konstante.Anzahl_Tage.Januar
            Berechnung_day_mth.Februar = day.Februar * Konstante.Anzahl_Tage.Februar
            Berechnung_day_mth.Maerz = day.Maerz * Konstante.Anzahl_Tage.Maerz
            Berechnung_day_mth.April = day.April * Konstante.Anzahl_Tage.April
            Berechnung_day_mth.Mai = day.Mai * Konstante.Anzahl_Tage.Mai
            Berechnung_day_mth.Juni = day.Juni * Konstante.Anzahl_Tage.Juni
            Berechnung_day_mth.Juli = day.Juli * Konstante.Anzahl_Tage.Juli
            Berechnung_day_mth.August = day.August * Konstante.Anzahl_Tage.August
            Berechnung_day_mth.September = day.September * Konstante.Anzahl_Tage.September
            Berechnung_day_mth.Oktober = day.Oktober * Konstante.Anzahl_Tage.Oktober
            Berechnung_day_mth.November = day.November * Konstante.Anzahl_Tage.November
            Berechnung_day_mth.Dezember = day.Dezember * Konstante.Anzahl_Tage.Dezember
            ' Jahr adds the twelve months after scaling, so a month whose length is 0 also drops
            ' out of the annual sum.
            Berechnung_day_mth.Jahr = Berechnung_day_mth.Januar + Berechnung_day_mth.Februar + Berechnung_day_mth.Maerz + Berechnung_day_mth.April + Berechnung_day_mth.Mai + _
                                Berechnung_day_mth.Juni + Berechnung_day_mth.Juli + Berechnung_day_mth.August + Berechnung_day_mth.September + Berechnung_day_mth.Oktober + _
                                Berechnung_day_mth.November + Berechnung_day_mth.Dezember
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This gives the tilt factor on U for glass types 0..2: largest at 0°, 1 at 90° and beyond,
    ''' with linear interpolation in 15° steps. An unlisted glass type returns 0, which under rule
    ''' set 14 zeroes UA. An exception also returns 0.
    ''' </summary>
    Public Function Berechnung_f_neig(Neigung As Single, Glastyp As Integer) As Single
        Try
            ' The result is not rounded, unlike the shading factors, so values such as 1.1633
            ' reach UA at full precision.
            Dim Ergebnis As Single = 0
            Dim Wert_0 As Single = 0 'Neigung für Neigung <= 0
            Dim Wert_15 As Single = 0 'Neigung 0-15
            Dim Wert_30 As Single = 0 'Neigung 15-30
            Dim Wert_45 As Single = 0 'Neigung 30-45
            Dim Wert_60 As Single = 0 'Neigung 45-60
            Dim Wert_75 As Single = 0 'Neigung 60-75
            Dim Wert_90_ueber As Single = 0 'Neigung > 90
            Dim Wert_min As Single = 0 'min Wert für Differenz
            Dim Wert_max As Single = 0 'max Wert für Differenz
            Dim Differenz As Single = 0 'Distanz des Wertebereichs
            ' Glastyp is an Integer, so only the exact values 0, 1 and 2 select a table.
            Select Case Glastyp
                ' Type 0 has the largest factor and type 2 the smallest at every tilt below 90°,
                ' and at 90° all three reach 1.
                Case 0
                    Wert_0 = 1.3
                    Wert_15 = 1.28
                    Wert_30 = 1.25
                    Wert_45 = 1.23
                    Wert_60 = 1.21
                    Wert_75 = 1.14
                    Wert_90_ueber = 1
                Case 1
                    Wert_0 = 1.25
                    Wert_15 = 1.22
                    Wert_30 = 1.19
                    Wert_45 = 1.15
                    Wert_60 = 1.13
                    Wert_75 = 1.08
                    Wert_90_ueber = 1
                Case 2
                    Wert_0 = 1.2
                    Wert_15 = 1.16
                    Wert_30 = 1.13
                    Wert_45 = 1.07
                    Wert_60 = 1.05
                    Wert_75 = 1.02
                    Wert_90_ueber = 1
            End Select
            ' A tilt below 0 takes the 0° value. The bands overlap at their edges, but both
            ' neighbours give the same table value there, so the later If changes nothing. For
            ' example, type 1 at 15° gives 1.22 from either band.
            If Neigung < 0 Then Ergebnis = Wert_0
            ' Example, type 2 at 10°: 1.2 − (1.2 − 1.16) / 15 × 10 ≈ 1.173.
            If Neigung >= 0 And Neigung <= 15 Then
                Wert_min = Wert_0
                Wert_max = Wert_15
                Differenz = 15
                Ergebnis = Wert_min - (Wert_min - Wert_max) / Differenz * (Neigung - 0)
                If Ergebnis < 0 Then Ergebnis = Ergebnis * -1
            End If
            If Neigung >= 15 And Neigung <= 30 Then
                Wert_min = Wert_15
                Wert_max = Wert_30
                Differenz = 15
                Ergebnis = Wert_min - (Wert_min - Wert_max) / Differenz * (Neigung - 15)
                If Ergebnis < 0 Then Ergebnis = Ergebnis * -1
            End If
            ' Example, type 0 at 40°: 1.25 − 0.02 / 15 × 10 ≈ 1.237.
            If Neigung >= 30 And Neigung <= 45 Then
                Wert_min = Wert_30
                Wert_max = Wert_45
                Differenz = 15
                Ergebnis = Wert_min - (Wert_min - Wert_max) / Differenz * (Neigung - 30)
                If Ergebnis < 0 Then Ergebnis = Ergebnis * -1
            End If
            If Neigung >= 45 And Neigung <= 60 Then
                Wert_min = Wert_45
                Wert_max = Wert_60
                Differenz = 15
                Ergebnis = Wert_min - (Wert_min - Wert_max) / Differenz * (Neigung - 45)
                If Ergebnis < 0 Then Ergebnis = Ergebnis * -1
            End If
            ' Example, type 1 at 70°: 1.13 − 0.05 / 15 × 10 ≈ 1.097.
            If Neigung >= 60 And Neigung <= 75 Then
                Wert_min = Wert_60
                Wert_max = Wert_75
                Differenz = 15
                Ergebnis = Wert_min - (Wert_min - Wert_max) / Differenz * (Neigung - 60)
                If Ergebnis < 0 Then Ergebnis = Ergebnis * -1
            End If
            ' At exactly 90° this band yields Wert_90_ueber, which is 1 for every listed type, so
            ' under rule set 14 UA is unchanged for vertical parts.
            If Neigung >= 75 And Neigung <= 90 Then
                Wert_min = Wert_75
                Wert_max = Wert_90_ueber
                Differenz = 15
                Ergebnis = Wert_min - (Wert_min - Wert_max) / Differenz * (Neigung - 75)
                If Ergebnis < 0 Then Ergebnis = Ergebnis * -1
            End If
            ' Above 90° the factor stays 1, the same value as at exactly 90°.
            If Neigung > 90 Then Ergebnis = Wert_90_ueber
            ' The return value is assigned only here, so an exception anywhere above leaves the
            ' function at 0, and under rule set 14 that zeroes UA.
            Berechnung_f_neig = Ergebnis
        Catch ex As Exception

        End Try
    End Function

End Class
