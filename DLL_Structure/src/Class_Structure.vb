' Declares serializable value-type records with public fields and no methods. There are four
' Var4701 structures for Heizung, Klima, Lueftung and Warmwasser, a VarAbstandshalter record, the
' project-wide VarAllgemein container, and the VarBT, VarBTFenster and VarBTRaum component
' records. Any calculation, validation or syncing of related fields happens in the code that fills
' and reads them. VarBTFenster embeds VarAbstandshalter by value, and VarAllgemein gathers the
' per-building records. Because these are structures, an assignment copies them. The Serializable
' attribute lets runtime serialization persist their fields by name.
Imports System.Xml.Serialization

Partial Public Class Class_Structure

#Region "Variable Direkt"

#Region "Heizung"

    ''' <summary>
    ''' Groups the Heizung inputs into four prefixed families that follow the regions: q_h_ce_,
    ''' q_h_d_, q_h_s_ and q_h_g_, after two shared fields. Within a family, plain settings come
    ''' first, then Detailwert values, their Check flags and Hersteller values. Runtime
    ''' serialization stores fields by name, so renaming, removing or retyping a field changes how
    ''' data stored with the earlier layout reads back.
    ''' </summary>
    <Serializable()>
    Public Structure Var4701Heizung

#Region "Allgemein"
        ''' <summary>
        ''' A new instance holds Nothing here, not a string, until something assigns it, so readers
        ''' calling string members need a Nothing check.
        ''' </summary>
        Public Bezeichnung As String
        Public q_h_Anteil As Single
#End Region

#Region "CE"
        ''' <summary>
        ''' All CE fields are Single except q_h_ce_Ventilator. The closing Verlust/Hilfsenergie
        ''' Hersteller pair is named the same way in the D and S families, which keeps the three
        ''' families parallel by suffix.
        ''' </summary>
        Public q_h_ce_verfahren As Single
        Public q_h_ce_Uebergabesystem As Single
        Public q_h_ce_Regelung As Single
        Public q_h_ce_Anordnung As Single
        Public q_h_ce_Ventilator As Boolean
        Public q_h_ce_Hersteller_Verlust As Single
        Public q_h_ce_Hersteller_Hilfsenergie As Single
#End Region

#Region "D"
        Public q_h_d_verfahren As Single
        Public q_h_d_Versorgung As Single
        Public q_h_d_Verteilung As Single
        Public q_h_d_Verteilungsstraenge As Single
        Public q_h_d_Systemtemperatur As Single
        Public q_h_d_Pumpenregelung_Art As Single
        Public q_h_d_Bestand_Baujahr_Umwaelzpumpe As Single
        Public q_h_d_Bestand_Zustand_Verteilung As Single
        ''' <summary>
        ''' These come as a V, S, SL triple, and Var4701Warmwasser uses the same suffixes under
        ''' q_tw_d_Bestand_Verteilsysteme_.
        ''' </summary>
        Public q_h_d_Bestand_Verteilsysteme_V As Single
        Public q_h_d_Bestand_Verteilsysteme_S As Single
        Public q_h_d_Bestand_Verteilsysteme_SL As Single
        Public q_h_d_Hersteller_Verlust As Single
        Public q_h_d_Hersteller_Hilfsenergie As Single

        ''' <summary>
        ''' There are fourteen Detailwert values: Leistungsaufnahme and Laufzeit, then Laenge,
        ''' Waermedurchgangskoeffizient, Umgebungstemperatur and Waermeverlustfaktor for each of
        ''' Horizontal, Strangleitung and Stichleitung (2 + 3 × 4 = 14).
        ''' </summary>
        Public q_h_d_Detailwert_Leistungsaufnahme As Single
        Public q_h_d_Detailwert_Laufzeit As Single
        Public q_h_d_Detailwert_Horizontal_Laenge As Single
        Public q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient As Single
        Public q_h_d_Detailwert_Horizontal_Umgebungstemperatur As Single
        Public q_h_d_Detailwert_Horizontal_Waermeverlustfaktor As Single
        Public q_h_d_Detailwert_Strangleitung_Laenge As Single
        Public q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient As Single
        Public q_h_d_Detailwert_Strangleitung_Umgebungstemperatur As Single
        Public q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor As Single
        Public q_h_d_Detailwert_Stichleitung_Laenge As Single
        Public q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient As Single
        Public q_h_d_Detailwert_Stichleitung_Umgebungstemperatur As Single
        Public q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor As Single

        ''' <summary>
        ''' There is one Boolean per Detailwert value above, in the same order, with Check inserted
        ''' after Detailwert; for example, q_h_d_Detailwert_Laufzeit pairs with
        ''' q_h_d_Detailwert_Check_Laufzeit. Flags start False, and the structure does not tie a
        ''' flag to its value, so code that sets one must keep the other in step.
        ''' </summary>
        Public q_h_d_Detailwert_Check_Leistungsaufnahme As Boolean
        Public q_h_d_Detailwert_Check_Laufzeit As Boolean
        Public q_h_d_Detailwert_Check_Horizontal_Laenge As Boolean
        Public q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient As Boolean
        Public q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur As Boolean
        Public q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor As Boolean
        Public q_h_d_Detailwert_Check_Strangleitung_Laenge As Boolean
        Public q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient As Boolean
        Public q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur As Boolean
        Public q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor As Boolean
        Public q_h_d_Detailwert_Check_Stichleitung_Laenge As Boolean
        Public q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient As Boolean
        Public q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur As Boolean
        Public q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor As Boolean
#End Region

#Region "S"
        ''' <summary>
        ''' q_h_s_kein_Speicher is an independent Boolean. Setting it True leaves the other q_h_s_
        ''' fields with whatever they held, so readers decide whether those values still apply.
        ''' </summary>
        Public q_h_s_kein_Speicher As Boolean
        Public q_h_s_verfahren As Single
        Public q_h_s_Aufstellung As Single
        Public q_h_s_Systemtemperatur As Single
        Public q_h_s_Pufferspeicher As Boolean
        Public q_h_s_Detailwert_Bezeichnung As String
        Public q_h_s_Detailwert_Bereitschaftswaermeverlust As Single
        Public q_h_s_Detailwert_Speicherinhalt_Hauptteil As Single
        Public q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe As Single
        ''' <summary>
        ''' The three Check flags cover the three numeric Detailwert fields.
        ''' q_h_s_Detailwert_Bezeichnung, a String, has no flag.
        ''' </summary>
        Public q_h_s_Detailwert_Check_Bereitschaftswaermeverlust As Boolean
        Public q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil As Boolean
        Public q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe As Boolean
        Public q_h_s_Hersteller_Verlust As Single
        Public q_h_s_Hersteller_Hilfsenergie As Single
#End Region

#Region "G"
        ''' <summary>
        ''' Generators and energy carriers occupy numbered slots _1 to _3 as separate fields rather
        ''' than an array. Code that loops over slots must map each index to its field by name.
        ''' </summary>
        Public q_h_g_verfahren As Single
        Public q_h_g_Raumluftunabhaengige_Betriebsweise As Boolean
        Public q_h_g_Erzeuger_1 As Single
        Public q_h_g_Erzeuger_2 As Single
        Public q_h_g_Erzeuger_3 As Single
        Public q_h_g_Energietraeger_1 As Single
        Public q_h_g_Energietraeger_2 As Single
        ''' <summary>
        ''' Only slot 2 has Berechnung_Deckungsanteil and Bivalenztemperatur fields. Deckungsanteil
        ''' exists for slots 2 and 3 but not for slot 1.
        ''' </summary>
        Public q_h_g_Berechnung_Deckungsanteil_2 As Single
        Public q_h_g_Bivalenztemperatur_2 As Single
        Public q_h_g_Deckungsanteil_2 As Single
        Public q_h_g_Energietraeger_3 As Single
        Public q_h_g_Deckungsanteil_3 As Single

        ''' <summary>
        ''' Detailwert data exists for slots 1 and 2 only, with Vorlauf and Ruecklauf for slot 1
        ''' alone, so slot 3 has none. The twelve numeric values here match the twelve Check flags
        ''' that follow, one to one.
        ''' </summary>
        Public q_h_g_Detailwert_Bezeichnung_1 As String
        Public q_h_g_Detailwert_Bezeichnung_2 As String
        Public q_h_g_Detailwert_Nennwaermeleistung_1 As Single
        Public q_h_g_Detailwert_Nennwaermeleistung_2 As Single
        Public q_h_g_Detailwert_Teillastwirkungsgrad_1 As Single
        Public q_h_g_Detailwert_Teillastwirkungsgrad_2 As Single
        Public q_h_g_Detailwert_Bereitschaftswaermeverlust_1 As Single
        Public q_h_g_Detailwert_Bereitschaftswaermeverlust_2 As Single
        Public q_h_g_Detailwert_Jahresarbeitszahl_1 As Single
        Public q_h_g_Detailwert_Jahresarbeitszahl_2 As Single
        Public q_h_g_Detailwert_WP_Leistungsaufnahme_1 As Single
        Public q_h_g_Detailwert_WP_Leistungsaufnahme_2 As Single
        Public q_h_g_Detailwert_Vorlauf_1 As Single
        Public q_h_g_Detailwert_Ruecklauf_1 As Single

        Public q_h_g_Detailwert_Check_Nennwaermeleistung_1 As Boolean
        Public q_h_g_Detailwert_Check_Nennwaermeleistung_2 As Boolean
        Public q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 As Boolean
        Public q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 As Boolean
        Public q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 As Boolean
        Public q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 As Boolean
        Public q_h_g_Detailwert_Check_Jahresarbeitszahl_1 As Boolean
        Public q_h_g_Detailwert_Check_Jahresarbeitszahl_2 As Boolean
        Public q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 As Boolean
        Public q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 As Boolean
        Public q_h_g_Detailwert_Check_Vorlauf_1 As Boolean
        Public q_h_g_Detailwert_Check_Ruecklauf_1 As Boolean

        ''' <summary>
        ''' The Hersteller values form four groups (Deckungsgrad, Aufwandszahl, Hilfsenergie,
        ''' Energietraeger) of three slots each, numbered like q_h_g_Erzeuger_1 to _3.
        ''' q_h_g_Hersteller_Energietraeger_n is a separate field from q_h_g_Energietraeger_n, so
        ''' the two can hold different values.
        ''' </summary>
        Public q_h_g_Hersteller_Deckungsgrad_1 As Single
        Public q_h_g_Hersteller_Deckungsgrad_2 As Single
        Public q_h_g_Hersteller_Deckungsgrad_3 As Single

        Public q_h_g_Hersteller_Aufwandszahl_1 As Single
        Public q_h_g_Hersteller_Aufwandszahl_2 As Single
        Public q_h_g_Hersteller_Aufwandszahl_3 As Single

        Public q_h_g_Hersteller_Hilfsenergie_1 As Single
        Public q_h_g_Hersteller_Hilfsenergie_2 As Single
        Public q_h_g_Hersteller_Hilfsenergie_3 As Single

        Public q_h_g_Hersteller_Energietraeger_1 As Single
        Public q_h_g_Hersteller_Energietraeger_2 As Single
        Public q_h_g_Hersteller_Energietraeger_3 As Single

#End Region

    End Structure

#End Region

#Region "Klima"

    ''' <summary>
    ''' Holds one Bezeichnung and two Single values. Klimaanlage_Art is stored as a Single, like the
    ''' _verfahren and _Art fields of the other Var4701 structures.
    ''' </summary>
    <Serializable()>
    Public Structure Var4701Klima
        Public Bezeichnung As String
        Public Klimaanlage_Art As Single
        Public Gekuehlte_Nutzflaeche As Single
    End Structure

#End Region

#Region "Lüftung"

    ''' <summary>
    ''' A flat record of Lueftung settings under q_l_, followed by Detail and Hersteller values. It
    ''' has no CE/D/S/G regions, though the q_L_d_, q_L_ce_ and q_L_g_ names near the end use those
    ''' letters.
    ''' </summary>
    <Serializable()>
    Public Structure Var4701Lueftung
        Public Bezeichnung As String
        Public q_l_Anteil As Single
        Public q_l_verfahren As Single
        ''' <summary>
        ''' These are four independent Booleans, and nothing in the structure stops several from
        ''' being True together, so reading code sets any precedence. The WRG, WP and HR suffixes
        ''' recur in the Hersteller groups below.
        ''' </summary>
        Public q_l_Abluftanlage As Boolean
        Public q_l_WRG As Boolean
        Public q_l_WP As Boolean
        Public q_l_HR As Boolean
        ''' <summary>
        ''' Anlagenluftwechsel and Waermebereitstellungsgrad each come as a plain and a _Detailliert
        ''' field. Both are stored, so which one applies is decided by the code that reads them.
        ''' </summary>
        Public q_l_Anlagenluftwechsel As Single
        Public q_l_Anlagenluftwechsel_Detailliert As Single
        Public q_l_Waermebereitstellungsgrad As Single
        Public q_l_Waermebereitstellungsgrad_Detailliert As Single
        Public q_l_Versorgung As Single
        Public q_l_Ventilator As Single
        Public q_l_Auslegungstemperatur As Single
        Public q_l_Waermeverlust As Single
        Public q_l_Anordnung As Single
        Public q_l_Regelung As Single

        ''' <summary>
        ''' VB identifiers are case-insensitive, so q_L_g_ and q_l_g_ are the same prefix to the
        ''' compiler. A new field spelled q_l_g_Energietraeger_WP would clash with
        ''' q_L_g_Energietraeger_WP, while XmlSerializer element names keep the declared casing.
        ''' </summary>
        Public q_l_WP_Typ As Single
        Public q_L_g_Energietraeger_WP As Single
        Public q_L_g_Energietraeger_HR As Single

        Public q_l_Detail_Bezeichnung As String
        Public q_l_Detail_Frostbetrieb_beruecksichtigt As Boolean
        Public q_l_Detail_Schutz_Einfrieren As Single

        Public q_l_Detail_Grenz_Temperatur As Single

        Public q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator As Single

        Public q_l_Detail_Volumenbezogene_Ventilatorleistung As Single
        ''' <summary>
        ''' Here the Check flag follows the name as a _Check suffix, as it does for
        ''' q_l_Detail_Grenz_Temperatur_Check below. Var4701Heizung and Var4701Warmwasser instead
        ''' put Check after Detailwert, so searches for matching flags need both patterns.
        ''' </summary>
        Public q_l_Detail_Volumenbezogene_Ventilatorleistung_Check As Boolean

        ''' <summary>
        ''' A beruecksichtigt Boolean sits next to its value, the same pairing as
        ''' q_l_Detail_Frostbetrieb_beruecksichtigt. A new instance has the flag False and the value
        ''' 0.
        ''' </summary>
        Public q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt As Boolean
        Public q_l_Detail_Leistungsbedarf_Regelung As Single

        Public q_l_Detail_Grenz_Temperatur_Check As Boolean

        'Hersteller
        Public FGT_Hersteller As Single
        Public nA_Hersteller As Single
        Public fG_Hersteller As Single

        ''' <summary>
        ''' WRG, WP and HR each get a q_L_g_Hersteller, an e_L_g_Hersteller and a
        ''' q_L_g_Hersteller_HE field. WP and HR add a Hersteller Energietraeger field that WRG
        ''' lacks.
        ''' </summary>
        Public q_L_g_Hersteller_WRG As Single
        Public e_L_g_Hersteller_WRG As Single
        Public q_L_g_Hersteller_HE_WRG As Single

        Public q_L_g_Hersteller_WP As Single
        Public e_L_g_Hersteller_WP As Single
        Public q_L_g_Hersteller_HE_WP As Single
        Public q_L_g_Hersteller_Energietraeger_WP As Single

        Public q_L_g_Hersteller_HR As Single
        Public e_L_g_Hersteller_HR As Single
        Public q_L_g_Hersteller_HE_HR As Single
        Public q_L_g_Hersteller_Energietraeger_HR As Single

        Public q_L_d_Hersteller As Single
        Public q_L_d_Hersteller_HE As Single

        Public q_L_ce_Hersteller As Single
        Public q_L_ce_Hersteller_HE As Single
        ''' <summary>
        ''' This field carries the q_h_ prefix used by Var4701Heizung but belongs to
        ''' Var4701Lueftung, so it is reached only through a Var4701Lueftung instance.
        ''' </summary>
        Public q_h_n_Hersteller As Single

    End Structure

#End Region

#Region "Warmwasser"

    ''' <summary>
    ''' Holds the Warmwasser settings without regions, following the Var4701Heizung family order:
    ''' shared q_tw_ fields, then d, s and g. On top of that layout it adds Gutschrift Hersteller
    ''' fields, a Solarteil storage value and per-generator Detailwert blocks Erz_1 to Erz_3.
    ''' </summary>
    <Serializable()>
    Public Structure Var4701Warmwasser
        Public Bezeichnung As String

        Public q_tw_Anteil As Single
        ''' <summary>
        ''' There is no flag beside q_tw_Waermebedarf_Manuell, so this structure alone cannot tell a
        ''' 0 from a new instance apart from an entered 0.
        ''' </summary>
        Public q_tw_Waermebedarf_Manuell As Single


        Public q_tw_d_verfahren As Single
        Public q_tw_d_system As Single
        Public q_tw_d_Zirkulation As Single
        Public q_tw_d_thermischer_huelle As Single
        ''' <summary>
        ''' q_tw_d_Installationswand is the only Boolean among the plain d settings; the others are
        ''' Single.
        ''' </summary>
        Public q_tw_d_Installationswand As Boolean
        Public q_tw_d_system_pro_Strang As Single


        Public q_tw_d_Bestand_Verteilsysteme_V As Single
        Public q_tw_d_Bestand_Verteilsysteme_S As Single
        Public q_tw_d_Bestand_Verteilsysteme_SL As Single

        ''' <summary>
        ''' The Hersteller values here are Verlust, Gutschrift and Hilfsenergie, one more than the
        ''' Var4701Heizung pair. The same triple recurs for the s family.
        ''' </summary>
        Public q_tw_d_Hersteller_Verlust As Single
        Public q_tw_d_Hersteller_Gutschrift As Single
        Public q_tw_d_Hersteller_Hilfsenergie As Single

        ''' <summary>
        ''' These are the same fourteen Detailwert values and fourteen Check flags as q_h_d_, with
        ''' tw in place of h, so code handling both can work by prefix.
        ''' </summary>
        Public q_tw_d_Detailwert_Leistungsaufnahme As Single
        Public q_tw_d_Detailwert_Laufzeit As Single
        Public q_tw_d_Detailwert_Horizontal_Laenge As Single
        Public q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient As Single
        Public q_tw_d_Detailwert_Horizontal_Umgebungstemperatur As Single
        Public q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor As Single
        Public q_tw_d_Detailwert_Strangleitung_Laenge As Single
        Public q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient As Single
        Public q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur As Single
        Public q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor As Single
        Public q_tw_d_Detailwert_Stichleitung_Laenge As Single
        Public q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient As Single
        Public q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur As Single
        Public q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor As Single

        Public q_tw_d_Detailwert_Check_Leistungsaufnahme As Boolean
        Public q_tw_d_Detailwert_Check_Laufzeit As Boolean
        Public q_tw_d_Detailwert_Check_Horizontal_Laenge As Boolean
        Public q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient As Boolean
        Public q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur As Boolean
        Public q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor As Boolean
        Public q_tw_d_Detailwert_Check_Strangleitung_Laenge As Boolean
        Public q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient As Boolean
        Public q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur As Boolean
        Public q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor As Boolean
        Public q_tw_d_Detailwert_Check_Stichleitung_Laenge As Boolean
        Public q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient As Boolean
        Public q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur As Boolean
        Public q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor As Boolean

        ''' <summary>
        ''' As with Heizung, setting q_tw_s_kein_Speicher does not clear the other storage fields.
        ''' </summary>
        Public q_tw_s_kein_Speicher As Boolean
        Public q_tw_s_verfahren As Single
        Public q_tw_s_Speicherart As Single
        Public q_tw_s_thermischer_huelle As Single
        Public q_tw_s_Nachheizung As Single

        Public q_tw_s_Hersteller_Verlust As Single
        Public q_tw_s_Hersteller_Gutschrift As Single
        Public q_tw_s_Hersteller_Hilfsenergie As Single

        Public q_tw_s_Detailwert_Bezeichnung As String
        Public q_tw_s_Detailwert_Bereitschaftswaermeverlust As Single
        Public q_tw_s_Detailwert_Speicherinhalt_Hauptteil As Single
        ''' <summary>
        ''' Speicherinhalt_Solarteil and its Check flag have no counterpart in Var4701Heizung. The
        ''' four numeric Detailwert values pair with the four Check flags below.
        ''' </summary>
        Public q_tw_s_Detailwert_Speicherinhalt_Solarteil As Single
        Public q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe As Single

        Public q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust As Boolean
        Public q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil As Boolean
        Public q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil As Boolean
        Public q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe As Boolean

        ''' <summary>
        ''' There are three generator and three energy carrier slots as for Heizung, but no
        ''' Deckungsanteil or Bivalenztemperatur fields. The four Hersteller groups below keep the
        ''' three-slot layout.
        ''' </summary>
        Public q_tw_g_verfahren As Single
        Public q_tw_g_Erzeuger_1 As Single
        Public q_tw_g_Erzeuger_2 As Single
        Public q_tw_g_Erzeuger_3 As Single
        Public q_tw_g_Energietraeger_1 As Single
        Public q_tw_g_Energietraeger_2 As Single
        Public q_tw_g_Energietraeger_3 As Single

        Public q_tw_g_Hersteller_Deckungsgrad_1 As Single
        Public q_tw_g_Hersteller_Deckungsgrad_2 As Single
        Public q_tw_g_Hersteller_Deckungsgrad_3 As Single

        Public q_tw_g_Hersteller_Aufwandszahl_1 As Single
        Public q_tw_g_Hersteller_Aufwandszahl_2 As Single
        Public q_tw_g_Hersteller_Aufwandszahl_3 As Single

        Public q_tw_g_Hersteller_Hilfsenergie_1 As Single
        Public q_tw_g_Hersteller_Hilfsenergie_2 As Single
        Public q_tw_g_Hersteller_Hilfsenergie_3 As Single

        Public q_tw_g_Hersteller_Energietraeger_1 As Single
        Public q_tw_g_Hersteller_Energietraeger_2 As Single
        Public q_tw_g_Hersteller_Energietraeger_3 As Single

        ''' <summary>
        ''' Erz_1 carries a Bezeichnung and eight numeric Detailwert values, each paired by suffix
        ''' with one of the eight Check flags that follow.
        ''' </summary>
        Public q_tw_g_Erz_1_Detailwert_Bezeichnung As String
        Public q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung As Single
        Public q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad As Single
        Public q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust As Single
        Public q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme As Single
        Public q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad As Single
        Public q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl As Single
        Public q_tw_g_Erz_1_Detailwert_Leistungszahl As Single
        Public q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur As Single

        Public q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Leistungszahl As Boolean
        Public q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur As Boolean


        ''' <summary>
        ''' Erz_2 has four Single settings of its own, then a Bezeichnung and seven Detailwert
        ''' values matched by seven Check flags.
        ''' </summary>
        Public q_tw_g_Erz_2_Art As Single
        Public q_tw_g_Erz_2_Kollektortyp As Single
        Public q_tw_g_Erz_2_Neigung As Single
        Public q_tw_g_Erz_2_Ausrichtung As Single

        Public q_tw_g_Erz_2_Detailwert_Bezeichnung As String
        Public q_tw_g_Erz_2_Detailwert_Kollektorflaeche As Single
        Public q_tw_g_Erz_2_Detailwert_Rohrlaenge As Single
        Public q_tw_g_Erz_2_Detailwert_Konversionsfaktor As Single
        Public q_tw_g_Erz_2_Detailwert_Koeffizient_k1 As Single
        Public q_tw_g_Erz_2_Detailwert_Koeffizient_k2 As Single
        Public q_tw_g_Erz_2_Detailwert_Waermekapazitaet As Single
        Public q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50 As Single

        Public q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche As Boolean
        Public q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge As Boolean
        Public q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor As Boolean
        Public q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 As Boolean
        Public q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 As Boolean
        Public q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet As Boolean
        Public q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 As Boolean

        ''' <summary>
        ''' Erz_3 has only this one Detailwert value and its Check flag.
        ''' </summary>
        Public q_tw_g_Erz_3_Detailwert_Deckungsanteil As Single
        Public q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil As Boolean

    End Structure
#End Region

#End Region

    ''' <summary>
    ''' This Name and UWert pair is embedded by value in VarBTFenster.Abstandshalter. Assigning it
    ''' there copies both fields, so later changes to the source variable do not reach the window
    ''' record.
    ''' </summary>
    <Serializable()>
    Public Structure VarAbstandshalter
        Public Name As String
        Public UWert As Single
    End Structure

    ''' <summary>
    ''' The top-level record for one project: Dateiname, the Wohnbau and Nichtwohnbau records, and
    ''' the Bewertung, Energieausweis, KfW and other records. Eight fields share the type
    ''' VarNichtwohnbau_und_Wohnbau, and four of them are _Referenzgebaeude twins of the other four.
    ''' The two ErneuerbareEnergien fields use different types.
    ''' </summary>
    <Serializable()>
    Public Structure VarAllgemein
        Public Dateiname As String
        Public Wohnbau_Allgemein As VarWohnbauAllgemein
        Public Wohnbau As VarWohnbau
        Public Wohnbau_18599 As VarNichtwohnbau_und_Wohnbau
        Public Wohnbau_18599_Referenzgebaeude As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_Allgemein As VarNichtwohnbauAllgemein
        Public Nichtwohnbau As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_Referenzgebaeude As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_Einzonengebaeude As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_Einzonengebaeude_Referenzgebaeude As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_Anbau As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_Anbau_Referenzgebaeude As VarNichtwohnbau_und_Wohnbau
        Public Nichtwohnbau_U_Durchschnitt As VarNichtwohnbau_U_Durchschnitt
        Public Bewertung As VarBewertung
        Public BauteilErgebnisse As VarBauteilErgebnisse
        Public Energieausweis As VarEnergieausweis
        Public KfW As VarKfW
        Public Investitionskosten As VarInvestitionskosten
        Public EEWaermeG As VarEEWaermeG
        Public ErneuerbareEnergien As VarErneuerbareEnergien
        Public ErneuerbareEnergien_ab_2024 As VarErneuerbareEnergien2024
        ''' <summary>
        ''' An array field starts as Nothing in a new VarAllgemein, so code must allocate it, for
        ''' example with ReDim, before storing elements, and check for Nothing before reading
        ''' Length. Copying a VarAllgemein copies only the array reference, so both copies see
        ''' element changes.
        ''' </summary>
        Public Modernisierungsempfehlungen() As VarModernisierungsempfehlungen
        Public Projektadressen As VarProjektadressen
        ''' <summary>
        ''' The text and the Vorbemerkung_Ausdruck flag are separate fields; an empty or Nothing
        ''' text leaves the flag as it was.
        ''' </summary>
        Public Vorbemerkung As String
        Public Vorbemerkung_Ausdruck As Boolean
        Public Strom_PV_Manuell As VarErgebnisse
        Public Photovoltaikanlage As VarPhotovoltaikanlage
        ''' <summary>
        ''' Anzahl_Iteration is an Integer and Abweichung a Single. The structure only stores them
        ''' and puts no bound on either.
        ''' </summary>
        Public Anzahl_Iteration As Integer
        Public Abweichung As Single
    End Structure

    ''' <summary>
    ''' Inputs and result fields share one record, and result families such as UA, UWB and FXUA
    ''' repeat with _Referenz suffixes near the end. In a List(Of VarBT), the indexer returns a
    ''' copy, so changing a field means reading the element, changing it and assigning it back.
    ''' Array elements can be changed in place.
    ''' </summary>
    <Serializable()>
    Public Structure VarBT
        Public Bezeichnung As String
        Public Aktiv As Boolean
        Public Flaeche As Single
        Public Korrekturwerte_anwenden As Boolean
        Public Korrekturflaeche As Single
        Public Korrektur_UWert As Single
        Public Bodenplattenmass_Flaeche As Single
        ''' <summary>
        ''' Several numbers have a String _Formel twin (Flaeche, Bodenplattenmass_Flaeche,
        ''' Bodenplattenmass_Umfang). Both are stored, and nothing here recomputes the number when
        ''' the text changes.
        ''' </summary>
        Public Bodenplattenmass_Flaeche_Formel As String
        Public Bodenplattenmass_Umfang As Single
        Public Bodenplattenmass_Umfang_Formel As String
        ''' <summary>
        ''' These two are Integer, unlike the Single fields around them. Converting a fractional
        ''' value rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Public Waermedurchlasswiderstand_Randdaemmung As Integer
        Public Waermedurchlasswiderstand_erdberuehrter_Waende As Integer
        Public Flaeche_Formel As String
        Public Umfang As Single
        Public UWert As Single
        Public Opak As Single
        Public Opak_Material As Single
        Public Nutzungsart As Single
        Public Himmelsrichtung As Single
        Public Neigung As Single
        Public Bemerkung As String
        Public Zone_Bauteillage As Single
        Public Zone1 As Single
        Public Zone2 As Single
        Public Bauteilaufbauten As Single
        Public Wintergarten As Single
        Public Berechnung_Fensterflaechenanteil As Boolean
        Public Bauteilverfahren As Integer
        Public Zone1_Temp_Heizung As Single
        Public Zone2_Temp_Heizung As Single
        Public Zone1_Temp_Kuehlung As Single
        Public Zone2_Temp_Kuehlung As Single
        Public Zone_Temp_Kuehlung As Single
        ''' <summary>
        ''' The _Lang and _Kurz texts (Zone_Bauteillage, Opak, Nutzungsart, Himmelsrichtung) are
        ''' stored apart from the Single codes they sit beside. Changing a code leaves its text
        ''' stale until it is rewritten.
        ''' </summary>
        Public Zone_Bauteillage_Lang As String
        Public FX As Single
        Public Bezeichnungszusatz As String
        ''' <summary>
        ''' UA, UA_UWB, UWB, FXUA, FXUA_UWB and the two _EnEV fields are all independent.
        ''' FXUA_UWB_Referenz_EnEV is a different field from the FXUA_UWB_Referenz declared further
        ''' down.
        ''' </summary>
        Public UA As Single
        Public UA_UWB As Single
        Public UWB As Single
        Public FXUA As Single
        Public FXUA_UWB As Single
        Public FXUA_UWB_EnEV As Single
        Public FXUA_UWB_Referenz_EnEV As Single
        Public RSI As Single
        Public RSE As Single
        Public RSI_Bauteilaufbauten As Single
        Public RSE_Bauteilaufbauten As Single
        Public UWert_Bauteilaufbauten As Single
        Public FX_Ausgabe As Single
        Public Opak_Lang As String
        Public Nutzungsart_Lang As String
        Public Himmelsrichtung_Kurz As String
        Public Himmelsrichtung_Lang As String
        Public Himmelsrichtung_Offset As Single
        Public Abzugsflaeche As Single
        Public Nettoflaeche As Single
        ''' <summary>
        ''' Strahlungsintensitaet and OpakErgebnisse have _Referenz twins below. Whether an
        ''' assignment copies or shares them depends on whether VarErgebnisse is a structure or a
        ''' class.
        ''' </summary>
        Public Strahlungsintensitaet As VarErgebnisse
        Public Formfaktor As Single
        Public Strahlungsabsorptionsgrad As Single
        ''' <summary>
        ''' These _XML Strings are stored next to the numeric fields such as Himmelsrichtung and are
        ''' not computed from them here.
        ''' </summary>
        Public Himmelsrichtung_XML As String
        Public Medium_XML As String
        Public Lichtkuppel_XML As String
        Public Vorhangfassade_XML As String
        Public OpakErgebnisse As VarErgebnisse
        Public UWert_Referenz As Single
        Public UA_Referenz As Single
        Public UA_UWB_Referenz As Single
        Public UWB_Referenz As Single
        Public FXUA_Referenz As Single
        Public FXUA_UWB_Referenz As Single
        Public Strahlungsintensitaet_Referenz As VarErgebnisse
        Public OpakErgebnisse_Referenz As VarErgebnisse
        ''' <summary>
        ''' Ist, Soll and Bewertung are Strings for both Bauteilverfahren_UWert and
        ''' Mindestwaermeschutz_RWert, so a numeric comparison must parse them first.
        ''' </summary>
        Public Bauteilverfahren_UWert_Ist As String
        Public Bauteilverfahren_UWert_Soll As String
        Public Bauteilverfahren_Bewertung As String
        Public Mindestwaermeschutz_RWert_Ist As String
        Public Mindestwaermeschutz_RWert_Soll As String
        Public Mindestwaermeschutz_Bewertung As String
        ''' <summary>
        ''' CAD_ID is the last field of VarBT, VarBTFenster and VarBTRaum alike, and it starts as
        ''' Nothing.
        ''' </summary>
        Public CAD_ID As String
    End Structure

    ''' <summary>
    ''' Holds inputs and results for one Fenster entry. Geometry and selections come first, then the
    ''' embedded Verglasung, Rahmen and Abstandshalter values, then shading factors, Winter and
    ''' Sommer variants, daylight fields, and the _Referenz or _Referenzgebaeude twins of the
    ''' results.
    ''' </summary>
    <Serializable()>
    Public Structure VarBTFenster
        Public Bezeichnung As String
        Public Aktiv As Boolean
        Public Berechnungsart As Single
        Public Fensterbreite As Single
        Public Fensterhoehe As Single
        Public Bruestungshoehe As Single
        Public Rahmendicke As Single
        Public Fensteranzahl As Single
        ''' <summary>
        ''' Each _Auswahl Single sits before the embedded value it goes with. The two are stored
        ''' independently, so code that changes a selection must also replace the embedded
        ''' Verglasung, Rahmen or Abstandshalter.
        ''' </summary>
        Public Verglasung_Auswahl As Single
        Public Verglasung As VarVerglasung
        Public Rahmen_Auswahl As Single
        Public Rahmen As VarRahmen
        Public Abstandshalter_Auswahl As Single
        Public Abstandshalter As VarAbstandshalter
        Public Nutzungsart As Single
        Public Himmelsrichtung As Single
        Public Neigung As Single
        Public Bemerkung As String
        Public Zone_Bauteillage As Single
        Public Zone1 As Single
        Public Zone2 As Single
        Public Sonnenschutz_Art As Single
        Public Sonnenschutz_Typ As Single
        Public Verschattung_Standard As Boolean
        ''' <summary>
        ''' Shading factors appear in several families: Faktor_F_h/_o/_f, Faktor_F_*_w, the Winter
        ''' and Sommer _Wert variants, and Wert_F_* further down. This structure defines no link
        ''' between them.
        ''' </summary>
        Public Faktor_F_h As Single
        Public Faktor_F_o As Single
        Public Faktor_F_f As Single
        Public Faktor_FF As Single
        Public Tageslichtbereich_Tiefe As Single
        Public Tageslichtbereich_Breite As Single
        Public Wintergarten As Single
        Public Faktor_F_S_w As Single
        Public Faktor_F_C_w As Single
        Public Faktor_F_F_w As Single
        Public Faktor_F_W_w As Single
        Public Berechnung_Fensterflaechenanteil As Boolean
        ''' <summary>
        ''' The Herstellerwerte hold Flaeche, UWert, GWert and TD65, with a _Formel String for the
        ''' area, the same number-plus-formula pattern as VarBT.
        ''' </summary>
        Public Herstellerwerte_Flaeche As Single
        Public Herstellerwerte_UWert As Single
        Public Herstellerwerte_GWert As Single
        Public Herstellerwerte_TD65 As Single
        Public Herstellerwerte_Flaeche_Formel As String
        ''' <summary>
        ''' Referenzfenster, Bauteilverfahren and Glastyp_Referenz are Integer while the other codes
        ''' are Single, and converting a Single into them rounds half to even.
        ''' </summary>
        Public Referenzfenster As Integer
        Public Bauteilverfahren As Integer
        ''' <summary>
        ''' The _Gesamt values sit beside the _Referenzfenster triple, so one record holds its own
        ''' and its reference U, G and TD65 values at once.
        ''' </summary>
        Public Flaeche As Single
        Public UWert_Gesamt As Single
        Public GWert_Gesamt As Single
        Public TD65_Gesamt As Single
        Public UWert_Referenzfenster As Single
        Public GWert_Referenzfenster As Single
        Public TD65_Referenzfenster As Single
        Public FX As Single
        Public Zone1_Temp_Heizung As Single
        Public Zone2_Temp_Heizung As Single
        Public Zone1_Temp_Kuehlung As Single
        Public Zone2_Temp_Kuehlung As Single
        Public Zone_Temp_Kuehlung As Single
        ''' <summary>
        ''' The Winter and Sommer sets each hold three _Wert factors plus a Faktor_FS. The
        ''' unsuffixed Faktor_FS below is a third, separate field.
        ''' </summary>
        Public Faktor_F_h_Wert_Winter As Single
        Public Faktor_F_o_Wert_Winter As Single
        Public Faktor_F_f_Wert_Winter As Single
        Public Faktor_FS_Winter As Single
        Public Faktor_F_h_Wert_Sommer As Single
        Public Faktor_F_o_Wert_Sommer As Single
        Public Faktor_F_f_Wert_Sommer As Single
        Public Faktor_FS_Sommer As Single
        Public Faktor_FS As Single
        Public Strahlungsabsorptionsgrad As Single
        Public RSE As Single
        Public Formfaktor As Single
        Public GWert_eff_Winter As Single
        Public GWert_eff_Sommer As Single
        Public Sonnenschutz_Lang As String
        Public Nutzungsart_Lang As String
        Public Zone_Bauteillage_Lang As String
        Public Bezeichnungszusatz As String
        Public UA As Single
        Public UA_UWB As Single
        Public UWB As Single
        Public FXUA As Single
        Public FXUA_UWB As Single
        Public FXUA_UWB_EnEV As Single
        Public FXUA_UWB_Referenz_EnEV As Single
        Public UWB_Referenz As Single
        Public Himmelsrichtung_Kurz As String
        Public Himmelsrichtung_Lang As String
        Public Himmelsrichtung_Offset As Single
        Public Himmelsrichtung_Berechnung As Single
        Public f_neig As Single
        Public f_neig_Referenz As Single
        Public Strahlungsintensitaet As VarErgebnisse
        Public Strahlungsintensitaet_Referenz As VarErgebnisse
        ''' <summary>
        ''' QS_day, QS_mth and QS_mth_Klima have _Referenzgebaeude twins further down, while
        ''' SolarErgebnisse and Strahlungsintensitaet use _Referenz, so the twin suffix differs by
        ''' field.
        ''' </summary>
        Public QS_day As VarErgebnisse
        Public QS_mth As VarErgebnisse
        Public QS_mth_Klima As VarErgebnisse
        Public Himmelsrichtung_XML As String
        Public Lichtkuppel_XML As String
        Public Vorhangfassade_XML As String
        ''' <summary>
        ''' The _Wand and _Dach direction and inclination values are stored alongside the plain
        ''' Himmelsrichtung and Neigung, with Is_Lichtband as a separate Boolean.
        ''' </summary>
        Public Himmelsrichtung_Wand As Single
        Public Neigung_Wand As Single
        Public Himmelsrichtung_Dach As Single
        Public Neigung_Dach As Single
        Public Is_Lichtband As Boolean
        Public GWert_eff_Winter_Referenzgebaeude As Single
        Public GWert_eff_Sommer_Referenzgebaeude As Single
        Public QS_day_Referenzgebaeude As VarErgebnisse
        Public QS_mth_Referenzgebaeude As VarErgebnisse
        Public QS_mth_Klima_Referenzgebaeude As VarErgebnisse
        ''' <summary>
        ''' t_TL_SNA, t_TL_SA, teta_eff_SNA and C_TL_Vers_SA are mirrored by the four _Referenz
        ''' fields that follow. C_TL_Vers_SNA, declared after them, has no _Referenz mirror.
        ''' </summary>
        Public t_TL_SNA As Single
        Public t_TL_SA As Single
        Public teta_eff_SNA As Single
        Public C_TL_Vers_SA As Single
        Public t_TL_SNA_Referenz As Single
        Public t_TL_SA_Referenz As Single
        Public teta_eff_SNA_Referenz As Single
        Public C_TL_Vers_SA_Referenz As Single
        Public C_TL_Vers_SNA As Single
        Public D_Rb As Single
        Public I_Tr As Single
        Public I_Rt As Single
        Public I_V As Single
        Public Tageslicht_Klassifizierung As Single
        Public C_TL_Vers As Single
        Public C_TL_kon As Single
        Public Wert_FS As Single
        Public Wert_FF As Single
        Public Wert_FC As Single
        Public Wert_FW As Single
        Public Wert_F_h As Single
        Public Wert_F_o As Single
        Public Wert_F_f As Single
        Public Wert_FSCFW As Single
        Public Einstrahlungsintensitaet As Single
        Public SolarErgebnisse As VarErgebnisse
        ''' <summary>
        ''' The second _Referenz block holds U, G, TD65, Glastyp, UA and FXUA values plus
        ''' SolarErgebnisse_Referenz. It is separate from UWert_Referenzfenster and its siblings
        ''' declared earlier.
        ''' </summary>
        Public UWert_Referenz As Single
        Public GWert_Referenz As Single
        Public TD65_Referenz As Single
        Public Glastyp_Referenz As Integer
        Public UA_Referenz As Single
        Public UA_UWB_Referenz As Single
        Public FXUA_Referenz As Single
        Public FXUA_UWB_Referenz As Single
        Public SolarErgebnisse_Referenz As VarErgebnisse
        Public CAD_ID As String
        ''' <summary>
        ''' These are Strings as in VarBT, but VarBTFenster has no Mindestwaermeschutz fields.
        ''' </summary>
        Public Bauteilverfahren_UWert_Ist As String
        Public Bauteilverfahren_UWert_Soll As String
        Public Bauteilverfahren_Bewertung As String
    End Structure

    ''' <summary>
    ''' The smallest component record: five areas or volumes, each with a _Formel String, one zone
    ''' field and CAD_ID.
    ''' </summary>
    <Serializable()>
    Public Structure VarBTRaum
        Public Bezeichnung As String
        Public Aktiv As Boolean
        Public Bruttoflaeche As Single
        Public Nettoflaeche As Single
        Public Nutzflaeche As Single
        Public Lueftungsvolumen As Single
        Public Bruttovolumen As Single
        ''' <summary>
        ''' Each _Formel String pairs by name with the Single above it. After a formula is edited,
        ''' the caller must recompute and store the number, because the structure keeps both without
        ''' linking them.
        ''' </summary>
        Public Bruttoflaeche_Formel As String
        Public Nettoflaeche_Formel As String
        Public Nutzflaeche_Formel As String
        Public Lueftungsvolumen_Formel As String
        Public Bruttovolumen_Formel As String
        ''' <summary>
        ''' Only Zone1 exists here, while VarBT and VarBTFenster carry Zone1 and Zone2.
        ''' </summary>
        Public Zone1 As Single
        Public CAD_ID As String
    End Structure

End Class
