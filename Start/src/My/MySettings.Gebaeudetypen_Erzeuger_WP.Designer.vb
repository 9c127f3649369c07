Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut Typ I über 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_2211() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2211"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2211") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Krankenhaus")>  _
        Public Property Beschriftung_Gebaeudetyp_3200() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_3200"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_3200") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schule über 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_4101() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4101"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4101") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnen, Büro, Praxen, Hotels, Seminar, Bettenzimmer, Wohnheime, Kindergarten, Pfleg"& _ 
            "eheime")>  _
        Public Property Beschriftung_Verteilung_HZ_Gruppe_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_HZ_Gruppe_1"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_HZ_Gruppe_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schulen, Veranstaltungshallen, Flughafenhallen, OP-Gebäude, Laborgebäude, Rechenzent"& _ 
            "rum, Bibliothek, Museum, Theater, Hörsaal")>  _
        Public Property Beschriftung_Verteilung_HZ_Gruppe_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_HZ_Gruppe_2"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_HZ_Gruppe_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verkaufsgebäude, Küchen, Restaurants, Kantine, auch Fleischerei, Bäckerei, Frisöre")>  _
        Public Property Beschriftung_Verteilung_HZ_Gruppe_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_HZ_Gruppe_3"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_HZ_Gruppe_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schwimmhalle, Turnhalle, Umkleiden, auch Umkleidegebäude von Produktionsstätten")>  _
        Public Property Beschriftung_Verteilung_HZ_Gruppe_4() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_HZ_Gruppe_4"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_HZ_Gruppe_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Produktionseinrichtungen, Werkhallen, Werkstätten")>  _
        Public Property Beschriftung_Verteilung_HZ_Gruppe_5() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_HZ_Gruppe_5"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_HZ_Gruppe_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hotel / Pension, einfach")>  _
        Public Property Beschriftung_Gebaeudetyp_11() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_11"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hotel, 1 und 2 Sterne")>  _
        Public Property Beschriftung_Gebaeudetyp_12() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_12"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hotel, 3 Sterne")>  _
        Public Property Beschriftung_Gebaeudetyp_13() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_13"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hotel, 4 und 5 Sterne")>  _
        Public Property Beschriftung_Gebaeudetyp_14() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_14"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Herberge, Ferienheim o. ä.")>  _
        Public Property Beschriftung_Gebaeudetyp_15() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_15"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausschankwirtschaft")>  _
        Public Property Beschriftung_Gebaeudetyp_21() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_21"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_21") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speisegaststätte/Restaurant")>  _
        Public Property Beschriftung_Gebaeudetyp_22() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_22"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kantine/Mensa")>  _
        Public Property Beschriftung_Gebaeudetyp_23() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_23"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_23") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kino")>  _
        Public Property Beschriftung_Gebaeudetyp_31() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_31"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_31") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opernhaus, Theater")>  _
        Public Property Beschriftung_Gebaeudetyp_32() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_32"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_32") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Saalbau, Stadthalle")>  _
        Public Property Beschriftung_Gebaeudetyp_33() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_33"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_33") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Freizeitzentrum, Gemeindehaus o. ä.")>  _
        Public Property Beschriftung_Gebaeudetyp_34() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_34"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_34") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sporthalle")>  _
        Public Property Beschriftung_Gebaeudetyp_51() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_51"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mehrzweckhalle")>  _
        Public Property Beschriftung_Gebaeudetyp_52() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_52"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_52") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schwimmhalle, Hallenbad")>  _
        Public Property Beschriftung_Gebaeudetyp_53() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_53"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_53") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sport-, Vereinsheim")>  _
        Public Property Beschriftung_Gebaeudetyp_54() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_54"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_54") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fitnessstudio")>  _
        Public Property Beschriftung_Gebaeudetyp_55() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_55"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Handel Non-Food o. ä. bis 300 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_61() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_61"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_61") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Handel Non-Food o. ä. über 300 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_62() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_62"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_62") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Handel Food bis 300 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_63() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_63"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_63") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Handel Food über 300 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_64() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_64"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_64") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaufhaus, Einkaufszentrum")>  _
        Public Property Beschriftung_Gebaeudetyp_65() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_65"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_65") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lagerhaus")>  _
        Public Property Beschriftung_Gebaeudetyp_66() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_66"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_66") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kosmetik / Friseur")>  _
        Public Property Beschriftung_Gebaeudetyp_67() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_67"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_67") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Krankenhaus bis 250 Betten")>  _
        Public Property Beschriftung_Gebaeudetyp_71() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_71"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_71") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Krankenhaus 251 bis 1000 Betten")>  _
        Public Property Beschriftung_Gebaeudetyp_72() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_72"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_72") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Krankenhaus über 1000 Betten")>  _
        Public Property Beschriftung_Gebaeudetyp_73() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_73"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_73") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesundheitswesen, Praxen")>  _
        Public Property Beschriftung_Gebaeudetyp_74() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_74"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_74") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flughafen, Terminal")>  _
        Public Property Beschriftung_Gebaeudetyp_81() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_81"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_81") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flughafen, Frachthalle")>  _
        Public Property Beschriftung_Gebaeudetyp_82() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_82"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_82") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flughafen, Wartung / Hangar")>  _
        Public Property Beschriftung_Gebaeudetyp_83() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_83"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_83") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flughafen, Werkstatt")>  _
        Public Property Beschriftung_Gebaeudetyp_84() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_84"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_84") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bahnhof bis 5000 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_85() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_85"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bahnhof über 5000 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_86() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_86"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_86") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Büro, nur beheizt")>  _
        Public Property Beschriftung_Gebaeudetyp_91() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_91"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_91") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Büro, temperiert und belüftet")>  _
        Public Property Beschriftung_Gebaeudetyp_92() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_92"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_92") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Büro mit Vollklimaanlage")>  _
        Public Property Beschriftung_Gebaeudetyp_93() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_93"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_93") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Der mittlere Wärmedurchgangskoeffizient für alle Bauteile wird in allen Zonen einge"& _ 
            "halten.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Der mittlere Wärmedurchgangskoeffizient für alle Bauteile wird nicht in allen Zonen e"& _ 
            "ingehalten.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LED-ErsatzIampen (Ersatz für vorhandene Lampen)")>  _
        Public Property Beschriftung_Art_Lampe_14() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_14"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LEDs in LED-Leuchten")>  _
        Public Property Beschriftung_Art_Lampe_15() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_15"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("freie Definition")>  _
        Public Property Beschriftung_Gebaeudetyp_frei() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_frei"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_frei") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sie haben keine Lizenz 'Energieberatung'.")>  _
        Public Property Meldung_keine_Lizenz_Energieberater() As String
            Get
                Return CType(Me("Meldung_keine_Lizenz_Energieberater"),String)
            End Get
            Set
                Me("Meldung_keine_Lizenz_Energieberater") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT - Kombikessel KSp")>  _
        Public Property Beschriftung_Erzeugertyp_13() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_13"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT - Kombikessel DL")>  _
        Public Property Beschriftung_Erzeugertyp_14() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_14"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nein")>  _
        Public Property Beschriftung_Gleicher_Erzeuger_1() As String
            Get
                Return CType(Me("Beschriftung_Gleicher_Erzeuger_1"),String)
            End Get
            Set
                Me("Beschriftung_Gleicher_Erzeuger_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja (Vorrangbetrieb)")>  _
        Public Property Beschriftung_Gleicher_Erzeuger_2() As String
            Get
                Return CType(Me("Beschriftung_Gleicher_Erzeuger_2"),String)
            End Get
            Set
                Me("Beschriftung_Gleicher_Erzeuger_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja (Parallelbetrieb")>  _
        Public Property Beschriftung_Gleicher_Erzeuger_3() As String
            Get
                Return CType(Me("Beschriftung_Gleicher_Erzeuger_3"),String)
            End Get
            Set
                Me("Beschriftung_Gleicher_Erzeuger_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Trinkwarmwasser")>  _
        Public Property Beschriftung_Erzeuger_WP_Betriebsmodus_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Betriebsmodus_1"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Betriebsmodus_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Trinkwarmwasser & Heizung")>  _
        Public Property Beschriftung_Erzeuger_WP_Betriebsmodus_2() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Betriebsmodus_2"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Betriebsmodus_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kombibetrieb")>  _
        Public Property Beschriftung_Erzeuger_WP_Betriebsmodus_3() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Betriebsmodus_3"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Betriebsmodus_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ab 2010")>  _
        Public Property Beschriftung_Erzeuger_WP_Baujahr_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Baujahr_1"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Baujahr_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1994-2009")>  _
        Public Property Beschriftung_Erzeuger_WP_Baujahr_2() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Baujahr_2"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_WP_Baujahr_2") = value
            End Set
        End Property
    End Class
End Namespace
