Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_62() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_62"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_62") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_63() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_63"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_63") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_64() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_64"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_64") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_65() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_65"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_65") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_66() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_66"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_66") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Gas (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_67() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_67"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_67") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Gas (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_68() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_68"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_68") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Gas (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_69() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_69"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_69") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Öl (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_70() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_70"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_70") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Öl (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_71() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_71"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_71") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Öl (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_72() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_72"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_72") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Wasser/Wasser (vor 1979)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_80() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_80"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_80") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Wasser/Wasser (1979-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_81() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_81"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_81") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Erdreich/Wasser (vor 1979)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_82() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_82"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_82") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Erdreich/Wasser (1979-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_83() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_83"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_83") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Luft/Wasser (vor 1979)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_84() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_84"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_84") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Luft/Wasser (1979-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_85() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_85"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_85") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fern-/Nahwärme")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_90() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_90"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_90") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrospeicherheizung dezentral")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_95() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_95"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_95") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrospeicherheizung zentral")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_96() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_96"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_96") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Direktheizgerät")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_97() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_97"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_97") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gasraumheizer Schornsteingebunden (vor 1985)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_99() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_99"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_99") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gasraumheizer Schornsteingebunden (1985-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_100() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_100"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_100") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gasraumheizer Außenwand-Gerät (vor 1985)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_101() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_101"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_101") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gasraumheizer Außenwand-Gerät (1985-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_102() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_102"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_102") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ölbefeuerter Einzelofen (vor 1985)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_103() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_103"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_103") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ölbefeuerter Einzelofen (1985-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_104() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_104"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_104") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kachelofen (vor 1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_105() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_105"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_105") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kohlebefeuerter eiserner Ofen (vor 1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_106() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_106"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_106") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel (1987)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_110() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_110"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_110") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel (1986-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_111() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_111"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_111") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_112() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_112"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_112") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("überwiegende Anordnung im Außenwandbereich")>  _
        Public Property Beschriftung_Anordnung_Aussenwand() As String
            Get
                Return CType(Me("Beschriftung_Anordnung_Aussenwand"),String)
            End Get
            Set
                Me("Beschriftung_Anordnung_Aussenwand") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("überwiegende Anordnung im Innenwandbereich")>  _
        Public Property Beschriftung_Anordnung_Innenwand() As String
            Get
                Return CType(Me("Beschriftung_Anordnung_Innenwand"),String)
            End Get
            Set
                Me("Beschriftung_Anordnung_Innenwand") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zentral")>  _
        Public Property Beschriftung_Zentral() As String
            Get
                Return CType(Me("Beschriftung_Zentral"),String)
            End Get
            Set
                Me("Beschriftung_Zentral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keller")>  _
        Public Property Beschriftung_Keller() As String
            Get
                Return CType(Me("Beschriftung_Keller"),String)
            End Get
            Set
                Me("Beschriftung_Keller") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftauslässe Außenwandbereich")>  _
        Public Property Beschriftung_Luftauslaesse_Aussenwandbereich() As String
            Get
                Return CType(Me("Beschriftung_Luftauslaesse_Aussenwandbereich"),String)
            End Get
            Set
                Me("Beschriftung_Luftauslaesse_Aussenwandbereich") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftauslässe Innenwandbereich")>  _
        Public Property Beschriftung_Luftauslaesse_Innenwandbereich() As String
            Get
                Return CType(Me("Beschriftung_Luftauslaesse_Innenwandbereich"),String)
            End Get
            Set
                Me("Beschriftung_Luftauslaesse_Innenwandbereich") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit Einzelraumregelung")>  _
        Public Property Beschriftung_Regelung_mit_Einzelraumregelung() As String
            Get
                Return CType(Me("Beschriftung_Regelung_mit_Einzelraumregelung"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_mit_Einzelraumregelung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ohne Einzelraumregelung mit zentraler Vorregelung")>  _
        Public Property Beschriftung_Regelung_ohne_Einzelraumregelung_mit_Vorregelung() As String
            Get
                Return CType(Me("Beschriftung_Regelung_ohne_Einzelraumregelung_mit_Vorregelung"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_ohne_Einzelraumregelung_mit_Vorregelung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ohne Einzelraumregelung ohne zentraler Vorregelung")>  _
        Public Property Beschriftung_Regelung_ohne_Einzelraumregelung() As String
            Get
                Return CType(Me("Beschriftung_Regelung_ohne_Einzelraumregelung"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_ohne_Einzelraumregelung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit Trinkwassererwärmung")>  _
        Public Property Beschriftung_WP_mit_Trinkwassererwaermung() As String
            Get
                Return CType(Me("Beschriftung_WP_mit_Trinkwassererwaermung"),String)
            End Get
            Set
                Me("Beschriftung_WP_mit_Trinkwassererwaermung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ohne Trinkwassererwärmung")>  _
        Public Property Beschriftung_WP_ohne_Trinkwassererwaermung() As String
            Get
                Return CType(Me("Beschriftung_WP_ohne_Trinkwassererwaermung"),String)
            End Get
            Set
                Me("Beschriftung_WP_ohne_Trinkwassererwaermung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagenluftwechsel")>  _
        Public Property Beschriftung_Anlagenluftwechsel() As String
            Get
                Return CType(Me("Beschriftung_Anlagenluftwechsel"),String)
            End Get
            Set
                Me("Beschriftung_Anlagenluftwechsel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmebereitstellungsgrad")>  _
        Public Property Beschriftung_Waermebereitstellungsgrad() As String
            Get
                Return CType(Me("Beschriftung_Waermebereitstellungsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Waermebereitstellungsgrad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auslegungstemperatur")>  _
        Public Property Beschriftung_Auslegungstemperatur() As String
            Get
                Return CType(Me("Beschriftung_Auslegungstemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Auslegungstemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeverlust der Verteilung")>  _
        Public Property Beschriftung_Waermeverlust() As String
            Get
                Return CType(Me("Beschriftung_Waermeverlust"),String)
            End Get
            Set
                Me("Beschriftung_Waermeverlust") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluft/Zuluft Wärmepumpe")>  _
        Public Property Beschriftung_WP_Typ() As String
            Get
                Return CType(Me("Beschriftung_WP_Typ"),String)
            End Get
            Set
                Me("Beschriftung_WP_Typ") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zusätzlich zum Heizregister muß entweder die Wärmerückgewinnung oder die Wärmepumpe gewählt "& _ 
            "werden !")>  _
        Public Property Meldung_nur_HR() As String
            Get
                Return CType(Me("Meldung_nur_HR"),String)
            End Get
            Set
                Me("Meldung_nur_HR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernw. KWK")>  _
        Public Property Beschriftung_Fernwaerme_KWK_Kurz() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_KWK_Kurz"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_KWK_Kurz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernw. KWK ern.")>  _
        Public Property Beschriftung_Fernwaerme_KWK_ern_Kurz() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_KWK_ern_Kurz"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_KWK_ern_Kurz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernw. HW")>  _
        Public Property Beschriftung_Fernwaerme_HW_Kurz() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_HW_Kurz"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_HW_Kurz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernw. HW ern.")>  _
        Public Property Beschriftung_Fernwaerme_HW_ern_Kurz() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_HW_ern_Kurz"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_HW_ern_Kurz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nach DIN V 4108-6/DIN V 4701-10")>  _
        Public Property Beschriftung_nach_4108() As String
            Get
                Return CType(Me("Beschriftung_nach_4108"),String)
            End Get
            Set
                Me("Beschriftung_nach_4108") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmerückgewinnung")>  _
        Public Property Beschriftung_WRG() As String
            Get
                Return CType(Me("Beschriftung_WRG"),String)
            End Get
            Set
                Me("Beschriftung_WRG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmepumpe")>  _
        Public Property Beschriftung_WP() As String
            Get
                Return CType(Me("Beschriftung_WP"),String)
            End Get
            Set
                Me("Beschriftung_WP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizregister")>  _
        Public Property Beschriftung_HR() As String
            Get
                Return CType(Me("Beschriftung_HR"),String)
            End Get
            Set
                Me("Beschriftung_HR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizarbeit")>  _
        Public Property Beschriftung_Heizarbeit() As String
            Get
                Return CType(Me("Beschriftung_Heizarbeit"),String)
            End Get
            Set
                Me("Beschriftung_Heizarbeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Korrekturfaktor fg")>  _
        Public Property Beschriftung_fg() As String
            Get
                Return CType(Me("Beschriftung_fg"),String)
            End Get
            Set
                Me("Beschriftung_fg") = value
            End Set
        End Property
    End Class
End Namespace
