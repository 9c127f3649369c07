' Declares nested value-type records that carry inputs and results of a residential energy
' calculation: irradiation slots, two table layouts, glazing, load and save folders, heat-pump
' test points, hot-water settings with project, reference-building and renewable-share results,
' detailed hot-water results, and the residential building record that holds arrays of per-system
' entries. None of the structures has methods, so no field is derived from another automatically;
' every value must be written by the code that fills them. Fields declared with Dim inside a
' Structure are Public, so all fields here are open to any caller. Assigning a structure copies
' its scalar fields, but array fields stay shared between the copies.
Partial Public Class Class_Structure


    ''' <summary>
    ''' All eleven fields share the type VarErgebnisse, so the nine short-named slots, Temperatur
    ''' and Diffuse can be filled and read by one routine that takes that type; the short names are
    ''' used as they stand.
    ''' </summary>
    Public Structure VarStrahlungsintensitaet
        Dim Horizontal As VarErgebnisse
        Dim S As VarErgebnisse
        Dim SO As VarErgebnisse
        Dim SW As VarErgebnisse
        Dim O As VarErgebnisse
        Dim W As VarErgebnisse
        Dim NW As VarErgebnisse
        Dim NO As VarErgebnisse
        Dim N As VarErgebnisse
        Dim Temperatur As VarErgebnisse
        Dim Diffuse As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Seven VarErgebnisse slots grouped by prefix: the Waerme_ and Kaelte_ groups each hold a base
    ''' value plus a _u/_o pair, and Dampf_ has a single value, so adding a bound to one group does
    ''' not add it to the other.
    ''' </summary>
    Public Structure VarTabelle_A_Teil3
        Dim Waerme_qH As VarErgebnisse
        Dim Waerme_gH_u As VarErgebnisse
        Dim Waerme_gH_o As VarErgebnisse
        Dim Dampf_q_St As VarErgebnisse
        Dim Kaelte_qc As VarErgebnisse
        Dim Kaelte_gc_u As VarErgebnisse
        Dim Kaelte_gc_o As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Ten Single values in two mirrored blocks of five (H, St, C, WRG, VB), one with suffix _14
    ''' and one with _22; a new quantity added to one block needs its twin in the other to keep the
    ''' layout symmetric.
    ''' </summary>
    Public Structure VarTabelle_B_Teil3
        Dim t_H_r_14 As Single
        Dim t_St_r_14 As Single
        Dim t_C_r_14 As Single
        Dim t_WRG_r_14 As Single
        Dim t_VB_r_14 As Single

        Dim t_H_r_22 As Single
        Dim t_St_r_22 As Single
        Dim t_C_r_22 As Single
        Dim t_WRG_r_22 As Single
        Dim t_VB_r_22 As Single
    End Structure

    ''' <summary>
    ''' GWert holds one value while GWert_tot holds a list, so code that needs per-entry values must
    ''' read the array, not the scalar.
    ''' </summary>
    Public Structure VarVerglasung
        Dim Name As String
        Dim UWert As Single

        Dim GWert As Single
        ''' <summary>
        ''' The array has no bounds here, so it is Nothing until assigned or ReDim'd; indexing it
        ''' earlier throws NullReferenceException, and copying the structure shares the same array
        ''' between both copies.
        ''' </summary>
        Dim GWert_tot() As Single
        Dim Teta_e As Single
        Dim Teta_D65 As Single

        ''' <summary>
        ''' A freshly declared VarVerglasung has Sonnenschutzverglasung False, Glastyp 0, every
        ''' Single 0 and Name Nothing, so code reading an unfilled record sees those defaults rather
        ''' than an error.
        ''' </summary>
        Dim Sonnenschutzverglasung As Boolean
        Dim Glastyp As Integer
    End Structure

    ''' <summary>
    ''' Three Laden/Speichern pairs of folder paths; as String fields they start as Nothing, and
    ''' VB's = operator treats Nothing as equal to "", while String.IsNullOrEmpty covers both cases
    ''' explicitly.
    ''' </summary>
    Public Structure VarVerzeichnisse
        Dim Projekt_Laden As String
        Dim Projekt_Speichern As String

        Dim Bauteilaufbau_Laden As String
        Dim Bauteilaufbau_Speichern As String

        Dim Anlagentechnik_Laden As String
        Dim Anlagentechnik_Speichern As String
    End Structure

    ''' <summary>
    ''' Test-point values grouped by suffix; only this _Theta_e group has an E point, and P_rated
    ''' appears here and in the Heizleistung group but nowhere else, so loops over point letters
    ''' cannot assume the same set in each group.
    ''' </summary>
    Public Structure VarWP14825
        Dim PP_A_Theta_e As Single
        Dim PP_B_Theta_e As Single
        Dim PP_C_Theta_e As Single
        Dim PP_E_Theta_e As Single
        Dim PP_F_Theta_e As Single
        Dim PP_P_rated_Theta_e As Single

        ''' <summary>
        ''' This group has A, B, C and F plus WTOL, with no E or P_rated field.
        ''' </summary>
        Dim PP_A_Theta_VL As Single
        Dim PP_B_Theta_VL As Single
        Dim PP_C_Theta_VL As Single
        Dim PP_F_Theta_VL As Single
        Dim PP_WTOL_Theta_VL As Single

        Dim PP_A_rel_Heizlast_Geb As Single
        Dim PP_B_rel_Heizlast_Geb As Single
        Dim PP_C_rel_Heizlast_Geb As Single
        Dim PP_F_rel_Heizlast_Geb As Single

        ''' <summary>
        ''' COP has A, B, C and F only; the Heizleistung group below adds P_Rated, written with a
        ''' capital R unlike PP_P_rated_Theta_e above, which VB treats as the same spelling only
        ''' within one identifier, not across two.
        ''' </summary>
        Dim PP_A_COP As Single
        Dim PP_B_COP As Single
        Dim PP_C_COP As Single
        Dim PP_F_COP As Single

        Dim PP_A_Heizleistung As Single
        Dim PP_B_Heizleistung As Single
        Dim PP_C_Heizleistung As Single
        Dim PP_F_Heizleistung As Single
        Dim PP_P_Rated_Heizleistung As Single
    End Structure

    ''' <summary>
    ''' Holds one hot-water system: selection inputs first, then paired project and
    ''' _Referenzgebaeude results, then EE_Klasse and EE2024 shares; a mix of Dim and Public
    ''' declarations, which give the same access inside a Structure.
    ''' </summary>
    Public Structure VarWarmwasser
        ' WW Daten
        Dim Bezeichnung As String
        ''' <summary>
        ''' The three flags default to False, so a new record counts as inactive, without storage
        ''' and without solar until set.
        ''' </summary>
        Dim Aktiv As Boolean
        Dim Speicher_vorhanden As Boolean
        Dim Solaranlage_vorhanden As Boolean
        ' Größen für Formelberechnung
        Dim Uebergabe_Korrektur_Waermebedarf As Integer
        ''' <summary>
        ''' Many selection codes are stored as Single rather than Integer; whole numbers up to
        ''' 16,777,216 are exact in Single, so a test such as Verteilung_Art_Berechnung = 2 matches
        ''' when 2 was stored.
        ''' </summary>
        Dim Verteilung_Art_Berechnung As Single
        Dim Verteilung_Gruppe_Berechnung As Integer
        Dim Verteilung_Gruppe_Dezentral_Berechnung As Integer
        Dim Verteilung_Dezentral_Typ As Integer 'Von 6 nach 8 geändert, weil neue Reihenfolge 11/2022
        Dim Verteilung_Dezentral_Regelung As Boolean 'Gen 2022
        Dim Verteilung_Zirkulation As Single
        Dim Verteilung_Zirkulationspumpe As Single
        Dim Verteilung_Installationswand As Single
        Dim Verteilung_Dezentral As Single
        Dim Verteilleitungen_Typ As Single
        Dim Strangleitungen_Typ As Single
        Dim Stichleitungen_Typ As Single
        Dim Leitungsverlegung As Single
        Dim Speicher_Typ As Single
        Dim Speicher_Zone As Single
        ''' <summary>
        ''' Three separate year slots for the storage; there is no array, so a fourth slot would
        ''' need a new field.
        ''' </summary>
        Dim Speicher_Baujahr_1 As Single
        Dim Speicher_Baujahr_2 As Single
        Dim Speicher_Baujahr_3 As Single
        Dim Speicher_Aufstellung As Single
        Dim Speicher_Elektrospeichertyp As Single
        Dim Speicher_selber_Raum As Boolean
        Dim Solar_Anlagentyp As Single
        Dim Solar_Kollektortyp As Single
        Dim Solar_Anlagenart As Integer 'Typ 1 oder Typ 2
        Dim Solar_Baujahr As Single
        Dim Solar_Neigung As Single
        Dim Solar_Ausrichtung As Single
        ''' <summary>
        ''' Each of the three manual values has a matching _Aktiv flag below; the flags default to
        ''' False, so a value left at 0 with its flag off is distinct from an entered 0 with the
        ''' flag on.
        ''' </summary>
        Dim Solar_Manuell_Kollektorflaeche As Single
        Dim Solar_Manuell_Speichervolumen_Bereitschaftsteil As Single
        Dim Solar_Manuell_Speichervolumen_Solarteil As Single
        Dim Solar_Manuell_Kollektorflaeche_Aktiv As Boolean
        Dim Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv As Boolean
        Dim Solar_Manuell_Speichervolumen_Solarteil_Aktiv As Boolean
        Dim Erzeuger_Typ As Single
        Dim Erzeuger_Energietraeger As Single
        Dim Erzeuger_Zone As Single
        ''' <summary>
        ''' Stored as Integer, not Boolean, so it can carry more than two states.
        ''' </summary>
        Dim Gleicher_Erzeuger_Heizung As Integer
        Dim Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung As Boolean
        Dim Erzeuger_WP_Betriebsmodus As Integer 'WP_11
        Dim Erzeuger_WP_Baujahr As Integer 'WP_4701
        ''' <summary>
        ''' Two separate year-code fields, one named for Luft_Wasser and one for all others; writing
        ''' one leaves the other at its own value.
        ''' </summary>
        Dim Erzeuger_WP_Baujahr_2026_Luft_Wasser As Integer
        Dim Erzeuger_WP_Baujahr_2026_alle_anderen As Integer
        ''' <summary>
        ''' Pairs with the Single below in the same value-plus-flag pattern as the Solar_Manuell
        ''' fields.
        ''' </summary>
        Dim Erzeuger_WP_Heizleistung_Aktiv As Boolean
        Dim Erzeuger_WP_Heizleistung As Single
        Dim Erzeuger_Fernwaerme_Art_Hausstation As Single
        Dim Erzeuger_Fernwaerme_Daemmklasse As Single
        Dim Erzeuger_Fernwaerme_Hausstation_Aufstellung As Integer
        Dim Erzeuger_Fernwaerme_Vorlauftemperaturregelung As Integer
        'EE2024
        Dim EE2024_Aktiv_Solaranlage As Boolean
        Dim EE2024_Heizwaermeerzeuger_Solaranlage As Integer
        Dim EE2024_Energietraeger_Solaranlage As Integer
        Dim EE2024_Zuordnung_Solaranlage As Integer

        Dim EE2024_Aktiv_Waermeerzeuger As Boolean
        Dim EE2024_Heizwaermeerzeuger_Waermeerzeuger As Integer
        Dim EE2024_Energietraeger_Waermeerzeuger As Integer
        Dim EE2024_Zuordnung_Waermeerzeuger As Integer
        Dim EE2024_Energietraeger_Anteil_Waermeerzeuger As Single ' 0,25 Faktor entsprechend für die 25% Regelung

        'Ende EE2024
        Dim Referenzanlage As Single
        Dim Flaeche As Single
        ' Berechnungswerte2
        Dim Q_w_b As VarErgebnisse
        Dim Q_w_outg As VarErgebnisse
        Dim Q_w_solar As VarErgebnisse
        Dim Q_w_f_BW As VarErgebnisse
        Dim Q_w_f_HW As VarErgebnisse
        Dim Q_w_f_BW_aux As VarErgebnisse
        Dim Q_w_f_HW_aux As VarErgebnisse
        Dim Q_w_p As VarErgebnisse
        Dim Q_w_p_aux As VarErgebnisse
        Dim Q_w_p_ohne_Abschlag As VarErgebnisse
        Dim Q_w_p_aux_ohne_Abschlag As VarErgebnisse
        ''' <summary>
        ''' Reference-building mirror of the eleven project slots above, same type and order.
        ''' </summary>
        Dim Q_w_b_Referenzgebaeude As VarErgebnisse
        Dim Q_w_outg_Referenzgebaeude As VarErgebnisse
        Dim Q_w_solar_Referenzgebaeude As VarErgebnisse
        Dim Q_w_f_BW_Referenzgebaeude As VarErgebnisse
        Dim Q_w_f_HW_Referenzgebaeude As VarErgebnisse
        Dim Q_w_f_BW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_w_f_HW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_w_p_Referenzgebaeude As VarErgebnisse
        Dim Q_w_p_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_w_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Dim Q_w_p_aux_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        ''' <summary>
        ''' The KfW block holds only the p and p_aux results, once for the project and once for the
        ''' reference building.
        ''' </summary>
        Dim Q_w_p_KfW As VarErgebnisse
        Dim Q_w_p_aux_KfW As VarErgebnisse
        Dim Q_w_p_Referenzgebaeude_KfW As VarErgebnisse
        Dim Q_w_p_aux_Referenzgebaeude_KfW As VarErgebnisse
        ' Berechnungszwischenwerte2
        'EE Klasse
        Dim EE_Klasse_Q_w_outg As VarErgebnisse
        Dim EE_Klasse_Q_w_Solarthermie As VarErgebnisse
        Dim EE_Klasse_Q_w_Geothermie As VarErgebnisse
        Dim EE_Klasse_Q_w_Umweltwaerme As VarErgebnisse
        Dim EE_Klasse_Q_w_Abwaermeabwasser As VarErgebnisse
        Dim EE_Klasse_Q_w_FesteBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_w_GasfoermigeBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_w_Fernwaerme As VarErgebnisse
        Dim EE_Klasse_Q_w_p_Strom_fuer_PV As VarErgebnisse
        'EE2024
        Public EE2024_Q_w_outg As Single
        Public EE2024_Q_w_outg_Sol As Single
        Public EE2024_Q_w_outg_Kessel As Single
        Public EE2024_Q_w_outg_WP_el As Single
        Public EE2024_Q_w_outg_Biomasse As Single
        Public EE2024_Q_w_outg_Waermenetz As Single
        Public EE2024_Q_w_outg_Strom As Single
        Public EE2024_Q_w_outg_Abwaerme As Single
        Public EE2024_Q_w_outg_WP_Gas As Single
        Public EE2024_Q_w_outg_WP_RLT As Single
        Public EE2024_Q_w_p_Strom_fuer_PV As Single
        ''' <summary>
        ''' Both arrays are rank 2 and Nothing until ReDim'd with two bounds; ReDim Preserve can
        ''' resize only the last dimension, and copying VarWarmwasser shares the same arrays.
        ''' </summary>
        Public EE2024_Q_w_Solarthermie(,) As Single ' EE 2024 Solarthermie Q_w_Solarthermie_Erzeuger, Q_w_Solarthermie_Energietraeger, Q_w_Solarthermie_Zuordnung
        Public EE2024_Q_w_Waermeerzeuger(,) As Single ' EE 2024 Q_w_Waermeerzeuger_Erzeuger, Q_w_Waermeerzeuger_Energietraeger, Q_w_Waermeerzeuger_Zuordnung, Q_w_Waermeerzeuger_Anteil

        'Ende EE2024
    End Structure

    ''' <summary>
    ''' Every field is Single except the four _Name_ strings and the five Fehler_ flags at the end.
    ''' </summary>
    Public Structure VarWarmwasser4701Ergebnisse
        ' Allgemein
        Dim Nutzflaeche As Single
        Dim q_TW As Single
        Dim q_TW_m2 As Single
        Dim q_TW_ce As Single
        Dim q_TW_ce_HE As Single
        Dim q_TW_d As Single
        Dim q_TW_d_HE As Single
        Dim q_TW_s As Single
        Dim q_TW_s_HE As Single
        ''' <summary>
        ''' Generator values come in fixed slots _1 to _3 per quantity (Anteil, e, q_TW_g_HE,
        ''' q_TW_fP), so a fourth generator needs a new field in each group.
        ''' </summary>
        Dim Anteil_TW_g_1 As Single
        Dim Anteil_TW_g_2 As Single
        Dim Anteil_TW_g_3 As Single
        Dim e_TW_g_1 As Single
        Dim e_TW_g_2 As Single
        Dim e_TW_g_3 As Single
        Dim q_TW_g_HE_1 As Single
        Dim q_TW_g_HE_2 As Single
        Dim q_TW_g_HE_3 As Single
        Dim q_TW_fP_1 As Single
        Dim q_TW_fP_2 As Single
        Dim q_TW_fP_3 As Single
        Dim q_TW_HE_fP As Single
        Dim q_TW_Outg As Single
        Dim q_TW_Outg_HE As Single
        ''' <summary>
        ''' Totals with per-slot parts _1 to _3 and HE values; the _a block further down repeats
        ''' these ten fields in the same order with an _a suffix.
        ''' </summary>
        Dim q_TW_E As Single
        Dim q_TW_E_1 As Single
        Dim q_TW_E_2 As Single
        Dim q_TW_E_3 As Single
        Dim q_TW_P As Single
        Dim q_TW_P_1 As Single
        Dim q_TW_P_2 As Single
        Dim q_TW_P_3 As Single
        Dim q_TW_HE_E As Single
        Dim q_TW_HE_P As Single
        ''' <summary>
        ''' Name slots 1 to 3 and HE line up with q_TW_fP_1 to _3 and q_TW_HE_fP; they start as
        ''' Nothing until written.
        ''' </summary>
        Dim q_TW_fP_Name_1 As String
        Dim q_TW_fP_Name_2 As String
        Dim q_TW_fP_Name_3 As String
        Dim q_TW_fP_Name_HE As String
        Dim q_TW_E_a As Single
        Dim q_TW_E_1_a As Single
        Dim q_TW_E_2_a As Single
        Dim q_TW_E_3_a As Single
        Dim q_TW_P_a As Single
        Dim q_TW_P_1_a As Single
        Dim q_TW_P_2_a As Single
        Dim q_TW_P_3_a As Single
        Dim q_TW_HE_E_a As Single
        Dim q_TW_HE_P_a As Single
        ' H_TW* (Wohnungsweise Dezentral) q_H_TW_d
        Dim q_H_TW_d As Single
        ' H_TW* (Wohnungsweise Speicher) q_H_TW_s
        Dim q_H_TW_s As Single
        ' H_TW*
        Dim q_H_TW As Single
        ' H_TW*
        Dim Q_f As Single
        Dim Q_p As Single
        ' H_TW* (Verteilung Dezentral)
        Dim q_tw_d_P_Pumpe As Single
        Dim q_tw_d_z_Pumpe As Single
        Dim q_tw_d_U_Wert_LV As Single
        Dim q_tw_d_Temp_Wert_LV As Single
        Dim q_tw_d_Laenge_Wert_LV As Single
        Dim q_tw_d_Verlust_Wert_LV As Single
        Dim q_tw_d_U_Wert_LS As Single
        Dim q_tw_d_Temp_Wert_LS As Single
        Dim q_tw_d_Laenge_Wert_LS As Single
        Dim q_tw_d_Verlust_Wert_LS As Single
        Dim q_tw_d_U_Wert_LSL As Single
        Dim q_tw_d_Temp_Wert_LSL As Single
        Dim q_tw_d_Laenge_Wert_LSL As Single
        Dim q_tw_d_Verlust_Wert_LSL As Single
        ' H_TW* (Speicher / Haupt)
        Dim q_tw_s_Volumen_Hauptspeicher As Single
        Dim q_tw_s_Volumen_Solarspeicher As Single
        Dim q_tw_s_q_B_S As Single
        Dim q_tw_s_Nennleistung As Single
        Dim q_tw_s_q_B_S_Haupt As Single
        ' H_TW* (Speicher / Solar)
        Dim q_tw_s_q_B_S_Solar As Single
        Dim q_tw_s_Temp As Single
        Dim q_tw_s_fa As Single
        ' H_TW* (Erzeuger)
        Dim q_tw_g_Erz_1_KesselnennW As Single
        Dim q_tw_g_Erz_1_KesselnennWirkungsgrad As Single
        Dim q_tw_g_Erz_1_Kesselverlust70 As Single
        Dim q_tw_g_Erz_1_NennLeistung As Single
        Dim q_tw_g_Erz_1_KesselWirkungsgrad As Single
        Dim q_tw_g_Erz_1_Jahresarbeitszahl As Single
        Dim q_tw_g_Erz_1_Leistungsszahl As Single
        Dim q_tw_g_Erz_1_Bezugwassertemp As Single
        Dim q_tw_g_Erz_1_Vkm As Single
        Dim q_tw_g_Erz_1_qBv As Single
        Dim q_tw_g_Erz_1_Belastung As Single
        Dim q_tw_g_Erz_1_Waermebedarf As Single
        Dim q_tw_g_Erz_2_Kollektorflaeche As Single
        Dim q_tw_g_Erz_2_Konversionsfaktor As Single
        Dim q_tw_g_Erz_2_Koeffizient_k1 As Single
        Dim q_tw_g_Erz_2_Koeffizient_k2 As Single
        Dim q_tw_g_Erz_2_Waermekapazitaet As Single
        Dim q_tw_g_Erz_2_Einstrahlk_IAM_50 As Single
        Dim q_tw_g_Erz_2_Rohrlaenge As Single
        Dim q_tw_g_Erz_2_Qsys As Single
        Dim q_tw_g_Erz_2_fNA As Single
        Dim q_tw_g_Erz_2_Volumen_Hauptspeicher As Single
        Dim q_tw_g_Erz_2_Volumen_Solarspeicher As Single
        Dim q_tw_g_Erz_2_fslr As Single
        Dim q_tw_g_Erz_2_fdsol As Single
        Dim q_tw_g_Erz_2_fSVsol As Single
        Dim q_tw_g_Erz_2_fSVaux As Single
        Dim q_tw_g_Erz_2_fSloss As Single
        Dim q_tw_g_Erz_2_fSv As Single
        Dim q_tw_g_Erz_2_fSt As Single
        Dim q_tw_g_Erz_2_fSan As Single
        Dim q_tw_g_Erz_2_Q_TW_SOL As Single
        ' EE Klasse
        Dim EE_Klasse_Q_outg As Single
        Dim EE_Klasse_Q_Solarthermie As Single
        Dim EE_Klasse_Q_Geothermie As Single
        Dim EE_Klasse_Q_Umweltwaerme As Single
        Dim EE_Klasse_Q_Abwaermeabwasser As Single
        Dim EE_Klasse_Q_FesteBiomasse As Single
        Dim EE_Klasse_Q_GasfoermigeBiomasse As Single
        Dim EE_Klasse_Q_Fernwaerme As Single
        Dim EE_Klasse_Q_p_Strom_fuer_PV As Single
        ''' <summary>
        ''' One error flag per stage prefix (ce, d, s, g and g_sol); all default to False, so an
        ''' unfilled record reports no errors.
        ''' </summary>
        Dim Fehler_q_TW_ce As Boolean
        Dim Fehler_q_TW_d As Boolean
        Dim Fehler_q_TW_s As Boolean
        Dim Fehler_q_TW_g As Boolean
        Dim Fehler_q_TW_g_sol As Boolean
    End Structure

    Public Structure VarWarmwasserDetailwerte

        Dim Laenge_xxxxxx As Single

    End Structure

    ''' <summary>
    ''' Most results come in _Normal/_WE pairs of VarErgebnisse, with plain Single values placed
    ''' between them; a new result usually needs both suffixes.
    ''' </summary>
    Public Structure VarWarmwasserErgebnisse
        ' Berechnungswerte2
        Dim q_w_b As Single
        Dim Q_w_b_Normal As VarErgebnisse
        Dim Q_w_b_WE As VarErgebnisse
        Dim Q_w_ce_Normal As VarErgebnisse
        Dim Q_w_ce_WE As VarErgebnisse
        Dim Q_w_d_Normal As VarErgebnisse
        Dim Q_w_d_WE As VarErgebnisse
        Dim Q_w_d_l_Normal As VarErgebnisse
        Dim Q_w_d_l_WE As VarErgebnisse
        Dim Q_w_d_aux_Normal As VarErgebnisse
        Dim Q_w_d_aux_WE As VarErgebnisse
        ' q_tw_d
        Dim Leitungslaenge_Steigleitung As Single
        Dim Leitungslaenge_Strangleitung As Single
        Dim Leitungslaenge_Anbindeleitung As Single
        Dim Verteilung_z As Single
        ' q_tw_s
        Dim Q_w_s_Normal As VarErgebnisse
        Dim Q_w_s_WE As VarErgebnisse
        Dim Q_w_s_l_Normal As VarErgebnisse
        Dim Q_w_s_l_WE As VarErgebnisse
        Dim Q_w_s_aux_Normal As VarErgebnisse
        Dim Q_w_s_aux_WE As VarErgebnisse
        ''' <summary>
        ''' Scalar annual values, including two Q_h fields that sit among the hot-water results.
        ''' </summary>
        Dim Q_w_outg_a As Single
        Dim Q_w_outg_a_d As Single
        Dim Q_h_outg_a As Single
        Dim Q_h_outg_a_d As Single
        ''' <summary>
        ''' Volume values with _Referenz counterparts for aux and sol, and a separate split of sol
        ''' into _TWW and _HZ; none is derived from the others.
        ''' </summary>
        Dim V_s_aux As Single
        Dim V_s_sol As Single
        Dim V_s_aux_Referenz As Single
        Dim V_s_sol_Referenz As Single
        Dim q_B_S As Single
        Dim V_s_sol_TWW As Single
        Dim V_s_sol_HZ As Single
        Dim Q_w_s_a_Normal As Single
        Dim Q_w_s_a_WE As Single
        ' q_tw_g
        Dim Q_N As Single
        ''' <summary>
        ''' t_w_Pn_day is paired, while gen_op is split into sng and combi for each of Normal and
        ''' WE, giving four fields.
        ''' </summary>
        Dim t_w_Pn_day_Normal As VarErgebnisse
        Dim t_w_Pn_day_WE As VarErgebnisse
        Dim t_w_gen_op_sng_Normal As VarErgebnisse
        Dim t_w_gen_op_combi_Normal As VarErgebnisse
        Dim t_w_gen_op_sng_WE As VarErgebnisse
        Dim t_w_gen_op_combi_WE As VarErgebnisse
        ''' <summary>
        ''' Q_w_sol and Q_h_sol each have a value pair and an aux pair, followed by two scalar _a
        ''' Singles that are not VarErgebnisse.
        ''' </summary>
        Dim Q_w_sol_Normal As VarErgebnisse
        Dim Q_w_sol_WE As VarErgebnisse
        Dim Q_w_sol_aux_Normal As VarErgebnisse
        Dim Q_w_sol_aux_WE As VarErgebnisse
        Dim Q_h_sol_Normal As VarErgebnisse
        Dim Q_h_sol_WE As VarErgebnisse
        Dim Q_h_sol_aux_Normal As VarErgebnisse
        Dim Q_h_sol_aux_WE As VarErgebnisse
        Dim Q_w_sol_a_Normal As Single
        Dim Q_w_sol_a_WE As Single
        Dim Q_w_g_Normal As VarErgebnisse
        Dim Q_w_g_WE As VarErgebnisse
        Dim Q_w_g_l_Normal As VarErgebnisse
        Dim Q_w_g_l_WE As VarErgebnisse
        Dim Q_w_g_aux_Normal As VarErgebnisse
        Dim Q_w_g_aux_WE As VarErgebnisse
        ''' <summary>
        ''' A single Single factor between the paired results, with no _Normal/_WE variant.
        ''' </summary>
        Dim Q_w_g_Faktor As Single
        ''' <summary>
        ''' Three outg variants, plain, ohne Solarabzug and mit Solarabzug, each kept as its own
        ''' pair, so choosing one variant means reading the matching pair.
        ''' </summary>
        Dim Q_w_outg_Normal As VarErgebnisse
        Dim Q_w_outg_WE As VarErgebnisse
        Dim Q_w_outg_ohne_Solarabzug_Normal As VarErgebnisse
        Dim Q_w_outg_ohne_Solarabzug_WE As VarErgebnisse
        Dim Q_w_outg_mit_Solarabzug_Normal As VarErgebnisse
        Dim Q_w_outg_mit_Solarabzug_WE As VarErgebnisse
        Dim Q_w_f_BW_Normal As VarErgebnisse
        Dim Q_w_f_BW_WE As VarErgebnisse
        Dim Q_w_f_HW_Normal As VarErgebnisse
        Dim Q_w_f_HW_WE As VarErgebnisse
        Dim Q_w_p_Normal As VarErgebnisse
        Dim Q_w_p_WE As VarErgebnisse
        Dim Q_w_reg_Normal As VarErgebnisse
        Dim Q_w_reg_WE As VarErgebnisse
        Dim Q_w_in_Normal As VarErgebnisse
        Dim Q_w_in_WE As VarErgebnisse
        Dim Q_w_f_BW_aux_Normal As VarErgebnisse
        Dim Q_w_f_BW_aux_WE As VarErgebnisse
        Dim Q_w_f_HW_aux_Normal As VarErgebnisse
        Dim Q_w_f_HW_aux_WE As VarErgebnisse
        Dim Q_w_p_aux_Normal As VarErgebnisse
        Dim Q_w_p_aux_WE As VarErgebnisse
        Dim Q_w_Arbeitszahl_Normal As VarErgebnisse
        Dim Q_w_Arbeitszahl_WE As VarErgebnisse
        ' EE Klasse
        Dim EE_Klasse_Q_w_outg_mit_Solarabzug_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_outg_mit_Solarabzug_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_outg_ohne_Solarabzug_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_outg_ohne_Solarabzug_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_Solarthermie_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_Solarthermie_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_Geothermie_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_Geothermie_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_Umweltwaerme_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_Umweltwaerme_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_Abwaermeabwasser_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_Abwaermeabwasser_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_FesteBiomasse_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_FesteBiomasse_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_GasfoermigeBiomasse_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_GasfoermigeBiomasse_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_Fernwaerme_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_Fernwaerme_WE As VarErgebnisse
        Dim EE_Klasse_Q_w_p_Strom_fuer_PV_Normal As VarErgebnisse
        Dim EE_Klasse_Q_w_p_Strom_fuer_PV_WE As VarErgebnisse
        'EE2024
        Dim EE2024_Q_w_outg_mit_Solarabzug_Normal As VarErgebnisse
        Dim EE2024_Q_w_outg_mit_Solarabzug_WE As VarErgebnisse
        Dim EE2024_Q_w_outg_ohne_Solarabzug_Normal As VarErgebnisse
        Dim EE2024_Q_w_outg_ohne_Solarabzug_WE As VarErgebnisse
        Dim EE2024_Q_w_Solarthermie_Normal As VarErgebnisse
        Dim EE2024_Q_w_Solarthermie_WE As VarErgebnisse
        ''' <summary>
        ''' These three Integer codes and the four Waermeerzeuger fields below repeat the code
        ''' layout of the EE2024 inputs in VarWarmwasser.
        ''' </summary>
        Dim EE2024_Q_w_Solarthermie_Erzeuger As Integer
        Dim EE2024_Q_w_Solarthermie_Energietraeger As Integer
        Dim EE2024_Q_w_Solarthermie_Zuordnung As Integer
        Dim EE2024_Q_w_Waermeerzeuger_Normal As VarErgebnisse
        Dim EE2024_Q_w_Waermeerzeuger_WE As VarErgebnisse
        Dim EE2024_Q_w_Waermeerzeuger_Erzeuger As Integer
        Dim EE2024_Q_w_Waermeerzeuger_Energietraeger As Integer
        Dim EE2024_Q_w_Waermeerzeuger_Zuordnung As Integer
        Dim EE2024_Q_w_Waermeerzeuger_Anteil As Single
        ''' <summary>
        ''' Zuordnung result pairs, one per target stem, ending with the p_Strom_fuer_PV pair below.
        ''' </summary>
        Dim EE2024_Zuordnung_Q_w_Sol_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_Sol_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_WP_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_WP_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Bio_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Bio_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Waermenetz_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Waermenetz_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Strom_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Strom_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Abwaerme_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_Abwaerme_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_in_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_in_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_WP_RLT_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_w_outg_WP_RLT_WE As VarErgebnisse
        Dim EE2024_Q_w_p_Strom_fuer_PV_Normal As VarErgebnisse
        Dim EE2024_Q_w_p_Strom_fuer_PV_WE As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Whole residential building record: geometry inputs with formula slots, calculation options,
    ''' manual overrides, arrays of per-system entries for the project and the reference building,
    ''' their results, and area totals.
    ''' </summary>
    Public Structure VarWohnbau
        ''' <summary>
        ''' A selection code kept as Single, exact for whole numbers in the same way as the
        ''' hot-water codes.
        ''' </summary>
        Dim Berechnungsverfahren As Single
        ''' <summary>
        ''' Brutto, Netto and Wohnflaeche share one pattern: a value, a _Formelberechnung flag, five
        ''' numeric slots and five formula strings; the strings start as Nothing and a sixth slot
        ''' would need new fields.
        ''' </summary>
        Dim Bruttovolumen As Single
        Dim Bruttovolumen_Formelberechnung As Boolean
        Dim Bruttovolumen_1 As Single
        Dim Bruttovolumen_2 As Single
        Dim Bruttovolumen_3 As Single
        Dim Bruttovolumen_4 As Single
        Dim Bruttovolumen_5 As Single
        Dim Bruttovolumen_Formel_1 As String
        Dim Bruttovolumen_Formel_2 As String
        Dim Bruttovolumen_Formel_3 As String
        Dim Bruttovolumen_Formel_4 As String
        Dim Bruttovolumen_Formel_5 As String

        Dim Nettovolumen As Single
        Dim Nettovolumen_Formelberechnung As Boolean
        Dim Nettovolumen_1 As Single
        Dim Nettovolumen_2 As Single
        Dim Nettovolumen_3 As Single
        Dim Nettovolumen_4 As Single
        Dim Nettovolumen_5 As Single
        Dim Nettovolumen_Formel_1 As String
        Dim Nettovolumen_Formel_2 As String
        Dim Nettovolumen_Formel_3 As String
        Dim Nettovolumen_Formel_4 As String
        Dim Nettovolumen_Formel_5 As String

        Dim Wohnflaeche As Single
        Dim Wohnflaeche_Formelberechnung As Boolean
        Dim Wohnflaeche_1 As Single
        Dim Wohnflaeche_2 As Single
        Dim Wohnflaeche_3 As Single
        Dim Wohnflaeche_4 As Single
        Dim Wohnflaeche_5 As Single
        Dim Wohnflaeche_Formel_1 As String
        Dim Wohnflaeche_Formel_2 As String
        Dim Wohnflaeche_Formel_3 As String
        Dim Wohnflaeche_Formel_4 As String
        Dim Wohnflaeche_Formel_5 As String

        ''' <summary>
        ''' Geschosshoehe and Sohlenumfang have only one numeric slot and one formula string each,
        ''' unlike the five-slot groups above.
        ''' </summary>
        Dim Geschosshoehe As Single
        Dim Geschosshoehe_Formelberechnung As Boolean
        Dim Geschosshoehe_1 As Single
        Dim Geschosshoehe_Formel_1 As String

        Dim Sohlenumfang As Single
        Dim Sohlenumfang_Formelberechnung As Boolean
        Dim Sohlenumfang_1 As Single
        Dim Sohlenumfang_Formel_1 As String

        ''' <summary>
        ''' A single value with no formula flag or slots.
        ''' </summary>
        Dim ANutz As Single

        ''' <summary>
        ''' Selection plus a separate numeric value; setting one does not update the other.
        ''' </summary>
        Dim Waermebrueckenfaktor As Single
        Dim Waermebrueckenfaktor_Wert As Single

        Dim Dichtheitspruefung As Single 'Benötigt zur Berechnung der Wohnfläche

        '2020
        Dim Anlass_der_Berechnung As Single
        Dim Anlass_der_Berechnung_Typ As Single
        '2020
        Dim Foerderbedingungen As Integer '11/2022
        Dim Foerderbedingungen_EE_Klasse As Boolean '11/2022
        Dim Foerderbedingungen_NH_Klasse As Boolean '11/2022
        Dim Foerderbedingungen_Plus_Klasse As Boolean '11/2022
        Dim Warmwasserbereitung_Strom As Boolean 'Jetzt Für alle Berechnungsvarianten TGA 1155
        '4701
        Dim GEOLage As Single
        Dim Gebaeudetyp As Single
        Dim Bauart As Single
        Dim CWirk As Boolean
        Dim CWirk_Wert As Single
        Dim Nachtabschaltung As Boolean
        Dim Nachtabschaltung_Stunden As Single
        Dim CWirk_NA As Boolean
        Dim CWirk_NA_Wert As Single
        Dim Gebaeude_Vollgeschosse As Boolean
        '4701
        Dim Be_Entlueftung As Single
        Dim Be_Entlueftung_Anteil As Single
        ''' <summary>
        ''' Six manual overrides, each a _Wert with a _Check flag; the flags default to False, so a
        ''' stored value has effect only where the code that reads it tests the flag.
        ''' </summary>
        Dim Manuell_Heizwaermebedarf_Wert As Single
        Dim Manuell_Heizwaermebedarf_Check As Boolean
        Dim Manuell_Trinwasserwaermebedarf_Wert As Single
        Dim Manuell_Trinwasserwaermebedarf_Check As Boolean
        Dim Manuell_Innentemperatur_Wert As Single
        Dim Manuell_Innentemperatur_Check As Boolean
        Dim Manuell_Heizperiode_Neubau_Wert As Single
        Dim Manuell_Heizperiode_Neubau_Check As Boolean
        Dim Manuell_Heizperiode_Bestand_Wert As Single
        Dim Manuell_Heizperiode_Bestand_Check As Boolean
        Dim Manuell_Trinkwasserperiode_Wert As Single
        Dim Manuell_Trinkwasserperiode_Check As Boolean
        ''' <summary>
        ''' Four project arrays and four reference arrays, all Nothing until sized; copying
        ''' VarWohnbau shares them, so an independent copy needs Array.Clone, which still copies
        ''' only the top level.
        ''' </summary>
        Dim Warmwasser() As Var4701Warmwasser
        Dim Heizung() As Var4701Heizung
        Dim Klima() As Var4701Klima
        Dim Lueftung() As Var4701Lueftung
        Dim Warmwasser_Referenzgebaeude() As Var4701Warmwasser
        Dim Heizung_Referenzgebaeude() As Var4701Heizung
        Dim Klima_Referenzgebaeude() As Var4701Klima
        Dim Lueftung_Referenzgebaeude() As Var4701Lueftung
        ''' <summary>
        ''' Two result records of the same type, one for the project and one for the reference
        ''' building, matching the two sets of arrays above.
        ''' </summary>
        Dim Ergebnisse_Projekt As VarWohnbauErgebnisse
        Dim Ergebnisse_Referenzgebaeude As VarWohnbauErgebnisse

        ''' <summary>
        ''' Stored areas and a stored share; Fensterflaechenanteil is not recomputed when the areas
        ''' change, so it must be written again after them.
        ''' </summary>
        Dim Umfassungsflaeche As Single
        Dim Fensterflaeche As Single
        Dim Fensterflaeche_ohne_Tuer As Single
        Dim Tuerflaeche As Single
        Dim Aussenwandflaeche As Single
        Dim Fensterflaechenanteil As Single

        ''' <summary>
        ''' Nine Gesamt_ totals; Gesamt_Fenster_Flaeche is a separate field from Fensterflaeche
        ''' above, and the two are not kept in step automatically.
        ''' </summary>
        Dim Gesamt_Wand_Flaeche As Single
        Dim Gesamt_Sohle_Flaeche As Single
        Dim Gesamt_Decke_Flaeche As Single
        Dim Gesamt_Dach_Flaeche As Single
        Dim Gesamt_Keller_Flaeche As Single
        Dim Gesamt_Abseite_Flaeche As Single
        Dim Gesamt_Fenster_Flaeche As Single
        Dim Gesamt_Dachfenster_Flaeche As Single
        Dim Gesamt_TWD_Flaeche As Single

    End Structure

    ''' <summary>
    ''' Wraps a single Single selection code, so passing the structure copies that one value.
    ''' </summary>
    Public Structure VarWohnbauAllgemein
        Dim Energiegesetz As Single
    End Structure


End Class
