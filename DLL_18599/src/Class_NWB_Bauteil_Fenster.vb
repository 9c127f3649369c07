Imports DLL_Structure
Imports DLL_Structure.Class_Structure
''' <summary>
''' Computes all figures of the one window held in DLL_Bauteil: area, U·A products, shading and
''' g-values, monthly solar gains, daylight factors, reference-building values and the component
''' U-value check. The caller sets the public fields, then calls Berechnung, which writes every
''' result back into DLL_Bauteil.
''' </summary>
Public Class Class_NWB_Bauteil_Fenster
    '### BT_Fenster_|_Daten #########

    '### Randbedingungen ############
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Selects the rule set used for FV and for UA. Code 14 sets FV to 0.9 and applies f_neig to
    ''' UA. Codes 5, 6, 8, 10 and 12 set FV to 1.0 and use plain area × U.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer
    ''' <summary>
    ''' Codes 0 and 2 select reference U 1.3 (1.8 for Fall 6) with surcharge 0.05. Code 1 selects
    ''' 1.9 (2.9 for Fall 6) with surcharge 0.1. Any other code leaves the reference U, g and TD65
    ''' at 0 and the reference surcharge at 0 unless DLL_Anbau is set.
    ''' </summary>
    Public DLL_Gebaeude_Solltemperatur As Single

    ''' <summary>
    ''' When True, the reference surcharge is taken from DLL_UWB. UWB_Referenz then equals UWB,
    ''' whatever DLL_Gebaeude_Solltemperatur is.
    ''' </summary>
    Public DLL_Anbau As Boolean = False
    '################################
    Public DLL_Bauteil As VarBTFenster
    ''' <summary>
    ''' Thermal-bridge surcharge of the actual window, applied per square metre of window area.
    ''' </summary>
    Public DLL_UWB As Single

    ''' <summary>
    ''' FV is set in Berechnung from DLL_Energieeinsparverordnung. FS, FW and FF are reset to fixed
    ''' defaults on each call.
    ''' </summary>
    Public DLL_Faktor_FV As Single
    ''' <summary>
    ''' Becomes both seasonal FS values, but only when .Verschattung_Standard is True. With detailed
    ''' shading, FS is built from the horizon, overhang and side-fin tables, and this field is not
    ''' read at all.
    ''' </summary>
    Public DLL_Faktor_FS As Single
    ''' <summary>
    ''' Multiplies every effective g-value on the actual and the reference side, and both
    ''' teta_eff_SNA values. It is also passed into the two device functions. The July and September
    ''' cooling gains (QS_mth_Klima) do not include it.
    ''' </summary>
    Public DLL_Faktor_FW As Single
    ''' <summary>
    ''' Reaches the record only as .Faktor_FF, and only in the standard-shading branch. Every gain
    ''' below reads .Faktor_FF from the record, so with detailed shading this field has no effect
    ''' and the caller's FF stays in force.
    ''' </summary>
    Public DLL_Faktor_FF As Single

    ''' <summary>
    ''' The body is empty, so calling it resets nothing. The per-call reset of DLL_Bauteil happens
    ''' at the start of Berechnung instead.
    ''' </summary>
    Public Sub Clear()

    End Sub
    ''' <summary>
    ''' Recomputes DLL_Bauteil from scratch on every call. The fields reset below end up zero, empty
    ''' or 1 when the window is skipped (Aktiv False or empty Bezeichnung). Fields not in the reset
    ''' list, such as Flaeche, GWert_eff_*, QS_* and t_TL_*, keep whatever they held before.
    ''' </summary>
    Public Sub Berechnung()
        ' Local, so it starts at 0 on every call. It stays 0 when no Solltemperatur branch matches
        ' and DLL_Anbau is False.
        Dim Referenzgebaeude_UWB As Single

        ' Every member access starting with a dot in this block reads or writes DLL_Bauteil, so
        ' the caller reads all results from that field after the call. Some inputs are changed in
        ' place as well: the wall override below overwrites .Neigung.
        With DLL_Bauteil
            ' These are zeroed before the Aktiv check. A skipped window therefore contributes 0 to
            ' any total built from UA, UA_UWB, FXUA and FXUA_UWB, rather than repeating the
            ' figures from its last active run.
            .UA = 0
            .UA_UWB = 0

            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0

            ' Cleared so that an unknown direction code, or a Nutzungsart outside 0 to 5, leaves
            ' both names empty instead of showing an earlier call's direction. Himmelsrichtung_XML
            ' then copies the empty short name.
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Nutzungsart_Lang = ""

            ' Cleared so that a change of Nutzungsart from 1–4 to 0 or 5 drops the " [WG n]" tag
            ' that an earlier call appended.
            .Bezeichnungszusatz = ""

            ' The reference U, g and TD65 stay 0 when DLL_Gebaeude_Solltemperatur matches none of
            ' its branches. Without a shading device this also gives 0 for the reference UA, the
            ' reference g_eff and the reference solar gains.
            .UWert_Referenz = 0
            .GWert_Referenz = 0
            .TD65_Referenz = 0

            .UA_Referenz = 0
            .UA_UWB_Referenz = 0

            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0

            ' UWB and UWB_Referenz hold only the surcharge term, area × surcharge. UA_UWB and
            ' FXUA_UWB also contain that term, but these two fields keep it on its own.
            .UWB = 0
            .UWB_Referenz = 0

            .Zone_Temp_Kuehlung = 0

            ' Reset to 1, not 0, because f_neig is a multiplier in UA under rule set 14.
            .f_neig = 1
            ' The Fall 6 branches set both factors to 1 explicitly. For a Nutzungsart outside 0 to
            ' 5, neither select assigns a value, so this reset keeps rule set 14 at plain area × U
            ' for that window.
            .f_neig_Referenz = 1

            ' FS, FW and FF are overwritten on every call. Values assigned to DLL_Faktor_FS,
            ' DLL_Faktor_FW or DLL_Faktor_FF before calling Berechnung have no effect.
            DLL_Faktor_FS = 0.9
            ' FW is the same for every window and for both seasons. It is never taken from the
            ' record.
            DLL_Faktor_FW = 0.9
            ' FF is written into the record only by the standard-shading branch. Otherwise
            ' .Faktor_FF keeps whatever the caller stored, and all gains use that value.
            DLL_Faktor_FF = 0.7

            ' Only rule sets 5, 6, 8, 10, 12 and 14 assign DLL_Faktor_FV. With any other value, FV
            ' keeps its earlier value (0 before the first run), and .UA and .UA_Referenz stay at
            ' their reset value 0.
            Select Case DLL_Energieeinsparverordnung
                ' FV scales every effective g-value, the July and September cooling gains and
                ' teta_eff_SNA, on both the actual and the reference side. At 1.0 it leaves them
                ' as computed.
                Case 5, 6 '### EnEV 2009 ###
                    DLL_Faktor_FV = 1.0
                Case 8, 10, 12 '### EnEV 2014 ###
                    DLL_Faktor_FV = 1.0
                ' With 0.9, every g-based result drops by a tenth compared with the other rule
                ' sets. Worked: 0.6 × FS 0.9 × FW 0.9 × FV 0.9 = 0.4374 instead of 0.486.
                Case 14
                    DLL_Faktor_FV = 0.9
            End Select

            ' And evaluates both operands. If the window is inactive or has an empty name,
            ' everything below is skipped. DLL_Bauteil then holds only the reset values plus the
            ' fields the reset leaves alone.
            If .Aktiv = True And .Bezeichnung <> "" Then

                '### Nutzungsart ########
                Select Case .Nutzungsart
                    ' Nutzungsart 0 to 5. Codes 1 to 4 append the Wintergarten tag to the name.
                    ' Only code 5 sets Is_Lichtband. Codes outside 0 to 5 leave Nutzungsart_Lang
                    ' empty and Is_Lichtband unchanged.
                    Case 0 '### Wohn- und Schlafraum
                        ' The label text comes from the application settings, so it follows those
                        ' settings. Only the numeric Nutzungsart drives the calculation.
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_1
                        .Is_Lichtband = False
                    Case 1 '### Wintergarten ###
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_2
                        ' The Wintergarten value is joined to the text as a string. Worked:
                        ' Wintergarten 2 gives the suffix " [WG 2]".
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Is_Lichtband = False
                    Case 2 '### Bürozone ###
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_3
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Is_Lichtband = False
                    Case 3 '### Besprechungs- und Klassenzimmer ###
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_4
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Is_Lichtband = False
                    Case 4 '### Hallen-, Flur- und Nebenfläche ###
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_5
                        .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                        .Is_Lichtband = False
                    Case 5 '### Sonderfall (Mehrfachverglasung) ###
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Fenster_Nutzung_6
                        ' Is_Lichtband is written here but not read anywhere in this class. Codes
                        ' 0 to 4 clear it, and code 5 sets it.
                        .Is_Lichtband = True
                End Select
                '#########################

                '### Flächenberechnung
                Select Case .Berechnungsart
                    ' Area of all identical units together. Worked: 1.2 m × 1.4 m × 3 = 5.04 m².
                    ' Berechnungsart values other than 0 and 2 leave Flaeche at its previous
                    ' value.
                    Case 0 '### Standardfenster ###
                        ' A Fensteranzahl, width or height of 0 gives area 0. That zeroes UA, both
                        ' surcharges and every solar gain of this window, while the U-value is
                        ' still computed.
                        .Flaeche = .Fensterbreite * .Fensterhoehe * .Fensteranzahl
                    Case 2 '### Herstellerfenster ###
                        ' The manufacturer area is taken as entered. Fensteranzahl is not applied
                        ' here, so the entered area must already cover all units.
                        .Flaeche = .Herstellerwerte_Flaeche
                End Select

                '### U_WERT, G_WERT
                Dim Fenster As Class_Fenster
                ' For Berechnungsart 0, Class_Fenster gets the size of one unit, not
                ' Fensteranzahl, so the U value describes a single window and the count enters
                ' only the area. g and TD65 come straight from the glazing record. For 2, the
                ' manufacturer values are used as given. Any other Berechnungsart leaves the
                ' previous values.
                Select Case .Berechnungsart
                    Case 0
                        ' A new Class_Fenster is created on each call, so no window state is
                        ' shared between calls. Clear is called on it before any input is set.
                        Fenster = New Class_Fenster
                        Fenster.Clear()

                        Fenster.Breite = .Fensterbreite
                        Fenster.Hoehe = .Fensterhoehe
                        Fenster.Rahmendicke = .Rahmendicke
                        ' The three component U-values come from this window's glazing, frame and
                        ' spacer records. The geometry comes from the window itself.
                        Fenster.U_Wert_Verglasung = .Verglasung.UWert
                        Fenster.U_Wert_Rahmen = .Rahmen.UWert
                        Fenster.U_Wert_Abstandshalter = .Abstandshalter.UWert
                        ' UWERT is read only after Berechnung_Fenster has run on the inputs set
                        ' above. The call therefore has to stay before the read.
                        Fenster.Berechnung_Fenster()

                        .UWert_Gesamt = Fenster.UWERT
                        ' g and TD65 are taken from the glazing record alone, with no frame share.
                        ' Only the U-value goes through Class_Fenster.
                        .GWert_Gesamt = .Verglasung.GWert
                        .TD65_Gesamt = .Verglasung.Teta_D65
                    Case 2
                        ' Manufacturer U, g and TD65 bypass Class_Fenster entirely, so the frame,
                        ' spacer and glazing records play no part in U. The f_neig step below
                        ' still reads the glazing's Glastyp.
                        .UWert_Gesamt = .Herstellerwerte_UWert
                        .GWert_Gesamt = .Herstellerwerte_GWert
                        .TD65_Gesamt = .Herstellerwerte_TD65
                End Select

                '### Berechnung FX
                Select Case .Nutzungsart
                    ' FX weights UA into FXUA: 1 for codes 0 and 5, 0.8 for 1, 0.7 for 2, 0.5 for
                    ' 3, 0 for 4. An unknown Nutzungsart keeps the reset value 0.
                    Case 0, 5 '### Standard (Fall 1), Sonderfall Mehrfachverglasung (Fall 6) ###
                        .FX = 1
                    Case 1 '### Wintergarten (Fall 2) ###
                        .FX = 0.8
                    Case 2 '### Bürozone (Fall 3) ###
                        .FX = 0.7
                    Case 3 '### Hallen-, Flur- und Nebenfläche (Fall 4) ###
                        .FX = 0.5
                    Case 4 '### Besprechungs- und Klassenzimmer (Fall 5) ###
                        ' With FX 0, FXUA and FXUA_Referenz become 0 while UA stays in full.
                        ' FXUA_UWB for this window then consists only of the surcharge, area ×
                        ' DLL_UWB.
                        .FX = 0
                End Select

                '### Himmelsrichtung und Bauteil_Neigung
                Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                    ' The branch depends on the sum Himmelsrichtung + Himmelsrichtung_Offset. A
                    ' sum of 0 or below is used directly as the direction code. A sum above 0
                    ' takes the wall's direction plus the offset, and also the wall's tilt.
                    ' Worked: Himmelsrichtung 1, offset 0, Himmelsrichtung_Wand -5 gives sum 1 >
                    ' 0, so the window is coded -5 with the wall's Neigung.
                    Case Is <= 0 '### dachparallel ###
                        ' For a sum of 0 or below, the window keeps its own Neigung and only the
                        ' direction code comes from the sum. Worked: Himmelsrichtung -5 with
                        ' offset 0 gives code -5 (Süd) with the window's own tilt.
                        .Himmelsrichtung_Berechnung = .Himmelsrichtung + .Himmelsrichtung_Offset
                    Case Is > 0 '### Himmelsrichtung der Wand übertragen ###
                        ' The offset is added to the wall's code as well. Worked:
                        ' Himmelsrichtung_Wand -7 with offset 2 gives code -5. A result outside -7
                        ' to 0 finds no entry in any direction table, so shading and radiation
                        ' lookups return 0.
                        .Himmelsrichtung_Berechnung = .Himmelsrichtung_Wand + .Himmelsrichtung_Offset
                        ' Writes the wall's tilt into the record's own Neigung, so the changed
                        ' value stays after the call. f_neig, the shading factors and the
                        ' radiation lookup below all read .Neigung, so this step has to come
                        ' before them.
                        .Neigung = .Neigung_Wand
                End Select

                '### f_neig
                Select Case .Nutzungsart
                    ' Uses the tilt after the wall override and the glazing's Glastyp, even when
                    ' the U value comes from manufacturer data. Fall 6 is not tilt-corrected.
                    Case 0, 1, 2, 3, 4 '### Fall 1-5 ######
                        ' f_neig follows the tilt after the wall override. Worked: Glastyp 1 gives
                        ' 1.0 at 90° and 1.25 at 0°, so a flat roof window raises UA by a quarter
                        ' under rule set 14.
                        .f_neig = Berechnung_f_neig(.Neigung, .Verglasung.Glastyp)
                    Case 5 '### Fall 6 ###################
                        .f_neig = 1
                End Select

                '### Himmelsrichtung
                Select Case .Nutzungsart
                    ' The outer select admits only Nutzungsart 0 to 5. An unknown use type
                    ' therefore leaves both direction names empty even when the direction code is
                    ' valid, and the shading and radiation lookups below still run with that code.
                    Case 0, 1, 2, 3, 4, 5 '### Fall 1-6 #################
                        ' Direction codes run from -7 to 0. A code outside this range leaves both
                        ' names empty, and the direction-keyed tables below fall back to their
                        ' zero defaults.
                        Select Case .Himmelsrichtung_Berechnung
                            ' The four main directions use codes -7 to -4, and the four diagonals
                            ' use -3 to 0.
                            Case -7 '### Nord ###
                                .Himmelsrichtung_Kurz = "N"
                                ' The long names come from the application settings. Only the
                                ' short codes are fixed in the code.
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord
                            Case -6 '### West ###
                                .Himmelsrichtung_Kurz = "W"
                                .Himmelsrichtung_Lang = My.Settings.HR_West
                            Case -5 '### Süd ###
                                .Himmelsrichtung_Kurz = "S"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued
                            Case -4 '### Ost ###
                                .Himmelsrichtung_Kurz = "O"
                                .Himmelsrichtung_Lang = My.Settings.HR_Ost
                            Case -3 '### Nordwest ###
                                .Himmelsrichtung_Kurz = "NW"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                            Case -2 '### Südwest ###
                                .Himmelsrichtung_Kurz = "SW"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                            Case -1 '### Nordost ###
                                .Himmelsrichtung_Kurz = "NO"
                                .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                            Case 0 '### Südost ###
                                .Himmelsrichtung_Kurz = "SO"
                                .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                        End Select
                End Select
                ' The short direction code is reused for the XML export. Lichtkuppel and
                ' Vorhangfassade are always written as "false" here.
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                '### Sonnenschutzvorrichtung ###
                Select Case .Sonnenschutz_Art
                    ' Only sets the display label for codes 0 to 17. The g-value logic below
                    ' treats 0 and 1 to 13 separately.
                    Case 0 '### Sonnenschutzvorrichtung - keine
                        ' Sonnenschutz_Lang is not in the reset list, so an Art outside 0 to 17
                        ' keeps the label from an earlier call.
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_0
                    Case 1 '### Sonnenschutzvorrichtung - Außenliegender Sonnenschutz - grau
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_1
                    Case 2 '### Sonnenschutzvorrichtung - Außenliegender Sonnenschutz - hell
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_2
                    Case 3 '### Sonnenschutzvorrichtung - Außenliegender Sonnenschutz - Lichtdurchlässig
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_3
                    Case 4 '### Sonnenschutzvorrichtung - Lichtdurchlässiger Vorhang - grau
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_4
                    Case 5 '### Sonnenschutzvorrichtung - Lichtdurchlässiger Vorhang - hell
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_5
                    Case 6 '### Sonnenschutzvorrichtung - Lichtdurchlässiger Vorhang - weiß
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_6
                    Case 7 '### Sonnenschutzvorrichtung - Innenliegender Sonnenschutz - grau
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_7
                    Case 8 '### Sonnenschutzvorrichtung - Innenliegender Sonnenschutz - hell
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_8
                    Case 9 '### Sonnenschutzvorrichtung - Innenliegender Sonnenschutz - Lichtdurchlässig
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_9
                    Case 10 '### Sonnenschutzvorrichtung - Bindemittel getränkte Bänder
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_10
                    Case 11 '### Sonnenschutzvorrichtung - Innenliegende Markisolette
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_11
                    Case 12 '### Sonnenschutzvorrichtung - Mehrscheibenverglasung mit feststehendem Sonnenschutz - innen
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_12
                    Case 13 '### Sonnenschutzvorrichtung - Sprossen
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_13
                    Case 14 '### Sonnenschutzvorrichtung - Außenliegender Sonnenschutz oder Rolladenkästen
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_14
                    Case 15 '### Sonnenschutzvorrichtung - Verglasungen mit fest eingebautem Sonnenschutz
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_15
                    Case 16 '### Sonnenschutzvorrichtung - Sonnenschutz oder Vorhang auf der Rauminnenseite
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_16
                    Case 17 '### Sonnenschutzvorrichtung - Sonnenschutz aktiv dynamisch geregelt
                        .Sonnenschutz_Lang = My.Settings.Beschriftung_Fenster_Sonnenschutz_17
                End Select

                Select Case .Sonnenschutz_Typ
                    Case 0 '### handgeführt ###
                        '### Berechnung_FS (Manuell) #######################
                        '### winterliche Verschattung (f_b = 0,25) ##########
                        '### sommerliche Verschattung (f_b = 0,70) ##########
                        '### Standardwert (Anleitung Seite 21 Absatz 1) ####
                        '### Tabelle 3 Nr. 4 ################################
                        '### Tabelle 3 Nr. 5 ################################
                        '                        Manueller Sonnenschutz 	            handgeführt 		0,9(4) 	0,9(4) 
                        '                        Automatischer Sonnenschutz 	        motorbetrieben 	    0,85(4) 	0,75(5)
                        '                        Regenerativ geregelter Sonnenschutz 	SMI/LMI 	        0,9(4) 	0,9(5) 

                    Case 1 '### motorbetrieben ###
                    Case 2 '### mit Sensoren ###
                End Select

                '### Verschattung Standard ##########################
                If .Verschattung_Standard = False Then

                    ' These lookups use the final direction code and tilt from the override above.
                    ' Faktor_F_h, F_o and F_f are class indices into the tables, not angles.
                    .Faktor_F_h_Wert_Winter = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_h_Wert_Sommer = Horizontwinkel(.Neigung, .Faktor_F_h, .Himmelsrichtung_Berechnung, 1)
                    ' The overhang tables stop at class 3. An overhang class of 4 returns 0 and
                    ' makes both FS values 0.
                    .Faktor_F_o_Wert_Winter = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_o_Wert_Sommer = Ueberhangwinkel(.Neigung, .Faktor_F_o, .Himmelsrichtung_Berechnung, 1)
                    ' The side-fin tables also stop at class 3, so class 4 has the same effect
                    ' here.
                    .Faktor_F_f_Wert_Winter = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 0)
                    .Faktor_F_f_Wert_Sommer = Seitenwinkel(.Neigung, .Faktor_F_f, .Himmelsrichtung_Berechnung, 1)


                    ' The combined shading factor is the product of the three obstruction
                    ' factors, so every obstruction reduces it.
                    ' Worked: horizon 0.90, overhang 0.80, side fin 0.95 gives FS 0.684. A 0 from
                    ' any one of the three makes FS 0, and the gains below become 0 with it.
                    .Faktor_FS_Winter = .Faktor_F_f_Wert_Winter * .Faktor_F_h_Wert_Winter * .Faktor_F_o_Wert_Winter
                    ' Summer FS uses only the summer results, so the same obstruction can shade
                    ' differently by season. Worked: Süd, horizon class 2, at 90° gives 0.58 in
                    ' winter and 0.93 in summer (overhang and fin class 0).
                    .Faktor_FS_Sommer = .Faktor_F_f_Wert_Sommer * .Faktor_F_h_Wert_Sommer * .Faktor_F_o_Wert_Sommer
                Else
                    ' With the standard shading setting, both seasons use the flat FS of 0.9 and
                    ' FF is forced to 0.7. In the detailed branch above, .Faktor_FF is not
                    ' assigned and keeps the record's value.
                    .Faktor_FS_Winter = DLL_Faktor_FS
                    ' Both seasons take the same FS here. With no device, or with a Typ 0 device,
                    ' the winter and summer g_eff therefore come out equal.
                    .Faktor_FS_Sommer = DLL_Faktor_FS
                    ' Overwrites the record's Faktor_FF with 0.7. Every gain below reads
                    ' .Faktor_FF, so an FF set by the caller counts only with detailed shading.
                    .Faktor_FF = DLL_Faktor_FF
                End If

                '### Berechnung von G_Senk ##########################
                If .Sonnenschutz_Art = 0 Then '### Sonnenschutzvorrichtung - keine ###
                Else

                End If
                '### Berechnung von G_Senk ##########################
                Select Case .Sonnenschutz_Art
                    ' Without a device, g_eff = g × FS × FW × FV. Worked: 0.6 × 0.9 × 0.9 × 1.0 =
                    ' 0.486.
                    Case 0 '### Sonnenschutzvorrichtung - keine ###
                        .GWert_eff_Winter = .GWert_Gesamt * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                        ' The summer value feeds April to September in Berechnung_QS_day, and the
                        ' winter value the other six months.
                        .GWert_eff_Sommer = .GWert_Gesamt * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                    ' Only Sonnenschutz_Art 1 to 13 are handled in this block. Art 14 to 17 get a
                    ' label above but no assignment here, so GWert_eff_Winter and GWert_eff_Sommer
                    ' keep their earlier values.
                    Case 1 To 13
                        Select Case .Sonnenschutz_Typ
                            Case 0 '### handgeführt ###
                                ' For Typ 0, the device's g_tot at index Sonnenschutz_Art replaces
                                ' the glazing g. GWert_tot must hold an entry for every Art from 1
                                ' to 13.
                                .GWert_eff_Winter = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                                ' Typ 0 uses g_tot alone, with no blend and no cap against FS × g.
                                ' Worked: g_tot 0.1 × FS 0.9 × FW 0.9 × FV 1.0 = 0.081 in each
                                ' season.
                                .GWert_eff_Sommer = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                            Case 1 '### motorbetrieben ###
                                ' Typ 1 passes the glazing g and the device g_tot to
                                ' Sonnenschutzvorrichtung_Manuell, which blends them by
                                ' orientation and tilt.
                                .GWert_eff_Winter = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                                ' The last argument 1 selects the summer fraction column. A
                                ' Sonnenschutz_Typ other than 0, 1 or 2 assigns neither value, so
                                ' both g_eff keep the results of an earlier call.
                                .GWert_eff_Sommer = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                            Case 2 '### mit Sensoren ###
                                ' Typ 2 uses the same blend, with the fraction table in
                                ' Sonnenschutzvorrichtung_Strahlungsabhaengig.
                                .GWert_eff_Winter = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                                ' No entry of this fraction table is below the matching entry of
                                ' the Typ 1 table. With g_tot below g, the blend is therefore
                                ' never higher than for Typ 1. Worked: Süd at 90° in winter uses a
                                ' fraction of 0.77 against 0.71.
                                .GWert_eff_Sommer = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Gesamt, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                        End Select
                End Select
                '### Berechnung von G_Senk ##########################

                .Strahlungsabsorptionsgrad = 0.4
                ' Fixed for every window: absorption 0.4 and RSE 0.04.
                .RSE = 0.04

                ' Tilts above 45° get form factor 0.5. Exactly 45° still gets 1.
                If .Neigung > 45 Then
                    ' Formfaktor is only written in this class. The comparison uses the final
                    ' tilt, after any wall override.
                    .Formfaktor = 0.5
                Else
                    .Formfaktor = 1
                End If

                ' Codes 1 and 3 pair Zone1 with the fixed markers A and U. Code 2 pairs it with
                ' Zone2. Other codes leave the label unchanged.
                Select Case .Zone_Bauteillage
                    ' Zone_Bauteillage_Lang is not reset, so codes other than 1 to 3 keep the
                    ' label from an earlier call.
                    Case 1
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                End Select

                '### UA_WERT #########################################
                Select Case DLL_Energieeinsparverordnung
                    ' For these rule sets, UA is area × U with no tilt correction.
                    Case 5, 6, 8, 10, 12
                        ' Worked: 5.04 m² × 1.3 = 6.552. f_neig has been computed above but plays
                        ' no part under these rule sets.
                        .UA = .Flaeche * .UWert_Gesamt
                    Case 14
                        ' Rule set 14 multiplies U by the tilt factor. Worked: 5.04 m² × 1.3 ×
                        ' 1.13 = 7.40.
                        .UA = .Flaeche * (.UWert_Gesamt * .f_neig)
                End Select
                '####################################################

                '### UA_UWB #########################################
                .UA_UWB = .UA + (.Flaeche * DLL_UWB)
                ' The thermal-bridge surcharge is Flaeche × DLL_UWB and is added to UA without FX
                ' weighting. FXUA_UWB therefore weights only UA. Worked: UA 6, FX 0.5, area 5, UWB
                ' 0.05 gives FXUA 3 and FXUA_UWB 3.25.
                .UWB = .Flaeche * DLL_UWB
                '####################################################

                '#### FXUA ##########################################
                .FXUA = .UA * .FX
                '#### FXUA_UWB #####################################
                .FXUA_UWB = .FXUA + (.Flaeche * DLL_UWB)
                '####################################################

                '### Strahlungsintensität ###
                ' Stored on the record because QS_day, the July and September comparisons and the
                ' reference gains all read it.
                .Strahlungsintensitaet = Strahlungsintensitaet(.Neigung, .Himmelsrichtung_Berechnung)
                '############################

                '### QS ######################################################
                .QS_day = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter, .GWert_eff_Sommer, .Faktor_FF, .Strahlungsintensitaet)
                ' Daily gains are expanded to monthly gains and a yearly sum. The reference gains
                ' below reuse the same radiation and FF.
                .QS_mth = Berechnung_day_mth(.QS_day)

                ' Any Art above 0 takes the device comparison, including 14 to 17, and reads
                ' GWert_tot at that index. A negative Art goes to the no-device branch.
                If .Sonnenschutz_Art > 0 Then

                    ' With a shading device, the July gain uses whichever is larger: the device's
                    ' g_tot on the cooling radiation, or the plain g on the diffuse radiation.
                    ' Worked: g_tot 0.1 × 500 = 50 is below g 0.6 × diffuse 100 = 60, so the
                    ' diffuse term is used. Unlike QS_day, these values use neither FS nor FW, and
                    ' they are not scaled by 0.024 or by day counts.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_Juli < .GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.Juli Then
                        ' The diffuse value comes from the shared Konstante table, not from this
                        ' window's radiation. The diffuse term therefore does not change with
                        ' direction or tilt.
                        .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.Juli
                    Else
                        ' The device term applies g_tot to the month's cooling radiation.
                        ' Strahlungsintensitaet takes that radiation from the horizontal table up
                        ' to 60° and from the direction's vertical table above 60°.
                        .QS_mth_Klima.Juli = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    End If

                    ' Same rule as July, applied to September.
                    If .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Strahlungsintensitaet.Kuehl_September < .GWert_Gesamt * Konstante.Strahlungsintensitaet.Diffuse.September Then
                        ' Worked: g_tot 0.1 × 400 = 40 is below g 0.6 × 90 = 54, so September uses
                        ' the diffuse term 0.6 × area × FF × FV × 90.
                        .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * Konstante.Strahlungsintensitaet.Diffuse.September
                    Else
                        .QS_mth_Klima.September = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                    End If
                Else
                    ' Without a shading device, g is applied directly to the cooling radiation for
                    ' the month. No diffuse comparison is made.
                    .QS_mth_Klima.Juli = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    ' Without a device the diffuse comparison is skipped, even where the diffuse
                    ' term would be larger.
                    .QS_mth_Klima.September = .GWert_Gesamt * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September

                End If

                '############################################################

                Select Case .Himmelsrichtung_Berechnung
                    ' The two hour counts always add up to 24: 24 + 0, 19.2 + 4.8, 16.08 + 7.92.
                    ' An unknown direction keeps the earlier values.
                    Case -7, -3, -1 '### Nord, Nordwest ,Nordost ###
                        ' North-facing codes put all 24 hours into t_TL_SNA. The split depends
                        ' only on the direction code, not on the shading device.
                        .t_TL_SNA = 24
                        .t_TL_SA = 0
                    Case -6, -4 '### West, Ost ###
                        ' 19.2 and 4.8 are 80 % and 20 % of 24.
                        .t_TL_SNA = 19.2
                        .t_TL_SA = 4.8
                    Case -5, -2, 0 '### Süd, Südost, Südwest ###
                        ' 16.08 and 7.92 are 67 % and 33 % of 24.
                        .t_TL_SNA = 16.08
                        .t_TL_SA = 7.92
                End Select

                ' Worked: TD65 0.78 × FF 0.7 × FV 1.0 × FW 0.9 = 0.4914.
                .teta_eff_SNA = .TD65_Gesamt * .Faktor_FF * DLL_Faktor_FV * DLL_Faktor_FW

                ' 0.7 without a device, 0.15 for Typ 0, 0.4 for Typ 1 and 2. Art 14 to 17 and
                ' other Typ values keep the earlier value.
                Select Case .Sonnenschutz_Art
                    Case 0
                        ' 0.7 applies whenever there is no device, whatever Sonnenschutz_Typ
                        ' holds.
                        .C_TL_Vers_SA = 0.7
                    Case 1 To 13
                        Select Case .Sonnenschutz_Typ
                            Case 0 '### handgeführt ###
                                .C_TL_Vers_SA = 0.15
                            Case 1, 2 '### motorbetrieben ###
                                .C_TL_Vers_SA = 0.4
                        End Select
                End Select

                '### Referenzgebäude - Fall 1-5 ####################################
                Select Case DLL_Gebaeude_Solltemperatur
                    ' Only Fall 1 switches on the solar-control glazing flag. Fall 6 has g and
                    ' TD65 of 0, so its reference solar gains are 0. Glastyp_Referenz is 1 in
                    ' every branch.
                    Case 0, 2
                        ' DLL_Gebaeude_Solltemperatur is a Single, so only the exact values 0, 1
                        ' and 2 match. A fractional value such as 0.5 falls through every branch
                        ' and leaves the reference U, g and TD65 at 0.
                        Select Case .Nutzungsart
                            Case 0 '### Fall 1 ##########################################
                                .UWert_Referenz = 1.3

                                ' Only Fall 1 reads the actual glazing's Sonnenschutzverglasung
                                ' flag. Fall 2 to 5 always take 0.6 and 0.78.
                                If .Verglasung.Sonnenschutzverglasung = False Then
                                    .GWert_Referenz = 0.6
                                    .TD65_Referenz = 0.78
                                    .Glastyp_Referenz = 1
                                Else
                                    ' With solar-control glazing, the reference g drops from 0.6
                                    ' to 0.35. Without a device, the reference solar gains fall by
                                    ' the same ratio, because they are linear in GWert_Referenz.
                                    .GWert_Referenz = 0.35
                                    .TD65_Referenz = 0.62
                                    .Glastyp_Referenz = 1
                                End If
                            Case 1, 2, 3 '### Fall 2-4 ######################################
                                .UWert_Referenz = 1.3
                                .GWert_Referenz = 0.6
                                .TD65_Referenz = 0.78
                                .Glastyp_Referenz = 1
                            ' Fall 5 takes the same values as Fall 2 to 4, so it gives the same
                            ' reference figures.
                            Case 4 '### Fall 5 ##########################################
                                .UWert_Referenz = 1.3
                                .GWert_Referenz = 0.6
                                .TD65_Referenz = 0.78
                                .Glastyp_Referenz = 1
                            Case 5 '### Fall 6 ###################################################
                                ' Worked for Fall 6 under code 0 or 2: 5 m² × 1.8 = 9.0 for
                                ' UA_Referenz. Rule set 14 uses f_neig_Referenz 1 for Fall 6 and
                                ' gives the same 9.0.
                                .UWert_Referenz = 1.8
                                .GWert_Referenz = 0
                                .TD65_Referenz = 0
                                .Glastyp_Referenz = 1
                        End Select
                        ' Set after the Nutzungsart select, so the surcharge is 0.05 even for a
                        ' Nutzungsart outside 0 to 5, while the reference U, g and TD65 stay 0.
                        Referenzgebaeude_UWB = 0.05
                    Case 1
                        Select Case .Nutzungsart
                            Case 0 '### Fall 1 ##########################################
                                ' Code 1 raises every reference U: 1.9 instead of 1.3 for Fall 1
                                ' to 5, and 2.9 instead of 1.8 for Fall 6. g and TD65 match code
                                ' 0.
                                .UWert_Referenz = 1.9

                                If .Verglasung.Sonnenschutzverglasung = False Then
                                    .GWert_Referenz = 0.6
                                    .TD65_Referenz = 0.78
                                    .Glastyp_Referenz = 1
                                Else
                                    .GWert_Referenz = 0.35
                                    .TD65_Referenz = 0.62
                                    .Glastyp_Referenz = 1
                                End If
                            Case 1, 2, 3 '### Fall 2-4 ######################################
                                .UWert_Referenz = 1.9
                                .GWert_Referenz = 0.6
                                .TD65_Referenz = 0.78
                                .Glastyp_Referenz = 1
                            Case 4 '### Fall 5 ##########################################
                                .UWert_Referenz = 1.9
                                .GWert_Referenz = 0.6
                                .TD65_Referenz = 0.78
                                .Glastyp_Referenz = 1
                            Case 5 '### Fall 6 ###################################################
                                .UWert_Referenz = 2.9
                                .GWert_Referenz = 0
                                .TD65_Referenz = 0
                                .Glastyp_Referenz = 1
                        End Select
                        ' Code 1 doubles the reference surcharge. Worked: 5 m² × 0.1 = 0.5 is
                        ' added to UA_Referenz, against 0.25 under codes 0 and 2.
                        Referenzgebaeude_UWB = 0.1
                End Select
                ' Placed after the Solltemperatur select so that it overrides the surcharge chosen
                ' there.
                If DLL_Anbau Then Referenzgebaeude_UWB = DLL_UWB
                '############################################################

                '### Referenzgebäude - Fall 1-5 ####################################
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3, 4 '### Fall 1-5 ####################################
                        ' Uses the actual tilt but the reference glass type. If no Solltemperatur
                        ' branch ran, Glastyp_Referenz keeps its earlier value.
                        .f_neig_Referenz = Berechnung_f_neig(.Neigung, .Glastyp_Referenz)
                    Case 5 '### Fall 6 ###################################################
                        .f_neig_Referenz = 1
                End Select
                '############################################################

                '### UA_WERT #################################################################
                Select Case DLL_Energieeinsparverordnung
                    ' Same rule-set switch as the actual UA, so both sides are corrected for tilt
                    ' or neither is.
                    Case 5, 6, 8, 10, 12
                        ' Worked: 5.04 m² × 1.3 = 6.552, the same as the actual window when both
                        ' U-values are 1.3.
                        .UA_Referenz = .Flaeche * .UWert_Referenz
                    Case 14
                        ' Worked: 5.04 m² × 1.3 × f_neig_Referenz 1.25 (Glastyp 1 at 0°) = 8.19.
                        .UA_Referenz = .Flaeche * (.UWert_Referenz * .f_neig_Referenz)
                End Select

                '### UA_UWB #########################################
                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche * Referenzgebaeude_UWB)
                ' Like the actual window, the reference surcharge is added unweighted.
                ' FXUA_Referenz uses the actual window's FX.
                .UWB_Referenz = .Flaeche * Referenzgebaeude_UWB
                '####################################################

                '### FXUA_Referenz ##########################################################
                .FXUA_Referenz = .UA_Referenz * .FX
                '### FXUA_UWB ###############################################################
                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche * Referenzgebaeude_UWB)
                '############################################################################


                '### Berechnung von G_Senk Referenzgebäude ##########################
                If .Sonnenschutz_Art = 0 Then '### Sonnenschutzvorrichtung - keine ###
                    ' The reference window keeps the actual window's seasonal FS and only swaps
                    ' the base g for GWert_Referenz.
                    .GWert_eff_Winter_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                    ' Worked: 0.6 × 0.9 × 0.9 × 1.0 = 0.486. With the solar-control reference it
                    ' is 0.35 × 0.9 × 0.9 × 1.0 = 0.2835.
                    .GWert_eff_Sommer_Referenzgebaeude = .GWert_Referenz * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                Else
                    ' Any Sonnenschutz_Art other than 0, including 14 to 17, takes this device
                    ' branch. It reads g_tot from the actual glazing at that index.
                    Select Case .Sonnenschutz_Typ
                        Case 0 '### handgeführt ###
                            ' Typ 0 does not use GWert_Referenz, so the reference g_eff is the
                            ' same product as the actual side's for the same device and FS.
                            .GWert_eff_Winter_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Winter * DLL_Faktor_FW * DLL_Faktor_FV
                            .GWert_eff_Sommer_Referenzgebaeude = .Verglasung.GWert_tot(.Sonnenschutz_Art) * .Faktor_FS_Sommer * DLL_Faktor_FW * DLL_Faktor_FV
                        Case 1 '### motorbetrieben ###
                            ' Typ 1 blends g_tot with GWert_Referenz, so the cap becomes FS ×
                            ' GWert_Referenz. A reference g of 0 (Fall 6) makes the cap 0, and the
                            ' result is 0 for any non-negative g_tot.
                            .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Manuell(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                        Case 2 '### mit Sensoren ###
                            ' Typ 2 follows the same rule with the radiation-dependent fraction
                            ' table.
                            .GWert_eff_Winter_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Winter, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 0)
                            .GWert_eff_Sommer_Referenzgebaeude = Sonnenschutzvorrichtung_Strahlungsabhaengig(.Neigung, .Himmelsrichtung_Berechnung, .Faktor_FS_Sommer, DLL_Faktor_FW, DLL_Faktor_FV, .GWert_Referenz, .Verglasung.GWert_tot(.Sonnenschutz_Art), 1)
                    End Select
                End If
                '####################################################################

                '### QS #############################################################
                .QS_day_Referenzgebaeude = Berechnung_QS_day(.Flaeche, .GWert_eff_Winter_Referenzgebaeude, .GWert_eff_Sommer_Referenzgebaeude, .Faktor_FF, .Strahlungsintensitaet)
                ' Uses the same Konstante.Anzahl_Tage counts as the actual window, so both Jahr
                ' sums cover the same days.
                .QS_mth_Referenzgebaeude = Berechnung_day_mth(.QS_day_Referenzgebaeude)

                ' Same July and September rule as for the actual window, using GWert_Referenz in
                ' place of GWert_Gesamt, with the actual window's device g_tot and FF.
                If .Sonnenschutz_Art > 0 Then

                    ' With GWert_Referenz 0 (Fall 6) the right side is 0. For a non-negative g_tot
                    ' term the else branch then runs, and the reference July gain uses g_tot on
                    ' the cooling radiation.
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
                    .QS_mth_Klima_Referenzgebaeude.Juli = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_Juli
                    .QS_mth_Klima_Referenzgebaeude.September = .GWert_Referenz * .Flaeche * .Faktor_FF * DLL_Faktor_FV * .Strahlungsintensitaet.Kuehl_September
                End If
                '############################################################

                Select Case .Sonnenschutz_Art
                    ' Art 14 to 17 and negative Art values keep the reference value of an earlier
                    ' call.
                    Case 0
                        ' The reference uses 0.15 for every device, whatever Sonnenschutz_Typ is.
                        .C_TL_Vers_SA_Referenz = 0.7
                    Case 1 To 13
                        .C_TL_Vers_SA_Referenz = 0.15
                End Select

                ' Same split as for the actual window, so for codes -7 to 0 the actual and
                ' reference hours match.
                Select Case .Himmelsrichtung_Berechnung
                    Case -7, -3, -1 '### Nord, Nordwest ,Nordost ###
                        .t_TL_SNA_Referenz = 24
                        .t_TL_SA_Referenz = 0
                    Case -6, -4 '### West, Ost ###
                        .t_TL_SNA_Referenz = 19.2
                        .t_TL_SA_Referenz = 4.8
                    Case -5, -2, 0 '### Süd, Südost, Südwest ###
                        .t_TL_SNA_Referenz = 16.08
                        .t_TL_SA_Referenz = 7.92
                    ' Code -8 appears only on the reference side and gets the north split. The
                    ' actual t_TL values keep earlier results for that code.
                    Case -8 'Nord
                        .t_TL_SNA_Referenz = 24
                        .t_TL_SA_Referenz = 0

                End Select

                ' Uses the actual window's FF, FV and FW, so only the TD65 value differs from the
                ' actual side.
                .teta_eff_SNA_Referenz = .TD65_Referenz * .Faktor_FF * DLL_Faktor_FV * DLL_Faktor_FW

                ' Code 0 disables the check. Codes 11 to 18 map to a permitted U value. Other
                ' codes leave the three strings unchanged.
                Select Case .Bauteilverfahren
                    Case 0 '### Verfahren deaktiviert ###
                        ' With the check disabled, the actual U is still shown, formatted to two
                        ' decimals in the regional number format.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    ' The order of the codes in this list has no effect. Each listed code gets an
                    ' x_Wert in the inner select.
                    Case 11, 12, 13, 14, 18, 15, 16, 17 '###  ###
                        Dim x_Wert As Single
                        ' All eight codes listed above match one of these inner cases, so x_Wert
                        ' is always set before it is used.
                        Select Case .Bauteilverfahren
                            Case 11, 12 ' "1.3 W/(m²K)"
                                x_Wert = 1.3
                            Case 13 ' "1.1 W/(m²K)"
                                x_Wert = 1.1
                            Case 14, 18 ' "1.6 W/(m²K)"
                                x_Wert = 1.6
                            Case 15 ' "1.8 W/(m²K)"
                                x_Wert = 1.8
                            Case 16, 17 ' "2.0 W/(m²K)"
                                x_Wert = 2.0
                        End Select

                        ' Worked: U 1.234 shows as "1.23" against a Soll of "1.30" for codes 11
                        ' and 12, and the check passes.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert_Gesamt, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(x_Wert, 2).ToString

                        ' An equal value passes. The comparison uses the unrounded U, while the
                        ' displayed value is rounded. Worked: U 1.304 is shown as 1.30 but fails
                        ' against 1.3.
                        If .UWert_Gesamt <= x_Wert Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                '### Zonenparameter ###############################################
                Select Case .Nutzungsart
                    ' 30 for Nutzungsart 1 to 3, 0 for the others. An unknown code keeps the reset
                    ' value 0.
                    Case 0
                        .Zone_Temp_Kuehlung = 0
                    Case 1
                        .Zone_Temp_Kuehlung = 30
                    Case 2
                        .Zone_Temp_Kuehlung = 30
                    Case 3
                        .Zone_Temp_Kuehlung = 30
                    Case 4
                        .Zone_Temp_Kuehlung = 0
                    Case 5
                        .Zone_Temp_Kuehlung = 0
                End Select
                '##################################################################
            End If

            '#################################################################################################################
        End With

    End Sub
    ''' <summary>
    ''' Winter (WinterSommer 0) or summer (1) shading factor for a horizon obstruction. Winkel is a
    ''' class index from 0 to 4, and class 0 gives 1 everywhere. An unknown direction code, a Winkel
    ''' outside 0 to 4, or a Neigung outside 0 to 90 leaves the factors at 0 and returns 0. A
    ''' WinterSommer other than 0 or 1, or an exception, also returns 0.
    ''' </summary>
    Public Function Horizontwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single
        ' Any exception inside is caught and ignored. The function then returns its default 0,
        ' which Berechnung multiplies straight into FS.
        Try
            ' The ten anchors (five tilts, two seasons) all start at 0. A direction or class
            ' without an entry therefore interpolates between zeros and returns 0.
            Dim Faktor_T_N As Single = 0
            Dim Faktor_U_N As Single = 0
            Dim Faktor_T_O As Single = 0
            Dim Faktor_U_O As Single = 0
            Dim Faktor_T_S As Single = 0
            Dim Faktor_U_S As Single = 0
            Dim Faktor_T_W As Single = 0
            Dim Faktor_U_W As Single = 0
            Dim Faktor_T_R As Single = 0
            Dim Faktor_U_R As Single = 0


            ' In every table, the _R pair is the value at 0° tilt, _W at 30°, _S at 45°, _O at 60°
            ' and _N at 90°, as the interpolation blocks below show. _T values feed the winter
            ' result and _U values the summer result.
            Select Case Himmelsrichtung '### Nord ###################################
                ' Direction codes are compared as Single values, so only the exact whole codes -7
                ' to 0 match. Code -8 is not listed here.
                Case -7
                    Select Case Winkel
                        ' Class 0 sets every anchor to 1, so the factor is 1 at any tilt from 0 to
                        ' 90 in both seasons.
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            ' Worked for a vertical north window in class 1: the 90° anchors give
                            ' 0.9 in winter and 0.88 in summer.
                            Faktor_T_N = 0.9
                            Faktor_U_N = 0.88
                            Faktor_T_O = 0.9
                            Faktor_U_O = 0.89
                            Faktor_T_S = 0.91
                            Faktor_U_S = 0.91
                            Faktor_T_W = 0.93
                            Faktor_U_W = 0.95
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.8
                            Faktor_U_N = 0.8
                            Faktor_T_O = 0.8
                            Faktor_U_O = 0.78
                            Faktor_T_S = 0.81
                            Faktor_U_S = 0.81
                            Faktor_T_W = 0.85
                            Faktor_U_W = 0.87
                            ' Here the 0° winter anchor 0.77 is below the 30° value 0.85, so in
                            ' this class the winter factor rises with tilt from 0° to 30°.
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.73
                            Faktor_U_N = 0.75
                            Faktor_T_O = 0.7
                            Faktor_U_O = 0.68
                            Faktor_T_S = 0.72
                            Faktor_U_S = 0.71
                            Faktor_T_W = 0.76
                            Faktor_U_W = 0.77
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                        Case 4
                            Faktor_T_N = 0.67
                            Faktor_U_N = 0.71
                            Faktor_T_O = 0.61
                            Faktor_U_O = 0.6
                            Faktor_T_S = 0.62
                            Faktor_U_S = 0.61
                            Faktor_T_W = 0.57
                            Faktor_U_W = 0.59
                            Faktor_T_R = 0.35
                            Faktor_U_R = 0.57
                    End Select
                ' Nordost and Nordwest share one table, so mirrored orientations get the same
                ' factor.
                Case -1, -3 '#### Nordost, Nordwest ##########################################
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.88
                            Faktor_U_N = 0.88
                            Faktor_T_O = 0.89
                            Faktor_U_O = 0.9
                            Faktor_T_S = 0.9
                            Faktor_U_S = 0.92
                            Faktor_T_W = 0.93
                            Faktor_U_W = 0.94
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.78
                            Faktor_U_N = 0.74
                            Faktor_T_O = 0.77
                            Faktor_U_O = 0.77
                            Faktor_T_S = 0.79
                            Faktor_U_S = 0.81
                            Faktor_T_W = 0.82
                            Faktor_U_W = 0.86
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.7
                            Faktor_U_N = 0.63
                            Faktor_T_O = 0.67
                            Faktor_U_O = 0.64
                            Faktor_T_S = 0.68
                            Faktor_U_S = 0.68
                            Faktor_T_W = 0.72
                            Faktor_U_W = 0.75
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                        Case 4
                            Faktor_T_N = 0.65
                            Faktor_U_N = 0.55
                            Faktor_T_O = 0.59
                            Faktor_U_O = 0.52
                            Faktor_T_S = 0.59
                            Faktor_U_S = 0.56
                            Faktor_T_W = 0.53
                            Faktor_U_W = 0.58
                            Faktor_T_R = 0.35
                            Faktor_U_R = 0.57
                    End Select
                ' Ost and West share one table.
                Case -4, -6
                    Select Case Winkel '#### Ost, West #################################################
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.83
                            Faktor_U_N = 0.91
                            Faktor_T_O = 0.86
                            Faktor_U_O = 0.92
                            Faktor_T_S = 0.88
                            Faktor_U_S = 0.93
                            Faktor_T_W = 0.91
                            Faktor_U_W = 0.95
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.59
                            Faktor_U_N = 0.79
                            Faktor_T_O = 0.63
                            Faktor_U_O = 0.81
                            Faktor_T_S = 0.67
                            Faktor_U_S = 0.84
                            Faktor_T_W = 0.72
                            Faktor_U_W = 0.87
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.49
                            Faktor_U_N = 0.65
                            Faktor_T_O = 0.49
                            Faktor_U_O = 0.69
                            Faktor_T_S = 0.52
                            Faktor_U_S = 0.72
                            Faktor_T_W = 0.57
                            Faktor_U_W = 0.77
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                        Case 4
                            Faktor_T_N = 0.44
                            Faktor_U_N = 0.53
                            Faktor_T_O = 0.41
                            Faktor_U_O = 0.56
                            Faktor_T_S = 0.43
                            Faktor_U_S = 0.59
                            Faktor_T_W = 0.41
                            Faktor_U_W = 0.6
                            Faktor_T_R = 0.35
                            Faktor_U_R = 0.57
                    End Select
                ' Südost (code 0) and Südwest (code -2) share one table.
                Case 0, -2 '### Südost, Südwest #############################################
                    Select Case Winkel
                        Case 0 '############################################################
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.88
                            Faktor_U_N = 0.94
                            Faktor_T_O = 0.9
                            Faktor_U_O = 0.95
                            Faktor_T_S = 0.91
                            Faktor_U_S = 0.96
                            Faktor_T_W = 0.92
                            Faktor_U_W = 0.96
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.58
                            Faktor_U_N = 0.86
                            Faktor_T_O = 0.61
                            Faktor_U_O = 0.88
                            Faktor_T_S = 0.63
                            Faktor_U_S = 0.89
                            Faktor_T_W = 0.67
                            Faktor_U_W = 0.9
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.41
                            Faktor_U_N = 0.76
                            Faktor_T_O = 0.42
                            Faktor_U_O = 0.78
                            Faktor_T_S = 0.44
                            Faktor_U_S = 0.79
                            Faktor_T_W = 0.49
                            Faktor_U_W = 0.81
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                        Case 4
                            Faktor_T_N = 0.32
                            Faktor_U_N = 0.64
                            Faktor_T_O = 0.31
                            Faktor_U_O = 0.65
                            Faktor_T_S = 0.33
                            Faktor_U_S = 0.66
                            Faktor_T_W = 0.33
                            Faktor_U_W = 0.64
                            Faktor_T_R = 0.35
                            Faktor_U_R = 0.57
                    End Select
                ' Worked: Süd in class 4 at 90° gives 0.28 in winter against 0.78 in summer, the
                ' widest seasonal gap among the class 4 anchors at 90°.
                Case -5 '#### Süd ################################################################
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.9
                            Faktor_U_N = 0.96
                            Faktor_T_O = 0.91
                            Faktor_U_O = 0.97
                            Faktor_T_S = 0.91
                            Faktor_U_S = 0.97
                            Faktor_T_W = 0.93
                            Faktor_U_W = 0.97
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.58
                            Faktor_U_N = 0.93
                            Faktor_T_O = 0.6
                            Faktor_U_O = 0.93
                            Faktor_T_S = 0.62
                            Faktor_U_S = 0.93
                            Faktor_T_W = 0.66
                            Faktor_U_W = 0.93
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.38
                            Faktor_U_N = 0.88
                            Faktor_T_O = 0.39
                            Faktor_U_O = 0.86
                            Faktor_T_S = 0.41
                            Faktor_U_S = 0.85
                            Faktor_T_W = 0.46
                            Faktor_U_W = 0.85
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                        Case 4
                            Faktor_T_N = 0.28
                            Faktor_U_N = 0.78
                            Faktor_T_O = 0.28
                            Faktor_U_O = 0.72
                            Faktor_T_S = 0.3
                            Faktor_U_S = 0.7
                            Faktor_T_W = 0.31
                            Faktor_U_W = 0.66
                            Faktor_T_R = 0.35
                            Faktor_U_R = 0.57
                    End Select
            End Select

            Dim Funktion_0_30_T As Single = 0
            Dim Funktion_0_30_U As Single = 0
            Dim Funktion_30_45_T As Single = 0
            Dim Funktion_30_45_U As Single = 0
            Dim Funktion_Gradzahl As Single = 0
            Dim Funktion_Deltazahl As Single = 0

            ' Linear interpolation between the two anchor tilts that bracket Neigung. Exactly 30,
            ' 45 and 60 fall into the lower block. Worked: Neigung 40 with _T_W 0.85 and _T_S 0.81
            ' gives 0.85 − 0.04 / 15 × 10 = 0.8233.
            If Neigung >= 0 And Neigung <= 30 Then
                Funktion_0_30_T = Faktor_T_R
                Funktion_0_30_U = Faktor_U_R
                Funktion_30_45_T = Faktor_T_W
                Funktion_30_45_U = Faktor_U_W
                Funktion_Gradzahl = 30
                ' The winter result starts at the lower-tilt anchor and moves toward the upper one
                ' in proportion to how far the tilt lies into the block.
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                ' The summer result reuses Funktion_0_30_U. It first holds the lower anchor and is
                ' then overwritten with the interpolated value, while the winter result goes into
                ' the separate Funktion_Deltazahl.
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            ' The strict > on each lower bound keeps the blocks from overlapping, so exactly one
            ' block runs for any tilt from 0 to 90.
            If Neigung > 30 And Neigung <= 45 Then
                Funktion_0_30_T = Faktor_T_W
                Funktion_0_30_U = Faktor_U_W
                Funktion_30_45_T = Faktor_T_S
                Funktion_30_45_U = Faktor_U_S
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            ' Worked: Neigung 50, Süd class 2 winter: 0.62 − (0.62 − 0.6) / 15 × 5 = 0.6133.
            If Neigung > 45 And Neigung <= 60 Then
                Funktion_0_30_T = Faktor_T_S
                Funktion_0_30_U = Faktor_U_S
                Funktion_30_45_T = Faktor_T_O
                Funktion_30_45_U = Faktor_U_O
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            ' Worked: Neigung 90 gives (90 − 60) / 30 = 1, so the result is exactly the 90°
            ' anchor.
            If Neigung > 60 And Neigung <= 90 Then
                Funktion_0_30_T = Faktor_T_O
                Funktion_0_30_U = Faktor_U_O
                Funktion_30_45_T = Faktor_T_N
                Funktion_30_45_U = Faktor_U_N
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            ' FormatNumber rounds to the decimals set in the regional settings, and the string is
            ' converted back to Single. The returned factor therefore carries only those decimals,
            ' e.g. 0.8233 becomes 0.82 at two decimals.
            Select Case WinterSommer
                Case 0
                    Horizontwinkel = FormatNumber(Funktion_Deltazahl)
                Case 1
                    Horizontwinkel = FormatNumber(Funktion_0_30_U)
            End Select

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Overhang shading factor, built the same way as Horizontwinkel. Winkel here runs from 0 to 3,
    ''' and any other class returns 0.
    ''' </summary>
    Public Function Ueberhangwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single
        ' An exception is caught and ignored in the same way as in Horizontwinkel, and the
        ' function returns 0.
        Try
            Dim Faktor_T_N As Single = 0
            Dim Faktor_U_N As Single = 0
            Dim Faktor_T_O As Single = 0
            Dim Faktor_U_O As Single = 0
            Dim Faktor_T_S As Single = 0
            Dim Faktor_U_S As Single = 0
            Dim Faktor_T_W As Single = 0
            Dim Faktor_U_W As Single = 0
            Dim Faktor_T_R As Single = 0
            Dim Faktor_U_R As Single = 0

            Select Case Himmelsrichtung
                Case -7 'Nord
                    ' At 0° tilt (_R) the values depend only on Winkel, not on direction, and
                    ' match the _R values in Horizontwinkel and Seitenwinkel.
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        ' For north, the winter anchors from 45° up are 1 in every class. An
                        ' overhang on a steep north window therefore lowers only the summer value
                        ' there.
                        Case 1
                            Faktor_T_N = 1
                            Faktor_U_N = 0.99
                            Faktor_T_O = 1
                            Faktor_U_O = 0.96
                            Faktor_T_S = 1
                            Faktor_U_S = 0.87
                            Faktor_T_W = 0.99
                            Faktor_U_W = 0.83
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 1
                            Faktor_U_N = 0.98
                            Faktor_T_O = 1
                            Faktor_U_O = 0.95
                            Faktor_T_S = 1
                            Faktor_U_S = 0.84
                            Faktor_T_W = 0.99
                            Faktor_U_W = 0.73
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 1
                            Faktor_U_N = 0.96
                            Faktor_T_O = 1
                            Faktor_U_O = 0.93
                            Faktor_T_S = 1
                            Faktor_U_S = 0.82
                            Faktor_T_W = 0.99
                            Faktor_U_W = 0.67
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                Case -1, -3 'Nordwest, Nordost
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 1
                            Faktor_U_N = 0.95
                            Faktor_T_O = 0.99
                            Faktor_U_O = 0.95
                            Faktor_T_S = 0.99
                            Faktor_U_S = 0.93
                            Faktor_T_W = 0.97
                            Faktor_U_W = 0.91
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.99
                            Faktor_U_N = 0.91
                            Faktor_T_O = 0.99
                            Faktor_U_O = 0.91
                            Faktor_T_S = 0.98
                            Faktor_U_S = 0.89
                            Faktor_T_W = 0.96
                            Faktor_U_W = 0.85
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.98
                            Faktor_U_N = 0.85
                            Faktor_T_O = 0.98
                            Faktor_U_O = 0.87
                            Faktor_T_S = 0.98
                            Faktor_U_S = 0.84
                            Faktor_T_W = 0.95
                            Faktor_U_W = 0.8
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                Case -4, -6 'Ost, West
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.97
                            Faktor_U_N = 0.92
                            Faktor_T_O = 0.98
                            Faktor_U_O = 0.96
                            Faktor_T_S = 0.99
                            Faktor_U_S = 0.96
                            Faktor_T_W = 0.96
                            Faktor_U_W = 0.95
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.93
                            Faktor_U_N = 0.85
                            Faktor_T_O = 0.97
                            Faktor_U_O = 0.92
                            Faktor_T_S = 0.97
                            Faktor_U_S = 0.92
                            Faktor_T_W = 0.97
                            Faktor_U_W = 0.92
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.87
                            Faktor_U_N = 0.76
                            Faktor_T_O = 0.95
                            Faktor_U_O = 0.86
                            Faktor_T_S = 0.95
                            Faktor_U_S = 0.88
                            Faktor_T_W = 0.95
                            Faktor_U_W = 0.88
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                ' Worked: Südost class 3 at 90° gives 0.8 in winter and 0.65 in summer.
                Case 0, -2 'Südost, Südwest
                    Select Case Winkel
                        Case 0 '############################################################
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.96
                            Faktor_U_N = 0.88
                            Faktor_T_O = 0.99
                            Faktor_U_O = 0.96
                            Faktor_T_S = 1
                            Faktor_U_S = 0.97
                            Faktor_T_W = 1
                            Faktor_U_W = 0.98
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.9
                            Faktor_U_N = 0.77
                            Faktor_T_O = 0.99
                            Faktor_U_O = 0.91
                            Faktor_T_S = 0.99
                            Faktor_U_S = 0.94
                            Faktor_T_W = 1
                            Faktor_U_W = 0.96
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.8
                            Faktor_U_N = 0.65
                            Faktor_T_O = 0.97
                            Faktor_U_O = 0.83
                            Faktor_T_S = 0.99
                            Faktor_U_S = 0.89
                            Faktor_T_W = 0.99
                            Faktor_U_W = 0.92
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                ' Worked: Süd class 3 gives 1 in winter and 0.97 in summer at 30°, and 0.79 and
                ' 0.6 at 90°.
                Case -5 'Süd
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.97
                            Faktor_U_N = 0.81
                            Faktor_T_O = 1
                            Faktor_U_O = 0.94
                            Faktor_T_S = 1
                            Faktor_U_S = 0.98
                            Faktor_T_W = 1
                            Faktor_U_W = 0.99
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.9
                            Faktor_U_N = 0.68
                            Faktor_T_O = 1
                            Faktor_U_O = 0.87
                            Faktor_T_S = 1
                            Faktor_U_S = 0.95
                            Faktor_T_W = 1
                            Faktor_U_W = 0.99
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.79
                            Faktor_U_N = 0.6
                            Faktor_T_O = 1
                            Faktor_U_O = 0.74
                            Faktor_T_S = 1
                            Faktor_U_S = 0.89
                            Faktor_T_W = 1
                            Faktor_U_W = 0.97
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
            End Select

            '### Berechnung des Überhangwinkels ###########################

            Dim Funktion_0_30_T As Single = 0
            Dim Funktion_0_30_U As Single = 0
            Dim Funktion_30_45_T As Single = 0
            Dim Funktion_30_45_U As Single = 0
            Dim Funktion_Gradzahl As Single = 0
            Dim Funktion_Deltazahl As Single = 0

            ' The four tilt blocks are the same as in Horizontwinkel. Only the anchor tables
            ' differ.
            If Neigung >= 0 And Neigung <= 30 Then
                Funktion_0_30_T = Faktor_T_R
                Funktion_0_30_U = Faktor_U_R
                Funktion_30_45_T = Faktor_T_W
                Funktion_30_45_U = Faktor_U_W
                Funktion_Gradzahl = 30
                ' Worked: Neigung 15, Süd class 1 winter: 0.96 − (0.96 − 1) / 30 × 15 = 0.98.
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1

            End If

            If Neigung > 30 And Neigung <= 45 Then
                Funktion_0_30_T = Faktor_T_W
                Funktion_0_30_U = Faktor_U_W
                Funktion_30_45_T = Faktor_T_S
                Funktion_30_45_U = Faktor_U_S
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Funktion_0_30_T = Faktor_T_S
                Funktion_0_30_U = Faktor_U_S
                Funktion_30_45_T = Faktor_T_O
                Funktion_30_45_U = Faktor_U_O
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 60 And Neigung <= 90 Then
                Funktion_0_30_T = Faktor_T_O
                Funktion_0_30_U = Faktor_U_O
                Funktion_30_45_T = Faktor_T_N
                Funktion_30_45_U = Faktor_U_N
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            ' Rounded through FormatNumber in the same way as Horizontwinkel.
            Select Case WinterSommer
                Case 0
                    Ueberhangwinkel = FormatNumber(Funktion_Deltazahl)
                Case 1
                    Ueberhangwinkel = FormatNumber(Funktion_0_30_U)
            End Select


        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Side-fin shading factor, built the same way as Horizontwinkel. Winkel runs from 0 to 3, and
    ''' any other class returns 0.
    ''' </summary>
    Public Function Seitenwinkel(ByVal Neigung As Single, ByVal Winkel As Single, ByVal Himmelsrichtung As Single, ByVal WinterSommer As Single) As Single
        ' An exception is caught and ignored here too, and the function returns 0.
        Try
            Dim Faktor_T_N As Single = 0
            Dim Faktor_U_N As Single = 0
            Dim Faktor_T_O As Single = 0
            Dim Faktor_U_O As Single = 0
            Dim Faktor_T_S As Single = 0
            Dim Faktor_U_S As Single = 0
            Dim Faktor_T_W As Single = 0
            Dim Faktor_U_W As Single = 0
            Dim Faktor_T_R As Single = 0
            Dim Faktor_U_R As Single = 0

            Select Case Himmelsrichtung '### Nord #######################################
                Case -7
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        ' For north in class 1, the winter anchors from 30° up are all 1, so a
                        ' side fin on a steep north window lowers only the summer value.
                        Case 1
                            Faktor_T_N = 1
                            Faktor_U_N = 0.94
                            Faktor_T_O = 1
                            Faktor_U_O = 0.89
                            Faktor_T_S = 1
                            Faktor_U_S = 0.82
                            Faktor_T_W = 1
                            Faktor_U_W = 0.84
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 1
                            Faktor_U_N = 0.93
                            Faktor_T_O = 1
                            Faktor_U_O = 0.87
                            Faktor_T_S = 0.99
                            Faktor_U_S = 0.75
                            Faktor_T_W = 1
                            Faktor_U_W = 0.79
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 1
                            Faktor_U_N = 0.93
                            Faktor_T_O = 1
                            Faktor_U_O = 0.87
                            Faktor_T_S = 0.99
                            Faktor_U_S = 0.69
                            Faktor_T_W = 1
                            Faktor_U_W = 0.78
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                Case -1, -3 'Nordwest, Nordost
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.97
                            Faktor_U_N = 0.9
                            Faktor_T_O = 0.96
                            Faktor_U_O = 0.87
                            Faktor_T_S = 0.93
                            Faktor_U_S = 0.87
                            Faktor_T_W = 0.95
                            Faktor_U_W = 0.86
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.96
                            Faktor_U_N = 0.84
                            Faktor_T_O = 0.95
                            Faktor_U_O = 0.79
                            Faktor_T_S = 0.92
                            Faktor_U_S = 0.78
                            Faktor_T_W = 0.94
                            Faktor_U_W = 0.78
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.96
                            Faktor_U_N = 0.76
                            Faktor_T_O = 0.95
                            Faktor_U_O = 0.69
                            Faktor_T_S = 0.92
                            Faktor_U_S = 0.65
                            Faktor_T_W = 0.94
                            Faktor_U_W = 0.66
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                ' Worked: Ost class 2 at 90° gives 0.79 in winter and 0.9 in summer.
                Case -4, -6 'Ost, West
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.86
                            Faktor_U_N = 0.94
                            Faktor_T_O = 0.85
                            Faktor_U_O = 0.93
                            Faktor_T_S = 0.84
                            Faktor_U_S = 0.91
                            Faktor_T_W = 0.83
                            Faktor_U_W = 0.89
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.79
                            Faktor_U_N = 0.9
                            Faktor_T_O = 0.78
                            Faktor_U_O = 0.88
                            Faktor_T_S = 0.75
                            Faktor_U_S = 0.85
                            Faktor_T_W = 0.77
                            Faktor_U_W = 0.87
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.7
                            Faktor_U_N = 0.84
                            Faktor_T_O = 0.69
                            Faktor_U_O = 0.8
                            Faktor_T_S = 0.69
                            Faktor_U_S = 0.75
                            Faktor_T_W = 0.69
                            Faktor_U_W = 0.78
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                ' Worked: Südost class 3 at 45° gives 0.73 in winter and 0.74 in summer.
                Case 0, -2 'Südost, Südwest
                    Select Case Winkel
                        Case 0 '############################################################
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.89
                            Faktor_U_N = 0.9
                            Faktor_T_O = 0.89
                            Faktor_U_O = 0.9
                            Faktor_T_S = 0.88
                            Faktor_U_S = 0.89
                            Faktor_T_W = 0.89
                            Faktor_U_W = 0.9
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.84
                            Faktor_U_N = 0.84
                            Faktor_T_O = 0.83
                            Faktor_U_O = 0.84
                            Faktor_T_S = 0.82
                            Faktor_U_S = 0.83
                            Faktor_T_W = 0.83
                            Faktor_U_W = 0.84
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.75
                            Faktor_U_N = 0.76
                            Faktor_T_O = 0.75
                            Faktor_U_O = 0.76
                            Faktor_T_S = 0.73
                            Faktor_U_S = 0.74
                            Faktor_T_W = 0.74
                            Faktor_U_W = 0.75
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
                ' Worked: Süd class 1 at 60° gives 0.9 in winter and 0.88 in summer.
                Case -5 'Süd
                    Select Case Winkel
                        Case 0
                            Faktor_T_N = 1
                            Faktor_U_N = 1
                            Faktor_T_O = 1
                            Faktor_U_O = 1
                            Faktor_T_S = 1
                            Faktor_U_S = 1
                            Faktor_T_W = 1
                            Faktor_U_W = 1
                            Faktor_T_R = 1
                            Faktor_U_R = 1
                        Case 1
                            Faktor_T_N = 0.89
                            Faktor_U_N = 0.88
                            Faktor_T_O = 0.9
                            Faktor_U_O = 0.88
                            Faktor_T_S = 0.9
                            Faktor_U_S = 0.88
                            Faktor_T_W = 0.9
                            Faktor_U_W = 0.88
                            Faktor_T_R = 0.96
                            Faktor_U_R = 0.98
                        Case 2 '############################################################
                            Faktor_T_N = 0.81
                            Faktor_U_N = 0.82
                            Faktor_T_O = 0.84
                            Faktor_U_O = 0.81
                            Faktor_T_S = 0.83
                            Faktor_U_S = 0.81
                            Faktor_T_W = 0.84
                            Faktor_U_W = 0.81
                            Faktor_T_R = 0.77
                            Faktor_U_R = 0.9
                        Case 3
                            Faktor_T_N = 0.7
                            Faktor_U_N = 0.75
                            Faktor_T_O = 0.73
                            Faktor_U_O = 0.71
                            Faktor_T_S = 0.74
                            Faktor_U_S = 0.71
                            Faktor_T_W = 0.74
                            Faktor_U_W = 0.71
                            Faktor_T_R = 0.54
                            Faktor_U_R = 0.76
                    End Select
            End Select

            '### Berechnung des Seitenwinkels #############################
            Dim Funktion_0_30_T As Single = 0
            Dim Funktion_0_30_U As Single = 0
            Dim Funktion_30_45_T As Single = 0
            Dim Funktion_30_45_U As Single = 0
            Dim Funktion_Gradzahl As Single = 0
            Dim Funktion_Deltazahl As Single = 0

            ' Worked: Neigung 20, Süd class 2 summer: 0.9 − (0.9 − 0.81) / 30 × 20 = 0.84.
            If Neigung >= 0 And Neigung <= 30 Then
                Funktion_0_30_T = Faktor_T_R
                Funktion_0_30_U = Faktor_U_R
                Funktion_30_45_T = Faktor_T_W
                Funktion_30_45_U = Faktor_U_W
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1

            End If

            If Neigung > 30 And Neigung <= 45 Then
                Funktion_0_30_T = Faktor_T_W
                Funktion_0_30_U = Faktor_U_W
                Funktion_30_45_T = Faktor_T_S
                Funktion_30_45_U = Faktor_U_S
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Funktion_0_30_T = Faktor_T_S
                Funktion_0_30_U = Faktor_U_S
                Funktion_30_45_T = Faktor_T_O
                Funktion_30_45_U = Faktor_U_O
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 60 And Neigung <= 90 Then
                Funktion_0_30_T = Faktor_T_O
                Funktion_0_30_U = Faktor_U_O
                Funktion_30_45_T = Faktor_T_N
                Funktion_30_45_U = Faktor_U_N
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            ' Rounded through FormatNumber in the same way as Horizontwinkel.
            Select Case WinterSommer
                Case 0
                    Seitenwinkel = FormatNumber(Funktion_Deltazahl)
                Case 1
                    Seitenwinkel = FormatNumber(Funktion_0_30_U)
            End Select

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Effective g-value with a shading device, using the fraction table below. Calculation calls
    ''' this for Sonnenschutz_Typ 1. The fraction depends only on direction and tilt. For an unknown
    ''' direction code, or a Neigung outside 0 to 90, the fraction stays 0 and the result is FW × FV
    ''' × min(g, FS × g). WinterSommer 0 uses the _T values, 1 the _U values. Any other WinterSommer
    ''' value, or an exception, returns 0.
    ''' </summary>
    Public Function Sonnenschutzvorrichtung_Manuell(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Faktor_FS As Single, ByVal Faktor_FW As Single, ByVal Faktor_FV As Single, ByVal G_Senk As Single, ByVal G_tot As Single, ByVal WinterSommer As Single) As Single
        ' As in the shading functions, an exception is caught and the result stays 0. Berechnung
        ' stores that 0 as g_eff.
        Try
            ' Here the anchors are fractions that weight g_tot against g, not shading factors. A
            ' fraction of 0 gives g_tot no weight, and the result becomes FW × FV × min(g, FS ×
            ' g).
            Dim Faktor_T_N As Single = 0
            Dim Faktor_U_N As Single = 0
            Dim Faktor_T_O As Single = 0
            Dim Faktor_U_O As Single = 0
            Dim Faktor_T_S As Single = 0
            Dim Faktor_U_S As Single = 0
            Dim Faktor_T_W As Single = 0
            Dim Faktor_U_W As Single = 0
            Dim Faktor_T_R As Single = 0
            Dim Faktor_U_R As Single = 0

            Select Case Himmelsrichtung '### Nord #######################################
                ' Vertical north windows get fraction 0 in both seasons, so at 90° the device has
                ' no effect for north.
                Case -7
                    Faktor_T_N = 0
                    Faktor_U_N = 0
                    Faktor_T_O = 0
                    Faktor_U_O = 0.03
                    Faktor_T_S = 0
                    Faktor_U_S = 0.3
                    Faktor_T_W = 0
                    Faktor_U_W = 0.55
                    ' Every direction shares the 0° anchors 0.24 and 0.74 in this table.
                    Faktor_T_R = 0.24
                    Faktor_U_R = 0.74
                Case -1, -3 'Nordwest, Nordost
                    Faktor_T_N = 0
                    Faktor_U_N = 0.13
                    Faktor_T_O = 0.01
                    Faktor_U_O = 0.33
                    Faktor_T_S = 0.02
                    Faktor_U_S = 0.46
                    Faktor_T_W = 0.05
                    Faktor_U_W = 0.6
                    Faktor_T_R = 0.24
                    Faktor_U_R = 0.74
                Case -4, -6 'Ost, West
                    Faktor_T_N = 0.34
                    Faktor_U_N = 0.39
                    Faktor_T_O = 0.36
                    Faktor_U_O = 0.54
                    Faktor_T_S = 0.34
                    Faktor_U_S = 0.61
                    Faktor_T_W = 0.32
                    Faktor_U_W = 0.67
                    Faktor_T_R = 0.24
                    Faktor_U_R = 0.74
                Case 0, -2 'Südost, Südwest
                    Faktor_T_N = 0.63
                    Faktor_U_N = 0.56
                    Faktor_T_O = 0.63
                    Faktor_U_O = 0.68
                    Faktor_T_S = 0.59
                    Faktor_U_S = 0.72
                    Faktor_T_W = 0.53
                    Faktor_U_W = 0.74
                    Faktor_T_R = 0.24
                    Faktor_U_R = 0.74
                ' Worked at 90°: the winter blend is 0.71 × g_tot + 0.29 × g, and the summer blend
                ' 0.67 × g_tot + 0.33 × g.
                Case -5 'Süd
                    Faktor_T_N = 0.71
                    Faktor_U_N = 0.67
                    Faktor_T_O = 0.69
                    Faktor_U_O = 0.76
                    Faktor_T_S = 0.66
                    Faktor_U_S = 0.78
                    Faktor_T_W = 0.6
                    Faktor_U_W = 0.78
                    Faktor_T_R = 0.24
                    Faktor_U_R = 0.74

            End Select

            '#############################################################################################################################################

            Dim Funktion_0_30_T As Single = 0
            Dim Funktion_0_30_U As Single = 0
            Dim Funktion_30_45_T As Single = 0
            Dim Funktion_30_45_U As Single = 0
            Dim Funktion_Gradzahl As Single = 0
            Dim Funktion_Deltazahl As Single = 0

            ' The tilt blocks and the interpolation match the shading functions, but this result
            ' is not rounded through FormatNumber.
            If Neigung >= 0 And Neigung <= 30 Then
                Funktion_0_30_T = Faktor_T_R
                Funktion_0_30_U = Faktor_U_R
                Funktion_30_45_T = Faktor_T_W
                Funktion_30_45_U = Faktor_U_W
                Funktion_Gradzahl = 30
                ' Worked: Neigung 15, Süd winter: 0.24 − (0.24 − 0.6) / 30 × 15 = 0.42.
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 30 And Neigung <= 45 Then
                Funktion_0_30_T = Faktor_T_W
                Funktion_0_30_U = Faktor_U_W
                Funktion_30_45_T = Faktor_T_S
                Funktion_30_45_U = Faktor_U_S
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Funktion_0_30_T = Faktor_T_S
                Funktion_0_30_U = Faktor_U_S
                Funktion_30_45_T = Faktor_T_O
                Funktion_30_45_U = Faktor_U_O
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 60 And Neigung <= 90 Then
                Funktion_0_30_T = Faktor_T_O
                Funktion_0_30_U = Faktor_U_O
                Funktion_30_45_T = Faktor_T_N
                Funktion_30_45_U = Faktor_U_N
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            Select Case WinterSommer
                Case 0
                    ' f blends between the device's g_tot (f = 1) and the glazing g (f = 0). The
                    ' result is capped at FS × g, so a device never gives more than the no-device
                    ' value g × FS × FW × FV. Worked: f 0.6, g_tot 0.1, g 0.6, FS 0.9 gives 0.06 +
                    ' 0.24 = 0.30 against 0.54, so the result is 0.30 × FW 0.9 × FV 1.0 = 0.27.
                    Sonnenschutzvorrichtung_Manuell = Faktor_FW * Faktor_FV * Math.Min(Funktion_Deltazahl * G_tot + (1 - Funktion_Deltazahl) * G_Senk, Faktor_FS * G_Senk)
                Case 1
                    ' Summer uses the _U fraction. Worked for Süd at 90°: 0.67 × 0.1 + 0.33 × 0.6
                    ' = 0.265, below the cap 0.9 × 0.6 = 0.54, giving 0.265 × FW 0.9 × FV 1.0 =
                    ' 0.2385.
                    Sonnenschutzvorrichtung_Manuell = Faktor_FW * Faktor_FV * Math.Min(Funktion_0_30_U * G_tot + (1 - Funktion_0_30_U) * G_Senk, Faktor_FS * G_Senk)
            End Select

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Same blend and cap as Sonnenschutzvorrichtung_Manuell, with a different fraction table.
    ''' Calculation calls this for Sonnenschutz_Typ 2. Edge cases are the same: unknown direction or
    ''' tilt gives fraction 0, and an unknown WinterSommer or an exception returns 0.
    ''' </summary>
    Public Function Sonnenschutzvorrichtung_Strahlungsabhaengig(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal Faktor_FS As Single, ByVal Faktor_FW As Single, ByVal Faktor_FV As Single, ByVal G_Senk As Single, ByVal G_tot As Single, ByVal WinterSommer As Single) As Single
        ' An exception is caught here in the same way, and the function returns 0.
        Try
            Dim Faktor_T_N As Single = 0
            Dim Faktor_U_N As Single = 0
            Dim Faktor_T_O As Single = 0
            Dim Faktor_U_O As Single = 0
            Dim Faktor_T_S As Single = 0
            Dim Faktor_U_S As Single = 0
            Dim Faktor_T_W As Single = 0
            Dim Faktor_U_W As Single = 0
            Dim Faktor_T_R As Single = 0
            Dim Faktor_U_R As Single = 0

            Select Case Himmelsrichtung '### Nord #######################################
                ' No entry of this table is below the matching entry of the Typ 1 table. For g_tot
                ' below g, this function therefore never gives a higher blend than
                ' Sonnenschutzvorrichtung_Manuell.
                Case -7
                    Faktor_T_N = 0
                    Faktor_U_N = 0.1
                    Faktor_T_O = 0
                    Faktor_U_O = 0.43
                    Faktor_T_S = 0.01
                    Faktor_U_S = 0.64
                    Faktor_T_W = 0.05
                    Faktor_U_W = 0.8
                    ' All directions share the 0° anchors 0.42 and 0.89 in this table.
                    Faktor_T_R = 0.42
                    Faktor_U_R = 0.89
                Case -1, -3 'Nordwest, Nordost
                    Faktor_T_N = 0.03
                    Faktor_U_N = 0.49
                    Faktor_T_O = 0.05
                    Faktor_U_O = 0.69
                    Faktor_T_S = 0.08
                    Faktor_U_S = 0.77
                    Faktor_T_W = 0.14
                    Faktor_U_W = 0.83
                    Faktor_T_R = 0.42
                    Faktor_U_R = 0.89
                Case -4, -6 'Ost, West
                    Faktor_T_N = 0.45
                    Faktor_U_N = 0.7
                    Faktor_T_O = 0.48
                    Faktor_U_O = 0.81
                    Faktor_T_S = 0.47
                    Faktor_U_S = 0.84
                    Faktor_T_W = 0.45
                    Faktor_U_W = 0.87
                    Faktor_T_R = 0.42
                    Faktor_U_R = 0.89
                Case 0, -2 'Südost, Südwest
                    Faktor_T_N = 0.71
                    Faktor_U_N = 0.77
                    Faktor_T_O = 0.7
                    Faktor_U_O = 0.86
                    Faktor_T_S = 0.67
                    Faktor_U_S = 0.88
                    Faktor_T_W = 0.62
                    Faktor_U_W = 0.89
                    Faktor_T_R = 0.42
                    Faktor_U_R = 0.89
                Case -5 'Süd
                    Faktor_T_N = 0.77
                    Faktor_U_N = 0.79
                    Faktor_T_O = 0.75
                    Faktor_U_O = 0.88
                    Faktor_T_S = 0.72
                    Faktor_U_S = 0.9
                    Faktor_T_W = 0.67
                    Faktor_U_W = 0.9
                    Faktor_T_R = 0.42
                    Faktor_U_R = 0.89

            End Select

            '#######################################################################################

            Dim Funktion_0_30_T As Single = 0
            Dim Funktion_0_30_U As Single = 0
            Dim Funktion_30_45_T As Single = 0
            Dim Funktion_30_45_U As Single = 0
            Dim Funktion_Gradzahl As Single = 0
            Dim Funktion_Deltazahl As Single = 0

            ' Same tilt blocks as the other tables. At 0°, the summer fraction 0.89 gives a blend
            ' of 0.89 × g_tot + 0.11 × g.
            If Neigung >= 0 And Neigung <= 30 Then
                Funktion_0_30_T = Faktor_T_R
                Funktion_0_30_U = Faktor_U_R
                Funktion_30_45_T = Faktor_T_W
                Funktion_30_45_U = Faktor_U_W
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 0)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 30 And Neigung <= 45 Then
                Funktion_0_30_T = Faktor_T_W
                Funktion_0_30_U = Faktor_U_W
                Funktion_30_45_T = Faktor_T_S
                Funktion_30_45_U = Faktor_U_S
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 30)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Funktion_0_30_T = Faktor_T_S
                Funktion_0_30_U = Faktor_U_S
                Funktion_30_45_T = Faktor_T_O
                Funktion_30_45_U = Faktor_U_O
                Funktion_Gradzahl = 15
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 45)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            If Neigung > 60 And Neigung <= 90 Then
                Funktion_0_30_T = Faktor_T_O
                Funktion_0_30_U = Faktor_U_O
                Funktion_30_45_T = Faktor_T_N
                Funktion_30_45_U = Faktor_U_N
                Funktion_Gradzahl = 30
                Funktion_Deltazahl = Funktion_0_30_T - (Funktion_0_30_T - Funktion_30_45_T) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_Deltazahl < 0 Then Funktion_Deltazahl = Funktion_Deltazahl * -1
                Funktion_0_30_U = Funktion_0_30_U - (Funktion_0_30_U - Funktion_30_45_U) / Funktion_Gradzahl * (Neigung - 60)
                If Funktion_0_30_U < 0 Then Funktion_0_30_U = Funktion_0_30_U * -1
            End If

            Select Case WinterSommer
                Case 0
                    ' Same formula as Sonnenschutzvorrichtung_Manuell. Worked with Süd at 90°: f =
                    ' 0.77, so with g_tot 0.1 and g 0.6 the blend is 0.077 + 0.138 = 0.215.
                    Sonnenschutzvorrichtung_Strahlungsabhaengig = Faktor_FW * Faktor_FV * Math.Min(Funktion_Deltazahl * G_tot + (1 - Funktion_Deltazahl) * G_Senk, Faktor_FS * G_Senk)
                Case 1
                    ' Worked for Süd at 90° in summer: 0.79 × 0.1 + 0.21 × 0.6 = 0.205, times FW
                    ' 0.9 and FV 1.0 = 0.1845.
                    Sonnenschutzvorrichtung_Strahlungsabhaengig = Faktor_FW * Faktor_FV * Math.Min(Funktion_0_30_U * G_tot + (1 - Funktion_0_30_U) * G_Senk, Faktor_FS * G_Senk)
            End Select

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Monthly radiation for the given tilt and direction, interpolated between the direction's
    ''' tables at 0, 30, 45, 60 and 90°. Solar_0 is shared by all directions. Heiz_Januar and the
    ''' Kuehl_ values are not interpolated.
    ''' </summary>
    Public Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As VarErgebnisse
        ' Exceptions are caught and ignored, and Berechnung stores whatever the result holds at
        ' that point as the window's radiation.
        Try
            ' Ausrichtung collects the five tilt tables of one direction, so the interpolation
            ' below runs the same code for every direction.
            Dim Ausrichtung As VarSolar

            Dim Intensitaet_0_Januar As Single
            Dim Intensitaet_0_Juli As Single
            Dim Intensitaet_0_September As Single

            Dim Intensitaet_90_Januar As Single
            Dim Intensitaet_90_Juli As Single
            Dim Intensitaet_90_September As Single

            Select Case Himmelsrichtung
                ' The interpolated months come from Konstante.Klimazone, while the three Heiz and
                ' Kuehl values come from Konstante.Strahlungsintensitaet. Each direction case sets
                ' up both sources together.
                Case -7 '### Nord ################################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.N.Solar_90

                    ' The horizontal January, July and September values are the same for every
                    ' direction. Only the 90° values change with the direction.
                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.N.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.N.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.N.September
                ' Unlike the shading tables, Nordost and Nordwest each have their own case here,
                ' as do Ost and West and Südost and Südwest.
                Case -1 '### Nordost #############################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.NO.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.NO.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.NO.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.NO.September
                Case -3 '### Nordwest ############################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.NW.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.NW.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.NW.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.NW.September
                Case -4 '### Ost #################################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.O.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.O.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.O.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.O.September

                Case -6 '### West ################################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.W.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.W.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.W.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.W.September

                Case 0 '### SüdOst ###############################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.SO.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.SO.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.SO.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.SO.September

                Case -2 '### SüdWest #############################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.SW.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.SW.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.SW.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.SW.September

                Case -5 '### SÜD #################################################
                    Ausrichtung.Solar_0 = Konstante.Klimazone.Solar_0
                    Ausrichtung.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Ausrichtung.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Ausrichtung.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Ausrichtung.Solar_90 = Konstante.Klimazone.S.Solar_90

                    Intensitaet_0_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Intensitaet_0_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Intensitaet_0_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Intensitaet_90_Januar = Konstante.Strahlungsintensitaet.S.Januar
                    Intensitaet_90_Juli = Konstante.Strahlungsintensitaet.S.Juli
                    Intensitaet_90_September = Konstante.Strahlungsintensitaet.S.September
            End Select

            '#####################################################################################################################################

            Dim Faktor_Grade As Single
            Dim Faktor_Zahl As Single

            Dim x_0 As VarErgebnisse
            Dim x_90 As VarErgebnisse

            ' Picks the two bracketing tables and the start tilt. Worked: Neigung 75 uses Solar_60
            ' and Solar_90 at (75 − 60) / 30 = 0.5, the midpoint of the two.
            If Neigung >= 0 And Neigung <= 30 Then
                ' Faktor_Grade is the width of the block and Faktor_Zahl its start tilt. Both feed
                ' the one formula used for all twelve months.
                Faktor_Grade = 30
                Faktor_Zahl = 0
                x_0 = Ausrichtung.Solar_0
                x_90 = Ausrichtung.Solar_30
            End If

            ' Worked: Neigung 40, with a 30° January value of 50 and a 45° value of 59, gives 50 −
            ' (50 − 59) / 15 × 10 = 56.
            If Neigung > 30 And Neigung <= 45 Then
                Faktor_Grade = 15
                Faktor_Zahl = 30
                x_0 = Ausrichtung.Solar_30
                x_90 = Ausrichtung.Solar_45
            End If

            If Neigung > 45 And Neigung <= 60 Then
                Faktor_Grade = 15
                Faktor_Zahl = 45
                x_0 = Ausrichtung.Solar_45
                x_90 = Ausrichtung.Solar_60
            End If

            If Neigung > 60 And Neigung <= 90 Then
                Faktor_Grade = 30
                Faktor_Zahl = 60
                x_0 = Ausrichtung.Solar_60
                x_90 = Ausrichtung.Solar_90
            End If

            '##### Januar ######################################################################################
            Strahlungsintensitaet.Januar = x_0.Januar - (x_0.Januar - x_90.Januar) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Januar < 0 Then
                Strahlungsintensitaet.Januar = Strahlungsintensitaet.Januar * -1
            End If

            '##### Februar #####################################################################################
            Strahlungsintensitaet.Februar = x_0.Februar - (x_0.Februar - x_90.Februar) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Februar < 0 Then
                Strahlungsintensitaet.Februar = Strahlungsintensitaet.Februar * -1
            End If

            '##### März ########################################################################################
            Strahlungsintensitaet.Maerz = x_0.Maerz - (x_0.Maerz - x_90.Maerz) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Maerz < 0 Then
                Strahlungsintensitaet.Maerz = Strahlungsintensitaet.Maerz * -1
            End If

            '##### April #######################################################################################
            Strahlungsintensitaet.April = x_0.April - (x_0.April - x_90.April) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.April < 0 Then
                Strahlungsintensitaet.April = Strahlungsintensitaet.April * -1
            End If

            '##### Mai #########################################################################################
            Strahlungsintensitaet.Mai = x_0.Mai - (x_0.Mai - x_90.Mai) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Mai < 0 Then
                Strahlungsintensitaet.Mai = Strahlungsintensitaet.Mai * -1
            End If

            '##### Juni ########################################################################################
            Strahlungsintensitaet.Juni = x_0.Juni - (x_0.Juni - x_90.Juni) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Juni < 0 Then
                Strahlungsintensitaet.Juni = Strahlungsintensitaet.Juni * -1
            End If

            '##### Juli ########################################################################################
            Strahlungsintensitaet.Juli = x_0.Juli - (x_0.Juli - x_90.Juli) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Juli < 0 Then
                Strahlungsintensitaet.Juli = Strahlungsintensitaet.Juli * -1
            End If

            '##### August ######################################################################################
            Strahlungsintensitaet.August = x_0.August - (x_0.August - x_90.August) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.August < 0 Then
                Strahlungsintensitaet.August = Strahlungsintensitaet.August * -1
            End If

            '##### September ###################################################################################
            Strahlungsintensitaet.September = x_0.September - (x_0.September - x_90.September) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.September < 0 Then
                Strahlungsintensitaet.September = Strahlungsintensitaet.September * -1
            End If

            '##### Oktober #####################################################################################
            Strahlungsintensitaet.Oktober = x_0.Oktober - (x_0.Oktober - x_90.Oktober) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Oktober < 0 Then
                Strahlungsintensitaet.Oktober = Strahlungsintensitaet.Oktober * -1
            End If

            '##### November ####################################################################################
            Strahlungsintensitaet.November = x_0.November - (x_0.November - x_90.November) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.November < 0 Then
                Strahlungsintensitaet.November = Strahlungsintensitaet.November * -1
            End If

            '##### Dezember ####################################################################################
            Strahlungsintensitaet.Dezember = x_0.Dezember - (x_0.Dezember - x_90.Dezember) / Faktor_Grade * (Neigung - Faktor_Zahl)
            If Strahlungsintensitaet.Dezember < 0 Then
                Strahlungsintensitaet.Dezember = Strahlungsintensitaet.Dezember * -1
            End If

            ' Tilts from 0 to 60° inclusive take the horizontal radiation. Tilts above 60° take
            ' the vertical values for the direction.
            Select Case Neigung
                ' Case 0 To 60 includes both ends. A tilt of exactly 60 therefore takes the
                ' horizontal values, while the monthly interpolation at 60 lands exactly on the
                ' Solar_60 table.
                Case 0 To 60 '### horizontal, Winkel <= 60 ###################################################################################
                    Strahlungsintensitaet.Heiz_Januar = Intensitaet_0_Januar
                    Strahlungsintensitaet.Kuehl_Juli = Intensitaet_0_Juli
                    Strahlungsintensitaet.Kuehl_September = Intensitaet_0_September
                ' Tilts above 60 take the direction's vertical values unchanged, with no
                ' interpolation between 60 and 90. A 61° window and a 90° window get the same July
                ' cooling radiation.
                Case Is > 60
                    Strahlungsintensitaet.Heiz_Januar = Intensitaet_90_Januar
                    Strahlungsintensitaet.Kuehl_Juli = Intensitaet_90_Juli
                    Strahlungsintensitaet.Kuehl_September = Intensitaet_90_September
            End Select

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Daily solar gain per month. The winter g applies to January to March and October to
    ''' December, the summer g to April to September. Worked: 0.486 × 5 m² × 0.7 × 100 × 0.024 =
    ''' 4.08 per day.
    ''' </summary>
    Public Function Berechnung_QS_day(ByVal Flaeche As Single, ByVal G_eff_Winter As Single, ByVal G_eff_Sommer As Single, ByVal Faktor_FF As Single, ByVal Strahlungsintensitaet As VarErgebnisse) As VarErgebnisse
        ' An exception is caught and ignored, and the result keeps whichever months were assigned
        ' before it.
        Try
            With Berechnung_QS_day
                ' Each month multiplies the seasonal g_eff, the area, FF and that month's
                ' radiation by the same constant 0.024.
                .Januar = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Januar * 0.024
                .Februar = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Februar * 0.024
                .Maerz = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Maerz * 0.024
                ' April switches to the summer g. Worked with area 5 m², FF 0.7 and radiation 100:
                ' winter g 0.486 gives 4.08 for March, and summer g 0.3 gives 2.52 for April.
                .April = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.April * 0.024
                .Mai = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Mai * 0.024
                .Juni = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juni * 0.024
                .Juli = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.Juli * 0.024
                .August = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.August * 0.024
                .September = G_eff_Sommer * Flaeche * Faktor_FF * Strahlungsintensitaet.September * 0.024
                ' October returns to the winter g, so the winter value covers January to March and
                ' October to December.
                .Oktober = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Oktober * 0.024
                .November = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.November * 0.024
                .Dezember = G_eff_Winter * Flaeche * Faktor_FF * Strahlungsintensitaet.Dezember * 0.024
            End With
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Multiplies each daily value by that month's day count from Konstante.Anzahl_Tage. Worked:
    ''' 4.08 × 31 = 126.5.
    ''' </summary>
    Public Function Berechnung_day_mth(ByVal day As VarErgebnisse) As VarErgebnisse
        ' Errors are caught and ignored here as well, leaving the months assigned up to that
        ' point.
        Try
            With Berechnung_day_mth
                ' The day counts are read from Konstante, so a zero count gives a zero month.
                ' Worked: a daily 3.0 × 28 days = 84 for February.
                .Januar = day.Januar * Konstante.Anzahl_Tage.Januar
                .Februar = day.Februar * Konstante.Anzahl_Tage.Februar
                .Maerz = day.Maerz * Konstante.Anzahl_Tage.Maerz
                .April = day.April * Konstante.Anzahl_Tage.April
                .Mai = day.Mai * Konstante.Anzahl_Tage.Mai
                .Juni = day.Juni * Konstante.Anzahl_Tage.Juni
                .Juli = day.Juli * Konstante.Anzahl_Tage.Juli
                .August = day.August * Konstante.Anzahl_Tage.August
                .September = day.September * Konstante.Anzahl_Tage.September
                .Oktober = day.Oktober * Konstante.Anzahl_Tage.Oktober
                .November = day.November * Konstante.Anzahl_Tage.November
                .Dezember = day.Dezember * Konstante.Anzahl_Tage.Dezember
                ' Yearly total is the plain sum of the twelve monthly values.
                .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
            End With
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Tilt correction factor for U. Glastyp 0 to 2 select the tables. Any other Glastyp leaves all
    ''' anchors at 0, so the factor is 0 and UA under rule set 14 becomes 0.
    ''' </summary>
    Public Function Berechnung_f_neig(ByVal Neigung As Single, ByVal Glastyp As Integer) As Single
        ' On an exception the result is 0, which makes UA 0 under rule set 14.
        Try
            Dim Faktor_F_neig_30 As Single = 0
            Dim Faktor_F_neig_45 As Single = 0
            Dim Faktor_F_neig_60 As Single = 0
            Dim Faktor_F_neig_75 As Single = 0
            Dim Faktor_F_neig_90 As Single = 0
            Dim Faktor_F_neig_105 As Single = 0
            Dim Faktor_F_neig_120 As Single = 0

            Dim x As Single
            Dim y As Single
            Dim z As Single

            Dim Funktion_N As Single = 0


            ' By the blocks below, Faktor_F_neig_30 is the value at 0° tilt, _45 at 15°, _60 at
            ' 30° and so on up to _120 at 90°.
            Select Case Glastyp
                ' Glastyp 0 rises most toward horizontal: 1.3 at 0°, against 1.25 for Glastyp 1
                ' and 1.2 for Glastyp 2.
                Case 0
                    Faktor_F_neig_30 = 1.3
                    Faktor_F_neig_45 = 1.28
                    Faktor_F_neig_60 = 1.25
                    Faktor_F_neig_75 = 1.23
                    Faktor_F_neig_90 = 1.21
                    Faktor_F_neig_105 = 1.14
                    ' Every Glastyp ends at 1 at 90°, so vertical windows get no tilt correction.
                    Faktor_F_neig_120 = 1
                Case 1
                    Faktor_F_neig_30 = 1.25
                    Faktor_F_neig_45 = 1.22
                    Faktor_F_neig_60 = 1.19
                    Faktor_F_neig_75 = 1.15
                    Faktor_F_neig_90 = 1.13
                    Faktor_F_neig_105 = 1.08
                    Faktor_F_neig_120 = 1
                Case 2
                    Faktor_F_neig_30 = 1.2
                    Faktor_F_neig_45 = 1.16
                    Faktor_F_neig_60 = 1.13
                    Faktor_F_neig_75 = 1.07
                    Faktor_F_neig_90 = 1.05
                    Faktor_F_neig_105 = 1.02
                    Faktor_F_neig_120 = 1
            End Select

            ' Negative tilts take the 0° anchor.
            If Neigung < 0 Then Funktion_N = Faktor_F_neig_30

            ' The blocks share their end points. At 15, 30, 45, 60 and 75 the later block wins,
            ' but both blocks give the same anchor value there.
            If Neigung >= 0 And Neigung <= 15 Then
                ' Worked: Glastyp 0 at 10°: 1.3 − (1.3 − 1.28) / 15 × 10 = 1.2867.
                x = Faktor_F_neig_30
                y = Faktor_F_neig_45
                z = 15
                Funktion_N = x - (x - y) / z * (Neigung - 0)
                If Funktion_N < 0 Then
                    Funktion_N = Funktion_N * -1
                End If
            End If

            ' Worked: Glastyp 2 at 20°: 1.16 − (1.16 − 1.13) / 15 × 5 = 1.15.
            If Neigung >= 15 And Neigung <= 30 Then
                x = Faktor_F_neig_45
                y = Faktor_F_neig_60
                z = 15
                Funktion_N = x - (x - y) / z * (Neigung - 15)
                If Funktion_N < 0 Then
                    Funktion_N = Funktion_N * -1
                End If
            End If

            ' Worked: Glastyp 1 at 40°: 1.19 − (1.19 − 1.15) / 15 × 10 = 1.1633.
            If Neigung >= 30 And Neigung <= 45 Then
                x = Faktor_F_neig_60
                y = Faktor_F_neig_75
                z = 15
                Funktion_N = x - (x - y) / z * (Neigung - 30)
                If Funktion_N < 0 Then
                    Funktion_N = Funktion_N * -1
                End If
            End If

            ' Worked: Glastyp 0 at 45° gives 1.23, the start value of this block, which equals the
            ' end value of the previous one.
            If Neigung >= 45 And Neigung <= 60 Then
                x = Faktor_F_neig_75
                y = Faktor_F_neig_90
                z = 15
                Funktion_N = x - (x - y) / z * (Neigung - 45)
                If Funktion_N < 0 Then
                    Funktion_N = Funktion_N * -1
                End If
            End If

            ' Worked for Glastyp 1 at 65°: 1.13 − (1.13 − 1.08) / 15 × 5 = 1.1133.
            If Neigung >= 60 And Neigung <= 75 Then
                x = Faktor_F_neig_90
                y = Faktor_F_neig_105
                z = 15
                Funktion_N = x - (x - y) / z * (Neigung - 60)
                If Funktion_N < 0 Then
                    Funktion_N = Funktion_N * -1
                End If
            End If

            ' Worked: Glastyp 1 at 80°: 1.08 − (1.08 − 1) / 15 × 5 = 1.0533.
            If Neigung >= 75 And Neigung <= 90 Then
                x = Faktor_F_neig_105
                y = Faktor_F_neig_120
                z = 15
                Funktion_N = x - (x - y) / z * (Neigung - 75)
                If Funktion_N < 0 Then
                    Funktion_N = Funktion_N * -1
                End If
            End If

            ' Tilts above 90° take the last anchor, which is 1 for every Glastyp.
            If Neigung > 90 Then
                Funktion_N = Faktor_F_neig_120
            End If

            ' Berechnung uses this value, for the actual and for the reference window, only under
            ' rule set 14.
            Berechnung_f_neig = Funktion_N
        Catch ex As Exception

        End Try
    End Function
End Class
