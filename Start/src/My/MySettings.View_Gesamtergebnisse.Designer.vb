Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizzeit|Heating Time|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_Heizzeit() As String
            Get
                Return CType(Me("Beschriftung_View_Heizzeit"),String)
            End Get
            Set
                Me("Beschriftung_View_Heizzeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kühlzeit|Cooling Time|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_Kuehlzeit() As String
            Get
                Return CType(Me("Beschriftung_View_Kuehlzeit"),String)
            End Get
            Set
                Me("Beschriftung_View_Kuehlzeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Max. Heizleistung (Innen)|Max. Heating Capacity (internal)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_max_Heizleistung_Innen() As String
            Get
                Return CType(Me("Beschriftung_View_max_Heizleistung_Innen"),String)
            End Get
            Set
                Me("Beschriftung_View_max_Heizleistung_Innen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Max. Heizleistung (Außen)|Max. Heating Capacity (external)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_max_Heizleistung_Aussen() As String
            Get
                Return CType(Me("Beschriftung_View_max_Heizleistung_Aussen"),String)
            End Get
            Set
                Me("Beschriftung_View_max_Heizleistung_Aussen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Max. Kühlleistung (Innen)|Max. Cooling Capacity (internal)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_max_Kuehlleistung_Innen() As String
            Get
                Return CType(Me("Beschriftung_View_max_Kuehlleistung_Innen"),String)
            End Get
            Set
                Me("Beschriftung_View_max_Kuehlleistung_Innen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Max. Kühlleistung (Außen)|Max. Cooling Capacity (external)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_max_Kuehlleistung_Aussen() As String
            Get
                Return CType(Me("Beschriftung_View_max_Kuehlleistung_Aussen"),String)
            End Get
            Set
                Me("Beschriftung_View_max_Kuehlleistung_Aussen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Außenbauteile|by way of external structural components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Aussenbauteile() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Aussenbauteile"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Aussenbauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch unbeheizte Zonen|from unheated areas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_unbeheizte_Zonen() As String
            Get
                Return CType(Me("Beschriftung_View_durch_unbeheizte_Zonen"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_unbeheizte_Zonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch angrenzende Zonen|from adjacent areas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_angrenzende_Zonen() As String
            Get
                Return CType(Me("Beschriftung_View_durch_angrenzende_Zonen"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_angrenzende_Zonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch das Erdreich|from the soil|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_das_Erdreich() As String
            Get
                Return CType(Me("Beschriftung_View_durch_das_Erdreich"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_das_Erdreich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Infiltration von Außenluft|by infiltration of outside air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Infiltration() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Infiltration"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Infiltration") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Fensterlüftung|by open-window ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Fensterlueftung() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Fensterlueftung"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Fensterlueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch mechanische Lüftungsanlage|by mechanical ventilation system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_mech_Lueftung() As String
            Get
                Return CType(Me("Beschriftung_View_durch_mech_Lueftung"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_mech_Lueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Luftaustausch von/zu Zonen|by air exchange between areas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Luftaustausch_Zonen() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Luftaustausch_Zonen"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Luftaustausch_Zonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kälteeintrag durch Kühlsysteme|from cooling influence of the cooling system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kälteeintrag durch Geräte/Maschinen|from cooling influence of equipment/machines|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Kaelteeintrag_Geraete() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Kaelteeintrag_Geraete"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Kaelteeintrag_Geraete") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kälteeintrag durch Güter|from cooling influence of Goods|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Kaelteeintrag_Gueter() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Kaelteeintrag_Gueter"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Kaelteeintrag_Gueter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch opake Bauteile|by way of opaque components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_opake_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_View_durch_opake_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_opake_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch transparente Bauteile|by way of transparent components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_transparente_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_View_durch_transparente_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_transparente_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Transparente WD|by way of transparent WD|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_transparente_WD() As String
            Get
                Return CType(Me("Beschriftung_View_durch_transparente_WD"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_transparente_WD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Personen|by people|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Personen() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Personen"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Personen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch künstliche Beleuchtung|from artificial lighting|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Beleuchtung() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Beleuchtung"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Beleuchtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Geräte/Maschinen|from equipment/machines|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Maschinen() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Maschinen"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Maschinen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Güter|from Goods|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Gueter() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Gueter"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Gueter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("durch Heiz/Kühlsysteme|from heating/cooling systems|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_View_durch_Kuehlsysteme() As String
            Get
                Return CType(Me("Beschriftung_View_durch_Kuehlsysteme"),String)
            End Get
            Set
                Me("Beschriftung_View_durch_Kuehlsysteme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtergebnisse Primärenergie|Overall Result, Primary Energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtergebnisse_Primaerenergie() As String
            Get
                Return CType(Me("Beschriftung_Gesamtergebnisse_Primaerenergie"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtergebnisse_Primaerenergie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Jahr|Year|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Jahr() As String
            Get
                Return CType(Me("Beschriftung_Jahr"),String)
            End Get
            Set
                Me("Beschriftung_Jahr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Jan|Jan|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Jan() As String
            Get
                Return CType(Me("Beschriftung_Jan"),String)
            End Get
            Set
                Me("Beschriftung_Jan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feb|Feb|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Feb() As String
            Get
                Return CType(Me("Beschriftung_Feb"),String)
            End Get
            Set
                Me("Beschriftung_Feb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mrz|Mar|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Mrz() As String
            Get
                Return CType(Me("Beschriftung_Mrz"),String)
            End Get
            Set
                Me("Beschriftung_Mrz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Apr|Apr|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Apr() As String
            Get
                Return CType(Me("Beschriftung_Apr"),String)
            End Get
            Set
                Me("Beschriftung_Apr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mai|May|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Mai() As String
            Get
                Return CType(Me("Beschriftung_Mai"),String)
            End Get
            Set
                Me("Beschriftung_Mai") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Jun|Jun|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Jun() As String
            Get
                Return CType(Me("Beschriftung_Jun"),String)
            End Get
            Set
                Me("Beschriftung_Jun") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Jul|Jul|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Jul() As String
            Get
                Return CType(Me("Beschriftung_Jul"),String)
            End Get
            Set
                Me("Beschriftung_Jul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aug|Aug|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Aug() As String
            Get
                Return CType(Me("Beschriftung_Aug"),String)
            End Get
            Set
                Me("Beschriftung_Aug") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sep|Sep|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sep() As String
            Get
                Return CType(Me("Beschriftung_Sep"),String)
            End Get
            Set
                Me("Beschriftung_Sep") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Okt|Oct|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Okt() As String
            Get
                Return CType(Me("Beschriftung_Okt"),String)
            End Get
            Set
                Me("Beschriftung_Okt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nov|Nov|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nov() As String
            Get
                Return CType(Me("Beschriftung_Nov"),String)
            End Get
            Set
                Me("Beschriftung_Nov") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dez|Dec|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dez() As String
            Get
                Return CType(Me("Beschriftung_Dez"),String)
            End Get
            Set
                Me("Beschriftung_Dez") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtergebnisse Endenergie|Overall Result, Final Energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtergebnisse_Endenergie() As String
            Get
                Return CType(Me("Beschriftung_Gesamtergebnisse_Endenergie"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtergebnisse_Endenergie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtergebnisse Energieträger|Overall Result, Source of Energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtergebnisse_Energietraeger() As String
            Get
                Return CType(Me("Beschriftung_Gesamtergebnisse_Energietraeger"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtergebnisse_Energietraeger") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung|Valuation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bewertung() As String
            Get
                Return CType(Me("Beschriftung_Bewertung"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einheit|Unit|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einheit() As String
            Get
                Return CType(Me("Beschriftung_Einheit"),String)
            End Get
            Set
                Me("Beschriftung_Einheit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtergebnisse Versorgungsbereich|Overall Result, Service Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtergebnisse_Versorgungsbereich() As String
            Get
                Return CType(Me("Beschriftung_Gesamtergebnisse_Versorgungsbereich"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtergebnisse_Versorgungsbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nicht Tageslichtbereich|Non-daylight Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nicht_Tageslichtbereich() As String
            Get
                Return CType(Me("Beschriftung_Nicht_Tageslichtbereich"),String)
            End Get
            Set
                Me("Beschriftung_Nicht_Tageslichtbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrische Bewertungsleistung|Evaluation of Electrical Power|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Elektrische_Bewertungsleistung() As String
            Get
                Return CType(Me("Beschriftung_Elektrische_Bewertungsleistung"),String)
            End Get
            Set
                Me("Beschriftung_Elektrische_Bewertungsleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tageslichtversorgungsfaktor|Daylight Supply Factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tageslichtversorgungsfaktor() As String
            Get
                Return CType(Me("Beschriftung_Tageslichtversorgungsfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Tageslichtversorgungsfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Faktor Beleuchtungskontrollsystem|Factor, Lighting Check System|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Faktor_Beleuchtungskontrollsystem() As String
            Get
                Return CType(Me("Beschriftung_Faktor_Beleuchtungskontrollsystem"),String)
            End Get
            Set
                Me("Beschriftung_Faktor_Beleuchtungskontrollsystem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teilbetriebsfaktor der Präsenz|Partial Operating Factor of the point of presence|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Teilbetriebsfaktor_Praesenz() As String
            Get
                Return CType(Me("Beschriftung_Teilbetriebsfaktor_Praesenz"),String)
            End Get
            Set
                Me("Beschriftung_Teilbetriebsfaktor_Praesenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teilbetriebsfaktor der Tageslichtversorgung|Partial Operating Factor of Daylight Supply|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung() As String
            Get
                Return CType(Me("Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung"),String)
            End Get
            Set
                Me("Beschriftung_Teilbetriebsfaktor_Tageslichtversorgung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("effektive Betriebszeit im Tageslichtbereich|Effective Operating Time in Daylight Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_eff_Betriebszeit_Tageslichtbereich() As String
            Get
                Return CType(Me("Beschriftung_eff_Betriebszeit_Tageslichtbereich"),String)
            End Get
            Set
                Me("Beschriftung_eff_Betriebszeit_Tageslichtbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("effektive Betriebszeit im Beleuchtungsbereich|Effective Operating Time in Illuminated Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_eff_Betriebszeit_Beleuchtungsbereich() As String
            Get
                Return CType(Me("Beschriftung_eff_Betriebszeit_Beleuchtungsbereich"),String)
            End Get
            Set
                Me("Beschriftung_eff_Betriebszeit_Beleuchtungsbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("effektive Betriebszeit zur Nachtzeit|Effective Operating Time at Nighttime|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_eff_Betriebszeit_Nachtzeit() As String
            Get
                Return CType(Me("Beschriftung_eff_Betriebszeit_Nachtzeit"),String)
            End Get
            Set
                Me("Beschriftung_eff_Betriebszeit_Nachtzeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hilfsenergie|Auxiliary Energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Hilfsenergie() As String
            Get
                Return CType(Me("Beschriftung_Hilfsenergie"),String)
            End Get
            Set
                Me("Beschriftung_Hilfsenergie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizwärmebedarf|Heating Consumption|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizwaermebedarf() As String
            Get
                Return CType(Me("Beschriftung_Heizwaermebedarf"),String)
            End Get
            Set
                Me("Beschriftung_Heizwaermebedarf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar|Solar|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Solar() As String
            Get
                Return CType(Me("Beschriftung_Solar"),String)
            End Get
            Set
                Me("Beschriftung_Solar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugung|Generation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeugung() As String
            Get
                Return CType(Me("Beschriftung_Erzeugung"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmebedarf|Heat Consumption|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermebedarf() As String
            Get
                Return CType(Me("Beschriftung_Waermebedarf"),String)
            End Get
            Set
                Me("Beschriftung_Waermebedarf") = value
            End Set
        End Property
    End Class
End Namespace
