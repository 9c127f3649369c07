Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftaustausch|Air exchange|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Luftaustausch() As String
            Get
                Return CType(Me("Beschriftung_Luftaustausch"),String)
            End Get
            Set
                Me("Beschriftung_Luftaustausch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("personenbezogen|Individual-related|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_personenbezogen() As String
            Get
                Return CType(Me("Beschriftung_personenbezogen"),String)
            End Get
            Set
                Me("Beschriftung_personenbezogen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("geringe Belegung|Minor occupancy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Personenbelegung_1() As String
            Get
                Return CType(Me("Beschriftung_Personenbelegung_1"),String)
            End Get
            Set
                Me("Beschriftung_Personenbelegung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlere Belegung|Medium occupancy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Personenbelegung_2() As String
            Get
                Return CType(Me("Beschriftung_Personenbelegung_2"),String)
            End Get
            Set
                Me("Beschriftung_Personenbelegung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hohe Belegung|High occupancy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Personenbelegung_3() As String
            Get
                Return CType(Me("Beschriftung_Personenbelegung_3"),String)
            End Get
            Set
                Me("Beschriftung_Personenbelegung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mindestaussenluftvolumenstrom|Minimum outside air volume flow rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Mindestaussenluftvolumenstrom() As String
            Get
                Return CType(Me("Beschriftung_Mindestaussenluftvolumenstrom"),String)
            End Get
            Set
                Me("Beschriftung_Mindestaussenluftvolumenstrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Personenbelegung|Occupancy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Personenbelegung() As String
            Get
                Return CType(Me("Beschriftung_Personenbelegung"),String)
            End Get
            Set
                Me("Beschriftung_Personenbelegung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit Fenster und Durchlässe|With windows  and culverts|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterlueftung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Fensterlueftung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Fensterlueftung_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nur Durchlässe|Only culverts|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterlueftung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Fensterlueftung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Fensterlueftung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keine|none|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterlueftung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Fensterlueftung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Fensterlueftung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verbindung der Zone zur Außenluft|Connection of the zone towards the outside air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fensterlueftung_Art() As String
            Get
                Return CType(Me("Beschriftung_Fensterlueftung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Fensterlueftung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mehrere Fassaden dem Wind ausgesetzt|Several facades exposed to winds|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fassaden_Wind() As String
            Get
                Return CType(Me("Beschriftung_Fassaden_Wind"),String)
            End Get
            Set
                Me("Beschriftung_Fassaden_Wind") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Windabschirmklasse|Wind protection class|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Windabschirmungsklasse() As String
            Get
                Return CType(Me("Beschriftung_Windabschirmungsklasse"),String)
            End Get
            Set
                Me("Beschriftung_Windabschirmungsklasse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dichtheitsprüfung bereits erfolgt|Imperviousness test already occurs|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Dichtheitspruefung_erfolgt() As String
            Get
                Return CType(Me("Beschriftung_Dichtheitspruefung_erfolgt"),String)
            End Get
            Set
                Me("Beschriftung_Dichtheitspruefung_erfolgt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einstufung Dichtheit|Imperviousness classification|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einstufung_der_Dichtheit() As String
            Get
                Return CType(Me("Beschriftung_Einstufung_der_Dichtheit"),String)
            End Get
            Set
                Me("Beschriftung_Einstufung_der_Dichtheit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gemessen bei 50 Pa Druckdifferenz|Measured at 50 Pa pressure difference|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einstufung_der_Dichtheit_Wert() As String
            Get
                Return CType(Me("Beschriftung_Einstufung_der_Dichtheit_Wert"),String)
            End Get
            Set
                Me("Beschriftung_Einstufung_der_Dichtheit_Wert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keine Abschirmung|No screening|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Windabschirmungsklasse_1() As String
            Get
                Return CType(Me("Beschriftung_Windabschirmungsklasse_1"),String)
            End Get
            Set
                Me("Beschriftung_Windabschirmungsklasse_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlere Abschirmung|Medium screening|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Windabschirmungsklasse_2() As String
            Get
                Return CType(Me("Beschriftung_Windabschirmungsklasse_2"),String)
            End Get
            Set
                Me("Beschriftung_Windabschirmungsklasse_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("starke Abschirmung|Heavy screening|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Windabschirmungsklasse_3() As String
            Get
                Return CType(Me("Beschriftung_Windabschirmungsklasse_3"),String)
            End Get
            Set
                Me("Beschriftung_Windabschirmungsklasse_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu errichtendes Gebäude mit geplanter Dichtheitsprüfung|To erect building with planned imp"& _ 
            "erviousness test|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einstufung_der_Dichtheit_1() As String
            Get
                Return CType(Me("Beschriftung_Einstufung_der_Dichtheit_1"),String)
            End Get
            Set
                Me("Beschriftung_Einstufung_der_Dichtheit_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keine Dichtheitsprüfung vorgesehen|No imperviousness test intended|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einstufung_der_Dichtheit_2() As String
            Get
                Return CType(Me("Beschriftung_Einstufung_der_Dichtheit_2"),String)
            End Get
            Set
                Me("Beschriftung_Einstufung_der_Dichtheit_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Alle sonstigen Gebäude|All miscellaneous buildings|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Einstufung_der_Dichtheit_3() As String
            Get
                Return CType(Me("Beschriftung_Einstufung_der_Dichtheit_3"),String)
            End Get
            Set
                Me("Beschriftung_Einstufung_der_Dichtheit_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorhandensein offensichtlicher Undichtheiten|existence of the obvious imperviousness|3|4"& _ 
            "|5|6|7|8|")>  _
        Public Property Beschriftung_Einstufung_der_Dichtheit_4() As String
            Get
                Return CType(Me("Beschriftung_Einstufung_der_Dichtheit_4"),String)
            End Get
            Set
                Me("Beschriftung_Einstufung_der_Dichtheit_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftaustausch mit angrenzender Zone|Air exchange with surrounding area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Luftaustausch_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Luftaustausch_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Luftaustausch_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Angrenzende Zone|surrounding area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Luftaustausch_Zone() As String
            Get
                Return CType(Me("Beschriftung_Luftaustausch_Zone"),String)
            End Get
            Set
                Me("Beschriftung_Luftaustausch_Zone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zuluftvolumen|Fresh air volume|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zuluftvolumen() As String
            Get
                Return CType(Me("Beschriftung_Zuluftvolumen"),String)
            End Get
            Set
                Me("Beschriftung_Zuluftvolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftvolumen|Vitiated air volume|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abluftvolumen() As String
            Get
                Return CType(Me("Beschriftung_Abluftvolumen"),String)
            End Get
            Set
                Me("Beschriftung_Abluftvolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsprofil (Nutzungszeit)|Utilization profiles (utilization-time)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsprofil_Normal() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsprofil_Normal"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsprofil_Normal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsprofile|Utilization profiles|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsprofile() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsprofile"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsprofile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsprofile speichern|Utilization profiles saving|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_Schalter_Nutzungsprofil_speichern() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Nutzungsprofil_speichern"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Nutzungsprofil_speichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Richtwerte speichern|Standard values saving|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_Schalter_RichtwerteWW_speichern() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_RichtwerteWW_speichern"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_RichtwerteWW_speichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Richtwerte sind bereits geöffnet|Standard values are already opened|3|4|5|6|7|8|")>  _
        Public Property Meldung_RichtwerteWW_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_RichtwerteWW_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_RichtwerteWW_ist_Geoeffnet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je Person und Tag|apiece per diem|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je Beschäftigte und Tag|An employee per diem|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je Bett und Tag|Per bed per diem|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je Sitzplatz und Tag|Per seat per diem|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je Menü|Per menu|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_5"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je 100 kg Wäsche|per 100 kg washing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_6() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_6"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je 100 l Bier|per 100 l beer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_7() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_7"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("je 100 l Milch|per 100 l milk|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_8() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_8"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bürofläche|Office space|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bettenzimmer|Bed rooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Klassenräume|Classrooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verkaufsfläche|Commercial area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Werkstatt-/Betriebsfläche|Workshop-/plant areas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_5"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hotelzimmer|Hotel rooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_6() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_6"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gastraum|Guest room|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_7() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_7"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zimmer|Rooms|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Art_8() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_8"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Art_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzung|Utilization|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung() As String
            Get
                Return CType(Me("Beschriftung_Nutzung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("flächenbezogen|Area-related|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaechenbezogen() As String
            Get
                Return CType(Me("Beschriftung_Flaechenbezogen"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenbezogen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl der Spitzenzapfungen|Number of the mortise joint|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl_Zapfungen() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Zapfungen"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Zapfungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Nutzung fehlt, bitte geben Sie eine Bezeichnung ein.|Utilization is missing, please e"& _ 
            "nter a marking|3|4|5|6|7|8|")>  _
        Public Property Meldung_Nutzung_fehlt() As String
            Get
                Return CType(Me("Meldung_Nutzung_fehlt"),String)
            End Get
            Set
                Me("Meldung_Nutzung_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Richtwerte Trinkwarmwasser|Warm drinking water standard values|3|4|5|6|7|8|")>  _
        Public Property Menue_RichtwerteWW() As String
            Get
                Return CType(Me("Menue_RichtwerteWW"),String)
            End Get
            Set
                Me("Menue_RichtwerteWW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (45° Stellung - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_9() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_9"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (45° Stellung - dunkelgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_10() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_10"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Textil-Rollo (weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_11() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_11"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Textil-Rollo (alubegampft)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_12() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_12"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Folie (weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_13() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_13"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_13") = value
            End Set
        End Property
    End Class
End Namespace
