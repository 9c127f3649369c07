Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

#Region "Anlageneingabe"
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem mit Abluft-Zuluft/Wasser-Wärmepumpe und Wärmeübertrager (A 2.5)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_9() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_9"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung mit Abluft-Zuluft-Wärmepumpe, ohne Wärmeübertrager, ohne Umluft (A 3.1.1)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_10() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_10"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung mit Abluft-Zuluft-Wärmepumpe, mit Wärmeübertrager, ohne Umluft (A" & _ 
            " 3.1.2)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_11() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_11"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung mit Abluft-Zuluft-Wärmepumpe, mit Wärmeübertrager, mit Umluft (A 3" & _ 
            ".1.3)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_12() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_12"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lüftungsanlage ist bedarfsgeführt")>  _
        Public Property Beschriftung_Lueftungsanlage_bedarfsgefuehrt() As String
            Get
                Return CType(Me("Beschriftung_Lueftungsanlage_bedarfsgefuehrt"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungsanlage_bedarfsgefuehrt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ventilatortyp")>  _
        Public Property Beschriftung_Ventilatortyp() As String
            Get
                Return CType(Me("Beschriftung_Ventilatortyp"),String)
            End Get
            Set
                Me("Beschriftung_Ventilatortyp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art")>  _
        Public Property Beschriftung_Art() As String
            Get
                Return CType(Me("Beschriftung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("zentral")>  _
        Public Property Beschriftung_WLA_1_Art_1() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dezentral")>  _
        Public Property Beschriftung_WLA_1_Art_2() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AC")>  _
        Public Property Beschriftung_WLA_1_AC() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_AC"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_AC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DC")>  _
        Public Property Beschriftung_WLA_1_DC() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_DC"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_DC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis 1999")>  _
        Public Property Beschriftung_WLA_1_Baujahr_1() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_Baujahr_1"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_Baujahr_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ab 1999")>  _
        Public Property Beschriftung_WLA_1_Baujahr_2() As String
            Get
                Return CType(Me("Beschriftung_WLA_1_Baujahr_2"),String)
            End Get
            Set
                Me("Beschriftung_WLA_1_Baujahr_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Korrekturfläche")>  _
        Public Property Beschriftung_Korrekturflaeche() As String
            Get
                Return CType(Me("Beschriftung_Korrekturflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Korrekturflaeche") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("(nur für Mittelwert des Wärmedurchgangskoeffizienten)")>  _
        Public Property Beschriftung_Korrekturflaeche_Hinweis() As String
            Get
                Return CType(Me("Beschriftung_Korrekturflaeche_Hinweis"),String)
            End Get
            Set
                Me("Beschriftung_Korrekturflaeche_Hinweis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strom aus erneuerbaren Energien")>  _
        Public Property Beschriftung_erneuerbarer_Strom() As String
            Get
                Return CType(Me("Beschriftung_erneuerbarer_Strom"),String)
            End Get
            Set
                Me("Beschriftung_erneuerbarer_Strom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dokumente")>  _
        Public Property Beschriftung_Dokumente() As String
            Get
                Return CType(Me("Beschriftung_Dokumente"),String)
            End Get
            Set
                Me("Beschriftung_Dokumente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plausibilitätsprüfung")>  _
        Public Property Beschriftung_Plausibilitaetspruefung() As String
            Get
                Return CType(Me("Beschriftung_Plausibilitaetspruefung"),String)
            End Get
            Set
                Me("Beschriftung_Plausibilitaetspruefung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bis zu 2 WE mit beheiztem Keller")>  _
        Public Property Beschriftung_2WE_beh_Keller() As String
            Get
                Return CType(Me("Beschriftung_2WE_beh_Keller"),String)
            End Get
            Set
                Me("Beschriftung_2WE_beh_Keller") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flächen/Volumen gemäß GEG")>  _
        Public Property Beschriftung_Flaechen_Volumen_nach_EnEV() As String
            Get
                Return CType(Me("Beschriftung_Flaechen_Volumen_nach_EnEV"),String)
            End Get
            Set
                Me("Beschriftung_Flaechen_Volumen_nach_EnEV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Förderbedingungen")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderprogramm KfW Effizienzhaus (10.2009 - 06.2010)")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_0() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_0"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderprogramm KfW Effizienzhaus (07.2010 - 05.2013)")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_1() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_1"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 40 wird erfüllt. (Neubau)")>  _
        Public Property Beschriftung_Bewertung_KfW40_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW40_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW40_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 55 wird erfüllt. (Sanierung)")>  _
        Public Property Beschriftung_Bewertung_KfW55_Sanieren_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW55_Sanieren_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW55_Sanieren_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 70 wird erfüllt. (Sanierung)")>  _
        Public Property Beschriftung_Bewertung_KfW70_Sanieren_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW70_Sanieren_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW70_Sanieren_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzfenster")>  _
        Public Property Beschriftung_Referenzfenster() As String
            Get
                Return CType(Me("Beschriftung_Referenzfenster"),String)
            End Get
            Set
                Me("Beschriftung_Referenzfenster") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzbauteile")>  _
        Public Property Beschriftung_Referenzbauteile() As String
            Get
                Return CType(Me("Beschriftung_Referenzbauteile"),String)
            End Get
            Set
                Me("Beschriftung_Referenzbauteile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Details")>  _
        Public Property Beschriftung_Details() As String
            Get
                Return CType(Me("Beschriftung_Details"),String)
            End Get
            Set
                Me("Beschriftung_Details") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pumpenlaufzeit")>  _
        Public Property Beschriftung_Pumpenlaufzeit() As String
            Get
                Return CType(Me("Beschriftung_Pumpenlaufzeit"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenlaufzeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leistungsaufnahme Pumpe")>  _
        Public Property Beschriftung_PumpenLeistungsaufnahme() As String
            Get
                Return CType(Me("Beschriftung_PumpenLeistungsaufnahme"),String)
            End Get
            Set
                Me("Beschriftung_PumpenLeistungsaufnahme") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stichleitung")>  _
        Public Property Beschriftung_Stichleitung() As String
            Get
                Return CType(Me("Beschriftung_Stichleitung"),String)
            End Get
            Set
                Me("Beschriftung_Stichleitung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Angefallener Strom")>  _
        Public Property Beschriftung_Angefallener_Strom() As String
            Get
                Return CType(Me("Beschriftung_Angefallener_Strom"),String)
            End Get
            Set
                Me("Beschriftung_Angefallener_Strom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugter Strom")>  _
        Public Property Beschriftung_Erzeugter_Strom() As String
            Get
                Return CType(Me("Beschriftung_Erzeugter_Strom"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugter_Strom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anrechenbarer Strom")>  _
        Public Property Beschriftung_Anrechenbarer_Strom() As String
            Get
                Return CType(Me("Beschriftung_Anrechenbarer_Strom"),String)
            End Get
            Set
                Me("Beschriftung_Anrechenbarer_Strom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strom aus erneuerbaren Energien")>  _
        Public Property Beschriftung_Strom_aus_erneuerbaren_Energien() As String
            Get
                Return CType(Me("Beschriftung_Strom_aus_erneuerbaren_Energien"),String)
            End Get
            Set
                Me("Beschriftung_Strom_aus_erneuerbaren_Energien") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unbelüftete Module")>  _
        Public Property Beschriftung_Gebaeudeintegration_0() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeintegration_0"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeintegration_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mäßig belüftete Module")>  _
        Public Property Beschriftung_Gebaeudeintegration_1() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeintegration_1"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeintegration_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stark belüftete Module")>  _
        Public Property Beschriftung_Gebaeudeintegration_2() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeintegration_2"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeintegration_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Produktdaten Modul")>  _
        Public Property Beschriftung_Produktdaten_Modul() As String
            Get
                Return CType(Me("Beschriftung_Produktdaten_Modul"),String)
            End Get
            Set
                Me("Beschriftung_Produktdaten_Modul") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Installation der Module")>  _
        Public Property Beschriftung_Installation_Modul() As String
            Get
                Return CType(Me("Beschriftung_Installation_Modul"),String)
            End Get
            Set
                Me("Beschriftung_Installation_Modul") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Module")>  _
        Public Property Beschriftung_Anzahl_Module() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Module"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Module") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fläche pro Modul")>  _
        Public Property Beschriftung_Flaeche_Modul() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Modul"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Modul") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Peakleistung pro Modul")>  _
        Public Property Beschriftung_Peakleistung_Modul() As String
            Get
                Return CType(Me("Beschriftung_Peakleistung_Modul"),String)
            End Get
            Set
                Me("Beschriftung_Peakleistung_Modul") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Gebäudeintegration")>  _
        Public Property Beschriftung_Gebaeudeintegration() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeintegration"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeintegration") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Photovoltaikanlage verwenden")>  _
        Public Property Beschriftung_Photovoltaikanlage_verwenden() As String
            Get
                Return CType(Me("Beschriftung_Photovoltaikanlage_verwenden"),String)
            End Get
            Set
                Me("Beschriftung_Photovoltaikanlage_verwenden") = value
            End Set
        End Property

#End Region

#Region "US Anforderungsnachweis"
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilverfahren")>  _
        Public Property Beschriftung_Bauteilnachweis() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Änderung von Außenbauteilen")>  _
        Public Property Beschriftung_Aenderung_Bauteil() As String
            Get
                Return CType(Me("Beschriftung_Aenderung_Bauteil"),String)
            End Get
            Set
                Me("Beschriftung_Aenderung_Bauteil") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil nicht berücksichtigen")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_0() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_0"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Das Bauteil wird ersetzt oder erstmalig eingebaut.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_1() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_1"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anbringen von Bekleidungen (Platten oder plattenartigen Bauteile) an der Auße"& _ 
            "nseite der Wand.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_2() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_2"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anbringen von Verschalungen oder Vorsatzschalen an der Außenseite der Wand.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_3() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_3"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anbringen von Dämmschichten an der Außenseite der Wand.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_4() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_4"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erneuerung des Außenputzes einer bestehenden Wand.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_5() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_5"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_6() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_6"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_7() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_7"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_8() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_8"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_9() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_9"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis (GEG § 48)")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_5() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_5"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster - Das Bauteil wird ersetzt oder erstmalig eingebaut.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_11() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_11"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster - Es werden zusätzliche Vor- oder Innenfenster eingebaut.")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_12() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_12"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_12") = value
            End Set
        End Property
#End Region
    End Class
End Namespace
