Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ausserhalb der thermischen Hülle|Outside the thermal envelope|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_ausserhalb_thermische_Huelle() As String
            Get
                Return CType(Me("Beschriftung_ausserhalb_thermische_Huelle"),String)
            End Get
            Set
                Me("Beschriftung_ausserhalb_thermische_Huelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("S vorh.|S available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_S_vorh() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_S_vorh"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_S_vorh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("S zul.|S acceptable|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_S_zul() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_S_zul"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_S_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung|Request|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_S_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_S_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_S_Erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sommerlicher Wärmeschutz|Summer heat insulation|3|4|5|6|7|8|")>  _
        Public Property Menue_SommerlicherWaermeschutz() As String
            Get
                Return CType(Me("Menue_SommerlicherWaermeschutz"),String)
            End Get
            Set
                Me("Menue_SommerlicherWaermeschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht Räume - Sommerlicher Wärmeschutz|Overview rooms – summer heat insulatio"& _ 
            "n|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Sommerlicher_Waermeschutz() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Sommerlicher_Waermeschutz"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Sommerlicher_Waermeschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Räume|Rooms|3|4|5|6|7|8|")>  _
        Public Property Menue_SommerlicherWaermeschutz_Raum() As String
            Get
                Return CType(Me("Menue_SommerlicherWaermeschutz_Raum"),String)
            End Get
            Set
                Me("Menue_SommerlicherWaermeschutz_Raum") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Randbedingungen - Sommerlicher Wärmeschutz|Boundary conditions – summer heat ins"& _ 
            "ulation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Randbedingungen_Sommerlicher_Waermeschutz() As String
            Get
                Return CType(Me("Beschriftung_Randbedingungen_Sommerlicher_Waermeschutz"),String)
            End Get
            Set
                Me("Beschriftung_Randbedingungen_Sommerlicher_Waermeschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Region A|Region A|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Region_A() As String
            Get
                Return CType(Me("Beschriftung_Region_A"),String)
            End Get
            Set
                Me("Beschriftung_Region_A") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Region B|Region B|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Region_B() As String
            Get
                Return CType(Me("Beschriftung_Region_B"),String)
            End Get
            Set
                Me("Beschriftung_Region_B") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Region C|Region C|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Region_C() As String
            Get
                Return CType(Me("Beschriftung_Region_C"),String)
            End Get
            Set
                Me("Beschriftung_Region_C") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersichtsgrafik Sommerlicher Wärmeschutz|Overview drawing of the summer heat in"& _ 
            "sulation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersichtsgrafik() As String
            Get
                Return CType(Me("Beschriftung_Uebersichtsgrafik"),String)
            End Get
            Set
                Me("Beschriftung_Uebersichtsgrafik") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nettogrundfläche des Raumes|Net floor space of the room|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_SWS_Grundflaeche() As String
            Get
                Return CType(Me("Beschriftung_SWS_Grundflaeche"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Grundflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Summe Außenwandflächen|Total outside wall space|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_SWS_Ausssenwandflaeche() As String
            Get
                Return CType(Me("Beschriftung_SWS_Ausssenwandflaeche"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Ausssenwandflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Summe der wärmeübertragenden Boden- und Deckenflächen|Total of the heat transfer "& _ 
            "coefficient of floor and ceiling areas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_SWS_Deckenflaeche() As String
            Get
                Return CType(Me("Beschriftung_SWS_Deckenflaeche"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Deckenflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster|Window|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster() As String
            Get
                Return CType(Me("Beschriftung_Fenster"),String)
            End Get
            Set
                Me("Beschriftung_Fenster") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteile|Components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Allgemeines|Window, general information|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_SWS_Tab_Fenster_Allgemeines() As String
            Get
                Return CType(Me("Beschriftung_SWS_Tab_Fenster_Allgemeines"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Tab_Fenster_Allgemeines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster vorhanden|Window available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_SWS_Fenster_Aktiv() As String
            Get
                Return CType(Me("Beschriftung_SWS_Fenster_Aktiv"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Fenster_Aktiv") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonnenschutz (Typ)|Sunscreen (Type)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_SWS_Fenster_Sonnenschutz() As String
            Get
                Return CType(Me("Beschriftung_SWS_Fenster_Sonnenschutz"),String)
            End Get
            Set
                Me("Beschriftung_SWS_Fenster_Sonnenschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ohne Sonnenschutzvorrichtung")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_0() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_0"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend - weiß oder hoch reflektierende Oberfläche m. ger. Tranzp.|inside - w"& _ 
            "hite or reflective surface area with minor transparency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend - helle Farben und geringe Transparenz|inside – bright colors and min"& _ 
            "or transparency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend - dunkle Farben und höhere Transparenz|Inside - dark colors and higher"& _ 
            " transparency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend - drehbare Lamellen, hinterlüftet|outside – pivoting slat blinds, rea"& _ 
            "r ventilated|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend - Jalousien, Stoffe geringer Transparenz|outside- jalousie, material "& _ 
            "of minor transparency|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend - Jalousien, allgemein|outside - jalousie, general information|3|4|5|"& _ 
            "6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend - Rolläden, Fensterläden|outside – roller blinds, shutter|3|4|5|6|7|"& _ 
            "8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_7() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_7"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vordächer, Loggien|porch roof, loggia|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_8() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_8"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Markisen, oben und seitlich ventiliert|marquee, ventilated from the top and sides|"& _ 
            "3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_9() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_9"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Markisen, allgemein|marquee, general information|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_10() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_10"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend - Fensterläden, Rollläden 3/4 geschlossen")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_12() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_12"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend - Fensterläden, Rollläden geschlossen")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_13() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_13"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachweis der Bauart|Construction type certificate|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("leichte Bauart ( Cwirk / AG < 50 Wh/m²K bzw. ohne Nachweis )|Light construction typ"& _ 
            "e ( Cwirk / AG < 50 Wh/m²K without certificate )|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart_0() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart_0"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlere Bauart ( 50 Wh/m²K <= Cwirk / AG <= 130 Wh/m²K )|Middle construction type "& _ 
            "( 50 Wh/m²K <= Cwirk / AG <= 130 Wh/m²K )|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart_1() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart_1"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("schwere Bauart ( Cwirk / AG > 130 Wh/m²K )|Heavy construction type ( Cwirk / AG >"& _ 
            " 130 Wh/m²K )|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart_2() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart_2"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Nachweisführung|type of the verification management|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart_Berechnung() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart_Berechnung"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart_Berechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("pauschal|All inclusive|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart_Berechnung_0() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart_Berechnung_0"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart_Berechnung_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit Nachweis (Berechnung der wirksamen Speicherfähigkeit aller Begrenzungsfläche"& _ 
            "n)|With certificate (evaluation of the effective retention capacity of all boundary surfaces)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nachweis_Bauart_Berechnung_1() As String
            Get
                Return CType(Me("Beschriftung_Nachweis_Bauart_Berechnung_1"),String)
            End Get
            Set
                Me("Beschriftung_Nachweis_Bauart_Berechnung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung durchfuehren|Evaluation carry out|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Berechnung_durchfuehren() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_durchfuehren"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_durchfuehren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte überprüfen Sie auf unserer Internetseite ob eine neue Version der Software v"& _ 
            "orhanden ist.")>  _
        Public Property Meldung_Autoupdate() As String
            Get
                Return CType(Me("Meldung_Autoupdate"),String)
            End Get
            Set
                Me("Meldung_Autoupdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Neu___________________________() As String
            Get
                Return CType(Me("Neu___________________________"),String)
            End Get
            Set
                Me("Neu___________________________") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Am Wochenende/Ferien|Weekend/Holiday|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WE_Ferien() As String
            Get
                Return CType(Me("Beschriftung_WE_Ferien"),String)
            End Get
            Set
                Me("Beschriftung_WE_Ferien") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bewertet|valuated|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_eingeschaltet() As String
            Get
                Return CType(Me("Beschriftung_eingeschaltet"),String)
            End Get
            Set
                Me("Beschriftung_eingeschaltet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nicht bewertet|not valuated|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_ausgeschaltet() As String
            Get
                Return CType(Me("Beschriftung_ausgeschaltet"),String)
            End Get
            Set
                Me("Beschriftung_ausgeschaltet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anzahl der Sitzplätze fehlt.|Number of seats is missing|3|4|5|6|7|8|")>  _
        Public Property Meldung_Anzahl_Sitzplaetze_fehlt() As String
            Get
                Return CType(Me("Meldung_Anzahl_Sitzplaetze_fehlt"),String)
            End Get
            Set
                Me("Meldung_Anzahl_Sitzplaetze_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlass der Berechnung|Cause of  Calculation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anlass_der_Berechnung() As String
            Get
                Return CType(Me("Beschriftung_Anlass_der_Berechnung"),String)
            End Get
            Set
                Me("Beschriftung_Anlass_der_Berechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergie vorhanden|Primary Energy available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Primaerenergie_vorh() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergie_vorh"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergie_vorh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Primärenergie zulässig|Primary Energy permissible|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Primaerenergie_zul() As String
            Get
                Return CType(Me("Beschriftung_Primaerenergie_zul"),String)
            End Get
            Set
                Me("Beschriftung_Primaerenergie_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Personen|Number of Persons|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_1() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_1"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Beschäftigte|Number of Employees|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_2() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_2"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Betten|Number of Beds|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_3() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_3"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Sitzplätze|Number of Seats|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_4() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_4"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Menü|Number of Menus|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_5() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_5"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_5") = value
            End Set
        End Property
        
    End Class
End Namespace
