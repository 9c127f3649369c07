Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gericht bis 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_1200() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1200"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1200") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verwaltung bis 3500 m², norm. Ausst. ")>  _
        Public Property Beschriftung_Gebaeudetyp_1300() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1300"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1300") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ministerium")>  _
        Public Property Beschriftung_Gebaeudetyp_1311() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1311"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1311") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verwaltung, höhere techn. Ausst.")>  _
        Public Property Beschriftung_Gebaeudetyp_1320() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1320"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1320") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Polizeidienst")>  _
        Public Property Beschriftung_Gebaeudetyp_1340() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1340"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1340") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rechenzentrum")>  _
        Public Property Beschriftung_Gebaeudetyp_1350() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1350"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1350") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hörsaal")>  _
        Public Property Beschriftung_Gebaeudetyp_2100() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2100"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut für Lehre und Forschung")>  _
        Public Property Beschriftung_Gebaeudetyp_2200() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2200"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2200") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut Typ I bis 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_2210() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2210"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2210") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut Typ II")>  _
        Public Property Beschriftung_Gebaeudetyp_2220() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2220"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2220") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut Typ III")>  _
        Public Property Beschriftung_Gebaeudetyp_2230() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2230"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2230") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut Typ IV")>  _
        Public Property Beschriftung_Gebaeudetyp_2240() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2240"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2240") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut Typ V")>  _
        Public Property Beschriftung_Gebaeudetyp_2250() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2250"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2250") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Institut., Forschung / Untersuchung")>  _
        Public Property Beschriftung_Gebaeudetyp_2300() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2300"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2300") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fachhochschule")>  _
        Public Property Beschriftung_Gebaeudetyp_2400() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2400"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2400") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesundheitswesen")>  _
        Public Property Beschriftung_Gebaeudetyp_3000() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_3000"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_3000") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schule bis 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_4100() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4100"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berufsbildende Schule")>  _
        Public Property Beschriftung_Gebaeudetyp_4200() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4200"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4200") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonderschule")>  _
        Public Property Beschriftung_Gebaeudetyp_4300() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4300"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4300") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kindertagesstätte")>  _
        Public Property Beschriftung_Gebaeudetyp_4400() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4400"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4400") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weiterbildungseinrichtung")>  _
        Public Property Beschriftung_Gebaeudetyp_4500() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4500"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4500") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sportbau allg.")>  _
        Public Property Beschriftung_Gebaeudetyp_5000() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_5000"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_5000") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sporthalle")>  _
        Public Property Beschriftung_Gebaeudetyp_5100() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_5100"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_5100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schwimmhalle")>  _
        Public Property Beschriftung_Gebaeudetyp_5200() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_5200"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_5200") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude für Sportplatz- und Freibad")>  _
        Public Property Beschriftung_Gebaeudetyp_5300() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_5300"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_5300") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unterkunft, Betreuung,  Verpflegung")>  _
        Public Property Beschriftung_Gebaeudetyp_6300() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_6300"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_6300") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Produktion, Lager bis 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_7000() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_7000"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_7000") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Produktion, Lager über 3500 m²")>  _
        Public Property Beschriftung_Gebaeudetyp_7001() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_7001"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_7001") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bereitschaftsdienst")>  _
        Public Property Beschriftung_Gebaeudetyp_7700() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_7700"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_7700") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude für techn. Zwecke")>  _
        Public Property Beschriftung_Gebaeudetyp_8000() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_8000"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_8000") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude für kulturelle Zwecke")>  _
        Public Property Beschriftung_Gebaeudetyp_9100() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_9100"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_9100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausstellung")>  _
        Public Property Beschriftung_Gebaeudetyp_9120() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_9120"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_9120") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bibliothek")>  _
        Public Property Beschriftung_Gebaeudetyp_9130() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_9130"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_9130") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Veranstaltung")>  _
        Public Property Beschriftung_Gebaeudetyp_9140() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_9140"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_9140") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gemeinschaftshaus")>  _
        Public Property Beschriftung_Gebaeudetyp_9150() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_9150"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_9150") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Justizvollzugsanstalt")>  _
        Public Property Beschriftung_Gebaeudetyp_9600() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_9600"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_9600") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorbemerkung ausdrucken|Print Preliminary Note|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Vorbemerkung_drucken() As String
            Get
                Return CType(Me("Beschriftung_Vorbemerkung_drucken"),String)
            End Get
            Set
                Me("Beschriftung_Vorbemerkung_drucken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung|Marginal Conditions of Use|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingungen|Marginal Conditions of Use|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingungen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingungen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unveränderter Basisdatensatz aus der DIN V 18599 Teil 10|Unchanged Base Data Recor"& _ 
            "d from DIN V 18599 Part 10|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_DIN_Hinweis() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_DIN_Hinweis"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_DIN_Hinweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungszeiten|Periods of Use|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungszeiten() As String
            Get
                Return CType(Me("Beschriftung_Nutzungszeiten"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungszeiten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("von|from|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_von() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_von"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_von") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis|until|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_bis() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_bis"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_bis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uhr|o'clock|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Uhr() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Uhr"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Uhr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("tägliche Nutzungszeit|Daily Period of Use|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_taegl_Nutzungszeit() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_taegl_Nutzungszeit"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_taegl_Nutzungszeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("jährliche Nutzungstage|Annual Use|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("jährliche Nutzungsstunden zur Tagzeit|Annual Hours Used during Daytime|3|4|5|6|7|8"& _ 
            "|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Tag() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Tag"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Tag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("jährliche Nutzungsstunden zur Nachtzeit|Annual Hours Used during Nighttime|3|4|5|6"& _ 
            "|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Nacht() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Nacht"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Nacht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("tägliche Betriebszeit RLT und Kühlung|Daily Operating Time, Air Conditioning and "& _ 
            "Cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_RLT() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_RLT"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_RLT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("jährliche Betriebstage für RLT, Kühlung und Heizung|Annual Operating Time, Air Co"& _ 
            "nditioning, Cooling and Heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_RLT() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_RLT"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_RLT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("tägliche Betriebszeit Heizung|Daily Operating Time, Heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raumkonditionen (sofern Konditionen vorgesehen)|Room Conditions (provided that co"& _ 
            "nditions are scheduled) |3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Raumkonditionen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Raumkonditionen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Raumkonditionen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum-Solltemperatur Heizung|Room Set Temperature, Heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum-Solltemperatur Kühlung|Room Set Temperature, Cooling|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Minimaltemperatur Auslegung Heizung|Minimum Temperature Rating, Heating|3|4|5|6|7"& _ 
            "|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Minimaltemperatur Auslegung Kühlung|Minimum Temperature Rating, Cooling|3|4|5|6|7|"& _ 
            "8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturabsenkung reduzierter Betrieb|Temperature Lowering in Reduced Operartio"& _ 
            "n|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Temperaturabsenkung_reduzierter_Betrieb() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Temperaturabsenkung_reduzierter_Betrieb"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Temperaturabsenkung_reduzierter_Betrieb") = value
            End Set
        End Property
    End Class
End Namespace
