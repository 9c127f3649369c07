Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallhalogendampf-Hochdruck (EVG)|Metal halogen damp-high pressure (EVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_10() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_10"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallhalogendampf-Hochdruck (KVG)|Metal halogen vapor high pressure (KVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_11() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_11"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Natriumdampf-Hochdruck (KVG)|Sodium vapor high pressure (KVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_12() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_12"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Quecksilberdampf-Hochdruck (KVG)|Mercury vapor high pressure (KVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_13() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_13"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bereich|Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bereich() As String
            Get
                Return CType(Me("Beschriftung_Bereich"),String)
            End Get
            Set
                Me("Beschriftung_Bereich") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Präsenzmelder vorhanden|Presence detector available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Praesenzmelder() As String
            Get
                Return CType(Me("Beschriftung_Praesenzmelder"),String)
            End Get
            Set
                Me("Beschriftung_Praesenzmelder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anteil|Proportion|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anteil() As String
            Get
                Return CType(Me("Beschriftung_Anteil"),String)
            End Get
            Set
                Me("Beschriftung_Anteil") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Personen|Persons|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl_Personen() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Personen"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Personen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keine Heizung und Kühlung|No heating and cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Konditonierung_1() As String
            Get
                Return CType(Me("Beschriftung_Konditonierung_1"),String)
            End Get
            Set
                Me("Beschriftung_Konditonierung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nur Heizung|Only heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Konditonierung_2() As String
            Get
                Return CType(Me("Beschriftung_Konditonierung_2"),String)
            End Get
            Set
                Me("Beschriftung_Konditonierung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nur Kühlung|Only cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Konditonierung_3() As String
            Get
                Return CType(Me("Beschriftung_Konditonierung_3"),String)
            End Get
            Set
                Me("Beschriftung_Konditonierung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizung und Kühlung|heating and cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Konditonierung_4() As String
            Get
                Return CType(Me("Beschriftung_Konditonierung_4"),String)
            End Get
            Set
                Me("Beschriftung_Konditonierung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Konditionierung durch statische Systeme|Conditioning through static system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Konditonierung() As String
            Get
                Return CType(Me("Beschriftung_Konditonierung"),String)
            End Get
            Set
                Me("Beschriftung_Konditonierung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("am Wochenende eingeschaltet|On weekend activated|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WE_eingeschaltet() As String
            Get
                Return CType(Me("Beschriftung_WE_eingeschaltet"),String)
            End Get
            Set
                Me("Beschriftung_WE_eingeschaltet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenwand|Inside wall|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_7() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_7"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Interne Wärmequellen|internal heat sources|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Interne_Waermequellen() As String
            Get
                Return CType(Me("Beschriftung_Interne_Waermequellen"),String)
            End Get
            Set
                Me("Beschriftung_Interne_Waermequellen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmequellen durch Personen|Heat sources through persons|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermequelle_Personen() As String
            Get
                Return CType(Me("Beschriftung_Waermequelle_Personen"),String)
            End Get
            Set
                Me("Beschriftung_Waermequelle_Personen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmequellen durch Geräte und Maschinen|Heat sources through equipment and machines|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermequelle_Geraete() As String
            Get
                Return CType(Me("Beschriftung_Waermequelle_Geraete"),String)
            End Get
            Set
                Me("Beschriftung_Waermequelle_Geraete") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmequellen durch Stofftransport|Heat sources through mass transport|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermequelle_Stofftransport() As String
            Get
                Return CType(Me("Beschriftung_Waermequelle_Stofftransport"),String)
            End Get
            Set
                Me("Beschriftung_Waermequelle_Stofftransport") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normalbetrieb|Normal mode|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Normalbetrieb() As String
            Get
                Return CType(Me("Beschriftung_Normalbetrieb"),String)
            End Get
            Set
                Me("Beschriftung_Normalbetrieb") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wochenende und Ferienbetrieb|Weekend and holidays mode|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wochenende() As String
            Get
                Return CType(Me("Beschriftung_Wochenende"),String)
            End Get
            Set
                Me("Beschriftung_Wochenende") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Formel fehlt, bitte geben Sie eine Formel oder Wert ein.|The formula is missing, please enter the formula or value|3|4|5|6|7|8|")>  _
        Public Property Meldung_Wert_fehlt() As String
            Get
                Return CType(Me("Meldung_Wert_fehlt"),String)
            End Get
            Set
                Me("Meldung_Wert_fehlt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reine Abluftanlage|Exhaust-only fan|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Anlagentyp_1() As String
            Get
                Return CType(Me("Beschriftung_RLT_Anlagentyp_1"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Anlagentyp_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reine Zuluftanlage|fresh air-only system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Anlagentyp_2() As String
            Get
                Return CType(Me("Beschriftung_RLT_Anlagentyp_2"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Anlagentyp_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu-/Abluftanlage - konstanter Volumenstrom|Fresh air/exhaust fan- constant volume flow rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Anlagentyp_3() As String
            Get
                Return CType(Me("Beschriftung_RLT_Anlagentyp_3"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Anlagentyp_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu-/Abluftanlage - variabler Volumenstrom|Fresh air/exhaust fan – various volume flow rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Anlagentyp_4() As String
            Get
                Return CType(Me("Beschriftung_RLT_Anlagentyp_4"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Anlagentyp_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu-/Abluftanlage - xxxxx|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Anlagentyp_5() As String
            Get
                Return CType(Me("Beschriftung_RLT_Anlagentyp_5"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Anlagentyp_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RLT Anlagentyp|RLT equipment|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Anlagentyp() As String
            Get
                Return CType(Me("Beschriftung_RLT_Anlagentyp"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Anlagentyp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsfaktor Wärmetauscher|Heat exchanger utilization factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsfaktor_Waermetauscher() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsfaktor_Waermetauscher"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsfaktor_Waermetauscher") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagenspezifische Zulufttemperatur|Equipment specific fresh air temperatures|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anlagenspezifische_Zulufttemperatur() As String
            Get
                Return CType(Me("Beschriftung_Anlagenspezifische_Zulufttemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Anlagenspezifische_Zulufttemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsprofil (Wochenend und Ferienzeit)|Utilization profile (weekend and holidays profile)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsprofil_WE() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsprofil_WE"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsprofil_WE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilleitungen|Distribution pipelines|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strangleitungen|Strand pipes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stichleitungen|Branch pipes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nach 1995|after1995|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_1"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980 bis 1995|1980 till 1995|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_2"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1980|till 1980|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_3"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ungedämmte Leitungen|Uninsulated conductors|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilleitungen_4() As String
            Get
                Return CType(Me("Beschriftung_Verteilleitungen_4"),String)
            End Get
            Set
                Me("Beschriftung_Verteilleitungen_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nach 1995 (außen liegende Stränge)|after 1995 (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_1() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_1"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980 bis 1995 (außen liegende Stränge)|1980 till 1995 (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_2() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_2"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1980 (außen liegende Stränge)|till 1980 (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_3() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_3"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ungedämmte Leitungen (außen liegende Stränge)|Uninsulated conductors (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_4() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_4"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nach 1995 (innen liegende Stränge)|after 1995 (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_5() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_5"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980 bis 1995 (innen liegende Stränge)|1980 till 1995 (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_6() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_6"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1980 (innen liegende Stränge)|till 1980 (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_7() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_7"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ungedämmte Leitungen (innen liegende Stränge)|Uninsulated conductors (inside horizontal strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_8() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_8"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt, in ungedämmter Außenwand verlegt|uninsulated, laid in uninsulated outside wall|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_9() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_9"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt, in außen gedämmter Außenwand verlegt|Uninsulated, laid in insulated outside wall|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_10() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_10"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ungedämmt, in Außenwand mit (U=0,4 W/m²K) verlegt|uninsulated, in outside wall laid with  (U=0,4 W/m²K)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitungen_11() As String
            Get
                Return CType(Me("Beschriftung_Strangleitungen_11"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitungen_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nach 1995 (außen liegende Stränge)|after 1995 (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_1() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_1"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980 bis 1995 (außen liegende Stränge)|1980 till 1995 (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_2() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_2"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1980 (außen liegende Stränge)|till 1980 (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_3() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_3"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ungedämmte Leitungen (außen liegende Stränge)|Uninsulated conductors (outside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_4() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_4"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nach 1995 (innen liegende Stränge)|after 1995 (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_5() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_5"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980 bis 1995 (innen liegende Stränge)|1980 till 1995 (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_6() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_6"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1980 (innen liegende Stränge)|till 1980 (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_7() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_7"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ungedämmte Leitungen (innen liegende Stränge)|Uninsulated conductors (inside strings)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stichleitungen_8() As String
            Get
                Return CType(Me("Beschriftung_Stichleitungen_8"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitungen_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicherung|storage|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Speicherung() As String
            Get
                Return CType(Me("Beschriftung_Speicherung"),String)
            End Get
            Set
                Me("Beschriftung_Speicherung") = value
            End Set
        End Property
    End Class
End Namespace
