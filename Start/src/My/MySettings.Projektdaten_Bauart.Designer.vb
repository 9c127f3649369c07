Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Randbedingungen [Nichtwohnbau]|Marginal conditions [non- domestic architecture]|3|4|" &
            "5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Nichtwohnbau() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Nichtwohnbau"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Nichtwohnbau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Projektbeschreibung|Project briefing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Projektbeschreibung() As String
            Get
                Return CType(Me("Beschriftung_Projektbeschreibung"),String)
            End Get
            Set
                Me("Beschriftung_Projektbeschreibung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Projektgrunddaten|Project database|3|4|5|6|7|8|")>  _
        Public Property Menue_Projektgrunddaten() As String
            Get
                Return CType(Me("Menue_Projektgrunddaten"),String)
            End Get
            Set
                Me("Menue_Projektgrunddaten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzen|References|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Referenzen() As String
            Get
                Return CType(Me("Beschriftung_Referenzen"),String)
            End Get
            Set
                Me("Beschriftung_Referenzen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Farbeinstellung|Colour matching|3|4|5|6|7|8|")>  _
        Public Property Menue_Farbeinstellung() As String
            Get
                Return CType(Me("Menue_Farbeinstellung"),String)
            End Get
            Set
                Me("Menue_Farbeinstellung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einstellungen|Settings|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einstellungen() As String
            Get
                Return CType(Me("Beschriftung_Einstellungen"),String)
            End Get
            Set
                Me("Beschriftung_Einstellungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Datei|Data file|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Datei() As String
            Get
                Return CType(Me("Beschriftung_Datei"),String)
            End Get
            Set
                Me("Beschriftung_Datei") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil laden|Component loading|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_Schalter_BauteilLaden() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_BauteilLaden"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_BauteilLaden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil speichern|Component saving|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_Schalter_BauteilSpeichern() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_BauteilSpeichern"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_BauteilSpeichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speichern|Saving|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Speichern() As String
            Get
                Return CType(Me("Beschriftung_Speichern"),String)
            End Get
            Set
                Me("Beschriftung_Speichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Datenbank|Database|3|4|5|6|7|8|")>  _
        Public Property Menue_Datenbank() As String
            Get
                Return CType(Me("Menue_Datenbank"),String)
            End Get
            Set
                Me("Menue_Datenbank") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum|Room|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Raum() As String
            Get
                Return CType(Me("Beschriftung_Raum"),String)
            End Get
            Set
                Me("Beschriftung_Raum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht der Räume|Overview of rooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Raum() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Raum"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Raum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dieser Raum ist bereits geöffnet!|This room is already opened!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Raum_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_Raum_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_Raum_ist_Geoeffnet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bruttovolumen|Gross volumes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bruttovolumen() As String
            Get
                Return CType(Me("Beschriftung_Bruttovolumen"),String)
            End Get
            Set
                Me("Beschriftung_Bruttovolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lüftungsvolumen|Ventilation volumes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Lueftungsvolumen() As String
            Get
                Return CType(Me("Beschriftung_Lueftungsvolumen"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungsvolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Projekt|Project|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Projekt() As String
            Get
                Return CType(Me("Beschriftung_Projekt"),String)
            End Get
            Set
                Me("Beschriftung_Projekt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauherr|Constructor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauherr() As String
            Get
                Return CType(Me("Beschriftung_Bauherr"),String)
            End Get
            Set
                Me("Beschriftung_Bauherr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Architekt|Architect|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Architekt() As String
            Get
                Return CType(Me("Beschriftung_Architekt"),String)
            End Get
            Set
                Me("Beschriftung_Architekt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fachplaner|Consultant|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fachplaner() As String
            Get
                Return CType(Me("Beschriftung_Fachplaner"),String)
            End Get
            Set
                Me("Beschriftung_Fachplaner") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Randbedingungen|Marginal conditions|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Randbedingungen() As String
            Get
                Return CType(Me("Beschriftung_Randbedingungen"),String)
            End Get
            Set
                Me("Beschriftung_Randbedingungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Klimazone|Air conditioning zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Klimazone() As String
            Get
                Return CType(Me("Beschriftung_Klimazone"),String)
            End Get
            Set
                Me("Beschriftung_Klimazone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergiefaktoren|Primary energy factors|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Primaerenergiefaktoren() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergiefaktoren"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergiefaktoren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erstellt am|Prepared at|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Datum_Erstellt() As String
            Get
                Return CType(Me("Beschriftung_Datum_Erstellt"),String)
            End Get
            Set
                Me("Beschriftung_Datum_Erstellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bearbeitet am|Revised at|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Datum_Bearbeitet() As String
            Get
                Return CType(Me("Beschriftung_Datum_Bearbeitet"),String)
            End Get
            Set
                Me("Beschriftung_Datum_Bearbeitet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Straße|Street|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strasse() As String
            Get
                Return CType(Me("Beschriftung_Strasse"),String)
            End Get
            Set
                Me("Beschriftung_Strasse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PLZ|Postal code|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_PLZ() As String
            Get
                Return CType(Me("Beschriftung_PLZ"),String)
            End Get
            Set
                Me("Beschriftung_PLZ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ort|Local|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ort() As String
            Get
                Return CType(Me("Beschriftung_Ort"),String)
            End Get
            Set
                Me("Beschriftung_Ort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäudeteil|Element|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeudeteil() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeteil"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bemerkung|Note|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bemerkung() As String
            Get
                Return CType(Me("Beschriftung_Bemerkung"),String)
            End Get
            Set
                Me("Beschriftung_Bemerkung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gemarkung|District|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gemarkung() As String
            Get
                Return CType(Me("Beschriftung_Gemarkung"),String)
            End Get
            Set
                Me("Beschriftung_Gemarkung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flurstück|Cadastral parcel|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flurstueck() As String
            Get
                Return CType(Me("Beschriftung_Flurstueck"),String)
            End Get
            Set
                Me("Beschriftung_Flurstueck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Firma/Büro|Company/office|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Name_1() As String
            Get
                Return CType(Me("Beschriftung_Name_1"),String)
            End Get
            Set
                Me("Beschriftung_Name_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aussteller|Issuer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Name_2() As String
            Get
                Return CType(Me("Beschriftung_Name_2"),String)
            End Get
            Set
                Me("Beschriftung_Name_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Telefon|Telephone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Telefon() As String
            Get
                Return CType(Me("Beschriftung_Telefon"),String)
            End Get
            Set
                Me("Beschriftung_Telefon") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fax|Fax|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fax() As String
            Get
                Return CType(Me("Beschriftung_Fax"),String)
            End Get
            Set
                Me("Beschriftung_Fax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("E-Mail|E-Mail|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_EMail() As String
            Get
                Return CType(Me("Beschriftung_EMail"),String)
            End Get
            Set
                Me("Beschriftung_EMail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Neubau")>  _
        Public Property Beschriftung_Gebaeudetyp_0() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_0"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Modernisierung")>  _
        Public Property Beschriftung_Gebaeudetyp_1() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0,00 [W/(m²K)]")>  _
        Public Property Beschriftung_WBF_0() As String
            Get
                Return CType(Me("Beschriftung_WBF_0"),String)
            End Get
            Set
                Me("Beschriftung_WBF_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0,05 [W/(m²K)]")>  _
        Public Property Beschriftung_WBF_1() As String
            Get
                Return CType(Me("Beschriftung_WBF_1"),String)
            End Get
            Set
                Me("Beschriftung_WBF_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0,10 [W/(m²K)]")>  _
        Public Property Beschriftung_WBF_2() As String
            Get
                Return CType(Me("Beschriftung_WBF_2"),String)
            End Get
            Set
                Me("Beschriftung_WBF_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0,15 [W/(m²K)]")>  _
        Public Property Beschriftung_WBF_3() As String
            Get
                Return CType(Me("Beschriftung_WBF_3"),String)
            End Get
            Set
                Me("Beschriftung_WBF_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("berechneter Wert|Calculated value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WBF_4() As String
            Get
                Return CType(Me("Beschriftung_WBF_4"),String)
            End Get
            Set
                Me("Beschriftung_WBF_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Randbedingungen speichern|Marginal conditions saving|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_Schalter_Randbedingungen_speichern() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Randbedingungen_speichern"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Randbedingungen_speichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Allgemeines|Preface|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Allgemeines() As String
            Get
                Return CType(Me("Beschriftung_Allgemeines"),String)
            End Get
            Set
                Me("Beschriftung_Allgemeines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachtabschaltung|Night switch-off|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauart|Style of construction|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart() As String
            Get
                Return CType(Me("Beschriftung_Bauart"),String)
            End Get
            Set
                Me("Beschriftung_Bauart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Charakteristische Angaben|Characteristic details|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Charakteristische_Angaben() As String
            Get
                Return CType(Me("Beschriftung_Charakteristische_Angaben"),String)
            End Get
            Set
                Me("Beschriftung_Charakteristische_Angaben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Geschosse|level|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Geschosse() As String
            Get
                Return CType(Me("Beschriftung_Geschosse"),String)
            End Get
            Set
                Me("Beschriftung_Geschosse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reduzierter Betrieb an Nutzungstagen|Reduced operation at utilization days|3|4|5|6|7|"& _ 
            "8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nutzungstage() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nutzungstage"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nutzungstage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reduzierter Betrieb an Nicht-Nutzungstagen (Urlaub/Wochenende)|Reduced operation at no"& _ 
            "n-utilization days  (holidays/weekends)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nicht_Nutzungstage() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("leichte Gebäudezone|Light building zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart_1() As String
            Get
                Return CType(Me("Beschriftung_Bauart_1"),String)
            End Get
            Set
                Me("Beschriftung_Bauart_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittelschwere Gebäudezone|Medium-heavy building zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart_2() As String
            Get
                Return CType(Me("Beschriftung_Bauart_2"),String)
            End Get
            Set
                Me("Beschriftung_Bauart_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("schwere Gebäudezone|Heavy building zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart_3() As String
            Get
                Return CType(Me("Beschriftung_Bauart_3"),String)
            End Get
            Set
                Me("Beschriftung_Bauart_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung nach DIN EN 13786|Calculation according to DIN EN 13786|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauart_4() As String
            Get
                Return CType(Me("Beschriftung_Bauart_4"),String)
            End Get
            Set
                Me("Beschriftung_Bauart_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("kein reduzierter Betrieb|No reduced operations|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nutzungstage_1() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nutzungstage_1"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nutzungstage_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("kein reduzierter Betrieb|No reduced operations|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_1() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_1"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturabsenkung|Reduction in temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nutzungstage_2() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nutzungstage_2"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nutzungstage_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturabsenkung|Reduction in temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_2() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_2"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abschaltung|Night switch-off|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_3() As String
            Get
                Return CType(Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_3"),String)
            End Get
            Set
                Me("Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterlüftung|Window ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterlueftung() As String
            Get
                Return CType(Me("Beschriftung_Fensterlueftung"),String)
            End Get
            Set
                Me("Beschriftung_Fensterlueftung") = value
            End Set
        End Property
    End Class
End Namespace
