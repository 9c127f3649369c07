' Codes that the component and system classes of this library compare with the values the
' program stores (combo box ItemData, Single fields of Class_Structure).

''' <summary>Usage of a roof window (Class_WB_Bauteil_Dachfenster).</summary>
Public Enum Fenster_NutzungsArt
    Aussenluft = 0
    Treppenraum = 1
    Innenwand = 2
    Lichtkuppel = 3
End Enum

''' <summary>Kind of sun protection; the value picks label Beschriftung_Fenster_Sonnenschutz_N.</summary>
Public Enum Fenster_Sonnenschutz
    Ohne = 0
    Aussenrollladen_Lamellen = 1
    Aussenjalousien_Fluegel = 2
    Innenjalousien = 3
    Rollladen_Lamellen = 4
    Sonnensegel = 5
    Aussenmarkise = 6
    Vordaecher_Balkone = 7
    stehende_laendliche = 8
    staedtisch_dichte = 9
    Reflexion_am_Einfallsort = 10
    Reflexion_vom_Vordach = 11
    Reflexion_von_davor_stehenden_Gebaeuden = 12
    Sonnenrollladen_Lamellen = 13
    Sonnensegel_Rollladen_Lamellen_un_fest_montiert = 14
    Sonnensegel_Rollladen_Lamellen_fest_montiert = 15
    Aussenjalousien_Fluegel_100_einbaubereit_geschlossen = 16
    Innenjalousien_100_einbaubereit_geschlossen = 17
End Enum

''' <summary>How a sun protection is operated (Sonnenschutz_Typ).</summary>
Public Enum Fenster_Sonnenschutz_Wirkprinzip
    ohne = 0
    manuell = 1
    Strahlungsabhaengig = 2
End Enum

''' <summary>Zone_Bauteillage: 1 outside air, 2 another zone, 3 unknown.</summary>
Public Enum Bauteillage
    Extern = 1
    Intern = 2
    Unbekannt = 3
End Enum

''' <summary>Berechnungsart of a window: computed from its parts or manufacturer values.</summary>
Public Enum UnbekanntWert
    Berechnen = 0
    Herstellerwerte = 2
End Enum

''' <summary>Bauteilaufbauten of a component: 0 when it has no layer build-up.</summary>
Public Enum Enum_Bauteilaufbauten
    ohne_Schichten = 0
End Enum

Public Enum Enum_BT_Opak
    Nein = 0
    Ja = 1
End Enum

''' <summary>Orientation codes -7 to 0, as the component screens store them.</summary>
Public Enum VarHimmelsrichtung_Solar
    Nord = -7
    West = -6
    Sued = -5
    Ost = -4
    Nord_West = -3
    Sued_West = -2
    Nord_Ost = -1
    Sued_Ost = 0
End Enum

''' <summary>Internal heat gain level of a zone (DLL_Zone.Waermezufuhr).</summary>
Public Enum VarWaermezufuhr
    niedrig = 0
    mittel = 1
    hoch = 2
End Enum

''' <summary>Hot water distribution (Verteilung_Art_Berechnung).</summary>
Public Enum VarBerechnungsart
    zentral_mit_heizung = 0
    dezentral = 1
    zentral_ohne_heizung = 2
End Enum

''' <summary>Kaeltemaschine_Art_Direkt of a cooling system.</summary>
Public Enum VarKaeltemaschine
    Elektr_Kompressionskaeltemaschine_mit_Wasserkühlung_nach_DIN_EN_14511 = 1
    Absorptionswärmepumpe_mit_Wasserkühlung_nach_DIN_EN_14511 = 2
    Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Split = 3
    Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit = 4
    Kompressionswärmepumpe_Kältemittelkreislauf_mit_Direktverdampfung_Multisplit_Variabler_Kältemittelstrom = 5
    Kompressionswärmepumpe_Kältemittelkreislauf_als_dezentrales_Gerät_in_der_konditionierten_Zone = 6
End Enum

''' <summary>Energy carrier codes.</summary>
Public Enum VarTraeger
    Strom = 10
End Enum

''' <summary>Erzeuger_Zone 0 is the unheated area.</summary>
Public Enum VarBeheizt
    unbeheizt = 0
End Enum

''' <summary>Generator type of district heating.</summary>
Public Enum VarWaermeverteilung
    Fernwaerme = 100
End Enum

''' <summary>District heating substation (Erzeuger_Fernwaerme_Hausstation), 2018 and 2025 lists.</summary>
Public Enum VarFernwaerme_Hausstation
    indirekt_credit_Fernwaermetemperatur_105_60 = 0
    indirekt_credit_Fernwaermetemperatur_140_70 = 1
    indirekt_credit_Fernwaermetemperatur_105_70 = 2
    indirekt_credit_Fernwaermetemperatur_174_72 = 3
    Hausstation_ohne_Pumpe_Differenzdruck_Regelung_Anlage_ohne_Fordervolumenregeling_fuer_Thermische_Solaranlagen = 0
    Hausstation_mit_Pumpe_mit_Drehzahlregelung = 1
    Hausstation_mit_Pumpe_mit_Differenzdruck_Regelung_Anlage_mit_Fordervolumenregelung_fuer_Thermische_Solaranlagen_ = 2
    Hausstation_mit_Pumpe_mit_Differenzdruckregelung = 3
End Enum

Public Enum VarFernwaerme_Hausstation_Daemmklasse
    Gute_Daemmung = 0
    Sehr_gute_Daemmung_ = 1
    sehr_kleine_Standzeiten = 2
    Hocheffiziente_Daemmung_ = 3
End Enum

Public Enum Fernwaerme_Daemmklasse
    Daemmklasse_A = 0
    Daemmklasse_B = 1
    Daemmklasse_C = 2
    Daemmklasse_D = 3
End Enum

Public Enum VarFernwaerme_Vorlauftemperaturregelung
    witterungsgefuehrt_bei_kurzem_Fernwaerme_Netz_Non_Anex_66 = 0
    schwankende_Temperatur = 1
End Enum

Public Enum Fernwaerme_Vorlauftemperaturregelung
    witterungsgefuehrt = 0
    konstant = 1
End Enum

''' <summary>Erzeuger_Fernwaerme_Hausuebergabestation, 2018 list.</summary>
Public Enum VarFernwaerme_Hausstation_berechnung_bzw
    Anlage_unterliegt_der_EnEV = 0
    Anlage_unterliegt_nicht_der_EnEV = 1
End Enum

''' <summary>Erzeuger_Fernwaerme_Hausuebergabestation, 2025 list.</summary>
Public Enum Fernwaerme_Hausuebergabestation
    vorhanden = 0
    nicht_vorhanden = 1
End Enum

''' <summary>gleicher_Erzeuger_wie_Trinkwarmwasser: 0 no, 1 and 2 the two kinds of yes.</summary>
Public Enum VarHeizung_gleicher_Erzeuger
    nein = 0
    ja_gemeinsame_Nutzung = 1
    ja_gemeinsame_Nutzung_sonstige = 2
End Enum

Public Enum VarGleicherErzeugerTWW
    Nein = 0
    Ja_und_Heizungsanteil_berechnen = 1
    Ja_aber_gesonderte_Stromzaehlung = 2
End Enum

Public Class Class_Zone
    ''' <summary>Zone_Bauteillage of a basement component: 1 outside air, 2 another zone, 3 soil.</summary>
    Public Enum Enum_Zone_Bauteillage
        Aussenluft_unter_Erdreich = 1
        Raumluft_unter_Erdreich_Waende = 2
        Raumluft_unter_Erdreich_Bodenplatte = 3
    End Enum
End Class
