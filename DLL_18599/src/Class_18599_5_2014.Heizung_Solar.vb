' Computes how much of a zone's heating output a solar thermal system can cover, month by month,
' plus the auxiliary energy for that share, for either the Nutz or the WE usage of the zone. The
' one method first sums annual hot-water and solar figures from five-element arrays held by the
' class and scales them by the percentage DLL_Anteil. It then takes collector constants from the
' collector type and age class of system DLL_Anlagennummer. From these it derives a corrected
' aperture area, an annual solar yield for the combined hot-water and heating demand, and the part
' left after the solar hot-water share. That remainder is spread over twelve months and capped by
' each month's Q_h_outg in DLL_Zone_Ergebnisse, which must already hold those values for the
' chosen usage before the call.
Imports System.Math
Imports DLL_18599.Class_Programmhilfe_18599
Imports DLL_18599.Class_BLT_S_70
Imports DLL_18599.Class_Tabellen_18599
Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Validierung_Exception
Imports DLL_18599.Class_18599_5_Tabellen
Imports DLL_18599.Class_Input_Karteireiter

Partial Public Class Class_18599_5_2014
#Region "Variabelndefinitionen"
    '--------from TWW-----
#End Region
#Region "Berechnung Solar"
    ''' <summary>
    ''' A is read from DLL_Zone before the Try, so a failure there reaches the caller, while
    ''' everything after it is caught. A Nutzung other than Nutz or WE leaves every input at 0 and
    ''' writes no monthly results.
    ''' </summary>
    Public Sub Berechnung_Heizung_Solar(ByVal Nutzung As VarNutzung)
        Dim E As Single             'm^2       Nutzfläche
        Dim A As Single             'm^2       Nettogrundfläche
        Dim B As Single             'Anteil WE oder Normal an Nutzung oder Zone
        Dim Erzeuger As VarErgebnisse   'Erzeugerwerte
        Dim V_HK As VarErgebnisse       'Werte Heizkreis
        Dim H8_10 As Single         '[kWh/a]   Solar-Heizwärmeabgabe
        Dim KG As Single            'W/(m²K)   Sammlerkonstante
        Dim C22 As Single           'm²        Aperturfläche des Kollektors
        Dim C23 As Single           'm²        Korrigierte Aperturfläche
        Dim j As Single             'Tage      Heizgrenze zur Interpolation von Q_ls_PO
        Dim k As Single             'Tage      Heizgrenze zur Interpolation von Q_ls_PO_day
        Dim QsPO_Koll As Single     'Kennwert des Kollektors
        Dim Qwsa As Single          'kWh/a     Nutzwärmebedarf Trinkwasser
        Dim Qwoutg As Single        'kWh/a     Endenergiebedarf TWW
        Dim QsPOd As Single         'kWh/(m²d) Solanlagenverlust
        Dim Q_w_sol_a As Single     'kWh/a     Jahreswärmebedarf Trinkwasser
        Dim Vsaux As Single         'kWh/a     Hilfsenergie Solaranlage
        '---------------------------------------------------------------------------------------------
        With DLL_Zone
            E = .Nutzflaeche
            A = .Nettoflaeche
        End With
        ' The Catch below discards every exception. A failure part way, for example inside one of
        ' the table functions, ends the method quietly: months already assigned keep their new
        ' values and the rest stay as they were.
        Try
            With DLL_Zone_Ergebnisse
                ' Each case sums the five array elements and multiplies by DLL_Anteil / 100. For
                ' example, sums of 1000 kWh/a with DLL_Anteil = 40 give 400 kWh/a. The / operator
                ' is floating-point division, so the factor is not truncated even if DLL_Anteil is
                ' an integer.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Erzeuger = DLL_v_i_Erzeuger_Normal
                        V_HK = .V_HK_m_g_Normal
                        H8_10 = .Q_h_outg_Normal.Jahr

                        'Berechnung Solaranlage--------------------------------------------------------------------(Tabelle 10)
                        Qwsa = (DLL_Q_w_s_a_Nutz(0) + DLL_Q_w_s_a_Nutz(1) + DLL_Q_w_s_a_Nutz(2) + DLL_Q_w_s_a_Nutz(3) + DLL_Q_w_s_a_Nutz(4)) * (DLL_Anteil / 100)
                        Qwoutg = (DLL_Q_w_outg_Nutz(0).Jahr + DLL_Q_w_outg_Nutz(1).Jahr + DLL_Q_w_outg_Nutz(2).Jahr + DLL_Q_w_outg_Nutz(3).Jahr + DLL_Q_w_outg_Nutz(4).Jahr) * (DLL_Anteil / 100)
                        ' QsPOd and Vsaux read the same arrays in both cases; only the hot-water
                        ' demand, final energy and solar hot-water arrays depend on the usage.
                        QsPOd = (DLL_Q_s_PO_day_TWW(0) + DLL_Q_s_PO_day_TWW(1) + DLL_Q_s_PO_day_TWW(2) + DLL_Q_s_PO_day_TWW(3) + DLL_Q_s_PO_day_TWW(4)) * (DLL_Anteil / 100)
                        Vsaux = (DLL_V_s_aux(0) + DLL_V_s_aux(1) + DLL_V_s_aux(2) + DLL_V_s_aux(3) + DLL_V_s_aux(4)) * (DLL_Anteil / 100)
                        Q_w_sol_a = (DLL_Q_w_sol_a_Nutz(0) + DLL_Q_w_sol_a_Nutz(1) + DLL_Q_w_sol_a_Nutz(2) + DLL_Q_w_sol_a_Nutz(3) + DLL_Q_w_sol_a_Nutz(4)) * (DLL_Anteil / 100)
                        ' B enters only the non-residential aperture formula below.
                        B = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Erzeuger = DLL_v_i_Erzeuger_WE
                        V_HK = .V_HK_m_g_WE
                        H8_10 = .Q_h_outg_WE.Jahr
                        'Berechnung Solaranlage--------------------------------------------------------------------(Tabelle 10)
                        Qwsa = (DLL_Q_w_s_a_WE(0) + DLL_Q_w_s_a_WE(1) + DLL_Q_w_s_a_WE(2) + DLL_Q_w_s_a_WE(3) + DLL_Q_w_s_a_WE(4)) * (DLL_Anteil / 100)
                        Qwoutg = (DLL_Q_w_outg_WE(0).Jahr + DLL_Q_w_outg_WE(1).Jahr + DLL_Q_w_outg_WE(2).Jahr + DLL_Q_w_outg_WE(3).Jahr + DLL_Q_w_outg_WE(4).Jahr) * (DLL_Anteil / 100)
                        QsPOd = (DLL_Q_s_PO_day_TWW(0) + DLL_Q_s_PO_day_TWW(1) + DLL_Q_s_PO_day_TWW(2) + DLL_Q_s_PO_day_TWW(3) + DLL_Q_s_PO_day_TWW(4)) * (DLL_Anteil / 100)
                        Vsaux = (DLL_V_s_aux(0) + DLL_V_s_aux(1) + DLL_V_s_aux(2) + DLL_V_s_aux(3) + DLL_V_s_aux(4)) * (DLL_Anteil / 100)
                        Q_w_sol_a = (DLL_Q_w_sol_a_WE(0) + DLL_Q_w_sol_a_WE(1) + DLL_Q_w_sol_a_WE(2) + DLL_Q_w_sol_a_WE(3) + DLL_Q_w_sol_a_WE(4)) * (DLL_Anteil / 100)
                        B = DLL_Zone.Bilanzanteil_WE
                End Select

                ' Erzeuger_Zone = 0 replaces the generator values chosen above with those returned
                ' by Tabelle_20_unbeheizt.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    Erzeuger = Tabelle_20_unbeheizt()
                End If
                'Wenn Solaranlage------------------------------------------------------------------------------(Tabelle 27)
                If DLL_Zone.Heizung(DLL_Anlagennummer).Solaranlage_vorhanden = True Then
                    ' Collector type 0 or 1 with age class 0 to 2 sets KG, C22, j, k and
                    ' QsPO_Koll. Any other value, or a Solar_Anlagenart other than 0, leaves these
                    ' locals or C23 at 0. With C23 = 0, CFHSAZ is 0 and F_WW_sol reduces to Qwsa,
                    ' as long as the table functions return finite values.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Kollektortyp
                        Case 0 'Flachkollektor (verglast)
                            'Neuer Bestand
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Baujahr
                                Case 0
                                    KG = 0.72
                                    C22 = 4.5
                                    j = 0.02
                                    k = 0.9
                                    QsPO_Koll = 6.4
                                    If DLL_Wohnbau = True Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                ' Residential buildings scale with net floor area. A
                                                ' = 100 m² gives 100^0.8 ≈ 39.8, so C23 ≈ 0.19 ×
                                                ' 39.8 ≈ 7.6 m².
                                                C23 = 0.19 * A ^ 0.8
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                ' Non-residential buildings use the annual hot-water
                                                ' demand DLL_Q_w_b × 365 × B in place of A, divided
                                                ' by 15000. DLL_Q_w_b = 100 and B = 1 give 36500 /
                                                ' 15000 ≈ 2.43, then ^0.8 ≈ 2.04, so C23 ≈ 0.39 m².
                                                C23 = 0.19 * (DLL_Q_w_b * 365.0! * B / 15000.0!) ^ 0.8
                                        End Select
                                    End If
                                ' Age classes 1 and 2 raise KG and lower C22 compared with class
                                ' 0; j, k and QsPO_Koll are the same for all three flat-collector
                                ' classes.
                                Case 1
                                    KG = 0.75
                                    C22 = 4.0
                                    j = 0.02
                                    k = 0.9
                                    QsPO_Koll = 6.4
                                    If DLL_Wohnbau = True Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.19 * A ^ 0.8
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.19 * (DLL_Q_w_b * 365.0! * B / 15000.0!) ^ 0.8
                                        End Select

                                    End If
                                Case 2
                                    KG = 0.77
                                    C22 = 3.5
                                    j = 0.02
                                    k = 0.9
                                    QsPO_Koll = 6.4
                                    If DLL_Wohnbau = True Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.19 * A ^ 0.8
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.19 * (DLL_Q_w_b * 365.0! * B / 15000.0!) ^ 0.8
                                        End Select
                                    End If
                            End Select
                        ' Evacuated collectors use the factor 0.14 for C23 together with their own
                        ' constants, so A = 100 m² gives C23 ≈ 5.6 m².
                        Case 1 'Vakuumkollektor
                            'Neuer Bestand
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Baujahr
                                Case 0
                                    KG = 0.65
                                    C22 = 1.5
                                    j = 0.01
                                    k = 0.99
                                    QsPO_Koll = 11.0
                                    If DLL_Wohnbau = True Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.14 * A ^ 0.8
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.14 * (DLL_Q_w_b * 365.0! * B / 15000.0!) ^ 0.8
                                        End Select
                                    End If
                                Case 1
                                    KG = 0.7
                                    C22 = 1.2
                                    j = 0.01
                                    k = 0.99
                                    QsPO_Koll = 11.0
                                    If DLL_Wohnbau = True Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.14 * A ^ 0.8
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.14 * (DLL_Q_w_b * 365.0! * B / 15000.0!) ^ 0.8
                                        End Select
                                    End If
                                Case 2
                                    KG = 0.71
                                    C22 = 1.0
                                    ' Among the evacuated classes, only age class 2 changes j, to
                                    ' 0.009.
                                    j = 0.009
                                    k = 0.99
                                    QsPO_Koll = 11.0
                                    If DLL_Wohnbau = True Then
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.14 * A ^ 0.8
                                        End Select
                                    Else
                                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Anlagenart
                                            Case 0
                                                C23 = 0.14 * (DLL_Q_w_b * 365.0! * B / 15000.0!) ^ 0.8
                                        End Select
                                    End If
                            End Select
                    End Select
                    'Fall 1 mit Solaranlage----------------------------------------------------------(Gleichung 10-10)
                    Dim KGi As Single           '[m²]      Skalierte korrigierte Aperturfläche
                    Dim Af1 As Single           '[m²]      Korrigierte Aperturfläche 1
                    Dim Af2 As Single           '[m²]      Skalierte korrigierte Aperturfläche 2
                    Dim i As Integer            '[ ]       Schleifenzähler
                    Dim b_Solaranlage As Single '[kWh/a]   Summe Endenergie TWW und Heizwärmeabgabe
                    Dim V As Single             'm/s       Fließgeschwindigkeit
                    Dim Solarert As Single      '[ ]       Solarertrag
                    Dim Solarnutzgrad As Single '[ ]       Solarnutzungsgrad
                    Dim t_mw As Single          '[°C]      Mittlere Temperatur
                    Dim QsPOaYtww As Single     '[kWh/(m2a-K)] normierter relativer spez. Solaranlagenverlust
                    Dim zaTWW As Single         '[ ]       Anteil des solar gedeckten Bedarfs (jährlich)
                    Dim fwsol As Single         '[ ]       Faktor des Kollektorwirkungsgrades
                    Dim FNgAi As Single         '[ ]       Verhältnis Endenergie TWW zur Summe
                    Dim FS_Jahr_tww As Single   '[ ]       Jahresfaktor TWW
                    Dim FORR_NG_AUSR_TWW As Single '[ ]    Korrekturfaktor Neigung und Ausrichtung
                    Dim CFHSAZ As Single        '[kWh/a]   Korrigierter Energieertrag
                    Dim F_WW_sol As Single      '[kWh/a]   Gedeckter Wärmebedarf
                    Dim F_WW_aux As Single      '[kWh/a]   Solarer Anteil an der Nutzwärme
                    Dim rows As Integer
                    ' KGi and Af2 are both C23 × 70; at C23 = 7.6 m² each is 532.
                    KGi = C23 * 70
                    i = 0
                    rows = 0
                    ' Up to 1500 the square-root curve is applied directly: KGi = 532 gives √532 ≈
                    ' 23.1 and Af1 ≈ 0.4 + 3.23 = 3.63.
                    If KGi <= 1500 Then
                        Af1 = 0.4 + 0.14 * KGi ^ 0.5
                    Else
                        ' This finds the 1500-wide band holding KGi, so rows ends at 2 or more,
                        ' e.g. between 2 and 6 for KGi up to 9000.
                        For i = 1 To CInt(Ceiling(KGi / 1500))
                            If KGi > i * 1500 Then
                                If KGi <= (i + 1) * 1500 Then
                                    rows = i + 1
                                End If
                            End If
                        Next
                        Af1 = 0
                        ' Each completed 1500 band adds the fixed 5.822176684690384, and the curve
                        ' is then applied to the remainder. KGi = 3500 gives 2 × 5.822 + 0.4 +
                        ' 0.14 × √500 ≈ 11.64 + 3.53 ≈ 15.18.
                        For i = 1 To rows - 1
                            Af1 = Af1 + 5.822176684690384
                        Next
                        Af1 = Af1 + (0.4 + 0.14 * (KGi - (rows - 1) * 1500) ^ 0.5)
                    End If

                    ' b_Solaranlage is the shared denominator of QsPOaYtww and FNgAi. If both
                    ' hot-water final energy and heating output are 0, those ratios become NaN or
                    ' infinity in Single arithmetic; no exception is raised.
                    b_Solaranlage = Qwoutg + H8_10

                    ' Solarert adds the scaled daily loss sum QsPOd to Af1 and applies a fixed
                    ' factor. Solarnutzgrad divides it by Vsaux + KGi, and a zero denominator
                    ' again gives infinity or NaN rather than an exception.
                    Solarert = (QsPOd + Af1) * 0.9259259259259259
                    Solarnutzgrad = Solarert / (Vsaux + KGi)

                    Af2 = C23 * 70
                    ' V divides the solar utilisation by a ratio built from Qwoutg and Af2. A
                    ' negative Qwoutg makes Sqrt return NaN, which then spreads into zaTWW and
                    ' every later result.
                    V = Solarnutzgrad / ((0.0447 * Sqrt(Qwoutg) + 0.14 * Sqrt(Af2)) / (0.10187 * Qwoutg + Af2))

                    ' t_mw is the mean of flow and return temperature, so 55 and 45 °C give 50 °C.
                    ' It feeds only the Tabelle_29 lookup.
                    t_mw = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur + DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur) / 2
                    ' QsPOaYtww relates the corrected aperture area to the combined demand: 7.6 m²
                    ' over 12000 kWh/a gives about 0.00063.
                    QsPOaYtww = C23 / b_Solaranlage
                    fwsol = Function_Tabelle_29(QsPOaYtww, t_mw)

                    ' zaTWW falls linearly with V: V = 1 gives 1.0 and V = 2 gives 0.93.
                    zaTWW = 1.07 - 0.07 * V
                    ' FNgAi is the hot-water share of b_Solaranlage, so 3000 of 12000 kWh/a gives
                    ' 0.25. It is paired with QsPOaYtww for the Tabelle_27 lookup.
                    FNgAi = Qwoutg / b_Solaranlage
                    FS_Jahr_tww = Function_Tabelle_27(QsPOaYtww, FNgAi)
                    ' This correction depends only on the tilt and orientation of the current
                    ' system.
                    FORR_NG_AUSR_TWW = Function_Neigung_Ausrichtung_HZ(DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Neigung, DLL_Zone.Heizung(DLL_Anlagennummer).Solar_Ausrichtung)
                    ' The bracket depends only on the collector constants, and the result then
                    ' scales with C23. Flat class 0 gives 195.12 − 84.6 − 13.06 + 154.8 − 5.07 −
                    ' 20.7 ≈ 226.5; evacuated class 0 gives about 282.3.
                    CFHSAZ = (271 * KG - 18.8 * C22 - 653 * j + 172 * k - 0.792 * QsPO_Koll - 20.7) * C23
                    ' The base yield is multiplied by the orientation, annual, coverage and
                    ' efficiency factors, and Qwsa is added. F_WW_aux then subtracts the solar
                    ' hot-water share Q_w_sol_a, leaving the amount available for heating.
                    F_WW_sol = CFHSAZ * FORR_NG_AUSR_TWW * FS_Jahr_tww * zaTWW * fwsol + Qwsa
                    F_WW_aux = F_WW_sol - Q_w_sol_a

                    ' The twelve monthly factors add up to exactly 1, so without the cap the
                    ' months would sum to F_WW_aux. Min limits each month to that month's heating
                    ' output; April, for example, gets 0.134 × F_WW_aux but no more than Q_h_outg
                    ' for April. Min caps only from above, so a negative F_WW_aux passes into the
                    ' months unchanged.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_sol_Normal.Januar = Min(.Q_h_outg_Normal.Januar, 0.057 * F_WW_aux)
                            .Q_h_sol_Normal.Februar = Min(.Q_h_outg_Normal.Februar, 0.055 * F_WW_aux)
                            .Q_h_sol_Normal.Maerz = Min(.Q_h_outg_Normal.Maerz, 0.117 * F_WW_aux)
                            .Q_h_sol_Normal.April = Min(.Q_h_outg_Normal.April, 0.134 * F_WW_aux)
                            .Q_h_sol_Normal.Mai = Min(.Q_h_outg_Normal.Mai, 0.109 * F_WW_aux)
                            .Q_h_sol_Normal.Juni = Min(.Q_h_outg_Normal.Juni, 0.081 * F_WW_aux)
                            .Q_h_sol_Normal.Juli = Min(.Q_h_outg_Normal.Juli, 0.087 * F_WW_aux)
                            .Q_h_sol_Normal.August = Min(.Q_h_outg_Normal.August, 0.073 * F_WW_aux)
                            .Q_h_sol_Normal.September = Min(.Q_h_outg_Normal.September, 0.098 * F_WW_aux)
                            .Q_h_sol_Normal.Oktober = Min(.Q_h_outg_Normal.Oktober, 0.097 * F_WW_aux)
                            .Q_h_sol_Normal.November = Min(.Q_h_outg_Normal.November, 0.069 * F_WW_aux)
                            .Q_h_sol_Normal.Dezember = Min(.Q_h_outg_Normal.Dezember, 0.023 * F_WW_aux)
                            ' Auxiliary energy is 5 % of the capped monthly solar heat, so these
                            ' lines must come after the twelve solar assignments; 100 kWh of solar
                            ' heat gives 5 kWh.
                            .Q_h_sol_aux_Normal.Januar = .Q_h_sol_Normal.Januar * 0.05
                            .Q_h_sol_aux_Normal.Februar = .Q_h_sol_Normal.Februar * 0.05
                            .Q_h_sol_aux_Normal.Maerz = .Q_h_sol_Normal.Maerz * 0.05
                            .Q_h_sol_aux_Normal.April = .Q_h_sol_Normal.April * 0.05
                            .Q_h_sol_aux_Normal.Mai = .Q_h_sol_Normal.Mai * 0.05
                            .Q_h_sol_aux_Normal.Juni = .Q_h_sol_Normal.Juni * 0.05
                            .Q_h_sol_aux_Normal.Juli = .Q_h_sol_Normal.Juli * 0.05
                            .Q_h_sol_aux_Normal.August = .Q_h_sol_Normal.August * 0.05
                            .Q_h_sol_aux_Normal.September = .Q_h_sol_Normal.September * 0.05
                            .Q_h_sol_aux_Normal.Oktober = .Q_h_sol_Normal.Oktober * 0.05
                            .Q_h_sol_aux_Normal.November = .Q_h_sol_Normal.November * 0.05
                            .Q_h_sol_aux_Normal.Dezember = .Q_h_sol_Normal.Dezember * 0.05
                        Case VarNutzung.WE
                            ' The same split and cap as for Nutz, written to the WE results.
                            .Q_h_sol_WE.Januar = Min(.Q_h_outg_WE.Januar, 0.057 * F_WW_aux)
                            .Q_h_sol_WE.Februar = Min(.Q_h_outg_WE.Februar, 0.055 * F_WW_aux)
                            .Q_h_sol_WE.Maerz = Min(.Q_h_outg_WE.Maerz, 0.117 * F_WW_aux)
                            .Q_h_sol_WE.April = Min(.Q_h_outg_WE.April, 0.134 * F_WW_aux)
                            .Q_h_sol_WE.Mai = Min(.Q_h_outg_WE.Mai, 0.109 * F_WW_aux)
                            .Q_h_sol_WE.Juni = Min(.Q_h_outg_WE.Juni, 0.081 * F_WW_aux)
                            .Q_h_sol_WE.Juli = Min(.Q_h_outg_WE.Juli, 0.087 * F_WW_aux)
                            .Q_h_sol_WE.August = Min(.Q_h_outg_WE.August, 0.073 * F_WW_aux)
                            .Q_h_sol_WE.September = Min(.Q_h_outg_WE.September, 0.098 * F_WW_aux)
                            .Q_h_sol_WE.Oktober = Min(.Q_h_outg_WE.Oktober, 0.097 * F_WW_aux)
                            .Q_h_sol_WE.November = Min(.Q_h_outg_WE.November, 0.069 * F_WW_aux)
                            .Q_h_sol_WE.Dezember = Min(.Q_h_outg_WE.Dezember, 0.023 * F_WW_aux)
                            ' As for Nutz, each WE month's auxiliary energy is 5 % of its capped
                            ' solar heat.
                            .Q_h_sol_aux_WE.Januar = .Q_h_sol_WE.Januar * 0.05
                            .Q_h_sol_aux_WE.Februar = .Q_h_sol_WE.Februar * 0.05
                            .Q_h_sol_aux_WE.Maerz = .Q_h_sol_WE.Maerz * 0.05
                            .Q_h_sol_aux_WE.April = .Q_h_sol_WE.April * 0.05
                            .Q_h_sol_aux_WE.Mai = .Q_h_sol_WE.Mai * 0.05
                            .Q_h_sol_aux_WE.Juni = .Q_h_sol_WE.Juni * 0.05
                            .Q_h_sol_aux_WE.Juli = .Q_h_sol_WE.Juli * 0.05
                            .Q_h_sol_aux_WE.August = .Q_h_sol_WE.August * 0.05
                            .Q_h_sol_aux_WE.September = .Q_h_sol_WE.September * 0.05
                            .Q_h_sol_aux_WE.Oktober = .Q_h_sol_WE.Oktober * 0.05
                            .Q_h_sol_aux_WE.November = .Q_h_sol_WE.November * 0.05
                            .Q_h_sol_aux_WE.Dezember = .Q_h_sol_WE.Dezember * 0.05
                    End Select
                Else
                    ' Without a solar system, both result sets of the chosen usage are overwritten
                    ' with Nullnummer(0), so no monthly values from an earlier run remain. A
                    ' Nutzung other than Nutz or WE leaves them untouched.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_sol_Normal = Nullnummer(0)
                            .Q_h_sol_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_sol_WE = Nullnummer(0)
                            .Q_h_sol_aux_WE = Nullnummer(0)
                    End Select
                End If

            End With
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
