Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Das Erstellen des Ausdrucks kann je nach Anzahl der Seiten länger dauern. Bitt"& _ 
            "e warten Sie.|Printing process is depending from number of page and could last "& _ 
            "for some time.|3|4|5|6|7|8|")>  _
        Public Property Meldung_Ausdruck_Hinweis() As String
            Get
                Return CType(Me("Meldung_Ausdruck_Hinweis"),String)
            End Get
            Set
                Me("Meldung_Ausdruck_Hinweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zwischenergebnisse|Provisional result|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zwischenergebnisse() As String
            Get
                Return CType(Me("Beschriftung_Zwischenergebnisse"),String)
            End Get
            Set
                Me("Beschriftung_Zwischenergebnisse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu unbeheizten Räumen|walls towards unheated rooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_8() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_8"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu niedrig beheizten Räumen|walls towards low heated rooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_9() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_9"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend/ weiß od. reflektierende Oberfläche, geringe Tranzparenz|inside/whit"& _ 
            "e or reflecting surface, low transparency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend/ helle Farben, geringe Tranzparenz|inside/ light colours, low transp"& _ 
            "arency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend/ dunkle Farben, höhere Tranzparenz|inside/dark colours, higher trans"& _ 
            "parency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend, Jalousien, drehbare Lamellen, hinterlüftet|outside, blinds, rotatab"& _ 
            "le slat blinds, rear ventilated|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend, Jalousien, Rolläden, Fensterläden|outside, blinds, roller shutters,"& _ 
            " shutters|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vordächer, Loggien|canopies, loggias|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Markisen, oben und seitlich ventiliert|blinds, ventilated at the top and at the si"& _ 
            "des|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_7() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_7"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Markisen, allgemein|blinds, general|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_8() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_8"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DIN V 4108-6")>  _
        Public Property Beschriftung_Berechnungsart_4108_1() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsart_4108_1"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsart_4108_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizperiodenbilanzverfahren (Neubau)")>  _
        Public Property Beschriftung_Berechnungsart_4108_2() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsart_4108_2"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsart_4108_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizperiodenbilanzverfahren (Bestand)")>  _
        Public Property Beschriftung_Berechnungsart_4108_3() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsart_4108_3"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsart_4108_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzfläche|floor space|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzflaeche() As String
            Get
                Return CType(Me("Beschriftung_Nutzflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Nutzflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Geschosshöhe|floor height|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Geschosshoehe() As String
            Get
                Return CType(Me("Beschriftung_Geschosshoehe"),String)
            End Get
            Set
                Me("Beschriftung_Geschosshoehe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sohlenumfang|sole plate dimension|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_nur_Sohlenumfang() As String
            Get
                Return CType(Me("Beschriftung_nur_Sohlenumfang"),String)
            End Get
            Set
                Me("Beschriftung_nur_Sohlenumfang") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Warmwasserbereitung aus Strom|hot-water generation made of electric current|3|4|5"& _ 
            "|6|7|8|")>  _
        Public Property Beschriftung_Warmwasserbereitung_Strom() As String
            Get
                Return CType(Me("Beschriftung_Warmwasserbereitung_Strom"),String)
            End Get
            Set
                Me("Beschriftung_Warmwasserbereitung_Strom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizunterbrechung|heating interruption|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Stunden() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Stunden"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Stunden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Manueller Wert Wärmespeicherfähigkeit Gebäude|manual  value of active thermal cap"& _ 
            "acity|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_CWirk() As String
            Get
                Return CType(Me("Beschriftung_CWirk"),String)
            End Get
            Set
                Me("Beschriftung_CWirk") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude bis 3 Vollgeschosse und nicht mehr als 2 Wohneinheiten, Einfamilienhäuser"& _ 
            "; Zweifamilienhäuser bis 2 Vollgeschosse und 3 Wohneinheiten.|3-full-storey bu"& _ 
            "ildings and not more than 2 apartments , single-family houses|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeude_Vollgeschosse() As String
            Get
                Return CType(Me("Beschriftung_Gebaeude_Vollgeschosse"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeude_Vollgeschosse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kontrollierte Be-/Entlüftung|controlled ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Be_Entlueftung() As String
            Get
                Return CType(Me("Beschriftung_Be_Entlueftung"),String)
            End Get
            Set
                Me("Beschriftung_Be_Entlueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anteil|rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Be_Entlueftung_Anteil() As String
            Get
                Return CType(Me("Beschriftung_Be_Entlueftung_Anteil"),String)
            End Get
            Set
                Me("Beschriftung_Be_Entlueftung_Anteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schwere Bauart|massive construction|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart_5() As String
            Get
                Return CType(Me("Beschriftung_Bauart_5"),String)
            End Get
            Set
                Me("Beschriftung_Bauart_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leichte Bauart|light construction|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart_6() As String
            Get
                Return CType(Me("Beschriftung_Bauart_6"),String)
            End Get
            Set
                Me("Beschriftung_Bauart_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ohne|without|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Be_Entlueftung_1() As String
            Get
                Return CType(Me("Beschriftung_Be_Entlueftung_1"),String)
            End Get
            Set
                Me("Beschriftung_Be_Entlueftung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu-/Abluftanlage ohne WRG|supply air -/vitiated air equipment without heat recover"& _ 
            "y|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Be_Entlueftung_2() As String
            Get
                Return CType(Me("Beschriftung_Be_Entlueftung_2"),String)
            End Get
            Set
                Me("Beschriftung_Be_Entlueftung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftanlage ohne WRG|vitiated air equipment without heat recovery|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Be_Entlueftung_3() As String
            Get
                Return CType(Me("Beschriftung_Be_Entlueftung_3"),String)
            End Get
            Set
                Me("Beschriftung_Be_Entlueftung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Geographische Lage|geographical position|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_GEOLage() As String
            Get
                Return CType(Me("Beschriftung_GEOLage"),String)
            End Get
            Set
                Me("Beschriftung_GEOLage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("45° nördlicher Breite|45° northern latitude|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_GEOLage_1() As String
            Get
                Return CType(Me("Beschriftung_GEOLage_1"),String)
            End Get
            Set
                Me("Beschriftung_GEOLage_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("55° nördlicher Breite|55° northern latitude|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_GEOLage_2() As String
            Get
                Return CType(Me("Beschriftung_GEOLage_2"),String)
            End Get
            Set
                Me("Beschriftung_GEOLage_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsegestützte Feuerung|fan supported firing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Geblaeseunterstuetzte_Feuerung() As String
            Get
                Return CType(Me("Beschriftung_Geblaeseunterstuetzte_Feuerung"),String)
            End Get
            Set
                Me("Beschriftung_Geblaeseunterstuetzte_Feuerung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pelletkessel, System mit Pufferspeicher")>  _
        Public Property Beschriftung_Erzeugertyp_20() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_20"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_20") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse - Pellet-Zentralheizkessel - Klasse 2|biomass – pellet-central heating bo"& _ 
            "iler – class 2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeugertyp_21() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_21"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_21") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse - Pellet-Zentralheizkessel - Klasse 1|biomass – pellet-central heating bo"& _ 
            "iler – class 1|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeugertyp_22() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_22"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hackschnitzelkessel, System mit Pufferspeicher")>  _
        Public Property Beschriftung_Erzeugertyp_23() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_23"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_23") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse - Hackschnitzel-Zentralheizkessel - Klasse 2|biomass - chip-central heat"& _ 
            "ing boiler - class 2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeugertyp_24() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_24"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_24") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse - Hackschnitzel-Zentralheizkessel - Klasse 1|biomass - chip-central heat"& _ 
            "ing boiler - class 1|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeugertyp_25() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_25"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_25") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Luft/Wasser")>  _
        Public Property Beschriftung_Erzeugertyp_125() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_125"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_125") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Sole/Wasser (Erdsonde)")>  _
        Public Property Beschriftung_Erzeugertyp_126() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_126"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_126") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Sole/Wasser (Erdkollektor)")>  _
        Public Property Beschriftung_Erzeugertyp_127() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_127"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_127") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Wasser/Wasser")>  _
        Public Property Beschriftung_Erzeugertyp_128() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_128"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_128") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Luft/Luft Kompaktgerät")>  _
        Public Property Beschriftung_Erzeugertyp_129() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_129"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_129") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwärme|district heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeuger_Fernwaerme() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Fernwaerme"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Fernwaerme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmepumpe|heat pump|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeuger_Waermepumpe() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Waermepumpe"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Waermepumpe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachheizung|supplementary heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeuger_Nachheizung() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Nachheizung"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Nachheizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizgrenztemperatur|heat limited temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Heizgrenztemperatur() As String
            Get
                Return CType(Me("Beschriftung_WP_Heizgrenztemperatur"),String)
            End Get
            Set
                Me("Beschriftung_WP_Heizgrenztemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baujahr|construction year|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Baujahr() As String
            Get
                Return CType(Me("Beschriftung_WP_Baujahr"),String)
            End Get
            Set
                Me("Beschriftung_WP_Baujahr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wämeverteilsystem|heat distribution system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Warmeverteilsystem() As String
            Get
                Return CType(Me("Beschriftung_WP_Warmeverteilsystem"),String)
            End Get
            Set
                Me("Beschriftung_WP_Warmeverteilsystem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Eigenschaften Flächenheizung|characteristics of radiant panel heating|3|4|5|6|7|"& _ 
            "8|")>  _
        Public Property Beschriftung_WP_Eigenschaften_Flaechenheizung() As String
            Get
                Return CType(Me("Beschriftung_WP_Eigenschaften_Flaechenheizung"),String)
            End Get
            Set
                Me("Beschriftung_WP_Eigenschaften_Flaechenheizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verlegeabstand|laying range|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Verlegeabstand() As String
            Get
                Return CType(Me("Beschriftung_WP_Verlegeabstand"),String)
            End Get
            Set
                Me("Beschriftung_WP_Verlegeabstand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Betriebsart|mode of operating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Betriebsart() As String
            Get
                Return CType(Me("Beschriftung_WP_Betriebsart"),String)
            End Get
            Set
                Me("Beschriftung_WP_Betriebsart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bivalenztemperatur|bivalence temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Bivalenztemperatur() As String
            Get
                Return CType(Me("Beschriftung_WP_Bivalenztemperatur"),String)
            End Get
            Set
                Me("Beschriftung_WP_Bivalenztemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10 °C Gebäude nach KfW 40")>  _
        Public Property Beschriftung_Waermepumpe_Heizgrenztemperatur_1() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12 °C Gebäude nach GEG und EnEV 2009")>  _
        Public Property Beschriftung_Waermepumpe_Heizgrenztemperatur_2() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_2") = value
            End Set
        End Property
    End Class
End Namespace
