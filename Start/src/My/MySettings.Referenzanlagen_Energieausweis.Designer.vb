Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aufstellung im unbeheizten Bereich|Installation in unheated area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Aufstellung_unbeheizte_Bereich() As String
            Get
                Return CType(Me("Beschriftung_Aufstellung_unbeheizte_Bereich"),String)
            End Get
            Set
                Me("Beschriftung_Aufstellung_unbeheizte_Bereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzanlage|Reference installation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Referenzanlage() As String
            Get
                Return CType(Me("Beschriftung_Referenzanlage"),String)
            End Get
            Set
                Me("Beschriftung_Referenzanlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: gemeinsame Wärmeerzeugung mit Heizung / Wärmespeicherung: indire"& _ 
            "kt beheizter Speicher (stehend), Aufstellung außerhalb der thermischen Hülle / W"& _ 
            "ärmeverteilung: mit Zirkulation, Pumpe auf Bedarf ausgelegt.")>  _
        Public Property Referenzanlage_Warmwasser_1() As String
            Get
                Return CType(Me("Referenzanlage_Warmwasser_1"),String)
            End Get
            Set
                Me("Referenzanlage_Warmwasser_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("elektrischer Durchlauferhitzer, eine Zapfstelle pro Gerät.")>  _
        Public Property Referenzanlage_Warmwasser_2() As String
            Get
                Return CType(Me("Referenzanlage_Warmwasser_2"),String)
            End Get
            Set
                Me("Referenzanlage_Warmwasser_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("direkte Beleuchtung mit verlustarmen Vorschaltgerät und stabförmiger Leuchtstofflam"& _ 
            "pe")>  _
        Public Property Referenzanlage_Beleuchtung_1() As String
            Get
                Return CType(Me("Referenzanlage_Beleuchtung_1"),String)
            End Get
            Set
                Me("Referenzanlage_Beleuchtung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Niedertemperatur Gebläsekessel, Erdgas, Aufstellung au"& _ 
            "ßerhalb der thermischen Hülle / Wärmeverteilung: Zweirohrnetz, außenliegende Ver"& _ 
            "teilleitungen im unbeheiztem Bereich, innenliegende Steigstränge, innenliegende "& _ 
            "Anbindeleitungen, Systemtemperatur 55/45 °C, hydraulisch abgeglichen, Pumpe auf "& _ 
            "Bedarf ausgelegt, Pumpe mit intermittierender Betrieb. Wärmeübergabe: Raumhöhe <"& _ 
            "= 4 m freie Heizflächen an der Außenwand mit Glasfläche mit Strahlungsschutz, P"& _ 
            "-Regler (2K)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))>  _
        Public Property Referenzanlage_Heizung_1() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_1"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Niedertemperatur Gebläsekessel, Erdgas, Aufstellung au"& _ 
            "ßerhalb der thermischen Hülle / Wärmeverteilung: Zweirohrnetz, außenliegende Ver"& _ 
            "teilleitungen im unbeheiztem Bereich, innenliegende Steigstränge, innenliegende "& _ 
            "Anbindeleitungen, Systemtemperatur 55/45 °C, hydraulisch abgeglichen, Pumpe auf "& _ 
            "Bedarf ausgelegt, Pumpe mit intermittierender Betrieb. Wärmeübergabe: Raumhöhe >"& _ 
            " 4 m Warmwasser-Deckenstrahlplatten, P-Regler (2K)")>  _
        Public Property Referenzanlage_Heizung_2() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_2"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umluftheizung")>  _
        Public Property Referenzanlage_Heizung_3() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_3"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RLT Heizung")>  _
        Public Property Referenzanlage_Heizung_4() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_4"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagenbeschreibung|Description of equipment|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anlagenbeschreibung() As String
            Get
                Return CType(Me("Beschriftung_Anlagenbeschreibung"),String)
            End Get
            Set
                Me("Beschriftung_Anlagenbeschreibung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vermietung/Verkauf")>  _
        Public Property Beschriftung_Gebaeudetyp_2() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonstiges (freiwillig)")>  _
        Public Property Beschriftung_Gebaeudetyp_3() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_3"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aushang bei öff. Gebäuden")>  _
        Public Property Beschriftung_Gebaeudetyp_4() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlass der Ausstellung|Occasion of the exposition|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anlass() As String
            Get
                Return CType(Me("Beschriftung_Anlass"),String)
            End Get
            Set
                Me("Beschriftung_Anlass") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäudetyp|Building type|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeudetyp() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Datenerhebung durch|Data collection through|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Datenerhebung() As String
            Get
                Return CType(Me("Beschriftung_Datenerhebung"),String)
            End Get
            Set
                Me("Beschriftung_Datenerhebung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmebrückenzuschlag|Thermal bridge factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermebrueckenfaktor() As String
            Get
                Return CType(Me("Beschriftung_Waermebrueckenfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Waermebrueckenfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baujahr Gebäude|Year of construction of building|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Baujahr_Gebaeude() As String
            Get
                Return CType(Me("Beschriftung_Baujahr_Gebaeude"),String)
            End Get
            Set
                Me("Beschriftung_Baujahr_Gebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baujahr Anlage|Year of construction of plant|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Baujahr_Anlage() As String
            Get
                Return CType(Me("Beschriftung_Baujahr_Anlage"),String)
            End Get
            Set
                Me("Beschriftung_Baujahr_Anlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Mieteinheiten|Number of rented properties|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl_Wohneinheiten() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Wohneinheiten"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Wohneinheiten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausstelldatum|Date of issue|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ausstelldatum() As String
            Get
                Return CType(Me("Beschriftung_Ausstelldatum"),String)
            End Get
            Set
                Me("Beschriftung_Ausstelldatum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gültig bis|Valid till|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gueltig_bis() As String
            Get
                Return CType(Me("Beschriftung_Gueltig_bis"),String)
            End Get
            Set
                Me("Beschriftung_Gueltig_bis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einsetzbarkeit alternativer Energieversorgungssysteme nach §5 EnEV vor Baubeginn g"& _ 
            "eprüft.|Deployability of alternative power supply system  according to §5 EnEV to"& _ 
            " be checked before start of work.|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Check_alternative_Energien() As String
            Get
                Return CType(Me("Beschriftung_Check_alternative_Energien"),String)
            End Get
            Set
                Me("Beschriftung_Check_alternative_Energien") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Alternative Energieversorgungssysteme werden genutzt für|Alternative power supply s"& _ 
            "ystems will be used for|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_alternative_Energien() As String
            Get
                Return CType(Me("Beschriftung_alternative_Energien"),String)
            End Get
            Set
                Me("Beschriftung_alternative_Energien") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lüftung|ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Lueftung() As String
            Get
                Return CType(Me("Beschriftung_Lueftung"),String)
            End Get
            Set
                Me("Beschriftung_Lueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kühlung|cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lüftungskonzept|Ventilation concept|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Lueftungskonzept() As String
            Get
                Return CType(Me("Beschriftung_Lueftungskonzept"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungskonzept") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergie|Primary energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Primaerenergie() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergie"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Endenergie|Secondary energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Endenergie() As String
            Get
                Return CType(Me("Beschriftung_Endenergie"),String)
            End Get
            Set
                Me("Beschriftung_Endenergie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzgebäude|Building reference|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Referenzgebaeude() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nettovolumen|Net volumes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nettovolumen() As String
            Get
                Return CType(Me("Beschriftung_Nettovolumen"),String)
            End Get
            Set
                Me("Beschriftung_Nettovolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl der Zonen|Number of zones|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl_Zonen() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Zonen"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Zonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H`T vorhanden|H`T available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_HT_vorh() As String
            Get
                Return CType(Me("Beschriftung_HT_vorh"),String)
            End Get
            Set
                Me("Beschriftung_HT_vorh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H`T zulässig|H`T acceptable|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_HT_zul() As String
            Get
                Return CType(Me("Beschriftung_HT_zul"),String)
            End Get
            Set
                Me("Beschriftung_HT_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieausweis|Energy Performance Certificate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energieausweis() As String
            Get
                Return CType(Me("Beschriftung_Energieausweis"),String)
            End Get
            Set
                Me("Beschriftung_Energieausweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baujahr Klima|Air conditioning construction year|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Baujahr_Klima() As String
            Get
                Return CType(Me("Beschriftung_Baujahr_Klima"),String)
            End Get
            Set
                Me("Beschriftung_Baujahr_Klima") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Eingaben sind nicht vollständig|Inputs are not complete|3|4|5|6|7|8|")>  _
        Public Property Meldung_zu_wenig_Angaben() As String
            Get
                Return CType(Me("Meldung_zu_wenig_Angaben"),String)
            End Get
            Set
                Me("Meldung_zu_wenig_Angaben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CO2-Emissionen|CO2-emissions|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_CO2() As String
            Get
                Return CType(Me("Beschriftung_CO2"),String)
            End Get
            Set
                Me("Beschriftung_CO2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verlegung der Verteilleitungen|Relocation of the distribution pipelines|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_Zone() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_Zone"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_Zone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("innerhalb der Zone|Within the zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_Zone_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_Zone_1"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_Zone_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("im unbeheizten Bereich|In unheated area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_Zone_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_Zone_2"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_Zone_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("im beheizten Bereich|In heated area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_Zone_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_Zone_3"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_Zone_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ein-Zonen-Modell|Single zone model|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ein_Zonen_Modell() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäudezone|Construction zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeudezone() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudezone"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudezone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bürogebäude|Office building|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_1() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bürogebäude mit Verkaufseinrichtung oder Gewerbebetrieb|Office building with sales "& _ 
            "– or commercial area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_2() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_2"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bürogebäude mit Gaststätte|Construction office with public house|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_3() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_3"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schule, Kindergarten und -tagesstätte (ohne Duschen)|School, kindergarten and day"& _ 
            " care centers (without showers)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_4() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_4"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schule, Kindergarten und -tagesstätte (mit Duschen)|School, kindergarten and day-c"& _ 
            "are centers (with showers)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_5() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_5"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name|Name|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_BH_Name_1() As String
            Get
                Return CType(Me("Beschriftung_BH_Name_1"),String)
            End Get
            Set
                Me("Beschriftung_BH_Name_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorname|Surname|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_BH_Name_2() As String
            Get
                Return CType(Me("Beschriftung_BH_Name_2"),String)
            End Get
            Set
                Me("Beschriftung_BH_Name_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauvorhaben|Construction project|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauvorhaben() As String
            Get
                Return CType(Me("Beschriftung_Bauvorhaben"),String)
            End Get
            Set
                Me("Beschriftung_Bauvorhaben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mehr-Zonen-Modell|Multi zone model|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Mehr_Zonen_Modell() As String
            Get
                Return CType(Me("Beschriftung_Mehr_Zonen_Modell"),String)
            End Get
            Set
                Me("Beschriftung_Mehr_Zonen_Modell") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungsergebnisse|Calculation findings|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Berechnungsergebnisse() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsergebnisse"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsergebnisse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswertung Projekt|Project evaluation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auswertung_Projekt() As String
            Get
                Return CType(Me("Beschriftung_Auswertung_Projekt"),String)
            End Get
            Set
                Me("Beschriftung_Auswertung_Projekt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswertung Referenzgebaeude|Construction reference evaluation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auswertung_Referenzgebaeude() As String
            Get
                Return CType(Me("Beschriftung_Auswertung_Referenzgebaeude"),String)
            End Get
            Set
                Me("Beschriftung_Auswertung_Referenzgebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht|Overview|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht") = value
            End Set
        End Property
    End Class
End Namespace
