Option Strict On
Option Explicit On


Namespace My
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Gesamtfläche|Total area|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Gesamtflaeche() As String
        Get
            Return CType(Me("Beschriftung_Gesamtflaeche"),String)
        End Get
        Set
            Me("Beschriftung_Gesamtflaeche") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fläche Innenbauteile|Interior component area|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Label_Innenflaeche() As String
        Get
            Return CType(Me("Beschriftung_Label_Innenflaeche"),String)
        End Get
        Set
            Me("Beschriftung_Label_Innenflaeche") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Länge|Length|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Laenge() As String
        Get
            Return CType(Me("Beschriftung_Laenge"),String)
        End Get
        Set
            Me("Beschriftung_Laenge") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Luftaufbereitung|Air conditioning|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Luftaufbereitung() As String
        Get
            Return CType(Me("Beschriftung_Luftaufbereitung"),String)
        End Get
        Set
            Me("Beschriftung_Luftaufbereitung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Luftschicht|Air film|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Luftschicht() As String
        Get
            Return CType(Me("Beschriftung_Luftschicht"),String)
        End Get
        Set
            Me("Beschriftung_Luftschicht") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Neigung|Inclination|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Neigung() As String
        Get
            Return CType(Me("Beschriftung_Neigung"),String)
        End Get
        Set
            Me("Beschriftung_Neigung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Nr|No|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Nr() As String
        Get
            Return CType(Me("Beschriftung_Nr"),String)
        End Get
        Set
            Me("Beschriftung_Nr") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsart|Occupancy|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Nutzungsart() As String
        Get
            Return CType(Me("Beschriftung_Nutzungsart"),String)
        End Get
        Set
            Me("Beschriftung_Nutzungsart") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("ObjektID|Object ID|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_ObjektID() As String
        Get
            Return CType(Me("Beschriftung_ObjektID"),String)
        End Get
        Set
            Me("Beschriftung_ObjektID") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fenster gegen Außenluft|Window against outside air|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_1() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_1"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Einfachverglasung)|Window towards winter garden (single glazing)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_2() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_2"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Zweifachverglasung)|Window towards winter garden (double glazing)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_3() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_3"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Wärmeschutzverglasung)|Window towards winter garden (heat-absorbing glazing)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_4() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_4"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_4") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Wintergartenfenster gegen Außenluft|Winter garden window against outside air|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_5() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_5"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_5") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Außentür|Exterior door|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_6() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_6"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_6") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Innentür|Interior door|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Oeffnung_Typ_7() As String
        Get
            Return CType(Me("Beschriftung_Oeffnung_Typ_7"),String)
        End Get
        Set
            Me("Beschriftung_Oeffnung_Typ_7") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("OK|OK|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_OK() As String
        Get
            Return CType(Me("Beschriftung_OK"),String)
        End Get
        Set
            Me("Beschriftung_OK") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne|Opaque gains|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Opak() As String
        Get
            Return CType(Me("Beschriftung_Opak"),String)
        End Get
        Set
            Me("Beschriftung_Opak") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne berücksichtigen|Opaque gains considered|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Opak_Ja() As String
        Get
            Return CType(Me("Beschriftung_Opak_Ja"),String)
        End Get
        Set
            Me("Beschriftung_Opak_Ja") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne nicht berücksichtigen|Opaque gains not considered|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Opak_Nein() As String
        Get
            Return CType(Me("Beschriftung_Opak_Nein"),String)
        End Get
        Set
            Me("Beschriftung_Opak_Nein") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Projektkurzbeschreibung|Short project briefing|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Projektkurzbeschreibung() As String
        Get
            Return CType(Me("Beschriftung_Projektkurzbeschreibung"),String)
        End Get
        Set
            Me("Beschriftung_Projektkurzbeschreibung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Projekt Nr|Project No|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_ProjektNr() As String
        Get
            Return CType(Me("Beschriftung_ProjektNr"),String)
        End Get
        Set
            Me("Beschriftung_ProjektNr") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Rahmenbreite|Frame width|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Rahmenbreite() As String
        Get
            Return CType(Me("Beschriftung_Rahmenbreite"),String)
        End Get
        Set
            Me("Beschriftung_Rahmenbreite") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Randbedingung|Edge condition|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Randbedingung() As String
        Get
            Return CType(Me("Beschriftung_Randbedingung"),String)
        End Get
        Set
            Me("Beschriftung_Randbedingung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Seitenwinkel|Horizontal angle|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Seitenwinkel() As String
        Get
            Return CType(Me("Beschriftung_Seitenwinkel"),String)
        End Get
        Set
            Me("Beschriftung_Seitenwinkel") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich ohne Randdämmung|Floor on the soil without edge insulation|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_1() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_1"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich m. Rand. (5m breit, waagr.)|Floor on the soil with edge (5 m wide, horizontal)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_2() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_2"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich m. Rand. (2m tief, senkr.)|Floor on the soil with edge. (2 m deep, vertical)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_3() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_3"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Fußboden des beheizten Kellers|Floor of the heated basement|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_4() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_4"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_4") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Aufgeständerter Fußboden|Elevated floor|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_5() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_5"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_5") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte (Niedrig beheizte Räume)|Floor slab (low heated rooms)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_6() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_6"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_6") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Wintergartensohle gegen Erdreich|Winter garden floor level against soil|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sohle_Nutzung_7() As String
        Get
            Return CType(Me("Beschriftung_Sohle_Nutzung_7"),String)
        End Get
        Set
            Me("Beschriftung_Sohle_Nutzung_7") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Sonnenschutzvorrichtung (Art)|Sun protective device (form)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Sonnenschutz_Art() As String
        Get
            Return CType(Me("Beschriftung_Sonnenschutz_Art"),String)
        End Get
        Set
            Me("Beschriftung_Sonnenschutz_Art") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Abminderungsfaktoren|Deteriorate factors|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Abminderungsfaktoren() As String
        Get
            Return CType(Me("Beschriftung_Tab_Abminderungsfaktoren"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Abminderungsfaktoren") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Detailwerte|Detailed values|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Detail() As String
        Get
            Return CType(Me("Beschriftung_Tab_Detail"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Detail") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("DIN|DIN|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_DIN() As String
        Get
            Return CType(Me("Beschriftung_Tab_DIN"),String)
        End Get
        Set
            Me("Beschriftung_Tab_DIN") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Flächenberechnung|Calculation of areas|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Flaechenberechnung() As String
        Get
            Return CType(Me("Beschriftung_Tab_Flaechenberechnung"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Flaechenberechnung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Grundeinstellung|Basic setting|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Grundeinstellung() As String
        Get
            Return CType(Me("Beschriftung_Tab_Grundeinstellung"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Grundeinstellung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Herstellerdatenbank (Bauteil)|Manufacturer database (Component)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Herstellerdatenbank_Bauteil() As String
        Get
            Return CType(Me("Beschriftung_Herstellerdatenbank_Bauteil"),String)
        End Get
        Set
            Me("Beschriftung_Herstellerdatenbank_Bauteil") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Herstellerdatenbank (Material)|Manufacturer database (Material)|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Herstellerdatenbank_Material() As String
        Get
            Return CType(Me("Beschriftung_Herstellerdatenbank_Material"),String)
        End Get
        Set
            Me("Beschriftung_Herstellerdatenbank_Material") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Referenzbauteil|Reference component|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Referenzbauteil() As String
        Get
            Return CType(Me("Beschriftung_Referenzbauteil"),String)
        End Get
        Set
            Me("Beschriftung_Referenzbauteil") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Schichtbereich 1|Coating range 1|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Schichtbereich_1() As String
        Get
            Return CType(Me("Beschriftung_Tab_Schichtbereich_1"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Schichtbereich_1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Schichtbereich 2|Coating range 2|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Schichtbereich_2() As String
        Get
            Return CType(Me("Beschriftung_Tab_Schichtbereich_2"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Schichtbereich_2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Schichtbereich 3|Coating range 3|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Schichtbereich_3() As String
        Get
            Return CType(Me("Beschriftung_Tab_Schichtbereich_3"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Schichtbereich_3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Schichtbereich 4|Coating range 4|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tab_Schichtbereich_4() As String
        Get
            Return CType(Me("Beschriftung_Tab_Schichtbereich_4"),String)
        End Get
        Set
            Me("Beschriftung_Tab_Schichtbereich_4") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Schnelleingabewerte|Quick input value|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Schnelleingabe() As String
        Get
            Return CType(Me("Beschriftung_Schnelleingabe"),String)
        End Get
        Set
            Me("Beschriftung_Schnelleingabe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Volumenberechnung|Calculation of volume|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Volumenberechnung() As String
        Get
            Return CType(Me("Beschriftung_Volumenberechnung"),String)
        End Get
        Set
            Me("Beschriftung_Volumenberechnung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Zuweisung|Allocation|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Zuweisung() As String
        Get
            Return CType(Me("Beschriftung_Zuweisung"),String)
        End Get
        Set
            Me("Beschriftung_Zuweisung") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Anlage|System|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tabelle_Anlage() As String
        Get
            Return CType(Me("Beschriftung_Tabelle_Anlage"),String)
        End Get
        Set
            Me("Beschriftung_Tabelle_Anlage") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Außenseite|Exterior side|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Aussenseite() As String
        Get
            Return CType(Me("Beschriftung_Aussenseite"),String)
        End Get
        Set
            Me("Beschriftung_Aussenseite") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Bauteil|Component|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Bauteil() As String
        Get
            Return CType(Me("Beschriftung_Bauteil"),String)
        End Get
        Set
            Me("Beschriftung_Bauteil") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Beleuchtungsanlage|Lighting system|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Beleuchtungsanlage() As String
        Get
            Return CType(Me("Beschriftung_Beleuchtungsanlage"),String)
        End Get
        Set
            Me("Beschriftung_Beleuchtungsanlage") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Bereich laden|Boot area|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tabelle_Bereich_laden() As String
        Get
            Return CType(Me("Beschriftung_Tabelle_Bereich_laden"),String)
        End Get
        Set
            Me("Beschriftung_Tabelle_Bereich_laden") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Bereich löschen|Cancel area|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tabelle_Bereich_loeschen() As String
        Get
            Return CType(Me("Beschriftung_Tabelle_Bereich_loeschen"),String)
        End Get
        Set
            Me("Beschriftung_Tabelle_Bereich_loeschen") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Bereich speichern|Store area|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tabelle_Bereich_speichern() As String
        Get
            Return CType(Me("Beschriftung_Tabelle_Bereich_speichern"),String)
        End Get
        Set
            Me("Beschriftung_Tabelle_Bereich_speichern") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("C")>  _
    Public Property Beschriftung_Tabelle_C() As String
        Get
            Return CType(Me("Beschriftung_Tabelle_C"),String)
        End Get
        Set
            Me("Beschriftung_Tabelle_C") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Dach|Roof|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Dach() As String
        Get
            Return CType(Me("Beschriftung_Dach"),String)
        End Get
        Set
            Me("Beschriftung_Dach") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Dachfenster|Roof light|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Dachfenster() As String
        Get
            Return CType(Me("Beschriftung_Dachfenster"),String)
        End Get
        Set
            Me("Beschriftung_Dachfenster") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Decke|Ceiling|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Decke() As String
        Get
            Return CType(Me("Beschriftung_Decke"),String)
        End Get
        Set
            Me("Beschriftung_Decke") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Dichte|Density|3|4|5|6|7|8|")>  _
    Public Property Beschriftung_Tabelle_Dichte() As String
        Get
            Return CType(Me("Beschriftung_Tabelle_Dichte"),String)
        End Get
        Set
            Me("Beschriftung_Tabelle_Dichte") = value
        End Set
    End Property
    
End Class
End Namespace
