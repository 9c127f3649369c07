Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

#Region "Anpassbare Eigenschaft"
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftauslass von oben|Air out-let at the top|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anordnung_Luftauslaesse_2() As String
            Get
                Return CType(Me("Beschriftung_Anordnung_Luftauslaesse_2"),String)
            End Get
            Set
                Me("Beschriftung_Anordnung_Luftauslaesse_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Hallenheizung|Sort of hall heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Hallenheizung_Art() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Raumhöhe|Room height|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Raumhoehe() As String
            Get
                Return CType(Me("Beschriftung_Raumhoehe"),String)
            End Get
            Set
                Me("Beschriftung_Raumhoehe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("System|System|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Hallenheizung_System() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_System"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_System") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anordnung der Luftauslässe|Arrangement of the air out-lets|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anordnung_Luftauslaesse() As String
            Get
                Return CType(Me("Beschriftung_Anordnung_Luftauslaesse"),String)
            End Get
            Set
                Me("Beschriftung_Anordnung_Luftauslaesse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkörper (Bestand)|Heater (inventory)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Hallenheizung_Art_4() As String
            Get
                Return CType(Me("Beschriftung_Hallenheizung_Art_4"),String)
            End Get
            Set
                Me("Beschriftung_Hallenheizung_Art_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftverteilung mit normalem Induktionsverhältnis|Air distribution with normal " & _ 
            "induction ratio|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Luftverteilung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Luftverteilung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Luftverteilung_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Luftverteilung zusätzlich mit geregelter vertkaler Rezirkulation|Air distribution" & _ 
            " additionally with regulated vertical recirculation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Luftverteilung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Luftverteilung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Luftverteilung_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Luftverteilung|Sort of air distribution|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Luftverteilung_Art() As String
            Get
                Return CType(Me("Beschriftung_Luftverteilung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Luftverteilung_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art des indirektem Systems|Soft of indirect system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_indirektes_System_Art() As String
            Get
                Return CType(Me("Beschriftung_indirektes_System_Art"),String)
            End Get
            Set
                Me("Beschriftung_indirektes_System_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art des direktem Systems|Soft of direct system|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_direktes_System_Art() As String
            Get
                Return CType(Me("Beschriftung_direktes_System_Art"),String)
            End Get
            Set
                Me("Beschriftung_direktes_System_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lufterhitzer im Nutzraum|Air heater in usable space|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_indirektes_System_Art_1() As String
            Get
                Return CType(Me("Beschriftung_indirektes_System_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_indirektes_System_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vertikale Rezirkulationsgebläse|Vertical recirculation fan|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_indirektes_System_Art_2() As String
            Get
                Return CType(Me("Beschriftung_indirektes_System_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_indirektes_System_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("atmosphärische Brenner und Umluft-Axialventilatoren|Atmospheric blowlamp and ai" & _ 
            "r circulation axial fan|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_direktes_System_Art_1() As String
            Get
                Return CType(Me("Beschriftung_direktes_System_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_direktes_System_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebläsebrenner und Umluft-Radialventilatoren|Fan burner and air circulation- rad" & _ 
            "ial ventilator|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_direktes_System_Art_2() As String
            Get
                Return CType(Me("Beschriftung_direktes_System_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_direktes_System_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art des Wärmestrahlers|Sort of radiant heater|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermestrahlers_Art() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art des Fußbodenheizung|Sort of underfloor heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fussbodenheizung_Art() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Warmwasser-Deckenstrahlplatten|Warm water ceiling jet panels|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermestrahlers_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dunkelstrahler (Strahlrohre)|Dark heater (radiant tube) |3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermestrahlers_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hellstrahler|Bright heater|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Waermestrahlers_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Waermestrahlers_Art_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußbodenheizung bauteilintegriert|Built-in component underfloor heating |3|4|5|" & _ 
            "6|7|8|")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußbodenheizung thermisch entkoppelt|Underfloor heating thermal decoupled|3|4|5|" & _ 
            "6|7|8|")>  _
        Public Property Beschriftung_Fussbodenheizung_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Fussbodenheizung_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Fussbodenheizung_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strahlungsheizung|Radiant heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strahlungsheizung() As String
            Get
                Return CType(Me("Beschriftung_Strahlungsheizung"),String)
            End Get
            Set
                Me("Beschriftung_Strahlungsheizung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußbodenheizung|Underfloor heating|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fußbodenheizung() As String
            Get
                Return CType(Me("Beschriftung_Fußbodenheizung"),String)
            End Get
            Set
                Me("Beschriftung_Fußbodenheizung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizkörper (Bestand)|Heater (inventory)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizkoerper() As String
            Get
                Return CType(Me("Beschriftung_Heizkoerper"),String)
            End Get
            Set
                Me("Beschriftung_Heizkoerper") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art Antriebe elektronische Regelung|Sort of actuator with electronic control|3|4" & _ 
            "|5|6|7|8|")>  _
        Public Property Beschriftung_Antriebe_Art() As String
            Get
                Return CType(Me("Beschriftung_Antriebe_Art"),String)
            End Get
            Set
                Me("Beschriftung_Antriebe_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl der Ventilatoren/Gebläse|Number of ventilators/fans|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl_Ventilatoren() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Ventilatoren"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Ventilatoren") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anzahl der zusätzlichen Pumpen|Number of additional pumps |3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anzahl_Pumpen() As String
            Get
                Return CType(Me("Beschriftung_Anzahl_Pumpen"),String)
            End Get
            Set
                Me("Beschriftung_Anzahl_Pumpen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit elektronischem Stellantrieb|With electronic actuator unit|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Antriebe_Art_1() As String
            Get
                Return CType(Me("Beschriftung_Antriebe_Art_1"),String)
            End Get
            Set
                Me("Beschriftung_Antriebe_Art_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit elektrothermischem Stellantrieb|With electro thermal  actuator unit|3|4|5|6|" & _ 
            "7|8|")>  _
        Public Property Beschriftung_Antriebe_Art_2() As String
            Get
                Return CType(Me("Beschriftung_Antriebe_Art_2"),String)
            End Get
            Set
                Me("Beschriftung_Antriebe_Art_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit elektromagnetischem Stellantrieb|With electromagnetic actuator unit|3|4|5|6|" & _ 
            "7|8|")>  _
        Public Property Beschriftung_Antriebe_Art_3() As String
            Get
                Return CType(Me("Beschriftung_Antriebe_Art_3"),String)
            End Get
            Set
                Me("Beschriftung_Antriebe_Art_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zweirohrleitung")>  _
        Public Property Beschriftung_Netzform_1() As String
            Get
                Return CType(Me("Beschriftung_Netzform_1"),String)
            End Get
            Set
                Me("Beschriftung_Netzform_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einrohrleitung saniert")>  _
        Public Property Beschriftung_Netzform_2() As String
            Get
                Return CType(Me("Beschriftung_Netzform_2"),String)
            End Get
            Set
                Me("Beschriftung_Netzform_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einrohrleitung unsaniert")>  _
        Public Property Beschriftung_Netzform_3() As String
            Get
                Return CType(Me("Beschriftung_Netzform_3"),String)
            End Get
            Set
                Me("Beschriftung_Netzform_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Netzform|Network configuration|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Netzform() As String
            Get
                Return CType(Me("Beschriftung_Netzform"),String)
            End Get
            Set
                Me("Beschriftung_Netzform") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anbindeleitungen|Connecting pipework|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Anbindeleitungen() As String
            Get
                Return CType(Me("Beschriftung_Anbindeleitungen"),String)
            End Get
            Set
                Me("Beschriftung_Anbindeleitungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("bedarfsausgelegt|demand-responsive|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auslegung_Heizungspumpe_1() As String
            Get
                Return CType(Me("Beschriftung_Auslegung_Heizungspumpe_1"),String)
            End Get
            Set
                Me("Beschriftung_Auslegung_Heizungspumpe_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("überdimensioniert|oversized|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auslegung_Heizungspumpe_2() As String
            Get
                Return CType(Me("Beschriftung_Auslegung_Heizungspumpe_2"),String)
            End Get
            Set
                Me("Beschriftung_Auslegung_Heizungspumpe_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("delta_p=konstant|delta_p=constant |3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Pumpenregelung_2() As String
            Get
                Return CType(Me("Beschriftung_Pumpenregelung_2"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenregelung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("delta_p=variabel|delta_p=variable|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Pumpenregelung_3() As String
            Get
                Return CType(Me("Beschriftung_Pumpenregelung_3"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenregelung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auslegung der Heizungspumpe|Design of the heating pump|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auslegung_Heizungspumpe() As String
            Get
                Return CType(Me("Beschriftung_Auslegung_Heizungspumpe"),String)
            End Get
            Set
                Me("Beschriftung_Auslegung_Heizungspumpe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pumpenregelung|Pump control|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Pumpenregelung() As String
            Get
                Return CType(Me("Beschriftung_Pumpenregelung"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenregelung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Überstromventile vorhanden|Overflow valves available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ueberstromventiele_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Ueberstromventiele_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Ueberstromventiele_vorhanden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("hydraulischer Abgleich|Hydraulic balancing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_hydraulischer_Abgleich() As String
            Get
                Return CType(Me("Beschriftung_hydraulischer_Abgleich"),String)
            End Get
            Set
                Me("Beschriftung_hydraulischer_Abgleich") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("intermittierende Betriebsweise|Intermittent operating mode|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_intermittierende_Betriebsweise() As String
            Get
                Return CType(Me("Beschriftung_intermittierende_Betriebsweise"),String)
            End Get
            Set
                Me("Beschriftung_intermittierende_Betriebsweise") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wasserinhalt kleiner als 150ml/kW|Water content lesser than 150ml/kW|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wasserinhalt_kleiner_150() As String
            Get
                Return CType(Me("Beschriftung_Wasserinhalt_kleiner_150"),String)
            End Get
            Set
                Me("Beschriftung_Wasserinhalt_kleiner_150") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speicher und Erzeuger im selben Raum|Storage and generator in the same room|3|4|" & _ 
            "5|6|7|8|")>  _
        Public Property Beschriftung_Speicher_selber_Raum() As String
            Get
                Return CType(Me("Beschriftung_Speicher_selber_Raum"),String)
            End Get
            Set
                Me("Beschriftung_Speicher_selber_Raum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übergabe vorhanden|Delivery available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebergabe_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_Uebergabe_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_Uebergabe_vorhanden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auslegungstemperaturen|Design temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Auslegungstemperaturen() As String
            Get
                Return CType(Me("Beschriftung_Auslegungstemperaturen"),String)
            End Get
            Set
                Me("Beschriftung_Auslegungstemperaturen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorlauftemperatur|Flow temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Vorlauftemperatur() As String
            Get
                Return CType(Me("Beschriftung_Vorlauftemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Vorlauftemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rücklauftemperatur|Return temperature|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ruecklauftemperatur() As String
            Get
                Return CType(Me("Beschriftung_Ruecklauftemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Ruecklauftemperatur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pumpenmanagement|Pumps management|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Pumpenmanagement() As String
            Get
                Return CType(Me("Beschriftung_Pumpenmanagement"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenmanagement") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ohne integriertes Pumpenmanagement|Without integrated pumps management|3|4|5|6|7" & _ 
            "|8|")>  _
        Public Property Beschriftung_Pumpenmanagement_1() As String
            Get
                Return CType(Me("Beschriftung_Pumpenmanagement_1"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenmanagement_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit integriertem Pumpenmanagement (außentemperaturgeführt)|With integrated pumps m" & _ 
            "anagement (ambient temperature controlled)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Pumpenmanagement_2() As String
            Get
                Return CType(Me("Beschriftung_Pumpenmanagement_2"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenmanagement_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mit integriertem Pumpenmanagement (raumtemperaturgeführt)|With integrated pumps m" & _ 
            "anagement (room temperature controlled)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Pumpenmanagement_3() As String
            Get
                Return CType(Me("Beschriftung_Pumpenmanagement_3"),String)
            End Get
            Set
                Me("Beschriftung_Pumpenmanagement_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("gleicher Erzeuger für Heizung und Warmwasser|The same generator for heating and w" & _ 
            "arm water |3|4|5|6|7|8|")>  _
        Public Property Beschriftung_gleicher_Erzeuger_Trinkwarmwasser() As String
            Get
                Return CType(Me("Beschriftung_gleicher_Erzeuger_Trinkwarmwasser"),String)
            End Get
            Set
                Me("Beschriftung_gleicher_Erzeuger_Trinkwarmwasser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ergebnisse|Outcomes|3|4|5|6|7|8|")>  _
        Public Property Menue_Ergebnisse() As String
            Get
                Return CType(Me("Menue_Ergebnisse"),String)
            End Get
            Set
                Me("Menue_Ergebnisse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ergebnisse|Compiled outcomes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Ergebnisse() As String
            Get
                Return CType(Me("Beschriftung_Ergebnisse"),String)
            End Get
            Set
                Me("Beschriftung_Ergebnisse") = value
            End Set
        End Property
#End Region
    End Class
End Namespace
