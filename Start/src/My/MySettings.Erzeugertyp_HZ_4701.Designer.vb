Option Strict On
Option Explicit On

Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bivalenz-alternativ")>  _
        Public Property Beschriftung_Berechnung_Deckungsanteil_3() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Deckungsanteil_3"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Deckungsanteil_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung Deckungsanteil")>  _
        Public Property Beschriftung_Berechnung_Deckungsanteil() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Deckungsanteil"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Deckungsanteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bivalenztemperatur")>  _
        Public Property Beschriftung_Bivalenztemperatur() As String
            Get
                Return CType(Me("Beschriftung_Bivalenztemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Bivalenztemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Deckungsanteil")>  _
        Public Property Beschriftung_Deckungsanteil() As String
            Get
                Return CType(Me("Beschriftung_Deckungsanteil"),String)
            End Get
            Set
                Me("Beschriftung_Deckungsanteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raumluftunabhängige Betriebsweise")>  _
        Public Property Beschriftung_Raumluftunabhaengige_Betriebsweise() As String
            Get
                Return CType(Me("Beschriftung_Raumluftunabhaengige_Betriebsweise"),String)
            End Get
            Set
                Me("Beschriftung_Raumluftunabhaengige_Betriebsweise") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Konstanttemperaturkessel")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_0() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_0"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperaturkessel 70/55")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_1"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel 70/55")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_2() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_2"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel 55/45")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_3() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_3"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel 35/28")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_4() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_4"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Wasser/Wasser 55/45")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_5() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_5"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Wasser/Wasser 35/28")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_6() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_6"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Erdreich/Wasser 55/45")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_7() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_7"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Erdreich/Wasser 35/28")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_8() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_8"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Luft/Wasser 55/45")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_9() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_9"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Luft/Wasser 35/28")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_10() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_10"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Abluft/Wasser 55/45")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_11() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_11"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El.-Wärmepumpe Abluft/Wasser 35/28")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_12() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_12"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Direktheizung")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_13() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_13"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Speicherheizung")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_14() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_14"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperaturkessel 55/45")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_15() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_15"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperaturkessel 35/28")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_16() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_16"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel 70/55 verbessert")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_17() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_17"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel 55/45 verbessert")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_18() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_18"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_18") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel 35/28 verbessert")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_19() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_19"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_19") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fern-/Nahwärme")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_20() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_20"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_20") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelfeuerstelle")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_24() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_24"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_24") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse Wärmeerzeuger (Stückholz)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_26() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_26"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_26") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse Wärmeerzeuger (Pellets direkt)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_27() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_27"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_27") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse Wärmeerzeuger (Pellets indirekt)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_28() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_28"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_28") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_30() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_30"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_30") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_31() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_31"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_31") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_33() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_33"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_33") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_34() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_34"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_34") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_36() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_36"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_36") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_37() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_37"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_37") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_39() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_39"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_39") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_40() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_40"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_41() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_41"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_41") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_42() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_42"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_42") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_43() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_43"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_43") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_44() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_44"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_44") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_45() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_45"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_45") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_46() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_46"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_46") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_47() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_47"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_47") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_48() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_48"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_48") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_49() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_49"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_49") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_50() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_50"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gas-Spezial-Heizkessel (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_51() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_51"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Umlaufwasserheizer (vor 1992)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_53() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_53"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_53") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_55() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_55"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_56() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_56"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_56") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_57() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_57"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_57") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_58() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_58"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_58") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_59() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_59"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_59") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_60() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_60"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_60") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_HZ_4701_61() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_HZ_4701_61"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_HZ_4701_61") = value
            End Set
        End Property
        
    End Class
End Namespace
