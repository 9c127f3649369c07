' Fills four fixed preset entries for residential hot-water systems into the shared array
' VB_Warmwasser_Nutzung_Wohnbau_18599, one block per slot from 0 to 3. The sub runs straight
' through without branches, reads no input and only writes constant values, so calling it again
' restores the same presets. Slots 0 and 1 share one configuration with a gas boiler and a solar
' plant, and slots 2 and 3 share another with district heating and no solar plant. Within each
' pair, the multi-family entry differs from the single-family one in only a few fields.
Imports System.Math
Imports DLL_Structure.Class_Structure

''' <summary>
''' Public module, so its members can be called from anywhere in the project without naming the
''' module first.
''' </summary>
Public Module Modul_Variablen

#Region "Übergabe - Wohnbau"

    ''' <summary>
    ''' Writes the four presets one field at a time into the shared array. The array must already
    ''' exist with at least four elements when this runs, or the first access fails with an
    ''' exception. If its element type is a class, each of the four slots must also hold an
    ''' instance. Only the fields named here are written; other members of these entries, and any
    ''' slots past index 3, keep whatever they held before.
    ''' </summary>
    Public Sub Variablen_WB_18599_Warmwasser_Neu()

        ' Slot selector, reassigned before each block. The blocks write disjoint slots, so their
        ' order does not affect the result.
        Dim Index As Integer

#Region "Einfamilienhaus GEG 2020-2024"

        ' Slot 0 is the reference for the other three presets. The comments at slots 1 to 3 list
        ' only how each one differs from it or from its neighbour.
        Index = 0

        ' The name text is the only field that tells the four entries apart by building type and
        ' rule set. Every other difference lies in numeric codes or flags.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Bezeichnung = "Einfamilienhaus GEG 2020-2024"
        ' All four presets are set active; no preset is written as inactive.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Aktiv = True

        ' Storage is marked present in all four presets. The solar flag is True only in the two
        ' GEG presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_vorhanden = True
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solaranlage_vorhanden = True

        ' The heat-demand correction for the hand-over stage starts at zero in every preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Uebergabe_Korrektur_Waermebedarf = 0

#Region "Verteilung"

        ' The whole distribution block, from here through Verteilung_Dezentral, holds the same
        ' values in all four slots. A change to one preset's distribution has to be repeated in
        ' the other blocks if they should stay aligned.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Art_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Dezentral_Berechnung = 0

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Regelung = False

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulation = 0
        ' The circulation pump and installation-wall codes are 1 while Verteilung_Zirkulation
        ' stays 0, in every preset. These are independent fields, and nothing here ties one to the
        ' other.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulationspumpe = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Installationswand = 1

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral = 0

#End Region

#Region "Leitungen"

        ' The pipe type codes (0 for distribution lines, 4 for risers and branch lines) are the
        ' same in all four presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilleitungen_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Strangleitungen_Typ = 4
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Stichleitungen_Typ = 4

        ' Leitungsverlegung is 0 in slots 0 to 2 and 1 only in slot 3, the multi-family GModG
        ' preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Leitungsverlegung = 0

#End Region

#Region "Speicher"

        ' In the GEG presets the storage type is 1. The GModG presets use 0, which their own
        ' comment marks as no entry given.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Typ = 1
        ' Speicher_Zone and Erzeuger_Zone always take the same value within a preset: 1 in both
        ' single-family entries and 0 in both multi-family entries. Changing one zone alone breaks
        ' that pairing.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Zone = 1
        ' The three storage construction-year codes are 3, 2 and 2 in every preset, including
        ' those whose storage type is 0.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_1 = 3
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_2 = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_3 = 2

        ' Setup, electric-storage type and same-room flag do not vary across the four presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Aufstellung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Elektrospeichertyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_selber_Raum = True

#End Region

#Region "Solaranlage"

        ' The solar codes for plant type, collector type and plant kind are all 0 here and in
        ' every other slot.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagentyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Kollektortyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagenart = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Baujahr = 2 ' Baujahr größer gleich 2009
        ' Inclination 30 and orientation -45 are repeated unchanged in all four presets, so every
        ' preset starts with the same collector geometry.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Neigung = 30
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Ausrichtung = -45 ' entspricht Südwest
        ' Each manual value (collector area, standby and solar storage volume) is paired with an
        ' _Aktiv flag further down. All three values are 0 and all three flags are False in every
        ' preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = False

#End Region

#Region "Erzeuger"

        ' In the GEG presets the generator is the boiler/natural-gas pair. Both GModG presets
        ' replace it with 100/6 for district heating, so type and energy carrier always change
        ' together.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Typ = 4 ' Kessel
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Energietraeger = 1 ' Erdgas
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Zone = 1 ' unbeheizt
        ' Gleicher_Erzeuger_Heizung is 1 in every preset, so each one links hot water to the
        ' heating generator.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Gleicher_Erzeuger_Heizung = 1 ' mit vorhandenen Erzeuger von Heizung
        ' The electric boiler-control flag is True in all four presets. This includes the
        ' district-heating ones, where the generator type is not a boiler.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True
        ' The four district-heating fields are all 0 in the boiler presets. The GModG presets set
        ' Daemmklasse to 3, and slot 3 also sets Hausstation_Aufstellung to 1.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Art_Hausstation = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Daemmklasse = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Hausstation_Aufstellung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0
        ' The heat-pump fields are filled with the same values in every preset, even though no
        ' preset selects a heat pump as generator.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Betriebsmodus = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr = 0
        ' The two 2026 construction-year codes for heat pumps are 1 and 3 in every preset,
        ' separate from Erzeuger_WP_Baujahr, which stays 0.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_alle_anderen = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_Luft_Wasser = 3
        ' The heating-power override is off. Erzeuger_WP_Heizleistung therefore stays at 0 until
        ' another part of the program supplies it.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung = 0 ' muss abgerufen werden mit der Heizungsberechnung

#End Region

#Region "Energiebedarfsausweis 2024"

        ' The whole EE2024 block is the same in all four presets. Both its Aktiv flags are False,
        ' and all generator and carrier codes are 0.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Solaranlage = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Waermeerzeuger = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Waermeerzeuger = 0 ' -
        ' Zuordnung_Waermeerzeuger is 2 and Energietraeger_Anteil_Waermeerzeuger is 100 in every
        ' preset. These are the only non-zero values in the EE2024 block.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Waermeerzeuger = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Anteil_Waermeerzeuger = 100

#End Region


#Region "Übergabe - Allgemein"

        ' Referenzanlage 1 and Flaeche 0 close every block unchanged. No preset carries an area of
        ' its own.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Referenzanlage = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Flaeche = 0

#End Region

#End Region

#Region "Mehrfamilienhaus GEG 2020-2024"

        ' Slot 1 is a copy of slot 0 except for Speicher_Zone and Erzeuger_Zone, which are both 0
        ' here instead of 1.
        Index = 1

        ' The name differs from slot 0 only in the building type. The rule-set part stays GEG
        ' 2020-2024.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Bezeichnung = "Mehrfamilienhaus GEG 2020-2024"
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Aktiv = True

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_vorhanden = True
        ' The solar plant stays present, as in slot 0. This keeps the gas-boiler-plus-solar
        ' configuration for both GEG presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solaranlage_vorhanden = True

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Uebergabe_Korrektur_Waermebedarf = 0

#Region "Verteilung"

        ' The distribution values repeat slot 0 one for one.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Art_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Dezentral_Berechnung = 0

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Regelung = False

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulation = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulationspumpe = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Installationswand = 1

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral = 0

#End Region

#Region "Leitungen"

        ' Pipe types and Leitungsverlegung match slot 0. Leitungsverlegung only changes in slot 3.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilleitungen_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Strangleitungen_Typ = 4
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Stichleitungen_Typ = 4

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Leitungsverlegung = 0

#End Region

#Region "Speicher"

        ' The storage type stays 1 as in slot 0; only the zone on the next line differs.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Typ = 1
        ' Speicher_Zone is 0 here, paired with Erzeuger_Zone 0 below. Slot 0 has 1 for both.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Zone = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_1 = 3
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_2 = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_3 = 2

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Aufstellung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Elektrospeichertyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_selber_Raum = True

#End Region

#Region "Solaranlage"

        ' The solar values match slot 0 exactly.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagentyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Kollektortyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagenart = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Baujahr = 2        ' Baujahr größer gleich 2009
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Neigung = 30
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Ausrichtung = -45  ' entspricht Südwest
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = False

#End Region

#Region "Erzeuger"

        ' Generator type 4 and energy carrier 1 are carried over from slot 0.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Typ = 4            ' Kessel
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Energietraeger = 1 ' Erdgas
        ' Erzeuger_Zone is 0, matching Speicher_Zone in this slot. Unlike slot 0, this line has no
        ' comment naming the zone.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Zone = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Gleicher_Erzeuger_Heizung = 1 ' mit vorhandenen Erzeuger von Heizung
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Art_Hausstation = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Daemmklasse = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Hausstation_Aufstellung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Betriebsmodus = 0
        ' Erzeuger_WP_Baujahr is still 0, the same value slot 0 writes without a comment.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr = 0 'vor 2001
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_alle_anderen = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_Luft_Wasser = 3
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung = 0 ' muss abgerufen werden mit der Heizungsberechnung

#End Region

#Region "Energiebedarfsausweis 2024"

        ' The EE2024 block repeats slot 0 unchanged.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Solaranlage = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Waermeerzeuger = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Waermeerzeuger = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Anteil_Waermeerzeuger = 100

#End Region

#Region "Übergabe - Allgemein"

        ' Referenzanlage and Flaeche match slot 0.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Referenzanlage = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Flaeche = 0

#End Region

#End Region

#Region "Einfamilienhaus GModG 2026"

        ' Slot 2 differs from slot 0 in five fields: the solar flag, storage type 0, generator
        ' type 100, energy carrier 6 and Fernwaerme_Daemmklasse 3. The zones stay at 1, as in slot
        ' 0.
        Index = 2

        ' The name marks the switch from the GEG 2020-2024 presets to the GModG 2026 presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Bezeichnung = "Einfamilienhaus GModG 2026"
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Aktiv = True

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_vorhanden = True
        ' Solaranlage_vorhanden is False here, but the solar block below is still filled with the
        ' same values as the GEG presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solaranlage_vorhanden = False

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Uebergabe_Korrektur_Waermebedarf = 0

#Region "Verteilung"

        ' The distribution values are identical to slots 0 and 1.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Art_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Dezentral_Berechnung = 0

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Regelung = False

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulation = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulationspumpe = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Installationswand = 1

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral = 0

#End Region

#Region "Leitungen"

        ' Leitungsverlegung stays 0 in this single-family preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilleitungen_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Strangleitungen_Typ = 4
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Stichleitungen_Typ = 4

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Leitungsverlegung = 0

#End Region

#Region "Speicher"

        ' The storage type drops to 0 while Speicher_vorhanden above stays True. The two fields
        ' are written independently.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Typ = 0 'Ohne Angabe
        ' The zone stays 1, paired with Erzeuger_Zone 1 further down, as in the other
        ' single-family preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Zone = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_1 = 3
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_2 = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_3 = 2

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Aufstellung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Elektrospeichertyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_selber_Raum = True

#End Region

#Region "Solaranlage"

        ' The solar values are written even though the solar flag is False. They match slots 0 and
        ' 1, so turning the flag on later would find these defaults already in place.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagentyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Kollektortyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagenart = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Baujahr = 2        ' Baujahr größer gleich 2009
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Neigung = 30
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Ausrichtung = -45  ' entspricht Südwest
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = False

#End Region

#Region "Erzeuger"

        ' Type 100 and carrier 6 replace the boiler/gas pair of slots 0 and 1. The two fields
        ' change together in both GModG presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Typ = 100                'Nah- oder Fernwärme
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Energietraeger = 6       'Fernwärme
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Zone = 1                 'unbeheizt
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Gleicher_Erzeuger_Heizung = 1     'mit vorhandenen Erzeuger von Heizung
        ' The electric boiler-control flag stays True here, unchanged from the boiler presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Art_Hausstation = 0          'indirekt
        ' Daemmklasse 3 is the only district-heating field that differs from the zeros of the GEG
        ' presets in this slot.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Daemmklasse = 3              'nicht gedämmte Wärmeübergabestation
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Hausstation_Aufstellung = 0  'selber Raum
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0
        ' The heat-pump fields keep the same values as in the boiler presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Betriebsmodus = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr = 0 'vor 2001
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_alle_anderen = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_Luft_Wasser = 3
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung = 0 ' muss abgerufen werden mit der Heizungsberechnung

#End Region

#Region "Energiebedarfsausweis 2024"

        ' The EE2024 block is unchanged from the GEG presets.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Solaranlage = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Waermeerzeuger = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Waermeerzeuger = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Anteil_Waermeerzeuger = 100

#End Region

#Region "Übergabe - Allgemein"

        ' Referenzanlage and Flaeche match every other slot.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Referenzanlage = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Flaeche = 0

#End Region

#End Region

#Region "Mehrfamilienhaus GModG 2026"

        ' Slot 3 differs from slot 2 in four fields: Leitungsverlegung 1, Speicher_Zone 0,
        ' Erzeuger_Zone 0 and Fernwaerme_Hausstation_Aufstellung 1.
        Index = 3

        ' This is the last preset this sub writes; any slot after index 3 keeps its previous
        ' contents.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Bezeichnung = "Mehrfamilienhaus GModG 2026"
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Aktiv = True

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_vorhanden = True
        ' As in slot 2, there is no solar plant, but the solar fields below are still filled.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solaranlage_vorhanden = False

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Uebergabe_Korrektur_Waermebedarf = 0

#Region "Verteilung"

        ' The distribution block is the fourth identical copy.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Art_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Berechnung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Gruppe_Dezentral_Berechnung = 0

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral_Regelung = False

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulation = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Zirkulationspumpe = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Installationswand = 1

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilung_Dezentral = 0

#End Region

#Region "Leitungen"

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Verteilleitungen_Typ = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Strangleitungen_Typ = 4
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Stichleitungen_Typ = 4

        ' This is the only preset with Leitungsverlegung 1; the other three write 0.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Leitungsverlegung = 1

#End Region

#Region "Speicher"

        ' The storage type is 0, the same as the other GModG preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Typ = 0 ' Ohne Angabe
        ' The zone is 0, paired with Erzeuger_Zone 0 below, following the multi-family pattern of
        ' slot 1.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Zone = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_1 = 3
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_2 = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Baujahr_3 = 2

        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Aufstellung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_Elektrospeichertyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Speicher_selber_Raum = True

#End Region

#Region "Solaranlage"

        ' The solar values are again identical to the other three slots.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagentyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Kollektortyp = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Anlagenart = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Baujahr = 2 ' Baujahr größer gleich 2009
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Neigung = 30
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Ausrichtung = -45 ' entspricht Südwest
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Kollektorflaeche_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Solar_Manuell_Speichervolumen_Solarteil_Aktiv = False

#End Region

#Region "Erzeuger"

        ' The generator type and energy carrier match slot 2.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Typ = 100 ' Nah- oder Fernwärme
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Energietraeger = 6 ' Fernwärme
        ' Erzeuger_Zone 0 matches Speicher_Zone in this slot and equals the value used in slot 1.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Zone = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Gleicher_Erzeuger_Heizung = 1 ' mit vorhandenen Erzeuger von Heizung
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Art_Hausstation = 0 ' indirekt
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Daemmklasse = 3 ' nicht gedämmte Wärmeübergabestation
        ' Aufstellung is 1 here. Slot 2 writes 0, which its comment there names as the same room.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Hausstation_Aufstellung = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Betriebsmodus = 0
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr = 0 'vor 2001
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_alle_anderen = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Baujahr_2026_Luft_Wasser = 3
        ' The heat-power override stays off, so the power value remains 0 as in every other
        ' preset.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung_Aktiv = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Erzeuger_WP_Heizleistung = 0 ' muss abgerufen werden mit der Heizungsberechnung

#End Region

#Region "Energiebedarfsausweis 2024"

        ' The final EE2024 block repeats the same values as the other three slots.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Solaranlage = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Solaranlage = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Aktiv_Waermeerzeuger = False
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Waermeerzeuger = 0 ' -
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Zuordnung_Waermeerzeuger = 2
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).EE2024_Energietraeger_Anteil_Waermeerzeuger = 100

#End Region

#Region "Übergabe - Allgemein"

        ' Referenzanlage 1 and Flaeche 0 are written last. After this the sub has filled all four
        ' slots and changes nothing else.
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Referenzanlage = 1
        VB_Warmwasser_Nutzung_Wohnbau_18599(Index).Flaeche = 0

#End Region

#End Region

    End Sub

#End Region


End Module
