' Declares plain data records, with no logic, for climate and cooling results, climate-zone data
' and constants, ventilation and air-treatment inputs and results, a balance record, modernisation
' recommendation entries and a single legislation selector. Because the class is Partial, other
' declarations of Class_Structure add to the same class. Every field is Public, so callers write
' inputs and read results directly, and nothing here sets the order in which fields are filled.
' Each type is a Structure, so assigning one or passing it ByVal copies the whole record. Array
' fields inside a structure still refer to the same underlying array after such a copy.
Partial Public Class Class_Structure

    ''' <summary>
    ''' Holds 78 VarErgebnisse fields, always as a _Normal/_WE pair of the same quantity. The two
    ''' halves of a pair are independent storage, and nothing keeps them consistent. Because the
    ''' structure is a value type, a method that fills these results must receive it ByRef or return
    ''' it, or the caller keeps an unchanged copy.
    ''' </summary>
    Public Structure VarKlimaErgebnisse
        Public Q_c_b_Normal As VarErgebnisse
        Public Q_c_b_WE As VarErgebnisse
        Public Q_c_ce_Normal As VarErgebnisse
        Public Q_c_ce_WE As VarErgebnisse
        Public Q_c_ce_aux_Normal As VarErgebnisse
        Public Q_c_ce_aux_WE As VarErgebnisse
        Public Q_l_rc_ce_Normal As VarErgebnisse
        Public Q_l_rc_ce_WE As VarErgebnisse
        Public Q_c_d_Normal As VarErgebnisse
        Public Q_c_d_WE As VarErgebnisse
        Public Q_c_d_aux_Normal As VarErgebnisse
        Public Q_c_d_aux_WE As VarErgebnisse
        Public Q_l_rc_d_Normal As VarErgebnisse
        Public Q_l_rc_d_WE As VarErgebnisse
        Public Q_c_s_Normal As VarErgebnisse
        Public Q_c_s_WE As VarErgebnisse
        Public Q_c_s_aux_Normal As VarErgebnisse
        Public Q_c_s_aux_WE As VarErgebnisse
        Public Q_l_rc_s_Normal As VarErgebnisse
        Public Q_l_rc_s_WE As VarErgebnisse
        Public Q_c_outg_Normal As VarErgebnisse
        Public Q_c_outg_WE As VarErgebnisse
        Public Q_c_g_Normal As VarErgebnisse
        Public Q_c_g_WE As VarErgebnisse
        Public Q_c_g_aux_Normal As VarErgebnisse
        Public Q_c_g_aux_WE As VarErgebnisse
        Public Q_c_f_in_Normal As VarErgebnisse
        Public Q_c_f_in_WE As VarErgebnisse
        Public Q_c_f_prod_Normal As VarErgebnisse
        Public Q_c_f_prod_WE As VarErgebnisse
        Public Q_l_rc_g_Normal As VarErgebnisse
        Public Q_l_rc_g_WE As VarErgebnisse
        Public Q_c_f_elektr_Normal As VarErgebnisse
        Public Q_c_f_elektr_WE As VarErgebnisse
        Public Q_c_f_R_elektr_Normal As VarErgebnisse
        Public Q_c_f_R_elektr_WE As VarErgebnisse
        Public Q_c_f_therm_Normal As VarErgebnisse
        Public Q_c_f_therm_WE As VarErgebnisse
        Public Q_Z_aux_d_Normal As VarErgebnisse
        Public Q_Z_aux_d_WE As VarErgebnisse
        Public Q_l_ch_Normal As VarErgebnisse
        Public Q_l_ch_WE As VarErgebnisse
        Public Q_l_C_Normal As VarErgebnisse
        Public Q_l_C_WE As VarErgebnisse
        Public Q_c_f_BW_Normal As VarErgebnisse
        Public Q_c_f_BW_WE As VarErgebnisse
        Public Q_c_f_HW_Normal As VarErgebnisse
        Public Q_c_f_HW_WE As VarErgebnisse
        Public Q_c_f_BW_aux_Normal As VarErgebnisse
        Public Q_c_f_BW_aux_WE As VarErgebnisse
        Public Q_c_f_HW_aux_Normal As VarErgebnisse
        Public Q_c_f_HW_aux_WE As VarErgebnisse
        Public Q_c_p_Normal As VarErgebnisse
        Public Q_c_p_WE As VarErgebnisse
        Public Q_c_p_aux_Normal As VarErgebnisse
        Public Q_c_p_aux_WE As VarErgebnisse
        ''' <summary>
        ''' Each EE_Klasse_ pair carries one source name as it stands, such as Solarthermie,
        ''' Geothermie or Fernwaerme. Every name again has separate _Normal and _WE slots.
        ''' </summary>
        Public EE_Klasse_Q_c_outg_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_outg_WE As VarErgebnisse
        Public EE_Klasse_Q_c_Solarthermie_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_Solarthermie_WE As VarErgebnisse
        Public EE_Klasse_Q_c_Geothermie_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_Geothermie_WE As VarErgebnisse
        Public EE_Klasse_Q_c_Umweltwaerme_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_Umweltwaerme_WE As VarErgebnisse
        Public EE_Klasse_Q_c_Abwaermeabwasser_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_Abwaermeabwasser_WE As VarErgebnisse
        Public EE_Klasse_Q_c_FesteBiomasse_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_FesteBiomasse_WE As VarErgebnisse
        Public EE_Klasse_Q_c_GasfoermigeBiomasse_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_GasfoermigeBiomasse_WE As VarErgebnisse
        Public EE_Klasse_Q_c_Fernwaerme_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_Fernwaerme_WE As VarErgebnisse
        Public EE_Klasse_Q_c_p_Strom_fuer_PV_Normal As VarErgebnisse
        Public EE_Klasse_Q_c_p_Strom_fuer_PV_WE As VarErgebnisse
        ''' <summary>
        ''' The EE2024_ pairs repeat the outg and Strom_fuer_PV names of the EE_Klasse_ group under
        ''' another prefix. Writing one set leaves the other untouched, so code reporting both must
        ''' fill both.
        ''' </summary>
        Public EE2024_Q_c_outg_Normal As VarErgebnisse
        Public EE2024_Q_c_outg_WE As VarErgebnisse
        Public EE2024_Q_c_p_Strom_fuer_PV_Normal As VarErgebnisse
        Public EE2024_Q_c_p_Strom_fuer_PV_WE As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Name is a String and stays Nothing in a new instance until it is assigned. Solar_0 is a
    ''' VarErgebnisse, while the eight fields from S to N are VarSolar, one per orientation name.
    ''' </summary>
    Public Structure VarKlimaZone
        Public Name As String
        Public Aussentemperatur As VarErgebnisse
        Public Innentemperatur As VarErgebnisse
        Public Verlustkonstante As VarErgebnisse
        Public Gewinnkonstante As VarErgebnisse
        Public Soletemperatur As VarErgebnisse
        Public Grundwassertemperatur As VarErgebnisse
        Public Solar_0 As VarErgebnisse
        Public S As VarSolar
        Public SO As VarSolar
        Public SW As VarSolar
        Public O As VarSolar
        Public W As VarSolar
        Public NW As VarSolar
        Public NO As VarSolar
        Public N As VarSolar
    End Structure

    ''' <summary>
    ''' Primaerenergiefaktor, Verglasung, Rahmen, Abstandshalter, EE2024_Erzeuger and
    ''' EE2024_Energietraeger are Nothing on a new instance. Indexing them before ReDim or
    ''' assignment throws a NullReferenceException. Copying a VarKonstante copies only those array
    ''' references, so element changes show through every copy. Klimazone, by contrast, is nested by
    ''' value, and each copy gets its own.
    ''' </summary>
    Public Structure VarKonstante
        Public Anzahl_Tage As VarErgebnisse
        Public Klimazone As VarKlimaZone
        Public Primaerenergiefaktor() As VarPrimaerenergiefaktor
        Public Verglasung() As VarVerglasung
        Public Rahmen() As VarRahmen
        Public Abstandshalter() As VarAbstandshalter
        Public Strahlungsintensitaet As VarStrahlungsintensitaet
        Public Firmendaten As VarFirmendaten
        Public Verzeichnisse As VarVerzeichnisse
        ''' <summary>
        ''' These scalar constants are Single, so they and anything derived from them hold about
        ''' seven significant digits. Mixing them with Double values widens them to Double, but it
        ''' does not restore the precision already lost.
        ''' </summary>
        Public Faktor_Volumenumrechnung_4108 As Single
        Public Dauer_Heizperiode_4701_10 As Single
        Public Dauer_Heizperiode_4701_12 As Single
        Public Dauer_Trinkwasserperiode_4701_10 As Single
        Public Trinkwasserwaermebedarf_4701_10 As Single
        ''' <summary>
        ''' The Anzahl_BT_ counts are declared Single, not Integer. Using one as a loop bound or
        ''' array size under Option Strict needs an explicit conversion, and the type does not
        ''' reject fractional values.
        ''' </summary>
        Public Anzahl_BT_Wand As Single
        Public Anzahl_BT_Fenster As Single
        Public Anzahl_BT_Sohle As Single
        Public Anzahl_BT_Decke As Single
        Public Anzahl_BT_Dach As Single
        Public Anzahl_BT_Dachfenster As Single
        Public Anzahl_BT_Keller As Single
        Public Anzahl_BT_Abseite As Single
        Public Anzahl_BT_Raum As Single

        ''' <summary>
        ''' These two String arrays sit side by side, but nothing in the type ties their lengths
        ''' together. Code that walks them with one index must keep them equally long itself.
        ''' </summary>
        Public EE2024_Erzeuger() As String
        Public EE2024_Energietraeger() As String

    End Structure

    ''' <summary>
    ''' This is a flat record of Single results with a few Integer codes, String names and Boolean
    ''' flags. A new instance has every number at 0, every string Nothing and every flag False.
    ''' </summary>
    Public Structure VarLueftung4701Ergebnisse
        Public Nutzflaeche As Single
        Public q_L_g_WRG As Single
        Public q_L_g_WP As Single
        Public q_L_g_HR As Single
        Public q_L_d As Single
        Public q_L_ce As Single
        Public q_h_n As Single
        Public e_L_g_WRG As Single
        Public e_L_g_WP As Single
        Public e_L_g_HR As Single
        Public q_L_E_WP As Single
        Public q_L_E_HR As Single
        Public q_L_E As Single
        Public q_L_g_fP_WP As Single
        Public q_L_g_fP_HR As Single
        Public q_L_P_WP As Single
        Public q_L_P_HR As Single
        Public q_L_P As Single
        Public q_L_g_HE_WRG As Single
        Public q_L_g_HE_WP As Single
        Public q_L_g_HE_HR As Single
        Public q_L_d_HE As Single
        Public q_L_ce_HE As Single
        Public q_L_HE_E As Single
        Public q_L_HE_fP As Single
        Public q_L_HE_P As Single
        Public q_H_L As Single
        ''' <summary>
        ''' The Integer Energietraeger fields and the q_L_fP_Name_ strings use the same WP, HR and
        ''' HE suffixes as the Single results above. They are still separate fields, so setting a
        ''' code does not set a name.
        ''' </summary>
        Public q_L_g_Energietraeger_WP As Integer
        Public q_L_g_Energietraeger_HR As Integer
        Public q_L_g_Energietraeger_HE As Integer
        Public q_L_fP_Name_WP As String
        Public q_L_fP_Name_HR As String
        Public q_L_fP_Name_HE As String
        Public FGT As Single
        Public nA As Single
        Public fG As Single
        Public P_el_Vent As Single
        Public q_Vent As Single
        Public q_Reg As Single
        Public q_Vorw As Single
        Public Q_f As Single
        Public Q_p As Single
        ''' <summary>
        ''' The fields ending in _a are separate storage from the same names without the suffix, for
        ''' example q_L_E_WP and q_L_E_WP_a. VB identifiers ignore case, so the lowercase q_l_HE_E_a
        ''' is reached as q_L_HE_E_a as well.
        ''' </summary>
        Public q_L_E_WP_a As Single
        Public q_L_E_HR_a As Single
        Public q_l_HE_E_a As Single
        Public q_L_P_WP_a As Single
        Public q_L_P_HR_a As Single
        Public q_l_HE_P_a As Single
        ''' <summary>
        ''' There is one error flag for each of six results. A fresh instance reports no error for
        ''' any of them until code sets a flag to True.
        ''' </summary>
        Public Fehler_q_h_n As Boolean
        Public Fehler_q_L_ce As Boolean
        Public Fehler_q_L_d As Boolean
        Public Fehler_q_L_g_WRG As Boolean
        Public Fehler_q_L_g_WP As Boolean
        Public Fehler_q_L_g_HR As Boolean
    End Structure

    ''' <summary>
    ''' Selection-like inputs are declared Single, such as RLT_Anlagentyp, WRG_Typ, Befeuchter_Typ
    ''' and the Energietraeger_ fields. Comparing them with whole-number codes uses float equality,
    ''' which is exact for integers up to 16777216 held in a Single.
    ''' </summary>
    Public Structure VarLuftaufbereitung
        Public Bezeichnung As String
        Public Aktiv As Boolean

        Public RLT_Anlagentyp As Single
        Public RLT_Deckung_Kuehlleistung As Single
        ''' <summary>
        ''' Each _vorhanden Boolean sits next to the values that describe the same component. The
        ''' type does not force those values to 0 when the flag is False, so readers should check
        ''' the flag first.
        ''' </summary>
        Public Waermerueckgewinnung_vorhanden As Boolean
        Public WRG_Typ As Single
        Public WRG_Groesse As Single
        Public Heizregister_vorhanden As Boolean
        Public Auslegungstemperaturen As Single
        Public Vorlauftemperatur As Single
        Public Ruecklauftemperatur As Single
        Public Energietraeger_h As Single
        Public Kuehlregister_vorhanden As Boolean
        Public Energietraeger_c As Single
        Public Befeuchter_vorhanden As Boolean
        Public Feuchteanforderung As Single
        Public Befeuchter_Typ As Single
        Public Energietraeger_m As Single
        Public Zuluftventilator_vorhanden As Boolean
        Public Gesamtdruckverlust_Zuluft As Single
        Public Gesamtwirkungsgrad_Zuluft As Single
        Public Anlagenspezifische_Zulufttemperatur As Single
        Public Leistungsaufnahme_Zuluft_vorhanden As Boolean
        Public Leistungsaufnahme_Zuluft As Single
        Public Abluftventilator_vorhanden As Boolean
        Public Gesamtdruckverlust_Abluft As Single
        Public Gesamtwirkungsgrad_Abluft As Single
        Public Leistungsaufnahme_Abluft_vorhanden As Boolean
        Public Leistungsaufnahme_Abluft As Single
        Public Nutzungsgrad_Uebergabe_Heizen As Single
        Public Nutzungsgrad_Uebergabe_Kuehlen As Single
        Public Verteilung_Lage As Single
        Public Verteilung_Oberflaeche As Single
        Public Referenzanlage As Single
        Public Flaeche As Single
        Public Anlagennummer As Single

        ''' <summary>
        ''' For BW and for HW, each of vh, vc and vm has a total, a _Normal field, a _WE field and
        ''' the same three with _Referenzgebaeude. The aux fields have only a total and a
        ''' _Referenzgebaeude form here. Their _Normal/_WE splits live in
        ''' VarLuftaufbereitungErgebnisse.
        ''' </summary>
        Public Q_vh_f_BW As VarErgebnisse
        Public Q_vh_f_BW_Normal As VarErgebnisse
        Public Q_vh_f_BW_WE As VarErgebnisse
        Public Q_vc_f_BW As VarErgebnisse
        Public Q_vc_f_BW_Normal As VarErgebnisse
        Public Q_vc_f_BW_WE As VarErgebnisse
        Public Q_vm_f_BW As VarErgebnisse
        Public Q_vm_f_BW_Normal As VarErgebnisse
        Public Q_vm_f_BW_WE As VarErgebnisse
        Public Q_v_f_BW_aux As VarErgebnisse
        Public Q_vh_f_BW_Referenzgebaeude As VarErgebnisse
        Public Q_vh_f_BW_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vh_f_BW_WE_Referenzgebaeude As VarErgebnisse
        Public Q_vc_f_BW_Referenzgebaeude As VarErgebnisse
        Public Q_vc_f_BW_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vc_f_BW_WE_Referenzgebaeude As VarErgebnisse
        Public Q_vm_f_BW_Referenzgebaeude As VarErgebnisse
        Public Q_vm_f_BW_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vm_f_BW_WE_Referenzgebaeude As VarErgebnisse
        Public Q_v_f_BW_aux_Referenzgebaeude As VarErgebnisse
        Public Q_vh_f_HW As VarErgebnisse
        Public Q_vh_f_HW_Normal As VarErgebnisse
        Public Q_vh_f_HW_WE As VarErgebnisse
        Public Q_vc_f_HW As VarErgebnisse
        Public Q_vc_f_HW_Normal As VarErgebnisse
        Public Q_vc_f_HW_WE As VarErgebnisse
        Public Q_vm_f_HW As VarErgebnisse
        Public Q_vm_f_HW_Normal As VarErgebnisse
        Public Q_vm_f_HW_WE As VarErgebnisse
        Public Q_v_f_HW_aux As VarErgebnisse
        Public Q_vh_f_HW_Referenzgebaeude As VarErgebnisse
        Public Q_vh_f_HW_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vh_f_HW_WE_Referenzgebaeude As VarErgebnisse
        Public Q_vc_f_HW_Referenzgebaeude As VarErgebnisse
        Public Q_vc_f_HW_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vc_f_HW_WE_Referenzgebaeude As VarErgebnisse
        Public Q_vm_f_HW_Referenzgebaeude As VarErgebnisse
        Public Q_vm_f_HW_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vm_f_HW_WE_Referenzgebaeude As VarErgebnisse
        Public Q_v_f_HW_aux_Referenzgebaeude As VarErgebnisse
        ''' <summary>
        ''' The p results come in four forms: plain, _ohne_Abschlag, _Referenzgebaeude and
        ''' _Referenzgebaeude_ohne_Abschlag. Each form is its own field, so one derived from another
        ''' must be written explicitly.
        ''' </summary>
        Public Q_vh_p As VarErgebnisse
        Public Q_vc_p As VarErgebnisse
        Public Q_vm_p As VarErgebnisse
        Public Q_v_p_aux As VarErgebnisse
        Public Q_vh_p_ohne_Abschlag As VarErgebnisse
        Public Q_vc_p_ohne_Abschlag As VarErgebnisse
        Public Q_vm_p_ohne_Abschlag As VarErgebnisse
        Public Q_v_p_aux_ohne_Abschlag As VarErgebnisse
        Public Q_vh_p_Referenzgebaeude As VarErgebnisse
        Public Q_vc_p_Referenzgebaeude As VarErgebnisse
        Public Q_vm_p_Referenzgebaeude As VarErgebnisse
        Public Q_v_p_aux_Referenzgebaeude As VarErgebnisse
        Public Q_vh_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Public Q_vc_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Public Q_vm_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Public Q_v_p_aux_Referenzgebaeude_ohne_Abschlag As VarErgebnisse

        ''' <summary>
        ''' These give _Normal/_WE splits for vh, vc and vm, each also in a _Referenzgebaeude form.
        ''' There is no such split for aux in this block.
        ''' </summary>
        Public Q_vh_p_Normal As VarErgebnisse
        Public Q_vh_p_WE As VarErgebnisse
        Public Q_vh_p_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vh_p_WE_Referenzgebaeude As VarErgebnisse
        Public Q_vc_p_Normal As VarErgebnisse
        Public Q_vc_p_WE As VarErgebnisse
        Public Q_vc_p_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vc_p_WE_Referenzgebaeude As VarErgebnisse
        Public Q_vm_p_Normal As VarErgebnisse
        Public Q_vm_p_WE As VarErgebnisse
        Public Q_vm_p_Normal_Referenzgebaeude As VarErgebnisse
        Public Q_vm_p_WE_Referenzgebaeude As VarErgebnisse

        ''' <summary>
        ''' The _KfW set mirrors the four p fields and their _Referenzgebaeude forms one for one.
        ''' These are still distinct fields that other results do not fill automatically.
        ''' </summary>
        Public Q_vh_p_KfW As VarErgebnisse
        Public Q_vc_p_KfW As VarErgebnisse
        Public Q_vm_p_KfW As VarErgebnisse
        Public Q_v_p_aux_KfW As VarErgebnisse
        Public Q_vh_p_Referenzgebaeude_KfW As VarErgebnisse
        Public Q_vc_p_Referenzgebaeude_KfW As VarErgebnisse
        Public Q_vm_p_Referenzgebaeude_KfW As VarErgebnisse
        Public Q_v_p_aux_Referenzgebaeude_KfW As VarErgebnisse
    End Structure

    ''' <summary>
    ''' All 46 fields are _Normal/_WE pairs of VarErgebnisse. Several names match fields of
    ''' VarLuftaufbereitung, such as Q_vh_f_BW_Normal, but they belong to another type and are
    ''' separate storage.
    ''' </summary>
    Public Structure VarLuftaufbereitungErgebnisse
        Public PV_ZUL_Normal As VarErgebnisse
        Public PV_ZUL_WE As VarErgebnisse
        Public PV_ABL_Normal As VarErgebnisse
        Public PV_ABL_WE As VarErgebnisse
        Public Q_v_f_BW_aux_Normal As VarErgebnisse
        Public Q_v_f_BW_aux_WE As VarErgebnisse
        Public Q_v_f_HW_aux_Normal As VarErgebnisse
        Public Q_v_f_HW_aux_WE As VarErgebnisse
        Public Q_v_p_aux_Normal As VarErgebnisse
        Public Q_v_p_aux_WE As VarErgebnisse
        ''' <summary>
        ''' The lowercase q_h, q_c and q_m pairs each open a group of Q_vh, Q_vc and Q_vm pairs. The
        ''' humidification group has no ce, d or b stages, unlike heating and cooling.
        ''' </summary>
        Public q_h_Normal As VarErgebnisse
        Public q_h_WE As VarErgebnisse
        Public Q_vh_ce_Normal As VarErgebnisse
        Public Q_vh_ce_WE As VarErgebnisse
        Public Q_vh_d_Normal As VarErgebnisse
        Public Q_vh_d_WE As VarErgebnisse
        Public Q_vh_b_Normal As VarErgebnisse
        Public Q_vh_b_WE As VarErgebnisse
        Public Q_vh_f_BW_Normal As VarErgebnisse
        Public Q_vh_f_BW_WE As VarErgebnisse
        Public Q_vh_f_HW_Normal As VarErgebnisse
        Public Q_vh_f_HW_WE As VarErgebnisse
        Public Q_vh_p_Normal As VarErgebnisse
        Public Q_vh_p_WE As VarErgebnisse
        Public q_c_Normal As VarErgebnisse
        Public q_c_WE As VarErgebnisse
        Public Q_vc_ce_Normal As VarErgebnisse
        Public Q_vc_ce_WE As VarErgebnisse
        Public Q_vc_d_Normal As VarErgebnisse
        Public Q_vc_d_WE As VarErgebnisse
        Public Q_vc_b_Normal As VarErgebnisse
        Public Q_vc_b_WE As VarErgebnisse
        Public Q_vc_f_BW_Normal As VarErgebnisse
        Public Q_vc_f_BW_WE As VarErgebnisse
        Public Q_vc_f_HW_Normal As VarErgebnisse
        Public Q_vc_f_HW_WE As VarErgebnisse
        Public Q_vc_p_Normal As VarErgebnisse
        Public Q_vc_p_WE As VarErgebnisse
        Public q_m_Normal As VarErgebnisse
        Public q_m_WE As VarErgebnisse
        Public Q_vm_f_BW_Normal As VarErgebnisse
        Public Q_vm_f_BW_WE As VarErgebnisse
        Public Q_vm_f_HW_Normal As VarErgebnisse
        Public Q_vm_f_HW_WE As VarErgebnisse
        Public Q_vm_p_Normal As VarErgebnisse
        Public Q_vm_p_WE As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Luftvolumen is a plain Single, while every other field is a VarErgebnisse. Gewinne and
    ''' Verluste stand beside the individual gain and loss fields but are not computed from them
    ''' here. A caller that changes a component must update the totals itself.
    ''' </summary>
    Public Structure VarMBV
        Public Luftvolumen As Single
        Public HT As VarErgebnisse
        Public HV As VarErgebnisse
        Public QI As VarErgebnisse
        Public Gewinne_Fenster_Solar As VarErgebnisse
        Public Gewinne_Dachfenster_Solar As VarErgebnisse
        Public Gewinne_Wand_Opak As VarErgebnisse
        Public Gewinne_Decke_Opak As VarErgebnisse
        Public Gewinne_Dach_Opak As VarErgebnisse
        Public Gewinne_TWD As VarErgebnisse
        Public Gewinne_Wintergarten As VarErgebnisse
        Public Verluste_Nachtabschaltung As VarErgebnisse
        Public Gewinne As VarErgebnisse
        Public Verluste As VarErgebnisse
        Public Gamma As VarErgebnisse
        Public Eta As VarErgebnisse
        Public HWB As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Bauteile and Durchfuehrung are Integer codes with separate _Text strings. Changing a code
    ''' leaves its text as it was. Amortisierung and Kosten are whole numbers, and CInt or Option
    ''' Strict Off assignments round fractional values, with .5 going to the even number.
    ''' </summary>
    Public Structure VarModernisierungsempfehlungen
        Public Bauteile As Integer
        Public Bauteile_Text As String
        Public Beschreibung As String
        Public Durchfuehrung As Integer
        Public Durchfuehrung_Text As String
        Public Amortisierung As Integer
        Public Kosten As Integer
    End Structure

    ''' <summary>
    ''' Energiegesetzgebung is the only field and starts at 0 in a new instance. Code reading it
    ''' before assignment therefore sees 0.
    ''' </summary>
    Public Structure VarNichtwohnbauAllgemein
        Public Energiegesetzgebung As Integer
    End Structure

End Class
