Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Raumklimagerät: DX Inneneinheit Wand- und Brüstungsgerät|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Uebergabe_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art_2"), String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser Ventilatorkonvektoren Brüstungs- und Deckengeräte Kaltwasser 6°C|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Uebergabe_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art_3"), String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser Ventilatorkonvektoren Brüstungs- und Deckengeräte Kaltwasser  14 °C|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Uebergabe_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art_4"), String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser Ventilatorkonvektoren Deckengeräte mit Luftverteilung über Kanäle Kaltwasser 14 °C|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Uebergabe_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art_5"), String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.DefaultSettingValueAttribute("Kältesystem|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem"), String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.DefaultSettingValueAttribute("Art der Übergabe|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Uebergabe_Art() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art"), String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art") = value
            End Set
        End Property

        '-------------------Teillastregelung-----------------


        <Global.System.Configuration.UserScopedSettingAttribute(),
          Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
          Global.System.Configuration.DefaultSettingValueAttribute(
              "Kolben-/Scrollverdichter mit Zweipunktregelung taktend (EIN/AUS-Betrieb)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_1() As String
            Get
                Return CType(Me("Beschriftung_Teillastregelung_1"), String)
            End Get
            Set
                Me("Beschriftung_Teillastregelung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
          Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
          Global.System.Configuration.DefaultSettingValueAttribute(
              "Kolben-/Scrollverdichter mehrstufig schaltbar (mindestens vier Schaltstufen als Verdichterverbund)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_2() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_2"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Kolbenverdichter durch Zylinderabschaltung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_3() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_3"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Kolben-/Scrollverdichter mit Heißgasbypassregelung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_4() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_4"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Schraubenverdichter mit Steuerschieberregelung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_5() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_5"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Turboverdichter mit Einlassdrosselregelung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_6() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_6"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Absorptionskälteanlage einstufig mit Heizmedienregelung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_7() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_7"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
          Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
          Global.System.Configuration.DefaultSettingValueAttribute(
              "Kolben-/Scrollverdichter mit Zweipunktregelung taktend mit Pufferspeicher (EIN/AUS-Betrieb)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_11_A() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_11_A"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_11_A") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
          Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
          Global.System.Configuration.DefaultSettingValueAttribute(
              "Kolben-/Scrollverdichter mehrstufig schaltbar (mindestens vier Schaltstufen als Verdichterverbund)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_12_B() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_12_B"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_12_B") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Schraubenverdichter mit Steuerschieberregelung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_13_C() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_13_C"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_13_C") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Zweipunktregelung für Einzonensystem taktend (EIN/AUS-Betrieb)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_14_D() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_14_D"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_14_D") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Zweipunktregelung für Mehrzonensystem taktend (gegebenenfalls mit Schadraumzuschaltung oder Zylinderabschaltung)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_15_E() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_15_E"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_15_E") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Stetige Regelung für Einzonensysteme frequenzgeregelt/taktend, mit elektronischem Expansionsventil (Inverterregelung)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_16_F() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_16_F"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_16_F") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Stetige Regelung für Mehrzonensysteme frequenzgeregelt/taktend, mit elektronischem Expansionsventil (Inverterregelung)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung_17_G() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung_17_G"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung_17_G") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Teillastregelung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Teillastregelung() As String
            Get
                Return CStr(Me("Beschriftung_Teillastregelung"))
            End Get
            Set
                Me("Beschriftung_Teillastregelung") = value
            End Set
        End Property

        '---------------------------Beschriftung Anlagetechnik-----------------


        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("konstant|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_konstant() As String
            Get
                Return CStr(Me("Beschriftung_konstant"))
            End Get
            Set
                Me("Beschriftung_konstant") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("variabel|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_variabel() As String
            Get
                Return CStr(Me("Beschriftung_variabel"))
            End Get
            Set
                Me("Beschriftung_variabel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Kühlwassereintritt Kältemaschine|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kuehlwassereintritt() As String
            Get
                Return CStr(Me("Beschriftung_Kuehlwassereintritt"))
            End Get
            Set
                Me("Beschriftung_Kuehlwassereintritt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Kältemittel|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kaeltemittel() As String
            Get
                Return CStr(Me("Beschriftung_Kaeltemittel"))
            End Get
            Set
                Me("Beschriftung_Kaeltemittel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Kühlwasserein-/austrittstemperatur|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kuehlwasser_Ein_Austritt() As String
            Get
                Return CStr(Me("Beschriftung_Kuehlwasser_Ein_Austritt"))
            End Get
            Set
                Me("Beschriftung_Kuehlwasser_Ein_Austritt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasseraustrittstemperatur|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kaltwasseraustrittstemperatur() As String
            Get
                Return CStr(Me("Beschriftung_Kaltwasseraustrittstemperatur"))
            End Get
            Set
                Me("Beschriftung_Kaltwasseraustrittstemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Heizmedientemperatur Vorlauf/Rücklauf|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Heizmedientemperatur() As String
            Get
                Return CStr(Me("Beschriftung_Heizmedientemperatur"))
            End Get
            Set
                Me("Beschriftung_Heizmedientemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Nutzenergie|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Nutzenergie() As String
            Get
                Return CStr(Me("Beschriftung_Nutzenergie"))
            End Get
            Set
                Me("Beschriftung_Nutzenergie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("nach 1990|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Zeit_nach_1990() As String
            Get
                Return CStr(Me("Beschriftung_Zeit_nach_1990"))
            End Get
            Set
                Me("Beschriftung_Zeit_nach_1990") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("1985 bis 1990|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Zeit_1985_bis_1990() As String
            Get
                Return CStr(Me("Beschriftung_Zeit_1985_bis_1990"))
            End Get
            Set
                Me("Beschriftung_Zeit_1985_bis_1990") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("1980 bis 1985|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Zeit_1980_bis_1985() As String
            Get
                Return CStr(Me("Beschriftung_Zeit_1980_bis_1985"))
            End Get
            Set
                Me("Beschriftung_Zeit_1980_bis_1985") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("vor 1980|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Zeit_vor_1980() As String
            Get
                Return CStr(Me("Beschriftung_Zeit_vor_1980"))
            End Get
            Set
                Me("Beschriftung_Zeit_vor_1980") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Vollautomatisierter, bedarfsgesteuerter Betrieb|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Betriebszeit_Pumpen_1() As String
            Get
                Return CStr(Me("Beschriftung_Betriebszeit_Pumpen_1"))
            End Get
            Set
                Me("Beschriftung_Betriebszeit_Pumpen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute(
                "Saisonale sowie Nacht- und Wochenendabschaltung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Betriebszeit_Pumpen_2() As String
            Get
                Return CStr(Me("Beschriftung_Betriebszeit_Pumpen_2"))
            End Get
            Set
                Me("Beschriftung_Betriebszeit_Pumpen_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Saisonale Abschaltung in Monaten ohne Kühlbedarf|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Betriebszeit_Pumpen_3() As String
            Get
                Return CStr(Me("Beschriftung_Betriebszeit_Pumpen_3"))
            End Get
            Set
                Me("Beschriftung_Betriebszeit_Pumpen_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Ganzjähriger Betrieb der Pumpe (auch ohne Bedarf)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Betriebszeit_Pumpen_4() As String
            Get
                Return CStr(Me("Beschriftung_Betriebszeit_Pumpen_4"))
            End Get
            Set
                Me("Beschriftung_Betriebszeit_Pumpen_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("geregelt|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_geregelt() As String
            Get
                Return CStr(Me("Beschriftung_geregelt"))
            End Get
            Set
                Me("Beschriftung_geregelt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Rückkühler Kreislauf|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kreislauf() As String
            Get
                Return CStr(Me("Beschriftung_Kreislauf"))
            End Get
            Set
                Me("Beschriftung_Kreislauf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Geschlossener Kreislauf (Axialventilator)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kreislauf_1() As String
            Get
                Return CStr(Me("Beschriftung_Kreislauf_1"))
            End Get
            Set
                Me("Beschriftung_Kreislauf_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Offener Kreislauf (Axialventilator)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kreislauf_2() As String
            Get
                Return CStr(Me("Beschriftung_Kreislauf_2"))
            End Get
            Set
                Me("Beschriftung_Kreislauf_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Betriebszeit Pumpe|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Betriebszeit_Pumpe() As String
            Get
                Return CStr(Me("Beschriftung_Betriebszeit_Pumpe"))
            End Get
            Set
                Me("Beschriftung_Betriebszeit_Pumpe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Geschlossener Kreislauf (Radialventilator)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kreislauf_3() As String
            Get
                Return CStr(Me("Beschriftung_Kreislauf_3"))
            End Get
            Set
                Me("Beschriftung_Kreislauf_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
            Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
            Global.System.Configuration.DefaultSettingValueAttribute("Offener Kreislauf (Radialventilator)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Kreislauf_4() As String
            Get
                Return CStr(Me("Beschriftung_Kreislauf_4"))
            End Get
            Set
                Me("Beschriftung_Kreislauf_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(
             "Kompressionskältemaschine (Luftgekühlt), Kolben-/Scrollverdichter mehrstufig schaltbar, Kältemittel R134a, Kaltwassertemperatur 6/12°C, Kaltwasser 14/18°C Ventilatorkonvektor, Brüstungsgerät. (Wenn" & ChrW(&HA0) & "die" & ChrW(&HA0) & "EnEV" & ChrW(&HA0) & "für" & ChrW(&HA0) & "die" & ChrW(&HA0) & "Nutzungsrandbedingung" & ChrW(&HA0) & "eine" & ChrW(&HA0) & "Klimaanlage" & ChrW(&HA0) & "vorsieht)"
             )
        >
        Public Property Referenzanlage_Klima_1() As String
            Get
                Return CStr(Me("Referenzanlage_Klima_1"))
            End Get
            Set
                Me("Referenzanlage_Klima_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Aufstellungsort Erzeuger (Zone)|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Erzeuger_Zone() As String
            Get
                Return CStr(Me("Beschriftung_Erzeuger_Zone"))
            End Get
            Set
                Me("Beschriftung_Erzeuger_Zone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Druckverluste() As String
            Get
                Return CStr(Me("Beschriftung_Druckverluste"))
            End Get
            Set
                Me("Beschriftung_Druckverluste") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Adaption|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Adaption_Pumpen() As String
            Get
                Return CStr(Me("Beschriftung_Adaption_Pumpen"))
            End Get
            Set
                Me("Beschriftung_Adaption_Pumpen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("nicht adaptierte Pumpe|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Adaption_Pumpen_1() As String
            Get
                Return CStr(Me("Beschriftung_Adaption_Pumpen_1"))
            End Get
            Set
                Me("Beschriftung_Adaption_Pumpen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("elektronisch adaptierte Pumpe|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Adaption_Pumpen_2() As String
            Get
                Return CStr(Me("Beschriftung_Adaption_Pumpen_2"))
            End Get
            Set
                Me("Beschriftung_Adaption_Pumpen_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("optimal adaptierte Pumpe|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Adaption_Pumpen_3() As String
            Get
                Return CStr(Me("Beschriftung_Adaption_Pumpen_3"))
            End Get
            Set
                Me("Beschriftung_Adaption_Pumpen_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulisch abgeglichenes Netz|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_hydraulischer_Abgleich_1() As String
            Get
                Return CStr(Me("Beschriftung_hydraulischer_Abgleich_1"))
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulisch nicht abgeglichenes Netz|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_hydraulischer_Abgleich_2() As String
            Get
                Return CStr(Me("Beschriftung_hydraulischer_Abgleich_2"))
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Überstromeinrichtung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Ueberstromeinrichtung() As String
            Get
                Return CStr(Me("Beschriftung_Ueberstromeinrichtung"))
            End Get
            Set
                Me("Beschriftung_Ueberstromeinrichtung") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Hydraulische Entkopplung|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Hydraulische_Entkopplung() As String
            Get
                Return CStr(Me("Beschriftung_Hydraulische_Entkopplung"))
            End Get
            Set
                Me("Beschriftung_Hydraulische_Entkopplung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilkreis (Pumpe) gehört zu einem|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Pumpe_Neu_Altbau() As String
            Get
                Return CStr(Me("Beschriftung_Pumpe_Neu_Altbau"))
            End Get
            Set
                Me("Beschriftung_Pumpe_Neu_Altbau") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Neubau|2|3|4|5|6|7|8|")>
        Public Property Beschriftung_Pumpe_Neu_Altbau_1() As String
            Get
                Return CStr(Me("Beschriftung_Pumpe_Neu_Altbau_1"))
            End Get
            Set
                Me("Beschriftung_Pumpe_Neu_Altbau_1") = value
            End Set
        End Property

    End Class

End Namespace
