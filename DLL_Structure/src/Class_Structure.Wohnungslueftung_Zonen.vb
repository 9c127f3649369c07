' Declares a set of nested public structures inside the partial Class_Structure that only carry
' data: they have no methods or constructors. Every member is declared with Dim, which inside a
' Structure makes it a public field, so all reading, writing and deriving of values happens in
' other code. VarZonen is the central record. It embeds two VarZonenNutzungsprofil values, a
' VarZonenRichtwerteWW and a VarWohnungslueftung, next to many types declared elsewhere. Because
' these are value types, assigning one copies every field, but the copy's array fields still point
' at the same arrays as the original.
Option Explicit On
Option Strict On
Imports System.Xml.Serialization

Partial Public Class Class_Structure

    'Structures
    Public Structure VarWohnbauErgebnisse
        ''' <summary>
        ''' Gesamt_FXUA sits beside one field per building part. Nothing in the structure ties it to
        ''' their sum, so code that changes a part field must also update Gesamt_FXUA wherever the
        ''' two have to agree.
        ''' </summary>
        Dim Gesamt_FXUA As Single
        Dim Gesamt_Wand_FXUA As Single
        Dim Gesamt_Sohle_FXUA As Single
        Dim Gesamt_Decke_FXUA As Single
        Dim Gesamt_Dach_FXUA As Single
        Dim Gesamt_Keller_FXUA As Single
        Dim Gesamt_Abseite_FXUA As Single
        Dim Gesamt_Fenster_FXUA As Single
        Dim Gesamt_Dachfenster_FXUA As Single
        Dim Gesamt_TWD_FXUA As Single
        Dim A_VE As Single
        Dim VE_A As Single
        Dim UWB_A As Single
        Dim UWB_Wert As Single
        Dim HT As Single
        Dim HV As Single
        Dim QT As Single
        Dim QV As Single
        Dim QS As Single
        Dim QI As Single
        Dim Luftwechselrate As Single
        ''' <summary>
        ''' HT_vorh and HT_zul are held side by side, and no flag records how they compare. Any pass
        ''' or fail result has to be worked out from these two values when it is needed.
        ''' </summary>
        Dim HT_vorh As Single
        Dim HT_zul As Single
        ''' <summary>
        ''' VarHPBV and VarMBV are declared elsewhere. Whether copying VarWohnbauErgebnisse also
        ''' duplicates their contents depends on whether those types are structures or classes.
        ''' </summary>
        Dim HPBV As VarHPBV
        Dim MBV As VarMBV
        ' Hier kommen die Separaten Berechnungen für die normeneinwandfreie Variante !!!
        Dim Q_h_a As Single
        Dim Q_h_m2 As Single
        ''' <summary>
        ''' Q_W, Q_H and Q_V are arrays declared without bounds, so they are Nothing in a new
        ''' instance and must be sized with ReDim before indexing. A copy of this structure shares
        ''' these arrays with the original. Q_C is a single value, not an array.
        ''' </summary>
        Dim Q_W() As VarWarmwasser4701Ergebnisse
        Dim Q_H() As VarHeizung4701Ergebnisse
        Dim Q_V() As VarLueftung4701Ergebnisse
        Dim Q_C As VarKlima4701Ergebnisse
        Dim Q_Zulage As Single
        Dim Q_f As Single
        Dim Q_p As Single
        Dim CO2 As Single
        Dim SO2 As Single
        Dim NO2 As Single
        Dim CO As Single
        Dim Energiekosten As Single
        Dim Investitionskosten As Single
        Dim Anlagenaufwandszahl As Single
        ''' <summary>
        ''' One field exists per energy source and none holds their total. Code that needs a sum
        ''' must add the fields itself and must include any field added later.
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
    End Structure

    ''' <summary>
    ''' The WLA_* selection fields hold codes as Single. Whole numbers up to 16777216 are exact in
    ''' Single, so comparing them with = against integer codes is reliable, while computed
    ''' fractional values may not compare equal.
    ''' </summary>
    Public Structure VarWohnungslueftung
        Dim Bezeichnung As String
        Dim Aktiv As Boolean
        ' Normal_66666
        Dim WLA_Anlagentyp As Single
        Dim WLA_1_Ventilatortyp As Single
        Dim WLA_1_Betriebsart As Single
        Dim WLA_1_Baujahr As Single
        Dim n_exch_mth As Single
        Dim Anteil_Gesamtvolumen As Single
        Dim Flaeche As Single
        ''' <summary>
        ''' Each VarErgebnisse result here also has a separate _Referenzgebaeude field. The two sets
        ''' are independent, so writing a result does not change its reference counterpart.
        ''' </summary>
        Dim Q_v_f_BW As VarErgebnisse
        Dim Q_v_f_HW As VarErgebnisse
        Dim Q_v_f_BW_aux As VarErgebnisse
        Dim Q_v_f_HW_aux As VarErgebnisse
        Dim Q_v_p As VarErgebnisse
        Dim Q_v_p_aux As VarErgebnisse
        Dim Q_v_f_BW_Referenzgebaeude As VarErgebnisse
        Dim Q_v_f_HW_Referenzgebaeude As VarErgebnisse
        Dim Q_v_f_BW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_v_f_HW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_v_p_Referenzgebaeude As VarErgebnisse
        Dim Q_v_p_aux_Referenzgebaeude As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Nearly every result is stored twice, as a _Normal and a _WE field of type VarErgebnisse. A
    ''' side that is never written keeps the default value of its type: Nothing if VarErgebnisse is
    ''' a class, all zeros if it is a structure.
    ''' </summary>
    Public Structure VarWohnungslueftungErgebnisse
        Dim q_h_b_Normal As VarErgebnisse
        Dim q_h_b_WE As VarErgebnisse
        Dim Q_rv_ce_Normal As VarErgebnisse
        Dim Q_rv_ce_WE As VarErgebnisse
        Dim Q_rv_ce_aux_Normal As VarErgebnisse
        Dim Q_rv_ce_aux_WE As VarErgebnisse
        Dim Q_rv_d_Normal As VarErgebnisse
        Dim Q_rv_d_WE As VarErgebnisse
        Dim Q_rv_d_l_Normal As VarErgebnisse
        Dim Q_rv_d_l_WE As VarErgebnisse
        Dim Q_rv_d_aux_Normal As VarErgebnisse
        Dim Q_rv_d_aux_WE As VarErgebnisse
        Dim Q_rv_s_Normal As VarErgebnisse
        Dim Q_rv_s_WE As VarErgebnisse
        Dim Q_rv_s_l_Normal As VarErgebnisse
        Dim Q_rv_s_l_WE As VarErgebnisse
        Dim Q_rv_s_aux_Normal As VarErgebnisse
        Dim Q_rv_s_aux_WE As VarErgebnisse
        Dim Q_rv_g_Normal As VarErgebnisse
        Dim Q_rv_g_WE As VarErgebnisse
        Dim Q_rv_g_l_Normal As VarErgebnisse
        Dim Q_rv_g_l_WE As VarErgebnisse
        Dim Q_rv_g_aux_Normal As VarErgebnisse
        Dim Q_rv_g_aux_WE As VarErgebnisse
        Dim Q_rv_outg_Normal As VarErgebnisse
        Dim Q_rv_outg_WE As VarErgebnisse
        ' 66666
        Dim Q_Vent_aux_Normal As VarErgebnisse
        Dim Q_Vent_aux_WE As VarErgebnisse
        Dim Q_pre_h_aux_Normal As VarErgebnisse
        Dim Q_pre_h_aux_WE As VarErgebnisse
        Dim Q_Reg_aux_Normal As VarErgebnisse
        Dim Q_Reg_aux_WE As VarErgebnisse
        ' 88888
        Dim Q_rv_f_BW_aux_Normal As VarErgebnisse
        Dim Q_rv_f_BW_aux_WE As VarErgebnisse
        Dim Q_rv_f_HW_aux_Normal As VarErgebnisse
        Dim Q_rv_f_HW_aux_WE As VarErgebnisse
        Dim Q_rv_p_aux_Normal As VarErgebnisse
        Dim Q_rv_p_aux_WE As VarErgebnisse
    End Structure

    ''' <summary>
    ''' VarZonen is a large value type. Passing it ByVal copies every field, so changes made inside
    ''' the called method are lost unless it takes the zone ByRef or the caller writes the result
    ''' back. If zones are held in a List(Of VarZonen), an element cannot be changed in place: it
    ''' has to be read out, changed and stored again.
    ''' </summary>
    Public Structure VarZonen

        '###############################################################################################################
        'Seite 1
        'Zone bearbeitbar 12
        Dim Bezeichnung As String
        ''' <summary>
        ''' Boolean fields start as False, so a newly created zone is inactive until code sets
        ''' Aktiv.
        ''' </summary>
        Dim Aktiv As Boolean
        Dim Bruttoflaeche As Single
        Dim Nettoflaeche As Single   'Editierbar
        Dim Nutzflaeche As Single
        Dim Bruttovolumen As Single
        Dim Lueftungsvolumen As Single
        ''' <summary>
        ''' The count of units is a Single and the per-unit area is stored rather than computed.
        ''' Code deriving it by division must handle a count of zero: with Single, 120 / 0 gives
        ''' Infinity instead of raising an error.
        ''' </summary>
        Dim Anzahl_Wohneinheiten As Single  'Editierbar
        Dim Nettoflaeche_je_Wohneinheit As Single
        ''' <summary>
        ''' These two Booleans are independent fields, so the structure allows both to be True or
        ''' both False at once.
        ''' </summary>
        Dim Flaeche_Volumen_durch_Raum As Boolean
        Dim Flaechen_Volumen_nach_EnEV As Boolean

        ''' <summary>
        ''' The profile numbers are stored apart from the embedded Nutzungsprofil_Normal and
        ''' Nutzungsprofil_WE values. Changing a number does not reload the embedded profile, and
        ''' the reverse is also true.
        ''' </summary>
        Dim Nutzungsprofil_Normal_Nr As Single
        Dim Nutzungsprofil_WE_Nr As Single
        Dim Mindestaussenluftvolumenstrom As Single  'Unterpunkt von Nutzungsprofil Editierbar
        Dim Personenbelegung As Single 'Unterpunkt von Nutzungsprofil Editierbar
        Dim Anzahl_Personen As Single
        ''' <summary>
        ''' Structure instance fields cannot have initializers in Visual Basic, so a new VarZonen
        ''' starts with 0 here. The default mentioned in the comment only takes effect if the code
        ''' creating the zone writes it; the same holds for Raum_Solltemperatur.
        ''' </summary>
        Dim Waermezufuhr As Single 'Editierbar 500 default = 500
        Dim Fensterlueftung_Art As Single
        Dim Fassaden_Wind As Boolean 'Editierbar
        Dim Windabschirmungsklasse As Single 'Unterpunkt von Fassaden_wind
        ''' <summary>
        ''' Under Option Strict On, a Single cannot be assigned to these Integer fields without an
        ''' explicit conversion. CInt rounds halves to even, so CInt(2.5) is 2 and CInt(3.5) is 4.
        ''' </summary>
        Dim Aussenluftdurchlaesse_vorhanden As Integer 'Editierbar
        ''' <summary>
        ''' This identifier is spelled with ß, while neighbours such as
        ''' Mindestaussenluftwechsel_Referenzgebaeude use ss. The two spellings are different
        ''' identifiers, and with Option Explicit On a mistyped one fails to compile.
        ''' </summary>
        Dim Nutzungsbedingter_Mindestaußenluftwechsel As Integer 'Editierbar
        Dim Mindestaussenluftwechsel_Referenzgebaeude As Single
        Dim Anlagenluftwechsel_Referenzgebaeude As Single
        Dim Dichtheitspruefung_erfolgt As Boolean 'Editierbar
        ''' <summary>
        ''' The selection and its numeric _Wert are kept in separate fields. Changing
        ''' Einstufung_der_Dichtheit does not update Einstufung_der_Dichtheit_Wert; Bauart and
        ''' Bauart_Wert follow the same pattern.
        ''' </summary>
        Dim Einstufung_der_Dichtheit As Single 'Unterpunkt von Dichtheitspruefung erfolgt Editierbar
        Dim Einstufung_der_Dichtheit_Wert As Single
        Dim Luftaustausch_vorhanden As Boolean 'Editierbar
        Dim Luftaustausch_Zone As Single 'Unterpunkt von Luftaustauschvorhanden Editierbar Einstellung im WE sichtbar und editierbar
        ''' <summary>
        ''' The supply and extract values are stored separately from Luftaustausch_vorhanden. They
        ''' keep their numbers when the flag is False, so readers should check the flag first.
        ''' </summary>
        Dim Luftaustausch_Zuluftvolumen_Wert As Single
        Dim Luftaustausch_Abluftvolumen_Wert As Single
        Dim Max_2WE_beh_Keller As Boolean
        Dim Anteil_mitbenutzte_Flaeche_aktiv As Boolean
        Dim Gebaeudeautomation As Integer 'Editierbar
        '###############################################################################################################
        'Seite 4
        Dim Bauart As Single
        ''' <summary>
        ''' Bauart_Wert keeps whatever was last written, even after Bauart changes.
        ''' </summary>
        Dim Bauart_Wert As Single
        ''' <summary>
        ''' The dimensions are plain fields. Nothing in the structure derives Bruttovolumen or any
        ''' area from them.
        ''' </summary>
        Dim Laenge As Single
        Dim Breite As Single
        Dim Hoehe As Single
        Dim Geschosse As Single
        Dim Nachtabschaltung_Nutzungstage As Single
        Dim Nachtabschaltung_Nicht_Nutzungstage As Single
        Dim RichtwerteWW_Nutzung As Single 'Editierbar
        Dim RichtwerteWW_Bezug As Single  'Editierbar
        Dim RichtwerteWW_Menge_Nutzungsbezug As Single
        ''' <summary>
        ''' When this flag is False, RichtwerteWW_Bezugsflaeche keeps its last value, so any use of
        ''' that area has to test the flag.
        ''' </summary>
        Dim RichtwerteWW_Bezugsflaeche_Aktiv As Boolean
        Dim RichtwerteWW_Bezugsflaeche As Single  'Editierbar // Anwendung mit Flächenbezug
        Dim Nettoflaeche_San As Single  'Editierbar // Flächebezug Sanitär zu Netto Editierbar
        Dim Laenge_San As Single
        Dim Hoehe_San As Single
        Dim Geschosse_San As Single
        Dim Sohlenumfang As Single
        Dim Raum_Solltemperatur As Single  'Editierbar 20 default = 20
        Dim Konditonierung As Single
        '###############################################################################################################
        'Nutzungsprofile
        Dim Wochenendnutzung As Boolean 'Editierbar
        Dim Beleuchtung_Nr As Single
        ''' <summary>
        ''' Warmwasser_Nr, Heizung_Nr, Warmwasser_Anteil, Heizung_Anteil, Warmwasser and Heizung are
        ''' separate unbounded arrays, and no length relation between them is enforced. If Heizung
        ''' has 3 elements but Heizung_Anteil has 2, reading Heizung_Anteil(2) raises
        ''' IndexOutOfRangeException.
        ''' </summary>
        Dim Warmwasser_Nr() As Single
        Dim Heizung_Nr() As Single
        Dim Luftaufbereitung_Nr As Single
        Dim Klima_Nr As Single
        Dim KWK_Nr As Single
        Dim Wohnungslueftung_Nr As Single

        Dim Beleuchtung_Anteil As Single
        Dim Warmwasser_Anteil() As Single
        Dim Heizung_Anteil() As Single
        Dim Luftaufbereitung_Anteil As Single
        Dim Klima_Anteil As Single

        ''' <summary>
        ''' The Detailwerte types are declared elsewhere, so whether a zone copy duplicates them
        ''' depends on those types.
        ''' </summary>
        Dim Warmwasser_Detailwerte As VarWarmwasserDetailwerte
        Dim Heizung_Detailwerte As VarHeizungDetailwerte
        Dim Beleuchtung_Detailwerte As VarBeleuchtungDetailwerte
        Dim Klima_Detailwerte As VarKlimaDetailwerte

        ''' <summary>
        ''' Every *_WE_eingeschaltet flag starts as False in a new zone, so each one stays off until
        ''' it is set.
        ''' </summary>
        Dim Luftaufbereitung_WE_eingeschaltet As Boolean
        Dim Beleuchtung_WE_eingeschaltet As Boolean
        Dim Klima_WE_eingeschaltet As Boolean
        Dim Heizung_WE_eingeschaltet As Boolean
        Dim Wohnungslueftung_WE_eingeschaltet As Boolean ' Editierbar
        Dim Warmwasser_WE_eingeschaltet As Boolean
        Dim KWK_WE_eingeschaltet As Boolean

        '############################################################################################################
        'Bei Nutzungsprofil individuell zu berechnen.

        Dim Berechnung_Aktiv_Personen_Normal As Boolean
        ''' <summary>
        ''' Each _WE_Wert keeps its number while the matching _WE flag is False. The flag, not the
        ''' value, decides whether the value applies.
        ''' </summary>
        Dim Berechnung_Aktiv_Personen_WE As Boolean
        Dim Berechnung_Aktiv_Personen_WE_Wert As Single ' Editierbar Kopie aus Nutzungsprofil_WE

        Dim Berechnung_Aktiv_Geraete_Normal As Boolean
        Dim Berechnung_Aktiv_Geraete_WE As Boolean
        Dim Berechnung_Aktiv_Geraete_WE_Wert As Single ' Editierbar Kopie aus Nutzungsprofil_WE

        Dim Berechnung_Aktiv_Stofftransport_Normal As Boolean
        Dim Berechnung_Aktiv_Stofftransport_WE As Boolean
        Dim Berechnung_Aktiv_Stofftransport_WE_Wert As Single ' Editierbar Kopie aus Nutzungsprofil_WE

        Dim Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE As Boolean

        'Bemerkung
        Dim Bemerkung As String
        'Zone bearbeitbar in Seite 1

        Dim Serverraum_vorhanden As Boolean
        ''' <summary>
        ''' The area keeps its value when Serverraum_vorhanden is False, which also applies to
        ''' Gewerberaum_Flaeche.
        ''' </summary>
        Dim Serverraum_Flaeche As Single
        Dim Gewerberaum_vorhanden As Boolean 'Editierbar
        Dim Gewerberaum_Flaeche As Single 'Editierbar Unterpunkt von Gewerberaum_vorhanden Editierbar
        Dim Nutzungsbezogen_Wert As Single

        ' Eingabeparameter, werden immer aus der Ui beladen
        Dim DIN13370 As VarDIN13370

        ''' <summary>
        ''' Pipe lengths are stored as one Single per suffix rather than as an array. Any code that
        ''' totals them has to name every field it includes.
        ''' </summary>
        Dim Heizung_Zweirohr_Aussen_Leitungslaenge_V As Single
        Dim Heizung_Zweirohr_Aussen_Leitungslaenge_S As Single
        Dim Heizung_Zweirohr_Aussen_Leitungslaenge_A As Single
        Dim Heizung_Zweirohr_Innen_Leitungslaenge_V As Single
        Dim Heizung_Zweirohr_Innen_Leitungslaenge_S As Single
        Dim Heizung_Zweirohr_Innen_Leitungslaenge_A As Single
        Dim Heizung_Einrohr_Leitungslaenge_V As Single
        Dim Heizung_Einrohr_Leitungslaenge_S As Single
        Dim Heizung_Einrohr_Leitungslaenge_A As Single
        Dim Heizung_Zweirohr_L_d As Single
        Dim Heizung_Einrohr_L_d As Single
        Dim Heizung_Zweirohr_L_max As Single
        Dim Heizung_Einrohr_L_max As Single
        Dim Heizung_P_Pumpe As Single

        Dim Warmwasser_mit_Zirkulation_Leitungslaenge_V As Single
        Dim Warmwasser_mit_Zirkulation_Leitungslaenge_S As Single
        Dim Warmwasser_ohne_Zirkulation_Leitungslaenge_V As Single
        Dim Warmwasser_ohne_Zirkulation_Leitungslaenge_S As Single
        Dim Warmwasser_ohne_Installationswand_Leitungslaenge_SL As Single
        Dim Warmwasser_mit_Installationswand_Leitungslaenge_SL As Single

        ''' <summary>
        ''' These hot-water values are plain Singles that start at 0 in a new zone.
        ''' </summary>
        Dim Warmwasser_Prueflaenge As Single
        Dim Warmwasser_L_max As Single
        Dim Warmwasser_V_s_sol As Single
        Dim Warmwasser_Kollektorflaeche_Flachkollektor As Single
        Dim Warmwasser_Kollektorflaeche_Roehrenkollektor As Single


        Dim Klima_L_max As Single  ' Wert aus Klimaanlage "Klymaleitung_zur_Potentialausgleichsschiene"
        '############################################################################################################
        Dim Nutzungsprofil_Normal As VarZonenNutzungsprofil
        Dim Nutzungsprofil_WE As VarZonenNutzungsprofil
        '############################################################################################################
        Dim Beleuchtung As VarBeleuchtung
        ''' <summary>
        ''' Warmwasser and Heizung are unbounded arrays and start as Nothing until sized.
        ''' Wohnungslueftung, by contrast, is a structure declared here and is copied together with
        ''' the zone.
        ''' </summary>
        Dim Warmwasser() As VarWarmwasser
        Dim Heizung() As VarHeizung
        Dim Luftaufbereitung As VarLuftaufbereitung
        Dim Klima As VarKlima
        Dim KWK As VarKWK
        Dim Wohnungslueftung As VarWohnungslueftung

        ''' <summary>
        ''' VarH_V_mech values exist for both Wohnungslueftung and Luftaufbereitung, each in a
        ''' Normal and a WE form, as four independent fields.
        ''' </summary>
        Dim Wohnungslueftung_Normal_Werte As VarH_V_mech
        Dim Wohnungslueftung_WE_Werte As VarH_V_mech
        Dim Luftaufbereitung_Normal_Werte As VarH_V_mech
        Dim Luftaufbereitung_WE_Werte As VarH_V_mech

        ''' <summary>
        ''' VarZonenRichtwerteWW is a structure declared here, so this value is copied along with
        ''' the zone.
        ''' </summary>
        Dim Nutzungsprofil_Warmwasser As VarZonenRichtwerteWW

        ''' <summary>
        ''' The opaque group has a single _vorh and _Flaeche, while each BEG level stores only its
        ''' own _zul, _Prozent and _Text. The transparent and Lichtband groups below repeat this
        ''' layout.
        ''' </summary>
        Dim Flaeche_Anteil As Single
        Dim Umfassungsflaeche As Single
        Dim Fensterflaechenanteil As Single
        Dim HT_vorh As Single
        Dim U_Durchschnitt_Opake_zul As Single
        Dim U_Durchschnitt_Opake_vorh As Single
        Dim U_Durchschnitt_Opake_Prozent As Single
        ''' <summary>
        ''' String fields start as Nothing. Joining them with &amp; treats Nothing as an empty
        ''' string, but calling .Length on them raises NullReferenceException.
        ''' </summary>
        Dim U_Durchschnitt_Opake_Text As String
        Dim U_Durchschnitt_Opake_Flaeche As Single
        Dim U_Durchschnitt_BEG_100_Opake_zul As Single
        Dim U_Durchschnitt_BEG_100_Opake_Prozent As Single
        Dim U_Durchschnitt_BEG_100_Opake_Text As String
        Dim U_Durchschnitt_BEG_85_Opake_zul As Single
        Dim U_Durchschnitt_BEG_85_Opake_Prozent As Single
        Dim U_Durchschnitt_BEG_85_Opake_Text As String
        Dim U_Durchschnitt_BEG_70_Opake_zul As Single
        Dim U_Durchschnitt_BEG_70_Opake_Prozent As Single
        Dim U_Durchschnitt_BEG_70_Opake_Text As String
        Dim U_Durchschnitt_BEG_55_Opake_zul As Single
        Dim U_Durchschnitt_BEG_55_Opake_Prozent As Single
        Dim U_Durchschnitt_BEG_55_Opake_Text As String
        Dim U_Durchschnitt_BEG_40_Opake_zul As Single
        Dim U_Durchschnitt_BEG_40_Opake_Prozent As Single
        Dim U_Durchschnitt_BEG_40_Opake_Text As String

        ' Transparente Flächen
        Dim U_Durchschnitt_Transparent_zul As Single
        ''' <summary>
        ''' This group uses the same field layout as the opaque group above, with one _vorh and
        ''' _Flaeche shared by all BEG levels.
        ''' </summary>
        Dim U_Durchschnitt_Transparent_vorh As Single
        Dim U_Durchschnitt_Transparent_Prozent As Single
        Dim U_Durchschnitt_Transparent_Text As String
        Dim U_Durchschnitt_Transparent_Flaeche As Single
        Dim U_Durchschnitt_BEG_100_Transparent_zul As Single
        Dim U_Durchschnitt_BEG_100_Transparent_Prozent As Single
        Dim U_Durchschnitt_BEG_100_Transparent_Text As String
        Dim U_Durchschnitt_BEG_85_Transparent_zul As Single
        Dim U_Durchschnitt_BEG_85_Transparent_Prozent As Single
        Dim U_Durchschnitt_BEG_85_Transparent_Text As String
        Dim U_Durchschnitt_BEG_70_Transparent_zul As Single
        Dim U_Durchschnitt_BEG_70_Transparent_Prozent As Single
        Dim U_Durchschnitt_BEG_70_Transparent_Text As String
        Dim U_Durchschnitt_BEG_55_Transparent_zul As Single
        Dim U_Durchschnitt_BEG_55_Transparent_Prozent As Single
        Dim U_Durchschnitt_BEG_55_Transparent_Text As String
        Dim U_Durchschnitt_BEG_40_Transparent_zul As Single
        Dim U_Durchschnitt_BEG_40_Transparent_Prozent As Single
        Dim U_Durchschnitt_BEG_40_Transparent_Text As String

        ' Lichtbänder

        Dim U_Durchschnitt_Lichtband_zul As Single
        Dim U_Durchschnitt_Lichtband_vorh As Single
        Dim U_Durchschnitt_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Lichtband_Text As String
        Dim U_Durchschnitt_Lichtband_Flaeche As Single
        Dim U_Durchschnitt_BEG_100_Lichtband_zul As Single
        Dim U_Durchschnitt_BEG_100_Lichtband_Prozent As Single
        Dim U_Durchschnitt_BEG_100_Lichtband_Text As String
        Dim U_Durchschnitt_BEG_85_Lichtband_zul As Single
        Dim U_Durchschnitt_BEG_85_Lichtband_Prozent As Single
        Dim U_Durchschnitt_BEG_85_Lichtband_Text As String
        Dim U_Durchschnitt_BEG_70_Lichtband_zul As Single
        Dim U_Durchschnitt_BEG_70_Lichtband_Prozent As Single
        Dim U_Durchschnitt_BEG_70_Lichtband_Text As String
        Dim U_Durchschnitt_BEG_55_Lichtband_zul As Single
        Dim U_Durchschnitt_BEG_55_Lichtband_Prozent As Single
        Dim U_Durchschnitt_BEG_55_Lichtband_Text As String
        Dim U_Durchschnitt_BEG_40_Lichtband_zul As Single
        Dim U_Durchschnitt_BEG_40_Lichtband_Prozent As Single
        Dim U_Durchschnitt_BEG_40_Lichtband_Text As String

        Dim Nutzungsprofil_Ein_Zonen_Modell As Single

        '############################################################################################################
        'Sollte Zonen anzeigen kein Zugriff
        Dim Bilanzinnentemperatur_Heiz_Normal As VarErgebnisse
        ''' <summary>
        ''' Bilanzinnentemperatur_Klima and Bilanzinnentemperatur_Heiz exist beside the Normal and
        ''' WE pairs as separate fields, and none is derived from the others here.
        ''' </summary>
        Dim Bilanzinnentemperatur_Heiz_WE As VarErgebnisse
        Dim Bilanzinnentemperatur_Kuehl_Normal As VarErgebnisse
        Dim Bilanzinnentemperatur_Kuehl_WE As VarErgebnisse
        Dim Bilanzinnentemperatur_Klima As VarErgebnisse
        Dim Bilanzinnentemperatur_Heiz As VarErgebnisse
        Dim Bilanzanteil_Normal As Single
        Dim Bilanzanteil_WE As Single
        ' BAUMASSNAHMEN VOLUMINA
        Dim H_T_D As Single
        Dim H_T_UWB As Single
        Dim H_T_iu As Single
        Dim H_T_z As Single
        Dim H_T_s As Single

        'Normal
        Dim H_V_inf_Normal As Single
        ''' <summary>
        ''' Each scalar, such as H_V_inf_Normal, has a separate _Monatswerte field of type
        ''' VarErgebnisse, and the structure does not keep the two in step. H_V_win_seasonal exists
        ''' only as VarErgebnisse values.
        ''' </summary>
        Dim H_V_inf_Normal_Monatswerte As VarErgebnisse
        Dim H_V_win_Normal As Single
        Dim H_V_win_Normal_Monatswerte As VarErgebnisse
        Dim H_V_win_seasonal_Normal As VarErgebnisse
        Dim H_V_win_seasonal_Normal_Monatswerte As VarErgebnisse
        Dim H_V_mech_Normal As Single
        Dim H_V_mech_Normal_Monatswerte As VarErgebnisse
        'WE
        Dim H_V_inf_WE As Single
        ''' <summary>
        ''' The WE block mirrors the Normal block field for field, so a change to one block's layout
        ''' needs the same change in the other.
        ''' </summary>
        Dim H_V_inf_WE_Monatswerte As VarErgebnisse
        Dim H_V_win_WE As Single
        Dim H_V_win_WE_Monatswerte As VarErgebnisse
        Dim H_V_win_seasonal_WE As VarErgebnisse
        Dim H_V_win_seasonal_WE_Monatswerte As VarErgebnisse
        Dim H_V_mech_WE As Single
        Dim H_V_mech_WE_Monatswerte As VarErgebnisse
        ' Zone
        Dim H_V_z As Single

        'Vorbemessung

        'Normal
        Dim Vorbemessung_H_V_inf_Normal As Single
        ''' <summary>
        ''' The Vorbemessung fields are a second, independent set of the H_V values without monthly
        ''' counterparts. Writing the main H_V fields leaves these unchanged.
        ''' </summary>
        Dim Vorbemessung_H_V_win_Normal As Single
        Dim Vorbemessung_H_V_win_seasonal_Normal As VarErgebnisse
        Dim Vorbemessung_H_V_mech_Normal As Single
        'WE
        Dim Vorbemessung_H_V_inf_WE As Single
        Dim Vorbemessung_H_V_win_WE As Single
        Dim Vorbemessung_H_V_win_seasonal_WE As VarErgebnisse
        Dim Vorbemessung_H_V_mech_WE As Single
        'Zone
        Dim Vorbemessung_H_V_z As Single

        Dim Vorbemessung_Q_h_b As VarErgebnisse
        ''' <summary>
        ''' Unlike its neighbours, this field is a VarErgebnisseBoolean, not a VarErgebnisse.
        ''' </summary>
        Dim Vorbemessung_Heizperiode_fuer_Lueftung As VarErgebnisseBoolean
        Dim Vorbemessung_Heizzeit_Normal As VarErgebnisse
        Dim Vorbemessung_Heizzeit_WE As VarErgebnisse

        Dim Tau As Single
        ''' <summary>
        ''' Sink and source values exist in heating, cooling and combined forms. There is a
        ''' Q_sink_Heiz, but no matching Q_source_Heiz field.
        ''' </summary>
        Dim Q_sink_Normal As VarQ_Sink
        Dim Q_sink_WE As VarQ_Sink
        Dim Q_source_Normal As VarQ_Source
        Dim Q_source_WE As VarQ_Source
        Dim Q_sink_Kuehl_Normal As VarQ_Sink
        Dim Q_sink_Kuehl_WE As VarQ_Sink
        Dim Q_source_Kuehl_Normal As VarQ_Source
        Dim Q_source_Kuehl_WE As VarQ_Source
        ' Klima + Heizung
        Dim Q_sink_Klima As VarQ_Sink  ' Q_g_Klima_h_sink
        Dim Q_source_Klima As VarQ_Source  ' Q_gn_Klima_c_sink
        Dim Q_sink_Heiz As VarQ_Sink

        ''' <summary>
        ''' The unregulated-gains sums are stored fields, not computed properties, so they only
        ''' reflect whatever was last written to them.
        ''' </summary>
        Dim Summe_ungeregelte_Waermeertraege_Source_Normal As VarErgebnisse
        Dim Summe_ungeregelte_Waermeertraege_Source_WE As VarErgebnisse
        Dim Summe_ungeregelte_Waermeertraege_Sink_Normal As VarErgebnisse
        Dim Summe_ungeregelte_Waermeertraege_Sink_WE As VarErgebnisse

        Dim delta_Q_C_b_Normal As VarErgebnisse
        Dim delta_Q_C_b_WE As VarErgebnisse

        'Heizung für keine Kühlung
        Dim Q_l_b_Normal As VarErgebnisse
        Dim Q_l_b_WE As VarErgebnisse

        Dim Q_vh_b_Normal As VarErgebnisse
        Dim Q_vh_b_WE As VarErgebnisse
        Dim Q_vc_b_Normal As VarErgebnisse
        Dim Q_vc_b_WE As VarErgebnisse

        ''' <summary>
        ''' Q_h_b sits beside its _Normal and _WE parts, and nothing here combines them, which
        ''' applies equally to Q_c_b.
        ''' </summary>
        Dim Q_h_b_Normal As VarErgebnisse
        Dim Q_h_b_WE As VarErgebnisse
        Dim Q_h_b As VarErgebnisse
        Dim Q_h_Zeitkonstante_Normal As VarErgebnisse
        Dim Q_h_Zeitkonstante_WE As VarErgebnisse
        Dim Q_h_Ausnutzungsgrad_Normal As VarErgebnisse
        Dim Q_h_Ausnutzungsgrad_WE As VarErgebnisse

        Dim Q_c_b_Normal As VarErgebnisse
        Dim Q_c_b_WE As VarErgebnisse
        Dim Q_c_b As VarErgebnisse
        Dim Q_c_Zeitkonstante_Normal As VarErgebnisse
        Dim Q_c_Zeitkonstante_WE As VarErgebnisse
        Dim Q_c_Ausnutzungsgrad_Normal As VarErgebnisse
        Dim Q_c_Ausnutzungsgrad_WE As VarErgebnisse

        ''' <summary>
        ''' The maxima are separate VarErgebnisse fields and are not derived from the Q_h_b or Q_c_b
        ''' values here.
        ''' </summary>
        Dim Q_h_max As VarErgebnisse
        Dim Q_c_max As VarErgebnisse

        'Ausfallzeiten
        Dim Heizzeit_Normal As VarErgebnisse
        ''' <summary>
        ''' Heating and cooling times are kept per side in independent VarErgebnisse fields.
        ''' </summary>
        Dim Heizzeit_WE As VarErgebnisse
        Dim Kuehlzeit_Normal As VarErgebnisse
        Dim Kuehlzeit_WE As VarErgebnisse

        ''' <summary>
        ''' These values also come in _Normal and _WE pairs, each side written on its own.
        ''' </summary>
        Dim d_h_rB_Normal As VarErgebnisse
        Dim d_h_rB_WE As VarErgebnisse
        Dim d_rv_mech_Normal As VarErgebnisse
        Dim d_rv_mech_WE As VarErgebnisse
        Dim t_h_rL_T_Normal As VarErgebnisse
        Dim t_h_rL_T_WE As VarErgebnisse

        ' nur für Dunkelflaute Prüfungen notwendig
        Dim Betriebstage_Normal As VarErgebnisse
        ''' <summary>
        ''' Operating days and hours per side are independent fields, and the hours are not derived
        ''' from the days.
        ''' </summary>
        Dim Betriebstage_WE As VarErgebnisse
        Dim Betriebsstunden_Normal As VarErgebnisse
        Dim Betriebsstunden_WE As VarErgebnisse

    End Structure

    ''' <summary>
    ''' All fields are strings, Singles, Integers or Booleans, so assigning one profile to another
    ''' copies every value in a single step. Strings are immutable, so sharing them between copies
    ''' cannot cause one copy to change another.
    ''' </summary>
    Public Structure VarZonenNutzungsprofil

        'Öffentliche Nutzparameter des Nutzungsprofil untereinander kopieren !!!

        'Öffentlich
        Dim Bezeichnung As String
        Dim Beschreibung As String
        ''' <summary>
        ''' The numbers are stored as text. String comparison therefore orders "10" before "9", so
        ''' numeric ordering needs a conversion first.
        ''' </summary>
        Dim Nummer_2018 As String
        Dim Nummer_2023 As String
        Dim Nutzungsprofil_XML_2018 As String
        Dim Nutzungsprofil_XML_2023 As String

        Dim Aktiv As Boolean
        Dim DIN As Boolean

        Dim Uebergeordnete_Nutzung As Boolean

        ''' <summary>
        ''' The von, bis and Summe values are three stored fields. Setting 7 and 18 does not turn
        ''' Summe into 11, and a span across midnight, such as 22 to 6, gives a negative plain
        ''' difference of -16. The RLT, Heizung and WLA triplets below behave the same way.
        ''' </summary>
        Dim Taegliche_Nutzungszeit_von As Single
        Dim Taegliche_Nutzungszeit_bis As Single
        Dim Taegliche_Nutzungszeit_Summe As Single
        Dim Jaehrliche_Nutzungstage As Single
        Dim Jaehrliche_Nutzungsstunden_Tag As Single
        Dim Jaehrliche_Nutzungsstunden_Nacht As Single
        Dim Taegliche_Betriebszeit_RLT_von As Single
        Dim Taegliche_Betriebszeit_RLT_bis As Single
        Dim Taegliche_Betriebszeit_RLT_Summe As Single
        Dim Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung As Single

        'NEU
        Dim Taegliche_Betriebszeit_Heizung_von As Single
        Dim Taegliche_Betriebszeit_Heizung_bis As Single
        Dim Taegliche_Betriebszeit_Heizung_Summe As Single
        Dim Taegliche_Betriebszeit_WLA_von As Single
        Dim Taegliche_Betriebszeit_WLA_bis As Single
        Dim Taegliche_Betriebszeit_WLA_Summe As Single


        Dim Nutzung_niedrige_Innentemperatur As Boolean
        Dim Raum_Solltemperatur_Heizung As Single
        Dim Minimaltemperatur_Auslegung_Heizung As Single
        Dim Temperaturabsenkung_reduzierter_Betrieb As Single
        Dim Raum_Solltemperatur_Kuehlung As Single 'Neu 26 Grad für TRY 1
        Dim Maximaltemperatur_Auslegung_Kuehlung As Single
        Dim Feuchteanforderung As Single

        ''' <summary>
        ''' These table selectors are Integers, unlike most numeric fields here, so Single values
        ''' need an explicit conversion under Option Strict On.
        ''' </summary>
        Dim Klimakennwerttabelle_2018 As Integer
        Dim Klimakennwerttabelle_1_2023 As Integer ' Minimale Aussentemperatur
        Dim Klimakennwerttabelle_2_2023 As Integer ' Maximale Aussentemperatur

        Dim keine_Kuehlfunktion_Referenzgebaeude As Boolean

        ''' <summary>
        ''' The air-flow values are stored side by side, and the structure does not pick one of
        ''' them.
        ''' </summary>
        Dim Luftvolumenstrom_personenbezogen As Single
        Dim Luftvolumenstrom_flaechenbezogen As Single
        Dim Luftvolumenstrom_Luftwechsel_von As Single
        Dim Luftvolumenstrom_Luftwechsel_bis As Single
        Dim Luftvolumenstrom_Luftwechsel_Luft_von As Single
        Dim Luftvolumenstrom_Luftwechsel_Luft_bis As Single
        Dim Luftvolumenstrom_Luftwechsel As Single
        Dim Mindestaußenluftvolumenstrom_Gebaeude As Single
        Dim Relative_Abwesenheit_RLT As Single
        Dim Teilbetriebsfaktor_Gebaeudebetriebszeit As Single

        ''' <summary>
        ''' Each maintenance level has its own field. Stepping a level up or down means choosing
        ''' another field, not changing a number.
        ''' </summary>
        Dim Wartungswert_der_Beleuchtung_erforderlich As Single
        Dim Wartungswert_minus_1_Stufe_der_Beleuchtung As Single
        Dim Wartungswert_plus_1_Stufe_der_Beleuchtung As Single
        Dim Wartungswert_plus_2_Stufe_der_Beleuchtung As Single
        Dim Hoehe_der_Nutzebene As Single
        Dim Minderungsfaktor As Single
        Dim relative_Abwesenheit As Single
        Dim Raumindex As Single
        Dim Minderungsfaktor_Betriebszeit As Single

        Dim Anpassungsfaktor_vertikaler_Flaechen As Single


        ''' <summary>
        ''' Low, medium and high values are kept in separate fields. Code choosing a level has to
        ''' branch to the matching field.
        ''' </summary>
        Dim Belegungsdichte_gering As Single
        Dim Belegungsdichte_mittel As Single
        Dim Belegungsdichte_hoch As Single
        Dim Intern_Personen_Vollnutzung As Single
        Dim Intern_Personen_tief As Single
        Dim Intern_Personen_mittel As Single
        Dim Intern_Personen_hoch As Single
        Dim Intern_Arbeitshilfen_Vollnutzung As Single
        Dim Intern_Arbeitshilfen_tief As Single
        Dim Intern_Arbeitshilfen_mittel As Single
        Dim Intern_Arbeitshilfen_hoch As Single
        Dim Intern_Waermezufuhr_Personen_tief As Single
        Dim Intern_Waermezufuhr_Personen_mittel As Single
        Dim Intern_Waermezufuhr_Personen_hoch As Single
        Dim Intern_Waermezufuhr_Arbeitshilfen_tief As Single
        Dim Intern_Waermezufuhr_Arbeitshilfen_mittel As Single
        Dim Intern_Waermezufuhr_Arbeitshilfen_hoch As Single
        Dim Intern_Waermezufuhr_tief As Single
        Dim Intern_Waermezufuhr_mittel As Single
        Dim Intern_Waermezufuhr_hoch As Single
        ''' <summary>
        ''' The automation letters A to D each have their own Summand_Automationsgrad and f_adapt
        ''' field instead of an array, so choosing one by letter needs an explicit Select Case or If
        ''' chain.
        ''' </summary>
        Dim Summand_Automationsgrad_D As Single
        Dim Summand_Automationsgrad_C As Single
        Dim Summand_Automationsgrad_B As Single
        Dim Summand_Automationsgrad_A As Single
        Dim f_adapt_D As Single
        Dim f_adapt_C As Single
        Dim f_adapt_B As Single
        Dim f_adapt_A As Single
        Dim Intern_WB_Waermequelle As Single

        ''' <summary>
        ''' There are three fields for each kind of air change, one per control mode. The
        ''' Anlagenluftwechsel group below follows the same pattern.
        ''' </summary>
        Dim Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt As Single
        Dim Mindestaussenluftwechsel_Bedarfsgefuehrt As Single
        Dim Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt As Single

        Dim Anlagenluftwechsel_nicht_Bedarfsgefuehrt As Single
        Dim Anlagenluftwechsel_Bedarfsgefuehrt As Single
        Dim Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt As Single

        ' 101020
        Dim Anteil_mitbeheizte_Flaeche As Single

    End Structure

    ''' <summary>
    ''' The selection codes _Art are Singles kept beside their numeric values. Nutzungsbezogen_Wert
    ''' is independent of Nutzungsbezogen_Art.
    ''' </summary>
    Public Structure VarZonenRichtwerteWW
        Dim Aktiv As Boolean
        Dim DIN As Boolean
        Dim Bezeichnung As String
        Dim Anwendung As String
        Dim Nutzungsbezogen_Wert As Single ' Editierbar
        Dim Nutzungsbezogen_Art As Single
        Dim Flaechenbezogen_Wert As Single
        Dim Flaechenbezogen_Art As Single
        ''' <summary>
        ''' The count is held as a Single, so a whole number must be converted explicitly if it is
        ''' moved into an Integer.
        ''' </summary>
        Dim Anzahl_Spitzenzapfungen As Single
    End Structure



    ''' <summary>
    ''' Nummer is a Single. Integers above 16777216 are not all exact in Single; for example,
    ''' 16777217 is stored as 16777216.
    ''' </summary>
    Public Structure VarZuweisung
        Dim Gruppe As String
        Dim Nummer As Single
        Dim Bezeichnung As String
        Dim Flaeche As Single
        ''' <summary>
        ''' Himmelsrichtung is free text, so = compares it with Option Compare Binary unless the
        ''' project sets Option Compare Text. Under Binary, "Nord" and "nord" are not equal.
        ''' </summary>
        Dim Himmelsrichtung As String
    End Structure

End Class
