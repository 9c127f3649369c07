Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung der maximalen Primärenergie gem GEG §23 Abs. 2 (Strombedarf für Hei"& _ 
            "zung, Kühlung und Hilfsenergien)")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_5() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_5"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Berechnung der maximalen Primärenergie gem GEG §23 Abs. 2 (Strombedarf für Hei"& _ 
            "zung, Kühlung, Hilfsenergien und für Beleuchtung)")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_6() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_6"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Wohngebäude (BEG) vom 21.07.2022")>  _
        Public Property Beschriftung_BEG_WB_Foerderbedingungen_1() As String
            Get
                Return CType(Me("Beschriftung_BEG_WB_Foerderbedingungen_1"),String)
            End Get
            Set
                Me("Beschriftung_BEG_WB_Foerderbedingungen_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Nichtwohngebäude (BEG) vom 21.07.20"& _ 
            "22")>  _
        Public Property Beschriftung_BEG_NWB_Foerderbedingungen_1() As String
            Get
                Return CType(Me("Beschriftung_BEG_NWB_Foerderbedingungen_1"),String)
            End Get
            Set
                Me("Beschriftung_BEG_NWB_Foerderbedingungen_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 85 - Der mittlere Wärmedurchgangskoeffizient für alle Bauteile wird in al"& _ 
            "len Zonen eingehalten.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 85 - Der mittlere Wärmedurchgangskoeffizient für alle Bauteile wird nicht "& _ 
            "in allen Zonen eingehalten.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden nicht erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erweiterung und Ausbau")>  _
        Public Property Beschriftung_Erweiterung_Ausbau() As String
            Get
                Return CType(Me("Beschriftung_Erweiterung_Ausbau"),String)
            End Get
            Set
                Me("Beschriftung_Erweiterung_Ausbau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausdruck gemäß Beiblatt_3")>  _
        Public Property Beschriftung_Ausdruck_Beiblatt_3() As String
            Get
                Return CType(Me("Beschriftung_Ausdruck_Beiblatt_3"),String)
            End Get
            Set
                Me("Beschriftung_Ausdruck_Beiblatt_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 40 und WPB-Klasse (Sanierung) werd"& _ 
            "en erfüllt.")>  _
        Public Property Beschriftung_EH_40_WPB_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_WPB_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_WPB_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 40 und EE und WPB-Klasse (Sanierun"& _ 
            "g) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_EE_WPB_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_EE_WPB_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_EE_WPB_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 55 und WPB-Klasse (Sanierung) werd"& _ 
            "en erfüllt.")>  _
        Public Property Beschriftung_EH_55_WPB_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_WPB_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_WPB_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 55 und EE und WPB-Klasse (Sanierun"& _ 
            "g) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_EE_WPB_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_EE_WPB_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_EE_WPB_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 40 und NH und WPB-Klasse (Sanierun"& _ 
            "g) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_NH_WPB_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_NH_WPB_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_NH_WPB_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 55 und NH und WPB-Klasse (Sanierun"& _ 
            "g) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_NH_WPB_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_NH_WPB_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_NH_WPB_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hinweis: Auswahl NH-Klasse fehlt!")>  _
        Public Property Beschriftung_EH_NH_Klasse_fehlt() As String
            Get
                Return CType(Me("Beschriftung_EH_NH_Klasse_fehlt"),String)
            End Get
            Set
                Me("Beschriftung_EH_NH_Klasse_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die EE-Klasse und die NH-Klasse dürfen nicht gleichzeitig gewählt werden.")>  _
        Public Property Meldung_KfW_EE_NH_koennen_nicht_gleichzeitig() As String
            Get
                Return CType(Me("Meldung_KfW_EE_NH_koennen_nicht_gleichzeitig"),String)
            End Get
            Set
                Me("Meldung_KfW_EE_NH_koennen_nicht_gleichzeitig") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Für das ausgewählte Förderprogramm kann keine KfW-XML erstellt werden. ")>  _
        Public Property Meldung_KfW_XML_Foerderprogramm() As String
            Get
                Return CType(Me("Meldung_KfW_XML_Foerderprogramm"),String)
            End Get
            Set
                Me("Meldung_KfW_XML_Foerderprogramm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Für das ausgewählte Gebäude-Energie-Gesetz (GEG) kann keine KfW-XML erstellt "& _ 
            "werden. ")>  _
        Public Property Meldung_KfW_XML_Gesetz() As String
            Get
                Return CType(Me("Meldung_KfW_XML_Gesetz"),String)
            End Get
            Set
                Me("Meldung_KfW_XML_Gesetz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anteil am Gesamtvolumen")>  _
        Public Property Beschriftung_Anteil_Gesamtvolumen() As String
            Get
                Return CType(Me("Beschriftung_Anteil_Gesamtvolumen"),String)
            End Get
            Set
                Me("Beschriftung_Anteil_Gesamtvolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Wohngebäude (BEG) vom 01.03.2023")>  _
        Public Property Beschriftung_BEG_WB_Foerderbedingungen_2() As String
            Get
                Return CType(Me("Beschriftung_BEG_WB_Foerderbedingungen_2"),String)
            End Get
            Set
                Me("Beschriftung_BEG_WB_Foerderbedingungen_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Wohngebäude (BEG) 2024 (Stand 01.01."& _ 
            "2024)")>  _
        Public Property Beschriftung_BEG_WB_Foerderbedingungen_3() As String
            Get
                Return CType(Me("Beschriftung_BEG_WB_Foerderbedingungen_3"),String)
            End Get
            Set
                Me("Beschriftung_BEG_WB_Foerderbedingungen_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Nichtwohngebäude (BEG) vom 01.03.202"& _ 
            "3")>  _
        Public Property Beschriftung_BEG_NWB_Foerderbedingungen_2() As String
            Get
                Return CType(Me("Beschriftung_BEG_NWB_Foerderbedingungen_2"),String)
            End Get
            Set
                Me("Beschriftung_BEG_NWB_Foerderbedingungen_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Nichtwohngebäude (BEG) 2024 (Stand 0"& _ 
            "1.01.2024)")>  _
        Public Property Beschriftung_BEG_NWB_Foerderbedingungen_3() As String
            Get
                Return CType(Me("Beschriftung_BEG_NWB_Foerderbedingungen_3"),String)
            End Get
            Set
                Me("Beschriftung_BEG_NWB_Foerderbedingungen_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Nichtwohngebäude (BEG) 2024 (Stand 0"& _ 
            "1.10.2024)")>  _
        Public Property Beschriftung_BEG_NWB_Foerderbedingungen_4() As String
            Get
                Return CType(Me("Beschriftung_BEG_NWB_Foerderbedingungen_4"),String)
            End Get
            Set
                Me("Beschriftung_BEG_NWB_Foerderbedingungen_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für effiziente Gebäude Wohngebäude (BEG) 2024 (Stand 01.10."& _ 
            "2024)")>  _
        Public Property Beschriftung_BEG_WB_Foerderbedingungen_4() As String
            Get
                Return CType(Me("Beschriftung_BEG_WB_Foerderbedingungen_4"),String)
            End Get
            Set
                Me("Beschriftung_BEG_WB_Foerderbedingungen_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (95% geschlossen - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_14() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_14"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (95% geschlossen - dunkelgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_15() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_15"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (85% geschlossen - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_16() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_16"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (85% geschlossen - dunkelgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_17() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_17"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1-fach Glas")>  _
        Public Property Beschriftung_Glastyp_1() As String
            Get
                Return CType(Me("Beschriftung_Glastyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Glastyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2-fach Glas")>  _
        Public Property Beschriftung_Glastyp_2() As String
            Get
                Return CType(Me("Beschriftung_Glastyp_2"),String)
            End Get
            Set
                Me("Beschriftung_Glastyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3-fach Glas")>  _
        Public Property Beschriftung_Glastyp_3() As String
            Get
                Return CType(Me("Beschriftung_Glastyp_3"),String)
            End Get
            Set
                Me("Beschriftung_Glastyp_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich ohne zus. Randdämmung")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_1() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_1"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich mit zus. waag. Randdämmung >= 5m")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_2() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_2"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich mit zus. senk. Randdämmung >= 1,5m")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_3() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_3"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Böden beh. Kellerräume gegen Erdreich")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_4() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_4"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aufgestellter Fußboden")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_5() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_5"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte (niedrich beh. Räume)")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_6() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_6"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wintergartensohle")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_7() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_7"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich mit zus. senk. Randdämmung 0,5m >= D < 1,5m")>  _
        Public Property Beschriftung_Sohle_Nutzung_2023_8() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_8"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände beheizter Kellerräume gegen Erdreich")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_1() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_1"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kellerdecken unb. Kellerräume gegen Erdreich, Wände und Boden ohne Perimeter"& _ 
            "dämmung")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_2() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_2"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kellerdecken unb. Kellerräume gegen Erdreich, Wände und Boden mit Perimeterdäm"& _ 
            "mung")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_3() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_3"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Türen unb. Kellerräume gegen Erdreich, Wände und Boden ohne Perimeterdämmung")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_4() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_4"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Türen unb. Kellerräume gegen Erdreich, Wände und Boden mit Perimeterdämmung")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_5() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_5"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kellerdecken unb. Kellerräume gegen Erdreich, Wände mit / Boden ohne Perimete"& _ 
            "rdämmung")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_6() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_6"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Türen unb. Kellerräume gegen Erdreich, Wände mit / Boden ohne Perimeterdämmung")>  _
        Public Property Beschriftung_Keller_Nutzung_2023_7() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_7"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raumweise bedarfsgefuehrt")>  _
        Public Property Beschriftung_Raumweise_bedarfsgefuehrt() As String
            Get
                Return CType(Me("Beschriftung_Raumweise_bedarfsgefuehrt"),String)
            End Get
            Set
                Me("Beschriftung_Raumweise_bedarfsgefuehrt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmezufuhr je Tag")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Waermezufuhr_je_Tag() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Waermezufuhr_je_Tag"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Waermezufuhr_je_Tag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Saunabereich")>  _
        Public Property Beschriftung_Flaeche_Art_9() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_9"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Laborfläche")>  _
        Public Property Beschriftung_Flaeche_Art_10() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_10"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fitnessraum")>  _
        Public Property Beschriftung_Flaeche_Art_11() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_11"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelbüro- oder Gruppenbüro")>  _
        Public Property Beschriftung_Flaeche_Art_2023_1() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_1"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_2023_1") = value
            End Set
        End Property
    End Class
End Namespace
