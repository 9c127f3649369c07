' Declares the value-type records that the building-energy calculation fills and reads: component
' inputs and results, lighting inputs and results, compliance assessments, renewable-energy
' shares, energy-certificate fields, company data and ventilation results. Almost every
' time-dependent quantity uses VarErgebnisse, which holds a Jahr value plus twelve month fields,
' so most result structures nest it. Many structures carry a parallel set of fields ending in
' _Referenz or _Referenzgebaeude next to the actual values, and code that fills one set normally
' has to fill the matching twin for comparisons to line up. Because these are Structures,
' assigning one to another copies every scalar and nested structure field. Array fields such as
' Prozent, Schichtaufbau or the EE2024 tables are still shared by reference after a copy, and they
' stay Nothing until dimensioned.
Partial Public Class Class_Structure

    ''' <summary>
    ''' Groups one TWD component's geometry, thermal and optical inputs, its display texts and its
    ''' computed results; the result block from UA to Solar_Ergebnisse is repeated in the *_Referenz
    ''' fields for the reference calculation.
    ''' </summary>
    Structure VarBTTWD
        Dim Bezeichnung As String                   ' Bezeichnung des Bauteils
        ''' <summary>
        ''' A new instance starts with Aktiv = False, like every Boolean here, so a component must
        ''' be switched on explicitly.
        ''' </summary>
        Dim Aktiv As Boolean                        ' Aktivität des Bauteils
        Dim Flaeche As Single                       ' Fläche des TWD
        ''' <summary>
        ''' The entered expression is kept as text next to the numeric Flaeche; the structure does
        ''' not link the two, so code that changes one has to update the other.
        ''' </summary>
        Dim Flaeche_Formel As String                ' Formel zur Berechnung der Flaeche
        Dim UWert As Single                         ' U-Wert des TWD
        Dim UeWert As Single                        ' U-Wert des Fensters
        ''' <summary>
        ''' FX and Faktor_Fx are separate fields with no link between them; set and read the one the
        ''' calculation in question uses.
        ''' </summary>
        Dim FX As Single                            ' Korrekturfaktor bei der U-Wert Dachfenster Berechnung
        ''' <summary>
        ''' Numeric form of the orientation; the text forms live in Himmelsrichtung_Kurz and
        ''' Himmelsrichtung_Lang and are not derived from this value by the structure.
        ''' </summary>
        Dim Himmelsrichtung As Single               ' Himmelsrichtung für Strahlungsberechnungen
        Dim RSI As Single                           ' Wärmeübergangswiderstand innen
        Dim RSE As Single                           ' Wärmeübergangswiderstand außen
        Dim Faktor_Fx As Single                     ' Faktor fx für die U-Wert Berechnung nach DIN EN ISO 10077
        Dim Oberflaeche As Single                   ' Die Materialart der Oberfläche (hell / dunkel)
        ''' <summary>
        ''' These coefficients are plain Single values with no range check here, so any bound has to
        ''' be applied by the code that assigns them.
        ''' </summary>
        Dim Absorptionskoeffizient As Single        ' Absorptionskoeffizient (Strahlungskurve)
        Dim Emissionsgrad As Single                 ' Emissionsgrad
        Dim Formfaktor As Single                    ' Formfaktor (5.2-16)
        Dim Energiedurchlassgrad As Single
        Dim Abstralungskoeffizient As Single        ' Gesamter Abstrahlungskoeffizient (5.2-12)
        Dim Temperaturdifferenz As Single           ' Temperaturdifferenz (5.2-12)
        Dim Verschattung As Single                  ' Verschattung (5.2-12)
        Dim Rahmenanteil As Single                  ' Die Correktur des Fensterflächenanteils (5.2-6)
        Dim Berechnung_Fensterflaechenanteil As Boolean

        ''' <summary>
        ''' The text fields from here to Zone_Bauteillage_Lang default to Nothing, not to an empty
        ''' string, in a new instance.
        ''' </summary>
        Dim Himmelsrichtung_Kurz As String          ' Kurzform der Himmelsrichtung
        Dim Himmelsrichtung_Lang As String          ' Langform der Himmelsrichtung
        Dim Absorptionsgrad_Lang As String
        Dim Bezeichnungszusatz As String            ' Bezeichnung_Zusatz
        Dim Nutzungsart_Lang As String              ' Langform der Nutzungsart
        Dim Zone_Bauteillage_Lang As String         ' Stores the location of the component within the building zone. Zone_Bauteillage_Mapping 

        ''' <summary>
        ''' Results for the actual component; UA, UA_UWB, FXUA and FXUA_UWB each have a _Referenz
        ''' twin below, so a new result field here normally needs a matching reference field.
        ''' </summary>
        Dim UA As Single
        Dim UA_UWB As Single
        Dim FXUA As Single
        Dim FXUA_UWB As Single
        ''' <summary>
        ''' Nested monthly/yearly solar results; copying the VarBTTWD value copies this nested
        ''' structure with it.
        ''' </summary>
        Dim Solar_Ergebnisse As VarErgebnisse

        ' Wert der Referenzberechnung
        Dim UWert_Referenz As Single
        ''' <summary>
        ''' The reference twins keep the same order as the actual-value block above (UA, UA_UWB,
        ''' FXUA, FXUA_UWB, solar results), which keeps paired assignments easy to check.
        ''' </summary>
        Dim UA_Referenz As Single
        Dim UA_UWB_Referenz As Single
        Dim FXUA_Referenz As Single
        Dim FXUA_UWB_Referenz As Single
        ''' <summary>
        ''' Reference counterpart of Solar_Ergebnisse, a VarErgebnisse like the actual-value one.
        ''' </summary>
        Dim Solar_Ergebnisse_Referenz As VarErgebnisse

    End Structure

    ''' <summary>
    ''' Holds the correction factors for one sunspace plus its solar gains as VarErgebnisse, one per
    ''' compass direction and two more for Qsi and Qs_Gesamt.
    ''' </summary>
    Structure VarBTWintergarten
        Dim Bezeichnung As String             ' Bezeichnung
        Dim Aktiv As Boolean                  ' Aktivität
        Dim Faktor_F_S_e As Single            ' Die Rahmenverschattung
        Dim Faktor_F_C_e As Single            ' Der Rahmenabminderungsfaktor
        Dim Faktor_F_F_e As Single            ' Der Abminderungsfaktor des nicht durchsichtigen Rahmen (Abminderungsfaktor)
        Dim Faktor_F_W_e As Single            ' Schrägverglasungsfaktor
        Dim Faktor_g_e As Single              ' Fester Faktor aus der Tabelle
        Dim Faktor_F_x As Single              ' Der Reduktionsfaktor der nicht senkrechten Verglasung x

        ''' <summary>
        ''' The eight directional fields run Nord, Nord_West, West, Sued_West, Sued, Sued_Ost, Ost,
        ''' Nord_Ost; code that loops over directions has to follow this order when mapping to them.
        ''' </summary>
        Dim Qsd_Nord As VarErgebnisse
        Dim Qsd_Nord_West As VarErgebnisse
        Dim Qsd_West As VarErgebnisse
        Dim Qsd_Sued_West As VarErgebnisse
        Dim Qsd_Sued As VarErgebnisse
        Dim Qsd_Sued_Ost As VarErgebnisse
        Dim Qsd_Ost As VarErgebnisse
        Dim Qsd_Nord_Ost As VarErgebnisse
        Dim Qsi As VarErgebnisse
        ''' <summary>
        ''' Stored value only; the structure does not total the directional fields or Qsi into it,
        ''' so whoever fills the others must also fill this one.
        ''' </summary>
        Dim Qs_Gesamt As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Collects one VarBauteilwerte per component category; ten categories hold actual values (Raum
    ''' through TWD) and eight of them have a _Referenzgebaeude twin, while Raum and TWD have none.
    ''' </summary>
    Structure VarBauteilErgebnisse
        Dim Raum As VarBauteilwerte
        Dim Wand As VarBauteilwerte
        Dim Fenster As VarBauteilwerte
        Dim Sohle As VarBauteilwerte
        Dim Decke As VarBauteilwerte
        Dim Dach As VarBauteilwerte
        Dim Dachfenster As VarBauteilwerte
        Dim Keller As VarBauteilwerte
        Dim Abseite As VarBauteilwerte
        Dim TWD As VarBauteilwerte ' Transparente Wärmedämmung (TWD)
        ''' <summary>
        ''' Reference-building twins follow the same category order as the actual-value block from
        ''' Wand to Abseite.
        ''' </summary>
        Dim Wand_Referenzgebaeude As VarBauteilwerte
        Dim Fenster_Referenzgebaeude As VarBauteilwerte
        Dim Sohle_Referenzgebaeude As VarBauteilwerte
        Dim Decke_Referenzgebaeude As VarBauteilwerte
        Dim Dach_Referenzgebaeude As VarBauteilwerte
        Dim Dachfenster_Referenzgebaeude As VarBauteilwerte
        Dim Keller_Referenzgebaeude As VarBauteilwerte
        Dim Abseite_Referenzgebaeude As VarBauteilwerte
    End Structure

    ''' <summary>
    ''' Describes one layered construction: a type code, heat-transfer resistances, U-values, the
    ''' layer grid, climate conditions and the assignment list, all under one Bezeichnung.
    ''' </summary>
    Structure VarBauteilaufbauten
        ''' <summary>
        ''' Stored as Single although the codes are whole numbers; Single represents small integers
        ''' exactly, so comparing Typ = 1 or Typ = 2 is reliable.
        ''' </summary>
        Dim Typ As Single                            ' 1 = U-Wert,  2 = U-Wert mit fixem Anteil
        Dim DIN_Norm_4108_3 As Single                ' Werte aus der DIN Norm 4108_3
        Dim Bezeichnung As String                    ' Bezeichnung des Bauteils
        Dim Aktiv As Boolean                         ' Für Variantenvergleiche werden nur die aktiven Bauteilaufbauten berechnet.
        Dim UWert As Single                          ' Berechneter U-Wert bei der Standrechnung von Fenstern und TWD, oder von der Firma vorgegebener Wert für Innovative Knoten die Bauteile
        ''' <summary>
        ''' UWert and UWert_Zuschlag are separate fields; Check_ohne_Glaserdiagram below selects
        ''' which of the two is used.
        ''' </summary>
        Dim UWert_Zuschlag As Single                 ' U-Wert mit Wärmebrückenzuschlag
        Dim RSEWert As Single
        Dim RSIWert As Single                        ' Inneren Wärmedurchgangswiderstand
        Dim Check_ohne_Glaserdiagram As Boolean      ' wenn das Bauteil ohne Glaserdiagram berechnet werden soll, wird diese Option aktiviert. Damit wird immer der UWert_Zuschlag verwendet
        ''' <summary>
        ''' Dynamic array that is Nothing until ReDim; after copying the structure both copies refer
        ''' to the same array, so editing one copy's elements changes the other.
        ''' </summary>
        Dim Prozent() As Single                      ' 1 = Prozentanteil    
        ''' <summary>
        ''' Two-dimensional array with no bounds fixed by the declaration; ReDim sets them, and
        ''' ReDim Preserve can only resize the last dimension.
        ''' </summary>
        Dim Schichtaufbau(,) As VarSchichtaufbau     ' Schichtaufbau des Bauteils
        ''' <summary>
        ''' Klima and Klima_2010 are two independent climate records; neither is filled from the
        ''' other by the structure.
        ''' </summary>
        Dim Klima As VarKlimaBedingungen             ' Schlagregenkoeffizient nach DIN 4108-3
        Dim Klima_2010 As VarKlimaBedingungen        ' Schlagregenkoeffizient nach DIN 4108-3
        ''' <summary>
        ''' Like Prozent and Schichtaufbau, this array is shared between copies and must be
        ''' dimensioned before its elements are written.
        ''' </summary>
        Dim Zuweisung() As VarZuweisung              ' Zuweisung der Bauteile zueinander, bzw. der Bauteilschichten zu den Temperaturbändern
        Dim Bemerkung As String
        ''' <summary>
        ''' Bauteil_ID is numeric, CAD_ID is text; a Single holds whole numbers exactly only up to
        ''' 16,777,216, so IDs stay distinct within that range.
        ''' </summary>
        Dim Bauteil_ID As Single
        Dim CAD_ID As String
    End Structure

    ''' <summary>
    ''' Aggregated values for one component category or room: gross and net areas, the UA-family
    ''' sums split into exterior and interior parts, an average U-value and volumes; all are Single
    ''' and read 0 when nothing was added.
    ''' </summary>
    Structure VarBauteilwerte
        Dim Flaeche As Single               ' Bruttofläche des Bauteils                     (5.2.6)
        Dim Nettoflaeche As Single          ' Netto Fläche des Bauteils                     (5.2.6)
        ''' <summary>
        ''' Nutzflaeche stands next to the gross and net areas but is not derived from them here.
        ''' </summary>
        Dim Nutzflaeche As Single
        Dim UA As Single                    ' Wärmedurchgangskoeffizient Außenbauteil       (5.3.3)
        Dim FXUA As Single                  ' reduzierter Wärmedurchgangskoeffizient        (5.2.18)
        Dim FXUA_UWB As Single
        Dim UWB As Single                   ' Wärmebrückenzuschlag                          (5.2.13)
        ''' <summary>
        ''' The area breakdown fields (Umfassungsflaeche, Aussenwandflaeche, Fensterflaeche,
        ''' Tuerflaeche) are filled independently; nothing forces them to add up to Flaeche.
        ''' </summary>
        Dim Umfassungsflaeche As Single        ' Umfassungsfläche
        Dim Aussenwandflaeche As Single
        Dim Fensterflaeche As Single
        Dim Tuerflaeche As Single
        ''' <summary>
        ''' Exterior and interior parts are kept apart in parallel fields (UA, FXUA, FXUA_UWB for
        ''' each side), so a combined total has to be formed by the code that reads them.
        ''' </summary>
        Dim UA_Aussenbauteile As Single
        Dim FXUA_Aussenbauteile As Single
        Dim FXUA_UWB_Aussenbauteile As Single
        ''' <summary>
        ''' Extra exterior result next to FXUA_UWB_Aussenbauteile; the two are separate fields.
        ''' </summary>
        Dim FXUA_UWB_HT_EnEV As Single
        Dim Flaeche_Innenbauteile As Single
        Dim UA_Innenbauteile As Single
        Dim FXUA_Innenbauteile As Single
        Dim FXUA_UWB_Innenbauteile As Single
        ''' <summary>
        ''' Stored result only; no division is done here, so a category with zero area simply leaves
        ''' it at 0 unless the filling code sets it.
        ''' </summary>
        Dim U_Wert_Durchschnitt As Single
        ''' <summary>
        ''' Gross and net volumes are stored separately and are not derived from the areas above.
        ''' </summary>
        Dim Bruttovolumen As Single
        Dim Nettovolumen As Single
    End Structure

    ''' <summary>
    ''' One lighting zone: method codes, presence detection, up to three area shares each with its
    ''' own lighting and lamp type, and monthly results for the actual and the reference case.
    ''' </summary>
    Structure VarBeleuchtung
        Dim Bezeichnung As String
        Dim Aktiv As Boolean
        ''' <summary>
        ''' Berechnungsart, Bewertungsleistung and Kontrollsystem are numeric codes stored as
        ''' Single; whole-number codes compare exactly.
        ''' </summary>
        Dim Berechnungsart As Single            ' Berechnungsart
        Dim Bewertungsleistung As Single        ' Bewertungsleistung
        Dim Praesenzmelder As Boolean           ' Wahlschalterfeld für Präsenzmelder: True = Ja oder False = Nein
        Dim Kontrollsystem As Single            ' Berechnung des Kontrollsystem mit Tageslichtabhängigkeit Kontrollsystem
        ''' <summary>
        ''' The three Anteil fields are independent percentages; nothing here makes them sum to 100,
        ''' so a split such as 60 + 30 + 10 has to be kept consistent by the caller, and an unused
        ''' slot stays 0.
        ''' </summary>
        Dim Anteil_1 As Single                  ' Flächenanteil     0,0 to 100,0 [%]
        Dim Beleuchtungsart_1 As Single         ' Beleuchtungsart
        Dim Lampenart_1 As Single               ' nur bei Fremddaten                                                 P_Beleuchtung_Lampenart
        Dim Anteil_2 As Single                  ' Flächenanteil     0,0 to 100,0 [%]
        Dim Beleuchtungsart_2 As Single         ' Beleuchtungsart
        Dim Lampenart_2 As Single               ' nur bei Fremddaten
        Dim Anteil_3 As Single                  ' Flächenanteil     0,0 to 100,0 [%]
        Dim Beleuchtungsart_3 As Single         ' Beleuchtungsart
        Dim Lampenart_3 As Single               ' nur bei Fremddaten
        Dim Referenzanlage As Single            ' Referenzanlage: Definition des in der Berechnung hinterlegten Referenzgebäudes (z.B. WSchV 82),
        ' das als Verlgeichswert bei der Berechnung herangezogen wird.
        Dim Monatsverteilung As Single
        ''' <summary>
        ''' Area of the lighting zone as a single value, separate from the percentage shares.
        ''' </summary>
        Dim Flaeche As Single
        ''' <summary>
        ''' Each actual result from Q_l_b to Q_l_p has a _Referenzgebaeude twin below, and Q_l_p
        ''' plus its reference twin each have an _ohne_Abschlag companion as well.
        ''' </summary>
        Dim Q_l_b As VarErgebnisse
        Dim Q_l_f_BW As VarErgebnisse
        Dim Q_l_f_HW As VarErgebnisse
        Dim Q_l_p As VarErgebnisse
        ''' <summary>
        ''' Separate field next to Q_l_p; the structure does not derive one from the other.
        ''' </summary>
        Dim Q_l_p_ohne_Abschlag As VarErgebnisse
        Dim Q_l_b_Referenzgebaeude As VarErgebnisse
        Dim Q_l_f_BW_Referenzgebaeude As VarErgebnisse
        Dim Q_l_f_HW_Referenzgebaeude As VarErgebnisse
        Dim Q_l_p_Referenzgebaeude As VarErgebnisse
        Dim Q_l_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Dim Q_l_p_KfW As VarErgebnisse                                          ' Wert für KfW-Nachweis
        ''' <summary>
        ''' Reference counterpart of Q_l_p_KfW; it is filled independently of
        ''' Q_l_p_Referenzgebaeude.
        ''' </summary>
        Dim Q_l_p_Referenzgebaeude_KfW As VarErgebnisse
    End Structure

    ''' <summary>
    ''' Each detail value is paired with an _Aktiv Boolean that defaults to False, so the value
    ''' beside it stays inactive until the flag is set.
    ''' </summary>
    Structure VarBeleuchtungDetailwerte
        Dim Nutzenergiebedarf_Aktiv As Boolean
        Dim Nutzenergiebedarf As VarErgebnisse
        Dim Tageslichtbereich_Aktiv As Boolean
        ''' <summary>
        ''' Both areas are in square metres, as the comments say, and hold 0 until assigned.
        ''' </summary>
        Dim Tageslichtbereich_ATL As Single         ' Fläche [m²]
        Dim Tageslichtbereich_AKTL As Single        ' Fläche [m²]
        Dim Tageslichtversorgungsfaktor_Aktiv As Boolean
        ''' <summary>
        ''' Two plain factors with no range enforced here; only the first has an _Aktiv flag.
        ''' </summary>
        Dim Tageslichtversorgungsfaktor As Single
        Dim Beleuchtungskontrollsystemfaktor As Single
    End Structure

    ''' <summary>
    ''' Keeps lighting results for two parallel variants, _Normal and _WE: four monthly
    ''' VarErgebnisse per variant plus nine scalar intermediate values per variant, from p_j to
    ''' Q_l_b.
    ''' </summary>
    Structure VarBeleuchtungErgebnisse
        Dim Q_l_b_Normal As VarErgebnisse                  ' für 18599 V-40 AMEV
        Dim Q_l_b_WE As VarErgebnisse
        Dim Q_l_f_BW_Normal As VarErgebnisse
        Dim Q_l_f_BW_WE As VarErgebnisse
        Dim Q_l_f_HW_Normal As VarErgebnisse
        Dim Q_l_f_HW_WE As VarErgebnisse
        Dim Q_l_p_Normal As VarErgebnisse
        Dim Q_l_p_WE As VarErgebnisse
        ''' <summary>
        ''' Two areas as single values, stored apart from the variant-specific fields.
        ''' </summary>
        Dim A_TL As Single
        Dim A_KTL As Single
        Dim Q_l_b_Normal_p_j As Single                  ' Wie oft wird die Lampe im laufe Jahres angeschaltet
        ''' <summary>
        ''' The _Normal scalars from F_Prae to Q_l_b mirror the _WE scalars field for field, so a
        ''' new intermediate value needs adding in both lists.
        ''' </summary>
        Dim Q_l_b_Normal_F_Prae As Single
        Dim Q_l_b_Normal_C_TL_Vers As Single
        Dim Q_l_b_Normal_C_TL_kon As Single
        Dim Q_l_b_Normal_F_TL As Single
        Dim Q_l_b_Normal_t_eff_Tag_TL As Single
        Dim Q_l_b_Normal_t_eff_Tag_KTL As Single
        Dim Q_l_b_Normal_t_eff_Nacht As Single
        ''' <summary>
        ''' Scalar field separate from the monthly Q_l_b_Normal structure above; the two are not
        ''' synchronised by the structure.
        ''' </summary>
        Dim Q_l_b_Normal_Q_l_b As Single
        ''' <summary>
        ''' Start of the _WE intermediate values, in the same order as the _Normal block.
        ''' </summary>
        Dim Q_l_b_WE_p_j As Single                  ' Wie oft wird die Lampe im laufe Jahres angeschaltet
        Dim Q_l_b_WE_F_Prae As Single
        Dim Q_l_b_WE_C_TL_Vers As Single
        Dim Q_l_b_WE_C_TL_kon As Single
        Dim Q_l_b_WE_F_TL As Single
        Dim Q_l_b_WE_t_eff_Tag_TL As Single
        Dim Q_l_b_WE_t_eff_Tag_KTL As Single
        Dim Q_l_b_WE_t_eff_Nacht As Single
        Dim Q_l_b_WE_Q_l_b As Single
    End Structure

    ''' <summary>
    ''' Stores the results of several compliance checks; each check keeps a _zul value, a _vorh
    ''' value, a _Prozent figure and a _Bewertung_Text, and nested KfW and EE2024 records extend it.
    ''' </summary>
    Structure VarBewertung
        ' Transmissionswärmeverlust
        Dim HT_zul As Single
        ''' <summary>
        ''' A second HT assessment with its own _zul, text and percentage; it shares HT_vorh with
        ''' the first one.
        ''' </summary>
        Dim HT_zul_2 As Single
        Dim HT_vorh As Single
        Dim HT_Bewertung_Text As String
        Dim HT_Bewertung_Text_2 As String                   ' die zweite Bewertung vom Ht spezifische Transmissionswärmeverlust
        Dim HT_Prozent As Single
        Dim HT_Prozent_2 As Single                          ' der zweite Prozentsatz vom Ht spezifische Transmissionswärmeverlust

        ' Pimärenergiebedarf
        Dim Q_p_zul_Jahr As Single
        ''' <summary>
        ''' Primary-energy check laid out like the HT check: Q_p_zul_Jahr, Q_p_vorh_Jahr, a text and
        ''' a percentage.
        ''' </summary>
        Dim Q_p_vorh_Jahr As Single
        Dim Q_p_Bewertung_Text As String
        Dim Q_p_Prozent As Single

        ''' <summary>
        ''' Nested structures are copied with VarBewertung, but the two-dimensional arrays inside
        ''' EE2024 remain shared between copies.
        ''' </summary>
        Dim KfW As VarKfWBewertung

        Dim EE2024 As VarEE2024Bewertung 'Neue erneuerbare Energien 2024

        ' U-Wert Prüfung
        Dim U_Durchschnitt_Erfuellt As Boolean

        ''' <summary>
        ''' Nine blocks of six fields follow, one for each combination of Solltemp 1 to 3 with Opak,
        ''' Transparent and Lichtband; each block holds a zone count, a component area, _zul, _vorh,
        ''' _Prozent and a text, and the zone count is a Single.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak As Single
        Dim U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_vorh As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_Prozent As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text As String

        Dim U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent As Single
        Dim U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_vorh As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_Prozent As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_Bewertung_Text As String

        Dim U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_vorh As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_Bewertung_Text As String

        ''' <summary>
        ''' Same six-field layout as the Solltemp_1 blocks, here for Solltemp_2.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak As Single
        Dim U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_vorh As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_Prozent As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_Bewertung_Text As String

        Dim U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent As Single
        Dim U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_vorh As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_Prozent As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_Bewertung_Text As String

        Dim U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_vorh As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_Bewertung_Text As String

        ''' <summary>
        ''' Same six-field layout again, for Solltemp_3.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak As Single
        Dim U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_vorh As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_Prozent As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_Bewertung_Text As String

        Dim U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent As Single
        Dim U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_vorh As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_Prozent As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_Bewertung_Text As String

        Dim U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_vorh As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_Bewertung_Text As String

        ''' <summary>
        ''' Summary over all zones; the _erfuellt fields are Single counts or values, not Booleans,
        ''' and are kept separately from U_Durchschnitt_Erfuellt.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_vorh As Single
        Dim U_Durchschnitt_Zonen_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_Opake_Prozent As Single
        Dim U_Durchschnitt_Zonen_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_Transparent_Prozent As Single
        Dim U_Durchschnitt_Zonen_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Zonen_Bewertung_Text As String

        'Vergleichswerte
        Dim HT_Neubau_Jahr As Single ' Transmissionswärmeverlust Neubau Jahr
        ''' <summary>
        ''' Comparison values are stored as yearly scalars in Neubau/Altbau pairs for HT, Q_p, Q_f
        ''' and CO2.
        ''' </summary>
        Dim HT_Altbau_Jahr As Single ' Transmissionswärmeverlust Altbau Jahr
        Dim Q_p_Neubau_Jahr As Single
        Dim Q_p_Altbau_Jahr As Single
        Dim Q_f_Neubau_Jahr As Single
        Dim Q_f_Altbau_Jahr As Single
        ''' <summary>
        ''' Q_f_vorh_Jahr and Q_f_zul_Jahr sit next to the split values Q_f_Waerme_Jahr and
        ''' Q_f_Hilfe_Jahr; nothing here sums the split values.
        ''' </summary>
        Dim Q_f_vorh_Jahr As Single
        Dim Q_f_zul_Jahr As Single
        Dim Q_f_Waerme_Jahr As Single
        Dim Q_f_Hilfe_Jahr As Single
        ''' <summary>
        ''' The class is stored as text, not as a code.
        ''' </summary>
        Dim Energieeffizienzklasse As String
        Dim CO2_vorh_Jahr As Single
        Dim CO2_zul_Jahr As Single
        Dim CO2_Neubau_Jahr As Single
        Dim CO2_Altbau_Jahr As Single
        ''' <summary>
        ''' The Strom_* fields are monthly VarErgebnisse, so each keeps a Jahr value plus twelve
        ''' months rather than one figure.
        ''' </summary>
        Dim Strom_PV_Q_f_vorh As VarErgebnisse ' Bewertung Anlagentechnik Deckung Q_f vorhanden durch Strom und PV
        Dim Strom_PV_Q_p_vorh As VarErgebnisse ' Bewertung Anlagentechnik Deckung Q_p vorhanden durch Strom und PV
        Dim Strom_PV_Q_f_vorh_KfW As VarErgebnisse ' Bewertung Anlagentechnik Deckung Q_f vorhanden durch Strom und PV, KfW spezifisch
        Dim Strom_PV_Q_p_vorh_KfW As VarErgebnisse ' Bewertung Anlagentechnik Deckung Q_p vorhanden durch Strom und PV. KfW spezifisch
        Dim Strom_Q_p_vorh_EE_Klasse As VarErgebnisse ' Bewertung Anlagentechnik durch Strom und PV, EE Wärme Klasse
        ''' <summary>
        ''' Strom_PV_max, _HZ, _TWW, _LT and _K hold ratios for different demands; each is filled on
        ''' its own.
        ''' </summary>
        Dim Strom_PV_max As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen PV Leistung und max Leistung
        Dim Strom_PV_HZ As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen PV Leistung und Q_h_b
        Dim Strom_PV_TWW As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen PV Leistung und Q_w_b
        Dim Strom_PV_LT As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen PV Leistung und Q_th_b
        Dim Strom_PV_K As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen PV Leistung und Q_k_b

        ''' <summary>
        ''' The Strom_EE_* group repeats the first three PV ratios (max, HZ, TWW) without LT and K.
        ''' </summary>
        Dim Strom_EE_max As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen EE Leistung und max Leistung
        Dim Strom_EE_HZ As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen EE Leistung und Q_h_b
        Dim Strom_EE_TWW As VarErgebnisse ' Bewertung Anlagentechnik, Verhältnis zwischen EE Leistung und Q_w_b
    End Structure

    ''' <summary>
    ''' Holds one flag, DIN13370_Aktiv, which defaults to False.
    ''' </summary>
    Structure VarDIN13370
        Dim DIN13370_Aktiv As Boolean
    End Structure

    ' Erstellung eines Struktures mit den Elementen der Bauteile
    Structure VarEBInvestitionskosten
        ''' <summary>
        ''' Investment-cost line: name and activity, a Bereich code with its text form, quantity
        ''' fields and the total cost.
        ''' </summary>
        Dim Bezeichnung As String           ' Bezeichnung
        Dim Aktiv As Boolean                ' Aktivitaet: Aktiv / Nicht Aktive
        ''' <summary>
        ''' Integer code for the area; Bereich_Lang holds the matching text and is not derived from
        ''' it here.
        ''' </summary>
        Dim Bereich As Integer              ' Wärme / Strom / Wasser "Bereich":
        Dim Bereich_Lang As String          ' Wärme / Strom / Wasser "Bereich":
        ''' <summary>
        ''' The quantity is stored next to the formula text it came from; keep both updated
        ''' together.
        ''' </summary>
        Dim Menge_Zusatz As Single          ' Menge des Zusatzaufbaus
        Dim Menge_Zusatz_Formel As String   ' Formel der Zusatzaufbaus Menge
        ''' <summary>
        ''' Menge_Bauteile, Menge_Gesamt and Gesamtkosten are stored results; the structure does not
        ''' compute them from the other fields.
        ''' </summary>
        Dim Menge_Bauteile As Single
        Dim Menge_Gesamt As Single
        Dim Gesamtkosten As Single
    End Structure

    ''' <summary>
    ''' Holds generated heat for the renewable-energy assessment as three groups, Q_outg, Q_w_outg
    ''' and Q_h_outg, each split into the same nine generator kinds, followed by percentage twins
    ''' and two-dimensional tables.
    ''' </summary>
    Structure VarEE2024Bewertung
        Dim EE2024_Q_outg As Single
        Dim EE2024_Q_outg_Sol As Single
        Dim EE2024_Q_outg_Kessel As Single
        Dim EE2024_Q_outg_WP_el As Single
        Dim EE2024_Q_outg_Biomasse As Single
        Dim EE2024_Q_outg_Waermenetz As Single
        Dim EE2024_Q_outg_Strom As Single
        Dim EE2024_Q_outg_Abwaerme As Single
        Dim EE2024_Q_outg_WP_Gas As Single
        Dim EE2024_Q_outg_WP_RLT As Single
        ''' <summary>
        ''' Two primary-energy values that sit outside the nine-kind split; only Q_p_Strom_fuer_PV
        ''' gets a percentage twin below.
        ''' </summary>
        Dim EE2024_Q_p_vorh_ohne_PV_Abzug As Single
        Dim EE2024_Q_p_Strom_fuer_PV As Single
        ''' <summary>
        ''' The Q_w and Q_h groups list the nine kinds in the same order as the Q_outg group: Sol,
        ''' Kessel, WP_el, Biomasse, Waermenetz, Strom, Abwaerme, WP_Gas, WP_RLT.
        ''' </summary>
        Dim EE2024_Q_w_outg As Single
        Dim EE2024_Q_w_outg_Sol As Single
        Dim EE2024_Q_w_outg_Kessel As Single
        Dim EE2024_Q_w_outg_WP_el As Single
        Dim EE2024_Q_w_outg_Biomasse As Single
        Dim EE2024_Q_w_outg_Waermenetz As Single
        Dim EE2024_Q_w_outg_Strom As Single
        Dim EE2024_Q_w_outg_Abwaerme As Single
        Dim EE2024_Q_w_outg_WP_Gas As Single
        Dim EE2024_Q_w_outg_WP_RLT As Single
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
        ''' <summary>
        ''' Percentage twins follow the same kind order; the group totals themselves have no
        ''' percentage field.
        ''' </summary>
        Dim EE2024_Q_outg_Sol_Prozent As Single
        Dim EE2024_Q_outg_Kessel_Prozent As Single
        Dim EE2024_Q_outg_WP_el_Prozent As Single
        Dim EE2024_Q_outg_Biomasse_Prozent As Single
        Dim EE2024_Q_outg_Waermenetz_Prozent As Single
        Dim EE2024_Q_outg_Strom_Prozent As Single
        Dim EE2024_Q_outg_Abwaerme_Prozent As Single
        Dim EE2024_Q_outg_WP_Gas_Prozent As Single
        Dim EE2024_Q_outg_WP_RLT_Prozent As Single
        Dim EE2024_Q_w_outg_Sol_Prozent As Single
        Dim EE2024_Q_w_outg_Kessel_Prozent As Single
        Dim EE2024_Q_w_outg_WP_el_Prozent As Single
        Dim EE2024_Q_w_outg_Biomasse_Prozent As Single
        Dim EE2024_Q_w_outg_Waermenetz_Prozent As Single
        Dim EE2024_Q_w_outg_Strom_Prozent As Single
        Dim EE2024_Q_w_outg_Abwaerme_Prozent As Single
        Dim EE2024_Q_w_outg_WP_Gas_Prozent As Single
        Dim EE2024_Q_w_outg_WP_RLT_Prozent As Single
        Dim EE2024_Q_h_outg_Sol_Prozent As Single
        Dim EE2024_Q_h_outg_Kessel_Prozent As Single
        Dim EE2024_Q_h_outg_WP_el_Prozent As Single
        Dim EE2024_Q_h_outg_Biomasse_Prozent As Single
        Dim EE2024_Q_h_outg_Waermenetz_Prozent As Single
        Dim EE2024_Q_h_outg_Strom_Prozent As Single
        Dim EE2024_Q_h_outg_Abwaerme_Prozent As Single
        Dim EE2024_Q_h_outg_WP_Gas_Prozent As Single
        Dim EE2024_Q_h_outg_WP_RLT_Prozent As Single
        Dim EE2024_Q_p_Strom_fuer_PV_Prozent As Single
        ''' <summary>
        ''' Two-dimensional tables that are Nothing until ReDim; their dimensions are not fixed by
        ''' the declaration, and copies of the structure share them.
        ''' </summary>
        Dim EE2024_Q_Solarthermie(,) As Single
        Dim EE2024_Q_w_Solarthermie(,) As Single
        Dim EE2024_Q_h_Solarthermie(,) As Single
        Dim EE2024_Anteil_Solarthermie(,) As Single
        Dim EE2024_Anteil_w_Solarthermie(,) As Single
        Dim EE2024_Anteil_h_Solarthermie(,) As Single
        Dim EE2024_Q_Waermeerzeuger(,) As Single
        Dim EE2024_Q_w_Waermeerzeuger(,) As Single
        Dim EE2024_Q_h_Waermeerzeuger(,) As Single
        Dim EE2024_Anteil_Waermeerzeuger(,) As Single
        Dim EE2024_Anteil_w_Waermeerzeuger(,) As Single
        Dim EE2024_Anteil_h_Waermeerzeuger(,) As Single
    End Structure

    ''' <summary>
    ''' A tree of requirement flags named by their numbering, such as Anforderung_3_1_2, plus fields
    ''' for the energy certificate.
    ''' </summary>
    Structure VarEEWaermeG
        Dim Anforderung_1 As Boolean
        Dim Anforderung_1_1 As Boolean
        Dim Anforderung_1_2 As Boolean

        Dim Anforderung_2 As Boolean
        Dim Anforderung_2_1 As Boolean
        Dim Anforderung_2_2 As Boolean
        Dim Anforderung_2_3 As Boolean

        Dim Anforderung_3 As Boolean
        Dim Anforderung_3_1 As Boolean
        ''' <summary>
        ''' The flags are independent Booleans; setting a sub-flag does not set its parent, so any
        ''' dependency has to be handled by the code that reads them.
        ''' </summary>
        Dim Anforderung_3_1_1 As Boolean
        Dim Anforderung_3_1_2 As Boolean
        Dim Anforderung_3_1_3 As Boolean

        Dim Anforderung_3_2 As Boolean
        Dim Anforderung_3_3 As Boolean
        Dim Anforderung_4 As Boolean
        Dim Anforderung_4_1 As Boolean
        Dim Anforderung_5 As Boolean
        Dim Anforderung_6 As Boolean
        Dim Anforderung_6_1 As Boolean
        Dim Anforderung_7 As Boolean

        'Energieausweis Felder
        Dim Berechnungsart As Integer
        ''' <summary>
        ''' Three certificate slots, each a text Art with a numeric Anteil; unused slots keep
        ''' Nothing and 0.
        ''' </summary>
        Dim Energieausweis_Art_1 As String
        Dim Energieausweis_Art_2 As String
        Dim Energieausweis_Art_3 As String
        Dim Energieausweis_Anteil_1 As Single
        Dim Energieausweis_Anteil_2 As Single
        Dim Energieausweis_Anteil_3 As Single
        ''' <summary>
        ''' The _nach_7_1_2 field is a Boolean, while _nach_8 and the two _verschaerft values are
        ''' Single.
        ''' </summary>
        Dim Energieausweis_verschaerft_nach_7_1_2 As Boolean
        Dim Energieausweis_verschaerft_nach_8 As Single
        Dim Energieausweis_PE_verschaerft As Single
        Dim Energieausweis_HT_verschaerft As Single
    End Structure

    ''' <summary>
    ''' Energy-certificate data: location, building and plant boundary conditions, issue data, main
    ''' energy carriers, a set of section checkboxes and the cooling and air-conditioning details.
    ''' </summary>
    Structure VarEnergieausweis
        Dim Postleitzahl As Single                    ' wird für die Wetterdatenzuordnung verwendet
        Dim Nettogrundflaeche_NWB As Single           ' nur zur Ausgabe

        ''' <summary>
        ''' Integer code for the legal basis used in output.
        ''' </summary>
        Dim Rechtsstand_Grund As Integer              ' Gebraucht für Ausgabe verschiedener nationaler Rechtsstände
        ''' <summary>
        ''' Several Randbedingung fields come as a numeric code paired with a text field ending in
        ''' _Wert; the structure does not keep each pair in sync.
        ''' </summary>
        Dim Randbedingung_Anlass As Single
        Dim Randbedingung_Gebaeudetyp As Single
        Dim Randbedingung_Gebaeudetyp_freie_Definition As String
        Dim Randbedingung_Gebaeudetyp_Wert As String
        Dim Randbedingung_Gebaeudetyp_WB As Single                        ' Wohngebäude, Nichtwohngebäude
        Dim Randbedingung_Gebaeudetyp_WB_Wert As String                   ' Wohngebäude, Nichtwohngebäude
        Dim Randbedingung_Datenerhebung As Single
        Dim Randbedingung_Anzahl_Wohneinheiten As String
        Dim Randbedingung_Baujahr_Gebaeude As Single
        Dim Randbedingung_Baujahr_Anlage As Single
        Dim Randbedingung_Baujahr_Klima As Single
        ''' <summary>
        ''' Age classes are Integer codes, each paired with a _Text field.
        ''' </summary>
        Dim Randbedingung_Altersklasse_Gebaeude As Integer
        Dim Randbedingung_Altersklasse_Gebaeude_Text As String
        Dim Randbedingung_Altersklasse_Anlage As Integer
        Dim Randbedingung_Altersklasse_Anlage_Text As String
        Dim Randbedingung_Anbaugrad As Single
        Dim Randbedingung_Anbaugrad_Wert As String                        ' freistehend, Reihenmittel
        ''' <summary>
        ''' Date fields read as the minimum Date value when never assigned.
        ''' </summary>
        Dim Gueltig_bis As Date
        Dim Ausstellungsdatum As Date
        Dim Registriernummer As String
        ''' <summary>
        ''' Separate Boolean next to Registriernummer; a number can be stored without being printed.
        ''' </summary>
        Dim Registriernummer_drucken As Boolean

        ''' <summary>
        ''' Energy carriers are free text, overall and split by heating and hot water.
        ''' </summary>
        Dim Wesentliche_Energietraeger As String
        Dim Wesentliche_Energietraeger_Heizung As String
        Dim Wesentliche_Energietraeger_Warmwasser As String

        Dim Randbedingung_Gebaudeteil As String
        Dim Lueftungskonzept As Single

        'Checkbox für die Zugehörigkeit der Zonen zu einem Energieausweis
        Dim Check_alternative_Energien As Boolean
        ''' <summary>
        ''' The Check_* flags are independent Booleans; any combination of them can be True.
        ''' </summary>
        Dim Check_Heizung As Boolean
        Dim Check_Lueftung As Boolean
        Dim Check_Warmwasser As Boolean
        Dim Check_Kuehlung As Boolean
        Dim Check_Beleuchtung As Boolean

        'Überarbeitung Energieausweis Lüftung 2021
        Dim Erneuerbare_Energien_Text As String
        ''' <summary>
        ''' Free-text fields next to the Check_* options; they default to Nothing.
        ''' </summary>
        Dim Erneuerbare_Energien_Anwendung As String
        Dim Lueftung_Text As String
        Dim Check_Sommerlicher_WS As Boolean
        Dim Check_Weitere_Informationen As Boolean
        Dim Check_Vereinfachte_Datenaufnahme As Boolean                   ' Checkbox für die Kennzeichnung, ob ein Gebäude mit vereinfachter Datenaufnahme erstellt wurde.
        Dim Check_Innovationsklausel As Boolean
        Dim Check_Quartierregelung As Boolean
        Dim Angaben_erhaeltlich As String
        ''' <summary>
        ''' The four cooling types are separate flags, so more than one may be set at once.
        ''' </summary>
        Dim Kuehlungsart_passive_kuehlung As Boolean
        Dim Kuehlungsart_Strom As Boolean
        Dim Kuehlungsart_Waerme As Boolean
        Dim Kuehlungsart_gelieferte_Kaelte As Boolean
        ''' <summary>
        ''' Art and Anzahl are Integer; the inspection due date is a Date that defaults to the
        ''' minimum Date value.
        ''' </summary>
        Dim Klimaanlage_keine_inspektionspflichtige_Anlage As Boolean
        Dim Klimaanlage_Art As Integer
        Dim Klimaanlage_Anzahl As Integer
        Dim Klimaanlage_faelligkeit_Inspektion As Date
    End Structure

    ' Monatsergebnisse (Jahr + 12 Monatswerte)
    Structure VarErgebnisse
        ''' <summary>
        ''' Jahr is stored, not calculated: nothing here ties it to the twelve month fields, so code
        ''' that changes a month has to update Jahr itself.
        ''' </summary>
        Dim Jahr As Single
        Dim Januar As Single
        Dim Februar As Single
        Dim Maerz As Single
        Dim April As Single
        Dim Mai As Single
        Dim Juni As Single
        Dim Juli As Single
        Dim August As Single
        Dim September As Single
        Dim Oktober As Single
        Dim November As Single
        Dim Dezember As Single

        ' Spezielles Struktures Element
        Dim Heiz_Januar As Single                  ' Element fuer die Übertragung in das Sampleblatt 2023
        ''' <summary>
        ''' Like Heiz_Januar, these are extra single-month values held apart from the regular month
        ''' fields.
        ''' </summary>
        Dim Kuehl_Juli As Single
        Dim Kuehl_September As Single

        'Wert unabhängig von Monaten
        Dim Value As Single
    End Structure

    ''' <summary>
    ''' Boolean month flags in the same month order as VarErgebnisse, but without Jahr, Value or the
    ''' extra fields.
    ''' </summary>
    Structure VarErgebnisseBoolean
        Dim Januar As Boolean
        Dim Februar As Boolean
        Dim Maerz As Boolean
        Dim April As Boolean
        Dim Mai As Boolean
        Dim Juni As Boolean
        Dim Juli As Boolean
        Dim August As Boolean
        Dim September As Boolean
        Dim Oktober As Boolean
        Dim November As Boolean
        Dim Dezember As Boolean
    End Structure

    ''' <summary>
    ''' Requirement flags named after paragraph numbers, followed by the calculation mode and
    ''' certificate values.
    ''' </summary>
    Structure VarErneuerbareEnergien
        'Variablen für die Checkbox der Anforderung
        Dim Para_35 As Boolean
        Dim Para_35_1 As Boolean
        Dim Para_35_2 As Boolean
        Dim Para_36 As Boolean
        Dim Para_37 As Boolean
        Dim Para_38 As Boolean
        Dim Para_39 As Boolean
        Dim Para_40 As Boolean
        Dim Para_41 As Boolean
        Dim Para_42 As Boolean
        Dim Para_43 As Boolean
        Dim Para_44 As Boolean
        Dim Para_45 As Boolean

        ''' <summary>
        ''' Para_45_1 is independent of Para_45; neither sets the other.
        ''' </summary>
        Dim Para_45_1 As Boolean

        'Berechnungsart Energieausweis
        Dim Berechnungsart As Integer

        ''' <summary>
        ''' Two certificate slots, each with text, a share and a fulfilment value.
        ''' </summary>
        Dim Energieausweis_Art_1 As String
        Dim Energieausweis_Art_2 As String
        Dim Energieausweis_Anteil_1 As Single
        Dim Energieausweis_Anteil_2 As Single
        Dim Energieausweis_Pflichterfuellung_1 As Single
        Dim Energieausweis_Pflichterfuellung_2 As Single

        ''' <summary>
        ''' The result fields mix Boolean and Single types, so some are plain flags and others carry
        ''' numbers.
        ''' </summary>
        Dim Energieausweis_verschaerft_nach_GEG_45_eingehalten As Boolean
        Dim Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten As Boolean
        Dim Energieausweis_verschaerft_nach_GEG_34 As Single
        Dim Energieausweis_Anforderung_nach_GEG_16_unterschritten As Single
        Dim Energieausweis_Anforderung_nach_GEG_19_unterschritten As Single
        Dim Energieausweis_spezifischer_Transmissionswaermeverlust_verschaerft As Single
        Dim Energieausweis_Anforderung_nach_GEG_52_Renovierung_eingehalten As Boolean
    End Structure

    Structure VarErneuerbareEnergien2024
        ''' <summary>
        ''' Art_der_Erfuellung is an Integer code set next to four Booleans; the structure does not
        ''' make those Booleans mutually exclusive or keep them consistent with the code.
        ''' </summary>
        Dim Art_der_Erfuellung As Integer
        Dim Erfuellung_pauschal As Boolean              ' True = Pauschalerfüllung ( Keine Berechnung)
        Dim Erfuellung_Berechnung As Boolean            ' True = Erfüllung durch Berechnung
        Dim Erfuellung_65_EE_Regel As Boolean           ' True = 65% Regelung, False = Keine 65% Regelung
        Dim Erfuellung_ohne_65_EE_Regel As Boolean      ' True = Erfüllung über 65% Regelung nicht nötig

        ''' <summary>
        ''' Heating and hot water are separate flags and may both be True.
        ''' </summary>
        Dim fuer_Heizung As Boolean
        Dim fuer_Warmwasser As Boolean

        ''' <summary>
        ''' Each system type is its own flag, so any combination can be marked.
        ''' </summary>
        Dim Hausuebergabestation As Boolean
        Dim Waermepumpe As Boolean
        Dim Stromdirektheizung As Boolean
        Dim Solarthermische_Anlage As Boolean
        Dim Heizungsanlage_Biomasse As Boolean
        Dim Waermepumpe_Hybrid As Boolean
        Dim Solarthermie_Hybrid As Boolean
        Dim dezentrale_elektr_Warmwasser As Boolean
        Dim weitere_Eintraege_in_der_Anlage As Boolean
        Dim Ergaenzende_Erlaeuterungen_EE As String

        ''' <summary>
        ''' The Zusatz_ flags are separate from the system flags above.
        ''' </summary>
        Dim Zusatz_Waermepumpe As Boolean
        Dim Zusatz_Solaranlage As Boolean
        Dim Zusatz_Stromdirektheizung As Boolean
        Dim Zusatz_Solarthermie_Hybridheizung As Boolean
        Dim Zusatz_Waermepumpen_Hybridheizung As Boolean

        ''' <summary>
        ''' Array of per-generator records that is Nothing until ReDim; code has to check for
        ''' Nothing or dimension it before indexing.
        ''' </summary>
        Dim Angaben_erneuerbare_Energien_65EE_Regel() As VarErneuerbareEnergien2024EERegel
    End Structure

    ''' <summary>
    ''' Every field except the two texts is an Integer; a value assigned from a fractional number is
    ''' rounded half to even, so 32.5 becomes 32 and 33.5 becomes 34.
    ''' </summary>
    Structure VarErneuerbareEnergien2024EERegel
        Dim Waermeerzeuger_Bauweise_18599 As Integer
        Dim Waermeerzeuger_Bauweise_18599_Text As String
        Dim Art_der_Nutzung_erneuerbaren_Energie As Integer
        Dim Art_der_Nutzung_erneuerbaren_Energie_Text As String
        Dim Deckungsanteil As Integer
        Dim Anteil_der_Pflichterfuellung_Anlage As Integer
        Dim Anteil_der_Pflichterfuellung_Gesamt As Integer
        Dim Anteil_EE_Anlage As Integer
    End Structure

    ''' <summary>
    ''' Company and contact data next to program settings; every text field defaults to Nothing.
    ''' </summary>
    Structure VarFirmendaten
        Dim Name_1 As String                ' nur zur Ausgabe
        Dim Name_2 As String                ' nur zur Ausgabe
        Dim Name_3 As String                ' nur zur Ausgabe
        Dim Strasse As String
        Dim PLZ As String
        Dim Ort As String
        Dim Telefon As String
        Dim Fax As String
        Dim Handy As String
        Dim Email As String
        Dim Buerozeile As String            ' für die Vorbelegung der Auftraggeber Büroname
        Dim dena As String
        Dim Bafa As String
        ''' <summary>
        ''' Anzahl_Start and Autoupdate are Integer fields.
        ''' </summary>
        Dim Anzahl_Start As Integer
        Dim Autoupdate As Integer
        Dim Zugangskennung As String
        Dim Passwort As String
    End Structure

    ' Structure für die Lüftungsberechnungsdaten
    Structure VarH_V_mech
        ' Gesamtergebnisse
        Dim H_V_mech_v As VarErgebnisse

        ' Teilergebnisse
        Dim v_V_mech As VarErgebnisse
        ''' <summary>
        ''' The four partial results from here to n_nutz are monthly VarErgebnisse like v_V_mech
        ''' above them; the nested Tabelle_A and Tabelle_B records after them are copied whenever
        ''' VarH_V_mech is assigned.
        ''' </summary>
        Dim n_mech_ZUL As VarErgebnisse
        Dim n_mech As VarErgebnisse
        Dim V_mech_b As VarErgebnisse
        Dim n_nutz As VarErgebnisse

        ' Tabelle A Teill3 => Teil_3.V_dach_v_mech_a / Teil_3.Para_6_1_3_1 (Tab.A) / Teil_3.Para_6_1_3_2 (Tab.A)
        Dim Tabelle_A As VarTabelle_A_Teil3

        'Tabelle B Teil3     => Teil_3.n_Nutz_v_mech_a / Teil_3.Tabelle_b.n_Nutz_v_mech_b / Teil_3.Para_6_1_3_2 (Tab.B)
        Dim Tabelle_B As VarTabelle_B_Teil3
    End Structure

    ''' <summary>
    ''' Holds a single Single field, QS, which reads 0 in a new instance.
    ''' </summary>
    Structure VarHPBV

        Dim QS As Single

    End Structure

End Class
