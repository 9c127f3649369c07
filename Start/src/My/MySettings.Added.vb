Namespace My

    ''' <summary>
    ''' The settings that the program reads but that no other piece of this class declares. The
    ''' caption defaults are placeholders made from the setting's name, which MySprache shows in every
    ''' language because they hold no "|". Sprache is the language number that MySprache reads.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4701 Berechnungsverfahren 1")>  _
        Public Property Beschriftung_4701_Berechnungsverfahren_1() As String
            Get
                Return CType(Me("Beschriftung_4701_Berechnungsverfahren_1"),String)
            End Get
            Set
                Me("Beschriftung_4701_Berechnungsverfahren_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4701 Berechnungsverfahren 2")>  _
        Public Property Beschriftung_4701_Berechnungsverfahren_2() As String
            Get
                Return CType(Me("Beschriftung_4701_Berechnungsverfahren_2"),String)
            End Get
            Set
                Me("Beschriftung_4701_Berechnungsverfahren_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4701 Berechnungsverfahren 3")>  _
        Public Property Beschriftung_4701_Berechnungsverfahren_3() As String
            Get
                Return CType(Me("Beschriftung_4701_Berechnungsverfahren_3"),String)
            End Get
            Set
                Me("Beschriftung_4701_Berechnungsverfahren_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4701 Berechnungsverfahren 4")>  _
        Public Property Beschriftung_4701_Berechnungsverfahren_4() As String
            Get
                Return CType(Me("Beschriftung_4701_Berechnungsverfahren_4"),String)
            End Get
            Set
                Me("Beschriftung_4701_Berechnungsverfahren_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abbrechen")>  _
        Public Property Beschriftung_Abbrechen() As String
            Get
                Return CType(Me("Beschriftung_Abbrechen"),String)
            End Get
            Set
                Me("Beschriftung_Abbrechen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abseitenwand")>  _
        Public Property Beschriftung_Abseitenwand() As String
            Get
                Return CType(Me("Beschriftung_Abseitenwand"),String)
            End Get
            Set
                Me("Beschriftung_Abseitenwand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aktiv")>  _
        Public Property Beschriftung_Aktiv() As String
            Get
                Return CType(Me("Beschriftung_Aktiv"),String)
            End Get
            Set
                Me("Beschriftung_Aktiv") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anbau P5")>  _
        Public Property Beschriftung_Anbau_P5() As String
            Get
                Return CType(Me("Beschriftung_Anbau_P5"),String)
            End Get
            Set
                Me("Beschriftung_Anbau_P5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anlagentechnik")>  _
        Public Property Beschriftung_Anlagentechnik() As String
            Get
                Return CType(Me("Beschriftung_Anlagentechnik"),String)
            End Get
            Set
                Me("Beschriftung_Anlagentechnik") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anordnung")>  _
        Public Property Beschriftung_Anordnung() As String
            Get
                Return CType(Me("Beschriftung_Anordnung"),String)
            End Get
            Set
                Me("Beschriftung_Anordnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anordnung Luftauslaesse 1")>  _
        Public Property Beschriftung_Anordnung_Luftauslaesse_1() As String
            Get
                Return CType(Me("Beschriftung_Anordnung_Luftauslaesse_1"),String)
            End Get
            Set
                Me("Beschriftung_Anordnung_Luftauslaesse_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Antriebe")>  _
        Public Property Beschriftung_Anzahl_Antriebe() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Antriebe"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Antriebe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Heizkoerper")>  _
        Public Property Beschriftung_Anzahl_Heizkoerper() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Heizkoerper"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Heizkoerper") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Heizkoerper 1")>  _
        Public Property Beschriftung_Anzahl_Heizkoerper_1() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Heizkoerper_1"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Heizkoerper_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Heizkoerper 2")>  _
        Public Property Beschriftung_Anzahl_Heizkoerper_2() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Heizkoerper_2"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Heizkoerper_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arbeitsverzeichnisse")>  _
        Public Property Beschriftung_Arbeitsverzeichnisse() As String
            Get
                Return CType(Me("Beschriftung_Arbeitsverzeichnisse"),String)
            End Get
            Set
                Me("Beschriftung_Arbeitsverzeichnisse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art Anlage")>  _
        Public Property Beschriftung_Art_Anlage() As String
            Get
                Return CType(Me("Beschriftung_Art_Anlage"),String)
            End Get
            Set
                Me("Beschriftung_Art_Anlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Berechnung")>  _
        Public Property Beschriftung_Art_der_Berechnung() As String
            Get
                Return CType(Me("Beschriftung_Art_der_Berechnung"),String)
            End Get
            Set
                Me("Beschriftung_Art_der_Berechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art Kontrollsystem 1")>  _
        Public Property Beschriftung_Art_Kontrollsystem_1() As String
            Get
                Return CType(Me("Beschriftung_Art_Kontrollsystem_1"),String)
            End Get
            Set
                Me("Beschriftung_Art_Kontrollsystem_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art Kontrollsystem 2")>  _
        Public Property Beschriftung_Art_Kontrollsystem_2() As String
            Get
                Return CType(Me("Beschriftung_Art_Kontrollsystem_2"),String)
            End Get
            Set
                Me("Beschriftung_Art_Kontrollsystem_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art Kontrollsystem 3")>  _
        Public Property Beschriftung_Art_Kontrollsystem_3() As String
            Get
                Return CType(Me("Beschriftung_Art_Kontrollsystem_3"),String)
            End Get
            Set
                Me("Beschriftung_Art_Kontrollsystem_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art Verteilung")>  _
        Public Property Beschriftung_Art_Verteilung() As String
            Get
                Return CType(Me("Beschriftung_Art_Verteilung"),String)
            End Get
            Set
                Me("Beschriftung_Art_Verteilung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aufstellung")>  _
        Public Property Beschriftung_Aufstellung() As String
            Get
                Return CType(Me("Beschriftung_Aufstellung"),String)
            End Get
            Set
                Me("Beschriftung_Aufstellung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausrichtung")>  _
        Public Property Beschriftung_Ausrichtung() As String
            Get
                Return CType(Me("Beschriftung_Ausrichtung"),String)
            End Get
            Set
                Me("Beschriftung_Ausrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aussenluftdurchlaesse vorhanden")>  _
        Public Property Beschriftung_Aussenluftdurchlaesse_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Aussenluftdurchlaesse_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Aussenluftdurchlaesse_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aussenwandflaeche")>  _
        Public Property Beschriftung_Aussenwandflaeche() As String
            Get
                Return CType(Me("Beschriftung_Aussenwandflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Aussenwandflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ausserhalb Verteilungsstraenge")>  _
        Public Property Beschriftung_ausserhalb_Verteilungsstraenge() As String
            Get
                Return CType(Me("Beschriftung_ausserhalb_Verteilungsstraenge"),String)
            End Get
            Set
                Me("Beschriftung_ausserhalb_Verteilungsstraenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aussteller")>  _
        Public Property Beschriftung_Aussteller() As String
            Get
                Return CType(Me("Beschriftung_Aussteller"),String)
            End Get
            Set
                Me("Beschriftung_Aussteller") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Luftschicht Luftstrom 0")>  _
        Public Property Beschriftung_Auswahl_Luftschicht_Luftstrom_0() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Luftschicht_Luftstrom_0"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Luftschicht_Luftstrom_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Luftschicht Luftstrom 1")>  _
        Public Property Beschriftung_Auswahl_Luftschicht_Luftstrom_1() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Luftschicht_Luftstrom_1"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Luftschicht_Luftstrom_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Luftschicht Luftstrom 2")>  _
        Public Property Beschriftung_Auswahl_Luftschicht_Luftstrom_2() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Luftschicht_Luftstrom_2"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Luftschicht_Luftstrom_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Luftschicht Typ 0")>  _
        Public Property Beschriftung_Auswahl_Luftschicht_Typ_0() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Luftschicht_Typ_0"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Luftschicht_Typ_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Luftschicht Typ 1")>  _
        Public Property Beschriftung_Auswahl_Luftschicht_Typ_1() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Luftschicht_Typ_1"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Luftschicht_Typ_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Zone1")>  _
        Public Property Beschriftung_Auswahl_Zone1() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Zone1"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Zone1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Zone2")>  _
        Public Property Beschriftung_Auswahl_Zone2() As String
            Get
                Return CType(Me("Beschriftung_Auswahl_Zone2"),String)
            End Get
            Set
                Me("Beschriftung_Auswahl_Zone2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswertung")>  _
        Public Property Beschriftung_Auswertung() As String
            Get
                Return CType(Me("Beschriftung_Auswertung"),String)
            End Get
            Set
                Me("Beschriftung_Auswertung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Automationsgrad")>  _
        Public Property Beschriftung_Automationsgrad() As String
            Get
                Return CType(Me("Beschriftung_Automationsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Automationsgrad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Baujahr")>  _
        Public Property Beschriftung_Baujahr() As String
            Get
                Return CType(Me("Beschriftung_Baujahr"),String)
            End Get
            Set
                Me("Beschriftung_Baujahr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 0")>  _
        Public Property Beschriftung_Bauteil_Schraffur_0() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_0"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 1")>  _
        Public Property Beschriftung_Bauteil_Schraffur_1() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_1"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 10")>  _
        Public Property Beschriftung_Bauteil_Schraffur_10() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_10"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 11")>  _
        Public Property Beschriftung_Bauteil_Schraffur_11() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_11"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 12")>  _
        Public Property Beschriftung_Bauteil_Schraffur_12() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_12"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 13")>  _
        Public Property Beschriftung_Bauteil_Schraffur_13() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_13"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 14")>  _
        Public Property Beschriftung_Bauteil_Schraffur_14() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_14"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 15")>  _
        Public Property Beschriftung_Bauteil_Schraffur_15() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_15"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 16")>  _
        Public Property Beschriftung_Bauteil_Schraffur_16() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_16"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 17")>  _
        Public Property Beschriftung_Bauteil_Schraffur_17() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_17"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 18")>  _
        Public Property Beschriftung_Bauteil_Schraffur_18() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_18"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_18") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 20")>  _
        Public Property Beschriftung_Bauteil_Schraffur_20() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_20"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_20") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 21")>  _
        Public Property Beschriftung_Bauteil_Schraffur_21() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_21"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_21") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 22")>  _
        Public Property Beschriftung_Bauteil_Schraffur_22() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_22"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 23")>  _
        Public Property Beschriftung_Bauteil_Schraffur_23() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_23"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_23") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 30")>  _
        Public Property Beschriftung_Bauteil_Schraffur_30() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_30"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_30") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 40")>  _
        Public Property Beschriftung_Bauteil_Schraffur_40() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_40"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 50")>  _
        Public Property Beschriftung_Bauteil_Schraffur_50() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_50"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 60")>  _
        Public Property Beschriftung_Bauteil_Schraffur_60() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_60"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_60") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 70")>  _
        Public Property Beschriftung_Bauteil_Schraffur_70() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_70"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 71")>  _
        Public Property Beschriftung_Bauteil_Schraffur_71() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_71"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_71") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 80")>  _
        Public Property Beschriftung_Bauteil_Schraffur_80() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_80"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_80") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Schraffur 90")>  _
        Public Property Beschriftung_Bauteil_Schraffur_90() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Schraffur_90"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Schraffur_90") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 0")>  _
        Public Property Beschriftung_Bauteil_Typ_0() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_0"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 1")>  _
        Public Property Beschriftung_Bauteil_Typ_1() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_1"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 10")>  _
        Public Property Beschriftung_Bauteil_Typ_10() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_10"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 11")>  _
        Public Property Beschriftung_Bauteil_Typ_11() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_11"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 12")>  _
        Public Property Beschriftung_Bauteil_Typ_12() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_12"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 13")>  _
        Public Property Beschriftung_Bauteil_Typ_13() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_13"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 3")>  _
        Public Property Beschriftung_Bauteil_Typ_3() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_3"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 4")>  _
        Public Property Beschriftung_Bauteil_Typ_4() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_4"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 5")>  _
        Public Property Beschriftung_Bauteil_Typ_5() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_5"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 6")>  _
        Public Property Beschriftung_Bauteil_Typ_6() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_6"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 7")>  _
        Public Property Beschriftung_Bauteil_Typ_7() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_7"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 8")>  _
        Public Property Beschriftung_Bauteil_Typ_8() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_8"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteil Typ 9")>  _
        Public Property Beschriftung_Bauteil_Typ_9() As String
            Get
                Return CType(Me("Beschriftung_Bauteil_Typ_9"),String)
            End Get
            Set
                Me("Beschriftung_Bauteil_Typ_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteile Details")>  _
        Public Property Beschriftung_Bauteile_Details() As String
            Get
                Return CType(Me("Beschriftung_Bauteile_Details"),String)
            End Get
            Set
                Me("Beschriftung_Bauteile_Details") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteile Uebersicht")>  _
        Public Property Beschriftung_Bauteile_Uebersicht() As String
            Get
                Return CType(Me("Beschriftung_Bauteile_Uebersicht"),String)
            End Get
            Set
                Me("Beschriftung_Bauteile_Uebersicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilflaeche")>  _
        Public Property Beschriftung_Bauteilflaeche() As String
            Get
                Return CType(Me("Beschriftung_Bauteilflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 13")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_13() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_13"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 14")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_14() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_14"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 15")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_15() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_15"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 16")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_16() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_16"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 17")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_17() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_17"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 18")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_18() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_18"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_18") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 19")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_19() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_19"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_19") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 21")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_21() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_21"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_21") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 22")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_22() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_22"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 23")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_23() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_23"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_23") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 24")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_24() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_24"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_24") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 25")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_25() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_25"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_25") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 31")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_31() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_31"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_31") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 32")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_32() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_32"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_32") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 33")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_33() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_33"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_33") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 34")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_34() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_34"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_34") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 35")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_35() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_35"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_35") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 41")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_41() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_41"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_41") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 42")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_42() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_42"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_42") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 51")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_51() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_51"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 52")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_52() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_52"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_52") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 53")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_53() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_53"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_53") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 54")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_54() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_54"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_54") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 55")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_55() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_55"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilnachweis Auswahl 56")>  _
        Public Property Beschriftung_Bauteilnachweis_Auswahl_56() As String
            Get
                Return CType(Me("Beschriftung_Bauteilnachweis_Auswahl_56"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilnachweis_Auswahl_56") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Be Entlueftung 4")>  _
        Public Property Beschriftung_Be_Entlueftung_4() As String
            Get
                Return CType(Me("Beschriftung_Be_Entlueftung_4"),String)
            End Get
            Set
                Me("Beschriftung_Be_Entlueftung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bearbeiter")>  _
        Public Property Beschriftung_Bearbeiter() As String
            Get
                Return CType(Me("Beschriftung_Bearbeiter"),String)
            End Get
            Set
                Me("Beschriftung_Bearbeiter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BEG NWB Foerderbedingungen 5")>  _
        Public Property Beschriftung_BEG_NWB_Foerderbedingungen_5() As String
            Get
                Return CType(Me("Beschriftung_BEG_NWB_Foerderbedingungen_5"),String)
            End Get
            Set
                Me("Beschriftung_BEG_NWB_Foerderbedingungen_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BEG WB Foerderbedingungen 5")>  _
        Public Property Beschriftung_BEG_WB_Foerderbedingungen_5() As String
            Get
                Return CType(Me("Beschriftung_BEG_WB_Foerderbedingungen_5"),String)
            End Get
            Set
                Me("Beschriftung_BEG_WB_Foerderbedingungen_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beleuchtung")>  _
        Public Property Beschriftung_Beleuchtung() As String
            Get
                Return CType(Me("Beschriftung_Beleuchtung"),String)
            End Get
            Set
                Me("Beschriftung_Beleuchtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung Deckungsanteil 1")>  _
        Public Property Beschriftung_Berechnung_Deckungsanteil_1() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Deckungsanteil_1"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Deckungsanteil_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung Deckungsanteil 2")>  _
        Public Property Beschriftung_Berechnung_Deckungsanteil_2() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Deckungsanteil_2"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Deckungsanteil_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung Fensterflaechenanteil")>  _
        Public Property Beschriftung_Berechnung_Fensterflaechenanteil() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Fensterflaechenanteil"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Fensterflaechenanteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung Peakleistung 1")>  _
        Public Property Beschriftung_Berechnung_Peakleistung_1() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Peakleistung_1"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Peakleistung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnung Peakleistung 2")>  _
        Public Property Beschriftung_Berechnung_Peakleistung_2() As String
            Get
                Return CType(Me("Beschriftung_Berechnung_Peakleistung_2"),String)
            End Get
            Set
                Me("Beschriftung_Berechnung_Peakleistung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bereitschaftswaermeverlust")>  _
        Public Property Beschriftung_Bereitschaftswaermeverlust() As String
            Get
                Return CType(Me("Beschriftung_Bereitschaftswaermeverlust"),String)
            End Get
            Set
                Me("Beschriftung_Bereitschaftswaermeverlust") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bereitschaftswaermeverlust 70")>  _
        Public Property Beschriftung_Bereitschaftswaermeverlust_70() As String
            Get
                Return CType(Me("Beschriftung_Bereitschaftswaermeverlust_70"),String)
            End Get
            Set
                Me("Beschriftung_Bereitschaftswaermeverlust_70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestand Baujahr Umwaelzpumpe")>  _
        Public Property Beschriftung_Bestand_Baujahr_Umwaelzpumpe() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Baujahr_Umwaelzpumpe"),String)
            End Get
            Set
                Me("Beschriftung_Bestand_Baujahr_Umwaelzpumpe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestand Zustand Verteilung 0")>  _
        Public Property Beschriftung_Bestand_Zustand_Verteilung_0() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Zustand_Verteilung_0"),String)
            End Get
            Set
                Me("Beschriftung_Bestand_Zustand_Verteilung_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestand Zustand Verteilung 1")>  _
        Public Property Beschriftung_Bestand_Zustand_Verteilung_1() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Zustand_Verteilung_1"),String)
            End Get
            Set
                Me("Beschriftung_Bestand_Zustand_Verteilung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestand Zustand Verteilung 2")>  _
        Public Property Beschriftung_Bestand_Zustand_Verteilung_2() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Zustand_Verteilung_2"),String)
            End Get
            Set
                Me("Beschriftung_Bestand_Zustand_Verteilung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestand Zustand Verteilung 3")>  _
        Public Property Beschriftung_Bestand_Zustand_Verteilung_3() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Zustand_Verteilung_3"),String)
            End Get
            Set
                Me("Beschriftung_Bestand_Zustand_Verteilung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestand Zustand Verteilung 4")>  _
        Public Property Beschriftung_Bestand_Zustand_Verteilung_4() As String
            Get
                Return CType(Me("Beschriftung_Bestand_Zustand_Verteilung_4"),String)
            End Get
            Set
                Me("Beschriftung_Bestand_Zustand_Verteilung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bestandsberechnung")>  _
        Public Property Beschriftung_Bestandsberechnung() As String
            Get
                Return CType(Me("Beschriftung_Bestandsberechnung"),String)
            End Get
            Set
                Me("Beschriftung_Bestandsberechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung U Durchschnitt Zonen erfuellt EH100")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung U Durchschnitt Zonen erfuellt EH55")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung U Durchschnitt Zonen erfuellt EH70")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung U Durchschnitt Zonen nicht erfuellt EH100")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung U Durchschnitt Zonen nicht erfuellt EH55")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bewertung U Durchschnitt Zonen nicht erfuellt EH70")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bezeichnung")>  _
        Public Property Beschriftung_Bezeichnung() As String
            Get
                Return CType(Me("Beschriftung_Bezeichnung"),String)
            End Get
            Set
                Me("Beschriftung_Bezeichnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplattenmass")>  _
        Public Property Beschriftung_Bodenplattenmass() As String
            Get
                Return CType(Me("Beschriftung_Bodenplattenmass"),String)
            End Get
            Set
                Me("Beschriftung_Bodenplattenmass") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Breite")>  _
        Public Property Beschriftung_Breite() As String
            Get
                Return CType(Me("Beschriftung_Breite"),String)
            End Get
            Set
                Me("Beschriftung_Breite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brennstoff")>  _
        Public Property Beschriftung_Brennstoff() As String
            Get
                Return CType(Me("Beschriftung_Brennstoff"),String)
            End Get
            Set
                Me("Beschriftung_Brennstoff") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bruestungshoehe")>  _
        Public Property Beschriftung_Bruestungshoehe() As String
            Get
                Return CType(Me("Beschriftung_Bruestungshoehe"),String)
            End Get
            Set
                Me("Beschriftung_Bruestungshoehe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CWirk NA")>  _
        Public Property Beschriftung_CWirk_NA() As String
            Get
                Return CType(Me("Beschriftung_CWirk_NA"),String)
            End Get
            Set
                Me("Beschriftung_CWirk_NA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dach Nr")>  _
        Public Property Beschriftung_Dach_Nr() As String
            Get
                Return CType(Me("Beschriftung_Dach_Nr"),String)
            End Get
            Set
                Me("Beschriftung_Dach_Nr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dach Nutzung 1")>  _
        Public Property Beschriftung_Dach_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Dach_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Dach_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daemmung Art")>  _
        Public Property Beschriftung_Daemmung_Art() As String
            Get
                Return CType(Me("Beschriftung_Daemmung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Daemmung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daemmung Art 1")>  _
        Public Property Beschriftung_Daemmung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Daemmung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Daemmung_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daemmung Art 2")>  _
        Public Property Beschriftung_Daemmung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Daemmung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Daemmung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daemmung Art 3")>  _
        Public Property Beschriftung_Daemmung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Daemmung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Daemmung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke Nutzung 1")>  _
        Public Property Beschriftung_Decke_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke Nutzung 2")>  _
        Public Property Beschriftung_Decke_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke Nutzung 3")>  _
        Public Property Beschriftung_Decke_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke Nutzung 4")>  _
        Public Property Beschriftung_Decke_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke Nutzung 5")>  _
        Public Property Beschriftung_Decke_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Detailwerte Klima")>  _
        Public Property Beschriftung_Detailwerte_Klima() As String
            Get
                Return CType(Me("Beschriftung_Detailwerte_Klima"),String)
            End Get
            Set
                Me("Beschriftung_Detailwerte_Klima") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral")>  _
        Public Property Beschriftung_Dezentral() As String
            Get
                Return CType(Me("Beschriftung_Dezentral"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral 1")>  _
        Public Property Beschriftung_Dezentral_1() As String
            Get
                Return CType(Me("Beschriftung_Dezentral_1"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral 2")>  _
        Public Property Beschriftung_Dezentral_2() As String
            Get
                Return CType(Me("Beschriftung_Dezentral_2"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral 3")>  _
        Public Property Beschriftung_Dezentral_3() As String
            Get
                Return CType(Me("Beschriftung_Dezentral_3"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral 4")>  _
        Public Property Beschriftung_Dezentral_4() As String
            Get
                Return CType(Me("Beschriftung_Dezentral_4"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral Regelung")>  _
        Public Property Beschriftung_Dezentral_Regelung() As String
            Get
                Return CType(Me("Beschriftung_Dezentral_Regelung"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral_Regelung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dezentral Typ")>  _
        Public Property Beschriftung_Dezentral_Typ() As String
            Get
                Return CType(Me("Beschriftung_Dezentral_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Dezentral_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dicke")>  _
        Public Property Beschriftung_Dicke() As String
            Get
                Return CType(Me("Beschriftung_Dicke"),String)
            End Get
            Set
                Me("Beschriftung_Dicke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Drucken")>  _
        Public Property Beschriftung_Drucken() As String
            Get
                Return CType(Me("Beschriftung_Drucken"),String)
            End Get
            Set
                Me("Beschriftung_Drucken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Erzeuger")>  _
        Public Property Beschriftung_Druckverluste_Erzeuger() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Erzeuger"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Erzeuger") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Erzeuger 1")>  _
        Public Property Beschriftung_Druckverluste_Erzeuger_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Erzeuger_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Erzeuger_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Erzeuger 2")>  _
        Public Property Beschriftung_Druckverluste_Erzeuger_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Erzeuger_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Erzeuger_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Erzeuger 3")>  _
        Public Property Beschriftung_Druckverluste_Erzeuger_3() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Erzeuger_3"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Erzeuger_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Erzeuger 4")>  _
        Public Property Beschriftung_Druckverluste_Erzeuger_4() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Erzeuger_4"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Erzeuger_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Kuehlturm")>  _
        Public Property Beschriftung_Druckverluste_Kuehlturm() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Kuehlturm"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Kuehlturm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Kuehlturm 1")>  _
        Public Property Beschriftung_Druckverluste_Kuehlturm_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Kuehlturm_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Kuehlturm_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Kuehlturm 2")>  _
        Public Property Beschriftung_Druckverluste_Kuehlturm_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Kuehlturm_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Kuehlturm_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Kuehlturm 3")>  _
        Public Property Beschriftung_Druckverluste_Kuehlturm_3() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Kuehlturm_3"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Kuehlturm_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Regelventile")>  _
        Public Property Beschriftung_Druckverluste_Regelventile() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Regelventile"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Regelventile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Regelventile 1")>  _
        Public Property Beschriftung_Druckverluste_Regelventile_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Regelventile_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Regelventile_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Regelventile 2")>  _
        Public Property Beschriftung_Druckverluste_Regelventile_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Regelventile_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Regelventile_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Regelventile 3")>  _
        Public Property Beschriftung_Druckverluste_Regelventile_3() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Regelventile_3"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Regelventile_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Regelventile 4")>  _
        Public Property Beschriftung_Druckverluste_Regelventile_4() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Regelventile_4"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Regelventile_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Uebergabe")>  _
        Public Property Beschriftung_Druckverluste_Uebergabe() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Uebergabe"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Uebergabe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Uebergabe 1")>  _
        Public Property Beschriftung_Druckverluste_Uebergabe_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Uebergabe_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Uebergabe_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Uebergabe 2")>  _
        Public Property Beschriftung_Druckverluste_Uebergabe_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Uebergabe_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Uebergabe_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Uebergabeart")>  _
        Public Property Beschriftung_Druckverluste_Uebergabeart() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Uebergabeart"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Uebergabeart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Uebergabeart 1")>  _
        Public Property Beschriftung_Druckverluste_Uebergabeart_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Uebergabeart_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Uebergabeart_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Uebergabeart 2")>  _
        Public Property Beschriftung_Druckverluste_Uebergabeart_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Uebergabeart_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Uebergabeart_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Ventile")>  _
        Public Property Beschriftung_Druckverluste_Ventile() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Ventile"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Ventile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Ventile 1")>  _
        Public Property Beschriftung_Druckverluste_Ventile_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Ventile_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Ventile_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Ventile 2")>  _
        Public Property Beschriftung_Druckverluste_Ventile_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Ventile_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Ventile_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Verbraucher")>  _
        Public Property Beschriftung_Druckverluste_Verbraucher() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Verbraucher"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Verbraucher") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Verbraucher 1")>  _
        Public Property Beschriftung_Druckverluste_Verbraucher_1() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Verbraucher_1"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Verbraucher_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Verbraucher 2")>  _
        Public Property Beschriftung_Druckverluste_Verbraucher_2() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Verbraucher_2"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Verbraucher_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Verbraucher 3")>  _
        Public Property Beschriftung_Druckverluste_Verbraucher_3() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Verbraucher_3"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Verbraucher_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Verbraucher 4")>  _
        Public Property Beschriftung_Druckverluste_Verbraucher_4() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Verbraucher_4"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Verbraucher_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Druckverluste Verbraucher 5")>  _
        Public Property Beschriftung_Druckverluste_Verbraucher_5() As String
            Get
                Return CType(Me("Beschriftung_Druckverluste_Verbraucher_5"),String)
            End Get
            Set
                Me("Beschriftung_Druckverluste_Verbraucher_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EE2024")>  _
        Public Property Beschriftung_EE2024() As String
            Get
                Return CType(Me("Beschriftung_EE2024"),String)
            End Get
            Set
                Me("Beschriftung_EE2024") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EH 40 KFN Neubau")>  _
        Public Property Beschriftung_EH_40_KFN_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_KFN_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_KFN_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EH 55 KFN Neubau")>  _
        Public Property Beschriftung_EH_55_KFN_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_55_KFN_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_KFN_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EH 55 KNN Neubau")>  _
        Public Property Beschriftung_EH_55_KNN_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_55_KNN_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_KNN_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("eigene Werte")>  _
        Public Property Beschriftung_eigene_Werte() As String
            Get
                Return CType(Me("Beschriftung_eigene_Werte"),String)
            End Get
            Set
                Me("Beschriftung_eigene_Werte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Eigentuemer")>  _
        Public Property Beschriftung_Eigentuemer() As String
            Get
                Return CType(Me("Beschriftung_Eigentuemer"),String)
            End Get
            Set
                Me("Beschriftung_Eigentuemer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ein Zonen Modell Zonentyp 6")>  _
        Public Property Beschriftung_Ein_Zonen_Modell_Zonentyp_6() As String
            Get
                Return CType(Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_6"),String)
            End Get
            Set
                Me("Beschriftung_Ein_Zonen_Modell_Zonentyp_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelfeuerstaette")>  _
        Public Property Beschriftung_Einzelfeuerstaette() As String
            Get
                Return CType(Me("Beschriftung_Einzelfeuerstaette"),String)
            End Get
            Set
                Me("Beschriftung_Einzelfeuerstaette") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelraumregelsystem")>  _
        Public Property Beschriftung_Einzelraumregelsystem() As String
            Get
                Return CType(Me("Beschriftung_Einzelraumregelsystem"),String)
            End Get
            Set
                Me("Beschriftung_Einzelraumregelsystem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelraumregelsystem HK 1")>  _
        Public Property Beschriftung_Einzelraumregelsystem_HK_1() As String
            Get
                Return CType(Me("Beschriftung_Einzelraumregelsystem_HK_1"),String)
            End Get
            Set
                Me("Beschriftung_Einzelraumregelsystem_HK_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelraumregelsystem HK 2")>  _
        Public Property Beschriftung_Einzelraumregelsystem_HK_2() As String
            Get
                Return CType(Me("Beschriftung_Einzelraumregelsystem_HK_2"),String)
            End Get
            Set
                Me("Beschriftung_Einzelraumregelsystem_HK_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelraumregelsystem HK 3")>  _
        Public Property Beschriftung_Einzelraumregelsystem_HK_3() As String
            Get
                Return CType(Me("Beschriftung_Einzelraumregelsystem_HK_3"),String)
            End Get
            Set
                Me("Beschriftung_Einzelraumregelsystem_HK_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einzelraumregelsystem HK 4")>  _
        Public Property Beschriftung_Einzelraumregelsystem_HK_4() As String
            Get
                Return CType(Me("Beschriftung_Einzelraumregelsystem_HK_4"),String)
            End Get
            Set
                Me("Beschriftung_Einzelraumregelsystem_HK_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektroheizung")>  _
        Public Property Beschriftung_Elektroheizung() As String
            Get
                Return CType(Me("Beschriftung_Elektroheizung"),String)
            End Get
            Set
                Me("Beschriftung_Elektroheizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektroheizung Art")>  _
        Public Property Beschriftung_Elektroheizung_Art() As String
            Get
                Return CType(Me("Beschriftung_Elektroheizung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Elektroheizung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektroheizung Art 1")>  _
        Public Property Beschriftung_Elektroheizung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Elektroheizung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Elektroheizung_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektroheizung Art 2")>  _
        Public Property Beschriftung_Elektroheizung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Elektroheizung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Elektroheizung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrospeichertyp")>  _
        Public Property Beschriftung_Elektrospeichertyp() As String
            Get
                Return CType(Me("Beschriftung_Elektrospeichertyp"),String)
            End Get
            Set
                Me("Beschriftung_Elektrospeichertyp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrospeichertyp 1")>  _
        Public Property Beschriftung_Elektrospeichertyp_1() As String
            Get
                Return CType(Me("Beschriftung_Elektrospeichertyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Elektrospeichertyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Elektrospeichertyp 2")>  _
        Public Property Beschriftung_Elektrospeichertyp_2() As String
            Get
                Return CType(Me("Beschriftung_Elektrospeichertyp_2"),String)
            End Get
            Set
                Me("Beschriftung_Elektrospeichertyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Endenergie vorh")>  _
        Public Property Beschriftung_Endenergie_vorh() As String
            Get
                Return CType(Me("Beschriftung_Endenergie_vorh"),String)
            End Get
            Set
                Me("Beschriftung_Endenergie_vorh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energieeinsparverordnung")>  _
        Public Property Beschriftung_Energieeinsparverordnung() As String
            Get
                Return CType(Me("Beschriftung_Energieeinsparverordnung"),String)
            End Get
            Set
                Me("Beschriftung_Energieeinsparverordnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 0")>  _
        Public Property Beschriftung_Energietraeger_EE2024_0() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_0"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 1")>  _
        Public Property Beschriftung_Energietraeger_EE2024_1() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_1"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 10")>  _
        Public Property Beschriftung_Energietraeger_EE2024_10() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_10"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 11")>  _
        Public Property Beschriftung_Energietraeger_EE2024_11() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_11"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 12")>  _
        Public Property Beschriftung_Energietraeger_EE2024_12() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_12"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 13")>  _
        Public Property Beschriftung_Energietraeger_EE2024_13() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_13"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 14")>  _
        Public Property Beschriftung_Energietraeger_EE2024_14() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_14"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 2")>  _
        Public Property Beschriftung_Energietraeger_EE2024_2() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_2"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 3")>  _
        Public Property Beschriftung_Energietraeger_EE2024_3() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_3"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 4")>  _
        Public Property Beschriftung_Energietraeger_EE2024_4() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_4"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 5")>  _
        Public Property Beschriftung_Energietraeger_EE2024_5() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_5"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 6")>  _
        Public Property Beschriftung_Energietraeger_EE2024_6() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_6"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 7")>  _
        Public Property Beschriftung_Energietraeger_EE2024_7() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_7"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 8")>  _
        Public Property Beschriftung_Energietraeger_EE2024_8() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_8"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Energietraeger EE2024 9")>  _
        Public Property Beschriftung_Energietraeger_EE2024_9() As String
            Get
                Return CType(Me("Beschriftung_Energietraeger_EE2024_9"),String)
            End Get
            Set
                Me("Beschriftung_Energietraeger_EE2024_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("erhoehte Strahlung")>  _
        Public Property Beschriftung_erhoehte_Strahlung() As String
            Get
                Return CType(Me("Beschriftung_erhoehte_Strahlung"),String)
            End Get
            Set
                Me("Beschriftung_erhoehte_Strahlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Anteil Zusatzheizung")>  _
        Public Property Beschriftung_Erz_Anteil_Zusatzheizung() As String
            Get
                Return CType(Me("Beschriftung_Erz_Anteil_Zusatzheizung"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Anteil_Zusatzheizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Bereitschaftswaermeverlust")>  _
        Public Property Beschriftung_Erz_Bereitschaftswaermeverlust() As String
            Get
                Return CType(Me("Beschriftung_Erz_Bereitschaftswaermeverlust"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Bereitschaftswaermeverlust") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Bezugswassertemperatur")>  _
        Public Property Beschriftung_Erz_Bezugswassertemperatur() As String
            Get
                Return CType(Me("Beschriftung_Erz_Bezugswassertemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Bezugswassertemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Einstrahlk IAM 50")>  _
        Public Property Beschriftung_Erz_Einstrahlk_IAM_50() As String
            Get
                Return CType(Me("Beschriftung_Erz_Einstrahlk_IAM_50"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Einstrahlk_IAM_50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Erzeugerwirkungsgrad")>  _
        Public Property Beschriftung_Erz_Erzeugerwirkungsgrad() As String
            Get
                Return CType(Me("Beschriftung_Erz_Erzeugerwirkungsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Erzeugerwirkungsgrad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Jahresarbeitszahl")>  _
        Public Property Beschriftung_Erz_Jahresarbeitszahl() As String
            Get
                Return CType(Me("Beschriftung_Erz_Jahresarbeitszahl"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Jahresarbeitszahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Kesselleistungsaufnahme")>  _
        Public Property Beschriftung_Erz_Kesselleistungsaufnahme() As String
            Get
                Return CType(Me("Beschriftung_Erz_Kesselleistungsaufnahme"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Kesselleistungsaufnahme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Kesselnennwaermeleistung")>  _
        Public Property Beschriftung_Erz_Kesselnennwaermeleistung() As String
            Get
                Return CType(Me("Beschriftung_Erz_Kesselnennwaermeleistung"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Kesselnennwaermeleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Kesselwirkungsgrad")>  _
        Public Property Beschriftung_Erz_Kesselwirkungsgrad() As String
            Get
                Return CType(Me("Beschriftung_Erz_Kesselwirkungsgrad"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Kesselwirkungsgrad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Koeffizient k1")>  _
        Public Property Beschriftung_Erz_Koeffizient_k1() As String
            Get
                Return CType(Me("Beschriftung_Erz_Koeffizient_k1"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Koeffizient_k1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Koeffizient k2")>  _
        Public Property Beschriftung_Erz_Koeffizient_k2() As String
            Get
                Return CType(Me("Beschriftung_Erz_Koeffizient_k2"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Koeffizient_k2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Kollektorflaeche")>  _
        Public Property Beschriftung_Erz_Kollektorflaeche() As String
            Get
                Return CType(Me("Beschriftung_Erz_Kollektorflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Kollektorflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Konversionsfaktor")>  _
        Public Property Beschriftung_Erz_Konversionsfaktor() As String
            Get
                Return CType(Me("Beschriftung_Erz_Konversionsfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Konversionsfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Leistungszahl")>  _
        Public Property Beschriftung_Erz_Leistungszahl() As String
            Get
                Return CType(Me("Beschriftung_Erz_Leistungszahl"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Leistungszahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Rohrlaenge")>  _
        Public Property Beschriftung_Erz_Rohrlaenge() As String
            Get
                Return CType(Me("Beschriftung_Erz_Rohrlaenge"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Rohrlaenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erz Waermekapazitaet")>  _
        Public Property Beschriftung_Erz_Waermekapazitaet() As String
            Get
                Return CType(Me("Beschriftung_Erz_Waermekapazitaet"),String)
            End Get
            Set
                Me("Beschriftung_Erz_Waermekapazitaet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger")>  _
        Public Property Beschriftung_Erzeuger() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 19")>  _
        Public Property Beschriftung_Erzeuger_EE2024_19() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_19"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_19") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 20")>  _
        Public Property Beschriftung_Erzeuger_EE2024_20() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_20"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_20") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 21")>  _
        Public Property Beschriftung_Erzeuger_EE2024_21() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_21"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_21") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 22")>  _
        Public Property Beschriftung_Erzeuger_EE2024_22() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_22"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 23")>  _
        Public Property Beschriftung_Erzeuger_EE2024_23() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_23"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_23") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 24")>  _
        Public Property Beschriftung_Erzeuger_EE2024_24() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_24"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_24") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 25")>  _
        Public Property Beschriftung_Erzeuger_EE2024_25() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_25"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_25") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 26")>  _
        Public Property Beschriftung_Erzeuger_EE2024_26() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_26"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_26") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 27")>  _
        Public Property Beschriftung_Erzeuger_EE2024_27() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_27"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_27") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 28")>  _
        Public Property Beschriftung_Erzeuger_EE2024_28() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_28"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_28") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 29")>  _
        Public Property Beschriftung_Erzeuger_EE2024_29() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_29"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_29") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 30")>  _
        Public Property Beschriftung_Erzeuger_EE2024_30() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_30"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_30") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 31")>  _
        Public Property Beschriftung_Erzeuger_EE2024_31() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_31"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_31") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 32")>  _
        Public Property Beschriftung_Erzeuger_EE2024_32() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_32"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_32") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 33")>  _
        Public Property Beschriftung_Erzeuger_EE2024_33() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_33"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_33") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 34")>  _
        Public Property Beschriftung_Erzeuger_EE2024_34() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_34"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_34") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 35")>  _
        Public Property Beschriftung_Erzeuger_EE2024_35() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_35"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_35") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 36")>  _
        Public Property Beschriftung_Erzeuger_EE2024_36() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_36"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_36") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 37")>  _
        Public Property Beschriftung_Erzeuger_EE2024_37() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_37"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_37") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 38")>  _
        Public Property Beschriftung_Erzeuger_EE2024_38() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_38"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_38") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 39")>  _
        Public Property Beschriftung_Erzeuger_EE2024_39() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_39"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_39") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 40")>  _
        Public Property Beschriftung_Erzeuger_EE2024_40() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_40"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 41")>  _
        Public Property Beschriftung_Erzeuger_EE2024_41() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_41"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_41") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 42")>  _
        Public Property Beschriftung_Erzeuger_EE2024_42() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_42"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_42") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 43")>  _
        Public Property Beschriftung_Erzeuger_EE2024_43() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_43"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_43") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 44")>  _
        Public Property Beschriftung_Erzeuger_EE2024_44() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_44"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_44") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 45")>  _
        Public Property Beschriftung_Erzeuger_EE2024_45() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_45"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_45") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 46")>  _
        Public Property Beschriftung_Erzeuger_EE2024_46() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_46"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_46") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 47")>  _
        Public Property Beschriftung_Erzeuger_EE2024_47() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_47"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_47") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 48")>  _
        Public Property Beschriftung_Erzeuger_EE2024_48() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_48"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_48") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 49")>  _
        Public Property Beschriftung_Erzeuger_EE2024_49() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_49"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_49") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 50")>  _
        Public Property Beschriftung_Erzeuger_EE2024_50() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_50"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeuger EE2024 51")>  _
        Public Property Beschriftung_Erzeuger_EE2024_51() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_51"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_EE2024_51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp")>  _
        Public Property Beschriftung_Erzeugertyp() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 1")>  _
        Public Property Beschriftung_Erzeugertyp_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 10")>  _
        Public Property Beschriftung_Erzeugertyp_10() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_10"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 100")>  _
        Public Property Beschriftung_Erzeugertyp_100() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_100"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 11")>  _
        Public Property Beschriftung_Erzeugertyp_11() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_11"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 12")>  _
        Public Property Beschriftung_Erzeugertyp_12() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_12"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 130")>  _
        Public Property Beschriftung_Erzeugertyp_130() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_130"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_130") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 131")>  _
        Public Property Beschriftung_Erzeugertyp_131() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_131"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_131") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 132")>  _
        Public Property Beschriftung_Erzeugertyp_132() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_132"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_132") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 135")>  _
        Public Property Beschriftung_Erzeugertyp_135() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_135"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_135") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 2")>  _
        Public Property Beschriftung_Erzeugertyp_2() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_2"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 3")>  _
        Public Property Beschriftung_Erzeugertyp_3() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_3"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4")>  _
        Public Property Beschriftung_Erzeugertyp_4() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 72")>  _
        Public Property Beschriftung_Erzeugertyp_4701_72() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_72"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_72") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 73")>  _
        Public Property Beschriftung_Erzeugertyp_4701_73() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_73"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_73") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 78")>  _
        Public Property Beschriftung_Erzeugertyp_4701_78() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_78"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_78") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 80")>  _
        Public Property Beschriftung_Erzeugertyp_4701_80() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_80"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_80") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 81")>  _
        Public Property Beschriftung_Erzeugertyp_4701_81() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_81"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_81") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 82")>  _
        Public Property Beschriftung_Erzeugertyp_4701_82() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_82"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_82") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 83")>  _
        Public Property Beschriftung_Erzeugertyp_4701_83() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_83"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_83") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 84")>  _
        Public Property Beschriftung_Erzeugertyp_4701_84() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_84"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_84") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 85")>  _
        Public Property Beschriftung_Erzeugertyp_4701_85() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_85"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 90")>  _
        Public Property Beschriftung_Erzeugertyp_4701_90() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_90"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_90") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 98")>  _
        Public Property Beschriftung_Erzeugertyp_4701_98() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_98"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_98") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 99")>  _
        Public Property Beschriftung_Erzeugertyp_4701_99() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_99"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_99") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 Solar")>  _
        Public Property Beschriftung_Erzeugertyp_4701_Solar() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_Solar"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_Solar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 4701 Zusatzheizung")>  _
        Public Property Beschriftung_Erzeugertyp_4701_Zusatzheizung() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_4701_Zusatzheizung"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_4701_Zusatzheizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 5")>  _
        Public Property Beschriftung_Erzeugertyp_5() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_5"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 50")>  _
        Public Property Beschriftung_Erzeugertyp_50() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_50"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 51")>  _
        Public Property Beschriftung_Erzeugertyp_51() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_51"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 52")>  _
        Public Property Beschriftung_Erzeugertyp_52() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_52"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_52") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 53")>  _
        Public Property Beschriftung_Erzeugertyp_53() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_53"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_53") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 54")>  _
        Public Property Beschriftung_Erzeugertyp_54() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_54"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_54") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 55")>  _
        Public Property Beschriftung_Erzeugertyp_55() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_55"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 56")>  _
        Public Property Beschriftung_Erzeugertyp_56() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_56"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_56") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 57")>  _
        Public Property Beschriftung_Erzeugertyp_57() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_57"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_57") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 6")>  _
        Public Property Beschriftung_Erzeugertyp_6() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_6"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 60")>  _
        Public Property Beschriftung_Erzeugertyp_60() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_60"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_60") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 61")>  _
        Public Property Beschriftung_Erzeugertyp_61() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_61"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_61") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 7")>  _
        Public Property Beschriftung_Erzeugertyp_7() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_7"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 75")>  _
        Public Property Beschriftung_Erzeugertyp_75() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_75"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_75") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 76")>  _
        Public Property Beschriftung_Erzeugertyp_76() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_76"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_76") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 77")>  _
        Public Property Beschriftung_Erzeugertyp_77() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_77"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_77") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 8")>  _
        Public Property Beschriftung_Erzeugertyp_8() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_8"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 80")>  _
        Public Property Beschriftung_Erzeugertyp_80() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_80"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_80") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 81")>  _
        Public Property Beschriftung_Erzeugertyp_81() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_81"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_81") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 82")>  _
        Public Property Beschriftung_Erzeugertyp_82() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_82"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_82") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 85")>  _
        Public Property Beschriftung_Erzeugertyp_85() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_85"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp 9")>  _
        Public Property Beschriftung_Erzeugertyp_9() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_9"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erzeugertyp keiner")>  _
        Public Property Beschriftung_Erzeugertyp_keiner() As String
            Get
                Return CType(Me("Beschriftung_Erzeugertyp_keiner"),String)
            End Get
            Set
                Me("Beschriftung_Erzeugertyp_keiner") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("f adapt")>  _
        Public Property Beschriftung_f_adapt() As String
            Get
                Return CType(Me("Beschriftung_f_adapt"),String)
            End Get
            Set
                Me("Beschriftung_f_adapt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Nutzung 1")>  _
        Public Property Beschriftung_Fenster_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Nutzung 2")>  _
        Public Property Beschriftung_Fenster_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Nutzung 3")>  _
        Public Property Beschriftung_Fenster_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Nutzung 4")>  _
        Public Property Beschriftung_Fenster_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Nutzung 5")>  _
        Public Property Beschriftung_Fenster_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Nutzung 6")>  _
        Public Property Beschriftung_Fenster_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 0")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_0() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_0"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 1")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 2")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 3")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 4")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 5")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 6")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 7")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_7() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_7"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz 8")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_8() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_8"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz SWS 14")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_14() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_14"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz SWS 15")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_15() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_15"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz SWS 16")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_16() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_16"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster Sonnenschutz SWS 17")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_SWS_17() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_SWS_17"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_SWS_17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterflaeche")>  _
        Public Property Beschriftung_Fensterflaeche() As String
            Get
                Return CType(Me("Beschriftung_Fensterflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Fensterflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterflaeche geneigt")>  _
        Public Property Beschriftung_Fensterflaeche_geneigt() As String
            Get
                Return CType(Me("Beschriftung_Fensterflaeche_geneigt"),String)
            End Get
            Set
                Me("Beschriftung_Fensterflaeche_geneigt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterflaeche Gesamt")>  _
        Public Property Beschriftung_Fensterflaeche_Gesamt() As String
            Get
                Return CType(Me("Beschriftung_Fensterflaeche_Gesamt"),String)
            End Get
            Set
                Me("Beschriftung_Fensterflaeche_Gesamt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterflaeche Nord")>  _
        Public Property Beschriftung_Fensterflaeche_Nord() As String
            Get
                Return CType(Me("Beschriftung_Fensterflaeche_Nord"),String)
            End Get
            Set
                Me("Beschriftung_Fensterflaeche_Nord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterflaeche ohne Tuer")>  _
        Public Property Beschriftung_Fensterflaeche_ohne_Tuer() As String
            Get
                Return CType(Me("Beschriftung_Fensterflaeche_ohne_Tuer"),String)
            End Get
            Set
                Me("Beschriftung_Fensterflaeche_ohne_Tuer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fensterflaechenanteil")>  _
        Public Property Beschriftung_Fensterflaechenanteil() As String
            Get
                Return CType(Me("Beschriftung_Fensterflaechenanteil"),String)
            End Get
            Set
                Me("Beschriftung_Fensterflaechenanteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Daemmklasse")>  _
        Public Property Beschriftung_Fernwaerme_Daemmklasse() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Daemmklasse"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Daemmklasse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Daemmklasse 1")>  _
        Public Property Beschriftung_Fernwaerme_Daemmklasse_1() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Daemmklasse_1"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Daemmklasse_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Daemmklasse 2")>  _
        Public Property Beschriftung_Fernwaerme_Daemmklasse_2() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Daemmklasse_2"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Daemmklasse_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Daemmklasse 3")>  _
        Public Property Beschriftung_Fernwaerme_Daemmklasse_3() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Daemmklasse_3"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Daemmklasse_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Daemmklasse 4")>  _
        Public Property Beschriftung_Fernwaerme_Daemmklasse_4() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Daemmklasse_4"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Daemmklasse_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Hausstation")>  _
        Public Property Beschriftung_Fernwaerme_Hausstation() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Hausstation"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Hausstation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Hausstation 1")>  _
        Public Property Beschriftung_Fernwaerme_Hausstation_1() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Hausstation_1"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Hausstation_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Hausstation 2")>  _
        Public Property Beschriftung_Fernwaerme_Hausstation_2() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Hausstation_2"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Hausstation_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Hausstation 3")>  _
        Public Property Beschriftung_Fernwaerme_Hausstation_3() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Hausstation_3"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Hausstation_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fernwaerme Hausstation 4")>  _
        Public Property Beschriftung_Fernwaerme_Hausstation_4() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_Hausstation_4"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_Hausstation_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Firmendaten")>  _
        Public Property Beschriftung_Firmendaten() As String
            Get
                Return CType(Me("Beschriftung_Firmendaten"),String)
            End Get
            Set
                Me("Beschriftung_Firmendaten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flachkollektor")>  _
        Public Property Beschriftung_Flachkollektor() As String
            Get
                Return CType(Me("Beschriftung_Flachkollektor"),String)
            End Get
            Set
                Me("Beschriftung_Flachkollektor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaeche")>  _
        Public Property Beschriftung_Flaeche() As String
            Get
                Return CType(Me("Beschriftung_Flaeche"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechen")>  _
        Public Property Beschriftung_Flaechen() As String
            Get
                Return CType(Me("Beschriftung_Flaechen"),String)
            End Get
            Set
                Me("Beschriftung_Flaechen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechenheizung System")>  _
        Public Property Beschriftung_Flaechenheizung_System() As String
            Get
                Return CType(Me("Beschriftung_Flaechenheizung_System"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenheizung_System") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechenheizung System 1")>  _
        Public Property Beschriftung_Flaechenheizung_System_1() As String
            Get
                Return CType(Me("Beschriftung_Flaechenheizung_System_1"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenheizung_System_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechenheizung System 2")>  _
        Public Property Beschriftung_Flaechenheizung_System_2() As String
            Get
                Return CType(Me("Beschriftung_Flaechenheizung_System_2"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenheizung_System_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechenheizung System 3")>  _
        Public Property Beschriftung_Flaechenheizung_System_3() As String
            Get
                Return CType(Me("Beschriftung_Flaechenheizung_System_3"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenheizung_System_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechenheizung System 4")>  _
        Public Property Beschriftung_Flaechenheizung_System_4() As String
            Get
                Return CType(Me("Beschriftung_Flaechenheizung_System_4"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenheizung_System_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flaechenheizung System 5")>  _
        Public Property Beschriftung_Flaechenheizung_System_5() As String
            Get
                Return CType(Me("Beschriftung_Flaechenheizung_System_5"),String)
            End Get
            Set
                Me("Beschriftung_Flaechenheizung_System_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Formelberechnung")>  _
        Public Property Beschriftung_Formelberechnung() As String
            Get
                Return CType(Me("Beschriftung_Formelberechnung"),String)
            End Get
            Set
                Me("Beschriftung_Formelberechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Freie Heizflaeche")>  _
        Public Property Beschriftung_Freie_Heizflaeche() As String
            Get
                Return CType(Me("Beschriftung_Freie_Heizflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Freie_Heizflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Frostbetrieb beruecksichtigt")>  _
        Public Property Beschriftung_Frostbetrieb_beruecksichtigt() As String
            Get
                Return CType(Me("Beschriftung_Frostbetrieb_beruecksichtigt"),String)
            End Get
            Set
                Me("Beschriftung_Frostbetrieb_beruecksichtigt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 3")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 4")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 5")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_5"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 6")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_6() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_6"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 7")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_7() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_7"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 8")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_8() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_8"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fussbodenheizung Art 9")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_9() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_9"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FX")>  _
        Public Property Beschriftung_FX() As String
            Get
                Return CType(Me("Beschriftung_FX"),String)
            End Get
            Set
                Me("Beschriftung_FX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeude Solltemperatur")>  _
        Public Property Beschriftung_Gebaeude_Solltemperatur() As String
            Get
                Return CType(Me("Beschriftung_Gebaeude_Solltemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeude_Solltemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudeenergiegesetz")>  _
        Public Property Beschriftung_Gebaeudeenergiegesetz() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudeenergiegesetz"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudeenergiegesetz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudemodernisierungsgesetz")>  _
        Public Property Beschriftung_Gebaeudemodernisierungsgesetz() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudemodernisierungsgesetz"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudemodernisierungsgesetz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 1201")>  _
        Public Property Beschriftung_Gebaeudetyp_1201() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1201"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1201") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 1301")>  _
        Public Property Beschriftung_Gebaeudetyp_1301() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1301"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1301") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 4108 1")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_1() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_1"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 4108 2")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_2() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_2"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 4108 3")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_3() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_3"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 4108 4")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_4() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_4"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 4108 6")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_6() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_6"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebaeudetyp 4108 7")>  _
        Public Property Beschriftung_Gebaeudetyp_4108_7() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_4108_7"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_4108_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("gekuehlte Nutzflaeche")>  _
        Public Property Beschriftung_gekuehlte_Nutzflaeche() As String
            Get
                Return CType(Me("Beschriftung_gekuehlte_Nutzflaeche"),String)
            End Get
            Set
                Me("Beschriftung_gekuehlte_Nutzflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("geregelte Pumpe")>  _
        Public Property Beschriftung_geregelte_Pumpe() As String
            Get
                Return CType(Me("Beschriftung_geregelte_Pumpe"),String)
            End Get
            Set
                Me("Beschriftung_geregelte_Pumpe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gewerberaum Flaeche")>  _
        Public Property Beschriftung_Gewerberaum_Flaeche() As String
            Get
                Return CType(Me("Beschriftung_Gewerberaum_Flaeche"),String)
            End Get
            Set
                Me("Beschriftung_Gewerberaum_Flaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gewerberaum vorhanden")>  _
        Public Property Beschriftung_Gewerberaum_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Gewerberaum_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Gewerberaum_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Grenz Temperatur")>  _
        Public Property Beschriftung_Grenz_Temperatur() As String
            Get
                Return CType(Me("Beschriftung_Grenz_Temperatur"),String)
            End Get
            Set
                Me("Beschriftung_Grenz_Temperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("grosse Solaranlage")>  _
        Public Property Beschriftung_grosse_Solaranlage() As String
            Get
                Return CType(Me("Beschriftung_grosse_Solaranlage"),String)
            End Get
            Set
                Me("Beschriftung_grosse_Solaranlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gruppe")>  _
        Public Property Beschriftung_Gruppe() As String
            Get
                Return CType(Me("Beschriftung_Gruppe"),String)
            End Get
            Set
                Me("Beschriftung_Gruppe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("GWert")>  _
        Public Property Beschriftung_GWert() As String
            Get
                Return CType(Me("Beschriftung_GWert"),String)
            End Get
            Set
                Me("Beschriftung_GWert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H T D")>  _
        Public Property Beschriftung_H_T_D() As String
            Get
                Return CType(Me("Beschriftung_H_T_D"),String)
            End Get
            Set
                Me("Beschriftung_H_T_D") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H T iu")>  _
        Public Property Beschriftung_H_T_iu() As String
            Get
                Return CType(Me("Beschriftung_H_T_iu"),String)
            End Get
            Set
                Me("Beschriftung_H_T_iu") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H T s")>  _
        Public Property Beschriftung_H_T_s() As String
            Get
                Return CType(Me("Beschriftung_H_T_s"),String)
            End Get
            Set
                Me("Beschriftung_H_T_s") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H T UWB")>  _
        Public Property Beschriftung_H_T_UWB() As String
            Get
                Return CType(Me("Beschriftung_H_T_UWB"),String)
            End Get
            Set
                Me("Beschriftung_H_T_UWB") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H T z")>  _
        Public Property Beschriftung_H_T_z() As String
            Get
                Return CType(Me("Beschriftung_H_T_z"),String)
            End Get
            Set
                Me("Beschriftung_H_T_z") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H V inf")>  _
        Public Property Beschriftung_H_V_inf() As String
            Get
                Return CType(Me("Beschriftung_H_V_inf"),String)
            End Get
            Set
                Me("Beschriftung_H_V_inf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H V mech")>  _
        Public Property Beschriftung_H_V_mech() As String
            Get
                Return CType(Me("Beschriftung_H_V_mech"),String)
            End Get
            Set
                Me("Beschriftung_H_V_mech") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("H V win")>  _
        Public Property Beschriftung_H_V_win() As String
            Get
                Return CType(Me("Beschriftung_H_V_win"),String)
            End Get
            Set
                Me("Beschriftung_H_V_win") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Art 2")>  _
        Public Property Beschriftung_Hallenheizung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Art 3")>  _
        Public Property Beschriftung_Hallenheizung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung System 1")>  _
        Public Property Beschriftung_Hallenheizung_System_1() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_System_1"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_System_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung System 2")>  _
        Public Property Beschriftung_Hallenheizung_System_2() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_System_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_System_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung 1")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_1() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_1"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung 2")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_2() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung System 1")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_System_1() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_System_1"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_System_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung System 2")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_System_2() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_System_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_System_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung System 3")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_System_3() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_System_3"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_System_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung System 4")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_System_4() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_System_4"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_System_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung System 5")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_System_5() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_System_5"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_System_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallenheizung Warmluftheizung System 6")>  _
        Public Property Beschriftung_Hallenheizung_Warmluftheizung_System_6() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Warmluftheizung_System_6"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Warmluftheizung_System_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem 1")>  _
        Public Property Beschriftung_Hallensystem_1() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_1"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem 2")>  _
        Public Property Beschriftung_Hallensystem_2() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 0")>  _
        Public Property Beschriftung_Hallensystem_dezentral_0() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_0"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 1")>  _
        Public Property Beschriftung_Hallensystem_dezentral_1() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_1"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 2")>  _
        Public Property Beschriftung_Hallensystem_dezentral_2() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 3")>  _
        Public Property Beschriftung_Hallensystem_dezentral_3() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_3"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 4")>  _
        Public Property Beschriftung_Hallensystem_dezentral_4() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_4"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 5")>  _
        Public Property Beschriftung_Hallensystem_dezentral_5() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_5"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 6")>  _
        Public Property Beschriftung_Hallensystem_dezentral_6() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_6"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 7")>  _
        Public Property Beschriftung_Hallensystem_dezentral_7() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_7"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem dezentral 8")>  _
        Public Property Beschriftung_Hallensystem_dezentral_8() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_dezentral_8"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_dezentral_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem zentral 0")>  _
        Public Property Beschriftung_Hallensystem_zentral_0() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_zentral_0"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_zentral_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem zentral 1")>  _
        Public Property Beschriftung_Hallensystem_zentral_1() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_zentral_1"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_zentral_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem zentral 2")>  _
        Public Property Beschriftung_Hallensystem_zentral_2() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_zentral_2"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_zentral_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem zentral 3")>  _
        Public Property Beschriftung_Hallensystem_zentral_3() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_zentral_3"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_zentral_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hallensystem zentral 4")>  _
        Public Property Beschriftung_Hallensystem_zentral_4() As String
            Get
                Return CType(Me("Beschriftung_Hallensystem_zentral_4"),String)
            End Get
            Set
                Me("Beschriftung_Hallensystem_zentral_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkreisanordnung")>  _
        Public Property Beschriftung_Heizkreisanordnung() As String
            Get
                Return CType(Me("Beschriftung_Heizkreisanordnung"),String)
            End Get
            Set
                Me("Beschriftung_Heizkreisanordnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkreisanordnung 1")>  _
        Public Property Beschriftung_Heizkreisanordnung_1() As String
            Get
                Return CType(Me("Beschriftung_Heizkreisanordnung_1"),String)
            End Get
            Set
                Me("Beschriftung_Heizkreisanordnung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkreisanordnung 2")>  _
        Public Property Beschriftung_Heizkreisanordnung_2() As String
            Get
                Return CType(Me("Beschriftung_Heizkreisanordnung_2"),String)
            End Get
            Set
                Me("Beschriftung_Heizkreisanordnung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkreisanordnung 3")>  _
        Public Property Beschriftung_Heizkreisanordnung_3() As String
            Get
                Return CType(Me("Beschriftung_Heizkreisanordnung_3"),String)
            End Get
            Set
                Me("Beschriftung_Heizkreisanordnung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkreisanordnung 4")>  _
        Public Property Beschriftung_Heizkreisanordnung_4() As String
            Get
                Return CType(Me("Beschriftung_Heizkreisanordnung_4"),String)
            End Get
            Set
                Me("Beschriftung_Heizkreisanordnung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizung")>  _
        Public Property Beschriftung_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizungsanlage")>  _
        Public Property Beschriftung_Heizungsanlage() As String
            Get
                Return CType(Me("Beschriftung_Heizungsanlage"),String)
            End Get
            Set
                Me("Beschriftung_Heizungsanlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Herstellerwerte")>  _
        Public Property Beschriftung_Herstellerwerte() As String
            Get
                Return CType(Me("Beschriftung_Herstellerwerte"),String)
            End Get
            Set
                Me("Beschriftung_Herstellerwerte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Himmelsrichtung")>  _
        Public Property Beschriftung_Himmelsrichtung() As String
            Get
                Return CType(Me("Beschriftung_Himmelsrichtung"),String)
            End Get
            Set
                Me("Beschriftung_Himmelsrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hinweis Gewerberaum vorhanden")>  _
        Public Property Beschriftung_Hinweis_Gewerberaum_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Hinweis_Gewerberaum_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Hinweis_Gewerberaum_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hinweis Serverraum vorhanden")>  _
        Public Property Beschriftung_Hinweis_Serverraum_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Hinweis_Serverraum_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Hinweis_Serverraum_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hoch")>  _
        Public Property Beschriftung_hoch() As String
            Get
                Return CType(Me("Beschriftung_hoch"),String)
            End Get
            Set
                Me("Beschriftung_hoch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hoehe")>  _
        Public Property Beschriftung_Hoehe() As String
            Get
                Return CType(Me("Beschriftung_Hoehe"),String)
            End Get
            Set
                Me("Beschriftung_Hoehe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("horizontale Verteilung")>  _
        Public Property Beschriftung_horizontale_Verteilung() As String
            Get
                Return CType(Me("Beschriftung_horizontale_Verteilung"),String)
            End Get
            Set
                Me("Beschriftung_horizontale_Verteilung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Horizontwinkel")>  _
        Public Property Beschriftung_Horizontwinkel() As String
            Get
                Return CType(Me("Beschriftung_Horizontwinkel"),String)
            End Get
            Set
                Me("Beschriftung_Horizontwinkel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Ein Rohr System 1")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_1() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_1"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Ein Rohr System 2")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_2() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_2"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Ein Rohr System 3")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_3() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_3"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Ein Rohr System 4")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_4() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_4"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Ein Rohr System 5")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_5() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_5"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Zwei Rohr System 1")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_1() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_1"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Zwei Rohr System 2")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_2() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_2"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Zwei Rohr System 3")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_3() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_3"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Zwei Rohr System 4")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_4() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_4"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich Zwei Rohr System 5")>  _
        Public Property Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_5() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_5"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenseite")>  _
        Public Property Beschriftung_Innenseite() As String
            Get
                Return CType(Me("Beschriftung_Innenseite"),String)
            End Get
            Set
                Me("Beschriftung_Innenseite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("innerhalb Verteilungsstraenge")>  _
        Public Property Beschriftung_innerhalb_Verteilungsstraenge() As String
            Get
                Return CType(Me("Beschriftung_innerhalb_Verteilungsstraenge"),String)
            End Get
            Set
                Me("Beschriftung_innerhalb_Verteilungsstraenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Installationswand 1")>  _
        Public Property Beschriftung_Installationswand_1() As String
            Get
                Return CType(Me("Beschriftung_Installationswand_1"),String)
            End Get
            Set
                Me("Beschriftung_Installationswand_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Installationswand 2")>  _
        Public Property Beschriftung_Installationswand_2() As String
            Get
                Return CType(Me("Beschriftung_Installationswand_2"),String)
            End Get
            Set
                Me("Beschriftung_Installationswand_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Integrierte Heizflaeche")>  _
        Public Property Beschriftung_Integrierte_Heizflaeche() As String
            Get
                Return CType(Me("Beschriftung_Integrierte_Heizflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Integrierte_Heizflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Interne Gewinne")>  _
        Public Property Beschriftung_Interne_Gewinne() As String
            Get
                Return CType(Me("Beschriftung_Interne_Gewinne"),String)
            End Get
            Set
                Me("Beschriftung_Interne_Gewinne") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaeltetraeger")>  _
        Public Property Beschriftung_Kaeltetraeger() As String
            Get
                Return CType(Me("Beschriftung_Kaeltetraeger"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltetraeger") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaeltetraeger 1")>  _
        Public Property Beschriftung_Kaeltetraeger_1() As String
            Get
                Return CType(Me("Beschriftung_Kaeltetraeger_1"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltetraeger_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaeltetraeger 2")>  _
        Public Property Beschriftung_Kaeltetraeger_2() As String
            Get
                Return CType(Me("Beschriftung_Kaeltetraeger_2"),String)
            End Get
            Set
                Me("Beschriftung_Kaeltetraeger_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kaltwasserverteilkreis")>  _
        Public Property Beschriftung_Kaltwasserverteilkreis() As String
            Get
                Return CType(Me("Beschriftung_Kaltwasserverteilkreis"),String)
            End Get
            Set
                Me("Beschriftung_Kaltwasserverteilkreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("keine Bewertung")>  _
        Public Property Beschriftung_keine_Bewertung() As String
            Get
                Return CType(Me("Beschriftung_keine_Bewertung"),String)
            End Get
            Set
                Me("Beschriftung_keine_Bewertung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keller Nutzung 1")>  _
        Public Property Beschriftung_Keller_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keller Nutzung 2")>  _
        Public Property Beschriftung_Keller_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keller Nutzung 3")>  _
        Public Property Beschriftung_Keller_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keller Nutzung 4")>  _
        Public Property Beschriftung_Keller_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Keller Nutzung 5")>  _
        Public Property Beschriftung_Keller_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kellerbauteil")>  _
        Public Property Beschriftung_Kellerbauteil() As String
            Get
                Return CType(Me("Beschriftung_Kellerbauteil"),String)
            End Get
            Set
                Me("Beschriftung_Kellerbauteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kessel Nennwaermeleistung")>  _
        Public Property Beschriftung_Kessel_Nennwaermeleistung() As String
            Get
                Return CType(Me("Beschriftung_Kessel_Nennwaermeleistung"),String)
            End Get
            Set
                Me("Beschriftung_Kessel_Nennwaermeleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Foerderbedingungen 2")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_2() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_2"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Foerderbedingungen 3")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_3() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_3"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Foerderbedingungen NWB 0")>  _
        Public Property Beschriftung_KfW_Foerderbedingungen_NWB_0() As String
            Get
                Return CType(Me("Beschriftung_KfW_Foerderbedingungen_NWB_0"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Foerderbedingungen_NWB_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Nachweis")>  _
        Public Property Beschriftung_KfW_Nachweis() As String
            Get
                Return CType(Me("Beschriftung_KfW_Nachweis"),String)
            End Get
            Set
                Me("Beschriftung_KfW_Nachweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("kleine Solaranlage")>  _
        Public Property Beschriftung_kleine_Solaranlage() As String
            Get
                Return CType(Me("Beschriftung_kleine_Solaranlage"),String)
            End Get
            Set
                Me("Beschriftung_kleine_Solaranlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Klima")>  _
        Public Property Beschriftung_Klima() As String
            Get
                Return CType(Me("Beschriftung_Klima"),String)
            End Get
            Set
                Me("Beschriftung_Klima") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Klimaanlage")>  _
        Public Property Beschriftung_Klimaanlage() As String
            Get
                Return CType(Me("Beschriftung_Klimaanlage"),String)
            End Get
            Set
                Me("Beschriftung_Klimaanlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kollektorflaeche")>  _
        Public Property Beschriftung_Kollektorflaeche() As String
            Get
                Return CType(Me("Beschriftung_Kollektorflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Kollektorflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kollektortyp")>  _
        Public Property Beschriftung_Kollektortyp() As String
            Get
                Return CType(Me("Beschriftung_Kollektortyp"),String)
            End Get
            Set
                Me("Beschriftung_Kollektortyp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kontrollsystem")>  _
        Public Property Beschriftung_Kontrollsystem() As String
            Get
                Return CType(Me("Beschriftung_Kontrollsystem"),String)
            End Get
            Set
                Me("Beschriftung_Kontrollsystem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Korrekturfaktor Laufzeit Ventilator")>  _
        Public Property Beschriftung_Korrekturfaktor_Laufzeit_Ventilator() As String
            Get
                Return CType(Me("Beschriftung_Korrekturfaktor_Laufzeit_Ventilator"),String)
            End Get
            Set
                Me("Beschriftung_Korrekturfaktor_Laufzeit_Ventilator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kurzbezeichnung")>  _
        Public Property Beschriftung_Kurzbezeichnung() As String
            Get
                Return CType(Me("Beschriftung_Kurzbezeichnung"),String)
            End Get
            Set
                Me("Beschriftung_Kurzbezeichnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KWK")>  _
        Public Property Beschriftung_KWK() As String
            Get
                Return CType(Me("Beschriftung_KWK"),String)
            End Get
            Set
                Me("Beschriftung_KWK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Label Aussenflaeche")>  _
        Public Property Beschriftung_Label_Aussenflaeche() As String
            Get
                Return CType(Me("Beschriftung_Label_Aussenflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Label_Aussenflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Laengen")>  _
        Public Property Beschriftung_Laengen() As String
            Get
                Return CType(Me("Beschriftung_Laengen"),String)
            End Get
            Set
                Me("Beschriftung_Laengen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lambda")>  _
        Public Property Beschriftung_Lambda() As String
            Get
                Return CType(Me("Beschriftung_Lambda"),String)
            End Get
            Set
                Me("Beschriftung_Lambda") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Laufzeit")>  _
        Public Property Beschriftung_Laufzeit() As String
            Get
                Return CType(Me("Beschriftung_Laufzeit"),String)
            End Get
            Set
                Me("Beschriftung_Laufzeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leistungsbedarf Regelung")>  _
        Public Property Beschriftung_Leistungsbedarf_Regelung() As String
            Get
                Return CType(Me("Beschriftung_Leistungsbedarf_Regelung"),String)
            End Get
            Set
                Me("Beschriftung_Leistungsbedarf_Regelung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leistungsbedarf Regelung Check")>  _
        Public Property Beschriftung_Leistungsbedarf_Regelung_Check() As String
            Get
                Return CType(Me("Beschriftung_Leistungsbedarf_Regelung_Check"),String)
            End Get
            Set
                Me("Beschriftung_Leistungsbedarf_Regelung_Check") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leitungslaenge")>  _
        Public Property Beschriftung_Leitungslaenge() As String
            Get
                Return CType(Me("Beschriftung_Leitungslaenge"),String)
            End Get
            Set
                Me("Beschriftung_Leitungslaenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leitungsverlegung")>  _
        Public Property Beschriftung_Leitungsverlegung() As String
            Get
                Return CType(Me("Beschriftung_Leitungsverlegung"),String)
            End Get
            Set
                Me("Beschriftung_Leitungsverlegung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leitungsverlegung 1")>  _
        Public Property Beschriftung_Leitungsverlegung_1() As String
            Get
                Return CType(Me("Beschriftung_Leitungsverlegung_1"),String)
            End Get
            Set
                Me("Beschriftung_Leitungsverlegung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Leitungsverlegung 2")>  _
        Public Property Beschriftung_Leitungsverlegung_2() As String
            Get
                Return CType(Me("Beschriftung_Leitungsverlegung_2"),String)
            End Get
            Set
                Me("Beschriftung_Leitungsverlegung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lizenz")>  _
        Public Property Beschriftung_Lizenz() As String
            Get
                Return CType(Me("Beschriftung_Lizenz"),String)
            End Get
            Set
                Me("Beschriftung_Lizenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("lokaler erneuerbarer Strom")>  _
        Public Property Beschriftung_lokaler_erneuerbarer_Strom() As String
            Get
                Return CType(Me("Beschriftung_lokaler_erneuerbarer_Strom"),String)
            End Get
            Set
                Me("Beschriftung_lokaler_erneuerbarer_Strom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftung Abluftanlage")>  _
        Public Property Beschriftung_Lueftung_Abluftanlage() As String
            Get
                Return CType(Me("Beschriftung_Lueftung_Abluftanlage"),String)
            End Get
            Set
                Me("Beschriftung_Lueftung_Abluftanlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftung HR")>  _
        Public Property Beschriftung_Lueftung_HR() As String
            Get
                Return CType(Me("Beschriftung_Lueftung_HR"),String)
            End Get
            Set
                Me("Beschriftung_Lueftung_HR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftung WP")>  _
        Public Property Beschriftung_Lueftung_WP() As String
            Get
                Return CType(Me("Beschriftung_Lueftung_WP"),String)
            End Get
            Set
                Me("Beschriftung_Lueftung_WP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftung WRG")>  _
        Public Property Beschriftung_Lueftung_WRG() As String
            Get
                Return CType(Me("Beschriftung_Lueftung_WRG"),String)
            End Get
            Set
                Me("Beschriftung_Lueftung_WRG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftungskonzept 1")>  _
        Public Property Beschriftung_Lueftungskonzept_1() As String
            Get
                Return CType(Me("Beschriftung_Lueftungskonzept_1"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungskonzept_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftungskonzept 2")>  _
        Public Property Beschriftung_Lueftungskonzept_2() As String
            Get
                Return CType(Me("Beschriftung_Lueftungskonzept_2"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungskonzept_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftungskonzept 3")>  _
        Public Property Beschriftung_Lueftungskonzept_3() As String
            Get
                Return CType(Me("Beschriftung_Lueftungskonzept_3"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungskonzept_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftungskonzept 4")>  _
        Public Property Beschriftung_Lueftungskonzept_4() As String
            Get
                Return CType(Me("Beschriftung_Lueftungskonzept_4"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungskonzept_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lueftungswaermeverlust")>  _
        Public Property Beschriftung_Lueftungswaermeverlust() As String
            Get
                Return CType(Me("Beschriftung_Lueftungswaermeverlust"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungswaermeverlust") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung Art")>  _
        Public Property Beschriftung_Luftheizung_Art() As String
            Get
                Return CType(Me("Beschriftung_Luftheizung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Luftheizung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung Art 1")>  _
        Public Property Beschriftung_Luftheizung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Luftheizung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Luftheizung_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung Art 2")>  _
        Public Property Beschriftung_Luftheizung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Luftheizung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Luftheizung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung Art 3")>  _
        Public Property Beschriftung_Luftheizung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Luftheizung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Luftheizung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftheizung Art 4")>  _
        Public Property Beschriftung_Luftheizung_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Luftheizung_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Luftheizung_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Material")>  _
        Public Property Beschriftung_Material() As String
            Get
                Return CType(Me("Beschriftung_Material"),String)
            End Get
            Set
                Me("Beschriftung_Material") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MeinSanierungsfahrplan")>  _
        Public Property Beschriftung_MeinSanierungsfahrplan() As String
            Get
                Return CType(Me("Beschriftung_MeinSanierungsfahrplan"),String)
            End Get
            Set
                Me("Beschriftung_MeinSanierungsfahrplan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mindestaußenluftvolumenstrom Gebaeude")>  _
        Public Property Beschriftung_Mindestaußenluftvolumenstrom_Gebaeude() As String
            Get
                Return CType(Me("Beschriftung_Mindestaußenluftvolumenstrom_Gebaeude"),String)
            End Get
            Set
                Me("Beschriftung_Mindestaußenluftvolumenstrom_Gebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mindestwaermeschutz")>  _
        Public Property Beschriftung_Mindestwaermeschutz() As String
            Get
                Return CType(Me("Beschriftung_Mindestwaermeschutz"),String)
            End Get
            Set
                Me("Beschriftung_Mindestwaermeschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittl Umgebungstemperatur")>  _
        Public Property Beschriftung_mittl_Umgebungstemperatur() As String
            Get
                Return CType(Me("Beschriftung_mittl_Umgebungstemperatur"),String)
            End Get
            Set
                Me("Beschriftung_mittl_Umgebungstemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlere Leistungsaufnahme")>  _
        Public Property Beschriftung_mittlere_Leistungsaufnahme() As String
            Get
                Return CType(Me("Beschriftung_mittlere_Leistungsaufnahme"),String)
            End Get
            Set
                Me("Beschriftung_mittlere_Leistungsaufnahme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Monatsbilanz")>  _
        Public Property Beschriftung_Monatsbilanz() As String
            Get
                Return CType(Me("Beschriftung_Monatsbilanz"),String)
            End Get
            Set
                Me("Beschriftung_Monatsbilanz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachlueftung 0")>  _
        Public Property Beschriftung_Nachlueftung_0() As String
            Get
                Return CType(Me("Beschriftung_Nachlueftung_0"),String)
            End Get
            Set
                Me("Beschriftung_Nachlueftung_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachlueftung 1")>  _
        Public Property Beschriftung_Nachlueftung_1() As String
            Get
                Return CType(Me("Beschriftung_Nachlueftung_1"),String)
            End Get
            Set
                Me("Beschriftung_Nachlueftung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nachlueftung 2")>  _
        Public Property Beschriftung_Nachlueftung_2() As String
            Get
                Return CType(Me("Beschriftung_Nachlueftung_2"),String)
            End Get
            Set
                Me("Beschriftung_Nachlueftung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nennleistungsaufnahme Pumpe")>  _
        Public Property Beschriftung_Nennleistungsaufnahme_Pumpe() As String
            Get
                Return CType(Me("Beschriftung_Nennleistungsaufnahme_Pumpe"),String)
            End Get
            Set
                Me("Beschriftung_Nennleistungsaufnahme_Pumpe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nettoflaeche je Wohneinheit")>  _
        Public Property Beschriftung_Nettoflaeche_je_Wohneinheit() As String
            Get
                Return CType(Me("Beschriftung_Nettoflaeche_je_Wohneinheit"),String)
            End Get
            Set
                Me("Beschriftung_Nettoflaeche_je_Wohneinheit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Norm 4108 3 0")>  _
        Public Property Beschriftung_Norm_4108_3_0() As String
            Get
                Return CType(Me("Beschriftung_Norm_4108_3_0"),String)
            End Get
            Set
                Me("Beschriftung_Norm_4108_3_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Norm 4108 3 1")>  _
        Public Property Beschriftung_Norm_4108_3_1() As String
            Get
                Return CType(Me("Beschriftung_Norm_4108_3_1"),String)
            End Get
            Set
                Me("Beschriftung_Norm_4108_3_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsbedingter Mindestaußenluftwechsel")>  _
        Public Property Beschriftung_Nutzungsbedingter_Mindestaußenluftwechsel() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsbedingter_Mindestaußenluftwechsel"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsbedingter_Mindestaußenluftwechsel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Arbeitshilfen")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Arbeitshilfen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Arbeitshilfen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Arbeitshilfen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Beschreibung")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Beschreibung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Beschreibung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Beschreibung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung DIN")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_DIN() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_DIN"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_DIN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung gering")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_gering() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_gering"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_gering") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Hoehe der Nutzebene")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Hoehe_der_Nutzebene() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Hoehe_der_Nutzebene"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Hoehe_der_Nutzebene") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung keine")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_keine() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_keine"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_keine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Luftvolumenstrom")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Luftvolumenstrom() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Luftvolumenstrom"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Luftvolumenstrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Luftwechsel")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Luftwechsel() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Luftwechsel"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Luftwechsel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Luftwechsel nur Luft")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Luftwechsel_nur_Luft() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Luftwechsel_nur_Luft"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Luftwechsel_nur_Luft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung max spezifische Leistung")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_max_spezifische_Leistung() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_max_spezifische_Leistung"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_max_spezifische_Leistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung maximale Belegungsdichte")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_maximale_Belegungsdichte() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_maximale_Belegungsdichte"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_maximale_Belegungsdichte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung mechanischer Aussenluftvolumenstrom")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_mechanischer_Aussenluftvolumenstrom() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_mechanischer_Aussenluftvolumenstrom"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_mechanischer_Aussenluftvolumenstrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Minderungsfaktor")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Minderungsfaktor() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Minderungsfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Minderungsfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Minderungsfaktor Gebaeudebetriebszeit")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Minderungsfaktor_Gebaeudebetriebszeit() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Minderungsfaktor_Gebaeudebetriebszeit"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Minderungsfaktor_Gebaeudebetriebszeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Mindesaussenluftvolumenstrom")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Mindesaussenluftvolumenstrom() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Mindesaussenluftvolumenstrom"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Mindesaussenluftvolumenstrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung mit Toleranz")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_mit_Toleranz() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_mit_Toleranz"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_mit_Toleranz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung ohne Toleranz")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_ohne_Toleranz() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_ohne_Toleranz"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_ohne_Toleranz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Person")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Person() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Person"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Person") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Raumindex")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Raumindex() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Raumindex"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Raumindex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Raumkonditionen 2")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Raumkonditionen_2() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Raumkonditionen_2"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Raumkonditionen_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung relative Abwesenheit")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_relative_Abwesenheit() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_relative_Abwesenheit"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_relative_Abwesenheit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung und Person")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_und_Person() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_und_Person"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_und_Person") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Waermezufuhr Arbeitshilfen je Tag")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Arbeitshilfen_je_Tag() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Arbeitshilfen_je_Tag"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Arbeitshilfen_je_Tag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Waermezufuhr Personen je Tag")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Personen_je_Tag() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Personen_je_Tag"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Personen_je_Tag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Wartungswert der Beleuchtungsstaerke")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Wartungswert_der_Beleuchtungsstaerke() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Wartungswert_der_Beleuchtungsstaerke"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Wartungswert_der_Beleuchtungsstaerke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzungsrandbedingung Watt Personen")>  _
        Public Property Beschriftung_Nutzungsrandbedingung_Watt_Personen() As String
            Get
                Return CType(Me("Beschriftung_Nutzungsrandbedingung_Watt_Personen"),String)
            End Get
            Set
                Me("Beschriftung_Nutzungsrandbedingung_Watt_Personen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oeffentlich Rechtlicher Nachweis")>  _
        Public Property Beschriftung_Oeffentlich_Rechtlicher_Nachweis() As String
            Get
                Return CType(Me("Beschriftung_Oeffentlich_Rechtlicher_Nachweis"),String)
            End Get
            Set
                Me("Beschriftung_Oeffentlich_Rechtlicher_Nachweis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oeffnung")>  _
        Public Property Beschriftung_Oeffnung() As String
            Get
                Return CType(Me("Beschriftung_Oeffnung"),String)
            End Get
            Set
                Me("Beschriftung_Oeffnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opak Material 10")>  _
        Public Property Beschriftung_Opak_Material_10() As String
            Get
                Return CType(Me("Beschriftung_Opak_Material_10"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Material_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opake Bauteile")>  _
        Public Property Beschriftung_Opake_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_Opake_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_Opake_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne Dach")>  _
        Public Property Beschriftung_Opake_Gewinne_Dach() As String
            Get
                Return CType(Me("Beschriftung_Opake_Gewinne_Dach"),String)
            End Get
            Set
                Me("Beschriftung_Opake_Gewinne_Dach") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne Decke")>  _
        Public Property Beschriftung_Opake_Gewinne_Decke() As String
            Get
                Return CType(Me("Beschriftung_Opake_Gewinne_Decke"),String)
            End Get
            Set
                Me("Beschriftung_Opake_Gewinne_Decke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne Wand")>  _
        Public Property Beschriftung_Opake_Gewinne_Wand() As String
            Get
                Return CType(Me("Beschriftung_Opake_Gewinne_Wand"),String)
            End Get
            Set
                Me("Beschriftung_Opake_Gewinne_Wand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("passive Kuehlung")>  _
        Public Property Beschriftung_passive_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_passive_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_passive_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Photovoltaik")>  _
        Public Property Beschriftung_Photovoltaik() As String
            Get
                Return CType(Me("Beschriftung_Photovoltaik"),String)
            End Get
            Set
                Me("Beschriftung_Photovoltaik") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Profil")>  _
        Public Property Beschriftung_Profil() As String
            Get
                Return CType(Me("Beschriftung_Profil"),String)
            End Get
            Set
                Me("Beschriftung_Profil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pumpe Neu Altbau 2")>  _
        Public Property Beschriftung_Pumpe_Neu_Altbau_2() As String
            Get
                Return CType(Me("Beschriftung_Pumpe_Neu_Altbau_2"),String)
            End Get
            Set
                Me("Beschriftung_Pumpe_Neu_Altbau_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pumpenregelung Art")>  _
        Public Property Beschriftung_Pumpenregelung_Art() As String
            Get
                Return CType(Me("Beschriftung_Pumpenregelung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenregelung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Art Verrechnung 1")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_1() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_1"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Art Verrechnung 2")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_2() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_2"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Art Verrechnung 3")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_3() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_3"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Art Verrechnung 4")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_4() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_4"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Art Verrechnung 7")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_7() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_7"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Art Verrechnung 8")>  _
        Public Property Beschriftung_PV_Art_Verrechnung_8() As String
            Get
                Return CType(Me("Beschriftung_PV_Art_Verrechnung_8"),String)
            End Get
            Set
                Me("Beschriftung_PV_Art_Verrechnung_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Manuell 1")>  _
        Public Property Beschriftung_PV_Manuell_1() As String
            Get
                Return CType(Me("Beschriftung_PV_Manuell_1"),String)
            End Get
            Set
                Me("Beschriftung_PV_Manuell_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Manuell 2")>  _
        Public Property Beschriftung_PV_Manuell_2() As String
            Get
                Return CType(Me("Beschriftung_PV_Manuell_2"),String)
            End Get
            Set
                Me("Beschriftung_PV_Manuell_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Zelltyp 1")>  _
        Public Property Beschriftung_PV_Zelltyp_1() As String
            Get
                Return CType(Me("Beschriftung_PV_Zelltyp_1"),String)
            End Get
            Set
                Me("Beschriftung_PV_Zelltyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Zelltyp 2")>  _
        Public Property Beschriftung_PV_Zelltyp_2() As String
            Get
                Return CType(Me("Beschriftung_PV_Zelltyp_2"),String)
            End Get
            Set
                Me("Beschriftung_PV_Zelltyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PV Zelltyp 3")>  _
        Public Property Beschriftung_PV_Zelltyp_3() As String
            Get
                Return CType(Me("Beschriftung_PV_Zelltyp_3"),String)
            End Get
            Set
                Me("Beschriftung_PV_Zelltyp_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum Solltemperatur")>  _
        Public Property Beschriftung_Raum_Solltemperatur() As String
            Get
                Return CType(Me("Beschriftung_Raum_Solltemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Raum_Solltemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum Solltemperatur 1")>  _
        Public Property Beschriftung_Raum_Solltemperatur_1() As String
            Get
                Return CType(Me("Beschriftung_Raum_Solltemperatur_1"),String)
            End Get
            Set
                Me("Beschriftung_Raum_Solltemperatur_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum Solltemperatur 2")>  _
        Public Property Beschriftung_Raum_Solltemperatur_2() As String
            Get
                Return CType(Me("Beschriftung_Raum_Solltemperatur_2"),String)
            End Get
            Set
                Me("Beschriftung_Raum_Solltemperatur_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raum Solltemperatur 3")>  _
        Public Property Beschriftung_Raum_Solltemperatur_3() As String
            Get
                Return CType(Me("Beschriftung_Raum_Solltemperatur_3"),String)
            End Get
            Set
                Me("Beschriftung_Raum_Solltemperatur_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzanlage Klima")>  _
        Public Property Beschriftung_Referenzanlage_Klima() As String
            Get
                Return CType(Me("Beschriftung_Referenzanlage_Klima"),String)
            End Get
            Set
                Me("Beschriftung_Referenzanlage_Klima") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzgebaeude Heizung 4108 1")>  _
        Public Property Beschriftung_Referenzgebaeude_Heizung_4108_1() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Heizung_4108_1"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Heizung_4108_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzgebaeude Lueftung 4108 2009 1")>  _
        Public Property Beschriftung_Referenzgebaeude_Lueftung_4108_2009_1() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Lueftung_4108_2009_1"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Lueftung_4108_2009_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzgebaeude Warmwasser 4108 1")>  _
        Public Property Beschriftung_Referenzgebaeude_Warmwasser_4108_1() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Warmwasser_4108_1"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Warmwasser_4108_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzgebaeude Warmwasser 4108 2")>  _
        Public Property Beschriftung_Referenzgebaeude_Warmwasser_4108_2() As String
            Get
                Return CType(Me("Beschriftung_Referenzgebaeude_Warmwasser_4108_2"),String)
            End Get
            Set
                Me("Beschriftung_Referenzgebaeude_Warmwasser_4108_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelguete")>  _
        Public Property Beschriftung_Regelguete() As String
            Get
                Return CType(Me("Beschriftung_Regelguete"),String)
            End Get
            Set
                Me("Beschriftung_Regelguete") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelguete 1")>  _
        Public Property Beschriftung_Regelguete_1() As String
            Get
                Return CType(Me("Beschriftung_Regelguete_1"),String)
            End Get
            Set
                Me("Beschriftung_Regelguete_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelguete 2")>  _
        Public Property Beschriftung_Regelguete_2() As String
            Get
                Return CType(Me("Beschriftung_Regelguete_2"),String)
            End Get
            Set
                Me("Beschriftung_Regelguete_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung")>  _
        Public Property Beschriftung_Regelung() As String
            Get
                Return CType(Me("Beschriftung_Regelung"),String)
            End Get
            Set
                Me("Beschriftung_Regelung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art")>  _
        Public Property Beschriftung_Regelung_Art() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 1")>  _
        Public Property Beschriftung_Regelung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 10")>  _
        Public Property Beschriftung_Regelung_Art_10() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_10"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 13")>  _
        Public Property Beschriftung_Regelung_Art_13() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_13"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 2")>  _
        Public Property Beschriftung_Regelung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 3")>  _
        Public Property Beschriftung_Regelung_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 4")>  _
        Public Property Beschriftung_Regelung_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 5")>  _
        Public Property Beschriftung_Regelung_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_5"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 6")>  _
        Public Property Beschriftung_Regelung_Art_6() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_6"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 8")>  _
        Public Property Beschriftung_Regelung_Art_8() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_8"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art 9")>  _
        Public Property Beschriftung_Regelung_Art_9() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_9"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art Direktheizung 1")>  _
        Public Property Beschriftung_Regelung_Art_Direktheizung_1() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_Direktheizung_1"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_Direktheizung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art Direktheizung 2")>  _
        Public Property Beschriftung_Regelung_Art_Direktheizung_2() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_Direktheizung_2"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_Direktheizung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art Speicherheizung 2")>  _
        Public Property Beschriftung_Regelung_Art_Speicherheizung_2() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_Speicherheizung_2"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_Speicherheizung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Regelung Art Speicherheizung 3")>  _
        Public Property Beschriftung_Regelung_Art_Speicherheizung_3() As String
            Get
                Return CType(Me("Beschriftung_Regelung_Art_Speicherheizung_3"),String)
            End Get
            Set
                Me("Beschriftung_Regelung_Art_Speicherheizung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Registriernummer")>  _
        Public Property Beschriftung_Registriernummer() As String
            Get
                Return CType(Me("Beschriftung_Registriernummer"),String)
            End Get
            Set
                Me("Beschriftung_Registriernummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reihenschaltung Pufferspeicher")>  _
        Public Property Beschriftung_Reihenschaltung_Pufferspeicher() As String
            Get
                Return CType(Me("Beschriftung_Reihenschaltung_Pufferspeicher"),String)
            End Get
            Set
                Me("Beschriftung_Reihenschaltung_Pufferspeicher") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Relative Abwesenheit RLT")>  _
        Public Property Beschriftung_Relative_Abwesenheit_RLT() As String
            Get
                Return CType(Me("Beschriftung_Relative_Abwesenheit_RLT"),String)
            End Get
            Set
                Me("Beschriftung_Relative_Abwesenheit_RLT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RichtwerteWW Menge Nutzungsbezug")>  _
        Public Property Beschriftung_RichtwerteWW_Menge_Nutzungsbezug() As String
            Get
                Return CType(Me("Beschriftung_RichtwerteWW_Menge_Nutzungsbezug"),String)
            End Get
            Set
                Me("Beschriftung_RichtwerteWW_Menge_Nutzungsbezug") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Roehrenkollektor")>  _
        Public Property Beschriftung_Roehrenkollektor() As String
            Get
                Return CType(Me("Beschriftung_Roehrenkollektor"),String)
            End Get
            Set
                Me("Beschriftung_Roehrenkollektor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schutz Einfrieren")>  _
        Public Property Beschriftung_Schutz_Einfrieren() As String
            Get
                Return CType(Me("Beschriftung_Schutz_Einfrieren"),String)
            End Get
            Set
                Me("Beschriftung_Schutz_Einfrieren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schutz Einfrieren 1")>  _
        Public Property Beschriftung_Schutz_Einfrieren_1() As String
            Get
                Return CType(Me("Beschriftung_Schutz_Einfrieren_1"),String)
            End Get
            Set
                Me("Beschriftung_Schutz_Einfrieren_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schutz Einfrieren 2")>  _
        Public Property Beschriftung_Schutz_Einfrieren_2() As String
            Get
                Return CType(Me("Beschriftung_Schutz_Einfrieren_2"),String)
            End Get
            Set
                Me("Beschriftung_Schutz_Einfrieren_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schutz Einfrieren 3")>  _
        Public Property Beschriftung_Schutz_Einfrieren_3() As String
            Get
                Return CType(Me("Beschriftung_Schutz_Einfrieren_3"),String)
            End Get
            Set
                Me("Beschriftung_Schutz_Einfrieren_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Serverraum Flaeche")>  _
        Public Property Beschriftung_Serverraum_Flaeche() As String
            Get
                Return CType(Me("Beschriftung_Serverraum_Flaeche"),String)
            End Get
            Set
                Me("Beschriftung_Serverraum_Flaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Serverraum vorhanden")>  _
        Public Property Beschriftung_Serverraum_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Serverraum_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Serverraum_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sohle")>  _
        Public Property Beschriftung_Sohle() As String
            Get
                Return CType(Me("Beschriftung_Sohle"),String)
            End Get
            Set
                Me("Beschriftung_Sohle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Anlagengroesse")>  _
        Public Property Beschriftung_Solar_Anlagengroesse() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagengroesse"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagengroesse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Anlagengroesse 1")>  _
        Public Property Beschriftung_Solar_Anlagengroesse_1() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagengroesse_1"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagengroesse_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Anlagengroesse 2")>  _
        Public Property Beschriftung_Solar_Anlagengroesse_2() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagengroesse_2"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagengroesse_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Anlagentyp")>  _
        Public Property Beschriftung_Solar_Anlagentyp() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagentyp"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagentyp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Anlagentyp 1")>  _
        Public Property Beschriftung_Solar_Anlagentyp_1() As String
            Get
                Return CType(Me("Beschriftung_Solar_Anlagentyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Anlagentyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Ausrichtung")>  _
        Public Property Beschriftung_Solar_Ausrichtung() As String
            Get
                Return CType(Me("Beschriftung_Solar_Ausrichtung"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Ausrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Kollektortyp")>  _
        Public Property Beschriftung_Solar_Kollektortyp() As String
            Get
                Return CType(Me("Beschriftung_Solar_Kollektortyp"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Kollektortyp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Kollektortyp 1")>  _
        Public Property Beschriftung_Solar_Kollektortyp_1() As String
            Get
                Return CType(Me("Beschriftung_Solar_Kollektortyp_1"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Kollektortyp_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solar Kollektortyp 2")>  _
        Public Property Beschriftung_Solar_Kollektortyp_2() As String
            Get
                Return CType(Me("Beschriftung_Solar_Kollektortyp_2"),String)
            End Get
            Set
                Me("Beschriftung_Solar_Kollektortyp_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solaranlage")>  _
        Public Property Beschriftung_Solaranlage() As String
            Get
                Return CType(Me("Beschriftung_Solaranlage"),String)
            End Get
            Set
                Me("Beschriftung_Solaranlage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solaranlage vorhanden")>  _
        Public Property Beschriftung_Solaranlage_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Solaranlage_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Solaranlage_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solarspeicher")>  _
        Public Property Beschriftung_Solarspeicher() As String
            Get
                Return CType(Me("Beschriftung_Solarspeicher"),String)
            End Get
            Set
                Me("Beschriftung_Solarspeicher") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solarthermie")>  _
        Public Property Beschriftung_Solarthermie() As String
            Get
                Return CType(Me("Beschriftung_Solarthermie"),String)
            End Get
            Set
                Me("Beschriftung_Solarthermie") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Aufstellung 1")>  _
        Public Property Beschriftung_Speicher_Aufstellung_1() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Aufstellung_1"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Aufstellung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Aufstellung 2")>  _
        Public Property Beschriftung_Speicher_Aufstellung_2() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Aufstellung_2"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Aufstellung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Typ")>  _
        Public Property Beschriftung_Speicher_Typ() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Typ 1")>  _
        Public Property Beschriftung_Speicher_Typ_1() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Typ_1"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Typ_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Typ 2")>  _
        Public Property Beschriftung_Speicher_Typ_2() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Typ_2"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Typ_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Typ 3")>  _
        Public Property Beschriftung_Speicher_Typ_3() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Typ_3"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Typ_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Typ 4")>  _
        Public Property Beschriftung_Speicher_Typ_4() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Typ_4"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Typ_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher vorhanden")>  _
        Public Property Beschriftung_Speicher_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Speicher_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher Zone")>  _
        Public Property Beschriftung_Speicher_Zone() As String
            Get
                Return CType(Me("Beschriftung_Speicher_Zone"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_Zone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicherinhalt Hauptteil")>  _
        Public Property Beschriftung_Speicherinhalt_Hauptteil() As String
            Get
                Return CType(Me("Beschriftung_Speicherinhalt_Hauptteil"),String)
            End Get
            Set
                Me("Beschriftung_Speicherinhalt_Hauptteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicherinhalt Solarteil")>  _
        Public Property Beschriftung_Speicherinhalt_Solarteil() As String
            Get
                Return CType(Me("Beschriftung_Speicherinhalt_Solarteil"),String)
            End Get
            Set
                Me("Beschriftung_Speicherinhalt_Solarteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicherung vorhanden")>  _
        Public Property Beschriftung_Speicherung_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Speicherung_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Speicherung_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speichervolumen Bereitschaftsteil")>  _
        Public Property Beschriftung_Speichervolumen_Bereitschaftsteil() As String
            Get
                Return CType(Me("Beschriftung_Speichervolumen_Bereitschaftsteil"),String)
            End Get
            Set
                Me("Beschriftung_Speichervolumen_Bereitschaftsteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speichervolumen Solarteil")>  _
        Public Property Beschriftung_Speichervolumen_Solarteil() As String
            Get
                Return CType(Me("Beschriftung_Speichervolumen_Solarteil"),String)
            End Get
            Set
                Me("Beschriftung_Speichervolumen_Solarteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stunden")>  _
        Public Property Beschriftung_Stunden() As String
            Get
                Return CType(Me("Beschriftung_Stunden"),String)
            End Get
            Set
                Me("Beschriftung_Stunden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Summand Automation")>  _
        Public Property Beschriftung_Summand_Automation() As String
            Get
                Return CType(Me("Beschriftung_Summand_Automation"),String)
            End Get
            Set
                Me("Beschriftung_Summand_Automation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("System Art")>  _
        Public Property Beschriftung_System_Art() As String
            Get
                Return CType(Me("Beschriftung_System_Art"),String)
            End Get
            Set
                Me("Beschriftung_System_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Systemtemperatur")>  _
        Public Property Beschriftung_Systemtemperatur() As String
            Get
                Return CType(Me("Beschriftung_Systemtemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Systemtemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Diffussionswiderstand")>  _
        Public Property Beschriftung_Tabelle_Diffussionswiderstand() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Diffussionswiderstand"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Diffussionswiderstand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle KWK")>  _
        Public Property Beschriftung_Tabelle_KWK() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_KWK"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_KWK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Luftaufbereitung")>  _
        Public Property Beschriftung_Tabelle_Luftaufbereitung() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Luftaufbereitung"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Luftaufbereitung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle MueMax")>  _
        Public Property Beschriftung_Tabelle_MueMax() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_MueMax"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_MueMax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle MueMin")>  _
        Public Property Beschriftung_Tabelle_MueMin() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_MueMin"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_MueMin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle RSE")>  _
        Public Property Beschriftung_Tabelle_RSE() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_RSE"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_RSE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle RSI")>  _
        Public Property Beschriftung_Tabelle_RSI() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_RSI"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_RSI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schalter Bearbeiten")>  _
        Public Property Beschriftung_Tabelle_Schalter_Bearbeiten() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Bearbeiten"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Bearbeiten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schalter Einfuegen")>  _
        Public Property Beschriftung_Tabelle_Schalter_Einfuegen() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Einfuegen"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Einfuegen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schalter Kopieren")>  _
        Public Property Beschriftung_Tabelle_Schalter_Kopieren() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Kopieren"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Kopieren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schalter Loeschen")>  _
        Public Property Beschriftung_Tabelle_Schalter_Loeschen() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Loeschen"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Loeschen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schalter Schieben Minus")>  _
        Public Property Beschriftung_Tabelle_Schalter_Schieben_Minus() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Schieben_Minus"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Schieben_Minus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schalter Schieben Plus")>  _
        Public Property Beschriftung_Tabelle_Schalter_Schieben_Plus() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schalter_Schieben_Plus"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schalter_Schieben_Plus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schicht")>  _
        Public Property Beschriftung_Tabelle_Schicht() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schicht editieren")>  _
        Public Property Beschriftung_Tabelle_Schicht_editieren() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schicht_editieren"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schicht_editieren") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schicht einfuegen")>  _
        Public Property Beschriftung_Tabelle_Schicht_einfuegen() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schicht_einfuegen"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schicht_einfuegen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schicht loeschen")>  _
        Public Property Beschriftung_Tabelle_Schicht_loeschen() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schicht_loeschen"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schicht_loeschen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Schraffur")>  _
        Public Property Beschriftung_Tabelle_Schraffur() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Schraffur"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Schraffur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Typ")>  _
        Public Property Beschriftung_Tabelle_Typ() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Waermestrom")>  _
        Public Property Beschriftung_Tabelle_Waermestrom() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Waermestrom"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Waermestrom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Warmwasser")>  _
        Public Property Beschriftung_Tabelle_Warmwasser() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Warmwasser"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Warmwasser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tabelle Wohnungslueftung")>  _
        Public Property Beschriftung_Tabelle_Wohnungslueftung() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Wohnungslueftung"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Wohnungslueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teilbetriebsfaktor Gebaeudebetriebszeit")>  _
        Public Property Beschriftung_Teilbetriebsfaktor_Gebaeudebetriebszeit() As String
            Get
                Return CType(Me("Beschriftung_Teilbetriebsfaktor_Gebaeudebetriebszeit"),String)
            End Get
            Set
                Me("Beschriftung_Teilbetriebsfaktor_Gebaeudebetriebszeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Teillastwirkungsgrad 30")>  _
        Public Property Beschriftung_Teillastwirkungsgrad_30() As String
            Get
                Return CType(Me("Beschriftung_Teillastwirkungsgrad_30"),String)
            End Get
            Set
                Me("Beschriftung_Teillastwirkungsgrad_30") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturspreizung")>  _
        Public Property Beschriftung_Temperaturspreizung() As String
            Get
                Return CType(Me("Beschriftung_Temperaturspreizung"),String)
            End Get
            Set
                Me("Beschriftung_Temperaturspreizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transmissionswaermeverlust")>  _
        Public Property Beschriftung_Transmissionswaermeverlust() As String
            Get
                Return CType(Me("Beschriftung_Transmissionswaermeverlust"),String)
            End Get
            Set
                Me("Beschriftung_Transmissionswaermeverlust") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property Beschriftung_Transparent() As String
            Get
                Return CType(Me("Beschriftung_Transparent"),String)
            End Get
            Set
                Me("Beschriftung_Transparent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparente Bauteile")>  _
        Public Property Beschriftung_Transparente_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_Transparente_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_Transparente_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tuerflaeche")>  _
        Public Property Beschriftung_Tuerflaeche() As String
            Get
                Return CType(Me("Beschriftung_Tuerflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Tuerflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Typ")>  _
        Public Property Beschriftung_Typ() As String
            Get
                Return CType(Me("Beschriftung_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe")>  _
        Public Property Beschriftung_Uebergabe() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 0")>  _
        Public Property Beschriftung_Uebergabe_Regelung_0() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_0"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 1")>  _
        Public Property Beschriftung_Uebergabe_Regelung_1() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_1"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 2")>  _
        Public Property Beschriftung_Uebergabe_Regelung_2() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_2"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 3")>  _
        Public Property Beschriftung_Uebergabe_Regelung_3() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_3"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 4")>  _
        Public Property Beschriftung_Uebergabe_Regelung_4() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_4"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 5")>  _
        Public Property Beschriftung_Uebergabe_Regelung_5() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_5"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 6")>  _
        Public Property Beschriftung_Uebergabe_Regelung_6() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_6"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 7")>  _
        Public Property Beschriftung_Uebergabe_Regelung_7() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_7"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 8")>  _
        Public Property Beschriftung_Uebergabe_Regelung_8() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_8"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung 9")>  _
        Public Property Beschriftung_Uebergabe_Regelung_9() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_9"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Regelung keine")>  _
        Public Property Beschriftung_Uebergabe_Regelung_keine() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Regelung_keine"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Regelung_keine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ")>  _
        Public Property Beschriftung_Uebergabe_Typ() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ 1")>  _
        Public Property Beschriftung_Uebergabe_Typ_1() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_1"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ 2")>  _
        Public Property Beschriftung_Uebergabe_Typ_2() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_2"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ 3")>  _
        Public Property Beschriftung_Uebergabe_Typ_3() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_3"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ 4")>  _
        Public Property Beschriftung_Uebergabe_Typ_4() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_4"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ 5")>  _
        Public Property Beschriftung_Uebergabe_Typ_5() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_5"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabe Typ 7")>  _
        Public Property Beschriftung_Uebergabe_Typ_7() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_Typ_7"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_Typ_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebergabesystem")>  _
        Public Property Beschriftung_Uebergabesystem() As String
            Get
                Return CType(Me("Beschriftung_Uebergabesystem"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabesystem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ueberhangwinkel")>  _
        Public Property Beschriftung_Ueberhangwinkel() As String
            Get
                Return CType(Me("Beschriftung_Ueberhangwinkel"),String)
            End Get
            Set
                Me("Beschriftung_Ueberhangwinkel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Abseite")>  _
        Public Property Beschriftung_Uebersicht_Abseite() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Abseite"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Abseite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Bauteile")>  _
        Public Property Beschriftung_Uebersicht_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Beleuchtung")>  _
        Public Property Beschriftung_Uebersicht_Beleuchtung() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Beleuchtung"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Beleuchtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Dach")>  _
        Public Property Beschriftung_Uebersicht_Dach() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Dach"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Dach") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Dachfenster")>  _
        Public Property Beschriftung_Uebersicht_Dachfenster() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Dachfenster"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Dachfenster") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Decke")>  _
        Public Property Beschriftung_Uebersicht_Decke() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Decke"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Decke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Fenster")>  _
        Public Property Beschriftung_Uebersicht_Fenster() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Fenster"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Fenster") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Heizung")>  _
        Public Property Beschriftung_Uebersicht_Heizung() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Kellerbauteil")>  _
        Public Property Beschriftung_Uebersicht_Kellerbauteil() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Kellerbauteil"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Kellerbauteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Klima")>  _
        Public Property Beschriftung_Uebersicht_Klima() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Klima"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Klima") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht KWK")>  _
        Public Property Beschriftung_Uebersicht_KWK() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_KWK"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_KWK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Luftaufbereitung")>  _
        Public Property Beschriftung_Uebersicht_Luftaufbereitung() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Luftaufbereitung"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Luftaufbereitung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Projekt")>  _
        Public Property Beschriftung_Uebersicht_Projekt() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Projekt"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Projekt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Referenz")>  _
        Public Property Beschriftung_Uebersicht_Referenz() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Referenz"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Referenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht RichtwerteWW")>  _
        Public Property Beschriftung_Uebersicht_RichtwerteWW() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_RichtwerteWW"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_RichtwerteWW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebersicht Sohle")>  _
        Public Property Beschriftung_Uebersicht_Sohle() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Sohle"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Sohle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Uebertemperatur")>  _
        Public Property Beschriftung_Uebertemperatur() As String
            Get
                Return CType(Me("Beschriftung_Uebertemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Uebertemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umfassungsflaeche")>  _
        Public Property Beschriftung_Umfassungsflaeche() As String
            Get
                Return CType(Me("Beschriftung_Umfassungsflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Umfassungsflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ungeregelt")>  _
        Public Property Beschriftung_ungeregelt() As String
            Get
                Return CType(Me("Beschriftung_ungeregelt"),String)
            End Get
            Set
                Me("Beschriftung_ungeregelt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ungeregelte Pumpe")>  _
        Public Property Beschriftung_ungeregelte_Pumpe() As String
            Get
                Return CType(Me("Beschriftung_ungeregelte_Pumpe"),String)
            End Get
            Set
                Me("Beschriftung_ungeregelte_Pumpe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ventilator")>  _
        Public Property Beschriftung_Ventilator() As String
            Get
                Return CType(Me("Beschriftung_Ventilator"),String)
            End Get
            Set
                Me("Beschriftung_Ventilator") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung 7")>  _
        Public Property Beschriftung_Verglasung_7() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_7"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung 8")>  _
        Public Property Beschriftung_Verglasung_8() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_8"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung 9")>  _
        Public Property Beschriftung_Verglasung_9() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_9"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgung")>  _
        Public Property Beschriftung_Versorgung() As String
            Get
                Return CType(Me("Beschriftung_Versorgung"),String)
            End Get
            Set
                Me("Beschriftung_Versorgung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versorgungsbereich")>  _
        Public Property Beschriftung_Versorgungsbereich() As String
            Get
                Return CType(Me("Beschriftung_Versorgungsbereich"),String)
            End Get
            Set
                Me("Beschriftung_Versorgungsbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung")>  _
        Public Property Beschriftung_Verteilung() As String
            Get
                Return CType(Me("Beschriftung_Verteilung"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Dezentrales System")>  _
        Public Property Beschriftung_Verteilung_Dezentrales_System() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Dezentrales_System"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Dezentrales_System") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 1")>  _
        Public Property Beschriftung_Verteilung_Gruppe_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_1"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 2")>  _
        Public Property Beschriftung_Verteilung_Gruppe_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_2"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 3")>  _
        Public Property Beschriftung_Verteilung_Gruppe_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_3"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 4")>  _
        Public Property Beschriftung_Verteilung_Gruppe_4() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_4"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 5")>  _
        Public Property Beschriftung_Verteilung_Gruppe_5() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_5"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 6")>  _
        Public Property Beschriftung_Verteilung_Gruppe_6() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_6"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 7")>  _
        Public Property Beschriftung_Verteilung_Gruppe_7() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_7"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Gruppe 8")>  _
        Public Property Beschriftung_Verteilung_Gruppe_8() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Gruppe_8"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Gruppe_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Versorgung")>  _
        Public Property Beschriftung_Verteilung_Versorgung() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Versorgung"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Versorgung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung vorhanden")>  _
        Public Property Beschriftung_Verteilung_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_vorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zentrales System")>  _
        Public Property Beschriftung_Verteilung_Zentrales_System() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zentrales_System"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zentrales_System") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulation 1")>  _
        Public Property Beschriftung_Verteilung_Zirkulation_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulation_1"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulation_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulation 2")>  _
        Public Property Beschriftung_Verteilung_Zirkulation_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulation_2"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulation_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulation 3")>  _
        Public Property Beschriftung_Verteilung_Zirkulation_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulation_3"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulation_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulationspumpe 1")>  _
        Public Property Beschriftung_Verteilung_Zirkulationspumpe_1() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulationspumpe_1"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulationspumpe_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulationspumpe 2")>  _
        Public Property Beschriftung_Verteilung_Zirkulationspumpe_2() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulationspumpe_2"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulationspumpe_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulationspumpe 3")>  _
        Public Property Beschriftung_Verteilung_Zirkulationspumpe_3() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulationspumpe_3"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulationspumpe_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zirkulationspumpe 4")>  _
        Public Property Beschriftung_Verteilung_Zirkulationspumpe_4() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zirkulationspumpe_4"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zirkulationspumpe_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilung Zustand Verteilung")>  _
        Public Property Beschriftung_Verteilung_Zustand_Verteilung() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Zustand_Verteilung"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Zustand_Verteilung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verteilungsstraenge")>  _
        Public Property Beschriftung_Verteilungsstraenge() As String
            Get
                Return CType(Me("Beschriftung_Verteilungsstraenge"),String)
            End Get
            Set
                Me("Beschriftung_Verteilungsstraenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Abstrahlungswaermesenken")>  _
        Public Property Beschriftung_View_Abstrahlungswaermesenken() As String
            Get
                Return CType(Me("Beschriftung_View_Abstrahlungswaermesenken"),String)
            End Get
            Set
                Me("Beschriftung_View_Abstrahlungswaermesenken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Betriebsstunden")>  _
        Public Property Beschriftung_View_Betriebsstunden() As String
            Get
                Return CType(Me("Beschriftung_View_Betriebsstunden"),String)
            End Get
            Set
                Me("Beschriftung_View_Betriebsstunden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Betriebstage")>  _
        Public Property Beschriftung_View_Betriebstage() As String
            Get
                Return CType(Me("Beschriftung_View_Betriebstage"),String)
            End Get
            Set
                Me("Beschriftung_View_Betriebstage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Bilanztemperaturen")>  _
        Public Property Beschriftung_View_Bilanztemperaturen() As String
            Get
                Return CType(Me("Beschriftung_View_Bilanztemperaturen"),String)
            End Get
            Set
                Me("Beschriftung_View_Bilanztemperaturen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Gesamt")>  _
        Public Property Beschriftung_View_Gesamt() As String
            Get
                Return CType(Me("Beschriftung_View_Gesamt"),String)
            End Get
            Set
                Me("Beschriftung_View_Gesamt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Gesamtergebnisse")>  _
        Public Property Beschriftung_View_Gesamtergebnisse() As String
            Get
                Return CType(Me("Beschriftung_View_Gesamtergebnisse"),String)
            End Get
            Set
                Me("Beschriftung_View_Gesamtergebnisse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Gespeicherte Waerme")>  _
        Public Property Beschriftung_View_Gespeicherte_Waerme() As String
            Get
                Return CType(Me("Beschriftung_View_Gespeicherte_Waerme"),String)
            End Get
            Set
                Me("Beschriftung_View_Gespeicherte_Waerme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Heiz und Kuehlzeiten")>  _
        Public Property Beschriftung_View_Heiz_und_Kuehlzeiten() As String
            Get
                Return CType(Me("Beschriftung_View_Heiz_und_Kuehlzeiten"),String)
            End Get
            Set
                Me("Beschriftung_View_Heiz_und_Kuehlzeiten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Heizbedarf")>  _
        Public Property Beschriftung_View_Heizbedarf() As String
            Get
                Return CType(Me("Beschriftung_View_Heizbedarf"),String)
            End Get
            Set
                Me("Beschriftung_View_Heizbedarf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Heizen")>  _
        Public Property Beschriftung_View_Heizen() As String
            Get
                Return CType(Me("Beschriftung_View_Heizen"),String)
            End Get
            Set
                Me("Beschriftung_View_Heizen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Interne Waermesenken")>  _
        Public Property Beschriftung_View_Interne_Waermesenken() As String
            Get
                Return CType(Me("Beschriftung_View_Interne_Waermesenken"),String)
            End Get
            Set
                Me("Beschriftung_View_Interne_Waermesenken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View keine Heizung")>  _
        Public Property Beschriftung_View_keine_Heizung() As String
            Get
                Return CType(Me("Beschriftung_View_keine_Heizung"),String)
            End Get
            Set
                Me("Beschriftung_View_keine_Heizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View keine Kuehlung")>  _
        Public Property Beschriftung_View_keine_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_View_keine_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_View_keine_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Kuehlbedarf")>  _
        Public Property Beschriftung_View_Kuehlbedarf() As String
            Get
                Return CType(Me("Beschriftung_View_Kuehlbedarf"),String)
            End Get
            Set
                Me("Beschriftung_View_Kuehlbedarf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Kuehlen")>  _
        Public Property Beschriftung_View_Kuehlen() As String
            Get
                Return CType(Me("Beschriftung_View_Kuehlen"),String)
            End Get
            Set
                Me("Beschriftung_View_Kuehlen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Laufzeit")>  _
        Public Property Beschriftung_View_Laufzeit() As String
            Get
                Return CType(Me("Beschriftung_View_Laufzeit"),String)
            End Get
            Set
                Me("Beschriftung_View_Laufzeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Lueftungswaermequellen")>  _
        Public Property Beschriftung_View_Lueftungswaermequellen() As String
            Get
                Return CType(Me("Beschriftung_View_Lueftungswaermequellen"),String)
            End Get
            Set
                Me("Beschriftung_View_Lueftungswaermequellen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Lueftungswaermesenken")>  _
        Public Property Beschriftung_View_Lueftungswaermesenken() As String
            Get
                Return CType(Me("Beschriftung_View_Lueftungswaermesenken"),String)
            End Get
            Set
                Me("Beschriftung_View_Lueftungswaermesenken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Maximale Heizleistung")>  _
        Public Property Beschriftung_View_Maximale_Heizleistung() As String
            Get
                Return CType(Me("Beschriftung_View_Maximale_Heizleistung"),String)
            End Get
            Set
                Me("Beschriftung_View_Maximale_Heizleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Maximale Kuehlleistung")>  _
        Public Property Beschriftung_View_Maximale_Kuehlleistung() As String
            Get
                Return CType(Me("Beschriftung_View_Maximale_Kuehlleistung"),String)
            End Get
            Set
                Me("Beschriftung_View_Maximale_Kuehlleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Solare Einstrahlung")>  _
        Public Property Beschriftung_View_Solare_Einstrahlung() As String
            Get
                Return CType(Me("Beschriftung_View_Solare_Einstrahlung"),String)
            End Get
            Set
                Me("Beschriftung_View_Solare_Einstrahlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Transmissionswaermequellen")>  _
        Public Property Beschriftung_View_Transmissionswaermequellen() As String
            Get
                Return CType(Me("Beschriftung_View_Transmissionswaermequellen"),String)
            End Get
            Set
                Me("Beschriftung_View_Transmissionswaermequellen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Transmissionswaermesenken")>  _
        Public Property Beschriftung_View_Transmissionswaermesenken() As String
            Get
                Return CType(Me("Beschriftung_View_Transmissionswaermesenken"),String)
            End Get
            Set
                Me("Beschriftung_View_Transmissionswaermesenken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Waermequellen")>  _
        Public Property Beschriftung_View_Waermequellen() As String
            Get
                Return CType(Me("Beschriftung_View_Waermequellen"),String)
            End Get
            Set
                Me("Beschriftung_View_Waermequellen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Waermesenken")>  _
        Public Property Beschriftung_View_Waermesenken() As String
            Get
                Return CType(Me("Beschriftung_View_Waermesenken"),String)
            End Get
            Set
                Me("Beschriftung_View_Waermesenken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("View Waermespeicherung")>  _
        Public Property Beschriftung_View_Waermespeicherung() As String
            Get
                Return CType(Me("Beschriftung_View_Waermespeicherung"),String)
            End Get
            Set
                Me("Beschriftung_View_Waermespeicherung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Volumenbezogene Ventilatorleistung")>  _
        Public Property Beschriftung_Volumenbezogene_Ventilatorleistung() As String
            Get
                Return CType(Me("Beschriftung_Volumenbezogene_Ventilatorleistung"),String)
            End Get
            Set
                Me("Beschriftung_Volumenbezogene_Ventilatorleistung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Voname")>  _
        Public Property Beschriftung_Voname() As String
            Get
                Return CType(Me("Beschriftung_Voname"),String)
            End Get
            Set
                Me("Beschriftung_Voname") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermedurchgangskoeffizient")>  _
        Public Property Beschriftung_Waermedurchgangskoeffizient() As String
            Get
                Return CType(Me("Beschriftung_Waermedurchgangskoeffizient"),String)
            End Get
            Set
                Me("Beschriftung_Waermedurchgangskoeffizient") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermepumpe Baujahr 10")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_10() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_10"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermepumpe Baujahr 7")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_7() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_7"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermepumpe Baujahr 8")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_8() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_8"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermepumpe Baujahr 9")>  _
        Public Property Beschriftung_Waermepumpe_Baujahr_9() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_9"),String)
            End Get
            Set
                Me("Beschriftung_Waermepumpe_Baujahr_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 10")>  _
        Public Property Beschriftung_Waermestrahlers_Art_10() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_10"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 4")>  _
        Public Property Beschriftung_Waermestrahlers_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 5")>  _
        Public Property Beschriftung_Waermestrahlers_Art_5() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_5"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 6")>  _
        Public Property Beschriftung_Waermestrahlers_Art_6() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_6"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 7")>  _
        Public Property Beschriftung_Waermestrahlers_Art_7() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_7"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 8")>  _
        Public Property Beschriftung_Waermestrahlers_Art_8() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_8"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermestrahlers Art 9")>  _
        Public Property Beschriftung_Waermestrahlers_Art_9() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_9"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermetraegermedium")>  _
        Public Property Beschriftung_Waermetraegermedium() As String
            Get
                Return CType(Me("Beschriftung_Waermetraegermedium"),String)
            End Get
            Set
                Me("Beschriftung_Waermetraegermedium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermetraegermedium 1")>  _
        Public Property Beschriftung_Waermetraegermedium_1() As String
            Get
                Return CType(Me("Beschriftung_Waermetraegermedium_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermetraegermedium_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermetraegermedium 2")>  _
        Public Property Beschriftung_Waermetraegermedium_2() As String
            Get
                Return CType(Me("Beschriftung_Waermetraegermedium_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermetraegermedium_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermetransferkoeffizient")>  _
        Public Property Beschriftung_Waermetransferkoeffizient() As String
            Get
                Return CType(Me("Beschriftung_Waermetransferkoeffizient"),String)
            End Get
            Set
                Me("Beschriftung_Waermetransferkoeffizient") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermeverlustfaktor")>  _
        Public Property Beschriftung_Waermeverlustfaktor() As String
            Get
                Return CType(Me("Beschriftung_Waermeverlustfaktor"),String)
            End Get
            Set
                Me("Beschriftung_Waermeverlustfaktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Waermezufuhr")>  _
        Public Property Beschriftung_Waermezufuhr() As String
            Get
                Return CType(Me("Beschriftung_Waermezufuhr"),String)
            End Get
            Set
                Me("Beschriftung_Waermezufuhr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wand")>  _
        Public Property Beschriftung_Wand() As String
            Get
                Return CType(Me("Beschriftung_Wand"),String)
            End Get
            Set
                Me("Beschriftung_Wand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Warmluftheizung")>  _
        Public Property Beschriftung_Warmluftheizung() As String
            Get
                Return CType(Me("Beschriftung_Warmluftheizung"),String)
            End Get
            Set
                Me("Beschriftung_Warmluftheizung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau 18599")>  _
        Public Property Beschriftung_Wohnbau_18599() As String
            Get
                Return CType(Me("Beschriftung_Wohnbau_18599"),String)
            End Get
            Set
                Me("Beschriftung_Wohnbau_18599") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau 4108")>  _
        Public Property Beschriftung_Wohnbau_4108() As String
            Get
                Return CType(Me("Beschriftung_Wohnbau_4108"),String)
            End Get
            Set
                Me("Beschriftung_Wohnbau_4108") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zeit vor 1987")>  _
        Public Property Beschriftung_Zeit_vor_1987() As String
            Get
                Return CType(Me("Beschriftung_Zeit_vor_1987"),String)
            End Get
            Set
                Me("Beschriftung_Zeit_vor_1987") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zeitkonstante")>  _
        Public Property Beschriftung_Zeitkonstante() As String
            Get
                Return CType(Me("Beschriftung_Zeitkonstante"),String)
            End Get
            Set
                Me("Beschriftung_Zeitkonstante") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zertifizierte Produkte")>  _
        Public Property Beschriftung_Zertifizierte_Produkte() As String
            Get
                Return CType(Me("Beschriftung_Zertifizierte_Produkte"),String)
            End Get
            Set
                Me("Beschriftung_Zertifizierte_Produkte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zirkulation")>  _
        Public Property Beschriftung_Zirkulation() As String
            Get
                Return CType(Me("Beschriftung_Zirkulation"),String)
            End Get
            Set
                Me("Beschriftung_Zirkulation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zirkulationspumpe")>  _
        Public Property Beschriftung_Zirkulationspumpe() As String
            Get
                Return CType(Me("Beschriftung_Zirkulationspumpe"),String)
            End Get
            Set
                Me("Beschriftung_Zirkulationspumpe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zone")>  _
        Public Property Beschriftung_Zone() As String
            Get
                Return CType(Me("Beschriftung_Zone"),String)
            End Get
            Set
                Me("Beschriftung_Zone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zone Bauteillage4")>  _
        Public Property Beschriftung_Zone_Bauteillage4() As String
            Get
                Return CType(Me("Beschriftung_Zone_Bauteillage4"),String)
            End Get
            Set
                Me("Beschriftung_Zone_Bauteillage4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nord")>  _
        Public Property HR_Nord() As String
            Get
                Return CType(Me("HR_Nord"),String)
            End Get
            Set
                Me("HR_Nord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nord Ost")>  _
        Public Property HR_Nord_Ost() As String
            Get
                Return CType(Me("HR_Nord_Ost"),String)
            End Get
            Set
                Me("HR_Nord_Ost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nord West")>  _
        Public Property HR_Nord_West() As String
            Get
                Return CType(Me("HR_Nord_West"),String)
            End Get
            Set
                Me("HR_Nord_West") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ost")>  _
        Public Property HR_Ost() As String
            Get
                Return CType(Me("HR_Ost"),String)
            End Get
            Set
                Me("HR_Ost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sued")>  _
        Public Property HR_Sued() As String
            Get
                Return CType(Me("HR_Sued"),String)
            End Get
            Set
                Me("HR_Sued") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sued Ost")>  _
        Public Property HR_Sued_Ost() As String
            Get
                Return CType(Me("HR_Sued_Ost"),String)
            End Get
            Set
                Me("HR_Sued_Ost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sued West")>  _
        Public Property HR_Sued_West() As String
            Get
                Return CType(Me("HR_Sued_West"),String)
            End Get
            Set
                Me("HR_Sued_West") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("West")>  _
        Public Property HR_West() As String
            Get
                Return CType(Me("HR_West"),String)
            End Get
            Set
                Me("HR_West") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abdeckungsgrad Heizung ungleich 100")>  _
        Public Property Meldung_Abdeckungsgrad_Heizung_ungleich_100() As String
            Get
                Return CType(Me("Meldung_Abdeckungsgrad_Heizung_ungleich_100"),String)
            End Get
            Set
                Me("Meldung_Abdeckungsgrad_Heizung_ungleich_100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abdeckungsgrad Warmwasser ungleich 100")>  _
        Public Property Meldung_Abdeckungsgrad_Warmwasser_ungleich_100() As String
            Get
                Return CType(Me("Meldung_Abdeckungsgrad_Warmwasser_ungleich_100"),String)
            End Get
            Set
                Me("Meldung_Abdeckungsgrad_Warmwasser_ungleich_100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl Geschosse San")>  _
        Public Property Meldung_Anzahl_Geschosse_San() As String
            Get
                Return CType(Me("Meldung_Anzahl_Geschosse_San"),String)
            End Get
            Set
                Me("Meldung_Anzahl_Geschosse_San") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausdruck erstellen")>  _
        Public Property Meldung_Ausdruck_erstellen() As String
            Get
                Return CType(Me("Meldung_Ausdruck_erstellen"),String)
            End Get
            Set
                Me("Meldung_Ausdruck_erstellen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswahl Manuelle Gebauededaten unzulaessig")>  _
        Public Property Meldung_Auswahl_Manuelle_Gebauededaten_unzulaessig() As String
            Get
                Return CType(Me("Meldung_Auswahl_Manuelle_Gebauededaten_unzulaessig"),String)
            End Get
            Set
                Me("Meldung_Auswahl_Manuelle_Gebauededaten_unzulaessig") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dateibezeichnung 4108")>  _
        Public Property Meldung_Dateibezeichnung_4108() As String
            Get
                Return CType(Me("Meldung_Dateibezeichnung_4108"),String)
            End Get
            Set
                Me("Meldung_Dateibezeichnung_4108") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hoehe San")>  _
        Public Property Meldung_Hoehe_San() As String
            Get
                Return CType(Me("Meldung_Hoehe_San"),String)
            End Get
            Set
                Me("Meldung_Hoehe_San") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Nachtabschaltung")>  _
        Public Property Meldung_KfW_Nachtabschaltung() As String
            Get
                Return CType(Me("Meldung_KfW_Nachtabschaltung"),String)
            End Get
            Set
                Me("Meldung_KfW_Nachtabschaltung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Sonnenschutz")>  _
        Public Property Meldung_KfW_Sonnenschutz() As String
            Get
                Return CType(Me("Meldung_KfW_Sonnenschutz"),String)
            End Get
            Set
                Me("Meldung_KfW_Sonnenschutz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("KfW Warmwasser Strom")>  _
        Public Property Meldung_KfW_Warmwasser_Strom() As String
            Get
                Return CType(Me("Meldung_KfW_Warmwasser_Strom"),String)
            End Get
            Set
                Me("Meldung_KfW_Warmwasser_Strom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Laenge San")>  _
        Public Property Meldung_Laenge_San() As String
            Get
                Return CType(Me("Meldung_Laenge_San"),String)
            End Get
            Set
                Me("Meldung_Laenge_San") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("negative Wandfläche")>  _
        Public Property Meldung_negative_Wandfläche() As String
            Get
                Return CType(Me("Meldung_negative_Wandfläche"),String)
            End Get
            Set
                Me("Meldung_negative_Wandfläche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nettogrundflaeche San")>  _
        Public Property Meldung_Nettogrundflaeche_San() As String
            Get
                Return CType(Me("Meldung_Nettogrundflaeche_San"),String)
            End Get
            Set
                Me("Meldung_Nettogrundflaeche_San") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PDF erstellen")>  _
        Public Property Meldung_PDF_erstellen() As String
            Get
                Return CType(Me("Meldung_PDF_erstellen"),String)
            End Get
            Set
                Me("Meldung_PDF_erstellen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sohle FX fehlt")>  _
        Public Property Meldung_Sohle_FX_fehlt() As String
            Get
                Return CType(Me("Meldung_Sohle_FX_fehlt"),String)
            End Get
            Set
                Me("Meldung_Sohle_FX_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicherung Bestandsberechnung")>  _
        Public Property Meldung_Speicherung_Bestandsberechnung() As String
            Get
                Return CType(Me("Meldung_Speicherung_Bestandsberechnung"),String)
            End Get
            Set
                Me("Meldung_Speicherung_Bestandsberechnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AlleFormulareBeenden")>  _
        Public Property Menue_AlleFormulareBeenden() As String
            Get
                Return CType(Me("Menue_AlleFormulareBeenden"),String)
            End Get
            Set
                Me("Menue_AlleFormulareBeenden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dokument GEG")>  _
        Public Property Menue_Dokument_GEG() As String
            Get
                Return CType(Me("Menue_Dokument_GEG"),String)
            End Get
            Set
                Me("Menue_Dokument_GEG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzanlage Heizung 5 2009")>  _
        Public Property Referenzanlage_Heizung_5_2009() As String
            Get
                Return CType(Me("Referenzanlage_Heizung_5_2009"),String)
            End Get
            Set
                Me("Referenzanlage_Heizung_5_2009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Sprache() As Integer
            Get
                Return CType(Me("Sprache"),Integer)
            End Get
            Set
                Me("Sprache") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau Klimaanlage 1")>  _
        Public Property Wohnbau_Klimaanlage_1() As String
            Get
                Return CType(Me("Wohnbau_Klimaanlage_1"),String)
            End Get
            Set
                Me("Wohnbau_Klimaanlage_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau Klimaanlage 2")>  _
        Public Property Wohnbau_Klimaanlage_2() As String
            Get
                Return CType(Me("Wohnbau_Klimaanlage_2"),String)
            End Get
            Set
                Me("Wohnbau_Klimaanlage_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau Klimaanlage 3")>  _
        Public Property Wohnbau_Klimaanlage_3() As String
            Get
                Return CType(Me("Wohnbau_Klimaanlage_3"),String)
            End Get
            Set
                Me("Wohnbau_Klimaanlage_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau Klimaanlage 4")>  _
        Public Property Wohnbau_Klimaanlage_4() As String
            Get
                Return CType(Me("Wohnbau_Klimaanlage_4"),String)
            End Get
            Set
                Me("Wohnbau_Klimaanlage_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnbau Klimaanlage 5")>  _
        Public Property Wohnbau_Klimaanlage_5() As String
            Get
                Return CType(Me("Wohnbau_Klimaanlage_5"),String)
            End Get
            Set
                Me("Wohnbau_Klimaanlage_5") = value
            End Set
        End Property
    End Class
End Namespace
