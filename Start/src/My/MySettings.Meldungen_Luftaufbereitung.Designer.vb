Option Strict On
Option Explicit On

Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zuordnung/Himmelsrichtung|Allocation/direction|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zuordnung() As String
            Get
                Return CType(Me("Beschriftung_Zuordnung"),String)
            End Get
            Set
                Me("Beschriftung_Zuordnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nettogrundfläche|Net floor space|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nettogrundflaeche() As String
            Get
                Return CType(Me("Beschriftung_Nettogrundflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Nettogrundflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Monatlicher Verteilschlüssel|Monthly distribution key|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Monatsverteilung() As String
            Get
                Return CType(Me("Beschriftung_Monatsverteilung"),String)
            End Get
            Set
                Me("Beschriftung_Monatsverteilung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gleichmäßige Verteilung über die Monate|Equal distribution over  months|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Monatsverteilung_1() As String
            Get
                Return CType(Me("Beschriftung_Monatsverteilung_1"),String)
            End Get
            Set
                Me("Beschriftung_Monatsverteilung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung gemäß Verteilschlüssel Tabelle 21 (Nur für Energieberatung)|Allocation according to distribution key – table 21 (only for energy consultation)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Monatsverteilung_2() As String
            Get
                Return CType(Me("Beschriftung_Monatsverteilung_2"),String)
            End Get
            Set
                Me("Beschriftung_Monatsverteilung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Der mit Tageslicht versorgte Bereich ist 0,00 m², soll das so sein?|The area that is" & _ 
            " provided with the day light is 0,00 m², should it be?|3|4|5|6|7|8|")>  _
        Public Property Meldung_Achtung_Tageslichtversorgter_Bereich() As String
            Get
                Return CType(Me("Meldung_Achtung_Tageslichtversorgter_Bereich"),String)
            End Get
            Set
                Me("Meldung_Achtung_Tageslichtversorgter_Bereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wollen Sie das Eingabefenster jetzt beenden, ohne die Daten zu speichern?|Do you wa" & _ 
            "nt to close now the input window, without saving data?|3|4|5|6|7|8|")>  _
        Public Property Meldung_Fenster_beenden() As String
            Get
                Return CType(Me("Meldung_Fenster_beenden"),String)
            End Get
            Set
                Me("Meldung_Fenster_beenden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Horizontal|Horizontal|3|4|5|6|7|8|")>  _
        Public Property HR_Horizontal() As String
            Get
                Return CType(Me("HR_Horizontal"),String)
            End Get
            Set
                Me("HR_Horizontal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie eine Fläche an.|Please indicate an area|3|4|5|6|7|8|")>  _
        Public Property Meldung_Flaeche_fehlt() As String
            Get
                Return CType(Me("Meldung_Flaeche_fehlt"),String)
            End Get
            Set
                Me("Meldung_Flaeche_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie ein Bruttovolumen an.|Please indicate gross volumes|3|4|5|6|7|8|")>  _
        Public Property Meldung_Bruttovolumen_fehlt() As String
            Get
                Return CType(Me("Meldung_Bruttovolumen_fehlt"),String)
            End Get
            Set
                Me("Meldung_Bruttovolumen_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie ein Lüftungsvolumen an.|Please indicate ventilation volume now|3|4" & _ 
            "|5|6|7|8|")>  _
        Public Property Meldung_Lueftungsvolumen_fehlt() As String
            Get
                Return CType(Me("Meldung_Lueftungsvolumen_fehlt"),String)
            End Get
            Set
                Me("Meldung_Lueftungsvolumen_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie eine Charakteristische Länge an.|Please indicate characteristic len" & _ 
            "gth|3|4|5|6|7|8|")>  _
        Public Property Meldung_Laenge_fehlt() As String
            Get
                Return CType(Me("Meldung_Laenge_fehlt"),String)
            End Get
            Set
                Me("Meldung_Laenge_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie eine Charakteristische Breite an.|Please indicate characteristic wi" & _ 
            "dth|3|4|5|6|7|8|")>  _
        Public Property Meldung_Breite_fehlt() As String
            Get
                Return CType(Me("Meldung_Breite_fehlt"),String)
            End Get
            Set
                Me("Meldung_Breite_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie eine Charakteristische Geschosshöhe an.|Please indicate characterist" & _ 
            "ic floor height|3|4|5|6|7|8|")>  _
        Public Property Meldung_Hoehe_fehlt() As String
            Get
                Return CType(Me("Meldung_Hoehe_fehlt"),String)
            End Get
            Set
                Me("Meldung_Hoehe_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie einen Zonen-/Sohlenumfang an.|Please indicate a zone/base area|3|4|5" & _ 
            "|6|7|8|")>  _
        Public Property Meldung_Sohlenumfang_fehlt() As String
            Get
                Return CType(Me("Meldung_Sohlenumfang_fehlt"),String)
            End Get
            Set
                Me("Meldung_Sohlenumfang_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daten-Speichern unter|Save data as|3|4|5|6|7|8|")>  _
        Public Property Menue_Speichern_unter() As String
            Get
                Return CType(Me("Menue_Speichern_unter"),String)
            End Get
            Set
                Me("Menue_Speichern_unter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Der gewählte Nutzungsbezug passt nicht zum Nutzungsprofil. Bitte wählen Sie einen a" & _ 
            "nderen Nutzungsbezug aus.|The chosen utilization reference does not suit the ult"& _ 
            "ilization profile. Please select other utilization reference.|3|4|5|6|7|8|")>  _
        Public Property Meldung_WW_Nutzung_fehlt() As String
            Get
                Return CType(Me("Meldung_WW_Nutzung_fehlt"),String)
            End Get
            Set
                Me("Meldung_WW_Nutzung_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmerückgewinnung|Heat recovery|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermerueckgewinnung() As String
            Get
                Return CType(Me("Beschriftung_Waermerueckgewinnung"),String)
            End Get
            Set
                Me("Beschriftung_Waermerueckgewinnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizregister|Supplementary heat|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizregister() As String
            Get
                Return CType(Me("Beschriftung_Heizregister"),String)
            End Get
            Set
                Me("Beschriftung_Heizregister") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kühlregister|Radiator grille|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tab_Kuehlregister() As String
            Get
                Return CType(Me("Beschriftung_Tab_Kuehlregister"),String)
            End Get
            Set
                Me("Beschriftung_Tab_Kuehlregister") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Befeuchter|Moistening apparatus|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tab_Befeuchter() As String
            Get
                Return CType(Me("Beschriftung_Tab_Befeuchter"),String)
            End Get
            Set
                Me("Beschriftung_Tab_Befeuchter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zuluftventilator|Fresh air ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zuluftventilator() As String
            Get
                Return CType(Me("Beschriftung_Zuluftventilator"),String)
            End Get
            Set
                Me("Beschriftung_Zuluftventilator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftventilator|Vitiated air ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tab_Abluftventilator() As String
            Get
                Return CType(Me("Beschriftung_Tab_Abluftventilator"),String)
            End Get
            Set
                Me("Beschriftung_Tab_Abluftventilator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feuchteanforderung|Moistness standards|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Feuchteanforderung() As String
            Get
                Return CType(Me("Beschriftung_Feuchteanforderung"),String)
            End Get
            Set
                Me("Beschriftung_Feuchteanforderung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmerückgewinnung vorhanden|Heat recovery available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermerueckgewinnung_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Waermerueckgewinnung_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Waermerueckgewinnung_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Typ der Wärmerückgewinnung|Type of the heat recovery|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WRG_Typ() As String
            Get
                Return CType(Me("Beschriftung_WRG_Typ"),String)
            End Get
            Set
                Me("Beschriftung_WRG_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Größe der Wärmerückgewinnung|Size of the heat recovery|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WRG_Groesse() As String
            Get
                Return CType(Me("Beschriftung_WRG_Groesse"),String)
            End Get
            Set
                Me("Beschriftung_WRG_Groesse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizregister vorhanden|Supplementary heater available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizregister_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Heizregister_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Heizregister_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kühlregister vorhanden|Radiator grille available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kuehlregister_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Kuehlregister_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Kuehlregister_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Befeuchter vorhanden|Humidifier available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Befeuchter_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Befeuchter_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Befeuchter_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Typ des Befeuchters|Type of the humidifier|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Befeuchter_Typ() As String
            Get
                Return CType(Me("Beschriftung_Befeuchter_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Befeuchter_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art des Befeuchters|Design of the humidifier|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Befeuchter_Art() As String
            Get
                Return CType(Me("Beschriftung_Befeuchter_Art"),String)
            End Get
            Set
                Me("Beschriftung_Befeuchter_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieträger|Energy source|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energietraeger() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sollwert Befeuchtung|Set value humidification|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Befeuchter_Sollwert() As String
            Get
                Return CType(Me("Beschriftung_Befeuchter_Sollwert"),String)
            End Get
            Set
                Me("Beschriftung_Befeuchter_Sollwert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zuluftventilator vorhanden|Fresh air ventilation available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zuluftventilator_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Zuluftventilator_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Zuluftventilator_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftventilator vorhanden|vitiated air ventilation available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abluftventilator_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Abluftventilator_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Abluftventilator_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auslegungsvolumenstrom|Designed volume flow|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auslegungsvolumenstrom() As String
            Get
                Return CType(Me("Beschriftung_Auslegungsvolumenstrom"),String)
            End Get
            Set
                Me("Beschriftung_Auslegungsvolumenstrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mindestzuluftvolumenstrom|Minimum fresh air flow rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Mindestzuluftvolumenstrom_Zuluft() As String
            Get
                Return CType(Me("Beschriftung_Mindestzuluftvolumenstrom_Zuluft"),String)
            End Get
            Set
                Me("Beschriftung_Mindestzuluftvolumenstrom_Zuluft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtdruckverlust Zuluft|Total pressure drop fresh air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtdruckverlust_Zuluft() As String
            Get
                Return CType(Me("Beschriftung_Gesamtdruckverlust_Zuluft"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtdruckverlust_Zuluft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtwirkungsgrad Zuluft|Total efficiency fresh air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtwirkungsgrad_Zuluft() As String
            Get
                Return CType(Me("Beschriftung_Gesamtwirkungsgrad_Zuluft"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtwirkungsgrad_Zuluft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtdruckverlust Abluft|Total pressure drop vitiated air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtdruckverlust_Abluft() As String
            Get
                Return CType(Me("Beschriftung_Gesamtdruckverlust_Abluft"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtdruckverlust_Abluft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtwirkungsgrad Abluft|Total efficiency vitiated air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gesamtwirkungsgrad_Abluft() As String
            Get
                Return CType(Me("Beschriftung_Gesamtwirkungsgrad_Abluft"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtwirkungsgrad_Abluft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftanlage")>  _
        Public Property Referenzanlage_Lueftung_1() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_1"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage ohne Nachheiz- und Kühlfunktionen")>  _
        Public Property Referenzanlage_Lueftung_2() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_2"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage mit geregelter Luftkonditionierung")>  _
        Public Property Referenzanlage_Lueftung_3() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_3"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nur-Luft-Klimaanlage als Variabel-Volumenstrom-System")>  _
        Public Property Referenzanlage_Lueftung_4() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_4"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkörpermassestrom|Heating device mass flow rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizkoerpermassestrom() As String
            Get
                Return CType(Me("Beschriftung_Heizkoerpermassestrom"),String)
            End Get
            Set
                Me("Beschriftung_Heizkoerpermassestrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nicht vorhanden|Not available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nicht_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Nicht_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Nicht_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Deckung des Kühlbedarfs|Fulfillment of cooling demand|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Deckung_Kuehlleistung() As String
            Get
                Return CType(Me("Beschriftung_RLT_Deckung_Kuehlleistung"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Deckung_Kuehlleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keine vollständige Deckung des Kühlbedarfs|No complete fulfillment of cooling deman" & _ 
            "d|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_RLT_Deckung_Kuehlleistung_1() As String
            Get
                Return CType(Me("Beschriftung_RLT_Deckung_Kuehlleistung_1"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Deckung_Kuehlleistung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("vollständige Deckung des Kühlbedarfs|Complete fulfillment of cooling demand|3|4|5|" & _ 
            "6|7|8|")>  _
        Public Property Beschriftung_RLT_Deckung_Kuehlleistung_2() As String
            Get
                Return CType(Me("Beschriftung_RLT_Deckung_Kuehlleistung_2"),String)
            End Get
            Set
                Me("Beschriftung_RLT_Deckung_Kuehlleistung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übergabe/Verteilung|Delivery/distribution|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsgrad Übergabe Heizen|Utilization level of heating delivery|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsgrad_Uebergabe_Heizen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsgrad_Uebergabe_Heizen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsgrad_Uebergabe_Heizen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsgrad Übergabe Kühlen|Utilization level of cooling delivery|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzungsgrad_Uebergabe_Kuehlen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsgrad_Uebergabe_Kuehlen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsgrad_Uebergabe_Kuehlen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lage der Verteilung|Allocation layer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilung_Lage() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Lage"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Lage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberfläche Verteilung außerhalb|surface area outside allocation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verteilung_Oberflaeche() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Oberflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Oberflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("innerhalb der thermischen Hülle|inside of the thermal envelope|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_innerhalb_thermische_Huelle() As String
            Get
                Return CType(Me("Beschriftung_innerhalb_thermische_Huelle"),String)
            End Get
            Set
                Me("Beschriftung_innerhalb_thermische_Huelle") = value
            End Set
        End Property
    End Class
End Namespace
