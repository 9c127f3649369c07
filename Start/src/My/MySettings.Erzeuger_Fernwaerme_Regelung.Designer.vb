Option Strict On
Option Explicit On

Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1979-1994")>  _
        Public Property Beschriftung_Erzeuger_WP_Baujahr_3() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Baujahr_3"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Baujahr_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("vor 1979")>  _
        Public Property Beschriftung_Erzeuger_WP_Baujahr_4() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Baujahr_4"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Baujahr_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innerhalb der Hauszentrale")>  _
        Public Property Beschriftung_innerhalb_Hauszentrale() As String
            Get
                Return CType(Me("Beschriftung_innerhalb_Hauszentrale"),String)
            End Get
            Set
                Me("Beschriftung_innerhalb_Hauszentrale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außerhalb der Hauszentrale")>  _
        Public Property Beschriftung_ausserhalb_Hauszentrale() As String
            Get
                Return CType(Me("Beschriftung_ausserhalb_Hauszentrale"),String)
            End Get
            Set
                Me("Beschriftung_ausserhalb_Hauszentrale") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Sole/Wasser (Eisspeicher)")>  _
        Public Property Beschriftung_Erzeugertyp_133() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_133"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_133") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Trinkwasseranlage")>  _
        Public Property Beschriftung_Solar_Anlagenart_1() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagenart_1"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagenart_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kombianlage mit Heizungsunterstützung")>  _
        Public Property Beschriftung_Solar_Anlagenart_2() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagenart_2"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagenart_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizung")>  _
        Public Property Beschriftung_Erzeuger_WP_Betriebsmodus_4() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Betriebsmodus_4"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Betriebsmodus_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Betriebsmodus")>  _
        Public Property Beschriftung_WP_Betriebsmodus() As String
            Get
                Return CType(Me("Beschriftung_WP_Betriebsmodus"),String)
            End Get
            Set
                Me("Beschriftung_WP_Betriebsmodus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("kein hydraulischer Abgleich")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_3() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_3"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja - mit mehr als 8 Heizkörper/Heizflächen (Zweirohrheizung)")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_4() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_4"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja - maximal 8 Heizkörper/Heizflächen (Zweirohrheizung)")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_5() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_5"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja - Durchflussregler (Einrohrheizung)")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_6() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_6"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja - Durchflussregler dynamisch geregelt (Einrohrheizung)")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_7() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_7"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilintegrierte Heizflächen (Tabs)")>  _
        Public Property Beschriftung_Uebergabe_Typ_6() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_6"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PI-Regler mit Optimierungsfunktion")>  _
        Public Property Beschriftung_Regelung_Art_11() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_11"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zweipunktregler/P-Regler mit Optimierungsfunktion")>  _
        Public Property Beschriftung_Regelung_Art_12() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_12"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmemengenzähler vorhanden")>  _
        Public Property Beschriftung_Waermemengenzaehler_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Waermemengenzaehler_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Waermemengenzaehler_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strangamaturen vorhanden")>  _
        Public Property Beschriftung_Strangamaturen_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Strangamaturen_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Strangamaturen_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abschaltbetrieb")>  _
        Public Property Beschriftung_intermittierende_Betriebsweise_1() As String
            Get
                Return CType(Me("Beschriftung_intermittierende_Betriebsweise_1"),String)
            End Get
            Set
                Me("Beschriftung_intermittierende_Betriebsweise_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Absenkbetrieb")>  _
        Public Property Beschriftung_intermittierende_Betriebsweise_2() As String
            Get
                Return CType(Me("Beschriftung_intermittierende_Betriebsweise_2"),String)
            End Get
            Set
                Me("Beschriftung_intermittierende_Betriebsweise_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher für Wärmepumpe")>  _
        Public Property Beschriftung_Speichertyp_Hz_1() As String
            Get
                Return CType(Me("Beschriftung_Speichertyp_Hz_1"),String)
            End Get
            Set
                Me("Beschriftung_Speichertyp_Hz_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher für Biomasse Wärmeerzeuger")>  _
        Public Property Beschriftung_Speichertyp_Hz_2() As String
            Get
                Return CType(Me("Beschriftung_Speichertyp_Hz_2"),String)
            End Get
            Set
                Me("Beschriftung_Speichertyp_Hz_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Umlaufwasserheizer - vor 1987")>  _
        Public Property Beschriftung_Erzeugertyp_15() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_15"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Umlaufwasserheizer - 1987 bis 1992")>  _
        Public Property Beschriftung_Erzeugertyp_16() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_16"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel - vor 1978")>  _
        Public Property Beschriftung_Erzeugertyp_40() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_40"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel - 1978 bis 1987")>  _
        Public Property Beschriftung_Erzeugertyp_41() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_41"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_41") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel - vor 1978")>  _
        Public Property Beschriftung_Erzeugertyp_42() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_42"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_42") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel - 1978 bis 1994")>  _
        Public Property Beschriftung_Erzeugertyp_43() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_43"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_43") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel - nach 1994")>  _
        Public Property Beschriftung_Erzeugertyp_44() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_44"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_44") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizzeitverfahren")>  _
        Public Property Beschriftung_WLA_1_Betriebsart_1() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_Betriebsart_1"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_Betriebsart_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ganzjahresbetrieb")>  _
        Public Property Beschriftung_WLA_1_Betriebsart_2() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_Betriebsart_2"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_Betriebsart_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innerhalb der Gebäudehülle")>  _
        Public Property Beschriftung_Hausuebergabestation_1() As String
            Get
                Return CType(Me("Beschriftung_Hausuebergabestation_1"),String)
            End Get
            Set
                Me("Beschriftung_Hausuebergabestation_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außerhalb der Gebäudehülle")>  _
        Public Property Beschriftung_Hausuebergabestation_2() As String
            Get
                Return CType(Me("Beschriftung_Hausuebergabestation_2"),String)
            End Get
            Set
                Me("Beschriftung_Hausuebergabestation_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innerhalb der Hauszentrale")>  _
        Public Property Beschriftung_Vorlauftemperaturregelung_1() As String
            Get
                Return CType(Me("Beschriftung_Vorlauftemperaturregelung_1"),String)
            End Get
            Set
                Me("Beschriftung_Vorlauftemperaturregelung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außerhalb der Hauszentrale")>  _
        Public Property Beschriftung_Vorlauftemperaturregelung_2() As String
            Get
                Return CType(Me("Beschriftung_Vorlauftemperaturregelung_2"),String)
            End Get
            Set
                Me("Beschriftung_Vorlauftemperaturregelung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperatur berechnen")>  _
        Public Property Beschriftung_Waermepumpe_Heizgrenztemperatur_4() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_4"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ab 2010")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_4() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_4"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erdsonde")>  _
        Public Property Beschriftung_Erzeuger_WP_Sole_Kollektor_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Sole_Kollektor_1"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Sole_Kollektor_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erdkollektor")>  _
        Public Property Beschriftung_Erzeuger_WP_Sole_Kollektor_2() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Sole_Kollektor_2"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Sole_Kollektor_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kombianlage (Heizung & Trinkwarmwasser)")>  _
        Public Property Beschriftung_Solar_Anlagenart_3() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagenart_3"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagenart_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegende Verteilung, Leitungslängen gem DIN V 4701-10, gemeinsame Installati"& _ 
            "onswand, mit Zirkulation, Pumpe auf Bedarf ausgelegt, Indirekter Speicher, Erzeu"& _ 
            "ger 1: Brennwertkessel (verbessert), Erdgas, Erzeuger 2: Solaranlage mit Flachko"& _ 
            "llektor")>  _
        Public Property Beschriftung_Referenzgebaeude_Warmwasser_18599() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Warmwasser_18599"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Warmwasser_18599") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übergabe mit statischen Heizflächen, Termostatventile mit 1K, Innenliegendes Vertei"& _ 
            "lsystem, Auslegungstemperatur 55/45 °C, Pumpe auf Bedarf ausgelegt, Rohrnetz hyd"& _ 
            "raulisch abgeglichen, Erzeuger 1: Brennwertkessel (verbessert), Erdgas  ")>  _
        Public Property Beschriftung_Referenzgebaeude_Heizung_18599() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Heizung_18599"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Heizung_18599") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("zentrale Abluftanlage, bedarfsgeführt mit geregeltem DC-Ventilator")>  _
        Public Property Beschriftung_Referenzgebaeude_Lueftung_18599() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Lueftung_18599"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Lueftung_18599") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aufstellung Hausübergabestation")>  _
        Public Property Beschriftung_Fernwaerme_Hausuebergabestation() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Hausuebergabestation"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Hausuebergabestation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorlauftemperaturregelung")>  _
        Public Property Beschriftung_Fernwaerme_Vorlauftemperaturregelung() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Vorlauftemperaturregelung"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Vorlauftemperaturregelung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EVU Abschaltzeit")>  _
        Public Property Beschriftung_WP_EVU() As String
            Get
                Return CType(Me("Beschriftung_WP_EVU"),String)
            End Get
            Set
                Me("Beschriftung_WP_EVU") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abschalttemperatur")>  _
        Public Property Beschriftung_WP_Abschalttemperatur() As String
            Get
                Return CType(Me("Beschriftung_WP_Abschalttemperatur"),String)
            End Get
            Set
                Me("Beschriftung_WP_Abschalttemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Betriebsart")>  _
        Public Property Beschriftung_Betriebsart() As String
            Get
                Return CType(Me("Beschriftung_Betriebsart"),String)
            End Get
            Set
                Me("Beschriftung_Betriebsart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Grad der Wärmerückgewinnung")>  _
        Public Property Beschriftung_Grad_Waermerueckgewinnung() As String
            Get
                Return CType(Me("Beschriftung_Grad_Waermerueckgewinnung"),String)
            End Get
            Set
                Me("Beschriftung_Grad_Waermerueckgewinnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäudeautomation")>  _
        Public Property Beschriftung_Gebaeudeautomation() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeautomation"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeautomation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einfache Eingabe")>  _
        Public Property Beschriftung_Einfache_Eingabe() As String
            Get
                Return CType(Me("Beschriftung_Einfache_Eingabe"),String)
            End Get
            Set
                Me("Beschriftung_Einfache_Eingabe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Detaillierte Eingabe")>  _
        Public Property Beschriftung_Detaillierte_Eingabe() As String
            Get
                Return CType(Me("Beschriftung_Detaillierte_Eingabe"),String)
            End Get
            Set
                Me("Beschriftung_Detaillierte_Eingabe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftwechselrate")>  _
        Public Property Beschriftung_Luftwechselrate() As String
            Get
                Return CType(Me("Beschriftung_Luftwechselrate"),String)
            End Get
            Set
                Me("Beschriftung_Luftwechselrate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzerunabhängig permanent reduziert")>  _
        Public Property Beschriftung_SWS_Fenster_Nutzerunabhaengig() As String
            Get
                Return CType(Me("Beschriftung_SWS_Fenster_Nutzerunabhaengig"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Fenster_Nutzerunabhaengig") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderprogramm KfW Effizienzhaus (01.2016 - 03.2016)")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_4() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_4"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderprogramm KfW Effizienzhaus (ab 04.2016)")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_5() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_5"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude Plus wird erfüllt. (Neubau)")>  _
        Public Property Beschriftung_Bewertung_KfW40Plus_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW40Plus_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW40Plus_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Auswahl der Förderbedingungen passt nicht zur Auswahl der Berechnungsverordnung."& _ 
            "")>  _
        Public Property Meldung_KfW_EnEV_Foerderprogramm() As String
            Get
                Return CType(Me("Meldung_KfW_EnEV_Foerderprogramm"),String)
            End Get
            Set
                Me("Meldung_KfW_EnEV_Foerderprogramm") = value
            End Set
        End Property
    End Class
End Namespace
