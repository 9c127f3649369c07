' Declares plain records that hold input and result values for energy, heat-balance, photovoltaic,
' average U-value and summer heat-protection calculations. They contain no logic. Every type is a
' Structure of public fields, so assigning or passing one by value copies it, and each field
' starts as zero, False or Nothing until some code sets it. VarQ_Sink and VarQ_Source are built
' from VarQ_T, VarQ_V and the sink or source sub-records, and each of these carries a Value field
' beside its parts. VarSommerlicherWaermeschutz holds an array of rooms, and each room holds
' arrays of windows and components. These arrays are Nothing until they are allocated, and a
' copied record shares its array elements with the original.
Partial Public Class Class_Structure

    ''' <summary>
    ''' Stores counts, areas and limit values for three numbered Solltemp groups. Each group splits
    ''' into three categories, Opak, Transparent and Lichtband, and every category repeats the same
    ''' field pattern. To find a value, combine group, category and suffix: group 2, Lichtband,
    ''' BEG_55 gives U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul. Any new field has to be added
    ''' to all nine group and category combinations to keep the pattern complete.
    ''' </summary>
    Public Structure VarNichtwohnbau_U_Durchschnitt
        ''' <summary>
        ''' This is the only Boolean in the record, and nothing in the record ties it to the numeric
        ''' fields below. Code that sets it must keep it consistent with them.
        ''' </summary>
        Dim U_Durchschnitt_Erfuellt As Boolean
        ''' <summary>
        ''' Zone counts are declared as Single rather than Integer. Whole numbers up to 16777216 are
        ''' held exactly, so comparing a count with a whole number works in that range.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak As Single
        Dim U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent As Single
        Dim U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak As Single
        Dim U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent As Single
        Dim U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband As Single
        ''' <summary>
        ''' Each category keeps a vorh value, a zul value and five BEG_ values with the suffixes
        ''' 100, 85, 70, 55 and 40, in that order. Every category of every group repeats the same
        ''' sequence.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Opak_vorh As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_zul As Single
        ''' <summary>
        ''' The five BEG_ limits are separate fields, not an array, so code that loops over tiers
        ''' has to name each field explicitly.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul As Single

        Dim U_Durchschnitt_Solltemp_1_Transparent_vorh As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul As Single

        Dim U_Durchschnitt_Solltemp_1_Lichtband_vorh As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul As Single

        ''' <summary>
        ''' Group 2 repeats group 1 field for field, so changes to one group's layout must be
        ''' mirrored here.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak As Single
        Dim U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent As Single
        Dim U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak As Single
        Dim U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent As Single
        Dim U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_vorh As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul As Single

        Dim U_Durchschnitt_Solltemp_2_Transparent_vorh As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul As Single

        Dim U_Durchschnitt_Solltemp_2_Lichtband_vorh As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul As Single

        ''' <summary>
        ''' Group 3 is the last group. There is no array or count that limits the groups to three,
        ''' so a fourth group would need a full new set of fields.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak As Single
        Dim U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent As Single
        Dim U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak As Single
        Dim U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent As Single
        Dim U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_vorh As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul As Single

        Dim U_Durchschnitt_Solltemp_3_Transparent_vorh As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul As Single

        Dim U_Durchschnitt_Solltemp_3_Lichtband_vorh As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul As Single

        ''' <summary>
        ''' These totals cover all groups together instead of one Solltemp group each. Like the
        ''' counts above, they are Single and start at zero.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_vorh As Single
        ''' <summary>
        ''' The erfuellt totals are Single, not Boolean, so they can hold more than two states. They
        ''' come in one set per category.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_Lichtband_erfuellt As Single

        ''' <summary>
        ''' Per-tier totals follow the same tier suffixes and category order as the per-group
        ''' limits: Opake, Transparent, Lichtband for each of BEG_100 to BEG_40.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt As Single

    End Structure

    ''' <summary>
    ''' Holds building-wide values such as areas, volumes and totals, together with many result
    ''' slots of type VarErgebnisse and a set of EE2024 values. As a Structure it is copied whole on
    ''' assignment, which includes every nested VarErgebnisse and the references to its
    ''' two-dimensional arrays.
    ''' </summary>
    Public Structure VarNichtwohnbau_und_Wohnbau

        ''' <summary>
        ''' The factor is stored next to a separate _Wert field. Nothing here keeps the two
        ''' consistent, so code must set each one itself.
        ''' </summary>
        Dim Waermebrueckenfaktor As Single
        Dim Waermebrueckenfaktor_Wert As Single

        ''' <summary>
        ''' Some selector-like fields are Integer and others are Single, such as
        ''' Anlass_der_Berechnung next to Anlass_der_Berechnung_Typ. Comparisons must match each
        ''' declared type.
        ''' </summary>
        Dim Gebaeudetyp As Integer
        Dim Anlass_der_Berechnung As Single
        Dim Anlass_der_Berechnung_Typ As Integer
        Dim U_Durchschnitt_Betrachtung As Single

        ''' <summary>
        ''' Foerderbedingungen is an Integer, and the six class flags below it are separate
        ''' Booleans. Several flags can be True at the same time, because nothing here makes them
        ''' exclusive.
        ''' </summary>
        Dim Foerderbedingungen As Integer
        Dim Foerderbedingungen_EE_Klasse As Boolean
        Dim Foerderbedingungen_NH_Klasse As Boolean
        Dim Foerderbedingungen_Plus_Klasse As Boolean
        Dim Foerderbedingungen_WPB_Klasse As Boolean
        Dim Foerderbedingungen_KFN_Klasse As Boolean
        Dim Foerderbedingungen_KNN_Klasse As Boolean

        Dim Randbedingung_Berechnungsart As Single

        Dim Anbau_P9_A4 As Boolean

        ''' <summary>
        ''' Areas and volumes are Single, which keeps about seven significant digits. For example,
        ''' 16777216 plus 1 stays 16777216, so very large running sums lose small additions.
        ''' </summary>
        Dim Gesamtbruttoflaeche As Single
        Dim Gesamtnettoflaeche As Single
        Dim Gesamtnutzflaeche As Single

        Dim Gesamtbruttovolumen As Single
        Dim Gesamtnettovolumen As Single

        ''' <summary>
        ''' The zone count is a Single and is not linked to any array length in this record.
        ''' </summary>
        Dim Anzahl_Zonen As Single

        Dim Umfassungsflaeche As Single
        Dim Fensterflaeche As Single
        ''' <summary>
        ''' Window area with and without doors is held as two fields. Nothing here computes one from
        ''' the other or from Tuerflaeche.
        ''' </summary>
        Dim Fensterflaeche_ohne_Tuer As Single
        Dim Tuerflaeche As Single
        Dim Aussenwandflaeche As Single

        ''' <summary>
        ''' The share is stored as its own value and is not derived in this record from
        ''' Fensterflaeche or Aussenwandflaeche. Callers must refresh it when those areas change.
        ''' </summary>
        Dim Fensterflaechenanteil As Single

        ''' <summary>
        ''' These are two paired values, HT_zul and HT_vorh. Which one is compared against the other
        ''' is decided by code that reads them, not here.
        ''' </summary>
        Dim HT_zul As Single
        Dim HT_vorh As Single

        'Wohnbau
        Dim Q_f_BW As VarErgebnisse
        ''' <summary>
        ''' The result slots come in groups by suffix: BW, HW, p, p_ohne_Abschlag, KfW. Each group
        ''' repeats the l, w, h, v, c letters in the same order.
        ''' </summary>
        Dim Q_f_HW As VarErgebnisse
        Dim Q_p As VarErgebnisse
        Dim Q_p_ohne_Abschlag As VarErgebnisse

        Dim Q_f_BW_Waerme As VarErgebnisse
        Dim Q_f_BW_Hilfe As VarErgebnisse
        Dim Q_f_HW_Waerme As VarErgebnisse
        Dim Q_f_HW_Hilfe As VarErgebnisse

        ''' <summary>
        ''' These emission and cost totals are plain Single values, unlike the VarErgebnisse result
        ''' slots around them.
        ''' </summary>
        Dim CO2 As Single
        Dim SO2 As Single
        Dim NO2 As Single
        Dim CO As Single
        Dim Energiekosten As Single
        Dim Investitionskosten As Single

        Dim Q_l_b As VarErgebnisse
        Dim Q_w_b As VarErgebnisse
        Dim Q_h_b As VarErgebnisse
        Dim Q_v_b As VarErgebnisse
        Dim Q_c_b As VarErgebnisse

        Dim Q_l_f_BW As VarErgebnisse
        Dim Q_w_f_BW As VarErgebnisse
        Dim Q_h_f_BW As VarErgebnisse
        Dim Q_v_f_BW As VarErgebnisse
        Dim Q_c_f_BW As VarErgebnisse

        Dim Q_l_f_HW As VarErgebnisse
        Dim Q_w_f_HW As VarErgebnisse
        Dim Q_h_f_HW As VarErgebnisse
        Dim Q_v_f_HW As VarErgebnisse
        Dim Q_c_f_HW As VarErgebnisse

        Dim Q_l_p As VarErgebnisse
        Dim Q_w_p As VarErgebnisse
        Dim Q_h_p As VarErgebnisse
        Dim Q_v_p As VarErgebnisse
        Dim Q_c_p As VarErgebnisse

        Dim Q_l_p_ohne_Abschlag As VarErgebnisse
        Dim Q_w_p_ohne_Abschlag As VarErgebnisse
        Dim Q_h_p_ohne_Abschlag As VarErgebnisse
        Dim Q_v_p_ohne_Abschlag As VarErgebnisse
        Dim Q_c_p_ohne_Abschlag As VarErgebnisse

        Dim Q_w_outg As VarErgebnisse
        Dim Q_w_Solar As VarErgebnisse

        Dim Q_h_outg As VarErgebnisse
        Dim Q_h_Solar As VarErgebnisse

        ''' <summary>
        ''' The KfW-suffixed results form a separate set, with their own l, w, h, v and c parts.
        ''' </summary>
        Dim Q_p_KfW As VarErgebnisse

        Dim Q_l_p_KfW As VarErgebnisse
        Dim Q_w_p_KfW As VarErgebnisse
        Dim Q_h_p_KfW As VarErgebnisse
        Dim Q_v_p_KfW As VarErgebnisse
        Dim Q_c_p_KfW As VarErgebnisse

        ''' <summary>
        ''' Each EE_Klasse source has a total field followed by w, h and c parts. This pattern
        ''' repeats for every source through Strom_fuer_PV.
        ''' </summary>
        Dim EE_Klasse_Q_outg As VarErgebnisse
        Dim EE_Klasse_Q_w_outg As VarErgebnisse
        Dim EE_Klasse_Q_h_outg As VarErgebnisse
        Dim EE_Klasse_Q_c_outg As VarErgebnisse

        Dim EE_Klasse_Q_Solarthermie As VarErgebnisse
        Dim EE_Klasse_Q_w_Solarthermie As VarErgebnisse
        Dim EE_Klasse_Q_h_Solarthermie As VarErgebnisse
        Dim EE_Klasse_Q_c_Solarthermie As VarErgebnisse

        Dim EE_Klasse_Q_Geothermie As VarErgebnisse
        Dim EE_Klasse_Q_w_Geothermie As VarErgebnisse
        Dim EE_Klasse_Q_h_Geothermie As VarErgebnisse
        Dim EE_Klasse_Q_c_Geothermie As VarErgebnisse

        Dim EE_Klasse_Q_Umweltwaerme As VarErgebnisse
        Dim EE_Klasse_Q_w_Umweltwaerme As VarErgebnisse
        Dim EE_Klasse_Q_h_Umweltwaerme As VarErgebnisse
        Dim EE_Klasse_Q_c_Umweltwaerme As VarErgebnisse

        Dim EE_Klasse_Q_Abwaermeabwasser As VarErgebnisse
        Dim EE_Klasse_Q_w_Abwaermeabwasser As VarErgebnisse
        Dim EE_Klasse_Q_h_Abwaermeabwasser As VarErgebnisse
        Dim EE_Klasse_Q_c_Abwaermeabwasser As VarErgebnisse

        Dim EE_Klasse_Q_FesteBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_w_FesteBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_h_FesteBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_c_FesteBiomasse As VarErgebnisse

        Dim EE_Klasse_Q_GasfoermigeBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_w_GasfoermigeBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_h_GasfoermigeBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_c_GasfoermigeBiomasse As VarErgebnisse

        Dim EE_Klasse_Q_Fernwaerme As VarErgebnisse
        Dim EE_Klasse_Q_w_Fernwaerme As VarErgebnisse
        Dim EE_Klasse_Q_h_Fernwaerme As VarErgebnisse
        Dim EE_Klasse_Q_c_Fernwaerme As VarErgebnisse

        ''' <summary>
        ''' The Strom_fuer_PV set uses the p form in its names (Q_w_p and so on), unlike the source
        ''' sets above it.
        ''' </summary>
        Dim EE_Klasse_Q_p_Strom_fuer_PV As VarErgebnisse
        Dim EE_Klasse_Q_w_p_Strom_fuer_PV As VarErgebnisse
        Dim EE_Klasse_Q_h_p_Strom_fuer_PV As VarErgebnisse
        Dim EE_Klasse_Q_c_p_Strom_fuer_PV As VarErgebnisse

        'Effizienzhaus
        Dim EE2024_Q_outg As Single
        ''' <summary>
        ''' The EE2024 values are plain Single, not VarErgebnisse, so each field holds one number.
        ''' </summary>
        Dim EE2024_Q_w_outg As Single
        Dim EE2024_Q_h_outg As Single
        Dim EE2024_Q_c_outg As Single

        ''' <summary>
        ''' Every outg breakdown lists the same nine suffixes in the same order: Sol, Kessel, WP_el,
        ''' Biomasse, Waermenetz, Strom, Abwaerme, WP_Gas, WP_RLT. It repeats for the total and for
        ''' w, h and c.
        ''' </summary>
        Dim EE2024_Q_outg_Sol As Single
        Dim EE2024_Q_outg_Kessel As Single
        Dim EE2024_Q_outg_WP_el As Single
        Dim EE2024_Q_outg_Biomasse As Single
        Dim EE2024_Q_outg_Waermenetz As Single
        Dim EE2024_Q_outg_Strom As Single
        Dim EE2024_Q_outg_Abwaerme As Single
        Dim EE2024_Q_outg_WP_Gas As Single
        Dim EE2024_Q_outg_WP_RLT As Single

        Dim EE2024_Q_w_outg_Sol As Single
        Dim EE2024_Q_w_outg_Kessel As Single
        Dim EE2024_Q_w_outg_WP_el As Single
        Dim EE2024_Q_w_outg_Biomasse As Single
        Dim EE2024_Q_w_outg_Waermenetz As Single
        Dim EE2024_Q_w_outg_Strom As Single
        Dim EE2024_Q_w_outg_Abwaerme As Single
        Dim EE2024_Q_w_outg_WP_Gas As Single
        Dim EE2024_Q_w_outg_WP_RLT As Single

        Dim EE2024_Q_h_outg_Sol As Single
        Dim EE2024_Q_h_outg_Kessel As Single
        Dim EE2024_Q_h_outg_WP_el As Single
        Dim EE2024_Q_h_outg_Biomasse As Single
        Dim EE2024_Q_h_outg_Waermenetz As Single
        Dim EE2024_Q_h_outg_Strom As Single
        Dim EE2024_Q_h_outg_Abwaerme As Single
        Dim EE2024_Q_h_outg_WP_Gas As Single
        Dim EE2024_Q_h_outg_WP_RLT As Single

        Dim EE2024_Q_c_outg_Sol As Single
        Dim EE2024_Q_c_outg_Kessel As Single
        Dim EE2024_Q_c_outg_WP_el As Single
        Dim EE2024_Q_c_outg_Biomasse As Single
        Dim EE2024_Q_c_outg_Waermenetz As Single
        Dim EE2024_Q_c_outg_Strom As Single
        Dim EE2024_Q_c_outg_Abwaerme As Single
        Dim EE2024_Q_c_outg_WP_Gas As Single
        Dim EE2024_Q_c_outg_WP_RLT As Single

        Dim EE2024_Q_p_Strom_fuer_PV As Single
        Dim EE2024_Q_w_p_Strom_fuer_PV As Single
        Dim EE2024_Q_h_p_Strom_fuer_PV As Single
        Dim EE2024_Q_c_p_Strom_fuer_PV As Single

        ''' <summary>
        ''' These arrays are declared with rank two but no bounds, so they stay Nothing until ReDim
        ''' allocates them. ReDim can change their size but not their rank. A copy of the structure
        ''' shares the same array object.
        ''' </summary>
        Dim EE2024_Q_Solarthermie(,) As Single
        Dim EE2024_Q_w_Solarthermie(,) As Single
        Dim EE2024_Q_h_Solarthermie(,) As Single
        Dim EE2024_Q_c_Solarthermie(,) As Single

        Dim EE2024_Q_Waermeerzeuger(,) As Single
        Dim EE2024_Q_w_Waermeerzeuger(,) As Single
        Dim EE2024_Q_h_Waermeerzeuger(,) As Single
        Dim EE2024_Q_c_Waermeerzeuger(,) As Single

        ''' <summary>
        ''' The Anteil arrays exist only for the total, w and h variants. There is no c variant,
        ''' unlike the Q arrays above.
        ''' </summary>
        Dim EE2024_Anteil_Solarthermie(,) As Single
        Dim EE2024_Anteil_Waermeerzeuger(,) As Single
        Dim EE2024_Anteil_w_Solarthermie(,) As Single
        Dim EE2024_Anteil_w_Waermeerzeuger(,) As Single
        Dim EE2024_Anteil_h_Solarthermie(,) As Single
        Dim EE2024_Anteil_h_Waermeerzeuger(,) As Single


    End Structure

    ''' <summary>
    ''' Describes one photovoltaic system with up to three module fields (numbered _1 to _3),
    ''' optional storage, and result values per field and in total.
    ''' </summary>
    Public Structure VarPhotovoltaikanlage

        Dim Aktiv As Boolean
        Dim Bezeichnung As String

        ''' <summary>
        ''' Several choices are stored twice: once as an Integer code and once as a _Lang String,
        ''' such as Art_Verrechnung and Art_Verrechnung_Lang. Nothing here keeps the code and the
        ''' text in step.
        ''' </summary>
        Dim Art_Verrechnung As Integer

        Dim Manuell_EE_PE As Integer
        Dim Anzahl_Geschosse As Integer

        ''' <summary>
        ''' This is an Integer selector. It sits next to the module area and peak-output fields, but
        ''' the record does not show how it picks between them.
        ''' </summary>
        Dim Berechnung_Peakleistung As Integer

        Dim Flaeche_Modul As Single
        Dim Peakleistung_Modul As Single

        Dim Technologie As Integer
        Dim Zelltyp As Integer

        ''' <summary>
        ''' Each of the three module fields has its own count, orientation, tilt and integration
        ''' code. A field with Anzahl_Module 0 is still present in the record.
        ''' </summary>
        Dim Anzahl_Module_1 As Integer
        Dim Himmelsrichtung_1 As Integer
        Dim Neigung_1 As Integer
        Dim Gebaeudeintegration_1 As Integer

        Dim Anzahl_Module_2 As Integer
        Dim Himmelsrichtung_2 As Integer
        Dim Neigung_2 As Integer
        Dim Gebaeudeintegration_2 As Integer

        Dim Anzahl_Module_3 As Integer
        Dim Himmelsrichtung_3 As Integer
        Dim Neigung_3 As Integer
        Dim Gebaeudeintegration_3 As Integer

        ''' <summary>
        ''' The storage flag and Speicherleistung are independent fields, so a capacity can remain
        ''' set while the flag is False.
        ''' </summary>
        Dim Speicher_vorhanden As Boolean
        Dim Speicherleistung As Single
        Dim Technologie_Lang As String
        Dim Zelltyp_Lang As String
        Dim Art_Verrechnung_Lang As String

        ''' <summary>
        ''' These values, and Speichernutzung_Lang, are filled by code elsewhere and start at zero
        ''' or Nothing.
        ''' </summary>
        Dim Q_e_AT As Single
        Dim Q_p_ref As Single
        Dim delta_Q_P As Single
        Dim C_nenn As Single
        Dim Speichernutzung_Lang As String

        Dim Strom_PV As VarErgebnisse

        ''' <summary>
        ''' The plain P_peak, P_peak_m and A_PV sit beside the numbered _1 to _3 variants below. The
        ''' record does not require the plain ones to equal the sum of the numbered ones.
        ''' </summary>
        Dim P_peak As Single
        Dim P_peak_m As Single
        Dim A_PV As Single

        ''' <summary>
        ''' The field name is spelled Himmelrichtung here, without the s found in Himmelsrichtung
        ''' above. Code must use this spelling exactly.
        ''' </summary>
        Dim Himmelrichtung_Lang_1 As String
        Dim Gebaeudeintegration_Lang_1 As String
        Dim P_peak_1 As Single
        Dim P_peak_m_1 As Single
        Dim A_PV_1 As Single
        Dim Himmelrichtung_Lang_2 As String
        Dim Gebaeudeintegration_Lang_2 As String
        Dim P_peak_2 As Single
        Dim P_peak_m_2 As Single
        Dim A_PV_2 As Single
        Dim Himmelrichtung_Lang_3 As String
        Dim Gebaeudeintegration_Lang_3 As String
        Dim P_peak_3 As Single
        Dim P_peak_m_3 As Single
        Dim A_PV_3 As Single

    End Structure

    ''' <summary>
    ''' Holds one energy carrier's names, factors, prices, display flags and the results calculated
    ''' with it. Results are kept for both the building and the Referenzgebaeude.
    ''' </summary>
    Public Structure VarPrimaerenergiefaktor

        Dim Name As String
        Dim Name_Kurz As String
        ''' <summary>
        ''' There are two XML name fields, one per suffix, so a carrier can be matched under either
        ''' naming.
        ''' </summary>
        Dim Name_XML_2020 As String
        Dim Name_XML_2016 As String

        ''' <summary>
        ''' All factors are Single and start at zero. A carrier whose factors were never set
        ''' therefore adds nothing to products calculated from them.
        ''' </summary>
        Dim PE_Faktor_Insgesamt As Single
        Dim PE_Faktor_Erneuerbarer_Anteil As Single
        Dim Faktor_fHS_HI As Single
        Dim Faktor_CO2 As Single
        Dim Faktor_SO2 As Single
        Dim Faktor_NO2 As Single
        Dim Faktor_CO As Single

        Dim Grundpreis As Single
        Dim Verbrauchskosten As Single

        Dim Heizwert As Single

        Dim Einheit As String

        ''' <summary>
        ''' The three flags are independent Booleans. PE_Faktor_eigener_Wert can be True even when
        ''' Veraenderbar is False, because nothing here prevents it.
        ''' </summary>
        Dim Anzeigen As Boolean
        Dim Veraenderbar As Boolean
        Dim PE_Faktor_eigener_Wert As Boolean

        'Ergebnisse PE-Faktor
        Dim EE_BW_Ergebnis As VarErgebnisse             'Endenergie Brennwertprodukt
        Dim EE_HW_Ergebnis As VarErgebnisse             'Endenergie Heizwertprodukt
        Dim PE_Ergebnis As VarErgebnisse                'Primärenergie

        ''' <summary>
        ''' The Referenzgebaeude results mirror the three totals above but have no l, h, w, v, c
        ''' breakdown.
        ''' </summary>
        Dim EE_BW_Ergebnis_Referenzgebaeude As VarErgebnisse
        Dim EE_HW_Ergebnis_Referenzgebaeude As VarErgebnisse
        Dim PE_Ergebnis_Referenzgebaeude As VarErgebnisse

        Dim EE_BW_l_Ergebnis As Single                  'Endenergie Brennwertprodukt, Lichtenergie
        Dim EE_BW_h_Ergebnis As Single                  'Endenergie Brennwertprodukt, Heizung
        Dim EE_BW_w_Ergebnis As Single                  'Endenergie Brennwertprodukt, Warmwasser
        Dim EE_BW_v_Ergebnis As Single                  'Endenergie Brennwertprodukt, Hilfsenergie
        Dim EE_BW_c_Ergebnis As Single                  'Endenergie Brennwertprodukt, Kühlung

        Dim EE_HW_l_Ergebnis As Single                  'Endenergie Heizwertprodukt, Lichtenergie
        Dim EE_HW_h_Ergebnis As Single                  'Endenergie Heizwertprodukt, Heizung
        Dim EE_HW_w_Ergebnis As Single                  'Endenergie Heizwertprodukt, Warmwasser
        Dim EE_HW_v_Ergebnis As Single                  'Endenergie Heizwertprodukt, Hilfsenergie
        Dim EE_HW_c_Ergebnis As Single                  'Endenergie Heizwertprodukt, Kühlung

        Dim PE_l_Ergebnis As Single                     'Primärenergie gesamt, Lichtenergie
        Dim PE_h_Ergebnis As Single                     'Primärenergie gesamt, Heizung
        Dim PE_w_Ergebnis As Single                     'Primärenergie gesamt, Warmwasser
        Dim PE_v_Ergebnis As Single                     'Primärenergie gesamt, Hilfsenergie
        Dim PE_c_Ergebnis As Single                     'Primärenergie gesamt, Kühlung

        ''' <summary>
        ''' This is a single cost total, held apart from the Grundpreis and Verbrauchskosten inputs.
        ''' </summary>
        Dim Energiekosten As Single

    End Structure

    ''' <summary>
    ''' Holds project, object and contact text fields. Most are Strings that are Nothing until
    ''' assigned.
    ''' </summary>
    Public Structure VarProjektadressen

        Dim Bezeichnung As String
        Dim Bauvorhaben As String
        Dim Kurzbezeichnung As String
        Dim Bearbeiter As String

        Dim ProjektNr As String
        ''' <summary>
        ''' Dates are kept as Strings, so they are not checked or parsed here.
        ''' </summary>
        Dim Datum_Erstellt As String
        Dim Datum_Bearbeitet As String

        Dim Objekt_Strasse As String
        Dim Objekt_Hausnummer As String
        Dim Objekt_PLZ As String
        Dim Objekt_Ort As String
        ''' <summary>
        ''' The federal-state field is stored as an Integer code and also as Objekt_Bundesland_Text.
        ''' Both have to be set together.
        ''' </summary>
        Dim Objekt_Bundesland As Integer
        Dim Objekt_Bundesland_Text As String
        Dim Objekt_Gemarkung As String
        Dim Objekt_Flurstueck As String
        Dim Objekt_Gebaeudeteil As String
        Dim Objekt_Bemerkung As String
        ''' <summary>
        ''' This Boolean sits next to the remark text, and nothing in the record links the two.
        ''' </summary>
        Dim Objekt_Bemerkung_Start As Boolean

        ''' <summary>
        ''' Objekt_Foto is a String and holds no image data.
        ''' </summary>
        Dim Objekt_Foto As String
        Dim Bild_Unterschrift As String

        ''' <summary>
        ''' The owner and architect blocks share the same nine-field layout, from Name_1 through
        ''' Email.
        ''' </summary>
        Dim Eigentuemer_Name_1 As String
        Dim Eigentuemer_Name_2 As String
        Dim Eigentuemer_Strasse As String
        Dim Eigentuemer_PLZ As String
        Dim Eigentuemer_Ort As String
        Dim Eigentuemer_Telefon As String
        Dim Eigentuemer_Fax As String
        Dim Eigentuemer_Handy As String
        Dim Eigentuemer_Email As String

        Dim Architekt_Name_1 As String
        Dim Architekt_Name_2 As String
        Dim Architekt_Strasse As String
        Dim Architekt_PLZ As String
        Dim Architekt_Ort As String
        Dim Architekt_Telefon As String
        Dim Architekt_Fax As String
        Dim Architekt_Handy As String
        Dim Architekt_Email As String

        ''' <summary>
        ''' The two planner blocks add a Bezeichnung field in front of the same layout. There are
        ''' exactly two planner slots, held as separate fields rather than an array.
        ''' </summary>
        Dim Fachplaner_1_Bezeichnung As String
        Dim Fachplaner_1_Name_1 As String
        Dim Fachplaner_1_Name_2 As String
        Dim Fachplaner_1_Strasse As String
        Dim Fachplaner_1_PLZ As String
        Dim Fachplaner_1_Ort As String
        Dim Fachplaner_1_Telefon As String
        Dim Fachplaner_1_Fax As String
        Dim Fachplaner_1_Handy As String
        Dim Fachplaner_1_Email As String

        Dim Fachplaner_2_Bezeichnung As String
        Dim Fachplaner_2_Name_1 As String
        Dim Fachplaner_2_Name_2 As String
        Dim Fachplaner_2_Strasse As String
        Dim Fachplaner_2_PLZ As String
        Dim Fachplaner_2_Ort As String
        Dim Fachplaner_2_Telefon As String
        Dim Fachplaner_2_Fax As String
        Dim Fachplaner_2_Handy As String
        Dim Fachplaner_2_Email As String

    End Structure

    ''' <summary>
    ''' Each sink and source record keeps a Value field next to its parts. Nothing here makes Value
    ''' equal the sum of the parts, so code must fill it as it needs.
    ''' </summary>
    Public Structure VarQ_C_sink

        Dim Value As VarErgebnisse

        Dim Q_C As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Three parts sit beside Value: Q_L_c, Q_L_fac and Q_L_goods.
    ''' </summary>
    Public Structure VarQ_L_sink

        Dim Value As VarErgebnisse

        Dim Q_L_c As VarErgebnisse
        Dim Q_L_fac As VarErgebnisse
        Dim Q_L_goods As VarErgebnisse

    End Structure

    ''' <summary>
    ''' The source side has six parts, compared with three on the sink side. Q_L_fac and Q_L_goods
    ''' appear on both sides as separate fields.
    ''' </summary>
    Public Structure VarQ_L_source

        Dim Value As VarErgebnisse

        Dim Q_L_p As VarErgebnisse
        Dim Q_L_L As VarErgebnisse
        Dim Q_L_fac As VarErgebnisse
        Dim Q_L_goods As VarErgebnisse
        Dim Q_L_h As VarErgebnisse
        Dim Q_L_WB As VarErgebnisse

    End Structure

    ''' <summary>
    ''' The sink record has only Q_S_op. The source record below adds Q_S_tr and Q_S_ti.
    ''' </summary>
    Public Structure VarQ_S_sink

        Dim Value As VarErgebnisse
        Dim Q_S_op As VarErgebnisse

    End Structure

    Public Structure VarQ_S_source

        Dim Value As VarErgebnisse
        Dim Q_S_tr As VarErgebnisse
        Dim Q_S_op As VarErgebnisse
        Dim Q_S_ti As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Nests VarQ_T, VarQ_V and the sink sub-records by value. Its Q_T and Q_V are separate copies
    ''' from those in VarQ_Source, so filling one leaves the other unchanged.
    ''' </summary>
    Public Structure VarQ_Sink

        Dim Value As VarErgebnisse
        Dim Q_T As VarQ_T
        Dim Q_V As VarQ_V
        Dim Q_L_sink As VarQ_L_sink
        Dim Q_S As VarQ_S_sink
        Dim Q_C_sink As VarQ_C_sink

    End Structure

    ''' <summary>
    ''' Mirrors VarQ_Sink on the source side. It has no counterpart to Q_C_sink.
    ''' </summary>
    Public Structure VarQ_Source

        Dim Value As VarErgebnisse
        Dim Q_S As VarQ_S_source
        Dim Q_T As VarQ_T
        Dim Q_V As VarQ_V
        Dim Q_L_source As VarQ_L_source

    End Structure

    ''' <summary>
    ''' Four transmission parts sit beside Value: e, u, z and s.
    ''' </summary>
    Public Structure VarQ_T

        Dim Value As VarErgebnisse
        Dim Q_T_e As VarErgebnisse
        Dim Q_T_u As VarErgebnisse
        Dim Q_T_z As VarErgebnisse
        Dim Q_T_s As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Four ventilation parts sit beside Value: inf, win, mech and z.
    ''' </summary>
    Public Structure VarQ_V

        Dim Value As VarErgebnisse

        Dim Q_V_inf As VarErgebnisse
        Dim Q_V_win As VarErgebnisse
        Dim Q_V_mech As VarErgebnisse
        Dim Q_V_z As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Pairs a frame name with one U-value.
    ''' </summary>
    Public Structure VarRahmen
        Dim Name As String
        Dim UWert As Single
    End Structure

    ''' <summary>
    ''' Holds one reference window's values, its active flag and two identifiers of different types.
    ''' </summary>
    Public Structure VarReferenzfenster
        Dim Bezeichnung As String
        Dim Aktiv As Boolean
        Dim UWert As Single
        Dim GWert As Single
        Dim TD65 As Single
        Dim Bemerkung As String
        ''' <summary>
        ''' Bauteil_ID is a Single, so it holds whole numbers exactly only up to 16777216. Above
        ''' that, neighbouring IDs round to the same value.
        ''' </summary>
        Dim Bauteil_ID As Single
        Dim CAD_ID As String
    End Structure

    ''' <summary>
    ''' Describes one material layer by its density, conductivity, heat capacity, thickness and the
    ''' MueMin and MueMax pair. All numbers are Single.
    ''' </summary>
    Public Structure VarSchichtaufbau
        Dim Material As String
        Dim Dichte As Single
        Dim Lambda As Single
        Dim CWirk As Single
        Dim Dicke As Single
        Dim Muster As Single
        Dim MueMin As Single
        Dim MueMax As Single
    End Structure

    ''' <summary>
    ''' Holds one result slot for each of five named angles: 0, 30, 45, 60 and 90. Code that needs
    ''' another angle has no slot for it here.
    ''' </summary>
    Public Structure VarSolar

        Dim Solar_0 As VarErgebnisse
        Dim Solar_30 As VarErgebnisse
        Dim Solar_45 As VarErgebnisse
        Dim Solar_60 As VarErgebnisse
        Dim Solar_90 As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Describes one component in the summer heat-protection check, with its area and Cwirk value.
    ''' </summary>
    Public Structure VarSommerlicherBauteil

        Dim Aktiv As Boolean
        Dim Bezeichnung As String
        Dim Flaeche As Single
        Dim Cwirk As Single

    End Structure

    ''' <summary>
    ''' Describes one window in the summer heat-protection check. It holds both input fields and the
    ''' derived Fenster_g_total, Fenster_Fc and Fenster_S values.
    ''' </summary>
    Public Structure VarSommerlicherFenster

        Dim Aktiv As Boolean
        Dim Bezeichnung As String
        Dim Flaeche As Single
        ''' <summary>
        ''' Formel_Flaeche is text stored next to the numeric Flaeche. Nothing here evaluates it or
        ''' keeps it in step with Flaeche.
        ''' </summary>
        Dim Formel_Flaeche As String
        Dim g_Wert As Single
        ''' <summary>
        ''' Orientation and tilt are Single here, but Integer in the photovoltaic record, so values
        ''' shared between the two are converted.
        ''' </summary>
        Dim Himmelsrichtung As Single
        Dim Neigung As Single
        Dim Sonnenschutz As Single
        Dim Verglasung As Integer
        Dim Nutzerunabhaengig As Boolean
        Dim Fenster_g_total As Single
        ''' <summary>
        ''' The three Fenster_ values start at zero until calculation code sets them.
        ''' </summary>
        Dim Fenster_Fc As Single
        Dim Fenster_S As Single

    End Structure

    ''' <summary>
    ''' This is the top-level record for the summer heat-protection check. It holds the climate
    ''' region data and an array of rooms.
    ''' </summary>
    Public Structure VarSommerlicherWaermeschutz

        Dim Aktiv As Boolean
        Dim Klimaregion As Single
        ''' <summary>
        ''' Raum is Nothing until it is allocated. Anzahl_Raeume is kept separately, and nothing
        ''' here keeps it equal to the array length.
        ''' </summary>
        Dim Raum() As VarSommerlicherWaermeschutzRaum

        Dim Kennwert_Klimaregion_Wert As Single
        Dim Kennwert_Klimaregion_Text As String

        Dim Anzahl_Raeume As Single

        ''' <summary>
        ''' EnEV is an Integer selector. This record does not show which values it accepts.
        ''' </summary>
        Dim EnEV As Integer

    End Structure

    ''' <summary>
    ''' Describes one room. It holds geometry, settings, the Fenster and Bauteil arrays, the
    ''' characteristic values and the final S result.
    ''' </summary>
    Public Structure VarSommerlicherWaermeschutzRaum

        Dim Aktiv As Boolean
        Dim Bezeichnung As String
        Dim Bemerkung As String
        Dim Nachtlueftung As Boolean

        Dim Grundflaeche As Single
        ''' <summary>
        ''' Each geometric value has a matching Formel_ String, and none of these formulas is
        ''' evaluated in this record.
        ''' </summary>
        Dim Formel_Grundflaeche As String
        Dim Aussenwandflaeche As Single
        Dim Formel_Aussenwandflaeche As String
        Dim Boden_Deckenflaeche As Single
        Dim Formel_Boden_Deckenflaeche As String

        Dim Sonnenschutzverglasung As Boolean
        ''' <summary>
        ''' The night-ventilation choice is an Integer, held next to the Nachtlueftung Boolean, and
        ''' the two are set separately.
        ''' </summary>
        Dim Nachtlueftung_Typ_Auswahl As Integer
        Dim Passive_Kuehlung_Aktiv As Boolean

        ''' <summary>
        ''' Fenster and Bauteil are Nothing until allocated. Copying a room record shares these
        ''' arrays with the copy.
        ''' </summary>
        Dim Fenster() As VarSommerlicherFenster
        Dim Bauart_Typ As Single
        Dim Bauart_Typ_Auswahl As Single
        Dim Bauteil() As VarSommerlicherBauteil

        ''' <summary>
        ''' The total Cwirk is stored rather than added up here from Bauteil, so it must be
        ''' refreshed when the components change.
        ''' </summary>
        Dim Gesamtspeicherfaehigkeit_Cwirk As Single

        Dim Auswertung_Bauart As String

        Dim Kennwert_Bauart_Wert As Single
        Dim Kennwert_Bauart_Text As String
        Dim Kennwert_Nachtlueftung_Wert As Single
        Dim Kennwert_Nachtlueftung_Text As String
        Dim Kennwert_Sonnenschutzverglasung_Wert As Single
        Dim Kennwert_Sonnenschutzverglasung_Text As String
        Dim Kennwert_Neigung_Wert As Single
        Dim Kennwert_Orientierung_Wert As Single
        Dim Kennwert_Fensterflaechenanteil_Wert As Single
        Dim Kennwert_passive_Kuehlung_Wert As Single

        Dim Fensterflaeche_Gesamt As Single
        Dim Fensterflaeche_Nord_Gesamt As Single
        Dim Fensterflaeche_Geneigt_Gesamt As Single

        ''' <summary>
        ''' S_vorh and S_zul are paired Single values, while the result S_Erfuellt is a String and
        ''' not a Boolean. Code that checks it must compare text.
        ''' </summary>
        Dim S_vorh As Single
        Dim S_zul As Single
        Dim S_Erfuellt As String
        Dim S_Erfuellt_Lang As String

    End Structure

End Class
