Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15 °C Gebäude vor EnEV 2009")>  _
        Public Property Beschriftung_Waermepumpe_Heizgrenztemperatur_3() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_3"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Heizgrenztemperatur_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("vor 1979")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_1() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1979 bis 1994")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_2() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1994 bis 2009")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_3() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_3"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Monovalente Betriebsweise|monovalent mode of operation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermepumpe_Betriebsart_1() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Betriebsart_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Betriebsart_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Alternativbetrieb|alternative operation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermepumpe_Betriebsart_2() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Betriebsart_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Betriebsart_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Parallelbetrieb|parallel operation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermepumpe_Betriebsart_3() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Betriebsart_3"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Betriebsart_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teilparallelbetrieb|sectional parallel operation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermepumpe_Betriebsart_4() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Betriebsart_4"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Betriebsart_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckabfall Primärkreis|pressure drop primary circuit|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Druckabfall_Primaerkreis() As String
            Get
                Return CType(Me("Beschriftung_WP_Druckabfall_Primaerkreis"),String)
            End Get
            Set
                Me("Beschriftung_WP_Druckabfall_Primaerkreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckabfall Sekundärkreis|pressure drop secondary circuit|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Druckabfall_Sekundaerkreis() As String
            Get
                Return CType(Me("Beschriftung_WP_Druckabfall_Sekundaerkreis"),String)
            End Get
            Set
                Me("Beschriftung_WP_Druckabfall_Sekundaerkreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Volumenstrom|volume flow rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Volumenstrom() As String
            Get
                Return CType(Me("Beschriftung_WP_Volumenstrom"),String)
            End Get
            Set
                Me("Beschriftung_WP_Volumenstrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die von ihnen gewählte Vor-/Rücklauftemperatur ist für diesen Erzeuger zu ho"& _ 
            "ch!|that you’ve selected referring to this generator the  flow temperature/ ret"& _ 
            "urn temperature is too high |3|4|5|6|7|8|")>  _
        Public Property Meldung_Temperatur_zu_hoch() As String
            Get
                Return CType(Me("Meldung_Temperatur_zu_hoch"),String)
            End Get
            Set
                Me("Meldung_Temperatur_zu_hoch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Jahresarbeitszahl|seasonal performance factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Jahresarbeitszahl() As String
            Get
                Return CType(Me("Beschriftung_Jahresarbeitszahl"),String)
            End Get
            Set
                Me("Beschriftung_Jahresarbeitszahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergiefaktoren Übersicht|primary energy factor overview|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Primaerenergiefaktoren_Uebersicht() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergiefaktoren_Uebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergiefaktoren_Uebersicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergiefaktoren Detail|primary energy factor details|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Primaerenergiefaktoren_Detail() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergiefaktoren_Detail"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergiefaktoren_Detail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Name|name|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Name() As String
            Get
                Return CType(Me("Beschriftung_Name"),String)
            End Get
            Set
                Me("Beschriftung_Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Faktor - Gesamt (Nicht verwendet)|total factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Faktor_Insgesamt() As String
            Get
                Return CType(Me("Beschriftung_Faktor_Insgesamt"),String)
            End Get
            Set
                Me("Beschriftung_Faktor_Insgesamt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Faktor - Nicht erneuerbarer Anteil|factor not renewable part|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Faktor_Erneuerbarer_Anteil() As String
            Get
                Return CType(Me("Beschriftung_Faktor_Erneuerbarer_Anteil"),String)
            End Get
            Set
                Me("Beschriftung_Faktor_Erneuerbarer_Anteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennwert/Heizwert|calorific value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Brennwert_Heizwert() As String
            Get
                Return CType(Me("Beschriftung_Brennwert_Heizwert"),String)
            End Get
            Set
                Me("Beschriftung_Brennwert_Heizwert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Emissionsfaktoren|emission factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Emissionsfaktoren() As String
            Get
                Return CType(Me("Beschriftung_Emissionsfaktoren"),String)
            End Get
            Set
                Me("Beschriftung_Emissionsfaktoren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energiekosten|energy costs|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energiekosten() As String
            Get
                Return CType(Me("Beschriftung_Energiekosten"),String)
            End Get
            Set
                Me("Beschriftung_Energiekosten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Grundpreis|base prise|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Grundpreis() As String
            Get
                Return CType(Me("Beschriftung_Grundpreis"),String)
            End Get
            Set
                Me("Beschriftung_Grundpreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verbrauchskosten|operating costs|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verbrauchskosten() As String
            Get
                Return CType(Me("Beschriftung_Verbrauchskosten"),String)
            End Get
            Set
                Me("Beschriftung_Verbrauchskosten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergiefaktoren|primary energy factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Allgemeines_Energiefaktoren() As String
            Get
                Return CType(Me("Beschriftung_Allgemeines_Energiefaktoren"),String)
            End Get
            Set
                Me("Beschriftung_Allgemeines_Energiefaktoren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Detailwerte|detailed value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Detailwerte() As String
            Get
                Return CType(Me("Beschriftung_Detailwerte"),String)
            End Get
            Set
                Me("Beschriftung_Detailwerte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Detailwerte Heizung|detailed values heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Detailwerte_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Detailwerte_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Detailwerte_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Steigleitung|raising main|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Steigleitung() As String
            Get
                Return CType(Me("Beschriftung_Steigleitung"),String)
            End Get
            Set
                Me("Beschriftung_Steigleitung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strangleitung|strand pipes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strangleitung() As String
            Get
                Return CType(Me("Beschriftung_Strangleitung"),String)
            End Get
            Set
                Me("Beschriftung_Strangleitung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anbindeleitung|connection pipe|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anbindeleitung() As String
            Get
                Return CType(Me("Beschriftung_Anbindeleitung"),String)
            End Get
            Set
                Me("Beschriftung_Anbindeleitung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmedurchgangszahl|heat pass through rate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermedurchgangszahl() As String
            Get
                Return CType(Me("Beschriftung_Waermedurchgangszahl"),String)
            End Get
            Set
                Me("Beschriftung_Waermedurchgangszahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("A/Ve")>  _
        Public Property Beschriftung_A_Ve() As String
            Get
                Return CType(Me("Beschriftung_A_Ve"),String)
            End Get
            Set
                Me("Beschriftung_A_Ve") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DIN Werte|DIN rates|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_DIN_Werte() As String
            Get
                Return CType(Me("Beschriftung_DIN_Werte"),String)
            End Get
            Set
                Me("Beschriftung_DIN_Werte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Als Standard sichern|to apply it as a standard|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Standard_Speichern() As String
            Get
                Return CType(Me("Beschriftung_Standard_Speichern"),String)
            End Get
            Set
                Me("Beschriftung_Standard_Speichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung Übersicht|overview glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung_Uebersicht() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_Uebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_Uebersicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rahmen Übersicht|overview frames|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_Uebersicht() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_Uebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_Uebersicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abstandshalter Übersicht|overview distance pieces|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstandshalter_Uebersicht() As String
            Get
                Return CType(Me("Beschriftung_Abstandshalter_Uebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Abstandshalter_Uebersicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung Detail|glazing details|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung_Detail() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_Detail"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_Detail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rahmen Detail|frame detail|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_Detail() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_Detail"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_Detail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abstandshalter Detail|distance pieces detail|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstandshalter_Detail() As String
            Get
                Return CType(Me("Beschriftung_Abstandshalter_Detail"),String)
            End Get
            Set
                Me("Beschriftung_Abstandshalter_Detail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegender Sonnenschutz|outside sun protection|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Aussenliegend() As String
            Get
                Return CType(Me("Beschriftung_Aussenliegend"),String)
            End Get
            Set
                Me("Beschriftung_Aussenliegend") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegender Sonnenschutz|inside sun protection|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Innenliegend() As String
            Get
                Return CType(Me("Beschriftung_Innenliegend"),String)
            End Get
            Set
                Me("Beschriftung_Innenliegend") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Eigene Verglasung|own glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Eigene_Verglasung() As String
            Get
                Return CType(Me("Beschriftung_Eigene_Verglasung"),String)
            End Get
            Set
                Me("Beschriftung_Eigene_Verglasung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallrahmen mit thermische Trennung (U-Wert aus Tabelle D.4 ablesen)|metal fr"& _ 
            "ame with thermal separation (k-value as shown in the table D.4)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_15() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_15"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Eigener Rahmen|own  frame|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Eigener_Rahmen() As String
            Get
                Return CType(Me("Beschriftung_Eigener_Rahmen"),String)
            End Get
            Set
                Me("Beschriftung_Eigener_Rahmen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Eigener Abstandshalter|appropriate distance piece|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Eigener_Abstand() As String
            Get
                Return CType(Me("Beschriftung_Eigener_Abstand"),String)
            End Get
            Set
                Me("Beschriftung_Eigener_Abstand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteile spiegeln|reflect the components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauteile_Spiegeln() As String
            Get
                Return CType(Me("Beschriftung_Bauteile_Spiegeln"),String)
            End Get
            Set
                Me("Beschriftung_Bauteile_Spiegeln") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteile drehen|turning of components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauteile_Drehen() As String
            Get
                Return CType(Me("Beschriftung_Bauteile_Drehen"),String)
            End Get
            Set
                Me("Beschriftung_Bauteile_Drehen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieberatung|energy-related advisory service|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energieberatung() As String
            Get
                Return CType(Me("Beschriftung_Energieberatung"),String)
            End Get
            Set
                Me("Beschriftung_Energieberatung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Optimieren|optimsing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Optimieren() As String
            Get
                Return CType(Me("Beschriftung_Optimieren"),String)
            End Get
            Set
                Me("Beschriftung_Optimieren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude drehen|turn the building|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeude_drehen() As String
            Get
                Return CType(Me("Beschriftung_Gebaeude_drehen"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeude_drehen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude spiegeln|reflect  the building|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeude_spiegeln() As String
            Get
                Return CType(Me("Beschriftung_Gebaeude_spiegeln"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeude_spiegeln") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieberatung - Optimieren - Gebäude spiegeln|energy-related advisory servic"& _ 
            "e – optimising – reflect  the building|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energieberatung_Optimieren_Spiegeln() As String
            Get
                Return CType(Me("Beschriftung_Energieberatung_Optimieren_Spiegeln"),String)
            End Get
            Set
                Me("Beschriftung_Energieberatung_Optimieren_Spiegeln") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieberatung - Optimieren - Gebäude drehen|energy-related advisory service "& _ 
            "– optimising – turn the building|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Energieberatung_Optimieren_Drehen() As String
            Get
                Return CType(Me("Beschriftung_Energieberatung_Optimieren_Drehen"),String)
            End Get
            Set
                Me("Beschriftung_Energieberatung_Optimieren_Drehen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Spiegelachse von Nord nach Süd|axis of reflexion from north to south|3|4|5|6|7"& _ 
            "|8|")>  _
        Public Property Beschriftung_Spiegelachse_N_S() As String
            Get
                Return CType(Me("Beschriftung_Spiegelachse_N_S"),String)
            End Get
            Set
                Me("Beschriftung_Spiegelachse_N_S") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Spiegelachse von West nach Ost|axis of reflexion from west to east|3|4|5|6|7|8"& _ 
            "|")>  _
        Public Property Beschriftung_Spiegelachse_W_O() As String
            Get
                Return CType(Me("Beschriftung_Spiegelachse_W_O"),String)
            End Get
            Set
                Me("Beschriftung_Spiegelachse_W_O") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Spiegelachse von Süd/West nach Nord/Ost|axis of reflexion from south-west to no"& _ 
            "rth-east|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Spiegelachse_SW_NO() As String
            Get
                Return CType(Me("Beschriftung_Spiegelachse_SW_NO"),String)
            End Get
            Set
                Me("Beschriftung_Spiegelachse_SW_NO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Spiegelachse von Nord/West nach Süd/Ost|axis of reflexion from north-west to s"& _ 
            "outh-east|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Spiegelachse_NW_SO() As String
            Get
                Return CType(Me("Beschriftung_Spiegelachse_NW_SO"),String)
            End Get
            Set
                Me("Beschriftung_Spiegelachse_NW_SO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Linksdrehung um 180°|left-handed turn at 180°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_minus_180() As String
            Get
                Return CType(Me("Beschriftung_Drehung_minus_180"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_minus_180") = value
            End Set
        End Property
    End Class
End Namespace
