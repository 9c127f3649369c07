Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Geometrie|geometry|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Geometrie() As String
            Get
                Return CType(Me("Beschriftung_Geometrie"),String)
            End Get
            Set
                Me("Beschriftung_Geometrie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterbreite|Window tray|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterbreite() As String
            Get
                Return CType(Me("Beschriftung_Fensterbreite"),String)
            End Get
            Set
                Me("Beschriftung_Fensterbreite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterhöhe|Window height|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterhoehe() As String
            Get
                Return CType(Me("Beschriftung_Fensterhoehe"),String)
            End Get
            Set
                Me("Beschriftung_Fensterhoehe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rahmendicke|Frame width|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmendicke() As String
            Get
                Return CType(Me("Beschriftung_Rahmendicke"),String)
            End Get
            Set
                Me("Beschriftung_Rahmendicke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl|Quantity|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl() As String
            Get
                Return CType(Me("Beschriftung_Anzahl"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung|glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung() As String
            Get
                Return CType(Me("Beschriftung_Verglasung"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("U-Wert Verglasung|U-Value glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_UWert_Verglasung() As String
            Get
                Return CType(Me("Beschriftung_UWert_Verglasung"),String)
            End Get
            Set
                Me("Beschriftung_UWert_Verglasung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rahmen|frames|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen() As String
            Get
                Return CType(Me("Beschriftung_Rahmen"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abstandshalter|Distance piece|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstandshalter() As String
            Get
                Return CType(Me("Beschriftung_Abstandshalter"),String)
            End Get
            Set
                Me("Beschriftung_Abstandshalter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-Wert Übergang|-value changeover|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_UWert_Abstandshalter() As String
            Get
                Return CType(Me("Beschriftung_UWert_Abstandshalter"),String)
            End Get
            Set
                Me("Beschriftung_UWert_Abstandshalter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lichttransmissionsgrad|Light transmittance|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Lichttransmissionsgrad() As String
            Get
                Return CType(Me("Beschriftung_Lichttransmissionsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Lichttransmissionsgrad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rahmenanteil|Frame proportion|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmenanteil() As String
            Get
                Return CType(Me("Beschriftung_Rahmenanteil"),String)
            End Get
            Set
                Me("Beschriftung_Rahmenanteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verschmutzungsfaktor|Contamination factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verschmutzungsfaktor() As String
            Get
                Return CType(Me("Beschriftung_Verschmutzungsfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Verschmutzungsfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnen|Calculate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Berechnen() As String
            Get
                Return CType(Me("Beschriftung_Berechnen"),String)
            End Get
            Set
                Me("Beschriftung_Berechnen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zonenumfang/Sohlenumfang|Zone area/sole area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sohlenumfang() As String
            Get
                Return CType(Me("Beschriftung_Sohlenumfang"),String)
            End Get
            Set
                Me("Beschriftung_Sohlenumfang") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verschattung (Standard)|Clouding (Standard)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verschattung_Standard() As String
            Get
                Return CType(Me("Beschriftung_Verschattung_Standard"),String)
            End Get
            Set
                Me("Beschriftung_Verschattung_Standard") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsprofil|Utilization  profile|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsprofil() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsprofil"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsprofil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzenergiebedarf (Nutzungsbezug)|Efficiency energy demand (utilization reference)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RichtwerteWW_Bezug() As String
            Get
                Return CType(Me("Beschriftung_RichtwerteWW_Bezug"),String)
            End Get
            Set
                Me("Beschriftung_RichtwerteWW_Bezug") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nutzungsbezogen|Utilization-related|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsbezogen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsbezogen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsbezogen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tageslichtbereich|Daylight range|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tageslichtbereich() As String
            Get
                Return CType(Me("Beschriftung_Tageslichtbereich"),String)
            End Get
            Set
                Me("Beschriftung_Tageslichtbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtbreite des Bereiches|Width of the range|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tageslichtbereich_Breite() As String
            Get
                Return CType(Me("Beschriftung_Tageslichtbereich_Breite"),String)
            End Get
            Set
                Me("Beschriftung_Tageslichtbereich_Breite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tiefe des Bereiches|Depth of the range|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tageslichtbereich_Tiefe() As String
            Get
                Return CType(Me("Beschriftung_Tageslichtbereich_Tiefe"),String)
            End Get
            Set
                Me("Beschriftung_Tageslichtbereich_Tiefe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("feststehende Sonnenschutzvorrichtung|Fixed  sun protection device|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_Typ_0() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_Typ_0"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_Typ_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("variable Sonnenschutzvorrichtung (manuell)|variable sun protection device (manual)|3|4|5" & _ 
            "|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_Typ_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_Typ_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_Typ_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("variable Sonnenschutzvorrichtung (Strahlungsabhängig)|variable sun protection device" & _ 
            " (radiation dependent)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_Typ_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_Typ_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_Typ_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonnenschutzvorrichtung (Typ)|Sun protection device (Type)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sonnenschutz_Typ() As String
            Get
                Return CType(Me("Beschriftung_Sonnenschutz_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Sonnenschutz_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberfläche heller Anstrich|Surface area light coating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_1() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_1"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberfläche gedeckter Anstrich|Surface area muted coating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_2() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_2"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberfläche dunkler Anstrich|Surface area dark coating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_3() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_3"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberfläche Klinkermauerwerk|Surface area clinker brick work|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_4() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_4"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberfläche helles Sichtmauerwerk|Surface area light exposed brick work|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_5() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_5"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachoberfläche (ziegelrot)|Roof surface area (brick-red)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_6() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_6"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachoberfläche (dunkle Oberfläche)|Roof surface area (dark surface)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_7() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_7"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachoberfläche (Metall blank)|Roof surface area (metal blank)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_8() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_8"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachoberfläche (Bitumendachbahn besandet)|Roof surface area (sanding bitumen roof she" & _ 
            "eting)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Material_9() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_9"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("tief|deep|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_tief() As String
            Get
                Return CType(Me("Beschriftung_tief"),String)
            End Get
            Set
                Me("Beschriftung_tief") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittel|middle|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_mittel() As String
            Get
                Return CType(Me("Beschriftung_mittel"),String)
            End Get
            Set
                Me("Beschriftung_mittel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil zur unbeheizten Zone|Component towards unheated zone|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zone_Bauteillage3() As String
            Get
                Return CType(Me("Beschriftung_Zone_Bauteillage3"),String)
            End Get
            Set
                Me("Beschriftung_Zone_Bauteillage3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zone 1 und Zone 2 müssen unterschiedlich sein.|Zone 1 and Zone 2 must be "& _ 
            "different|3|4|5|6|7|8|")>  _
        Public Property Meldung_gleiche_Zone() As String
            Get
                Return CType(Me("Meldung_gleiche_Zone"),String)
            End Get
            Set
                Me("Meldung_gleiche_Zone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kunstlicht|Artificial light|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kunstlicht() As String
            Get
                Return CType(Me("Beschriftung_Kunstlicht"),String)
            End Get
            Set
                Me("Beschriftung_Kunstlicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungsart|Calculation type|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Berechnungsart() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsart"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beleuchtungsart|Lighting type|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Beleuchtungart() As String
            Get
                Return CType(Me("Beschriftung_Beleuchtungart"),String)
            End Get
            Set
                Me("Beschriftung_Beleuchtungart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lampenart|Lamps type|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampen() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampen"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertungsleistung|Assessment output|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bewertungsleistung() As String
            Get
                Return CType(Me("Beschriftung_Bewertungsleistung"),String)
            End Get
            Set
                Me("Beschriftung_Bewertungsleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabellenverfahren|Tabulations procedure|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Berechnung_1() As String
            Get
                Return CType(Me("Beschriftung_Art_Berechnung_1"),String)
            End Get
            Set
                Me("Beschriftung_Art_Berechnung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("vereinfachtes Wirkungsgradverfahren|Simplified efficiency procedure|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Berechnung_2() As String
            Get
                Return CType(Me("Beschriftung_Art_Berechnung_2"),String)
            End Get
            Set
                Me("Beschriftung_Art_Berechnung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("detaillierte Fachplanung|Detailed sector planning|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Berechnung_3() As String
            Get
                Return CType(Me("Beschriftung_Art_Berechnung_3"),String)
            End Get
            Set
                Me("Beschriftung_Art_Berechnung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("direkt|direct|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Beleuchtung_1() As String
            Get
                Return CType(Me("Beschriftung_Art_Beleuchtung_1"),String)
            End Get
            Set
                Me("Beschriftung_Art_Beleuchtung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("direkt/indirekt|direct/indirect|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Beleuchtung_2() As String
            Get
                Return CType(Me("Beschriftung_Art_Beleuchtung_2"),String)
            End Get
            Set
                Me("Beschriftung_Art_Beleuchtung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("indirekt|indirect|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Beleuchtung_3() As String
            Get
                Return CType(Me("Beschriftung_Art_Beleuchtung_3"),String)
            End Get
            Set
                Me("Beschriftung_Art_Beleuchtung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Glühlampe|incandescent lamp|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_1() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_1"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Halogenglühlampe|Halogen incandescent lamp|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_2() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_2"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen stabform (EVG)|Fluorescent tube (EVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_3() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_3"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen stabform (VVG)|Fluorescent tube (VVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_4() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_4"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen stabform (KVG)|Fluorescent tube (KVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_5() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_5"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen kompakt, externes Vorschaltgerät (EVG)|Fluorescent tube compact, "& _ 
            "external ballast (EVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_6() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_6"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen kompakt, externes Vorschaltgerät (VVG)|Fluorescent tube compact, "& _ 
            "external ballast (VVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_7() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_7"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen kompakt, externes Vorschaltgerät (KVG)|Fluorescent tube compact, "& _ 
            "external ballast (KVG)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_8() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_8"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leuchtstofflampen kompakt, integriertes Vorschaltgerät (EVG)|self-ballasted fluores"& _ 
            "cent lamp compact (EVG) |3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Art_Lampe_9() As String
            Get
                Return CType(Me("Beschriftung_Art_Lampe_9"),String)
            End Get
            Set
                Me("Beschriftung_Art_Lampe_9") = value
            End Set
        End Property
    End Class
End Namespace
