Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
#Region "Anwendungseinstellungen"
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Charakteristische Angaben zur Ermittlung der Leitungslängen")>  _
        Public Property Beschriftung_Charakteristische_Angaben_Leitungslaengen() As String
            Get
                Return CType(Me("Beschriftung_Charakteristische_Angaben_Leitungslaengen"),String)
            End Get
            Set
                Me("Beschriftung_Charakteristische_Angaben_Leitungslaengen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Über Gesamtgebäude ermitteln")>  _
        Public Property Beschriftung_Charakteristische_ueber_Gebaeude() As String
            Get
                Return CType(Me("Beschriftung_Charakteristische_ueber_Gebaeude"),String)
            End Get
            Set
                Me("Beschriftung_Charakteristische_ueber_Gebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beleuchtung mit verlustarmen Vorschaltgerät und stabförmiger Leuchtstofflampe")>  _
        Public Property Referenzanlage_Beleuchtung_1_2009() As String
            Get
                Return CType(Me("Referenzanlage_Beleuchtung_1_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Beleuchtung_1_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Brennwertkessel (verbessert), Heizöl EL, Aufstellung außerhalb de"& _ 
            "r thermischen Hülle / Wärmeverteilung: Zweirohrnetz, außenliegende Verteilleitung"& _ 
            "en im unbeheiztem Bereich, innenliegende Steigstränge, innenliegende Anbindeleitu"& _ 
            "ngen, Systemtemperatur 55/45 °C, hydraulisch abgeglichen, Pumpe auf Bedarf ausgel"& _ 
            "egt, Pumpe mit intermittierender Betrieb. Wärmeübergabe: Raumhöhe <= 4 m freie He"& _ 
            "izflächen an der Außenwand mit Glasfläche mit Strahlungsschutz, P-Regler (1K)")>  _
        Public Property Referenzanlage_Heizung_1_2009() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_1_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_1_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Brennwertkessel (verbessert), Heizöl EL, Aufstellung außerhalb de"& _ 
            "r thermischen Hülle / Wärmeverteilung: Zweirohrnetz, außenliegende Verteilleitung"& _ 
            "en im unbeheiztem Bereich, innenliegende Steigstränge, innenliegende Anbindeleitu"& _ 
            "ngen, Systemtemperatur 55/45 °C, hydraulisch abgeglichen, Pumpe auf Bedarf ausgel"& _ 
            "egt, Pumpe mit intermittierender Betrieb. Wärmeübergabe: Raumhöhe > 4 m Warmwass"& _ 
            "er-Deckenstrahlplatten, P-Regler (1K)")>  _
        Public Property Referenzanlage_Heizung_2_2009() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_2_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_2_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umluftheizung")>  _
        Public Property Referenzanlage_Heizung_3_2009() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_3_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_3_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RLT Heizung")>  _
        Public Property Referenzanlage_Heizung_4_2009() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_4_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_4_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: gemeinsame Wärmeerzeugung mit Heizung und Solaranlage / Wärmespei"& _ 
            "cherung: indirekt beheizter Speicher (stehend), Aufstellung außerhalb der therm"& _ 
            "ischen Hülle / Wärmeverteilung: mit Zirkulation, Pumpe auf Bedarf ausgelegt.")>  _
        Public Property Referenzanlage_Warmwasser_1_2009() As String
            Get
                Return CType(Me("Referenzanlage_Warmwasser_1_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Warmwasser_1_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("elektrischer Durchlauferhitzer, eine Zapfstelle pro Gerät.")>  _
        Public Property Referenzanlage_Warmwasser_2_2009() As String
            Get
                Return CType(Me("Referenzanlage_Warmwasser_2_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Warmwasser_2_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftanlage")>  _
        Public Property Referenzanlage_Lueftung_1_2009() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_1_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_1_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage ohne Nachheiz- und Kühlfunktionen")>  _
        Public Property Referenzanlage_Lueftung_2_2009() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_2_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_2_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage mit geregelter Luftkonditionierung ohne Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_3_2009() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_3_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_3_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage mit geregelter Luftkonditionierung mit Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_4_2009() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_4_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_4_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine (Luftgekühlt), Kolben-/Scrollverdichter mehrstufig schaltb"& _ 
            "ar, Kältemittel R134a, Brüstungsgerät. (Wenn" & ChrW(160) & "die" & ChrW(160) & "EnEV" & ChrW(160) & "für" & ChrW(160) & "die" & ChrW(160) & _ 
            "Nutzungsrandbedingung" & ChrW(160) & "eine" & ChrW(160) & "Klimaanlage" & ChrW(160) & "vorsieht)")>  _
        Public Property Referenzanlage_Klima_1_2009() As String
            Get
                Return CType(Me("Referenzanlage_Klima_1_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Klima_1_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Detailwerte Beleuchtung")>  _
        Public Property Beschriftung_Detailwerte_Beleuchtung() As String
            Get
                Return CType(Me("Beschriftung_Detailwerte_Beleuchtung"),String)
            End Get
            Set
                Me("Beschriftung_Detailwerte_Beleuchtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Import")>  _
        Public Property Beschriftung_Import() As String
            Get
                Return CType(Me("Beschriftung_Import"),String)
            End Get
            Set
                Me("Beschriftung_Import") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bruttofläche")>  _
        Public Property Beschriftung_Bruttoflaeche() As String
            Get
                Return CType(Me("Beschriftung_Bruttoflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Bruttoflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nettofläche")>  _
        Public Property Beschriftung_Nettoflaeche() As String
            Get
                Return CType(Me("Beschriftung_Nettoflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Nettoflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Modernisierungszulage")>  _
        Public Property Beschriftung_Modernisierungszulage() As String
            Get
                Return CType(Me("Beschriftung_Modernisierungszulage"),String)
            End Get
            Set
                Me("Beschriftung_Modernisierungszulage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlerer U-Wert (Opak)")>  _
        Public Property Beschriftung_U_Durchschnitt_Opak() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_Opak"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_Opak") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlerer U-Wert (Transparent)")>  _
        Public Property Beschriftung_U_Durchschnitt_Transparent() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_Transparent"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_Transparent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlerer U-Wert")>  _
        Public Property Beschriftung_U_Durchschnitt() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrisch beheizter Wärmeerzeuger (Dezentral)")>  _
        Public Property Beschriftung_Erzeugertyp_62() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_62"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_62") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrisch beheizter Wärmeerzeuger mit separater Speicherung (Zentral)")>  _
        Public Property Beschriftung_Erzeugertyp_63() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_63"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_63") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrisch beheizter Wärmeerzeuger mit integrierter Speicherung (Zentral)")>  _
        Public Property Beschriftung_Erzeugertyp_64() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_64"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_64") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bei ihren Eingaben fehlen notwendige Angaben zur Fläche/Volumen. (Zone ")>  _
        Public Property Beschriftung_Plausibilitaet_Flaeche_Volumen_fehlt() As String
            Get
                Return CType(Me("Beschriftung_Plausibilitaet_Flaeche_Volumen_fehlt"),String)
            End Get
            Set
                Me("Beschriftung_Plausibilitaet_Flaeche_Volumen_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wie wird eine Bauteilschicht eingegeben.")>  _
        Public Property Meldung_Bauteileingabe_1() As String
            Get
                Return CType(Me("Meldung_Bauteileingabe_1"),String)
            End Get
            Set
                Me("Meldung_Bauteileingabe_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1. Schaltfläche -Schicht einfügen- auswählen. ")>  _
        Public Property Meldung_Bauteileingabe_2() As String
            Get
                Return CType(Me("Meldung_Bauteileingabe_2"),String)
            End Get
            Set
                Me("Meldung_Bauteileingabe_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2. Baustoff aus der Datenbank auswählen.")>  _
        Public Property Meldung_Bauteileingabe_3() As String
            Get
                Return CType(Me("Meldung_Bauteileingabe_3"),String)
            End Get
            Set
                Me("Meldung_Bauteileingabe_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3. Die Dicke der Baustoffschicht eingeben.")>  _
        Public Property Meldung_Bauteileingabe_4() As String
            Get
                Return CType(Me("Meldung_Bauteileingabe_4"),String)
            End Get
            Set
                Me("Meldung_Bauteileingabe_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4. Mit der Schaltfläche -Werte einfügen- die Schicht kopieren.")>  _
        Public Property Meldung_Bauteileingabe_5() As String
            Get
                Return CType(Me("Meldung_Bauteileingabe_5"),String)
            End Get
            Set
                Me("Meldung_Bauteileingabe_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung")>  _
        Public Property Beschriftung_Anforderung() As String
            Get
                Return CType(Me("Beschriftung_Anforderung"),String)
            End Get
            Set
                Me("Beschriftung_Anforderung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anwenden")>  _
        Public Property Beschriftung_Anwenden() As String
            Get
                Return CType(Me("Beschriftung_Anwenden"),String)
            End Get
            Set
                Me("Beschriftung_Anwenden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keine Übergabe, da sich in der Zone der Erzeuger befindet.")>  _
        Public Property Beschriftung_Uebergabe_nicht_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_nicht_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_nicht_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausdruck ohne Glaserdiagram")>  _
        Public Property Beschriftung_ohne_Glaserdiagram() As String
            Get
                Return CType(Me("Beschriftung_ohne_Glaserdiagram"),String)
            End Get
            Set
                Me("Beschriftung_ohne_Glaserdiagram") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 55 wird erfüllt. (Neubau)")>  _
        Public Property Beschriftung_Bewertung_KfW55_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW55_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW55_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 70 wird erfüllt. (Neubau)")>  _
        Public Property Beschriftung_Bewertung_KfW70_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW70_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW70_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen eines Effizienzgebäudes werden nicht erfüllt.")>  _
        Public Property Beschriftung_Bewertung_KfW_nicht_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW_nicht_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW_nicht_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderprogramm KfW-Effizienzgebäude")>  _
        Public Property Beschriftung_KfW_Effizienzgebaeude() As String
            Get
                Return CType(Me("Beschriftung_KfW_Effizienzgebaeude"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Effizienzgebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tageslicht versorgter Bereich")>  _
        Public Property Beschriftung_Tageslichtbereich_ATL() As String
            Get
                Return CType(Me("Beschriftung_Tageslichtbereich_ATL"),String)
            End Get
            Set
                Me("Beschriftung_Tageslichtbereich_ATL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nicht mit Tageslicht versorgter Bereich")>  _
        Public Property Beschriftung_Tageslichtbereich_AKTL() As String
            Get
                Return CType(Me("Beschriftung_Tageslichtbereich_AKTL"),String)
            End Get
            Set
                Me("Beschriftung_Tageslichtbereich_AKTL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Testlizenz")>  _
        Public Property Menue_Testlizenz() As String
            Get
                Return CType(Me("Menue_Testlizenz"),String)
            End Get
            Set
                Me("Menue_Testlizenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Testlizenz")>  _
        Public Property Beschriftung_Testlizenz() As String
            Get
                Return CType(Me("Beschriftung_Testlizenz"),String)
            End Get
            Set
                Me("Beschriftung_Testlizenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lizenzcode")>  _
        Public Property Beschriftung_Lizenzcode() As String
            Get
                Return CType(Me("Beschriftung_Lizenzcode"),String)
            End Get
            Set
                Me("Beschriftung_Lizenzcode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Es wurden keine Probleme festgestellt.")>  _
        Public Property Meldung_keine_Probleme() As String
            Get
                Return CType(Me("Meldung_keine_Probleme"),String)
            End Get
            Set
                Me("Meldung_keine_Probleme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plausibilitätsprüfung")>  _
        Public Property Meldung_Plausibilitätspruefung() As String
            Get
                Return CType(Me("Meldung_Plausibilitätspruefung"),String)
            End Get
            Set
                Me("Meldung_Plausibilitätspruefung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie das Bruttovolumen ein. (Allgemeines/Randbedingungen)")>  _
        Public Property Meldung_kein_Bruttovolumen() As String
            Get
                Return CType(Me("Meldung_kein_Bruttovolumen"),String)
            End Get
            Set
                Me("Meldung_kein_Bruttovolumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie den Sohlen/Kellerumfang ein. (Allgemeines/Randbedingungen)")>  _
        Public Property Meldung_kein_Sohlenumfang() As String
            Get
                Return CType(Me("Meldung_kein_Sohlenumfang"),String)
            End Get
            Set
                Me("Meldung_kein_Sohlenumfang") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Werte einfügen")>  _
        Public Property Beschriftung_Werte_einfuegen() As String
            Get
                Return CType(Me("Beschriftung_Werte_einfuegen"),String)
            End Get
            Set
                Me("Beschriftung_Werte_einfuegen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilübersicht")>  _
        Public Property Beschriftung_Bauteiluebersicht() As String
            Get
                Return CType(Me("Beschriftung_Bauteiluebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Bauteiluebersicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel - vor 1978")>  _
        Public Property Beschriftung_Erzeugertyp_30() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_30"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_30") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel - 1978 bis 1994")>  _
        Public Property Beschriftung_Erzeugertyp_31() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_31"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_31") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gas-Spezial-Heizkessel - nach 1994")>  _
        Public Property Beschriftung_Erzeugertyp_32() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_32"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_32") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel - vor 1978")>  _
        Public Property Beschriftung_Erzeugertyp_33() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_33"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_33") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel - 1978 bis 1986")>  _
        Public Property Beschriftung_Erzeugertyp_34() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_34"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_34") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel - 1987 bis 1994")>  _
        Public Property Beschriftung_Erzeugertyp_35() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_35"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_35") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel - nach 1994")>  _
        Public Property Beschriftung_Erzeugertyp_36() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_36"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_36") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel mit Brennertausch - vor 1978")>  _
        Public Property Beschriftung_Erzeugertyp_37() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_37"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_37") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel mit Brennertausch - 1978 bis 1994")>  _
        Public Property Beschriftung_Erzeugertyp_38() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_38"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_38") = value
            End Set
        End Property
        
#End Region
    End Class
End Namespace
