' Declares the data containers that carry building-energy inputs and results through the program:
' KfW form data and its assessment, cooling-system settings and results, condensation and
' evaporation climate conditions, and a few detail values. Every member is a Public field, because
' Dim inside a Structure is public, so any holder reads and writes them directly with no
' validation or computed members. As Structures they are value types: assigning one or passing it
' ByVal copies its fields, so edits to the copy never reach the original. The two arrays in
' VarKlima are the exception, because only their references are copied and the copies share the
' elements. A fresh instance holds 0, False and Nothing in every field.
Partial Public Class Class_Structure

#Region "Variablen Struktur KFW"

    ''' <summary>
    ''' Holds one building's KfW form data: address and geometry, comparisons between the object and
    ''' its reference building, plant data and applicant details. Several Integer fields hold the
    ''' codes listed beside them, and for Berechnungsart, Bauart, Gebaeudetyp, Anrede,
    ''' Antragstellertyp and Wohnungsbestand those codes start at 1. On a new instance these fields
    ''' hold 0, which matches no listed code, so 0 there means that no choice has been stored yet.
    ''' </summary>
    Structure VarKfW

        'Seite Allgemein

        'Adress- und Gebäudestammdaten
        Dim Strasseundhausnummer As String
        ''' <summary>
        ''' Stored as String, so leading zeros survive; held as a number, a code such as 01234 would
        ''' become 1234.
        ''' </summary>
        Dim PLZ As String
        Dim Ort As String
        Dim Berechnungsart As Integer 'Neubau(1), Bestandsgebäude(2)
        ''' <summary>
        ''' Codes 3 and 4 are the municipal variants of 1 and 2. A test for residential buildings
        ''' must therefore accept both 1 and 3, and a test for non-residential buildings both 2 and
        ''' 4.
        ''' </summary>
        Dim Bauart As Integer 'Wohngebäude(1), Nichtwohngebäude(2), Wohngebäude - kommunales Gebäude(3), NichtWohngebäude - kommunales Gebäude(4)
        Dim Gebaeudetyp As Integer 'Ein- und Zweifamilienhaus(1), Mehrfamilienhaus(2), Reihenhaus(3)
        ''' <summary>
        ''' Volume and the area fields below are Single, which keeps about seven significant digits;
        ''' for example, 12345.678 is held as roughly 12345.68.
        ''' </summary>
        Dim Gebaeudevolumen As Single
        Dim Gebaeudenutzflaeche As Single
        Dim Umfassungsflaeche As Single
        ''' <summary>
        ''' Window and exterior-door areas are kept as separate fields from Umfassungsflaeche, and
        ''' nothing in the structure relates them to it.
        ''' </summary>
        Dim Fensterflaeche As Single
        Dim Aussentuerflaeche As Single

        'Ergebnisse
        Dim Effizienzhausniveau As Integer '40, 40 Plus, 4455(Technologieoffen) - Ergebnis vom statistischen Vergleich - 

        'grundsätzlicher Ansatz ist, dass Variablen mit _Objekt und _Referenz versehen die aktuellen Werte bzw. Grenzwerte des Gebäudes sind. Die Variable wie z.B. Q_p vorh ist wiederum die aktuell an KfW zu übermittelnde Variable
        'Die KfW Variablen sind bei Erstellung erstmal nur für Einheit festgelegt. Später nach 4 Monaten Abgleich mit Excel Tabelle Verteilung ermitteln

        Dim Jahresprimaerenergiebedarf_Objekt As Single '[MWh/a] Aufgrund des nachträglichen Tausch (komplett tauschen, gegen Dimension von Referenz) wird Wert bereits in [MWh/a] übergeben, nur anzeigetechnisch anpassen
        ''' <summary>
        ''' Read against the _Objekt value just above; both must be in the same unit for a ratio to
        ''' mean anything. For example, 18.0 against 24.0 MWh/a puts the object at 75 % of the
        ''' reference.
        ''' </summary>
        Dim Jahresprimaerenergiebedarf_Referenz As Single '[MWh/a] Aufgrund des nachträglichen Tausch (komplett tauschen, gegen Dimension von Referenz) wird Wert bereits in [MWh/a] übergeben, nur anzeigetechnisch anpassen
        ''' <summary>
        ''' Object and reference transmission values share the unit W/m²K, so they compare directly;
        ''' for example, 0.35 against 0.40 gives 87.5 %.
        ''' </summary>
        Dim Transmissionswaermeverlust_Objekt As Single '[W/m2K]
        Dim Transmissionswaermeverlust_Referenz As Single '[W/m2K]
        ''' <summary>
        ''' The three savings fields are independent Singles with no stated unit, and nothing here
        ''' ties them to the Objekt/Referenz pairs above, so whoever fills them fixes the unit.
        ''' </summary>
        Dim Einsparungen_Endenergie As Single
        Dim Einsparungen_Primaerenergie As Single
        Dim Einsparungen_CO2 As Single

        ''' <summary>
        ''' Because a new instance holds 0, an unset switch reads as Pauschalwert. Any value other
        ''' than 0 or 1 falls outside the listed codes.
        ''' </summary>
        Dim Waermebrueckenansatz_Pauschalerwert As Integer 'Abfrage, ob Wärmebrückenansatz pauschal oder differenziert durchgeführt wurde. 0=Pauschalwert, 1=Differenzierterwert. Informationen entstammen aus Seite Energieverlust / Wärmebrückenverlust
        ''' <summary>
        ''' This Single is separate from the switch on the previous field. On a fresh instance it is
        ''' 0, not the flat rate, until something assigns it.
        ''' </summary>
        Dim Waermebrueckenansatz_Differenzierterwert As Single 'Pauschalwert nach KfW: 0,10 'Differenzierter Wert: Wert auslesen mit Excel Mapping Tabelle.



        'Seite Anlage

        Dim Solarthermischeanlage_Trinkwasserbereitung_vorhanden As Boolean
        ''' <summary>
        ''' Each Deckungsanteil goes with the _vorhanden flag before it. The structure never clears
        ''' a share when its flag turns False, so a stale share can remain beside a False flag.
        ''' </summary>
        Dim Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil As Single
        Dim Solarthermischeanlage_Heizungsunterstuetzung_vorhanden As Boolean
        Dim Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil As Single
        ''' <summary>
        ''' A Boolean choice stored alongside the share, not derived from it, so both must be set
        ''' together.
        ''' </summary>
        Dim Solarthermischeanlage_Heizungsunterstuetzung_Simulation As Boolean
        ''' <summary>
        ''' An Integer code with no listed values; 0 on a new instance.
        ''' </summary>
        Dim Solarthermischeanlage_Kollektoren_Kollektorenart As Integer
        ''' <summary>
        ''' Collector size and Waermeabgabe are stored as given; nothing here recomputes one from
        ''' the other.
        ''' </summary>
        Dim Solarthermischeanlage_Kollektoren_Kollektorengroesse As Single
        Dim Solarthermischeanlage_Waermeabgabe As Single
        ''' <summary>
        ''' The codes are the nominal temperatures themselves, so they are not contiguous. A fresh 0
        ''' matches none of them, and code that maps them must test for each exact value.
        ''' </summary>
        Dim Solarthermischeanlage_Heizkreistemperatur As Integer '30 = Niedertemperatur, 70 = Radiator, 90 = Altanlage

        ''' <summary>
        ''' The PV flag, the Simulation choice, annual yield, area and peak power are kept
        ''' independently. Nothing derives yield from area or peak power, so the values can disagree
        ''' if only some are updated.
        ''' </summary>
        Dim Anlagenstromerzeugung_Photovoltaikanlage_vorhanden As Boolean
        Dim Anlagenstromerzeugung_Photovoltaikanlage_Simulation As Boolean
        Dim Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag As Single
        Dim Anlagenstromerzeugung_Photovoltaikanlage_Flaeche As Single
        Dim Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung As Single
        Dim Anlagenstromerzeugung_Windkraftanlage_vorhanden As Boolean 'kein Feld in aktuell verfügbare Word Datei vorhanden!
        ''' <summary>
        ''' The yield is only meaningful together with the matching _vorhanden flag; with the flag
        ''' False it may still hold an old value.
        ''' </summary>
        Dim Anlagenstromerzeugung_Windkraftanlage_Jahresertrag As Single
        Dim Anlagenstromerzeugung_KWKanlage_vorhanden As Boolean 'kein Feld in aktuell verfügbare Word Datei vorhanden!
        ''' <summary>
        ''' Same pairing as the wind yield: flag and yield are separate fields.
        ''' </summary>
        Dim Anlagenstromerzeugung_KWKanlage_Jahresertrag As Single
        ''' <summary>
        ''' Stored regardless of whether any generation flag is set.
        ''' </summary>
        Dim Anlagenstromerzeugung_Stromspeicherkapazitaet As Single 'notwendig? Wahrscheinlich wegen Bonus

        ''' <summary>
        ''' There are eight share fields, one per renewable source. The structure does not enforce
        ''' any total across them, so shares that together exceed a whole are not rejected here.
        ''' </summary>
        Dim EEdeckungsanteile_Solarthermie As Single
        Dim EEdeckungsanteile_Eigenerzeugungstrom As Single
        Dim EEdeckungsanteile_Geothermie As Single
        Dim EEdeckungsanteile_Umweltwaerme As Single 'kein Feld in aktuell verfügbare Word Datei vorhanden!
        Dim EEdeckungsanteile_Abwaermeabwasser As Single
        Dim EEdeckungsanteile_Verfeuerungfesterbiomasse As Single
        Dim EEdeckungsanteile_Verfeuerunggasfoermigebiomasse As Single
        ''' <summary>
        ''' Fernwaerme share, kept like the other seven; 0 until assigned.
        ''' </summary>
        Dim EEdeckungsanteile_Fernwaerme As Single



        'Seite Antragstellerangaben

        Dim Antragstellerangaben_Anrede As Integer 'Herr(1), Frau(2), Offen(3)
        ''' <summary>
        ''' First and last name fields default to Nothing rather than an empty string, so text
        ''' operations on an unfilled record must allow for Nothing.
        ''' </summary>
        Dim Antragstellerangaben_Vorname As String
        Dim Antragstellerangaben_Name As String
        ''' <summary>
        ''' Eleven codes, 1 to 11; 0 on a new instance is none of them.
        ''' </summary>
        Dim Antragstellerangaben_Antragstellertyp As Integer 'Immobilienverwaltung(1), Projektentwickler(2), Heizungsmonteur(3), Anlagenhersteller(4), Bauherr / Eigentümer(5), Gemeinschaft der Eigentümer(6), Wohnungseigentümergemeinschaft(7), Wohnungsgenossenschaft(8), Vermieter / Verpächter / Leasinggeber(9), Architekt / Bauingenieur(10), Energieberater(11)
        ''' <summary>
        ''' A count, whereas Wohnungsbestand on the next line is a category code. The two are stored
        ''' independently, so a count of 350 is not turned into code 1 here.
        ''' </summary>
        Dim Antragstellerangaben_Anzahlwohnungen As Integer
        Dim Antragstellerangaben_Wohnungsbestand As Integer 'mindestens 300 Wohneinheiten(1), weniger als 300 Wohneinheiten(2), Keine Beschränkung(3)

    End Structure

    ''' <summary>
    ''' Holds the assessment results for the KfW form: the transmission check, primary-energy values
    ''' and limits per efficiency level, average U-values per temperature zone and component kind,
    ''' per-level zone summaries, and renewable-energy class values. The levels 40, 55, 70, 85 and
    ''' 100 recur as separate named fields rather than an array, so adding a level means adding
    ''' fields in every group.
    ''' </summary>
    Structure VarKfWBewertung

        'Ergebnisse im KfW Formblatt. Überprüfung der Vorgaben in Abhängigkeit des aktuellen Anforderungsstands

        'Ergebnisse im KfW Formblatt - Bewertung des Energieverlustes

        'Energieverlust / Transmissionverlust - Bereich HT_zul auslesen und mit Excel Tabelle vergleichen und entsprechend vorhandene Prozentzahl ermitteln
        Dim HT_zul As Single 'Berechnung erfolgt bereits korrekt
        ''' <summary>
        ''' Compared with HT_zul on the line above; for example, 0.30 against a limit of 0.40 is 75
        ''' % of the limit.
        ''' </summary>
        Dim HT_vorh As Single 'Berechnung erfolgt bereits korrekt
        ''' <summary>
        ''' Text fields default to Nothing until a result sentence is built.
        ''' </summary>
        Dim HT_Bewertung_Text As String
        Dim HT_Prozent As Single 'Prozent werden momentan noch nicht berechnet, keine Info zum Vorgehen vorhanden!

        'Ergebnisse - Bewertung energetische Gesamtqualität des Gebäudes. Bedingungen müssen alle erfüllt sein, damit Antrag möglich ist. KfW Effizienzhaus Stufen können übersprungen werden

        'Primärenergiebedarf Jahresgesamtenergieeffizienz über Jahr darstellbar: Jahr 1 ist dann aktuelle Berechnung Jahr 2 und Jahr 3 dann alter und neuer Anforderungsstand (Excel Tabelle). Maximaler Wert Prozentzahl über mehrere Jahre darstellbar. Prüfung Abgleich mit Werten, welche Anforderungsstand Jahr 2 und Jahr 3 Excel Bewertung Gesamtenergieeffizienz

        Dim Gesamt_Bewertung_Text As String 'Aufgrund Bauart, Lageklima und Gebäudetyp Aktivierung des jeweiligen Labels nach Berechnung notwendig. Dann Aufbau des Label Textes: Gebäude erfüllt / erfüllt nicht Anforderungen der KfW. Dann nächstes Label "Minimalwert KfW EH-40 Wohngebäude entspricht Transmissionsverlust H'T des Referenzgebäudes, 100% erfüllt. Wenn nicht 100% erfüllt Prozentzahl nennen. Wenn größer 100% dann maximum von 100% anzeigen
        ''' <summary>
        ''' Defaults to False, so an assessment that has not run reads as not fulfilled.
        ''' </summary>
        Dim Anforderung_erfuellt As Boolean 'Anforderungen fallen auf KfW EH-40 Ebene bereits anders aus. Dimension!

        'Einzelergebnisse im KfW Formblatt zur Ermittlung der Gesamtbewertung

        Dim Q_p_zul_Jahr As Single 'In MWh/a umrechnen [MWh/a]
        ''' <summary>
        ''' For the MWh/a conversion, 12,500 kWh/a becomes 12.5 MWh/a, a factor of 1000. The
        ''' _zul_Jahr and _vorh_Jahr fields should hold the same unit before they are compared.
        ''' </summary>
        Dim Q_p_vorh_Jahr As Single 'In MWh/a umrechnen [MWh/a]
        ''' <summary>
        ''' A Single whose scale, fraction or percent, is not fixed by the structure.
        ''' </summary>
        Dim Q_p_Prozent As Single 'Prozentzahl ist bereits als Differenz bekannt und fließt dann in Berechnung ein
        ''' <summary>
        ''' This and the next five fields form vorh/zul pairs for Q_p, Q_f and CO2 without the _Jahr
        ''' suffix. They are separate from the _Jahr fields, so one side does not update the other.
        ''' </summary>
        Dim Q_p_vorh As Single
        Dim Q_f_vorh As Single
        Dim CO2_vorh As Single
        ''' <summary>
        ''' Limit counterpart of Q_p_vorh; compared name for name with the vorh fields above.
        ''' </summary>
        Dim Q_p_zul As Single
        Dim Q_f_zul As Single
        Dim CO2_zul As Single

        ''' <summary>
        ''' One flag per efficiency level. Each flag defaults to False, so a level that has not been
        ''' evaluated reads as not reached.
        ''' </summary>
        Dim QP_EH_40 As Boolean
        Dim QP_EH_55 As Boolean
        Dim QP_EH_70 As Boolean
        Dim QP_EH_85 As Boolean
        Dim QP_EH_100 As Boolean
        ''' <summary>
        ''' One limit per level, matching the flags above by level number. Nothing links a flag to
        ''' its limit, so code that fills one must fill the other.
        ''' </summary>
        Dim QP_EH_40_Grenze As Single
        Dim QP_EH_55_Grenze As Single
        Dim QP_EH_70_Grenze As Single
        Dim QP_EH_85_Grenze As Single
        ''' <summary>
        ''' The limit for level 100; 0 until assigned, like the other limits.
        ''' </summary>
        Dim QP_EH_100_Grenze As Single

        'Energieverlust / Transmissionsverlust - Bereich U Durchschnitt auslesen und mit Excel Tabelle vergleichen und entsprechend vorhandene Prozentzahl ermitteln

        Dim U_Durchschnitt_EH_40 As Boolean
        ''' <summary>
        ''' The per-level average-U flags and texts mirror the QP_EH flags, one per level, with
        ''' False and Nothing as defaults.
        ''' </summary>
        Dim U_Durchschnitt_EH_55 As Boolean
        Dim U_Durchschnitt_EH_70 As Boolean
        Dim U_Durchschnitt_EH_85 As Boolean
        Dim U_Durchschnitt_EH_100 As Boolean
        ''' <summary>
        ''' Texts per level for the combined zone result; Nothing until built.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_EH_40_Bewertung_Text As String
        Dim U_Durchschnitt_Zonen_EH_55_Bewertung_Text As String
        Dim U_Durchschnitt_Zonen_EH_70_Bewertung_Text As String
        Dim U_Durchschnitt_Zonen_EH_85_Bewertung_Text As String
        Dim U_Durchschnitt_Zonen_EH_100_Bewertung_Text As String

        'Regelverfahren 40 ist 100% zugleich der Referenzwert für WHG, 55 ist 85% zugleich der Referenzwert für NWHG

        'Zone Solltemperatur 5 - 1, Art Opak

        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul As Single
        ''' <summary>
        ''' This block of 15 fields covers one zone and one component kind: five limits (_zul), five
        ''' texts and five Boolean results, one per BEG level from 100 to 40. Three zones times
        ''' three kinds gives 135 such fields. A block copied without changing Solltemp_1 or the
        ''' kind still compiles but writes into another block.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul As Single
        ''' <summary>
        ''' One text per level, beside the limit and result of the same level.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Text As String
        ''' <summary>
        ''' Results default to False, so a level that has not been checked reads as failed.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur 5 - 1, Art Transparent
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul As Single
        ''' <summary>
        ''' Same 15-field layout as the opaque block above, for transparent components of zone 1.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur 5 - 1, Art Lichtband
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul As Single
        ''' <summary>
        ''' Same layout again, for Lichtband components of zone 1.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur 10 - 6, Art Opak
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul As Single
        ''' <summary>
        ''' Zone 2 repeats the three-kind layout of zone 1, starting with opaque components.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur 10 - 6, Art Transparent
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul As Single
        ''' <summary>
        ''' Zone 2 transparent block; the limits, texts and results per level match zone 1 field for
        ''' field.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur 10 - 6, Art Lichtband
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul As Single
        ''' <summary>
        ''' Zone 2 Lichtband block, same 15 fields.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur über 19 - 11, Art Opak
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul As Single
        ''' <summary>
        ''' Zone 3 starts the third repetition with its opaque block.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur über 19 - 11, Art Transparent
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul As Single
        ''' <summary>
        ''' Zone 3 transparent block, same layout.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis As Boolean

        'Zone Solltemperatur über 19 - 11, Art Lichtband
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul As Single
        ''' <summary>
        ''' Zone 3 Lichtband block; this is the last of the nine zone-and-kind blocks.
        ''' </summary>
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul As Single
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Text As String
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis As Boolean
        Dim U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis As Boolean

        'Zusammenfassung der Zonenbewertung
        Dim U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt As Single
        ''' <summary>
        ''' Per-level summary across zones. The _erfuellt fields are Single, unlike the per-zone
        ''' _Bewertung_Ergebnis Booleans, and each sits beside a _Prozent field for the same kind.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_100_Opake_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent As Single
        ''' <summary>
        ''' One text per level, built after the three kinds of that level; Nothing until then.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_100_Bewertung_Text As String

        ''' <summary>
        ''' Level 85 repeats the seven-field summary: opaque, transparent and Lichtband with
        ''' erfuellt and Prozent each, plus one text.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Opake_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_85_Bewertung_Text As String

        ''' <summary>
        ''' Level 70 summary, same seven fields.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Opake_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_70_Bewertung_Text As String

        ''' <summary>
        ''' Level 55 summary, same seven fields.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Opake_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_55_Bewertung_Text As String

        ''' <summary>
        ''' Level 40 summary, same seven fields; this is the last level group.
        ''' </summary>
        Dim U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Opake_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent As Single
        Dim U_Durchschnitt_Zonen_BEG_40_Bewertung_Text As String


        'Ergebnisse Bewertung Erneuerbare Energien-Klasse im KfW Formblatt zur Ermittlung der Gesamtbewertung

        Dim EE_Klasse_Q_outg_Jahr As Single
        ''' <summary>
        ''' Annual values for the renewable-energy class, one field per source. The names match the
        ''' EE_Klasse_Q_c_ fields in VarKlima source for source.
        ''' </summary>
        Dim EE_Klasse_Q_Solarthermie_Jahr As Single
        Dim EE_Klasse_Q_Geothermie_Jahr As Single
        Dim EE_Klasse_Q_Umweltwaerme_Jahr As Single
        Dim EE_Klasse_Q_Abwaermeabwasser_Jahr As Single
        Dim EE_Klasse_Q_FesteBiomasse_Jahr As Single
        Dim EE_Klasse_Q_GasfoermigeBiomasse_Jahr As Single
        Dim EE_Klasse_Q_Fernwaerme_Jahr As Single
        ''' <summary>
        ''' These two annual values have no _Prozent partner, unlike the seven source fields before
        ''' them.
        ''' </summary>
        Dim EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr As Single
        Dim EE_Klasse_Q_p_Strom_fuer_PV_Jahr As Single

        ''' <summary>
        ''' Eight _Prozent fields, one each for the seven sources and PV electricity.
        ''' EE_Klasse_Q_outg_Jahr and EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr have none.
        ''' </summary>
        Dim EE_Klasse_Q_Solarthermie_Prozent As Single
        Dim EE_Klasse_Q_Geothermie_Prozent As Single
        Dim EE_Klasse_Q_Umweltwaerme_Prozent As Single
        Dim EE_Klasse_Q_Abwaermeabwasser_Prozent As Single
        Dim EE_Klasse_Q_FesteBiomasse_Prozent As Single
        Dim EE_Klasse_Q_GasfoermigeBiomasse_Prozent As Single
        Dim EE_Klasse_Q_Fernwaerme_Prozent As Single
        Dim EE_Klasse_Q_p_Strom_fuer_PV_Prozent As Single 'wird in neuer KfW Tabelle für Bewertung der erneuerbaren Energien nicht berücksichtigt!


    End Structure

#End Region

#Region "Variablen Struktur Klima"

    ''' <summary>
    ''' Holds one cooling system: description, active flag, selection values, a WB_ group of plant
    ''' details, energy carrier, area, and groups of results for the building, the reference
    ''' building, the KfW variants and the renewable-energy class. Because it is a value type, a
    ''' copy carries all of these fields except the two arrays at the end, whose elements stay
    ''' shared.
    ''' </summary>
    Structure VarKlima

        Dim Bezeichnung As String
        ''' <summary>
        ''' Defaults to False, so a new entry counts as inactive until it is set.
        ''' </summary>
        Dim Aktiv As Boolean
        ''' <summary>
        ''' Selection values here are Single. Whole numbers up to 16,777,216 are exact in Single, so
        ''' equality tests against integer codes stay exact.
        ''' </summary>
        Dim Kuehlsystem_Art As Single
        ''' <summary>
        ''' Direkt and Indirekt variants come in pairs here and in several fields below; each pair
        ''' is stored separately and one does not reset the other.
        ''' </summary>
        Dim Kaeltemaschine_Art_Direkt As Single
        Dim Kaeltemaschine_Art_Indirekt As Single
        Dim Uebergabe_Verteilung_Kaeltesystem As Single
        Dim Uebergabe_Art As Single
        Dim Teillastregelung_Direkt As Single
        Dim Teillastregelung_Indirekt As Single
        Dim Kuehlwassereintritt_Direkt As Single
        Dim Kuehlwassereintritt_Indirekt As Single
        Dim Kaeltemittel_Direkt As Single
        Dim Kaeltemittel_Indirekt As Single
        Dim Kuehlwasser_Ein_Austritt_Direkt As Single
        Dim Kuehlwasser_Ein_Austritt_Indirekt As Single
        Dim Kaltwasseraustrittstemperatur_Direkt As Single
        Dim Kaltwasseraustrittstemperatur_Indirekt As Single
        Dim Heizmedientemperatur_Indirekt As Single
        Dim Kreislauf_Direkt As Single
        Dim Kreislauf_Indirekt As Single
        ''' <summary>
        ''' A Single year such as 1995 is held exactly. WB_Baujahr further down is a separate
        ''' Integer field, so the two can differ.
        ''' </summary>
        Dim Baujahr As Single
        Dim Erzeuger_Zone As Single
        Dim Betriebsart_Pumpen As Single
        Dim Betriebszeit_Pumpen As Single
        Dim Adaption_Pumpen As Single
        Dim Hydraulischer_Abgleich As Single
        Dim Ueberstromeinrichtung As Single
        Dim Hydraulische_Entkopplung As Single
        Dim Pumpe_Neu_Altbau As Single
        ''' <summary>
        ''' Pressure-loss fields, one per component; each is independent and 0 until set.
        ''' </summary>
        Dim Druckverluste_Erzeuger As Single
        Dim Druckverluste_Verbraucher As Single
        Dim Druckverluste_Uebergabe As Single
        Dim Druckverluste_Uebergabeart As Single
        Dim Druckverluste_Kuehlturm As Single
        Dim Druckverluste_Ventile As Single
        Dim Druckverluste_Regelventile As Single
        ''' <summary>
        ''' Stored as given; nothing here derives it from the water inlet and outlet fields.
        ''' </summary>
        Dim Temperaturspreizung As Single
        Dim Kaeltetraeger As Single

        ''' <summary>
        ''' The WB_ group uses Integer for selections, unlike the Single fields above. Moving a
        ''' Single into one of them rounds it: CInt(2.5) gives 2 and CInt(3.5) gives 4, by rounding
        ''' to even.
        ''' </summary>
        Dim WB_Kuehlsystem_Art As Integer
        Dim WB_Gebaeudetyp_Waermeschutz As Integer
        Dim WB_Erzeuger_Zone As Integer
        Dim WB_Baujahr As Integer
        ''' <summary>
        ''' When this is True, WB_Gekuehlte_Flaeche on the next line is not cleared, so a previously
        ''' entered partial area can remain.
        ''' </summary>
        Dim WB_gesamte_Flaeche_kuehlen As Boolean
        Dim WB_Gekuehlte_Flaeche As Single
        Dim WB_Uebergabe_Art As Integer
        Dim WB_Verteilung_Art As Integer
        Dim WB_Lage_Verteilung As Integer
        Dim WB_Kaeltemaschine_Art_Aktive_Kuehlung As Integer
        Dim WB_Regelung_Aktive_Kuehlung As Integer
        Dim WB_Kaeltemaschine_Art_Passive_Kuehlung As Integer
        Dim WB_Nennkaelteleistung As Single
        ''' <summary>
        ''' Each _vorhanden flag pairs with the power value after it; with the flag False the power
        ''' still keeps whatever was last stored.
        ''' </summary>
        Dim WB_Verteilung_Pumpe_vorhanden As Boolean
        Dim WB_Verteilung_Pumpenleistung As Single
        Dim WB_Verteilung_Ventilator_vorhanden As Boolean
        Dim WB_Verteilung_Ventilatorleistung As Single
        Dim WB_Erzeugung_Aktiv_Regelung_vorhanden As Boolean
        ''' <summary>
        ''' Power in operation and power in standby are kept as two values, for active and passive
        ''' generation alike.
        ''' </summary>
        Dim WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit As Single
        Dim WB_Erzeugung_Aktiv_Regelung_Leistung_Standby As Single
        Dim WB_Erzeuger_Aktiv_Pumpe_vorhanden As Boolean
        Dim WB_Erzeuger_Aktiv_Pumpenleistung As Single
        Dim WB_Erzeugung_Passiv_Regelung_vorhanden As Boolean
        Dim WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit As Single
        Dim WB_Erzeugung_Passiv_Regelung_Leistung_Standby As Single
        Dim WB_Erzeuger_Passiv_Pumpe_vorhanden As Boolean
        Dim WB_Erzeuger_Passiv_Pumpenleistung As Single
        Dim WB_Erzeuger_Passiv_Ventilator_vorhanden As Boolean
        Dim WB_Erzeuger_Passiv_Ventilatorleistung As Single
        ''' <summary>
        ''' Only the passive path has an air-change field.
        ''' </summary>
        Dim WB_Erzeuger_Passiv_Anlagenluftwechsel As Single

        Dim Erzeuger_Energietraeger As Single
        Dim Referenzanlage As Single
        ''' <summary>
        ''' A separate area field from WB_Gekuehlte_Flaeche; the structure does not keep them equal.
        ''' </summary>
        Dim Flaeche As Single

        ''' <summary>
        ''' Result fields for the actual building. The _ohne_Abschlag fields keep a second copy
        ''' beside the same names without the suffix, so both versions exist at once.
        ''' </summary>
        Dim Q_c_b As VarErgebnisse
        Dim Q_c_f_BW As VarErgebnisse
        Dim Q_c_f_BW_aux As VarErgebnisse
        Dim Q_c_f_HW As VarErgebnisse
        Dim Q_c_f_HW_aux As VarErgebnisse
        Dim Q_c_p As VarErgebnisse
        Dim Q_c_p_aux As VarErgebnisse
        Dim Q_c_p_ohne_Abschlag As VarErgebnisse
        Dim Q_c_p_aux_ohne_Abschlag As VarErgebnisse

        ''' <summary>
        ''' Reference-building results mirror the nine fields above one for one, with the
        ''' Referenzgebaeude suffix.
        ''' </summary>
        Dim Q_c_b_Referenzgebaeude As VarErgebnisse
        Dim Q_c_f_BW_Referenzgebaeude As VarErgebnisse
        Dim Q_c_f_BW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_c_f_HW_Referenzgebaeude As VarErgebnisse
        Dim Q_c_f_HW_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_c_p_Referenzgebaeude As VarErgebnisse
        Dim Q_c_p_aux_Referenzgebaeude As VarErgebnisse
        Dim Q_c_p_Referenzgebaeude_ohne_Abschlag As VarErgebnisse
        Dim Q_c_p_aux_Referenzgebaeude_ohne_Abschlag As VarErgebnisse

        ''' <summary>
        ''' Four KfW result fields, covering the object and the reference with and without aux.
        ''' </summary>
        Dim Q_c_p_KfW As VarErgebnisse
        Dim Q_c_p_aux_KfW As VarErgebnisse
        Dim Q_c_p_Referenzgebaeude_KfW As VarErgebnisse
        Dim Q_c_p_aux_Referenzgebaeude_KfW As VarErgebnisse

        ''' <summary>
        ''' Nine renewable-class results, one per source, matching the annual EE_Klasse fields in
        ''' VarKfWBewertung by name.
        ''' </summary>
        Dim EE_Klasse_Q_c_outg As VarErgebnisse
        Dim EE_Klasse_Q_c_Solarthermie As VarErgebnisse
        Dim EE_Klasse_Q_c_Geothermie As VarErgebnisse
        Dim EE_Klasse_Q_c_Umweltwaerme As VarErgebnisse
        Dim EE_Klasse_Q_c_Abwaermeabwasser As VarErgebnisse
        Dim EE_Klasse_Q_c_FesteBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_c_GasfoermigeBiomasse As VarErgebnisse
        Dim EE_Klasse_Q_c_Fernwaerme As VarErgebnisse
        Dim EE_Klasse_Q_c_p_Strom_fuer_PV As VarErgebnisse

        ''' <summary>
        ''' Scalar Single breakdown of outg by generator kind, plus a PV electricity value.
        ''' </summary>
        Dim EE2024_Q_c_outg As Single
        Dim EE2024_Q_c_outg_Sol As Single
        Dim EE2024_Q_c_outg_Kessel As Single
        Dim EE2024_Q_c_outg_WP_el As Single
        Dim EE2024_Q_c_outg_Biomasse As Single
        Dim EE2024_Q_c_outg_Waermenetz As Single
        Dim EE2024_Q_c_outg_Strom As Single
        Dim EE2024_Q_c_outg_Abwaerme As Single
        Dim EE2024_Q_c_outg_WP_Gas As Single
        Dim EE2024_Q_c_outg_WP_RLT As Single
        Dim EE2024_Q_c_p_Strom_fuer_PV As Single
        ''' <summary>
        ''' A two-dimensional array that is Nothing on a new instance, so it must be sized with
        ''' ReDim before indexing. Copying a VarKlima copies only the array reference, so both
        ''' copies then write to the same elements.
        ''' </summary>
        Dim EE2024_Q_c_Solarthermie(,) As Single
        ''' <summary>
        ''' Same as the previous array: Nothing until sized and shared between copies.
        ''' </summary>
        Dim EE2024_Q_c_Waermeerzeuger(,) As Single

    End Structure

    ''' <summary>
    ''' Bundles two Single results, both 0 on a new instance.
    ''' </summary>
    Structure VarKlima4701Ergebnisse

        Dim Q_f As Single
        Dim Q_p As Single

    End Structure

    ''' <summary>
    ''' Holds climate conditions for two periods, Tau and Dunst, each with inside and outside
    ''' temperature and humidity plus a duration. Vapour pressures for both periods and saturation
    ''' pressures for wall and roof are stored alongside them.
    ''' </summary>
    Structure VarKlimaBedingungen

        Dim Tau_Temp_Innen As Single
        Dim Tau_Temp_Aussen As Single
        Dim Tau_Feucht_Innen As Single
        Dim Tau_Feucht_Aussen As Single
        ''' <summary>
        ''' Duration with no stated unit; the Dunst period has its own duration field.
        ''' </summary>
        Dim Tau_Dauer As Single
        Dim Dunst_Temp_Innen As Single
        Dim Dunst_Temp_Aussen As Single
        Dim Dunst_Feucht_Innen As Single
        Dim Dunst_Feucht_Aussen As Single
        Dim Dunst_Dauer As Single
        ''' <summary>
        ''' Physically, partial vapour pressure is relative humidity times the saturation pressure
        ''' at that temperature; for example, 0.5 × 2339 Pa at 20 °C is about 1170 Pa. These fields
        ''' sit beside their inputs, and nothing keeps the two sides consistent when one changes.
        ''' </summary>
        Dim Tau_Wasserdampfteildruck_Innen As Single
        Dim Tau_Wasserdampfteildruck_Aussen As Single
        Dim Dunst_Wasserdampfteildruck_Innen As Single
        Dim Dunst_Wasserdampfteildruck_Aussen As Single
        ''' <summary>
        ''' Saturation pressures in the condensation zone exist for wall and roof, and only on the
        ''' Dunst side.
        ''' </summary>
        Dim Dunst_Saettigungsdampfdruck_Taubereich_Wand As Single
        Dim Dunst_Saettigungsdampfdruck_Taubereich_Dach As Single

    End Structure

    ''' <summary>
    ''' A length and an Aktiv flag that are set independently, so a length may be stored while the
    ''' flag stays False.
    ''' </summary>
    Structure VarKlimaDetailwerte

        Dim Laenge_Kaltwasserverteilkreis As Single
        Dim Laenge_Kaltwasserverteilkreis_Aktiv As Boolean

    End Structure

#End Region

End Class
