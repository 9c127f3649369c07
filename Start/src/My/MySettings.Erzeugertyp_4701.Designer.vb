Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Speicherwassererwärmer")>  _
        Public Property Beschriftung_Erzeugertyp_4701_5() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_5"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Wasser/Wasser")>  _
        Public Property Beschriftung_Erzeugertyp_4701_6() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_6"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Sole/Wasser")>  _
        Public Property Beschriftung_Erzeugertyp_4701_7() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_7"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Luft/Wasser")>  _
        Public Property Beschriftung_Erzeugertyp_4701_8() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_8"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungs-Wärmepumpe Abluft/Wasser")>  _
        Public Property Beschriftung_Erzeugertyp_4701_9() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_9"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TW-Wärmepumpe Abluft")>  _
        Public Property Beschriftung_Erzeugertyp_4701_10() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_10"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TW-Wärmepumpe Abluft/Zuluft")>  _
        Public Property Beschriftung_Erzeugertyp_4701_11() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_11"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TW-Wärmepumpe Abluft/Zuluft mit WÜT 0,6")>  _
        Public Property Beschriftung_Erzeugertyp_4701_12() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_12"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TW-Wärmepumpe Abluft/Zuluft mit WÜT 0,8")>  _
        Public Property Beschriftung_Erzeugertyp_4701_13() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_13"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("El. Heizungs - Wärmepumpe")>  _
        Public Property Beschriftung_Erzeugertyp_4701_14() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_14"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektro - Tagesspeicher")>  _
        Public Property Beschriftung_Erzeugertyp_4701_15() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_15"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Durchlauferhitzer ohne dez. Kleinspeicher")>  _
        Public Property Beschriftung_Erzeugertyp_4701_16() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_16"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Durchlauferhitzer mit dez. Kleinspeicher")>  _
        Public Property Beschriftung_Erzeugertyp_4701_17() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_17"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fern-/Nahwärme")>  _
        Public Property Beschriftung_Erzeugertyp_4701_19() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_19"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse Wärmeerzeuger (Stückholz)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_22() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_22"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_22") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse Wärmeerzeuger (Pellets direkt)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_23() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_23"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_23") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Biomasse Wärmeerzeuger (Pellets indirekt)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_24() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_24"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_24") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_30() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_30"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_30") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_31() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_31"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_31") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umstell-/Wechselbrandkessel (1987)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_32() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_32"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_32") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_33() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_33"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_33") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_34() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_34"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_34") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feststoffkessel (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_35() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_35"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_35") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_36() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_36"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_36") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_37() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_37"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_37") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_38() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_38"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_38") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_39() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_39"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_39") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_40() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_40"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_40") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_41() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_41"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_41") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_42() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_42"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_42") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_43() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_43"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_43") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_44() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_44"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_44") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_45() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_45"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_45") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_46() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_46"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_46") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Gas inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_47() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_47"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_47") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_48() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_48"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_48") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_49() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_49"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_49") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel-Öl inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_50() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_50"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_50") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gas-Spezial-Heizkessel (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_51() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_51"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_51") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gas-Spezial-Heizkessel (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_52() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_52"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_52") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Umlaufwasserheizer (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_53() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_53"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_53") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Umlaufwasserheizer (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_54() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_54"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_54") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Umlaufwasserheizer (1987-1992)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_55() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_55"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_55") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_56() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_56"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_56") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_57() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_57"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_57") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_58() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_58"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_58") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_59() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_59"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_59") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_60() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_60"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_60") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_61() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_61"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_61") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_62() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_62"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_62") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_63() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_63"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_63") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Gas inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_64() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_64"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_64") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl inkl. Brennertausch (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_65() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_65"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_65") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl inkl. Brennertausch (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_66() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_66"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_66") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NT-Gebläsekessel-Öl inkl. Brennertausch (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_67() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_67"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_67") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Gas (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_68() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_68"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_68") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Gas (1978-1986)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_69() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_69"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_69") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Gas (1987-1994)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_70() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_70"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_70") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert-Kessel-Öl (vor 1978)")>  _
        Public Property Beschriftung_Erzeugertyp_4701_71() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_71"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_71") = value
            End Set
        End Property

    End Class
End Namespace
