Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an den Primärenergiebedarf eines Effizienzgebäude werden erfüll"& _ 
            "t.")>  _
        Public Property Beschriftung_Bewertung_EH_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_EH_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_EH_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an den Primärenergiebedarf eines Effizienzgebäude werden nicht"& _ 
            " erfüllt.")>  _
        Public Property Beschriftung_Bewertung_EH_nicht_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_EH_nicht_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_EH_nicht_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 85 (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_85_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_85_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_85_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 85 und EE-Klasse (Sanierung) werden er"& _ 
            "füllt.")>  _
        Public Property Beschriftung_EH_85_EE_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_85_EE_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_85_EE_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 85 und NH-Klasse (Sanierung) werden er"& _ 
            "füllt.")>  _
        Public Property Beschriftung_EH_85_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_85_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_85_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ein Effizienzgebäude 85 und EE-Klasse und NH-Klasse (Sanier"& _ 
            "ung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_85_EE_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_85_EE_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_85_EE_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlerer U-Wert (KfW Effizienzgebäude)")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 100 Bauteil (Opak) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_100_Opake_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_100_Opake_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_100_Opake_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 70 Bauteil (Opak) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_70_Opake_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_70_Opake_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_70_Opake_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 55 Bauteil (Opak) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_55_Opake_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_55_Opake_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_55_Opake_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 40 Bauteil (Opak) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_40_Opake_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_40_Opake_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_40_Opake_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 100 Bauteil (Transparent) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_100_Transparent_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_100_Transparent_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_100_Transparent_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 70 Bauteil (Transparent) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_70_Transparent_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_70_Transparent_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_70_Transparent_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 55 Bauteil (Transparent) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_55_Transparent_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_55_Transparent_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_55_Transparent_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 40 Bauteil (Transparent) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_40_Transparent_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_40_Transparent_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_40_Transparent_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 100 Bauteil (Glasdächer, Lichtbänder, Lichtkuppeln, Türen/Tore) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_100_Lichtband_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_100_Lichtband_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_100_Lichtband_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 70 Bauteil (Glasdächer, Lichtbänder, Lichtkuppeln, Türen/Tore) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_70_Lichtband_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_70_Lichtband_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_70_Lichtband_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 55 Bauteil (Glasdächer, Lichtbänder, Lichtkuppeln, Türen/Tore) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_55_Lichtband_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_55_Lichtband_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_55_Lichtband_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 40 Bauteil (Glasdächer, Lichtbänder, Lichtkuppeln, Türen/Tore) - zul.")>  _
        Public Property Beschriftung_U_Durchschnitt_KfW_40_Lichtband_zul() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_KfW_40_Lichtband_zul"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_KfW_40_Lichtband_zul") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausdruck ohne Grafik")>  _
        Public Property Beschriftung_ohne_Grafik() As String
            Get
                Return CType(Me("Beschriftung_ohne_Grafik"),String)
            End Get
            Set
                Me("Beschriftung_ohne_Grafik") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beleuchtung mit verlustarmen Vorschaltgerät und stabförmiger Leuchtstofflampe")>  _
        Public Property Referenzanlage_Beleuchtung_1_2020() As String
            Get
                Return CType(Me("Referenzanlage_Beleuchtung_1_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Beleuchtung_1_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Brennwertkessel (verbessert), Erdgas, Aufstellung außerhalb der the"& _ 
            "rmischen Hülle / Wärmeverteilung: Zweirohrnetz, außenliegende Verteilleitungen i"& _ 
            "m unbeheiztem Bereich, innenliegende Steigstränge, innenliegende Anbindeleitunge"& _ 
            "n, Systemtemperatur 55/45 °C, hydraulisch abgeglichen, Pumpe auf Bedarf ausgeleg"& _ 
            "t, Pumpe mit intermittierender Betrieb. Wärmeübergabe: Raumhöhe <= 4 m freie Heiz"& _ 
            "flächen an der Außenwand mit Glasfläche mit Strahlungsschutz, P-Regler (1K)")>  _
        Public Property Referenzanlage_Heizung_1_2020() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_1_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_1_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Brennwertkessel (verbessert), Erdgas, Aufstellung außerhalb der th"& _ 
            "ermischen Hülle / Wärmeverteilung: Zweirohrnetz, außenliegende Verteilleitungen "& _ 
            "im unbeheiztem Bereich, innenliegende Steigstränge, innenliegende Anbindeleitung"& _ 
            "en, Systemtemperatur 55/45 °C, hydraulisch abgeglichen, Pumpe auf Bedarf ausgele"& _ 
            "gt, Pumpe mit intermittierender Betrieb. Wärmeübergabe: Raumhöhe > 4 m Warmwasse"& _ 
            "r-Deckenstrahlplatten, P-Regler (1K)")>  _
        Public Property Referenzanlage_Heizung_2_2020() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_2_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_2_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umluftheizung")>  _
        Public Property Referenzanlage_Heizung_3_2020() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_3_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_3_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RLT Heizung")>  _
        Public Property Referenzanlage_Heizung_4_2020() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_4_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_4_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: Dezentraler Warmlufterzeuger, Erdgas, 70/55°C, Verteilung: keine Ve"& _ 
            "rteilung, Wärmeübergabe: Raumhöhe > 4 m, Hallenheizung, direktes System, P-Regle"& _ 
            "r (1K)")>  _
        Public Property Referenzanlage_Heizung_5_2020() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_5_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_5_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kompressionskältemaschine (Luftgekühlt), Kolben-/Scrollverdichter mehrstufig scha"& _ 
            "ltbar, Kältemittel R134a, Brüstungsgerät. (Wenn" & ChrW(&HA0) & "die" & ChrW(&HA0) & "EnEV" & ChrW(&HA0) & "für" & ChrW(&HA0) & "d"& _ 
            "ie" & ChrW(&HA0) & "Nutzungsrandbedingung" & ChrW(&HA0) & "eine" & ChrW(&HA0) & "Klimaanlage" & ChrW(&HA0) & "vorsieht)")>  _
        Public Property Referenzanlage_Klima_1_2020() As String
            Get
                Return CType(Me("Referenzanlage_Klima_1_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Klima_1_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftanlage")>  _
        Public Property Referenzanlage_Lueftung_1_2020() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_1_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_1_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage ohne Nachheiz- und Kühlfunktionen")>  _
        Public Property Referenzanlage_Lueftung_2_2020() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_2_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_2_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage mit geregelter Luftkonditionierung ohne Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_3_2020() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_3_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_3_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftanlage mit geregelter Luftkonditionierung mit Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_4_2020() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_4_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_4_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nur-Luft-Klimaanlage als Variabel-Volumenstrom-System ohne Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_5_2020() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_5_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_5_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nur-Luft-Klimaanlage als Variabel-Volumenstrom-System mit Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_6_2020() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_6_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_6_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger: gemeinsame Wärmeerzeugung mit Heizung und Solaranlage / Wärmespeich"& _ 
            "erung: indirekt beheizter Speicher (stehend), Aufstellung außerhalb der thermisc"& _ 
            "hen Hülle / Wärmeverteilung: mit Zirkulation, Pumpe auf Bedarf ausgelegt.")>  _
        Public Property Referenzanlage_Warmwasser_1_2020() As String
            Get
                Return CType(Me("Referenzanlage_Warmwasser_1_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Warmwasser_1_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("elektrischer Durchlauferhitzer, eine Zapfstelle pro Gerät.")>  _
        Public Property Referenzanlage_Warmwasser_2_2020() As String
            Get
                Return CType(Me("Referenzanlage_Warmwasser_2_2020"),String)
            End Get
            Set
                Me("Referenzanlage_Warmwasser_2_2020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung EE-Klassen (BEG)")>  _
        Public Property Beschriftung_EE_Klassen() As String
            Get
                Return CType(Me("Beschriftung_EE_Klassen"),String)
            End Get
            Set
                Me("Beschriftung_EE_Klassen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Von außen zugeführte Endenergie")>  _
        Public Property Beschriftung_zugefuehrte_Endenergie() As String
            Get
                Return CType(Me("Beschriftung_zugefuehrte_Endenergie"),String)
            End Get
            Set
                Me("Beschriftung_zugefuehrte_Endenergie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unterer Gebaeudeabschluss")>  _
        Public Property Beschriftung_Unterer_Gebaeudeabschluss() As String
            Get
                Return CType(Me("Beschriftung_Unterer_Gebaeudeabschluss"),String)
            End Get
            Set
                Me("Beschriftung_Unterer_Gebaeudeabschluss") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung nach DIN EN ISO 13370 durchführen.")>  _
        Public Property Beschriftung_DIN13370_durchfuehren() As String
            Get
                Return CType(Me("Beschriftung_DIN13370_durchfuehren"),String)
            End Get
            Set
                Me("Beschriftung_DIN13370_durchfuehren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erweiterung und Ausbau (GEG § 51)")>  _
        Public Property Beschriftung_Gebaeudetyp_5() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_5"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis (GEG § 48)")>  _
        Public Property Beschriftung_Gebaeudetyp_6() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_6"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden nicht erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden nicht erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden nicht erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen werden nicht erfüllt.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Grenzwerte gelten für das Gesamtgebäude")>  _
        Public Property Beschriftung_U_Durchschnitt_Betrachtung_1() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_Betrachtung_1"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_Betrachtung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Grenzwerte gelten für jede Zone")>  _
        Public Property Beschriftung_U_Durchschnitt_Betrachtung_2() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_Betrachtung_2"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_Betrachtung_2") = value
            End Set
        End Property
        
    End Class
End Namespace
