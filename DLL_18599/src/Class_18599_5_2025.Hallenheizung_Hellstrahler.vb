' Both methods compute one zone heating system's monthly generator terms for one usage profile and
' write them into the shared DLL_Zone_Ergebnisse object: VarNutzung.Nutz fills the "_Normal"
' fields and VarNutzung.WE fills the "_WE" fields. The hall heater method first adds the monthly
' demand share and the ce, d and s terms, then subtracts the solar term, and scales that sum by a
' factor chosen from the generator type to get Q_h_g. The bright radiant heater method takes Q_h_g
' from a fixed formula over outdoor temperature and t_h_rL, and sets aux energy as a fixed
' fraction of the demand share. Both pick the heating entry through DLL_Anlagennummer, and both
' read result fields that must already be filled for the same profile before the call.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025


#Region "Arbeitshilfe 35"


#Region "Übergabe, Verteilung, Speicherung"

    ''' <summary>
    ''' Computes Q_h_outg_mit_Solarabzug, Q_h_g, Q_h_g_aux and Q_h_g_l for the chosen profile.
    ''' Q_h_b_Anteil, Q_h_ce, Q_h_d, Q_h_s and Q_h_sol of that profile are only read here, so they
    ''' must hold this run's values when the method is called. A Nutzung value other than Nutz or WE
    ''' matches no case, and the method then writes nothing.
    ''' </summary>
    Public Sub Berechnung_Heizung_Hallenheizung(ByVal Nutzung As VarNutzung)
        'Berechnung nach Kapitel 5.4.2
        'Leistungsabgabe oberste Heizebene (Decke, Hallenheizung ohne Luftförderung)
        'Nutzenergie (Normal, WE)

        Dim V_v_i_Erzeuger As VarErgebnisse
        Dim V_v_i_Erzeuger_Jahr As VarMonatswerte_Jahressumme
        ' Single defaults to 0, so fab stays 0 for any generator type the Select below does not
        ' list.
        Dim fab As Single

        ' Any exception is passed on to the caller. Months already written keep their new
        ' values, and the rest keep what they held before.
        Try

            ' Every dotted name inside this block reads or writes a field of DLL_Zone_Ergebnisse,
            ' which other methods of the class share.
            With DLL_Zone_Ergebnisse

                ' Picks the profile's generator value and its monthly series. Nothing later in
                ' this method reads either local.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        V_v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        V_v_i_Erzeuger_Jahr = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        V_v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        V_v_i_Erzeuger_Jahr = .V_HK_m_g_WE
                End Select

                ' If the heating entry at DLL_Anlagennummer has Erzeuger_Zone 0, the value from
                ' Tabelle_20_unbeheizt replaces the profile's value chosen above.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    V_v_i_Erzeuger = Tabelle_20_unbeheizt()
                End If


                ' The factor depends only on the generator type code. Codes 75 and 80 share 0.111,
                ' 76 and 81 share 0.099, and 77 and 82 share 0.087.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    Case 75 : fab = 0.111
                    Case 76 : fab = 0.099
                    Case 77 : fab = 0.087
                    Case 80 : fab = 0.111
                    Case 81 : fab = 0.099
                    Case 82 : fab = 0.087
                    ' For any other type code, fab keeps its default 0. Every month with a
                    ' positive demand share then gets Q_h_g = 0, the same as a month with no
                    ' demand.
                    Case Else
                End Select

                'angepasste Verluste nach DIN V 4701-10, 5.4.2.8.2 (2), Formel (45)
                Select Case Nutzung
                    ' Each month is demand share plus the ce, d and s terms minus the solar term.
                    ' With values 1000, 50, 30, 20 and 100, the month gets 1000. The result can be
                    ' negative when the solar term is larger than the rest.
                    Case VarNutzung.Nutz
                        .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        .Q_h_outg_mit_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                        .Q_h_outg_mit_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                        .Q_h_outg_mit_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                        .Q_h_outg_mit_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                        .Q_h_outg_mit_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                        .Q_h_outg_mit_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                        .Q_h_outg_mit_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                        .Q_h_outg_mit_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                        .Q_h_outg_mit_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                        .Q_h_outg_mit_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                        .Q_h_outg_mit_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember
                        ' The annual value is set only after all twelve months are written,
                        ' because Jahressumme reads the monthly fields of the same structure.
                        .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)
                    Case VarNutzung.WE
                        .Q_h_outg_mit_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                        .Q_h_outg_mit_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                        .Q_h_outg_mit_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                        .Q_h_outg_mit_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                        .Q_h_outg_mit_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                        .Q_h_outg_mit_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                        .Q_h_outg_mit_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                        .Q_h_outg_mit_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                        .Q_h_outg_mit_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                        .Q_h_outg_mit_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                        .Q_h_outg_mit_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                        .Q_h_outg_mit_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember
                        .Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_WE)
                End Select

                'Übergabe-, Verteilung- und Speicherverluste in den Räumen nach DIN V 4701-10, 5.4.2.8.2 (2), Formel (46)
                Select Case Nutzung
                    ' A month gets a loss only when its demand share is positive. Zero or negative
                    ' demand gives 0, even if the ce, d or s terms are nonzero. Example: a sum of
                    ' 1000 with fab 0.099 gives Q_h_g = 99.
                    Case VarNutzung.Nutz
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then .Q_h_g_Normal.Januar = .Q_h_outg_mit_Solarabzug_Normal.Januar * fab Else .Q_h_g_Normal.Januar = 0
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then .Q_h_g_Normal.Februar = .Q_h_outg_mit_Solarabzug_Normal.Februar * fab Else .Q_h_g_Normal.Februar = 0
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then .Q_h_g_Normal.Maerz = .Q_h_outg_mit_Solarabzug_Normal.Maerz * fab Else .Q_h_g_Normal.Maerz = 0
                        If .Q_h_b_Anteil_Normal.April > 0 Then .Q_h_g_Normal.April = .Q_h_outg_mit_Solarabzug_Normal.April * fab Else .Q_h_g_Normal.April = 0
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then .Q_h_g_Normal.Mai = .Q_h_outg_mit_Solarabzug_Normal.Mai * fab Else .Q_h_g_Normal.Mai = 0
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then .Q_h_g_Normal.Juni = .Q_h_outg_mit_Solarabzug_Normal.Juni * fab Else .Q_h_g_Normal.Juni = 0
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then .Q_h_g_Normal.Juli = .Q_h_outg_mit_Solarabzug_Normal.Juli * fab Else .Q_h_g_Normal.Juli = 0
                        If .Q_h_b_Anteil_Normal.August > 0 Then .Q_h_g_Normal.August = .Q_h_outg_mit_Solarabzug_Normal.August * fab Else .Q_h_g_Normal.August = 0
                        If .Q_h_b_Anteil_Normal.September > 0 Then .Q_h_g_Normal.September = .Q_h_outg_mit_Solarabzug_Normal.September * fab Else .Q_h_g_Normal.September = 0
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then .Q_h_g_Normal.Oktober = .Q_h_outg_mit_Solarabzug_Normal.Oktober * fab Else .Q_h_g_Normal.Oktober = 0
                        If .Q_h_b_Anteil_Normal.November > 0 Then .Q_h_g_Normal.November = .Q_h_outg_mit_Solarabzug_Normal.November * fab Else .Q_h_g_Normal.November = 0
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then .Q_h_g_Normal.Dezember = .Q_h_outg_mit_Solarabzug_Normal.Dezember * fab Else .Q_h_g_Normal.Dezember = 0
                    ' Same rule as the Normal branch, applied to the WE fields with the same fab.
                    Case VarNutzung.WE
                        If .Q_h_b_Anteil_WE.Januar > 0 Then .Q_h_g_WE.Januar = .Q_h_outg_mit_Solarabzug_WE.Januar * fab Else .Q_h_g_WE.Januar = 0
                        If .Q_h_b_Anteil_WE.Februar > 0 Then .Q_h_g_WE.Februar = .Q_h_outg_mit_Solarabzug_WE.Februar * fab Else .Q_h_g_WE.Februar = 0
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then .Q_h_g_WE.Maerz = .Q_h_outg_mit_Solarabzug_WE.Maerz * fab Else .Q_h_g_WE.Maerz = 0
                        If .Q_h_b_Anteil_WE.April > 0 Then .Q_h_g_WE.April = .Q_h_outg_mit_Solarabzug_WE.April * fab Else .Q_h_g_WE.April = 0
                        If .Q_h_b_Anteil_WE.Mai > 0 Then .Q_h_g_WE.Mai = .Q_h_outg_mit_Solarabzug_WE.Mai * fab Else .Q_h_g_WE.Mai = 0
                        If .Q_h_b_Anteil_WE.Juni > 0 Then .Q_h_g_WE.Juni = .Q_h_outg_mit_Solarabzug_WE.Juni * fab Else .Q_h_g_WE.Juni = 0
                        If .Q_h_b_Anteil_WE.Juli > 0 Then .Q_h_g_WE.Juli = .Q_h_outg_mit_Solarabzug_WE.Juli * fab Else .Q_h_g_WE.Juli = 0
                        If .Q_h_b_Anteil_WE.August > 0 Then .Q_h_g_WE.August = .Q_h_outg_mit_Solarabzug_WE.August * fab Else .Q_h_g_WE.August = 0
                        If .Q_h_b_Anteil_WE.September > 0 Then .Q_h_g_WE.September = .Q_h_outg_mit_Solarabzug_WE.September * fab Else .Q_h_g_WE.September = 0
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then .Q_h_g_WE.Oktober = .Q_h_outg_mit_Solarabzug_WE.Oktober * fab Else .Q_h_g_WE.Oktober = 0
                        If .Q_h_b_Anteil_WE.November > 0 Then .Q_h_g_WE.November = .Q_h_outg_mit_Solarabzug_WE.November * fab Else .Q_h_g_WE.November = 0
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then .Q_h_g_WE.Dezember = .Q_h_outg_mit_Solarabzug_WE.Dezember * fab Else .Q_h_g_WE.Dezember = 0
                End Select

                'Hilfsenergiebedarf (Aux), nach Tabelle 21:
                Select Case Nutzung
                    ' The whole monthly structure is replaced with the value Nullnummer(0)
                    ' returns. It is not set month by month, so earlier contents of every field,
                    ' the annual one included, are overwritten.
                    Case VarNutzung.Nutz
                        .Q_h_g_aux_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_aux_WE = Nullnummer(0)
                End Select


                'Wärmeverluste durch Beleuchtung nach DIN V 4701-10, 5.4.2.8.2 (1)
                Select Case Nutzung
                    ' The lighting loss term is replaced the same way, for the selected profile
                    ' only.
                    Case VarNutzung.Nutz
                        .Q_h_g_l_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_l_WE = Nullnummer(0)
                End Select
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Computes Q_h_g, Q_h_g_aux and Q_h_g_l for the chosen profile. Unlike the hall heater method,
    ''' Q_h_g here does not depend on the demand share: any month where t_h_rL is nonzero and the
    ''' outdoor temperature differs from theta_L gets a value. Only the aux term reads Q_h_b_Anteil,
    ''' so that field must be filled first. A Nutzung outside Nutz and WE leaves every field
    ''' untouched.
    ''' </summary>
    Public Sub Berechnung_Heizung_Hellstrahler(ByVal Nutzung As VarNutzung)

        'Berechnung nach Kapitel 5.4.2
        'Leistungsabgabe oberste Heizebene (Decke, Hallenheizung ohne Luftförderung)
        'Nutzenergie (Normal, WE)

        ' Variablendeklaration Lokal

        Dim V_v_i_Erzeuger As VarErgebnisse
        Dim V_v_i_Erzeuger_Jahr As VarMonatswerte_Jahressumme

        ' These three values are fixed in the code further down, and no input changes them.
        Dim r_Ab As Single
        Dim theta_i As Single
        Dim theta_L As Single

        ' Exceptions are passed on to the caller, as in the hall heater method. Months written so far
        ' stay changed.
        Try

            With DLL_Zone_Ergebnisse

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        V_v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        V_v_i_Erzeuger_Jahr = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        V_v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        V_v_i_Erzeuger_Jahr = .V_HK_m_g_WE
                End Select

                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    V_v_i_Erzeuger = Tabelle_20_unbeheizt()
                End If


                ' Every month and both profiles use the same three constants.
                r_Ab = 10
                theta_i = 0.361
                theta_L = 18

                Select Case Nutzung
                    Case VarNutzung.Nutz

                        ' Monthly Q_h_g = r_Ab × theta_i × (theta_L − outdoor temperature) ×
                        ' t_h_rL / 1000. Example: outdoor 2 and t_h_rL 400 give 10 × 0.361 × 16 ×
                        ' 400 / 1000 = 23.104. Nothing limits the result, so a month warmer than
                        ' 18 gives a negative value.
                        .Q_h_g_Normal.Januar = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Januar) * t_h_rL.Januar) / 1000

                        .Q_h_g_Normal.Februar = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Februar) * t_h_rL.Februar) / 1000

                        .Q_h_g_Normal.Maerz = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Maerz) * t_h_rL.Maerz) / 1000

                        .Q_h_g_Normal.April = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.April) * t_h_rL.April) / 1000

                        .Q_h_g_Normal.Mai = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Mai) * t_h_rL.Mai) / 1000

                        .Q_h_g_Normal.Juni = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Juni) * t_h_rL.Juni) / 1000

                        .Q_h_g_Normal.Juli = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Juli) * t_h_rL.Juli) / 1000

                        .Q_h_g_Normal.August = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.August) * t_h_rL.August) / 1000

                        .Q_h_g_Normal.September = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.September) * t_h_rL.September) / 1000

                        .Q_h_g_Normal.Oktober = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Oktober) * t_h_rL.Oktober) / 1000

                        .Q_h_g_Normal.November = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.November) * t_h_rL.November) / 1000

                        .Q_h_g_Normal.Dezember = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Dezember) * t_h_rL.Dezember) / 1000


                    ' The WE branch uses the same formula with the same t_h_rL and climate
                    ' temperatures. Its results equal the Normal ones unless those inputs change
                    ' between the two calls.
                    Case VarNutzung.WE

                        .Q_h_g_WE.Januar = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Januar) * t_h_rL.Januar) / 1000

                        .Q_h_g_WE.Februar = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Februar) * t_h_rL.Februar) / 1000

                        .Q_h_g_WE.Maerz = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Maerz) * t_h_rL.Maerz) / 1000

                        .Q_h_g_WE.April = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.April) * t_h_rL.April) / 1000

                        .Q_h_g_WE.Mai = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Mai) * t_h_rL.Mai) / 1000

                        .Q_h_g_WE.Juni = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Juni) * t_h_rL.Juni) / 1000

                        .Q_h_g_WE.Juli = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Juli) * t_h_rL.Juli) / 1000

                        .Q_h_g_WE.August = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.August) * t_h_rL.August) / 1000

                        .Q_h_g_WE.September = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.September) * t_h_rL.September) / 1000

                        .Q_h_g_WE.Oktober = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Oktober) * t_h_rL.Oktober) / 1000

                        .Q_h_g_WE.November = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.November) * t_h_rL.November) / 1000

                        .Q_h_g_WE.Dezember = (r_Ab * theta_i * (theta_L - Konstante.Klimazone.Aussentemperatur.Dezember) * t_h_rL.Dezember) / 1000

                End Select


                'Hilfsenergiebedarf (Aux), nach Tabelle 21:
                Select Case Nutzung
                    ' Aux energy is 0.0006 times the month's demand share, so a share of 1000
                    ' gives 0.6. A negative share gives negative aux energy.
                    Case VarNutzung.Nutz

                        ' Only the twelve monthly fields are written here, and the annual field
                        ' keeps whatever it held before.
                        .Q_h_g_aux_Normal.Januar = 0.0006 * .Q_h_b_Anteil_Normal.Januar
                        .Q_h_g_aux_Normal.Februar = 0.0006 * .Q_h_b_Anteil_Normal.Februar
                        .Q_h_g_aux_Normal.Maerz = 0.0006 * .Q_h_b_Anteil_Normal.Maerz

                        .Q_h_g_aux_Normal.April = 0.0006 * .Q_h_b_Anteil_Normal.April
                        .Q_h_g_aux_Normal.Mai = 0.0006 * .Q_h_b_Anteil_Normal.Mai
                        .Q_h_g_aux_Normal.Juni = 0.0006 * .Q_h_b_Anteil_Normal.Juni

                        .Q_h_g_aux_Normal.Juli = 0.0006 * .Q_h_b_Anteil_Normal.Juli
                        .Q_h_g_aux_Normal.August = 0.0006 * .Q_h_b_Anteil_Normal.August
                        .Q_h_g_aux_Normal.September = 0.0006 * .Q_h_b_Anteil_Normal.September

                        .Q_h_g_aux_Normal.Oktober = 0.0006 * .Q_h_b_Anteil_Normal.Oktober
                        .Q_h_g_aux_Normal.November = 0.0006 * .Q_h_b_Anteil_Normal.November
                        .Q_h_g_aux_Normal.Dezember = 0.0006 * .Q_h_b_Anteil_Normal.Dezember

                    ' Same fraction applied to the WE demand share.
                    Case VarNutzung.WE
                        .Q_h_g_aux_WE.Januar = 0.0006 * .Q_h_b_Anteil_WE.Januar
                        .Q_h_g_aux_WE.Februar = 0.0006 * .Q_h_b_Anteil_WE.Februar
                        .Q_h_g_aux_WE.Maerz = 0.0006 * .Q_h_b_Anteil_WE.Maerz

                        .Q_h_g_aux_WE.April = 0.0006 * .Q_h_b_Anteil_WE.April
                        .Q_h_g_aux_WE.Mai = 0.0006 * .Q_h_b_Anteil_WE.Mai
                        .Q_h_g_aux_WE.Juni = 0.0006 * .Q_h_b_Anteil_WE.Juni

                        .Q_h_g_aux_WE.Juli = 0.0006 * .Q_h_b_Anteil_WE.Juli
                        .Q_h_g_aux_WE.August = 0.0006 * .Q_h_b_Anteil_WE.August
                        .Q_h_g_aux_WE.September = 0.0006 * .Q_h_b_Anteil_WE.September

                        .Q_h_g_aux_WE.Oktober = 0.0006 * .Q_h_b_Anteil_WE.Oktober
                        .Q_h_g_aux_WE.November = 0.0006 * .Q_h_b_Anteil_WE.November
                        .Q_h_g_aux_WE.Dezember = 0.0006 * .Q_h_b_Anteil_WE.Dezember
                End Select


                'Wärmeverluste durch Beleuchtung nach DIN V 4701-10, 5.4.2.8.2 (1)
                Select Case Nutzung
                    ' The lighting loss term is replaced by Nullnummer(0) for the selected
                    ' profile, matching the hall heater method.
                    Case VarNutzung.Nutz
                        .Q_h_g_l_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_h_g_l_WE = Nullnummer(0)
                End Select
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#End Region

End Class
