' Declares plain data records nested in Class_Structure, reached from outside as
' Class_Structure.VarHeizung, Class_Structure.VarKWK and so on, with no methods, constructors or
' properties. Every field is declared with Dim, which inside a Structure makes it Public, so other
' code reads and writes each value directly and nothing checks ranges or keeps related fields
' consistent. All are value types: assigning one or passing it ByVal copies every field, so
' changes to the copy do not reach the original. VarHeizung groups input selections with result
' fields, the three further Heizung records hold results and detail values, and
' VarInvestitionskosten and VarKWK are separate flat records.
Partial Public Class Class_Structure

#Region "Heizung"

    ''' <summary>
    ''' A new instance has Bezeichnung Nothing, every Boolean False and every Single or Integer 0.
    ''' Uebergabe_Typ therefore starts at 0, which is none of the values 1 to 5 that the comments
    ''' below group the Übergabe fields under.
    ''' </summary>
    Public Structure VarHeizung

        ''' <summary>
        ''' Defaults to Nothing rather than an empty string, so a check with String.IsNullOrEmpty
        ''' covers both an unset and a cleared name.
        ''' </summary>
        Dim Bezeichnung As String

        ''' <summary>
        ''' Only a flag: the structure keeps all other fields filled whether Aktiv is True or False.
        ''' </summary>
        Dim Aktiv As Boolean

        ''' <summary>
        ''' The four flags are independent, so any combination is allowed. Clearing one does not
        ''' reset the matching Übergabe, Verteilung, Speicher or Solaranlage block, whose old values
        ''' stay in the instance.
        ''' </summary>
        Dim Uebergabe_vorhanden As Boolean
        Dim Verteilung_vorhanden As Boolean
        Dim Speicher_vorhanden As Boolean
        Dim Solaranlage_vorhanden As Boolean

        'Uebergabe
        Dim Uebergabe_Typ As Single

        'Uebergabe_Typ = 1
        Dim Heizkreisanordnung_1 As Single
        ''' <summary>
        ''' Fields carry the suffix of the Uebergabe_Typ value they are grouped under (_1 to _5), so
        ''' the settings of every type coexist in one instance. Switching Uebergabe_Typ from 1 to 2
        ''' leaves all _1 values as they were.
        ''' </summary>
        Dim Uebertemperatur_1 As Single
        Dim Regelung_Art_1 As Single
        Dim Anzahl_Antriebe_1 As Single
        Dim intermittierende_Betriebsweise_1 As Boolean
        ''' <summary>
        ''' Declared Integer while its neighbours are Single. A Single stores whole-number codes
        ''' exactly up to 16,777,216, so a comparison such as Regelung_Art_1 = 2 is exact as long as
        ''' only whole numbers are written.
        ''' </summary>
        Dim Einzelraumregelsystem_1 As Integer
        Dim Zertifizierte_Produkte_1 As Boolean
        Dim erhoehte_Strahlung_1 As Boolean
        Dim Zu_Abluft_vorhanden_1 As Boolean
        Dim Induktionsgeraete_vorhanden_1 As Boolean
        'Uebergabe_Typ = 2
        Dim Waermetraegermedium_2 As Single
        ''' <summary>
        ''' Block for Uebergabe_Typ 2, which has separate Regelung fields for the Wasser and Elektro
        ''' variants instead of one Regelung_Art.
        ''' </summary>
        Dim Flaechenheizung_System_2 As Single
        Dim Regelung_Art_Wasser_2 As Single
        Dim Regelung_Art_Elektro_2 As Single
        Dim Daemmung_Art_2 As Single
        Dim Anzahl_Antriebe_2 As Single
        Dim intermittierende_Betriebsweise_2 As Boolean
        Dim Einzelraumregelsystem_2 As Integer
        Dim Zertifizierte_Produkte_2 As Boolean
        Dim erhoehte_Strahlung_2 As Boolean
        Dim Zu_Abluft_vorhanden_2 As Boolean
        'Uebergabe_Typ = 3
        Dim Heizkreisanordnung_3 As Single
        ''' <summary>
        ''' Block for Uebergabe_Typ 3, which splits Regelung into Direktheizung and Speicherheizung
        ''' fields.
        ''' </summary>
        Dim Elektroheizung_Art_3 As Single
        Dim Regelung_Art_Direktheizung_3 As Single
        Dim Regelung_Art_Speicherheizung_3 As Single
        Dim Anzahl_Antriebe_3 As Single
        Dim intermittierende_Betriebsweise_3 As Boolean
        'Uebergabe_Typ = 4
        Dim Luftheizung_Art_4 As Single
        ''' <summary>
        ''' Block for Uebergabe_Typ 4, the smallest group, with three Single fields.
        ''' </summary>
        Dim Regelguete_4 As Single
        Dim Anzahl_Antriebe_4 As Single
        'Uebergabe_Typ = 5
        Dim Hallenheizung_Art_5 As Single
        Dim Regelung_Art_5 As Single
        ''' <summary>
        ''' Unlike the selection codes around it, Raumhoehe_5 is a measured value that may be
        ''' fractional, which a Single holds to about seven significant digits.
        ''' </summary>
        Dim Raumhoehe_5 As Single
        Dim Hallenheizung_System_5 As Single
        Dim Anordnung_Luftauslaesse_5 As Single
        Dim Luftverteilung_Art_5 As Single
        Dim indirektes_System_Art_5 As Single
        Dim direktes_System_Art_5 As Single
        Dim Waermestrahlers_Art_5 As Single
        Dim Fussbodenheizung_Art_5 As Single

        'Detaileingaben Übergabe
        Dim Antriebe_Art_1 As Single
        ''' <summary>
        ''' Types 1 to 4 each repeat the same three detail fields (Antriebe_Art,
        ''' Anzahl_Ventilatoren, Anzahl_Pumpen). Type 5 uses its own set starting at
        ''' Anzahl_Geraete_5.
        ''' </summary>
        Dim Anzahl_Ventilatoren_1 As Single
        Dim Anzahl_Pumpen_1 As Single
        Dim Antriebe_Art_2 As Single
        Dim Anzahl_Ventilatoren_2 As Single
        Dim Anzahl_Pumpen_2 As Single
        Dim Antriebe_Art_3 As Single
        Dim Anzahl_Ventilatoren_3 As Single
        Dim Anzahl_Pumpen_3 As Single
        Dim Antriebe_Art_4 As Single
        Dim Anzahl_Ventilatoren_4 As Single
        Dim Anzahl_Pumpen_4 As Single
        Dim Anzahl_Geraete_5 As Single
        Dim Zertifizierte_Produkte_5 As Boolean
        Dim Hilfsenergie_System_5 As Single
        Dim Hilfsenergie_Art_System_dezentral_5 As Single
        Dim Hilfsenergie_Art_System_zentral_5 As Single

        'Verteilung
        Dim Verteilung_Art_Berechnung As Integer
        Dim Verteilung_Gruppe_Berechnung As Integer
        Dim Netzform As Single
        Dim hydraulischer_Abgleich_Auswahl As Integer
        Dim hydraulischer_Abgleich_Ein_Rohr_System As Integer
        Dim hydraulischer_Abgleich_Zwei_Rohr_System As Integer
        Dim hydraulischer_Anzahl_Heizkoerper As Integer
        Dim Verteilleitungen As Single
        Dim Verteilleitungen_Zone As Single
        Dim Strangleitungen As Single
        Dim Anbindeleitungen As Single
        Dim Auslegung_Heizungspumpe As Single
        Dim Pumpenregelung As Single
        Dim Pumpenmanagement As Single
        ''' <summary>
        ''' The value belongs with the flag but is kept as a String. Any arithmetic needs a
        ''' conversion first, and a new instance holds Nothing here.
        ''' </summary>
        Dim Energieeffizienzindex_Pumpe_EEI As Boolean
        Dim Energieeffizienzindex_Pumpe_EEI_Wert As String

        'Speicher
        Dim Ueberstromventiele_vorhanden As Boolean
        ''' <summary>
        ''' Distinct from the per-type intermittierende_Betriebsweise_1, _2 and _3 flags above. All
        ''' four are separate fields and none follows another.
        ''' </summary>
        Dim intermittierende_Betriebsweise As Boolean
        Dim intermittierende_Betriebsweise_Art As Integer
        Dim Wasserinhalt_kleiner_150 As Boolean
        Dim Waermemengenzaehler_vorhanden As Boolean
        Dim Strangamaturen_vorhanden As Boolean
        Dim Speicher_selber_Raum As Boolean
        ''' <summary>
        ''' Speicher_Typ is an Integer code, while Speicher_Zone is a Single like
        ''' Verteilleitungen_Zone and Erzeuger_Zone.
        ''' </summary>
        Dim Speicher_Typ As Integer
        Dim Speicher_Zone As Single

        'Solaranlage
        Dim Solar_Anlagengroesse As Integer
        Dim Solar_Kollektortyp As Integer
        Dim Solar_Anlagenart As Integer
        Dim Solar_Baujahr As Integer
        Dim Solar_Neigung As Integer
        Dim Solar_Ausrichtung As Integer

        'Wärmeerzeuger
        Dim Erzeuger_Typ As Single
        Dim Erzeuger_Energietraeger As Single
        Dim Erzeuger_Zone As Single
        Dim Geblaeseunterstuetzte_Feuerung As Boolean
        Dim Kesselregulierung As Boolean
        Dim Auswahl_Auslegungstemperaturen As Single
        Dim Vorlauftemperatur As Single
        Dim Ruecklauftemperatur As Single
        ''' <summary>
        ''' An Integer rather than a Boolean, so it can hold more than two states.
        ''' </summary>
        Dim gleicher_Erzeuger_wie_Trinkwarmwasser As Integer
        Dim Erzeuger_Fernwaerme_Hausstation As Single
        Dim Erzeuger_Fernwaerme_Daemmklasse As Single
        Dim Erzeuger_Fernwaerme_Hausuebergabestation As Integer
        Dim Erzeuger_Fernwaerme_Vorlauftemperaturregelung As Integer
        'Wärmepumpe
        Dim WP_Berechnungsart As Integer
        Dim WP_Art_Beheizung As Integer
        Dim WP_Heizgrenztemperatur As Integer
        Dim WP_Regelung As Integer
        Dim WP_Baujahr As Integer
        ''' <summary>
        ''' These two fields sit beside WP_Baujahr as separate Integers, so each must be set on its
        ''' own.
        ''' </summary>
        Dim WP_Baujahr_2026_Luft_Wasser As Integer
        Dim WP_Baujahr_2026_alle_anderen As Integer
        Dim WP_Warmeverteilsystem As Integer
        Dim WP_Eigenschaften_Flaechenheizung As Integer
        Dim WP_Verlegeabstand As Integer
        Dim WP_Wassergehalt As Integer
        Dim WP_Betriebsmodus As Single
        Dim WP_Bivalenztemperatur As Integer
        Dim WP_Abschalttemperatur As Integer
        Dim WP_EVU_Abschaltzeit As Single
        ''' <summary>
        ''' A flag next to its value. WP_Heizleistung keeps whatever it last held when
        ''' WP_Heizleistung_Aktiv is False.
        ''' </summary>
        Dim WP_Heizleistung_Aktiv As Boolean
        Dim WP_Heizleistung As Single

        '************************************************
        'EEG KLasse
        Dim EE2024_Aktiv_Solaranlage As Boolean
        Dim EE2024_Heizwaermeerzeuger_Solaranlage As Integer
        Dim EE2024_Energietraeger_Solaranlage As Integer
        Dim EE2024_Zuordnung_Solaranlage As Integer

        Dim EE2024_Aktiv_Waermeerzeuger As Boolean
        Dim EE2024_Heizwaermeerzeuger_Waermeerzeuger As Integer
        Dim EE2024_Energietraeger_Waermeerzeuger As Integer
        Dim EE2024_Zuordnung_Waermeerzeuger As Integer

        ''' <summary>
        ''' Only the Waermeerzeuger group has a share field. It is a Single and has no range limits
        ''' here.
        ''' </summary>
        Dim EE2024_Energietraeger_Anteil_Waermeerzeuger As Single

        ''' <summary>
        ''' Same names and types as the matching fields of VarKWK.
        ''' </summary>
        Dim Referenzanlage As Single
        Dim Flaeche As Single

        'für alle Nutzungen mit dem jeweiligen monatlichen Wert
        'Endenergie
        Dim Q_h_b As VarErgebnisse
        Dim Q_h_outg As VarErgebnisse
        Dim Q_h_Solar As VarErgebnisse
        Dim Q_h_f_BW As VarErgebnisse
        Dim Q_h_f_HW As VarErgebnisse
        Dim Q_h_f_BW_aux As VarErgebnisse
        Dim Q_h_f_HW_aux As VarErgebnisse
        Dim Q_h_p As VarErgebnisse
        Dim Q_h_p_aux As VarErgebnisse

        'Primärnutzenergie
        Dim Q_h_p_ohne_Abschlag As VarErgebnisse
        Dim Q_h_p_aux_ohne_Abschlag As VarErgebnisse


        'Kennwerte - EnEV Nachweise
        Dim Q_h_b_Referenzgebaeude As VarErgebnisse
        Dim Q_h_outg_Referenzgebaeude As VarErgebnisse
        Dim Q_h_Solar_Referenzgebaeude As VarErgebnisse
        Dim Q_h_f_BW_Referenzgebaeude As VarErgebnisse
        Dim Q_h_f_BW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_h_f_HW_Referenzgebaeude As VarErgebnisse
        Dim Q_h_f_HW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_h_p_Referenzgebaeude As VarErgebnisse
        Dim Q_h_p_aux_Referenzgebaeude As VarErgebnisse


        'Primärnutzenergie(ohne Abschlag)
        Dim Q_h_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Dim Q_h_p_aux_Referenzgebaeude_ohne_Abschlag As VarErgebnisse

        'Kennwerte - KfW Nachweis
        Dim Q_h_p_KfW As VarErgebnisse
        Dim Q_h_p_aux_KfW As VarErgebnisse
        Dim Q_h_p_Referenzgebaeude_KfW As VarErgebnisse
        Dim Q_h_p_aux_Referenzgebaeude_KfW As VarErgebnisse
        'EEG 2023
        Dim EE_Klasse_Q_h_outg As VarErgebnisse
        Dim EE_Klasse_Q_h_Solarthermie As VarErgebnisse
        Dim EE_Klasse_Q_h_Geothermie As VarErgebnisse
        Dim EE_Klasse_Q_h_Umweltwaerme As VarErgebnisse
        Dim EE_Klasse_Q_h_Abwaermeabwasser As VarErgebnisse
        Dim EE_Klasse_Q_h_FesteBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_h_GasfoermigeBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_h_Fernwaerme As VarErgebnisse
        Dim EE_Klasse_Q_h_p_Strom_fuer_PV As VarErgebnisse

        'EEG 2024
        Dim EE2024_Q_h_outg As Single
        Dim EE2024_Q_h_outg_Sol As Single
        Dim EE2024_Q_h_outg_Kessel As Single
        Dim EE2024_Q_h_outg_WP_el As Single
        Dim EE2024_Q_h_outg_Biomasse As Single
        Dim EE2024_Q_h_outg_Waermenetz As Single
        Dim EE2024_Q_h_outg_Strom As Single
        Dim EE2024_Q_h_outg_Abwaerme As Single
        Dim EE2024_Q_h_outg_WP_Gas As Single
        Dim EE2024_Q_h_outg_WP_RLT As Single
        Dim EE2024_Q_h_p_Strom_fuer_PV As Single

        ''' <summary>
        ''' Both arrays are two-dimensional and declared without bounds, so they are Nothing in a
        ''' new instance and must be created with ReDim or by assignment before any element is read.
        ''' Copying a VarHeizung copies only the array reference, so the original and the copy share
        ''' and change the same elements.
        ''' </summary>
        Dim EE2024_Q_h_Solarthermie(,) As Single
        Dim EE2024_Q_h_Waermeerzeuger(,) As Single


    End Structure
    ''' <summary>
    ''' A flat record of Single, String and Boolean fields with no VarErgebnisse members. Stages ce,
    ''' d, s and g each have a value and an _HE companion.
    ''' </summary>
    Public Structure VarHeizung4701Ergebnisse

        ''' <summary>
        ''' Stored alongside the results only as another Single. Nothing here divides or scales by
        ''' it.
        ''' </summary>
        Dim Nutzflaeche As Single

        Dim q_H_ce As Single
        Dim q_H_ce_HE As Single
        Dim q_H_d As Single
        Dim q_H_d_HE As Single
        Dim q_H_s As Single
        Dim q_H_s_HE As Single

        ''' <summary>
        ''' Indexed by slot 1 to 3: share, e value and _HE value for each slot. Nothing in the
        ''' structure makes the three Anteil values add up to any total.
        ''' </summary>
        Dim Anteil_H_g_1 As Single
        Dim Anteil_H_g_2 As Single
        Dim Anteil_H_g_3 As Single
        Dim e_H_g_1 As Single
        Dim e_H_g_2 As Single
        Dim e_H_g_3 As Single
        Dim q_H_g_HE_1 As Single
        Dim q_H_g_HE_2 As Single
        Dim q_H_g_HE_3 As Single

        Dim q_H_Outg As Single
        Dim q_H_Outg_HE As Single
        Dim q_H_E As Single
        Dim q_H_E_1 As Single
        Dim q_H_E_2 As Single
        Dim q_H_E_3 As Single
        ''' <summary>
        ''' The q_H_fP_Name strings parallel the q_H_fP_1 to _3 values and the HE value, and default
        ''' to Nothing.
        ''' </summary>
        Dim q_H_fP_1 As Single
        Dim q_H_fP_2 As Single
        Dim q_H_fP_3 As Single
        Dim q_H_P As Single
        Dim q_H_P_1 As Single
        Dim q_H_P_2 As Single
        Dim q_H_P_3 As Single
        Dim q_H_HE_E As Single
        Dim q_H_HE_fP As Single
        Dim q_H_HE_P As Single
        Dim q_H_fP_Name_1 As String
        Dim q_H_fP_Name_2 As String
        Dim q_H_fP_Name_3 As String
        Dim q_H_fP_Name_HE As String


        ''' <summary>
        ''' The _a fields repeat the q_H_E, q_H_P and HE names above, but have no fP counterparts.
        ''' </summary>
        Dim q_H_E_a As Single
        Dim q_H_E_1_a As Single
        Dim q_H_E_2_a As Single
        Dim q_H_E_3_a As Single
        Dim q_H_P_a As Single
        Dim q_H_P_1_a As Single
        Dim q_H_P_2_a As Single
        Dim q_H_P_3_a As Single
        Dim q_H_HE_E_a As Single
        Dim q_H_HE_P_a As Single

        Dim Q_f As Single
        Dim Q_p As Single

        'Verteilung
        Dim q_h_d_P_Pumpe As Single
        Dim q_h_d_z_Pumpe As Single
        Dim q_h_d_U_Wert_LV As Single
        Dim q_h_d_Temp_Wert_LV As Single
        Dim q_h_d_Laenge_Wert_LV As Single
        Dim q_h_d_Verlust_Wert_LV As Single
        Dim q_h_d_Wert_LV As Single
        Dim q_h_d_U_Wert_LS As Single
        Dim q_h_d_Temp_Wert_LS As Single
        Dim q_h_d_Laenge_Wert_LS As Single
        Dim q_h_d_Verlust_Wert_LS As Single
        Dim q_h_d_Wert_LS As Single
        Dim q_h_d_U_Wert_LA As Single
        Dim q_h_d_Temp_Wert_LA As Single
        Dim q_h_d_Laenge_Wert_LA As Single
        Dim q_h_d_Verlust_Wert_LA As Single
        Dim q_h_d_Wert_LA As Single
        Dim q_h_d_Korrekturfaktor As Single
        Dim q_h_d_Temp_Rohr As Single
        Dim q_h_d_RechnungQGB As Single


        'Speicher
        Dim q_h_s_Volumen_Hauptspeicher As Single
        Dim q_h_s_q_B_S As Single
        Dim q_h_s_Nennleistung As Single
        Dim q_h_s_Temp As Single
        Dim q_h_s_fa As Single
        Dim q_h_s_Temp_Rohr As Single
        Dim q_h_s_z_Pumpe As Single

        Dim Dauer_Heizperiode As Single

        ''' <summary>
        ''' Slots 1 and 2 each have twelve detail fields in the same order, from Qn to
        ''' WP_Leistungsaufnahme. A change to one slot's layout needs the same change in the other
        ''' to keep them aligned.
        ''' </summary>
        Dim q_h_g_Qn_1 As Single
        Dim q_h_g_n30_1 As Single
        Dim q_h_g_qB70_1 As Single
        Dim q_h_g_Vkm_1 As Single
        Dim q_h_g_V30_1 As Single
        Dim q_h_g_qBv_1 As Single
        Dim q_h_g_PhiH_1 As Single
        Dim q_h_g_fPhi_1 As Single
        Dim q_h_g_fc_1 As Single
        Dim q_h_g_nk_1 As Single
        Dim q_h_g_Jahresarbeitszahl_1 As Single
        Dim q_h_g_WP_Leistungsaufnahme_1 As Single

        Dim q_h_g_Qn_2 As Single
        Dim q_h_g_n30_2 As Single
        Dim q_h_g_qB70_2 As Single
        Dim q_h_g_Vkm_2 As Single
        Dim q_h_g_V30_2 As Single
        Dim q_h_g_qBv_2 As Single
        Dim q_h_g_PhiH_2 As Single
        Dim q_h_g_fPhi_2 As Single
        Dim q_h_g_fc_2 As Single
        Dim q_h_g_nk_2 As Single
        Dim q_h_g_Jahresarbeitszahl_2 As Single
        Dim q_h_g_WP_Leistungsaufnahme_2 As Single

        ''' <summary>
        ''' Single counterparts of the EE_Klasse VarErgebnisse fields of VarHeizung, in the same
        ''' order.
        ''' </summary>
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
        ''' One error flag for each of the stages ce, d, s and g. All are False in a new instance.
        ''' </summary>
        Dim Fehler_q_H_ce As Boolean
        Dim Fehler_q_H_d As Boolean
        Dim Fehler_q_H_s As Boolean
        Dim Fehler_q_H_g As Boolean


    End Structure

    ''' <summary>
    ''' Each length and U-value sits next to a Boolean with the same name plus _Aktiv: first three
    ''' lengths, then their flags, then three U-values, then their flags. A new instance has every
    ''' value at 0 and every flag False.
    ''' </summary>
    Public Structure VarHeizungDetailwerte

        'Verteilung
        Dim Laenge_Steigleitung As Single
        Dim Laenge_Strangleitung As Single
        Dim Laenge_Anbindeleitung As Single
        Dim Laenge_Steigleitung_Aktiv As Boolean
        Dim Laenge_Strangleitung_Aktiv As Boolean
        Dim Laenge_Anbindeleitung_Aktiv As Boolean
        Dim UWert_Steigleitung As Single
        Dim UWert_Strangleitung As Single
        Dim UWert_Anbindeleitung As Single
        Dim UWert_Steigleitung_Aktiv As Boolean
        Dim UWert_Strangleitung_Aktiv As Boolean
        Dim UWert_Anbindeleitung_Aktiv As Boolean

        ''' <summary>
        ''' A single flag with no value field paired to it.
        ''' </summary>
        Dim Uebergabe_nicht_vorhanden_Aktiv As Boolean

    End Structure

    ''' <summary>
    ''' Almost every VarErgebnisse quantity is declared twice, as _Normal and _WE, so a field added
    ''' to one side usually needs its twin. The plain Single and Boolean fields in each group have
    ''' no such pair.
    ''' </summary>
    Public Structure VarHeizungErgebnisse

        'Übergabe
        Dim Q_h_ce_Normal As VarErgebnisse
        Dim Q_h_ce_WE As VarErgebnisse
        Dim Q_h_ce_aux_Normal As VarErgebnisse
        Dim Q_h_ce_aux_WE As VarErgebnisse
        Dim Beta_h_ce_Normal As VarErgebnisse
        Dim Beta_h_ce_WE As VarErgebnisse
        Dim V_RL_m_ce_Normal As VarErgebnisse
        Dim V_RL_m_ce_WE As VarErgebnisse
        Dim V_VL_m_ce_Normal As VarErgebnisse
        Dim V_VL_m_ce_WE As VarErgebnisse
        Dim V_HK_ce_Normal As VarErgebnisse
        Dim V_HK_ce_WE As VarErgebnisse
        Dim V_HK_m_ce_Normal As VarErgebnisse
        Dim V_HK_m_ce_WE As VarErgebnisse
        ''' <summary>
        ''' These three scalars have no _Normal or _WE twin.
        ''' </summary>
        Dim n As Single
        Dim FBH As Boolean
        Dim f_hydr As Single

        'Verteilung
        Dim Q_h_d_Normal As VarErgebnisse
        Dim Q_h_d_WE As VarErgebnisse
        Dim Q_h_d_l_Normal As VarErgebnisse
        Dim Q_h_d_l_WE As VarErgebnisse
        Dim Q_h_d_aux_Normal As VarErgebnisse
        Dim Q_h_d_aux_WE As VarErgebnisse
        Dim Beta_h_d_Normal As VarErgebnisse
        Dim Beta_h_d_WE As VarErgebnisse
        Dim V_RL_m_d_Normal As VarErgebnisse
        Dim V_RL_m_d_WE As VarErgebnisse
        Dim V_VL_m_d_Normal As VarErgebnisse
        Dim V_VL_m_d_WE As VarErgebnisse
        Dim V_HK_d_Normal As VarErgebnisse
        Dim V_HK_d_WE As VarErgebnisse
        Dim V_HK_m_d_Normal As VarErgebnisse
        Dim V_HK_m_d_WE As VarErgebnisse
        ''' <summary>
        ''' One Single per pipe kind, with no Normal or WE split.
        ''' </summary>
        Dim Leitungslaenge_Steigleitung As Single
        Dim Leitungslaenge_Strangleitung As Single
        Dim Leitungslaenge_Anbindeleitung As Single

        'Speicher
        Dim Q_h_s_Normal As VarErgebnisse
        Dim Q_h_s_WE As VarErgebnisse
        Dim Q_h_s_l_Normal As VarErgebnisse
        Dim Q_h_s_l_WE As VarErgebnisse
        Dim Q_h_s_aux_Normal As VarErgebnisse
        Dim Q_h_s_aux_WE As VarErgebnisse
        Dim Beta_h_s_Normal As VarErgebnisse
        Dim Beta_h_s_WE As VarErgebnisse
        Dim V_RL_m_s_Normal As VarErgebnisse
        Dim V_RL_m_s_WE As VarErgebnisse
        Dim V_VL_m_s_Normal As VarErgebnisse
        Dim V_VL_m_s_WE As VarErgebnisse
        Dim V_HK_s_Normal As VarErgebnisse
        Dim V_HK_s_WE As VarErgebnisse
        Dim V_HK_m_s_Normal As VarErgebnisse
        Dim V_HK_m_s_WE As VarErgebnisse
        ''' <summary>
        ''' Three more unpaired Singles ending the Speicher group.
        ''' </summary>
        Dim V_s_aux As Single
        Dim V_s_sol As Single
        Dim q_B_S As Single

        'Darstellung gesamt
        Dim Q_h_sol_Normal As VarErgebnisse
        Dim Q_h_sol_WE As VarErgebnisse
        Dim Q_h_sol_aux_Normal As VarErgebnisse
        Dim Q_h_sol_aux_WE As VarErgebnisse
        Dim Q_h_b_Anteil_Normal As VarErgebnisse
        Dim Q_h_b_Anteil_WE As VarErgebnisse
        ''' <summary>
        ''' The only unpaired field in this group.
        ''' </summary>
        Dim Q_N As Single

        'Erzeuger
        Dim Q_h_g_Normal As VarErgebnisse
        Dim Q_h_g_WE As VarErgebnisse
        Dim Q_h_g_l_Normal As VarErgebnisse
        Dim Q_h_g_l_WE As VarErgebnisse
        Dim Q_h_g_aux_Normal As VarErgebnisse
        Dim Q_h_g_aux_WE As VarErgebnisse
        Dim Beta_h_g_Normal As VarErgebnisse
        Dim Beta_h_g_WE As VarErgebnisse
        ''' <summary>
        ''' Declared beside the Beta_h_g pair, without a stage letter.
        ''' </summary>
        Dim Beta_h_Normal As VarErgebnisse
        Dim Beta_h_WE As VarErgebnisse
        Dim V_RL_m_g_Normal As VarErgebnisse
        Dim V_RL_m_g_WE As VarErgebnisse
        Dim V_VL_m_g_Normal As VarErgebnisse
        Dim V_VL_m_g_WE As VarErgebnisse
        Dim V_HK_g_Normal As VarErgebnisse
        Dim V_HK_g_WE As VarErgebnisse
        Dim V_HK_m_g_Normal As VarErgebnisse
        Dim V_HK_m_g_WE As VarErgebnisse

        'gesamt
        Dim Q_h_outg_Normal As VarErgebnisse
        Dim Q_h_outg_WE As VarErgebnisse
        ''' <summary>
        ''' Q_h_outg comes in three variants: plain, ohne Solarabzug and mit Solarabzug, each with
        ''' its Normal/WE pair.
        ''' </summary>
        Dim Q_h_outg_ohne_Solarabzug_Normal As VarErgebnisse
        Dim Q_h_outg_ohne_Solarabzug_WE As VarErgebnisse
        Dim Q_h_outg_mit_Solarabzug_Normal As VarErgebnisse
        Dim Q_h_outg_mit_Solarabzug_WE As VarErgebnisse
        Dim Q_h_f_BW_Normal As VarErgebnisse
        Dim Q_h_f_BW_WE As VarErgebnisse
        Dim Q_h_f_HW_Normal As VarErgebnisse
        Dim Q_h_f_HW_WE As VarErgebnisse
        'Primär Sekundärkreis
        Dim Q_h_f_1_Normal As VarErgebnisse
        Dim Q_h_f_1_WE As VarErgebnisse
        Dim Q_h_f_2_Normal As VarErgebnisse
        Dim Q_h_f_2_WE As VarErgebnisse
        Dim Q_h_p_Normal As VarErgebnisse
        Dim Q_h_p_WE As VarErgebnisse
        Dim Q_h_reg_Normal As VarErgebnisse
        Dim Q_h_reg_WE As VarErgebnisse
        Dim Q_h_in_Normal As VarErgebnisse
        Dim Q_h_in_WE As VarErgebnisse

        'Hilfsenergie
        Dim Q_h_f_BW_aux_Normal As VarErgebnisse
        Dim Q_h_f_BW_aux_WE As VarErgebnisse
        Dim Q_h_f_HW_aux_Normal As VarErgebnisse
        Dim Q_h_f_HW_aux_WE As VarErgebnisse
        Dim Q_h_p_aux_Normal As VarErgebnisse
        Dim Q_h_p_aux_WE As VarErgebnisse

        'Wärmepumpe
        Dim Q_h_Arbeitszahl_Normal As VarErgebnisse
        Dim Q_h_Arbeitszahl_WE As VarErgebnisse

        'EEG Klasse
        Dim EE_Klasse_Q_h_outg_mit_Solarabzug_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_outg_mit_Solarabzug_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_outg_ohne_Solarabzug_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_outg_ohne_Solarabzug_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_Solarthermie_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_Solarthermie_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_Geothermie_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_Geothermie_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_Umweltwaerme_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_Umweltwaerme_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_Abwaermeabwasser_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_Abwaermeabwasser_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_FesteBiomasse_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_FesteBiomasse_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_GasfoermigeBiomasse_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_GasfoermigeBiomasse_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_Fernwaerme_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_Fernwaerme_WE As VarErgebnisse
        Dim EE_Klasse_Q_h_p_Strom_fuer_PV_Normal As VarErgebnisse
        Dim EE_Klasse_Q_h_p_Strom_fuer_PV_WE As VarErgebnisse

        'EE2024
        Dim EE2024_Q_h_outg_mit_Solarabzug_Normal As VarErgebnisse
        Dim EE2024_Q_h_outg_mit_Solarabzug_WE As VarErgebnisse
        Dim EE2024_Q_h_outg_ohne_Solarabzug_Normal As VarErgebnisse
        Dim EE2024_Q_h_outg_ohne_Solarabzug_WE As VarErgebnisse

        ''' <summary>
        ''' Each EE2024 block pairs its Normal/WE results with three Integer codes, in the same
        ''' order as the Heizwaermeerzeuger, Energietraeger and Zuordnung inputs of VarHeizung.
        ''' </summary>
        Dim EE2024_Q_h_Solarthermie_Normal As VarErgebnisse
        Dim EE2024_Q_h_Solarthermie_WE As VarErgebnisse
        Dim EE2024_Q_h_Solarthermie_Erzeuger As Integer
        Dim EE2024_Q_h_Solarthermie_Energietraeger As Integer
        Dim EE2024_Q_h_Solarthermie_Zuordnung As Integer

        Dim EE2024_Q_h_Waermeerzeuger_Normal As VarErgebnisse
        Dim EE2024_Q_h_Waermeerzeuger_WE As VarErgebnisse
        Dim EE2024_Q_h_Waermeerzeuger_Erzeuger As Integer
        Dim EE2024_Q_h_Waermeerzeuger_Energietraeger As Integer
        Dim EE2024_Q_h_Waermeerzeuger_Zuordnung As Integer
        ''' <summary>
        ''' The Single counterpart of EE2024_Energietraeger_Anteil_Waermeerzeuger in VarHeizung.
        ''' Only the Waermeerzeuger block carries a share.
        ''' </summary>
        Dim EE2024_Q_h_Waermeerzeuger_Anteil As Single

        ''' <summary>
        ''' Nine Zuordnung pairs follow, each split into Normal and WE.
        ''' </summary>
        Dim EE2024_Zuordnung_Q_h_Sol_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_Sol_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_WP_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_WP_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Bio_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Bio_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Waermenetz_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Waermenetz_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Strom_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Strom_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Abwaerme_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_Abwaerme_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_in_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_in_WE As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_WP_RLT_Normal As VarErgebnisse
        Dim EE2024_Zuordnung_Q_h_outg_WP_RLT_WE As VarErgebnisse

        ''' <summary>
        ''' The last Normal/WE pair of the record.
        ''' </summary>
        Dim EE2024_Q_h_p_Strom_fuer_PV_Normal As VarErgebnisse
        Dim EE2024_Q_h_p_Strom_fuer_PV_WE As VarErgebnisse


    End Structure

#End Region

#Region "Investitionskosten"

    ''' <summary>
    ''' Cost amounts as Single fields, with separate Bauteil and Anlage groups and an Umlage field
    ''' in each. Gesamtkosten is an ordinary field, not a computed total: setting Bauteil_Wand =
    ''' 1000 and Anlage_Heizung = 500 leaves it at 0 until code writes 1500 into it, and later edits
    ''' do not update it.
    ''' </summary>
    Public Structure VarInvestitionskosten

        ''' <summary>
        ''' A Single keeps about seven significant digits, so 1234567.89 is stored as 1234567.875.
        ''' </summary>
        Dim Bauteil_Wand As Single
        Dim Bauteil_Fenster As Single
        Dim Bauteil_Sohle As Single
        Dim Bauteil_Decke As Single
        Dim Bauteil_Dach As Single
        Dim Bauteil_Dachfenster As Single
        Dim Bauteil_Abseite As Single
        Dim Bauteil_Keller As Single
        Dim Bauteil_Umlage As Single
        Dim Anlage_Warmwasser As Single
        Dim Anlage_Heizung As Single
        Dim Anlage_Lueftung As Single
        Dim Anlage_Klima As Single
        Dim Anlage_Beleuchtung As Single
        Dim Anlage_Umlage As Single
        Dim Gesamtkosten As Single

    End Structure

#End Region

#Region "Kraft-Wärme-Kopplung"
    ''' <summary>
    ''' Four fields with the same names and types as Bezeichnung, Aktiv, Referenzanlage and Flaeche
    ''' in VarHeizung. A new instance has Bezeichnung Nothing, Aktiv False and both Singles 0.
    ''' </summary>
    Public Structure VarKWK

        Dim Bezeichnung As String

        Dim Aktiv As Boolean

        Dim Referenzanlage As Single
        Dim Flaeche As Single


    End Structure
#End Region

End Class
