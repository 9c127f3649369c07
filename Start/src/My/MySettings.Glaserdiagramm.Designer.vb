Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dena Ausstellernummer|dena Exhibitor number|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_dena_Ausstellernummer() As String
            Get
                Return CType(Me("Beschriftung_dena_Ausstellernummer"),String)
            End Get
            Set
                Me("Beschriftung_dena_Ausstellernummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bafa Ausstellernummer|Bafa Exhibitor number|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bafa_Ausstellernummer() As String
            Get
                Return CType(Me("Beschriftung_Bafa_Ausstellernummer"),String)
            End Get
            Set
                Me("Beschriftung_Bafa_Ausstellernummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bürozeile|Office name|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Buerozeile() As String
            Get
                Return CType(Me("Beschriftung_Buerozeile"),String)
            End Get
            Set
                Me("Beschriftung_Buerozeile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausgabedatum|Date of issue|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ausgabedatum() As String
            Get
                Return CType(Me("Beschriftung_Ausgabedatum"),String)
            End Get
            Set
                Me("Beschriftung_Ausgabedatum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Klimaregion|Climatic region|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Klimaregion() As String
            Get
                Return CType(Me("Beschriftung_Klimaregion"),String)
            End Get
            Set
                Me("Beschriftung_Klimaregion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Boden- und Deckenflächen|Floor and Ceiling Areas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Boden_Deckenflaeche() As String
            Get
                Return CType(Me("Beschriftung_Boden_Deckenflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Boden_Deckenflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beurteilung gemäß|Assessment according to|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Beurteilung_nach() As String
            Get
                Return CType(Me("Beschriftung_Beurteilung_nach"),String)
            End Get
            Set
                Me("Beschriftung_Beurteilung_nach") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Orientierung|Orientation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Orientierung() As String
            Get
                Return CType(Me("Beschriftung_Orientierung"),String)
            End Get
            Set
                Me("Beschriftung_Orientierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterneigung|Slope of Window|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterneigung() As String
            Get
                Return CType(Me("Beschriftung_Fensterneigung"),String)
            End Get
            Set
                Me("Beschriftung_Fensterneigung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonnenschutzverglasung|Sunlight Glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sonnenverglasung() As String
            Get
                Return CType(Me("Beschriftung_Sonnenverglasung"),String)
            End Get
            Set
                Me("Beschriftung_Sonnenverglasung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachtlüftung|Night Ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtlueftung() As String
            Get
                Return CType(Me("Beschriftung_Nachtlueftung"),String)
            End Get
            Set
                Me("Beschriftung_Nachtlueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kennwerte|Characteristic Value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kennwerte() As String
            Get
                Return CType(Me("Beschriftung_Kennwerte"),String)
            End Get
            Set
                Me("Beschriftung_Kennwerte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("zulässiger Sonneneintragskennwert|Permissible Parameter for Entry of Sunlight|3|4|5|6|7" &  _
            "|8|")>  _
        Public Property Beschriftung_SWS_zulaessig() As String
            Get
                Return CType(Me("Beschriftung_SWS_zulaessig"),String)
            End Get
            Set
                Me("Beschriftung_SWS_zulaessig") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("vorhandener Sonneneintragskennwert|Existing Parameter for Entry of Sunlight|3|4|5|6|7" &  _
            "|8|")>  _
        Public Property Beschriftung_SWS_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_SWS_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_SWS_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Klima|Supply area Cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_Klima() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Klima"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Klima") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich KWK|Supply area Combined heat and power|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_KWK() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_KWK"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_KWK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Wohnungslüftung|Supply area Home ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_Wohnungslueftung() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Wohnungslueftung"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Wohnungslueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturen|Temperatures|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Temperaturen() As String
            Get
                Return CType(Me("Beschriftung_Temperaturen"),String)
            End Get
            Set
                Me("Beschriftung_Temperaturen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schichtbereich|Layer range|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Schichtbereich() As String
            Get
                Return CType(Me("Beschriftung_Schichtbereich"),String)
            End Get
            Set
                Me("Beschriftung_Schichtbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schicht|Layer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Schicht() As String
            Get
                Return CType(Me("Beschriftung_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeübergang innen|Internal Heat Transfer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermeuebergang_innen() As String
            Get
                Return CType(Me("Beschriftung_Waermeuebergang_innen"),String)
            End Get
            Set
                Me("Beschriftung_Waermeuebergang_innen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeübergang außen|External Heat Transfer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermeuebergang_aussen() As String
            Get
                Return CType(Me("Beschriftung_Waermeuebergang_aussen"),String)
            End Get
            Set
                Me("Beschriftung_Waermeuebergang_aussen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("äquiv. Luftschichtdicke|Equivalent Thickness of Air Layer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_aequiv_Luftschichtdicke() As String
            Get
                Return CType(Me("Beschriftung_aequiv_Luftschichtdicke"),String)
            End Get
            Set
                Me("Beschriftung_aequiv_Luftschichtdicke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diffusionsdiagramm Verdunstungsperiode|Diffusion Chart, Evaporation Period|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Diffusionsdiagramm_Verdunstungsperiode() As String
            Get
                Return CType(Me("Beschriftung_Diffusionsdiagramm_Verdunstungsperiode"),String)
            End Get
            Set
                Me("Beschriftung_Diffusionsdiagramm_Verdunstungsperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diffusionsdiagramm Tauperiode|Diffusion Chart, Dew Period|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Diffusionsdiagramm_Tauperiode() As String
            Get
                Return CType(Me("Beschriftung_Diffusionsdiagramm_Tauperiode"),String)
            End Get
            Set
                Me("Beschriftung_Diffusionsdiagramm_Tauperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturverlauf im Schichtaufbau|Temperature Response in Layer Construction|3|4|5|6|7" &  _
            "|8|")>  _
        Public Property Beschriftung_Temperaturverlauf_im_Schichtaufbau() As String
            Get
                Return CType(Me("Beschriftung_Temperaturverlauf_im_Schichtaufbau"),String)
            End Get
            Set
                Me("Beschriftung_Temperaturverlauf_im_Schichtaufbau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temp.|Temp.|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Temp() As String
            Get
                Return CType(Me("Beschriftung_Temp"),String)
            End Get
            Set
                Me("Beschriftung_Temp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dampfteildruckkurve|Partial Pressure Curve, Steam|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dampfteildruckkurve() As String
            Get
                Return CType(Me("Beschriftung_Dampfteildruckkurve"),String)
            End Get
            Set
                Me("Beschriftung_Dampfteildruckkurve") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsperiode|Evaporation Period|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verdunstungsperiode() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsperiode"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tauperiode|Dew Period|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tauperiode() As String
            Get
                Return CType(Me("Beschriftung_Tauperiode"),String)
            End Get
            Set
                Me("Beschriftung_Tauperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sättigungsdampfdruck|Saturation Steam Pressure|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Saettigungsdampfdruck() As String
            Get
                Return CType(Me("Beschriftung_Saettigungsdampfdruck"),String)
            End Get
            Set
                Me("Beschriftung_Saettigungsdampfdruck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dampfdruck|Steam Pressure|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dampfdruck() As String
            Get
                Return CType(Me("Beschriftung_Dampfdruck"),String)
            End Get
            Set
                Me("Beschriftung_Dampfdruck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturverlauf|Temperature Response|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Temperaturverlauf() As String
            Get
                Return CType(Me("Beschriftung_Temperaturverlauf"),String)
            End Get
            Set
                Me("Beschriftung_Temperaturverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall a - Wasserdampfdiffusion ohne Tauwasserausfall im Bauteilquerschnitt|Case a – St"& _ 
            "eam diffusion without condensate drainage in building cross-section|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fall_a() As String
            Get
                Return CType(Me("Beschriftung_Fall_a"),String)
            End Get
            Set
                Me("Beschriftung_Fall_a") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall b - Wasserdampfdiffusion mit Tauwasserausfall in einer Ebene des Bauteilquerschn"& _ 
            "itts|Case b - Steam diffusion with condensate drainage in one level of the buildin"& _ 
            "g cross-section|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fall_b() As String
            Get
                Return CType(Me("Beschriftung_Fall_b"),String)
            End Get
            Set
                Me("Beschriftung_Fall_b") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall c - Wasserdampfdiffusion mit Tauwasserausfall in zwei Ebenen des Bauteilquerschni"& _ 
            "tts|Case c - Steam diffusion with condensate drainage in two levels of the buildin"& _ 
            "g cross-section|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fall_c() As String
            Get
                Return CType(Me("Beschriftung_Fall_c"),String)
            End Get
            Set
                Me("Beschriftung_Fall_c") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall d - Wasserdampfdiffusion mit Tauwasserausfall in einem Bereich des Bauteilquersch"& _ 
            "nitts|Case d - Steam diffusion with condensate drainage in one area of the buildi"& _ 
            "ng cross-section|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fall_d() As String
            Get
                Return CType(Me("Beschriftung_Fall_d"),String)
            End Get
            Set
                Me("Beschriftung_Fall_d") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung nach DIN 4108-3 sind erfüllt.|Requirements of DIN 4108-3 are satisfied|3|4|"& _ 
            "5|6|7|8|")>  _
        Public Property Beschriftung_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung nach DIN 4108-3 sind nicht erfüllt.|Requirements of DIN 4108-3 are not sat"& _ 
            "isfied.|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nicht_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Nicht_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Nicht_Erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übergang von Schicht|Transition from layer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergang_von_Schicht() As String
            Get
                Return CType(Me("Beschriftung_Uebergang_von_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_Uebergang_von_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("zu Schicht|to layer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_zu_Schicht() As String
            Get
                Return CType(Me("Beschriftung_zu_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_zu_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("An der Wandinnenseite|On the inside of the wall|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_An_der_Wandinnenseite() As String
            Get
                Return CType(Me("Beschriftung_An_der_Wandinnenseite"),String)
            End Get
            Set
                Me("Beschriftung_An_der_Wandinnenseite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungstabelle|Calculation Table|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Berechnungstabelle() As String
            Get
                Return CType(Me("Beschriftung_Berechnungstabelle"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungstabelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die max. Anzahl von Bauteilschichten ist überschritten! (max. 15)|Maximum number of bui"& _ 
            "lding layers has been exceeded! (max. 15)|3|4|5|6|7|8|")>  _
        Public Property Meldung_max_Anzahl() As String
            Get
                Return CType(Me("Meldung_max_Anzahl"),String)
            End Get
            Set
                Me("Meldung_max_Anzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feuchtigkeit am|Humidity on|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Feuchtigkeit_am() As String
            Get
                Return CType(Me("Beschriftung_Feuchtigkeit_am"),String)
            End Get
            Set
                Me("Beschriftung_Feuchtigkeit_am") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sättigungskurve|Saturation Curve|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Saettigungskurve() As String
            Get
                Return CType(Me("Beschriftung_Saettigungskurve"),String)
            End Get
            Set
                Me("Beschriftung_Saettigungskurve") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lufttemperatur|Air Temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Lufttemperatur() As String
            Get
                Return CType(Me("Beschriftung_Lufttemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Lufttemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("relative Feuchte|Relative Humidity|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_relative_Feuchte() As String
            Get
                Return CType(Me("Beschriftung_relative_Feuchte"),String)
            End Get
            Set
                Me("Beschriftung_relative_Feuchte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dauer der Periode|Duration of Period|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dauer() As String
            Get
                Return CType(Me("Beschriftung_Dauer"),String)
            End Get
            Set
                Me("Beschriftung_Dauer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberflächentemperatur|Surface Temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Oberflaechentemperatur() As String
            Get
                Return CType(Me("Beschriftung_Oberflaechentemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Oberflaechentemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachbauteil|Roof Section|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dachbauteil() As String
            Get
                Return CType(Me("Beschriftung_Dachbauteil"),String)
            End Get
            Set
                Me("Beschriftung_Dachbauteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Taubereich|Condensate Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Taubereich() As String
            Get
                Return CType(Me("Beschriftung_Taubereich"),String)
            End Get
            Set
                Me("Beschriftung_Taubereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tauwassermenge|Quantity of Condensate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tauwassermenge() As String
            Get
                Return CType(Me("Beschriftung_Tauwassermenge"),String)
            End Get
            Set
                Me("Beschriftung_Tauwassermenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsbereich|Evaporation Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verdunstungsbereich() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsbereich"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsmenge|Quantity of Evaporation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verdunstungsmenge() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsmenge"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsmenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ungültige Anlagenkonfiguration|Invalid System Configuration|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_ungueltige_Anlagennummer() As String
            Get
                Return CType(Me("Beschriftung_ungueltige_Anlagennummer"),String)
            End Get
            Set
                Me("Beschriftung_ungueltige_Anlagennummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung sind erfüllt|Are fulfilled to requirement according|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anforderung_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Anforderung_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Anforderung_Erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung sind nicht erfüllt.|Requirement according are not fulfilled|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anforderung_Nicht_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Anforderung_Nicht_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Anforderung_Nicht_Erfuellt") = value
            End Set
        End Property
    End Class
End Namespace
