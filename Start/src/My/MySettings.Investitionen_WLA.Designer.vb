Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsekessel mit Brennertausch - nach 1994")>  _
        Public Property Beschriftung_Erzeugertyp_39() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_39"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_39") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gemäß EnEV darf eine WRG nur angerechnet werden, wenn gleichzeitig eine Dichth"& _ 
            "eitsprüfung durchgeführt wird.")>  _
        Public Property Meldung_WRG_Dichtheitspruefung() As String
            Get
                Return CType(Me("Meldung_WRG_Dichtheitspruefung"),String)
            End Get
            Set
                Me("Meldung_WRG_Dichtheitspruefung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CAD Import")>  _
        Public Property Beschriftung_CAD_Import() As String
            Get
                Return CType(Me("Beschriftung_CAD_Import"),String)
            End Get
            Set
                Me("Beschriftung_CAD_Import") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 85 wird erfüllt. (Neubau)")>  _
        Public Property Beschriftung_Bewertung_KfW85_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW85_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW85_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 130 wird erfüllt. (Sanierung)")>  _
        Public Property Beschriftung_Bewertung_KfW130_Sanieren_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW130_Sanieren_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW130_Sanieren_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 115 wird erfüllt. (Sanierung)")>  _
        Public Property Beschriftung_Bewertung_KfW115_Sanieren_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW115_Sanieren_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW115_Sanieren_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 100 wird erfüllt. (Sanierung)")>  _
        Public Property Beschriftung_Bewertung_KfW100_Sanieren_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW100_Sanieren_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW100_Sanieren_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung Effezienzgebäude 85 wird erfüllt. (Sanierung)")>  _
        Public Property Beschriftung_Bewertung_KfW85_Sanieren_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_KfW85_Sanieren_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_KfW85_Sanieren_erfuellt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erneuerbare Energien")>  _
        Public Property Beschriftung_Erneuerbare_Energien() As String
            Get
                Return CType(Me("Beschriftung_Erneuerbare_Energien"),String)
            End Get
            Set
                Me("Beschriftung_Erneuerbare_Energien") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sommerlicher Wärmeschutz eingehalten (bei Neubau)")>  _
        Public Property Beschriftung_Sommerlicher_WS_eingehalten() As String
            Get
                Return CType(Me("Beschriftung_Sommerlicher_WS_eingehalten"),String)
            End Get
            Set
                Me("Beschriftung_Sommerlicher_WS_eingehalten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieausweis erzeugen")>  _
        Public Property Beschriftung_Energieausweis_erzeugen() As String
            Get
                Return CType(Me("Beschriftung_Energieausweis_erzeugen"),String)
            End Get
            Set
                Me("Beschriftung_Energieausweis_erzeugen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leistungsaufnahme der Solepumpe/Wasserpumpe")>  _
        Public Property Beschriftung_WP_Leistungsaufnahme() As String
            Get
                Return CType(Me("Beschriftung_WP_Leistungsaufnahme"),String)
            End Get
            Set
                Me("Beschriftung_WP_Leistungsaufnahme") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Freischalten")>  _
        Public Property Beschriftung_Freischalten() As String
            Get
                Return CType(Me("Beschriftung_Freischalten"),String)
            End Get
            Set
                Me("Beschriftung_Freischalten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Benutzername")>  _
        Public Property Beschriftung_Benutzername() As String
            Get
                Return CType(Me("Beschriftung_Benutzername"),String)
            End Get
            Set
                Me("Beschriftung_Benutzername") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lizenznummer")>  _
        Public Property Beschriftung_Lizenznummer() As String
            Get
                Return CType(Me("Beschriftung_Lizenznummer"),String)
            End Get
            Set
                Me("Beschriftung_Lizenznummer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dem Energieausweis sind zusätzliche Informationen beigefügt.")>  _
        Public Property Beschriftung_Weitere_Informationen() As String
            Get
                Return CType(Me("Beschriftung_Weitere_Informationen"),String)
            End Get
            Set
                Me("Beschriftung_Weitere_Informationen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Geschosshöhe ist zu gering. (Allgemeines/Randbedingungen)")>  _
        Public Property Meldung_Geschosshoehe_gering() As String
            Get
                Return CType(Me("Meldung_Geschosshoehe_gering"),String)
            End Get
            Set
                Me("Meldung_Geschosshoehe_gering") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flächenheizung")>  _
        Public Property Beschriftung_Waermepumpe_Warmeverteilsystem_1() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Warmeverteilsystem_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Warmeverteilsystem_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Konvektoren/Radiatoren ohne Pufferspeicher")>  _
        Public Property Beschriftung_Waermepumpe_Warmeverteilsystem_2() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Warmeverteilsystem_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Warmeverteilsystem_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("leicht|light|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_1() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("schwer|heavy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_2() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Äquivalenter Wassergehalt|equivalent humidity ratio|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Wassergehalt() As String
            Get
                Return CType(Me("Beschriftung_WP_Wassergehalt"),String)
            End Get
            Set
                Me("Beschriftung_WP_Wassergehalt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pufferspeicher integriert|integrated buffer vessel|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_WP_Pufferspeicher() As String
            Get
                Return CType(Me("Beschriftung_WP_Pufferspeicher"),String)
            End Get
            Set
                Me("Beschriftung_WP_Pufferspeicher") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unterschrift/ ggf. Stempel")>  _
        Public Property Beschriftung_Unterschrift_Stempel() As String
            Get
                Return CType(Me("Beschriftung_Unterschrift_Stempel"),String)
            End Get
            Set
                Me("Beschriftung_Unterschrift_Stempel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Manuelle Gebäudedaten")>  _
        Public Property Beschriftung_Manuelle_Gebaeudedaten() As String
            Get
                Return CType(Me("Beschriftung_Manuelle_Gebaeudedaten"),String)
            End Get
            Set
                Me("Beschriftung_Manuelle_Gebaeudedaten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Trinkwasserwärmebedarf")>  _
        Public Property Beschriftung_Trinkwasserwaermebedarf() As String
            Get
                Return CType(Me("Beschriftung_Trinkwasserwaermebedarf"),String)
            End Get
            Set
                Me("Beschriftung_Trinkwasserwaermebedarf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht der Investitionen")>  _
        Public Property Beschriftung_Uebersicht_Investitionen() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Investitionen"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Investitionen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtinvestitionskosten")>  _
        Public Property Beschriftung_Gesamtinvestitionskosten() As String
            Get
                Return CType(Me("Beschriftung_Gesamtinvestitionskosten"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtinvestitionskosten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kosten")>  _
        Public Property Beschriftung_Kosten() As String
            Get
                Return CType(Me("Beschriftung_Kosten"),String)
            End Get
            Set
                Me("Beschriftung_Kosten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Position")>  _
        Public Property Beschriftung_Position() As String
            Get
                Return CType(Me("Beschriftung_Position"),String)
            End Get
            Set
                Me("Beschriftung_Position") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diese Position ist bereits geöffnet!")>  _
        Public Property Meldung_Position_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_Position_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_Position_ist_Geoeffnet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Investitionen Allgemeines")>  _
        Public Property Beschriftung_Investitionen_Allgemeines() As String
            Get
                Return CType(Me("Beschriftung_Investitionen_Allgemeines"),String)
            End Get
            Set
                Me("Beschriftung_Investitionen_Allgemeines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Investitionen Positionen")>  _
        Public Property Beschriftung_Investitionen_Positionen() As String
            Get
                Return CType(Me("Beschriftung_Investitionen_Positionen"),String)
            End Get
            Set
                Me("Beschriftung_Investitionen_Positionen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Menge Bauteil")>  _
        Public Property Beschriftung_Menge_Bauteil() As String
            Get
                Return CType(Me("Beschriftung_Menge_Bauteil"),String)
            End Get
            Set
                Me("Beschriftung_Menge_Bauteil") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Menge Zusatz")>  _
        Public Property Beschriftung_Menge_Zusatz() As String
            Get
                Return CType(Me("Beschriftung_Menge_Zusatz"),String)
            End Get
            Set
                Me("Beschriftung_Menge_Zusatz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Menge Gesamt")>  _
        Public Property Beschriftung_Menge_Gesamt() As String
            Get
                Return CType(Me("Beschriftung_Menge_Gesamt"),String)
            End Get
            Set
                Me("Beschriftung_Menge_Gesamt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DIN V 18599")>  _
        Public Property Beschriftung_Berechnungsart_WB_18599() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsart_WB_18599"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsart_WB_18599") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung nach DIN V 4108 / DIN V 4701-10")>  _
        Public Property Beschriftung_Berechnung_nach_4108() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_nach_4108"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_nach_4108") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung nach DIN V 18599")>  _
        Public Property Beschriftung_Berechnung_nach_18599() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_nach_18599"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_nach_18599") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungsverfahren")>  _
        Public Property Beschriftung_Berechnungsverfahren() As String
            Get
                Return CType(Me("Beschriftung_Berechnungsverfahren"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungsverfahren") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einfamilienhaus")>  _
        Public Property Beschriftung_Einfamilienhaus() As String
            Get
                Return CType(Me("Beschriftung_Einfamilienhaus"),String)
            End Get
            Set
                Me("Beschriftung_Einfamilienhaus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mehrfamilienhaus")>  _
        Public Property Beschriftung_Mehrfamilienhaus() As String
            Get
                Return CType(Me("Beschriftung_Mehrfamilienhaus"),String)
            End Get
            Set
                Me("Beschriftung_Mehrfamilienhaus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("tägliche Betriebszeit WLA")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_WLA() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_WLA"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_WLA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("jährliche Betriebstage WLA und Heizung")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_WLA_HZ() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_WLA_HZ"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_WLA_HZ") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nur-Luft-Klimaanlage als Variabel-Volumenstrom-System ohne Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_5_2009() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_5_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_5_2009") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nur-Luft-Klimaanlage als Variabel-Volumenstrom-System mit Befeuchtung")>  _
        Public Property Referenzanlage_Lueftung_6_2009() As String
            Get
                Return CType(Me("Referenzanlage_Lueftung_6_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Lueftung_6_2009") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlerer Anlagenluftwechsel")>  _
        Public Property Beschriftung_mittlerer_Anlagenluftwechsel() As String
            Get
                Return CType(Me("Beschriftung_mittlerer_Anlagenluftwechsel"),String)
            End Get
            Set
                Me("Beschriftung_mittlerer_Anlagenluftwechsel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("nicht bedarfsgeführt")>  _
        Public Property Beschriftung_nicht_bedarfsgefuehrt() As String
            Get
                Return CType(Me("Beschriftung_nicht_bedarfsgefuehrt"),String)
            End Get
            Set
                Me("Beschriftung_nicht_bedarfsgefuehrt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bedarfsgeführt")>  _
        Public Property Beschriftung_bedarfsgefuehrt() As String
            Get
                Return CType(Me("Beschriftung_bedarfsgefuehrt"),String)
            End Get
            Set
                Me("Beschriftung_bedarfsgefuehrt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Achtung: Die DIN Basisdatensätze können nicht geändert werden.")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_DIN_klein() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_DIN_klein"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_DIN_klein") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagentyp")>  _
        Public Property Beschriftung_Anlagentyp() As String
            Get
                Return CType(Me("Beschriftung_Anlagentyp"),String)
            End Get
            Set
                Me("Beschriftung_Anlagentyp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftsystem ohne WRG (A 1.1)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_1() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_1"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abluftsystem mit Abluft-Wasser-Wärmepumpe (A 1.2)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_2() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_2"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem ohne WRG (A 2.1)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_3() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_3"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem mit WRG Zentral (A 2.2.1)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_4() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_4"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem mit WRG Dezentral (A 2.2.2)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_5() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_5"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem mit Abluft-Zuluft-Wärmepumpe, ohne Wärmeübertrager (A 2.3"& _ 
            ".1)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_6() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_6"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem mit Abluft-Zuluft-Wärmepumpe, mit Wärmeübertrager (A 2.3."& _ 
            "2)")>  _
        Public Property Beschriftung_WLA_Anlagentyp_7() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_7"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zu- und Abluftsystem mit Abluft-Wasser-Wärmepumpe mit Wärmeübertragern (A 2.4)"& _ 
            "")>  _
        Public Property Beschriftung_WLA_Anlagentyp_8() As String
            Get
                Return CType(Me("Beschriftung_WLA_Anlagentyp_8"),String)
            End Get
            Set
                Me("Beschriftung_WLA_Anlagentyp_8") = value
            End Set
        End Property
    End Class
End Namespace
