Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftwechsel")>  _
        Public Property Beschriftung_Luftwechsel() As String
            Get
                Return CType(Me("Beschriftung_Luftwechsel"),String)
            End Get
            Set
                Me("Beschriftung_Luftwechsel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftwechsel-Anlage")>  _
        Public Property Beschriftung_Luftwechsel_Anlage() As String
            Get
                Return CType(Me("Beschriftung_Luftwechsel_Anlage"),String)
            End Get
            Set
                Me("Beschriftung_Luftwechsel_Anlage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Korrektur")>  _
        Public Property Beschriftung_Luftwechsel_Korrektur() As String
            Get
                Return CType(Me("Beschriftung_Luftwechsel_Korrektur"),String)
            End Get
            Set
                Me("Beschriftung_Luftwechsel_Korrektur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bearbeiten")>  _
        Public Property Beschriftung_Bearbeiten() As String
            Get
                Return CType(Me("Beschriftung_Bearbeiten"),String)
            End Get
            Set
                Me("Beschriftung_Bearbeiten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Laden")>  _
        Public Property Beschriftung_Laden() As String
            Get
                Return CType(Me("Beschriftung_Laden"),String)
            End Get
            Set
                Me("Beschriftung_Laden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärme")>  _
        Public Property Beschriftung_Waerme() As String
            Get
                Return CType(Me("Beschriftung_Waerme"),String)
            End Get
            Set
                Me("Beschriftung_Waerme") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlage Laden")>  _
        Public Property Beschriftung_Anlage_Laden() As String
            Get
                Return CType(Me("Beschriftung_Anlage_Laden"),String)
            End Get
            Set
                Me("Beschriftung_Anlage_Laden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlage Speichern")>  _
        Public Property Beschriftung_Anlage_Speichern() As String
            Get
                Return CType(Me("Beschriftung_Anlage_Speichern"),String)
            End Get
            Set
                Me("Beschriftung_Anlage_Speichern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagengrafik")>  _
        Public Property Beschriftung_Anlagengrafik() As String
            Get
                Return CType(Me("Beschriftung_Anlagengrafik"),String)
            End Get
            Set
                Me("Beschriftung_Anlagengrafik") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung nach DIN EN ISO 10077")>  _
        Public Property Beschriftung_Fenster_Berechnungsart_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Berechnungsart_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Berechnungsart_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung nach DIN V 4108-4")>  _
        Public Property Beschriftung_Fenster_Berechnungsart_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Berechnungsart_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Berechnungsart_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Herstellerwerte")>  _
        Public Property Beschriftung_Fenster_Berechnungsart_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Berechnungsart_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Berechnungsart_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("U-Wert Fenster")>  _
        Public Property Beschriftung_UWert_Fenster() As String
            Get
                Return CType(Me("Beschriftung_UWert_Fenster"),String)
            End Get
            Set
                Me("Beschriftung_UWert_Fenster") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle")>  _
        Public Property Beschriftung_Tabelle() As String
            Get
                Return CType(Me("Beschriftung_Tabelle"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außentemperatur")>  _
        Public Property Beschriftung_Aussentemperatur() As String
            Get
                Return CType(Me("Beschriftung_Aussentemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Aussentemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innentemperatur")>  _
        Public Property Beschriftung_Innentemperatur() As String
            Get
                Return CType(Me("Beschriftung_Innentemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Innentemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperatur")>  _
        Public Property Beschriftung_Temperatur() As String
            Get
                Return CType(Me("Beschriftung_Temperatur"),String)
            End Get
            Set
                Me("Beschriftung_Temperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diffuse")>  _
        Public Property Beschriftung_Diffuse() As String
            Get
                Return CType(Me("Beschriftung_Diffuse"),String)
            End Get
            Set
                Me("Beschriftung_Diffuse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagenaufwandszahl")>  _
        Public Property Beschriftung_Anlagenaufwandszahl() As String
            Get
                Return CType(Me("Beschriftung_Anlagenaufwandszahl"),String)
            End Get
            Set
                Me("Beschriftung_Anlagenaufwandszahl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht Lüftung")>  _
        Public Property Beschriftung_Uebersicht_Lueftung() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Lueftung"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Lueftung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich Lüftung")>  _
        Public Property Beschriftung_Versorgungsbereich_Lueftung() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich_Lueftung"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich_Lueftung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteile Drucken")>  _
        Public Property Beschriftung_Bauteile_Drucken() As String
            Get
                Return CType(Me("Beschriftung_Bauteile_Drucken"),String)
            End Get
            Set
                Me("Beschriftung_Bauteile_Drucken") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilkatalog")>  _
        Public Property Beschriftung_Bauteilkatalog() As String
            Get
                Return CType(Me("Beschriftung_Bauteilkatalog"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilkatalog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übertragen")>  _
        Public Property Beschriftung_Uebertragen() As String
            Get
                Return CType(Me("Beschriftung_Uebertragen"),String)
            End Get
            Set
                Me("Beschriftung_Uebertragen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verschattung")>  _
        Public Property Beschriftung_Verschattung() As String
            Get
                Return CType(Me("Beschriftung_Verschattung"),String)
            End Get
            Set
                Me("Beschriftung_Verschattung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Handbuch")>  _
        Public Property Beschriftung_Handbuch() As String
            Get
                Return CType(Me("Beschriftung_Handbuch"),String)
            End Get
            Set
                Me("Beschriftung_Handbuch") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäude des Groß und Einzelhandels bis 1000 m² NGF")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_7() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_7"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gewerbebetriebe bis 1000 m² NGF")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_8() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_8"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Turnhalle")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_9() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_9"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bibliothek")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_10() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_10"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Investitionskosten")>  _
        Public Property Beschriftung_Investitionskosten() As String
            Get
                Return CType(Me("Beschriftung_Investitionskosten"),String)
            End Get
            Set
                Me("Beschriftung_Investitionskosten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umlagekosten")>  _
        Public Property Beschriftung_Umlagekosten() As String
            Get
                Return CType(Me("Beschriftung_Umlagekosten"),String)
            End Get
            Set
                Me("Beschriftung_Umlagekosten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnfläche")>  _
        Public Property Beschriftung_Wohnflaeche() As String
            Get
                Return CType(Me("Beschriftung_Wohnflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Wohnflaeche") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wintergarten")>  _
        Public Property Beschriftung_Wintergarten() As String
            Get
                Return CType(Me("Beschriftung_Wintergarten"),String)
            End Get
            Set
                Me("Beschriftung_Wintergarten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dieses Fenster, ist ein Fenster zwischen dem beheiztem Bereich und dem Wintergarten.")>  _
        Public Property Beschriftung_Wintergarten_Hinweis_1() As String
            Get
                Return CType(Me("Beschriftung_Wintergarten_Hinweis_1"),String)
            End Get
            Set
                Me("Beschriftung_Wintergarten_Hinweis_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dieses Fenster, ist ein Fenster zwischen dem Wintergarten und der Außenluft.")>  _
        Public Property Beschriftung_Wintergarten_Hinweis_2() As String
            Get
                Return CType(Me("Beschriftung_Wintergarten_Hinweis_2"),String)
            End Get
            Set
                Me("Beschriftung_Wintergarten_Hinweis_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abminderungsfaktor")>  _
        Public Property Beschriftung_Abminderungsfaktor() As String
            Get
                Return CType(Me("Beschriftung_Abminderungsfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Abminderungsfaktor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonnenschutz")>  _
        Public Property Beschriftung_Sonnenschutz() As String
            Get
                Return CType(Me("Beschriftung_Sonnenschutz"),String)
            End Get
            Set
                Me("Beschriftung_Sonnenschutz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strahlungseinfall")>  _
        Public Property Beschriftung_Strahlungseinfall() As String
            Get
                Return CType(Me("Beschriftung_Strahlungseinfall"),String)
            End Get
            Set
                Me("Beschriftung_Strahlungseinfall") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energiedurchlassgrad")>  _
        Public Property Beschriftung_Energiedurchlassgrad() As String
            Get
                Return CType(Me("Beschriftung_Energiedurchlassgrad"),String)
            End Get
            Set
                Me("Beschriftung_Energiedurchlassgrad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keinem Wintergarten")>  _
        Public Property Beschriftung_kein_Wintergarten() As String
            Get
                Return CType(Me("Beschriftung_kein_Wintergarten"),String)
            End Get
            Set
                Me("Beschriftung_kein_Wintergarten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dieses Bauteil gehört zu")>  _
        Public Property Beschriftung_Wintergarten_Hinweis_3() As String
            Get
                Return CType(Me("Beschriftung_Wintergarten_Hinweis_3"),String)
            End Get
            Set
                Me("Beschriftung_Wintergarten_Hinweis_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diese Wand, ist eine Wand zwischen dem beheiztem Bereich und dem Wintergarten.")>  _
        Public Property Beschriftung_Wintergarten_Hinweis_4() As String
            Get
                Return CType(Me("Beschriftung_Wintergarten_Hinweis_4"),String)
            End Get
            Set
                Me("Beschriftung_Wintergarten_Hinweis_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dieses Sohle, ist eine Sohle zwischen dem Wintergarten und dem Erdreich.")>  _
        Public Property Beschriftung_Wintergarten_Hinweis_5() As String
            Get
                Return CType(Me("Beschriftung_Wintergarten_Hinweis_5"),String)
            End Get
            Set
                Me("Beschriftung_Wintergarten_Hinweis_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Faktor Fx")>  _
        Public Property Beschriftung_Faktor_Fx() As String
            Get
                Return CType(Me("Beschriftung_Faktor_Fx"),String)
            End Get
            Set
                Me("Beschriftung_Faktor_Fx") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wintergartenfenster gegen Außenluft")>  _
        Public Property Beschriftung_Fenster_Aussenluft() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Aussenluft"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Aussenluft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster zum Wintergarten")>  _
        Public Property Beschriftung_Fenster_Wintergarten() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Wintergarten"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Wintergarten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparente Wärmedämmung")>  _
        Public Property Beschriftung_TWD() As String
            Get
                Return CType(Me("Beschriftung_TWD"),String)
            End Get
            Set
                Me("Beschriftung_TWD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ue-Wert|Ue-Value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_UeWert() As String
            Get
                Return CType(Me("Beschriftung_UeWert"),String)
            End Get
            Set
                Me("Beschriftung_UeWert") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit hellem Anstrich")>  _
        Public Property Beschriftung_TWD_Oberflaeche_1() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_1"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit gedecktem Anstrich")>  _
        Public Property Beschriftung_TWD_Oberflaeche_2() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_2"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit dunklem Anstrich")>  _
        Public Property Beschriftung_TWD_Oberflaeche_3() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_3"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit Klnkermauerwerk")>  _
        Public Property Beschriftung_TWD_Oberflaeche_4() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_4"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit hellem Sichtmauerwerk")>  _
        Public Property Beschriftung_TWD_Oberflaeche_5() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_5"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Absorptionskoeffizient")>  _
        Public Property Beschriftung_Absorptionskoeffizient() As String
            Get
                Return CType(Me("Beschriftung_Absorptionskoeffizient"),String)
            End Get
            Set
                Me("Beschriftung_Absorptionskoeffizient") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Emissionsgrad")>  _
        Public Property Beschriftung_Emissionsgrad() As String
            Get
                Return CType(Me("Beschriftung_Emissionsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Emissionsgrad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Formfaktor (Bauteil/Himmel)")>  _
        Public Property Beschriftung_TWD_Formfaktor() As String
            Get
                Return CType(Me("Beschriftung_TWD_Formfaktor"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Formfaktor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abstralungskoeffizient")>  _
        Public Property Beschriftung_Abstralungskoeffizient() As String
            Get
                Return CType(Me("Beschriftung_Abstralungskoeffizient"),String)
            End Get
            Set
                Me("Beschriftung_Abstralungskoeffizient") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturdiff. (Bauteil/Himmel)")>  _
        Public Property Beschriftung_TWD_Temperaturdifferenz() As String
            Get
                Return CType(Me("Beschriftung_TWD_Temperaturdifferenz"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Temperaturdifferenz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verluste")>  _
        Public Property Beschriftung_Verluste() As String
            Get
                Return CType(Me("Beschriftung_Verluste"),String)
            End Get
            Set
                Me("Beschriftung_Verluste") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtverluste")>  _
        Public Property Beschriftung_Gesamtverluste() As String
            Get
                Return CType(Me("Beschriftung_Gesamtverluste"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtverluste") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gewinne")>  _
        Public Property Beschriftung_Gewinne() As String
            Get
                Return CType(Me("Beschriftung_Gewinne"),String)
            End Get
            Set
                Me("Beschriftung_Gewinne") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamtgewinne")>  _
        Public Property Beschriftung_Gesamtgewinne() As String
            Get
                Return CType(Me("Beschriftung_Gesamtgewinne"),String)
            End Get
            Set
                Me("Beschriftung_Gesamtgewinne") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gesamt-/Verlustverhältnis")>  _
        Public Property Beschriftung_Gewinn_Verlustverhaeltnis() As String
            Get
                Return CType(Me("Beschriftung_Gewinn_Verlustverhaeltnis"),String)
            End Get
            Set
                Me("Beschriftung_Gewinn_Verlustverhaeltnis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausnutzungsgrad")>  _
        Public Property Beschriftung_Ausnutzungsgrad() As String
            Get
                Return CType(Me("Beschriftung_Ausnutzungsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Ausnutzungsgrad") = value
            End Set
        End Property
    End Class
End Namespace
