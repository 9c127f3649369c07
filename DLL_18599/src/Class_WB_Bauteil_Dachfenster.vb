' Calculates heat loss and solar gain figures for one window component, both for the planned
' building and for a reference building, with cases for roof tilt and skylights. Berechnung is the
' entry point. It resets the results in DLL_Bauteil, settles area, U-, g- and light values,
' resolves orientation and tilt, and then calls the helper functions in a fixed order. The three
' shading tables give the factor FS, and the two sun-protection functions give effective g-values.
' Strahlungsintensitaet interpolates monthly irradiance by tilt, and Berechnung_QS_day and
' Berechnung_day_mth turn these into daily, monthly and yearly gains. Konstante and
' DLL_Energieeinsparverordnung must be set before the call, because the irradiance constants, day
' counts and regulation-specific factors come from them.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Public Class Class_WB_Bauteil_Dachfenster
    ''' <summary>
    ''' Supplies the irradiance tables per orientation and tilt (Klimazone), the fixed irradiance
    ''' values for heating and cooling months, the diffuse July and September values and the days
    ''' per month. Every calculation below reads it, so it has to be assigned before Berechnung
    ''' runs.
    ''' </summary>
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Regulation code. Codes 5, 6, 8, 10 and 12 give FV = 1 and UA = A·U. Code 14 gives FV = 0.95
    ''' and multiplies both UA values by the tilt factor f_neig. Any other code leaves FV as it was
    ''' (0 on a new instance) and leaves UA and UA_Referenz at their reset value of 0.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer
    ''' <summary>
    ''' Input and output record of the window. Berechnung reads the geometry, component values and
    ''' orientation from it and writes every result back into it, so callers read the results from
    ''' this field after the call.
    ''' </summary>
    Public DLL_Bauteil As VarBTFenster
    ''' <summary>
    ''' Per-square-metre surcharge added to A·U for the actual building; the reference building adds
    ''' a fixed 0.05 per square metre instead.
    ''' </summary>
    Public DLL_UWB As Single

    ''' <summary>
    ''' FV is chosen by the regulation code in Berechnung. FS, FW and FF are overwritten with 0.9,
    ''' 0.9 and 0.7 at the start of every Berechnung call, so values a caller assigns before the
    ''' call do not survive it.
    ''' </summary>
    Public DLL_Faktor_FV As Single
    Public DLL_Faktor_FS As Single
    Public DLL_Faktor_FW As Single
    Public DLL_Faktor_FF As Single

    Sub New()

    End Sub

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Orientation and tilt have to be resolved before f_neig, the shading factors and the
    ''' irradiance, because all of them read the final Neigung and Himmelsrichtung_Berechnung.
    ''' Shading must come before the effective g-values, and those before the solar gains. The
    ''' reference building repeats the loss and gain steps with reference U- and g-values but the
    ''' same area, FX, FS and irradiance.
    ''' </summary>
    Public Sub Berechnung()
        ' Clears the results first, so an inactive window or one without a Bezeichnung ends with
        ' zero losses, empty labels and neutral f_neig values of 1 rather than results from an
        ' earlier run.
        With DLL_Bauteil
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

        ' FS and FF are copied into the window only in the standard-shading branch below. FW is
        ' applied in every effective g-value computed here.
        DLL_Faktor_FS = 0.9
        DLL_Faktor_FW = 0.9
        DLL_Faktor_FF = 0.7

        ' Codes outside these cases leave DLL_Faktor_FV unchanged. Every effective g-value and
        ' cooling gain is multiplied by it, so a fresh instance with an unknown code ends with all
        ' solar gains at 0.
        Select Case DLL_Energieeinsparverordnung
            Case 5, 6 :
                DLL_Faktor_FV = 1
            Case 8, 10, 12
                DLL_Faktor_FV = 1
            Case 14
                DLL_Faktor_FV = 0.95
        End Select

        With DLL_Bauteil
            ' Only active windows with a non-empty Bezeichnung are calculated; otherwise every
            ' value stays as the reset above left it.
            If .Aktiv = True And .Bezeichnung <> "" Then
                Dim Faktor_f_neig As Single

                ' Only outdoor windows and skylights get a long usage text and an external
                ' position here. Stairwell and interior-wall windows keep an empty text and
                ' whatever Zone_Bauteillage they already hold.
                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft :
                        .Nutzungsart_Lang = My.MySettings.Default.Beschriftung_Fenster_Nutzung_1
                        .Zone_Bauteillage = Bauteillage.Extern
                    Case Fenster_NutzungsArt.Lichtkuppel :
                        .Nutzungsart_Lang = "Lichtkuppel"
                        .Zone_Bauteillage = Bauteillage.Extern
                End Select
                Select Case .Berechnungsart
                    ' Example of the computed area: 1.2 m wide, 1.4 m high and 2 windows give 3.36
                    ' m². With any other Berechnungsart, Flaeche keeps its earlier value.
                    Case UnbekanntWert.Berechnen : .Flaeche = .Fensterbreite * .Fensterhoehe * .Fensteranzahl
                    Case UnbekanntWert.Herstellerwerte : .Flaeche = .Herstellerwerte_Flaeche
                End Select

                ' In the computed case, Class_Fenster gets the dimensions, the frame width and the
                ' U-values of glazing, frame and spacer, and its UWERT becomes the overall
                ' U-value; g and TD65 come straight from the glazing. With manufacturer values,
                ' the Referenzfenster flag switches to the stored reference-window values. Any
                ' other Berechnungsart leaves the three values unchanged.
                Select Case .Berechnungsart
                    Case UnbekanntWert.Berechnen :
                        Dim T As New Class_Fenster
                        T.Clear()
                        T.Breite = .Fensterbreite
                        T.Hoehe = .Fensterhoehe
                        T.Rahmendicke = .Rahmendicke

                        T.U_Wert_Verglasung = .Verglasung.UWert
                        T.U_Wert_Rahmen = .Rahmen.UWert
                        T.U_Wert_Abstandshalter = .Abstandshalter.UWert
                        T.Berechnung_Fenster()

                        .UWert_Gesamt = T.UWERT
                        .GWert_Gesamt = .Verglasung.GWert
                        .TD65_Gesamt = .Verglasung.Teta_D65

                    Case UnbekanntWert.Herstellerwerte :
                        If .Referenzfenster = False Then
                            .UWert_Gesamt = .Herstellerwerte_UWert
                            .GWert_Gesamt = .Herstellerwerte_GWert
                            .TD65_Gesamt = .Herstellerwerte_TD65
                        Else
                            .UWert_Gesamt = .UWert_Referenzfenster
                            .GWert_Gesamt = .GWert_Referenzfenster
                            .TD65_Gesamt = .TD65_Referenzfenster
                        End If
                End Select

                ' For any other usage FX stays 0 from the reset, which zeroes all FX-weighted loss
                ' values below.
                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft,
                         Fenster_NutzungsArt.Treppenraum,
                         Fenster_NutzungsArt.Innenwand,
                         Fenster_NutzungsArt.Lichtkuppel : .FX = 1
                End Select

                ' A non-positive sum is already an orientation code from -8 to 0. A positive sum
                ' means the window follows the roof, so the roof orientation plus offset is used
                ' and the tilt is replaced by the roof tilt. Example: Himmelsrichtung 1, offset 0
                ' and roof code -5 give -5 with Neigung_Dach. A result outside -8 to 0 matches
                ' none of the code lists below, which leaves the labels empty and the table
                ' lookups at 0.
                Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                    Case Is <= 0 : .Himmelsrichtung_Berechnung = .Himmelsrichtung + .Himmelsrichtung_Offset
                    Case Is > 0 : .Himmelsrichtung_Berechnung = .Himmelsrichtung_Dach + .Himmelsrichtung_Offset : .Neigung = .Neigung_Dach
                End Select

                ' Glass type selects the f_neig table, and f_neig uses the tilt as it stands at
                ' this point. For the horizontal code -8 the tilt is set to 0 only in the next
                ' block, so f_neig and the later steps can work from different tilts.
                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft,
                         Fenster_NutzungsArt.Lichtkuppel : .f_neig = Berechnung_f_neig(.Neigung, .Verglasung.Glastyp)
                    Case Fenster_NutzungsArt.Innenwand,
                         Fenster_NutzungsArt.Treppenraum : .f_neig = 1
                End Select

                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft,
                         Fenster_NutzungsArt.Treppenraum,
                         Fenster_NutzungsArt.Innenwand,
                         Fenster_NutzungsArt.Lichtkuppel
                        ' Maps the orientation code to short and long labels: -8 horizontal, -7
                        ' north, -6 west, -5 south, -4 east, -3 northwest, -2 southwest, -1
                        ' northeast, 0 southeast. The horizontal case also forces Neigung to 0,
                        ' which every later tilt-based lookup uses.
                        Select Case .Himmelsrichtung_Berechnung
                            Case -8 : .Himmelsrichtung_Kurz = "HOR" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Horizontal : .Neigung = 0
                            Case -7 : .Himmelsrichtung_Kurz = "N" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Nord
                            Case -6 : .Himmelsrichtung_Kurz = "W" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_West
                            Case -5 : .Himmelsrichtung_Kurz = "S" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Sued
                            Case -4 : .Himmelsrichtung_Kurz = "O" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Ost
                            Case -3 : .Himmelsrichtung_Kurz = "NW" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Nord_West
                            Case -2 : .Himmelsrichtung_Kurz = "SW" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Sued_West
                            Case -1 : .Himmelsrichtung_Kurz = "NO" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Nord_Ost
                            Case 0 : .Himmelsrichtung_Kurz = "SO" : .Himmelsrichtung_Lang = My.MySettings.Default.HR_Sued_Ost
                        End Select
                End Select

                ' The XML orientation takes the short label, so an unresolved orientation gives an
                ' empty XML value. The skylight and curtain-wall flags are written as false for
                ' every usage here.
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"
                ' Only the text label is set here; the effect of the sun protection comes from
                ' GWert_tot and Sonnenschutz_Typ further down. An unlisted type keeps its old
                ' label.
                Select Case .Sonnenschutz_Art
                    Case Fenster_Sonnenschutz.Ohne : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_0
                    Case Fenster_Sonnenschutz.Aussenrollladen_Lamellen : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_1
                    Case Fenster_Sonnenschutz.Aussenjalousien_Fluegel : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_2
                    Case Fenster_Sonnenschutz.Innenjalousien : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_3
                    Case Fenster_Sonnenschutz.Rollladen_Lamellen : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_4
                    Case Fenster_Sonnenschutz.Sonnensegel : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_5
                    Case Fenster_Sonnenschutz.Aussenmarkise : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_6
                    Case Fenster_Sonnenschutz.Vordaecher_Balkone : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_7
                    Case Fenster_Sonnenschutz.stehende_laendliche : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_8
                    Case Fenster_Sonnenschutz.staedtisch_dichte : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_9
                    Case Fenster_Sonnenschutz.Reflexion_am_Einfallsort : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_10
                    Case Fenster_Sonnenschutz.Reflexion_vom_Vordach : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_11
                    Case Fenster_Sonnenschutz.Reflexion_von_davor_stehenden_Gebaeuden : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_12
                    Case Fenster_Sonnenschutz.Sonnenrollladen_Lamellen : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_13
                    Case Fenster_Sonnenschutz.Sonnensegel_Rollladen_Lamellen_un_fest_montiert : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_14
                    Case Fenster_Sonnenschutz.Sonnensegel_Rollladen_Lamellen_fest_montiert : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_15
                    Case Fenster_Sonnenschutz.Aussenjalousien_Fluegel_100_einbaubereit_geschlossen : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_16
                    Case Fenster_Sonnenschutz.Innenjalousien_100_einbaubereit_geschlossen : .Sonnenschutz_Lang = My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_17
                End Select

                Select Case .Sonnenschutz_Typ
                    Case Fenster_Sonnenschutz_Wirkprinzip.ohne
                    Case Fenster_Sonnenschutz_Wirkprinzip.manuell
                    Case Fenster_Sonnenschutz_Wirkprinzip.Strahlungsabhaengig
                End Select


                ' Detailed shading reads each of the three tables twice, for winter (0) and for
                ' summer (1), with the final tilt and orientation. With standard shading, FS is
                ' 0.9 for both seasons and FF is set to 0.7. In the detailed branch Faktor_FF
                ' keeps the value the window already holds.
                If .Verschattung_Standard = False Then
                    .Faktor_F_h_Wert_Winter = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_h_Wert_Sommer = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 1)
                    .Faktor_F_o_Wert_Winter = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_o_Wert_Sommer = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 1)
                    .Faktor_F_f_Wert_Winter = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_f_Wert_Sommer = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 1)

                    ' The product of the three factors counts. Example: horizon 0.63, overhang
                    ' 0.95 and side 0.84 give 0.50. An angle class, tilt or orientation that a
                    ' table does not cover yields 0, which makes FS and all solar gains 0.
                    .Faktor_FS_Winter = .Faktor_F_f_Wert_Winter * .Faktor_F_h_Wert_Winter * .Faktor_F_o_Wert_Winter
                    .Faktor_FS_Sommer = .Faktor_F_f_Wert_Sommer * .Faktor_F_h_Wert_Sommer * .Faktor_F_o_Wert_Sommer
                Else
                    .Faktor_FS_Winter = DLL_Faktor_FS
                    .Faktor_FS_Sommer = DLL_Faktor_FS
                    .Faktor_FF = DLL_Faktor_FF
                End If


                ' Without sun protection the effective g-value is g·FS·FW·FV, for example
                ' 0.6·0.9·0.9·0.95 = 0.46. With protection of type ohne, the glazing's g_tot for
                ' that protection type replaces g. The manual and radiation-controlled types pass
                ' FS, FW and FV to their functions, which apply them internally, so they are not
                ' multiplied again here. A type outside the three leaves the g_eff values
                ' unchanged.
                If .Sonnenschutz_Art = Fenster_Sonnenschutz.Ohne Then
                    .GWert_eff_Winter = .GWert_Gesamt * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                    .GWert_eff_Sommer = .GWert_Gesamt * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                Else
                    Select Case .Sonnenschutz_Typ
                        Case Fenster_Sonnenschutz_Wirkprinzip.ohne :
                            .GWert_eff_Winter = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                            .GWert_eff_Sommer = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                        Case Fenster_Sonnenschutz_Wirkprinzip.manuell :
                            .GWert_eff_Winter = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                        Case Fenster_Sonnenschutz_Wirkprinzip.Strahlungsabhaengig :
                            .GWert_eff_Winter = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                    End Select
                End If

                ' The zone label is the first zone plus A for external, both zones for internal,
                ' and U for unknown.
                Select Case .Zone_Bauteillage
                    Case Bauteillage.Extern : .Zone_Bauteillage_Lang = .Zone1 & " / " & "A"
                    Case Bauteillage.Intern : .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case Bauteillage.Unbekannt : .Zone_Bauteillage_Lang = .Zone1 & " / " & "U"
                End Select

                ' Example for code 14: 3.36 m² · 1.3 · f_neig 1.16 = 5.07. For codes 5 to 12 the
                ' same window gives 4.37.
                Select Case DLL_Energieeinsparverordnung
                    Case 5, 6, 8, 10, 12 :
                        .UA = .Flaeche * .UWert_Gesamt
                    Case 14 :
                        .UA = .Flaeche * .UWert_Gesamt * .f_neig
                End Select
                ' The surcharge part uses the plain area, without f_neig.
                .UA_UWB = .UA + (.Flaeche * DLL_UWB)
                .UWB = .Flaeche * DLL_UWB

                ' FXUA carries f_neig through UA, while the two UWB variants rebuild A·U without
                ' f_neig. FXUA_UWB also weights the surcharge with FX; FXUA_UWB_EnEV weights only
                ' the A·U part. With FX = 1, DLL_UWB 0.05, 3.36 m² and U 1.3, both give 4.368 +
                ' 0.168 = 4.536.
                .FXUA = .UA * .FX
                .FXUA_UWB = ((.Flaeche * .UWert_Gesamt) + (.Flaeche * DLL_UWB)) * .FX
                .FXUA_UWB_EnEV = (.Flaeche * .UWert_Gesamt * .FX) + (.Flaeche * DLL_UWB)

                ' Uses the tilt and orientation resolved above, including the horizontal reset to
                ' 0. The result also supplies the July and September cooling intensities used
                ' below.
                .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung_Berechnung)

                ' Needs the seasonal g_eff values from above; the monthly step then scales the
                ' daily values by the day counts and adds up the year.
                .QS_day = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter, .GWert_eff_Sommer, .Faktor_FF, .Strahlungsintensitaet)
                .QS_mth = Berechnung_day_mth(.QS_day)

                ' With sun protection, July and September are handled separately. If g_tot ×
                ' cooling intensity is below the window g-value × the diffuse constant, the gain
                ' is based on the diffuse constant instead of the cooling intensity. These cooling
                ' gains apply FF and FV only, not FS or FW.
                If .Sonnenschutz_Art > 0 Then
                    ' Example: g_tot 0.15 · cooling intensity 200 = 30, against g 0.6 · diffuse 60
                    ' = 36. Because 30 < 36, July uses 0.6 · A · FF · FV · 60.
                    If (.Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli) < (.GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.Juli) Then
                        .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        .QS_mth_Klima.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If
                    If (.Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September) < (.GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.September) Then
                        .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    ' Without sun protection the cooling gains use the plain window g-value with
                    ' the cooling intensity, again without FS or FW.
                    .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If

                ' Reference values depend only on the usage, and both listed usages use glass type
                ' 1. Stairwell and interior-wall windows keep the reset value 0 for U, g and TD65
                ' and an unchanged Glastyp_Referenz, so their reference losses and gains come out
                ' 0.
                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft : .UWert_Referenz = 1.4
                                                          .GWert_Referenz = 0.6
                                                          .TD65_Referenz = 0.78
                                                          .Glastyp_Referenz = 1
                    Case Fenster_NutzungsArt.Lichtkuppel : .UWert_Referenz = 2.7
                                                           .GWert_Referenz = 0.64
                                                           .TD65_Referenz = 0.59
                                                           .Glastyp_Referenz = 1
                End Select

                ' Per-area surcharge of the reference building, used where the actual building
                ' uses DLL_UWB; for example, 3.36 m² gives 0.168.
                Faktor_f_neig = 0.05

                ' The reference tilt factor uses the reference glass type but the window's own
                ' tilt, so both buildings share the same geometry.
                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft,
                         Fenster_NutzungsArt.Lichtkuppel : .f_neig_Referenz = Berechnung_f_neig(.Neigung, .Glastyp_Referenz)
                    Case Fenster_NutzungsArt.Treppenraum,
                         Fenster_NutzungsArt.Innenwand : .f_neig_Referenz = 1
                End Select

                ' Same rule as for UA: code 14 applies the reference tilt factor, codes 5 to 12 do
                ' not, and other codes leave UA_Referenz at 0.
                Select Case DLL_Energieeinsparverordnung
                    Case 5, 6, 8, 10, 12 :
                        .UA_Referenz = .Flaeche * .UWert_Referenz
                    Case 14 :
                        .UA_Referenz = .Flaeche * .UWert_Referenz * .f_neig_Referenz
                End Select
                .UA_UWB_Referenz = (.UA_Referenz + (.Flaeche * Faktor_f_neig))
                .UWB_Referenz = .Flaeche * Faktor_f_neig

                ' The reference FX variants follow the same pattern as the actual building. Only
                ' FXUA_Referenz includes f_neig_Referenz, FXUA_UWB_Referenz weights the surcharge
                ' with FX, and FXUA_UWB_Referenz_EnEV does not.
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = ((.Flaeche * .UWert_Referenz) + (.Flaeche * Faktor_f_neig)) * .FX
                .FXUA_UWB_Referenz_EnEV = (.Flaeche * .UWert_Referenz * .FX) + (.Flaeche * Faktor_f_neig)

                ' The reference building uses its own g-value but keeps the actual glazing's
                ' g_tot, the sun-protection type and the actual FS, so shading and protection
                ' count the same in both buildings.
                If .Sonnenschutz_Art = Fenster_Sonnenschutz.Ohne Then
                    .GWert_eff_Winter_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                    .GWert_eff_Sommer_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                Else
                    Select Case .Sonnenschutz_Typ
                        Case Fenster_Sonnenschutz_Wirkprinzip.ohne :
                            .GWert_eff_Winter_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                            .GWert_eff_Sommer_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                        Case Fenster_Sonnenschutz_Wirkprinzip.manuell :
                            .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                        Case Fenster_Sonnenschutz_Wirkprinzip.Strahlungsabhaengig :
                            .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                    End Select
                End If

                ' Reference gains use the same area, FF and irradiance as the actual window, so
                ' the two differ only through the effective g-values.
                .QS_day_Referenzgebaeude = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter_Referenzgebaeude, .GWert_eff_Sommer_Referenzgebaeude, .Faktor_FF, .Strahlungsintensitaet)
                .QS_mth_Referenzgebaeude = Berechnung_day_mth(.QS_day_Referenzgebaeude)

                ' Same July and September rule as for the actual window, with the reference
                ' g-value in both the diffuse comparison and the diffuse formula.
                If .Sonnenschutz_Art > 0 Then
                    If (.Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli) < (.GWert_Referenz * Konstante.Strahlungsintensitaet.Diffuse.Juli) Then
                        .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        .QS_mth_Klima_Referenzgebaeude.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If
                    If (.Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September) < (.GWert_Referenz * Konstante.Strahlungsintensitaet.Diffuse.September) Then
                        .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima_Referenzgebaeude.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If

                Dim U_Wert_soll As Single

                ' Each code fixes a limit U-value (11 and 12: 1.3; 13: 1.1; 14 and 18: 1.6; 15:
                ' 1.8; 16 and 17: 2.0), shows both values with two decimals and rates the window.
                ' The test uses the unrounded U-value, so 1.304 against 1.3 prints 1.30 and is
                ' still rated nicht erfüllt. Code 0 shows only the actual value; other codes leave
                ' all three texts unchanged.
                Select Case .Bauteilverfahren
                    Case 0 : .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 11, 12
                        U_Wert_soll = 1.3
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_soll, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        If .UWert_Gesamt <= U_Wert_soll Then .Bauteilverfahren_Bewertung = "erfüllt" Else .Bauteilverfahren_Bewertung = "nicht erfüllt"
                    Case 13
                        U_Wert_soll = 1.1
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_soll, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        If .UWert_Gesamt <= U_Wert_soll Then .Bauteilverfahren_Bewertung = "erfüllt" Else .Bauteilverfahren_Bewertung = "nicht erfüllt"
                    Case 14
                        U_Wert_soll = 1.6
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_soll, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        If .UWert_Gesamt <= U_Wert_soll Then .Bauteilverfahren_Bewertung = "erfüllt" Else .Bauteilverfahren_Bewertung = "nicht erfüllt"
                    Case 18
                        U_Wert_soll = 1.6
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_soll, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        If .UWert_Gesamt <= U_Wert_soll Then .Bauteilverfahren_Bewertung = "erfüllt" Else .Bauteilverfahren_Bewertung = "nicht erfüllt"
                    Case 15
                        U_Wert_soll = 1.8
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_soll, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        If .UWert_Gesamt <= U_Wert_soll Then .Bauteilverfahren_Bewertung = "erfüllt" Else .Bauteilverfahren_Bewertung = "nicht erfüllt"
                    Case 16, 17
                        U_Wert_soll = 2.0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Wert_soll, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                        If .UWert_Gesamt <= U_Wert_soll Then .Bauteilverfahren_Bewertung = "erfüllt" Else .Bauteilverfahren_Bewertung = "nicht erfüllt"
                End Select

                Select Case .Nutzungsart
                    Case Fenster_NutzungsArt.Aussenluft : .Zone_Temp_Kuehlung = 0
                    Case Fenster_NutzungsArt.Lichtkuppel : .Zone_Temp_Kuehlung = 0
                    Case Fenster_NutzungsArt.Treppenraum : .Zone_Temp_Kuehlung = 0
                    Case Fenster_NutzungsArt.Innenwand : .Zone_Temp_Kuehlung = 0
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the horizon shading factor for an orientation code, a horizon angle class (Winkel 0
    ''' to 4) and a season (0 winter, 1 summer). Each orientation row holds value pairs for five
    ''' tilts, winter first: w_x/x_x at 0°, u_x/v_x at 30°, y/z at 45°, w/x at 60° and u/v at 90°.
    ''' The code interpolates linearly inside the tilt band. FormatNumber with -1 digits rounds the
    ''' result to the regional default decimal count before the implicit conversion back to Single.
    ''' </summary>
    Public Function Horizontwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single
        ' This default of 0 is returned when WinterSommer is neither 0 nor 1, and also when a step
        ' throws, because the empty Catch swallows the exception.
        Horizontwinkel = Nothing
        Dim u As Single = 0
        Dim v As Single = 0
        Dim w As Single = 0
        Dim x As Single = 0
        Dim y As Single = 0
        Dim z As Single = 0
        Dim u_x As Single = 0
        Dim v_x As Single = 0
        Dim w_x As Single = 0
        Dim x_x As Single = 0

        Try
            ' Class 0 gives 1 at every tilt. For -8 only the 0° pair is filled, so the factor is 1
            ' at tilt 0 and falls toward 0 at 30°; Berechnung sets tilt 0 for this code. Codes or
            ' classes not listed, including fractional Winkel values, leave every entry at 0.
            Select Case Himmelsrichtung
                Case -8 : w_x = 1 : x_x = 1
                Case -7
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.9 : v = 0.88 : w = 0.9 : x = 0.89 : y = 0.91 : z = 0.91 : u_x = 0.93 : v_x = 0.95 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.8 : v = 0.8 : w = 0.8 : x = 0.78 : y = 0.81 : z = 0.81 : u_x = 0.85 : v_x = 0.87 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.73 : v = 0.75 : w = 0.7 : x = 0.68 : y = 0.72 : z = 0.71 : u_x = 0.76 : v_x = 0.77 : w_x = 0.54 : x_x = 0.76
                        Case 4 : u = 0.67 : v = 0.71 : w = 0.61 : x = 0.6 : y = 0.62 : z = 0.61 : u_x = 0.57 : v_x = 0.59 : w_x = 0.35 : x_x = 0.57
                    End Select
                Case -1, -3
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.88 : v = 0.88 : w = 0.89 : x = 0.9 : y = 0.9 : z = 0.92 : u_x = 0.93 : v_x = 0.94 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.78 : v = 0.74 : w = 0.77 : x = 0.77 : y = 0.79 : z = 0.81 : u_x = 0.82 : v_x = 0.86 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.7 : v = 0.63 : w = 0.67 : x = 0.64 : y = 0.68 : z = 0.68 : u_x = 0.72 : v_x = 0.75 : w_x = 0.54 : x_x = 0.76
                        Case 4 : u = 0.65 : v = 0.55 : w = 0.59 : x = 0.52 : y = 0.59 : z = 0.56 : u_x = 0.53 : v_x = 0.58 : w_x = 0.35 : x_x = 0.57
                    End Select
                Case -4, -6
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.83 : v = 0.91 : w = 0.86 : x = 0.92 : y = 0.88 : z = 0.93 : u_x = 0.91 : v_x = 0.95 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.59 : v = 0.79 : w = 0.63 : x = 0.81 : y = 0.67 : z = 0.84 : u_x = 0.72 : v_x = 0.87 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.49 : v = 0.65 : w = 0.49 : x = 0.69 : y = 0.52 : z = 0.72 : u_x = 0.57 : v_x = 0.77 : w_x = 0.54 : x_x = 0.76
                        Case 4 : u = 0.44 : v = 0.53 : w = 0.41 : x = 0.56 : y = 0.43 : z = 0.59 : u_x = 0.41 : v_x = 0.6 : w_x = 0.35 : x_x = 0.57
                    End Select
                Case 0, -2
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.88 : v = 0.94 : w = 0.9 : x = 0.95 : y = 0.91 : z = 0.96 : u_x = 0.92 : v_x = 0.96 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.58 : v = 0.86 : w = 0.61 : x = 0.88 : y = 0.63 : z = 0.89 : u_x = 0.67 : v_x = 0.9 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.41 : v = 0.76 : w = 0.42 : x = 0.78 : y = 0.44 : z = 0.79 : u_x = 0.49 : v_x = 0.81 : w_x = 0.54 : x_x = 0.76
                        Case 4 : u = 0.32 : v = 0.64 : w = 0.31 : x = 0.65 : y = 0.33 : z = 0.66 : u_x = 0.33 : v_x = 0.64 : w_x = 0.35 : x_x = 0.57
                    End Select
                Case -5
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.9 : v = 0.96 : w = 0.91 : x = 0.97 : y = 0.91 : z = 0.97 : u_x = 0.93 : v_x = 0.97 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.58 : v = 0.93 : w = 0.6 : x = 0.93 : y = 0.62 : z = 0.93 : u_x = 0.66 : v_x = 0.93 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.38 : v = 0.88 : w = 0.39 : x = 0.86 : y = 0.41 : z = 0.85 : u_x = 0.46 : v_x = 0.85 : w_x = 0.54 : x_x = 0.76
                        Case 4 : u = 0.28 : v = 0.78 : w = 0.28 : x = 0.72 : y = 0.3 : z = 0.7 : u_x = 0.31 : v_x = 0.66 : w_x = 0.35 : x_x = 0.57
                    End Select
            End Select

            Dim a As Single = 0
            Dim b As Single = 0
            Dim c As Single = 0
            Dim d As Single = 0
            Dim e As Single = 0
            Dim f As Single = 0
            Dim g As Single = 0

            ' Example: code -5, class 2 and tilt 40 fall in the 30–45 band, so winter = 0.66 −
            ' (0.66 − 0.62)/15 · 10 = 0.633 and summer stays 0.93. A tilt of exactly 30, 45 or 60
            ' falls into the lower band, which ends on the value the next band starts with. Tilts
            ' below 0 or above 90 match no band and return 0.
            If Neigung >= 0 And Neigung <= 30 Then : a = w_x : b = x_x : c = u_x : d = v_x : e = 30 : f = a - ((a - c) / e * (Neigung - 0)) : g = b - ((b - d) / e * (Neigung - 0))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 30 And Neigung <= 45 Then : a = u_x : b = v_x : c = y : d = z : e = 15 : f = a - ((a - c) / e * (Neigung - 30)) : g = b - ((b - d) / e * (Neigung - 30))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then : a = y : b = z : c = w : d = x : e = 15 : f = a - ((a - c) / e * (Neigung - 45)) : g = b - ((b - d) / e * (Neigung - 45))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then : a = w : b = x : c = u : d = v : e = 30 : f = a - ((a - c) / e * (Neigung - 60)) : g = b - ((b - d) / e * (Neigung - 60))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If

            Select Case WinterSommer
                Case 0 : Return FormatNumber(f, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Case 1 : Return FormatNumber(g, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Overhang shading factor, with the same column layout, interpolation, rounding and default 0
    ''' as Horizontwinkel. The overhang table has angle classes 0 to 3 only, so class 4 or any other
    ''' value leaves the table at 0 and returns 0.
    ''' </summary>
    Public Function Ueberhangwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single
        Ueberhangwinkel = Nothing
        Dim u As Single = 0
        Dim v As Single = 0
        Dim w As Single = 0
        Dim x As Single = 0
        Dim y As Single = 0
        Dim z As Single = 0
        Dim u_x As Single = 0
        Dim v_x As Single = 0
        Dim w_x As Single = 0
        Dim x_x As Single = 0

        Try
            Select Case Himmelsrichtung
                Case -8 : w_x = 1 : x_x = 1
                Case -7
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 1 : v = 0.99 : w = 1 : x = 0.96 : y = 1 : z = 0.87 : u_x = 0.99 : v_x = 0.83 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 1 : v = 0.98 : w = 1 : x = 0.95 : y = 1 : z = 0.84 : u_x = 0.99 : v_x = 0.73 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 1 : v = 0.96 : w = 1 : x = 0.93 : y = 1 : z = 0.82 : u_x = 0.99 : v_x = 0.67 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case -1, -3
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 1 : v = 0.95 : w = 0.99 : x = 0.95 : y = 0.99 : z = 0.93 : u_x = 0.97 : v_x = 0.91 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.99 : v = 0.91 : w = 0.99 : x = 0.91 : y = 0.98 : z = 0.89 : u_x = 0.96 : v_x = 0.85 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.98 : v = 0.85 : w = 0.98 : x = 0.87 : y = 0.98 : z = 0.84 : u_x = 0.95 : v_x = 0.8 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case -4, -6
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.97 : v = 0.92 : w = 0.98 : x = 0.96 : y = 0.99 : z = 0.96 : u_x = 0.96 : v_x = 0.95 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.93 : v = 0.85 : w = 0.97 : x = 0.92 : y = 0.97 : z = 0.92 : u_x = 0.97 : v_x = 0.92 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.87 : v = 0.76 : w = 0.95 : x = 0.86 : y = 0.95 : z = 0.88 : u_x = 0.95 : v_x = 0.88 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case 0, -2
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.96 : v = 0.88 : w = 0.99 : x = 0.96 : y = 1 : z = 0.97 : u_x = 1 : v_x = 0.98 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.9 : v = 0.77 : w = 0.99 : x = 0.91 : y = 0.99 : z = 0.94 : u_x = 1 : v_x = 0.96 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.8 : v = 0.65 : w = 0.97 : x = 0.83 : y = 0.99 : z = 0.89 : u_x = 0.99 : v_x = 0.92 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case -5
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.97 : v = 0.81 : w = 1 : x = 0.94 : y = 1 : z = 0.98 : u_x = 1 : v_x = 0.99 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.9 : v = 0.68 : w = 1 : x = 0.87 : y = 1 : z = 0.95 : u_x = 1 : v_x = 0.99 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.79 : v = 0.6 : w = 1 : x = 0.74 : y = 1 : z = 0.89 : u_x = 1 : v_x = 0.97 : w_x = 0.54 : x_x = 0.76
                    End Select
            End Select

            Dim a As Single = 0
            Dim b As Single = 0
            Dim c As Single = 0
            Dim d As Single = 0
            Dim e As Single = 0
            Dim f As Single = 0
            Dim g As Single = 0

            ' Example: code -5, class 1 and tilt 90 fall in the 60–90 band with Neigung − 60 = 30
            ' = e, so the result lands exactly on the 90° pair: winter 0.97, summer 0.81.
            If Neigung >= 0 And Neigung <= 30 Then : a = w_x : b = x_x : c = u_x : d = v_x : e = 30 : f = a - ((a - c) / e * (Neigung - 0)) : g = b - ((b - d) / e * (Neigung - 0))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 30 And Neigung <= 45 Then : a = u_x : b = v_x : c = y : d = z : e = 15 : f = a - ((a - c) / e * (Neigung - 30)) : g = b - ((b - d) / e * (Neigung - 30))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then : a = y : b = z : c = w : d = x : e = 15 : f = a - ((a - c) / e * (Neigung - 45)) : g = b - ((b - d) / e * (Neigung - 45))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then : a = w : b = x : c = u : d = v : e = 30 : f = a - ((a - c) / e * (Neigung - 60)) : g = b - ((b - d) / e * (Neigung - 60))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If

            Select Case WinterSommer
                Case 0 : Return FormatNumber(f, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Case 1 : Return FormatNumber(g, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Side-fin shading factor, with the same layout, interpolation and rounding as the two
    ''' functions above and classes 0 to 3. Berechnung multiplies it with the horizon and overhang
    ''' factors to get FS.
    ''' </summary>
    Public Function Seitenwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single
        Seitenwinkel = Nothing
        Dim u As Single = 0
        Dim v As Single = 0
        Dim w As Single = 0
        Dim x As Single = 0
        Dim y As Single = 0
        Dim z As Single = 0
        Dim u_x As Single = 0
        Dim v_x As Single = 0
        Dim w_x As Single = 0
        Dim x_x As Single = 0

        Try
            Select Case Himmelsrichtung
                Case -8 : w_x = 1 : x_x = 1
                Case -7
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 1 : v = 0.94 : w = 1 : x = 0.89 : y = 1 : z = 0.82 : u_x = 1 : v_x = 0.84 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 1 : v = 0.93 : w = 1 : x = 0.87 : y = 0.99 : z = 0.75 : u_x = 1 : v_x = 0.79 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 1 : v = 0.93 : w = 1 : x = 0.87 : y = 0.99 : z = 0.69 : u_x = 1 : v_x = 0.78 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case -1, -3
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.97 : v = 0.9 : w = 0.96 : x = 0.87 : y = 0.93 : z = 0.87 : u_x = 0.95 : v_x = 0.86 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.96 : v = 0.84 : w = 0.95 : x = 0.79 : y = 0.92 : z = 0.78 : u_x = 0.94 : v_x = 0.78 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.96 : v = 0.76 : w = 0.95 : x = 0.69 : y = 0.92 : z = 0.65 : u_x = 0.94 : v_x = 0.66 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case -4, -6
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.86 : v = 0.94 : w = 0.85 : x = 0.93 : y = 0.84 : z = 0.91 : u_x = 0.83 : v_x = 0.89 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.79 : v = 0.9 : w = 0.78 : x = 0.88 : y = 0.75 : z = 0.85 : u_x = 0.77 : v_x = 0.87 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.7 : v = 0.84 : w = 0.69 : x = 0.8 : y = 0.69 : z = 0.75 : u_x = 0.69 : v_x = 0.78 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case 0, -2
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.89 : v = 0.9 : w = 0.89 : x = 0.9 : y = 0.88 : z = 0.89 : u_x = 0.89 : v_x = 0.9 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.84 : v = 0.84 : w = 0.83 : x = 0.84 : y = 0.82 : z = 0.83 : u_x = 0.83 : v_x = 0.84 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.75 : v = 0.76 : w = 0.75 : x = 0.76 : y = 0.73 : z = 0.74 : u_x = 0.74 : v_x = 0.75 : w_x = 0.54 : x_x = 0.76
                    End Select
                Case -5
                    Select Case Winkel
                        Case 0 : u = 1 : v = 1 : w = 1 : x = 1 : y = 1 : z = 1 : u_x = 1 : v_x = 1 : w_x = 1 : x_x = 1
                        Case 1 : u = 0.89 : v = 0.88 : w = 0.9 : x = 0.88 : y = 0.9 : z = 0.88 : u_x = 0.9 : v_x = 0.88 : w_x = 0.96 : x_x = 0.98
                        Case 2 : u = 0.81 : v = 0.82 : w = 0.84 : x = 0.81 : y = 0.83 : z = 0.81 : u_x = 0.84 : v_x = 0.81 : w_x = 0.77 : x_x = 0.9
                        Case 3 : u = 0.7 : v = 0.75 : w = 0.73 : x = 0.71 : y = 0.74 : z = 0.71 : u_x = 0.74 : v_x = 0.71 : w_x = 0.54 : x_x = 0.76
                    End Select
            End Select

            Dim a As Single = 0
            Dim b As Single = 0
            Dim c As Single = 0
            Dim d As Single = 0
            Dim e As Single = 0
            Dim f As Single = 0
            Dim g As Single = 0

            ' Example: code -4, class 2 and tilt 15 lie halfway through the 0–30 band. Winter is
            ' 0.77 − (0.77 − 0.77)/30 · 15 = 0.77, and summer is 0.9 − (0.9 − 0.87)/30 · 15 =
            ' 0.885.
            If Neigung >= 0 And Neigung <= 30 Then : a = w_x : b = x_x : c = u_x : d = v_x : e = 30 : f = a - ((a - c) / e * (Neigung - 0)) : g = b - ((b - d) / e * (Neigung - 0))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 30 And Neigung <= 45 Then : a = u_x : b = v_x : c = y : d = z : e = 15 : f = a - ((a - c) / e * (Neigung - 30)) : g = b - ((b - d) / e * (Neigung - 30))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then : a = y : b = z : c = w : d = x : e = 15 : f = a - ((a - c) / e * (Neigung - 45)) : g = b - ((b - d) / e * (Neigung - 45))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then : a = w : b = x : c = u : d = v : e = 30 : f = a - ((a - c) / e * (Neigung - 60)) : g = b - ((b - d) / e * (Neigung - 60))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If

            Select Case WinterSommer
                Case 0 : Return FormatNumber(f, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Case 1 : Return FormatNumber(g, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Effective g-value for manually operated sun protection. A weight, f for winter or g for
    ''' summer, is interpolated from tilt and orientation. It mixes g_tot with the plain g-value
    ''' G_Senk, the mix is capped by FS · G_Senk, and FW and FV are applied last. Columns: y at 0°,
    ''' x at 30°, w at 45°, v at 60° and u at 90°; the _x variants are the summer weights.
    ''' </summary>
    Public Function Sonnenschutzvorrichtung_Manuell(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Faktor_FS As Single, ByVal Faktor_FW As Single, ByVal Faktor_FV As Single, ByVal G_Senk As Single, ByVal G_tot As Single, ByVal WinterSommer As Single) As Single
        ' Returns 0 when WinterSommer is neither 0 nor 1 or when a step throws into the empty
        ' Catch.
        Sonnenschutzvorrichtung_Manuell = Nothing
        Dim u_5515 As Single = 0
        Dim v_5515 As Single = 0
        Dim w_5515 As Single = 0
        Dim x_5515 As Single = 0
        Dim y_5515 As Single = 0

        Dim u_5515_x As Single = 0
        Dim v_5515_x As Single = 0
        Dim w_5515_x As Single = 0
        Dim x_5515_x As Single = 0
        Dim y_5515_x As Single = 0

        Dim a As Single = 0
        Dim b As Single = 0
        Dim c As Single = 0
        Dim d As Single = 0
        Dim e As Single = 0
        Dim f As Single = 0
        Dim g As Single = 0


        Try
            ' The horizontal code fills only the 0° weights (0.24 winter, 0.74 summer). Tilts
            ' above 0 then interpolate toward the 30° entries, which stay 0 for this code.
            Select Case Himmelsrichtung
                Case -8                                                                                               'Horizontal
                    y_5515 = 0.24 : y_5515_x = 0.74
                Case -7                                                                                               'Nord
                    u_5515 = 0 : u_5515_x = 0 : v_5515 = 0 : v_5515_x = 0.03 : w_5515 = 0 : w_5515_x = 0.3 : x_5515 = 0 : x_5515_x = 0.55 : y_5515 = 0.24 : y_5515_x = 0.74
                Case -1, -3                                                                                           'Nordost \ Nordwest
                    u_5515 = 0 : u_5515_x = 0.13 : v_5515 = 0.01 : v_5515_x = 0.33 : w_5515 = 0.02 : w_5515_x = 0.46 : x_5515 = 0.05 : x_5515_x = 0.6 : y_5515 = 0.24 : y_5515_x = 0.74
                Case -4, -6                                                                                           'Osten \ Westen
                    u_5515 = 0.34 : u_5515_x = 0.39 : v_5515 = 0.36 : v_5515_x = 0.54 : w_5515 = 0.34 : w_5515_x = 0.61 : x_5515 = 0.32 : x_5515_x = 0.67 : y_5515 = 0.24 : y_5515_x = 0.74
                Case 0, -2                                                                                            'Südost \ Südwest
                    u_5515 = 0.63 : u_5515_x = 0.56 : v_5515 = 0.63 : v_5515_x = 0.68 : w_5515 = 0.59 : w_5515_x = 0.72 : x_5515 = 0.53 : x_5515_x = 0.74 : y_5515 = 0.24 : y_5515_x = 0.74
                Case -5                                                                                               'Süd
                    u_5515 = 0.71 : u_5515_x = 0.67 : v_5515 = 0.69 : v_5515_x = 0.76 : w_5515 = 0.66 : w_5515_x = 0.78 : x_5515 = 0.6 : x_5515_x = 0.78 : y_5515 = 0.24 : y_5515_x = 0.74
            End Select

            ' The tilt bands match the shading tables. A tilt outside 0 to 90 leaves both weights
            ' at 0, so the result becomes the smaller of G_Senk and FS · G_Senk, times FW and FV.
            If Neigung >= 0 And Neigung <= 30 Then : a = y_5515 : b = y_5515_x : c = x_5515 : d = x_5515_x : e = 30 : f = a - ((a - c) / e * (Neigung - 0)) : g = b - ((b - d) / e * (Neigung - 0))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 30 And Neigung <= 45 Then : a = x_5515 : b = x_5515_x : c = w_5515 : d = w_5515_x : e = 15 : f = a - ((a - c) / e * (Neigung - 30)) : g = b - ((b - d) / e * (Neigung - 30))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then : a = w_5515 : b = w_5515_x : c = v_5515 : d = v_5515_x : e = 15 : f = a - ((a - c) / e * (Neigung - 45)) : g = b - ((b - d) / e * (Neigung - 45))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then : a = v_5515 : b = v_5515_x : c = u_5515 : d = u_5515_x : e = 30 : f = a - ((a - c) / e * (Neigung - 60)) : g = b - ((b - d) / e * (Neigung - 60))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If

            Select Case WinterSommer
                ' Example: south at tilt 90 gives weight 0.71. With g_tot 0.15, G_Senk 0.6, FS
                ' 0.9, FW 0.9 and FV 1, the mix is 0.71·0.15 + 0.29·0.6 = 0.2805. That is below
                ' the cap 0.54, so the result is 0.9 · 0.2805 = 0.252.
                Case 0 : Return Faktor_FW * Faktor_FV * Math.Min((f * G_tot + (1 - f) * G_Senk), (Faktor_FS * G_Senk))
                Case 1 : Return Faktor_FW * Faktor_FV * Math.Min((g * G_tot + (1 - g) * G_Senk), (Faktor_FS * G_Senk))
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Same formula, tilt bands and defaults as the manual variant, but with a separate weight
    ''' table for radiation-controlled protection.
    ''' </summary>
    Public Function Sonnenschutzvorrichtung_Strahlungsabhaengig(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Faktor_FS As Single, ByVal Faktor_FW As Single, ByVal Faktor_FV As Single, ByVal G_Senk As Single, ByVal G_tot As Single, ByVal WinterSommer As Single) As Single
        Sonnenschutzvorrichtung_Strahlungsabhaengig = Nothing
        Dim u_5545 As Single = 0
        Dim v_5545 As Single = 0
        Dim w_5545 As Single = 0
        Dim x_5545 As Single = 0
        Dim y_5545 As Single = 0

        Dim u_5545_x As Single = 0
        Dim v_5545_x As Single = 0
        Dim w_5545_x As Single = 0
        Dim x_5545_x As Single = 0
        Dim y_5545_x As Single = 0

        Dim a As Single = 0
        Dim b As Single = 0
        Dim c As Single = 0
        Dim d As Single = 0
        Dim e As Single = 0
        Dim f As Single = 0
        Dim g As Single = 0


        Try
            Select Case Himmelsrichtung
                Case -8                                                                                               'Horizontal
                    ' The horizontal code fills only the 0° weights (0.42 winter, 0.89 summer);
                    ' the 30° entries stay 0 for this code.
                    y_5545 = 0.42 : y_5545_x = 0.89
                Case -7                                                                                               'Nord
                    u_5545 = 0 : u_5545_x = 0.1 : v_5545 = 0 : v_5545_x = 0.43 : w_5545 = 0.01 : w_5545_x = 0.64 : x_5545 = 0.05 : x_5545_x = 0.8 : y_5545 = 0.42 : y_5545_x = 0.89
                Case -1, -3                                                                                           'Nordost \ Nordwest
                    u_5545 = 0.03 : u_5545_x = 0.49 : v_5545 = 0.05 : v_5545_x = 0.69 : w_5545 = 0.08 : w_5545_x = 0.77 : x_5545 = 0.14 : x_5545_x = 0.83 : y_5545 = 0.42 : y_5545_x = 0.89
                Case -4, -6                                                                                           'Osten \ Westen
                    u_5545 = 0.45 : u_5545_x = 0.7 : v_5545 = 0.48 : v_5545_x = 0.81 : w_5545 = 0.47 : w_5545_x = 0.84 : x_5545 = 0.45 : x_5545_x = 0.87 : y_5545 = 0.42 : y_5545_x = 0.89
                Case 0, -2                                                                                            'Südost \ Südwest
                    u_5545 = 0.71 : u_5545_x = 0.77 : v_5545 = 0.7 : v_5545_x = 0.86 : w_5545 = 0.67 : w_5545_x = 0.88 : x_5545 = 0.62 : x_5545_x = 0.89 : y_5545 = 0.42 : y_5545_x = 0.89
                Case -5                                                                                               'Süd
                    u_5545 = 0.77 : u_5545_x = 0.79 : v_5545 = 0.75 : v_5545_x = 0.88 : w_5545 = 0.72 : w_5545_x = 0.9 : x_5545 = 0.67 : x_5545_x = 0.9 : y_5545 = 0.42 : y_5545_x = 0.89
            End Select

            If Neigung >= 0 And Neigung <= 30 Then : a = y_5545 : b = y_5545_x : c = x_5545 : d = x_5545_x : e = 30 : f = a - ((a - c) / e * (Neigung - 0)) : g = b - ((b - d) / e * (Neigung - 0))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 30 And Neigung <= 45 Then : a = x_5545 : b = x_5545_x : c = w_5545 : d = w_5545_x : e = 15 : f = a - ((a - c) / e * (Neigung - 30)) : g = b - ((b - d) / e * (Neigung - 30))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 45 And Neigung <= 60 Then : a = w_5545 : b = w_5545_x : c = v_5545 : d = v_5545_x : e = 15 : f = a - ((a - c) / e * (Neigung - 45)) : g = b - ((b - d) / e * (Neigung - 45))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If
            If Neigung > 60 And Neigung <= 90 Then : a = v_5545 : b = v_5545_x : c = u_5545 : d = u_5545_x : e = 30 : f = a - ((a - c) / e * (Neigung - 60)) : g = b - ((b - d) / e * (Neigung - 60))
                If f < 0 Then f = f * -1
                If g < 0 Then g = g * -1
            End If

            Select Case WinterSommer
                ' Example: south at tilt 90 gives weight 0.77. With g_tot 0.15, G_Senk 0.6, FS
                ' 0.9, FW 0.9 and FV 1, the mix is 0.1155 + 0.138 = 0.2535, below the cap 0.54, so
                ' the result is 0.228.
                Case 0 : Return Faktor_FW * Faktor_FV * Math.Min((f * G_tot + (1 - f) * G_Senk), (Faktor_FS * G_Senk))
                Case 1 : Return Faktor_FW * Faktor_FV * Math.Min((g * G_tot + (1 - g) * G_Senk), (Faktor_FS * G_Senk))
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Builds the monthly irradiance for the window by linear interpolation between the
    ''' orientation's tilt columns (0°, 30°, 45°, 60°, 90°) from Konstante.Klimazone. It then adds
    ''' the fixed January, July and September values used for heating and cooling. The 0° column is
    ''' the common horizontal table for every orientation.
    ''' </summary>
    Public Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As VarErgebnisse
        Strahlungsintensitaet = Nothing
        Try
            Dim Solar As VarSolar
            'Januar(Heiz)	Juli(Kuehl)	September(Kuehl)
            Dim S1 As Single : Dim S2 As Single : Dim S3 As Single : Dim S4 As Single : Dim S5 As Single : Dim S6 As Single
            ' For -8 the 30° column is also the horizontal one and the 45° to 90° columns stay
            ' empty, so only tilts of 0 to 30 give horizontal values; Berechnung sets tilt 0 for
            ' this code. In every listed code S1–S3 are the horizontal heating and cooling values
            ' and S4–S6 the orientation's own, which remain 0 for -8.
            Select Case Himmelsrichtung
                Case -8 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.Solar_0
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                Case -7 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.N.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.N.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.N.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.N.Januar : S5 = Konstante.Strahlungsintensitaet.N.Juli : S6 = Konstante.Strahlungsintensitaet.N.September

                Case -1 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.NO.Januar : S5 = Konstante.Strahlungsintensitaet.NO.Juli : S6 = Konstante.Strahlungsintensitaet.NO.September
                Case -3 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.NW.Januar : S5 = Konstante.Strahlungsintensitaet.NW.Juli : S6 = Konstante.Strahlungsintensitaet.NW.September
                Case -4 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.O.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.O.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.O.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.O.Januar : S5 = Konstante.Strahlungsintensitaet.O.Juli : S6 = Konstante.Strahlungsintensitaet.O.September
                Case -6 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.W.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.W.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.W.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.W.Januar : S5 = Konstante.Strahlungsintensitaet.W.Juli : S6 = Konstante.Strahlungsintensitaet.W.September
                Case 0 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.SO.Januar : S5 = Konstante.Strahlungsintensitaet.SO.Juli : S6 = Konstante.Strahlungsintensitaet.SO.September
                Case -2 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.SW.Januar : S5 = Konstante.Strahlungsintensitaet.SW.Juli : S6 = Konstante.Strahlungsintensitaet.SW.September
                Case -5 : Solar.Solar_0 = Konstante.Klimazone.Solar_0 : Solar.Solar_30 = Konstante.Klimazone.S.Solar_30 : Solar.Solar_45 = Konstante.Klimazone.S.Solar_45 : Solar.Solar_60 = Konstante.Klimazone.S.Solar_60 : Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
                    S1 = Konstante.Strahlungsintensitaet.Horizontal.Januar : S2 = Konstante.Strahlungsintensitaet.Horizontal.Juli : S3 = Konstante.Strahlungsintensitaet.Horizontal.September
                    S4 = Konstante.Strahlungsintensitaet.S.Januar : S5 = Konstante.Strahlungsintensitaet.S.Juli : S6 = Konstante.Strahlungsintensitaet.S.September
            End Select

            Dim A As Single = 0
            Dim B As Single = 0
            Dim Solar1 As VarErgebnisse
            Dim Solar2 As VarErgebnisse

            ' A is the band width and B its lower tilt; a tilt outside 0 to 90 matches no band.
            If Neigung >= 0 And Neigung <= 30 Then : A = 30 : B = 0 : Solar1 = Solar.Solar_0 : Solar2 = Solar.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then : A = 15 : B = 30 : Solar1 = Solar.Solar_30 : Solar2 = Solar.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then : A = 15 : B = 45 : Solar1 = Solar.Solar_45 : Solar2 = Solar.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then : A = 30 : B = 60 : Solar1 = Solar.Solar_60 : Solar2 = Solar.Solar_90
            End If

            ' Example for January at tilt 40, between a 30° value of 50 and a 45° value of 45: 50
            ' − (50 − 45)/15 · 10 = 46.7. Negative results are flipped to positive.
            Strahlungsintensitaet.Januar = Solar1.Januar - ((Solar1.Januar - Solar2.Januar) / A * (Neigung - B))
            If Strahlungsintensitaet.Januar < 0 Then Strahlungsintensitaet.Januar = Strahlungsintensitaet.Januar * -1

            Strahlungsintensitaet.Februar = Solar1.Februar - ((Solar1.Februar - Solar2.Februar) / A * (Neigung - B))
            If Strahlungsintensitaet.Februar < 0 Then Strahlungsintensitaet.Februar = Strahlungsintensitaet.Februar * -1

            Strahlungsintensitaet.Maerz = Solar1.Maerz - ((Solar1.Maerz - Solar2.Maerz) / A * (Neigung - B))
            If Strahlungsintensitaet.Maerz < 0 Then Strahlungsintensitaet.Maerz = Strahlungsintensitaet.Maerz * -1

            Strahlungsintensitaet.April = Solar1.April - ((Solar1.April - Solar2.April) / A * (Neigung - B))
            If Strahlungsintensitaet.April < 0 Then Strahlungsintensitaet.April = Strahlungsintensitaet.April * -1

            Strahlungsintensitaet.Mai = Solar1.Mai - ((Solar1.Mai - Solar2.Mai) / A * (Neigung - B))
            If Strahlungsintensitaet.Mai < 0 Then Strahlungsintensitaet.Mai = Strahlungsintensitaet.Mai * -1

            Strahlungsintensitaet.Juni = Solar1.Juni - ((Solar1.Juni - Solar2.Juni) / A * (Neigung - B))
            If Strahlungsintensitaet.Juni < 0 Then Strahlungsintensitaet.Juni = Strahlungsintensitaet.Juni * -1

            Strahlungsintensitaet.Juli = Solar1.Juli - ((Solar1.Juli - Solar2.Juli) / A * (Neigung - B))
            If Strahlungsintensitaet.Juli < 0 Then Strahlungsintensitaet.Juli = Strahlungsintensitaet.Juli * -1

            Strahlungsintensitaet.August = Solar1.August - ((Solar1.August - Solar2.August) / A * (Neigung - B))
            If Strahlungsintensitaet.August < 0 Then Strahlungsintensitaet.August = Strahlungsintensitaet.August * -1

            Strahlungsintensitaet.September = Solar1.September - ((Solar1.September - Solar2.September) / A * (Neigung - B))
            If Strahlungsintensitaet.September < 0 Then Strahlungsintensitaet.September = Strahlungsintensitaet.September * -1

            Strahlungsintensitaet.Oktober = Solar1.Oktober - ((Solar1.Oktober - Solar2.Oktober) / A * (Neigung - B))
            If Strahlungsintensitaet.Oktober < 0 Then Strahlungsintensitaet.Oktober = Strahlungsintensitaet.Oktober * -1

            Strahlungsintensitaet.November = Solar1.November - ((Solar1.November - Solar2.November) / A * (Neigung - B))
            If Strahlungsintensitaet.November < 0 Then Strahlungsintensitaet.November = Strahlungsintensitaet.November * -1

            Strahlungsintensitaet.Dezember = Solar1.Dezember - ((Solar1.Dezember - Solar2.Dezember) / A * (Neigung - B))
            If Strahlungsintensitaet.Dezember < 0 Then Strahlungsintensitaet.Dezember = Strahlungsintensitaet.Dezember * -1

            ' Up to 60° the horizontal heating and cooling values apply; any tilt above 60, such
            ' as 60.5, takes the orientation's values. Negative tilts match neither case and leave
            ' these three values at 0.
            Select Case Neigung
                Case 0 To 60
                    Strahlungsintensitaet.Heiz_Januar = S1
                    Strahlungsintensitaet.Kuehl_Juli = S2
                    Strahlungsintensitaet.Kuehl_September = S3
                Case Is > 60
                    Strahlungsintensitaet.Heiz_Januar = S4
                    Strahlungsintensitaet.Kuehl_Juli = S5
                    Strahlungsintensitaet.Kuehl_September = S6
            End Select
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Daily solar gain per month is g_eff · area · FF · monthly irradiance · 0.024. The winter
    ''' g_eff covers January to March and October to December, and the summer g_eff covers April to
    ''' September. Example: g_eff 0.46, 3.36 m², FF 0.7 and irradiance 100 give 2.60. Jahr is not
    ''' filled here; Berechnung_day_mth sums it.
    ''' </summary>
    Public Function Berechnung_QS_day(ByVal Flaeche As Single, ByVal G_eff_Winter As Single, ByVal G_eff_Sommer As Single, ByVal Faktor_FF As Single, ByVal Strahlungsintensitaet As VarErgebnisse) As VarErgebnisse
        Try
            Berechnung_QS_day.Januar = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Januar * 0.024
            Berechnung_QS_day.Februar = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Februar * 0.024
            Berechnung_QS_day.Maerz = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Maerz * 0.024
            Berechnung_QS_day.April = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.April * 0.024
            Berechnung_QS_day.Mai = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Mai * 0.024
            Berechnung_QS_day.Juni = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juni * 0.024
            Berechnung_QS_day.Juli = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juli * 0.024
            Berechnung_QS_day.August = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.August * 0.024
            Berechnung_QS_day.September = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.September * 0.024
            Berechnung_QS_day.Oktober = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Oktober * 0.024
            Berechnung_QS_day.November = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.November * 0.024
            Berechnung_QS_day.Dezember = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Dezember * 0.024
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Turns daily values into monthly ones by multiplying with the day counts from
    ''' Konstante.Anzahl_Tage, then sums the twelve months into Jahr. For example, 2.60 per day in a
    ''' 31-day month gives 80.6.
    ''' </summary>
    Public Function Berechnung_day_mth(ByVal day As VarErgebnisse) As VarErgebnisse
        Berechnung_day_mth = Nothing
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

            Berechnung_day_mth.Jahr = Berechnung_day_mth.Januar + Berechnung_day_mth.Februar + Berechnung_day_mth.Maerz + Berechnung_day_mth.April + Berechnung_day_mth.Mai + Berechnung_day_mth.Juni + Berechnung_day_mth.Juli + Berechnung_day_mth.August + Berechnung_day_mth.September + Berechnung_day_mth.Oktober + Berechnung_day_mth.November + Berechnung_day_mth.Dezember
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Tilt factor for the U-value. Glass type 0, 1 or 2 selects seven values for 0°, 15°, 30°,
    ''' 45°, 60°, 75° and 90°, and the tilt is interpolated linearly in 15° steps. Example: type 1
    ''' at tilt 40 gives 1.19 − (1.19 − 1.15)/15 · 10 = 1.163. Negative tilts take the 0° value and
    ''' tilts above 90 the 90° value of 1. Any other glass type leaves all values 0 and returns 0,
    ''' which zeroes UA under code 14.
    ''' </summary>
    Public Function Berechnung_f_neig(ByVal Neigung As Single, ByVal Glastyp As Integer) As Single
        Berechnung_f_neig = Nothing
        Dim a As Single = 0
        Dim b As Single = 0
        Dim c As Single = 0
        Dim d As Single = 0
        Dim e As Single = 0
        Dim f As Single = 0
        Dim g As Single = 0
        Dim h As Single = 0
        Dim i As Single = 0
        Dim j As Single = 0
        Dim k As Single = 0

        Try
            Select Case Glastyp
                Case 0 : d = 1.3 : e = 1.28 : f = 1.25 : g = 1.23 : h = 1.21 : i = 1.14 : j = 1
                Case 1 : d = 1.25 : e = 1.22 : f = 1.19 : g = 1.15 : h = 1.13 : i = 1.08 : j = 1
                Case 2 : d = 1.2 : e = 1.16 : f = 1.13 : g = 1.07 : h = 1.05 : i = 1.02 : j = 1
            End Select

            If Neigung < 0 Then : a = d : End If
            ' Boundary tilts such as 15 or 30 satisfy two bands; the later band overwrites a, but
            ' both give the same table value.
            If Neigung >= 0 And Neigung <= 15 Then : b = d : c = e : k = 15 : a = b - ((b - c) / k * (Neigung - 0))
                If a < 0 Then : a = a * -1 : End If
            End If
            If Neigung >= 15 And Neigung <= 30 Then : b = e : c = f : k = 15 : a = b - ((b - c) / k * (Neigung - 15))
                If a < 0 Then : a = a * -1 : End If
            End If
            If Neigung >= 30 And Neigung <= 45 Then : b = f : c = g : k = 15 : a = b - ((b - c) / k * (Neigung - 30))
                If a < 0 Then : a = a * -1 : End If
            End If
            If Neigung >= 45 And Neigung <= 60 Then : b = g : c = h : k = 15 : a = b - ((b - c) / k * (Neigung - 45))
                If a < 0 Then : a = a * -1 : End If
            End If
            If Neigung >= 60 And Neigung <= 75 Then : b = h : c = i : k = 15 : a = b - ((b - c) / k * (Neigung - 60))
                If a < 0 Then : a = a * -1 : End If
            End If
            If Neigung >= 75 And Neigung <= 90 Then : b = i : c = j : k = 15 : a = b - ((b - c) / k * (Neigung - 75))
                If a < 0 Then : a = a * -1 : End If
            End If
            If Neigung > 90 Then : a = j : End If

            Return a
        Catch ex As Exception
        End Try
    End Function

End Class
