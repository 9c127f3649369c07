Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Linksdrehung um 135°|left-handed turn at 135°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_minus_135() As String
            Get
                Return CType(Me("Beschriftung_Drehung_minus_135"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_minus_135") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Linksdrehung um 90°|left-handed turn at 90°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_minus_90() As String
            Get
                Return CType(Me("Beschriftung_Drehung_minus_90"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_minus_90") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Linksdrehung um 45°|left-handed turn at 45°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_minus_45() As String
            Get
                Return CType(Me("Beschriftung_Drehung_minus_45"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_minus_45") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keine Drehung|no rotation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_0() As String
            Get
                Return CType(Me("Beschriftung_Drehung_0"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rechtsdrehung um 45°|right-handed turn at 45°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_plus_45() As String
            Get
                Return CType(Me("Beschriftung_Drehung_plus_45"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_plus_45") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rechtsdrehung um 90°|right-handed turn at 90°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_plus_90() As String
            Get
                Return CType(Me("Beschriftung_Drehung_plus_90"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_plus_90") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rechtsdrehung um 135°|right-handed turn at 135°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_plus_135() As String
            Get
                Return CType(Me("Beschriftung_Drehung_plus_135"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_plus_135") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rechtsdrehung um 180°|right-handed turn at 180°|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drehung_plus_180() As String
            Get
                Return CType(Me("Beschriftung_Drehung_plus_180"),String)
            End Get
            Set
                Me("Beschriftung_Drehung_plus_180") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baustoffe|material|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Baustoff() As String
            Get
                Return CType(Me("Beschriftung_Baustoff"),String)
            End Get
            Set
                Me("Beschriftung_Baustoff") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baustoffe|material|3|4|5|6|7|8|")>  _
        Public Property Menue_Baustoffe() As String
            Get
                Return CType(Me("Menue_Baustoffe"),String)
            End Get
            Set
                Me("Menue_Baustoffe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Bereich|selection area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auswahl_Bereich() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Bereich"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Bereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht Baustoffe|material summary|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Baustoffe() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Baustoffe"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Baustoffe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baustoffe Details|material details|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Detail_Baustoffe() As String
            Get
                Return CType(Me("Beschriftung_Detail_Baustoffe"),String)
            End Get
            Set
                Me("Beschriftung_Detail_Baustoffe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Neu|new|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Neu() As String
            Get
                Return CType(Me("Beschriftung_Neu"),String)
            End Get
            Set
                Me("Beschriftung_Neu") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Löschen|delete|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Loeschen() As String
            Get
                Return CType(Me("Beschriftung_Loeschen"),String)
            End Get
            Set
                Me("Beschriftung_Loeschen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abrechnungsdaten Verbrauchsenergieausweis|settlement data  energy demand disclosure" & _ 
            "|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abrechnungsdaten_Verbrauchsenergieausweis() As String
            Get
                Return CType(Me("Beschriftung_Abrechnungsdaten_Verbrauchsenergieausweis"),String)
            End Get
            Set
                Me("Beschriftung_Abrechnungsdaten_Verbrauchsenergieausweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Drucken Verbrauchsenergieausweis|Printing of energy demand disclosure|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Drucken_Verbrauchsenergieausweis() As String
            Get
                Return CType(Me("Beschriftung_Drucken_Verbrauchsenergieausweis"),String)
            End Get
            Set
                Me("Beschriftung_Drucken_Verbrauchsenergieausweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Postleitzahl|zip code|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Postleitzahl() As String
            Get
                Return CType(Me("Beschriftung_Postleitzahl"),String)
            End Get
            Set
                Me("Beschriftung_Postleitzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonstige|others|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sonstige() As String
            Get
                Return CType(Me("Beschriftung_Sonstige"),String)
            End Get
            Set
                Me("Beschriftung_Sonstige") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Werte enthalten den Stromverbrauch für|values include the power consumption for|3|4" & _ 
            "|5|6|7|8|")>  _
        Public Property Beschriftung_Werte_enthalten() As String
            Get
                Return CType(Me("Beschriftung_Werte_enthalten"),String)
            End Get
            Set
                Me("Beschriftung_Werte_enthalten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verbrauchserfassung Strom|recording of power consumption|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verbrauchserfassung_Strom() As String
            Get
                Return CType(Me("Beschriftung_Verbrauchserfassung_Strom"),String)
            End Get
            Set
                Me("Beschriftung_Verbrauchserfassung_Strom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieverbrauch für Warmwasser enthalten|heat-water energy consumption  included|3|4|" & _ 
            "5|6|7|8|")>  _
        Public Property Beschriftung_WW_bei_Hz_enthalten() As String
            Get
                Return CType(Me("Beschriftung_WW_bei_Hz_enthalten"),String)
            End Get
            Set
                Me("Beschriftung_WW_bei_Hz_enthalten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennstoffmenge|fuel volume|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Brennstoffmenge() As String
            Get
                Return CType(Me("Beschriftung_Brennstoffmenge"),String)
            End Get
            Set
                Me("Beschriftung_Brennstoffmenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zeitraum|period|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zeitraum() As String
            Get
                Return CType(Me("Beschriftung_Zeitraum"),String)
            End Get
            Set
                Me("Beschriftung_Zeitraum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verbrauchserfassung|consumption recording|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verbrauchserfassung() As String
            Get
                Return CType(Me("Beschriftung_Verbrauchserfassung"),String)
            End Get
            Set
                Me("Beschriftung_Verbrauchserfassung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140% Regel|140 per cent rule|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_140_Regel() As String
            Get
                Return CType(Me("Beschriftung_140_Regel"),String)
            End Get
            Set
                Me("Beschriftung_140_Regel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verbrauchsenergieausweis|energy demand disclosure|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verbrauchsenergieausweis() As String
            Get
                Return CType(Me("Beschriftung_Verbrauchsenergieausweis"),String)
            End Get
            Set
                Me("Beschriftung_Verbrauchsenergieausweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abrechnungsdaten|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abrechnungsdaten() As String
            Get
                Return CType(Me("Beschriftung_Abrechnungsdaten"),String)
            End Get
            Set
                Me("Beschriftung_Abrechnungsdaten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonderzonen|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Sonderzonen() As String
            Get
                Return CType(Me("Beschriftung_Sonderzonen"),String)
            End Get
            Set
                Me("Beschriftung_Sonderzonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Klima Kennwerttabelle (Teil 7 Tab. A.1)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Klimakennwerttabelle() As String
            Get
                Return CType(Me("Beschriftung_Klimakennwerttabelle"),String)
            End Get
            Set
                Me("Beschriftung_Klimakennwerttabelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reduzierte Kühlfunktion im Referenzgebäude|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_keine_Kuehlfunktion_Referenzgebaeude() As String
            Get
                Return CType(Me("Beschriftung_keine_Kuehlfunktion_Referenzgebaeude"),String)
            End Get
            Set
                Me("Beschriftung_keine_Kuehlfunktion_Referenzgebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger (Indirektes System)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeuger_Indirekt() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Indirekt"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Indirekt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger (Direktes System)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erzeuger_Direkt() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Direkt"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Direkt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Direktes System|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kuehlsystem_Art_0() As String
            Get
                Return CType(Me("Beschriftung_Kuehlsystem_Art_0"),String)
            End Get
            Set
                Me("Beschriftung_Kuehlsystem_Art_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Indirektes System|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kuehlsystem_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Kuehlsystem_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Kuehlsystem_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Verdunstungskühler (Wassergekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Trockenkühler (Wassergekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Kompaktklimagerät (Luftgekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Split-System (Luftgekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Multi-Split-System (Luftgekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_5"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Inverter-/VRF-Multisystem (Luftgekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_6() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_6"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Verdunstungskühler (Wassergekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_7() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_7"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Trockenkühler (Wassergekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_8() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_8"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine - Kompaktbauweise (Luftgekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_9() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_9"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Absorptionskältemaschine - Verdunstungskühler (Wassergekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_10() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_10"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Absorptionskältemaschine - Trockenkühler (Wassergekühlt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art_11() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art_11"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art des Kühlsystems|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kuehlsystem_Art() As String
            Get
                Return CType(Me("Beschriftung_Kuehlsystem_Art"),String)
            End Get
            Set
                Me("Beschriftung_Kuehlsystem_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Kältemaschine|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Kaeltemaschine_Art() As String
            Get
                Return CType(Me("Beschriftung_Kaeltemaschine_Art"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltemaschine_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser 6/12|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_0() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_0"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser 8/14 (z.B. Ventilatorkonvektor)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_1() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_1"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser 14/18 (z.B. Ventilatorkonvektor, Induktion)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_2() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_2"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser 16/18 (z.B. Kühldecke)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_3() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_3"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasser 18/20 (z.B. Bauteilaktivierung)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_4() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_4"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Direktverdampfung|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_5() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_5"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Direktverdampfung (Übergabe in der Maschine berücksichtigt)|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Verteilung_Kaeltesystem_6() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_6"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Verteilung_Kaeltesystem_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raumklimagerät: DX Inneneinheit mit Luftverteilung über Kanäle und individuelle Luftdur" & _ 
            "chlässe|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Art_0() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art_0"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raumklimagerät: DX Inneneinheit Deckenkassetten|2|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Art_1") = value
            End Set
        End Property
    End Class
End Namespace
