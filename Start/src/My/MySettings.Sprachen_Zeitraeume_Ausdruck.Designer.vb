Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagennummer|System Number|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anlagennummer() As String
            Get
                Return CType(Me("Beschriftung_Anlagennummer"),String)
            End Get
            Set
                Me("Beschriftung_Anlagennummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Spez. Leistungsaufnahme|Special Power Consumption|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Leistungsaufnahme() As String
            Get
                Return CType(Me("Beschriftung_Leistungsaufnahme"),String)
            End Get
            Set
                Me("Beschriftung_Leistungsaufnahme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Herstellerwert|Manufacturer's Value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Leistungsaufnahme_Herstellerwert() As String
            Get
                Return CType(Me("Beschriftung_Leistungsaufnahme_Herstellerwert"),String)
            End Get
            Set
                Me("Beschriftung_Leistungsaufnahme_Herstellerwert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WRG nur Wärme|Heat Recovery, heat only|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WRG_nur_Waerme() As String
            Get
                Return CType(Me("Beschriftung_WRG_nur_Waerme"),String)
            End Get
            Set
                Me("Beschriftung_WRG_nur_Waerme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WRG Wärme und Feuchte|Heat Recovery, heat and humidity|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WRG_Waerme_Feuchte() As String
            Get
                Return CType(Me("Beschriftung_WRG_Waerme_Feuchte"),String)
            End Get
            Set
                Me("Beschriftung_WRG_Waerme_Feuchte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsbefeuchter nicht regelbar|Evaporative Humidifier Not Adjustable|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verdunstungsbefeuchter_nicht_regelbar() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsbefeuchter_nicht_regelbar"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsbefeuchter_nicht_regelbar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsbefeuchter regelbar|Evaporative Humidifier Adjustable|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verdunstungsbefeuchter_regelbar() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsbefeuchter_regelbar"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsbefeuchter_regelbar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dampfbefeuchter|Steam Moistening Unit|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dampfbefeuchter() As String
            Get
                Return CType(Me("Beschriftung_Dampfbefeuchter"),String)
            End Get
            Set
                Me("Beschriftung_Dampfbefeuchter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Geladene Dateien|Loaded Files|3|4|5|6|7|8|")>  _
        Public Property Menue_Geladene_Dateien() As String
            Get
                Return CType(Me("Menue_Geladene_Dateien"),String)
            End Get
            Set
                Me("Menue_Geladene_Dateien") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kopie aus Schichtbereich|Copy from Layer Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kopie_Schicht() As String
            Get
                Return CType(Me("Beschriftung_Kopie_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_Kopie_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Materialdatenbank|Material database|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Materialdatenbank() As String
            Get
                Return CType(Me("Beschriftung_Materialdatenbank"),String)
            End Get
            Set
                Me("Beschriftung_Materialdatenbank") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Neu_________________________() As String
            Get
                Return CType(Me("Neu_________________________"),String)
            End Get
            Set
                Me("Neu_________________________") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fläche und Volumen durch Raumdaten ermitteln.|Determine Area and Volume from " & _ 
            "Room Data.|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Volumen_Flaeche_Raumdaten() As String
            Get
                Return CType(Me("Beschriftung_Volumen_Flaeche_Raumdaten"),String)
            End Get
            Set
                Me("Beschriftung_Volumen_Flaeche_Raumdaten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtergebnisse Projekt|Overall Result, Project|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtergebnisse_Projekt() As String
            Get
                Return CType(Me("Beschriftung_Gesamtergebnisse_Projekt"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtergebnisse_Projekt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtergebnisse Referenzgebäude|Overall Result, Building reference|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtergebnisse_Referenz() As String
            Get
                Return CType(Me("Beschriftung_Gesamtergebnisse_Referenz"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtergebnisse_Referenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Monate|Months|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Monate() As String
            Get
                Return CType(Me("Beschriftung_Monate"),String)
            End Get
            Set
                Me("Beschriftung_Monate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden erfüllt.|The requirements have been satisfied.|3|4|5|6|" & _ 
            "7|8|")>  _
        Public Property Beschriftung_Bewertung_Anforderung_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_Anforderung_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_Anforderung_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden nicht erfüllt.|The requirements have not been satisfied.|" & _ 
            "3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bewertung_Anforderung_nicht_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_Anforderung_nicht_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_Anforderung_nicht_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Deutsch|German|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Deutsch() As String
            Get
                Return CType(Me("Beschriftung_Deutsch"),String)
            End Get
            Set
                Me("Beschriftung_Deutsch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Englisch|English|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Englisch() As String
            Get
                Return CType(Me("Beschriftung_Englisch"),String)
            End Get
            Set
                Me("Beschriftung_Englisch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Französisch|French|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Franzoesisch() As String
            Get
                Return CType(Me("Beschriftung_Franzoesisch"),String)
            End Get
            Set
                Me("Beschriftung_Franzoesisch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Spanisch|Spanish|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Spanisch() As String
            Get
                Return CType(Me("Beschriftung_Spanisch"),String)
            End Get
            Set
                Me("Beschriftung_Spanisch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Polnisch|Polish|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Polnisch() As String
            Get
                Return CType(Me("Beschriftung_Polnisch"),String)
            End Get
            Set
                Me("Beschriftung_Polnisch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Russisch|Russian|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Russisch() As String
            Get
                Return CType(Me("Beschriftung_Russisch"),String)
            End Get
            Set
                Me("Beschriftung_Russisch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lizenznehmer|Licensee|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Lizenznehmer() As String
            Get
                Return CType(Me("Beschriftung_Lizenznehmer"),String)
            End Get
            Set
                Me("Beschriftung_Lizenznehmer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Beleuchtung|Supply area Lighting|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_Beleuchtung() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Beleuchtung"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Beleuchtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Luftaufbereitung|Supply area Air conditioning|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_Luftaufbereitung() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Luftaufbereitung"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Luftaufbereitung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Warmwasser|Supply area Warm water|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_Warmwasser() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Warmwasser"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Warmwasser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Heizung|Supply area Heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Versorgungsbereich_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ja|Yes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ja() As String
            Get
                Return CType(Me("Beschriftung_Ja"),String)
            End Get
            Set
                Me("Beschriftung_Ja") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nein|No|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nein() As String
            Get
                Return CType(Me("Beschriftung_Nein"),String)
            End Get
            Set
                Me("Beschriftung_Nein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergie (inkl. 10% Zulage)|Primary Energy (incl. 10% increase)|3|4|5|6|7|8" & _ 
            "|")>  _
        Public Property Beschriftung_Primaerenergie_inkl_10() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergie_inkl_10"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergie_inkl_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zonenergebnisse|Area Results|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zonenergebnisse() As String
            Get
                Return CType(Me("Beschriftung_Zonenergebnisse"),String)
            End Get
            Set
                Me("Beschriftung_Zonenergebnisse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stk|Pce|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Stk() As String
            Get
                Return CType(Me("Beschriftung_Stk"),String)
            End Get
            Set
                Me("Beschriftung_Stk") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1978|till 1978|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_bis_1978() As String
            Get
                Return CType(Me("Beschriftung_Zeit_bis_1978"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_bis_1978") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1980|till 1980|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_bis_1980() As String
            Get
                Return CType(Me("Beschriftung_Zeit_bis_1980"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_bis_1980") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1985|till 1985|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_bis_1985() As String
            Get
                Return CType(Me("Beschriftung_Zeit_bis_1985"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_bis_1985") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1989|till 1989|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_bis_1989() As String
            Get
                Return CType(Me("Beschriftung_Zeit_bis_1989"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_bis_1989") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1990|till 1990|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_bis_1990() As String
            Get
                Return CType(Me("Beschriftung_Zeit_bis_1990"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_bis_1990") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1978-1986|1978 till 1986|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_1978_bis_1986() As String
            Get
                Return CType(Me("Beschriftung_Zeit_1978_bis_1986"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_1978_bis_1986") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1987-1994|1987 till 1994|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_1987_bis_1994() As String
            Get
                Return CType(Me("Beschriftung_Zeit_1987_bis_1994"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_1987_bis_1994") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nach 1994|after 1994|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_nach_1994() As String
            Get
                Return CType(Me("Beschriftung_Zeit_nach_1994"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_nach_1994") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1989-1994|1989 till 1994|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_1989_bis_1994() As String
            Get
                Return CType(Me("Beschriftung_Zeit_1989_bis_1994"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_1989_bis_1994") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1985-1994|1985 till 1994|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_1985_bis_1994() As String
            Get
                Return CType(Me("Beschriftung_Zeit_1985_bis_1994"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_1985_bis_1994") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1990-1998|1990 till 1998|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_1990_bis_1998() As String
            Get
                Return CType(Me("Beschriftung_Zeit_1990_bis_1998"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_1990_bis_1998") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nach 1998|after 1998|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeit_nach_1998() As String
            Get
                Return CType(Me("Beschriftung_Zeit_nach_1998"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_nach_1998") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Deckblatt|First page|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Deckblatt() As String
            Get
                Return CType(Me("Beschriftung_Deckblatt"),String)
            End Get
            Set
                Me("Beschriftung_Deckblatt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Projektdaten|Project data|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Projektdaten() As String
            Get
                Return CType(Me("Beschriftung_Projektdaten"),String)
            End Get
            Set
                Me("Beschriftung_Projektdaten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswertungen|Evaluations|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auswertungen() As String
            Get
                Return CType(Me("Beschriftung_Auswertungen"),String)
            End Get
            Set
                Me("Beschriftung_Auswertungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht Bauteilaufbauten|Constructional system components overview|3|4|5|6|7|" & _ 
            "8|")>  _
        Public Property Beschriftung_Uebersicht_Bauteilaufbauten() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Bauteilaufbauten"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Bauteilaufbauten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sommerlicher Wärmeschutz|Summer Heat Insulation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sommerlicher_Waermeschutz() As String
            Get
                Return CType(Me("Beschriftung_Sommerlicher_Waermeschutz"),String)
            End Get
            Set
                Me("Beschriftung_Sommerlicher_Waermeschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht der Normen|Overview of Standards|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Normen() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Normen"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Normen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Seite|Site|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Seite() As String
            Get
                Return CType(Me("Beschriftung_Seite"),String)
            End Get
            Set
                Me("Beschriftung_Seite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Inhaltsverzeichnis|Table of contents|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Inhaltsverzeichnis() As String
            Get
                Return CType(Me("Beschriftung_Inhaltsverzeichnis"),String)
            End Get
            Set
                Me("Beschriftung_Inhaltsverzeichnis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ergebnisgrafiken|Result diagrams|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ergebnissgrafiken() As String
            Get
                Return CType(Me("Beschriftung_Ergebnissgrafiken"),String)
            End Get
            Set
                Me("Beschriftung_Ergebnissgrafiken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilaufbau|Constructional system component|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauteilaufbau() As String
            Get
                Return CType(Me("Beschriftung_Bauteilaufbau"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilaufbau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aktualisieren|Update|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Aktualisieren() As String
            Get
                Return CType(Me("Beschriftung_Aktualisieren"),String)
            End Get
            Set
                Me("Beschriftung_Aktualisieren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl|Selection|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auswahl() As String
            Get
                Return CType(Me("Beschriftung_Auswahl"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energetische Berechnung|Energetics Calculation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energetische_Berechnung() As String
            Get
                Return CType(Me("Beschriftung_Energetische_Berechnung"),String)
            End Get
            Set
                Me("Beschriftung_Energetische_Berechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nach DIN V 18599|according to DIN V 18599|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_nach_18599() As String
            Get
                Return CType(Me("Beschriftung_nach_18599"),String)
            End Get
            Set
                Me("Beschriftung_nach_18599") = value
            End Set
        End Property
    End Class
End Namespace
