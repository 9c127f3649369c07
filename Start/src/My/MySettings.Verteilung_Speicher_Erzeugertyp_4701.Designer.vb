Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Zirkulation|circulation|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_Zirkulation() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulation"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung|distribution|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_Verteilung() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Verteilung"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Verteilung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("gemeinsame Installationswand|common installation wall|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_gemeinsame_Installationswand() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_gemeinsame_Installationswand"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_gemeinsame_Installationswand") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentrale und wohnungszentrale Systeme|distributed and  residential centralised systems|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_System() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_System"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_System") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Zentrales System|centralised systems|3|4|5|6|7|8|")>
        Public Property Beschriftung_Zentrales_System() As String
            Get
                Return CType(Me("Beschriftung_Zentrales_System"), String)
            End Get
            Set
                Me("Beschriftung_Zentrales_System") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentrales System|distributed system|3|4|5|6|7|8|")>
        Public Property Beschriftung_Dezentrales_System() As String
            Get
                Return CType(Me("Beschriftung_Dezentrales_System"), String)
            End Get
            Set
                Me("Beschriftung_Dezentrales_System") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("mit Zirkulation|with circulation|3|4|5|6|7|8|")>
        Public Property Beschriftung_mit_Zirkulation() As String
            Get
                Return CType(Me("Beschriftung_mit_Zirkulation"), String)
            End Get
            Set
                Me("Beschriftung_mit_Zirkulation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ohne Zirkulation|without circulation|3|4|5|6|7|8|")>
        Public Property Beschriftung_ohne_Zirkulation() As String
            Get
                Return CType(Me("Beschriftung_ohne_Zirkulation"), String)
            End Get
            Set
                Me("Beschriftung_ohne_Zirkulation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1 Raum, 1 Zapfstelle (z.B. Untertischgerät)|1 room, 1 tap (e.g. under sink unit)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_System_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_System_1"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_System_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1 Raum, mehrere Zapfstellen (z.B. Badezimmer)|1 room, several taps  (e.g. bath room)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_System_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_System_2"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_System_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2 Räume mit gemeinsamer Installationswand|2 rooms with common installations wall|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_System_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_System_3"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_System_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnungszentrale Trinkwasser-Versorgung|residential control centre drinking water supply|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_System_4() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_System_4"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_System_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/freiliegend < 18 mm (50er-70er)|not insulated /exposed < 18 mm (50s-70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_1() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_1"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/freiliegend > 18 - 35 mm (50er-70er)|not insulated/exposed > 18 - 35 mm (50s-70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_2() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_2"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/freiliegend > 35 - 64 mm (50er-70er)|not insulated/exposed > 35 - 64 mm (50s-70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_3() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_3"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/freiliegend > 64 mm (50er-70er)|not insulated/exposed > 64 mm (50s – 70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_4() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_4"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/unter Putz in AW ohne Außendämmung (50er-70er)|not insulated/flush-mounted in outer wall without outside insulation (50s-70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_5() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_5"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/unter Putz in AW mit Außendämmung (50er-70er)|not insulated/flush-mounted  in outer wall with outside insulation (50s-70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_6() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_6"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("mäßig gedämmt/freiliegend (50er-70er)|moderate insulated/exposed (50s-70s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_7() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_7"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/unter Putz in AW ohne Außendämmung (80er-90er)|not insulated/flush-mounted in outer wall without outside insulation (80s-90s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_8() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_8"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt/unter Putz in AW mit Außendämmung (80er-90er)|not insulated/flush-mounted in outer wall with outside insulation (80s-90s)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_9() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_9"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("HeizAnlV/halbe Dämmstärke (Neu)|heating plant V/ insulation half thickness (new)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_10() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_10"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("HeizAnlV/Standard (Neu)|heating plant V/standard (new)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_11() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_11"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("HeizAnlV/doppelte Dämmstärke (Neu)|heating plant V/ insulation double thickness (new)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_12() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_12"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("EnEV/DIN V 4701-10 (Neu)|according to German standard :EnEV /DIN V 4701-10 (new)|3|4|5|6|7|8|")>
        Public Property Beschriftung_Bestand_Verteilsysteme_13() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Verteilsysteme_13"), String)
            End Get
            Set
                Me("Beschriftung_Bestand_Verteilsysteme_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Zustand der Rohrleitungen|condition of pipelines|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_Zustand_Rohrleitungen() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zustand_Rohrleitungen"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zustand_Rohrleitungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Horizontale Leitung|horizontal pipe|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_Verteilsysteme_V() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Verteilsysteme_V"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Verteilsysteme_V") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Strangleitungen|sting pipes|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_Verteilsysteme_S() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Verteilsysteme_S"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Verteilsysteme_S") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Stichleitungen|branch pipes|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verteilung_Verteilsysteme_SL() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Verteilsysteme_SL"), String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Verteilsysteme_SL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Verlust|leackage|3|4|5|6|7|8|")>
        Public Property Beschriftung_Verlust() As String
            Get
                Return CType(Me("Beschriftung_Verlust"), String)
            End Get
            Set
                Me("Beschriftung_Verlust") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Gutschrift|reimbursement|3|4|5|6|7|8|")>
        Public Property Beschriftung_Gutschrift() As String
            Get
                Return CType(Me("Beschriftung_Gutschrift"), String)
            End Get
            Set
                Me("Beschriftung_Gutschrift") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Speicherart|storage mode|3|4|5|6|7|8|")>
        Public Property Beschriftung_Speicherart() As String
            Get
                Return CType(Me("Beschriftung_Speicherart"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indirekt beheizter Speicher|indirect heated storage|3|4|5|6|7|8|")>
        Public Property Beschriftung_Speicherart_1() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_1"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Elektro Nachtspeicher|electric night storage|3|4|5|6|7|8|")>
        Public Property Beschriftung_Speicherart_2() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_2"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Elektro Tagesspeicher")>
        Public Property Beschriftung_Speicherart_3() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_3"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1 Elektro Kleinspeicher je 80 m²")>
        Public Property Beschriftung_Speicherart_4() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_4"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Bivalenter Solarspeicher")>
        Public Property Beschriftung_Speicherart_5() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_5"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Gasbeheizter Trinkwasserspeicher")>
        Public Property Beschriftung_Speicherart_6() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_6"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indirekt beheizter Speicher (vor 1978)")>
        Public Property Beschriftung_Speicherart_7() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_7"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indirekt beheizter Speicher (1978-1986)")>
        Public Property Beschriftung_Speicherart_8() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_8"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indirekt beheizter Speicher (1986-1994)")>
        Public Property Beschriftung_Speicherart_9() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_9"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrisch beheizter Speicher (vor 1989)")>
        Public Property Beschriftung_Speicherart_10() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_10"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrisch beheizter Speicher (1989-1994)")>
        Public Property Beschriftung_Speicherart_11() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_11"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Gasbeheizter Speicher (vor 1985)")>
        Public Property Beschriftung_Speicherart_12() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_12"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Gasbeheizter Speicher (1985-1994)")>
        Public Property Beschriftung_Speicherart_13() As String
            Get
                Return CType(Me("Beschriftung_Speicherart_13"), String)
            End Get
            Set
                Me("Beschriftung_Speicherart_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indirekt")>
        Public Property Beschriftung_Nachheizung_1() As String
            Get
                Return CType(Me("Beschriftung_Nachheizung_1"), String)
            End Get
            Set
                Me("Beschriftung_Nachheizung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrisch")>
        Public Property Beschriftung_Nachheizung_2() As String
            Get
                Return CType(Me("Beschriftung_Nachheizung_2"), String)
            End Get
            Set
                Me("Beschriftung_Nachheizung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Aufstellung Speicher")>
        Public Property Beschriftung_Aufstellung_Speicher() As String
            Get
                Return CType(Me("Beschriftung_Aufstellung_Speicher"), String)
            End Get
            Set
                Me("Beschriftung_Aufstellung_Speicher") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Nachheizung erfolgt")>
        Public Property Beschriftung_Nachheizung() As String
            Get
                Return CType(Me("Beschriftung_Nachheizung"), String)
            End Get
            Set
                Me("Beschriftung_Nachheizung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Deckungsgrad")>
        Public Property Beschriftung_Deckungsgrad() As String
            Get
                Return CType(Me("Beschriftung_Deckungsgrad"), String)
            End Get
            Set
                Me("Beschriftung_Deckungsgrad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Aufwandszahl")>
        Public Property Beschriftung_Aufwandszahl() As String
            Get
                Return CType(Me("Beschriftung_Aufwandszahl"), String)
            End Get
            Set
                Me("Beschriftung_Aufwandszahl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Konstanttemperaturkessel")>
        Public Property Beschriftung_Erzeugertyp_4701_0() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_0"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperaturkessel")>
        Public Property Beschriftung_Erzeugertyp_4701_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_1"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel")>
        Public Property Beschriftung_Erzeugertyp_4701_2() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_2"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel verbessert")>
        Public Property Beschriftung_Erzeugertyp_4701_18() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_18"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Kombikessel Niedertemperatur KSp")>
        Public Property Beschriftung_Erzeugertyp_4701_3() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_3"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Kombikessel Niedertemperatur DL")>
        Public Property Beschriftung_Erzeugertyp_4701_25() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_25"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_25") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Kombikessel Brennwert")>
        Public Property Beschriftung_Erzeugertyp_4701_4() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_4"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Kombikessel Brennwert DL")>
        Public Property Beschriftung_Erzeugertyp_4701_26() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_26"), String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_26") = value
            End Set
        End Property

    End Class

End Namespace
