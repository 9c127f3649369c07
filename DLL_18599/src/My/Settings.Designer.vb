' Settings of this library: the labels it writes into the component records.
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Abseitenwand")>
        Public Property Beschriftung_Abseite_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Abseite_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Abseite_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Dachfläche")>
        Public Property Beschriftung_Dach_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Dach_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Dach_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Decke gegen Außenluft")>
        Public Property Beschriftung_Decke_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Decken zu unbeheizten Räumen")>
        Public Property Beschriftung_Decke_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_2"), String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Decken zu niedrig beheizten Räumen")>
        Public Property Beschriftung_Decke_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_3"), String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Dachgeschossdecke (Dachraum nicht ausgebaut)")>
        Public Property Beschriftung_Decke_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_4"), String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Flachdach")>
        Public Property Beschriftung_Decke_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_5"), String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fenster über Außenluft")>
        Public Property Beschriftung_Fenster_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Einfachverglasung)")>
        Public Property Beschriftung_Fenster_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_2"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Zweifachverglasung)")>
        Public Property Beschriftung_Fenster_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_3"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Wärmeschutzverglasung)")>
        Public Property Beschriftung_Fenster_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_4"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wintergartenfenster gegen Außenluft")>
        Public Property Beschriftung_Fenster_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_5"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Außentür")>
        Public Property Beschriftung_Fenster_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_6"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Ohne Sonnenschutz")>
        Public Property Beschriftung_Fenster_Sonnenschutz_0() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_0"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (10° - weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_1"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (45° - hellgrau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_10() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_10"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Textil-Rollo (weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_11() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_11"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Textil-Rollo (grau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_12() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_12"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Folie (weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_13() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_13"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (95% geschlossen - weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_14() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_14"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (95% geschlossen - dunkelgrau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_15() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_15"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (85% geschlossen - weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_16() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_16"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Rollladen (85% geschlossen - dunkelgrau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_17() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_17"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (10° - dunkelgrau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_2"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (45° - weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_3"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (45° - dunkelgrau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Vertikale Markise (weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_5"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Vertikale Markise (grau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_6"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (10° - weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_7() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_7"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (10° - hellgrau)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_8() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_8"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (45° - weiß)")>
        Public Property Beschriftung_Fenster_Sonnenschutz_9() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_9"), String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wand des beheizten Kellers")>
        Public Property Beschriftung_Keller_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Decke zum unbeheizten Keller (ohne Perimeterdämmung)")>
        Public Property Beschriftung_Keller_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wände beheizter Kellerräume gegen Erdreich")>
        Public Property Beschriftung_Keller_Nutzung_2023_1() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_1"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Kellerdecken unb. Kellerräume gegen Erdreich, Wände und Boden ohne Perimeterdämmung")>
        Public Property Beschriftung_Keller_Nutzung_2023_2() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_2"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Kellerdecken unb. Kellerräume gegen Erdreich, Wände und Boden mit Perimeterdämmung")>
        Public Property Beschriftung_Keller_Nutzung_2023_3() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_3"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Türen unb. Kellerräume gegen Erdreich, Wände und Boden ohne Perimeterdämmung")>
        Public Property Beschriftung_Keller_Nutzung_2023_4() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_4"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Türen unb. Kellerräume gegen Erdreich, Wände und Boden mit Perimeterdämmung")>
        Public Property Beschriftung_Keller_Nutzung_2023_5() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_5"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Kellerdecken unb. Kellerräume gegen Erdreich, Wände mit / Boden ohne Perimeterdämmung")>
        Public Property Beschriftung_Keller_Nutzung_2023_6() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_6"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Türen unb. Kellerräume gegen Erdreich, Wände mit / Boden ohne Perimeterdämmung")>
        Public Property Beschriftung_Keller_Nutzung_2023_7() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2023_7"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2023_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Decke zum unbeheizten Keller (mit Perimeterdämmung)")>
        Public Property Beschriftung_Keller_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_3"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Tür zum unbeheizten Keller (ohne Perimeterdämmung)")>
        Public Property Beschriftung_Keller_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_4"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Tür zum unbeheizten Keller (mit Perimeterdämmung)")>
        Public Property Beschriftung_Keller_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_5"), String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne berücksichtigen")>
        Public Property Beschriftung_Opak_Ja() As String
            Get
                Return CType(Me("Beschriftung_Opak_Ja"), String)
            End Get
            Set
                Me("Beschriftung_Opak_Ja") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne nicht berücksichtigen")>
        Public Property Beschriftung_Opak_Nein() As String
            Get
                Return CType(Me("Beschriftung_Opak_Nein"), String)
            End Get
            Set
                Me("Beschriftung_Opak_Nein") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich ohne Randdämmung")>
        Public Property Beschriftung_Sohle_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich m. Rand. (5m breit, waagr.)")>
        Public Property Beschriftung_Sohle_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich ohne zus. Randdämmung")>
        Public Property Beschriftung_Sohle_Nutzung_2023_1() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_1"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich mit zus. waag. Randdämmung >= 5m")>
        Public Property Beschriftung_Sohle_Nutzung_2023_2() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_2"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich mit zus. senk. Randdämmung >= 1,5m")>
        Public Property Beschriftung_Sohle_Nutzung_2023_3() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_3"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Böden beh. Kellerräume gegen Erdreich")>
        Public Property Beschriftung_Sohle_Nutzung_2023_4() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_4"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Aufgestellter Fußboden")>
        Public Property Beschriftung_Sohle_Nutzung_2023_5() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_5"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte (niedrich beh. Räume)")>
        Public Property Beschriftung_Sohle_Nutzung_2023_6() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_6"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wintergartensohle")>
        Public Property Beschriftung_Sohle_Nutzung_2023_7() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_7"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte auf Erdreich mit zus. senk. Randdämmung 0,5m >= D < 1,5m")>
        Public Property Beschriftung_Sohle_Nutzung_2023_8() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2023_8"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2023_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich m. Rand. (2m tief, senkr.)")>
        Public Property Beschriftung_Sohle_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_3"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fußboden des beheizten Kellers")>
        Public Property Beschriftung_Sohle_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_4"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Aufgeständerter Fußboden")>
        Public Property Beschriftung_Sohle_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_5"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte (Niedrig beheizte Räume)")>
        Public Property Beschriftung_Sohle_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_6"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wintergartensohle gegen Erdreich")>
        Public Property Beschriftung_Sohle_Nutzung_7() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_7"), String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Außenwand über Außenluft")>
        Public Property Beschriftung_Wand_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_1"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wände zu unbeheizten Räumen (außer Kellerräumen)")>
        Public Property Beschriftung_Wand_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_2"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Abseiten (Drempel)")>
        Public Property Beschriftung_Wand_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_3"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Einfachverglasung)")>
        Public Property Beschriftung_Wand_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_4"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Zweifachverglasung)")>
        Public Property Beschriftung_Wand_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_5"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Wärmeschutzverglasung)")>
        Public Property Beschriftung_Wand_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_6"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Innenwand")>
        Public Property Beschriftung_Wand_Nutzung_7() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_7"), String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Horizontal")>
        Public Property HR_Horizontal() As String
            Get
                Return CType(Me("HR_Horizontal"), String)
            End Get
            Set
                Me("HR_Horizontal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Nord")>
        Public Property HR_Nord() As String
            Get
                Return CType(Me("HR_Nord"), String)
            End Get
            Set
                Me("HR_Nord") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Nord/Ost")>
        Public Property HR_Nord_Ost() As String
            Get
                Return CType(Me("HR_Nord_Ost"), String)
            End Get
            Set
                Me("HR_Nord_Ost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Nord/West")>
        Public Property HR_Nord_West() As String
            Get
                Return CType(Me("HR_Nord_West"), String)
            End Get
            Set
                Me("HR_Nord_West") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Ost")>
        Public Property HR_Ost() As String
            Get
                Return CType(Me("HR_Ost"), String)
            End Get
            Set
                Me("HR_Ost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Süd")>
        Public Property HR_Sued() As String
            Get
                Return CType(Me("HR_Sued"), String)
            End Get
            Set
                Me("HR_Sued") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Süd/Ost")>
        Public Property HR_Sued_Ost() As String
            Get
                Return CType(Me("HR_Sued_Ost"), String)
            End Get
            Set
                Me("HR_Sued_Ost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Süd/West")>
        Public Property HR_Sued_West() As String
            Get
                Return CType(Me("HR_Sued_West"), String)
            End Get
            Set
                Me("HR_Sued_West") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("West")>
        Public Property HR_West() As String
            Get
                Return CType(Me("HR_West"), String)
            End Get
            Set
                Me("HR_West") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DLL_18599.My.MySettings
            Get
                Return Global.DLL_18599.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
