Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(" x 100 kg Wäsche|x 100 kg Laundry|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_6() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_6"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(" x 100 l Bier|x 100 l Beer|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_7() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_7"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(" x 100 l Milch|x 100 l Milk|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Nutzung_Art_Einheit_8() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_Einheit_8"),String)
            End Get
            Set
                Me("Beschriftung_Nutzung_Art_Einheit_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungsansatz Fläche|Calculation Formula, Area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Flaeche_Formel() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Formel"),String)
            End Get
            Set
                Me("Beschriftung_Flaeche_Formel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungsansatz Bruttovolumen|Calculation Formula, Gross Volume|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bruttovolumen_Formel() As String
            Get
                Return CType(Me("Beschriftung_Bruttovolumen_Formel"),String)
            End Get
            Set
                Me("Beschriftung_Bruttovolumen_Formel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungsansatz Lüftungsvolumen|Calculation Formula, Ventilation Volume|3|4|5|6|7|" &  _
            "8|")>  _
        Public Property Beschriftung_Lueftungsvolumen_Formel() As String
            Get
                Return CType(Me("Beschriftung_Lueftungsvolumen_Formel"),String)
            End Get
            Set
                Me("Beschriftung_Lueftungsvolumen_Formel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteiloberfläche|Surface of Building Section|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Opak_Bauteiloberflaeche() As String
            Get
                Return CType(Me("Beschriftung_Opak_Bauteiloberflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Bauteiloberflaeche") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bauteilaufbauten|Building Superstructures|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Bauteilaufbauten() As String
            Get
                Return CType(Me("Beschriftung_Bauteilaufbauten"),String)
            End Get
            Set
                Me("Beschriftung_Bauteilaufbauten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorhanden|Available|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_vorhanden() As String
            Get
                Return CType(Me("Beschriftung_vorhanden"),String)
            End Get
            Set
                Me("Beschriftung_vorhanden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zulässig|Permissible|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zulaessig() As String
            Get
                Return CType(Me("Beschriftung_Zulaessig"),String)
            End Get
            Set
                Me("Beschriftung_Zulaessig") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenz|Reference|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Referenz() As String
            Get
                Return CType(Me("Beschriftung_Referenz"),String)
            End Get
            Set
                Me("Beschriftung_Referenz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Versionsinfo|Version Info|3|4|5|6|7|8|")>  _
        Public Property Menue_Versionsinfo() As String
            Get
                Return CType(Me("Menue_Versionsinfo"),String)
            End Get
            Set
                Me("Menue_Versionsinfo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lizenzdatei einlesen|Read Licence File|3|4|5|6|7|8|")>  _
        Public Property Menue_LizenzdateiEinlesen() As String
            Get
                Return CType(Me("Menue_LizenzdateiEinlesen"),String)
            End Get
            Set
                Me("Menue_LizenzdateiEinlesen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Einstellung|Settings|3|4|5|6|7|8|")>  _
        Public Property Menue_Einstellung() As String
            Get
                Return CType(Me("Menue_Einstellung"),String)
            End Get
            Set
                Me("Menue_Einstellung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Onlineberechnung|Online Calculation|3|4|5|6|7|8|")>  _
        Public Property Menue_Onlineberechnung() As String
            Get
                Return CType(Me("Menue_Onlineberechnung"),String)
            End Get
            Set
                Me("Menue_Onlineberechnung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Navigationsleiste|Navigation Bar|3|4|5|6|7|8|")>  _
        Public Property Menue_Navigationsleiste() As String
            Get
                Return CType(Me("Menue_Navigationsleiste"),String)
            End Get
            Set
                Me("Menue_Navigationsleiste") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ausrichtung|Alignment|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Tabelle_Ausrichtung() As String
            Get
                Return CType(Me("Beschriftung_Tabelle_Ausrichtung"),String)
            End Get
            Set
                Me("Beschriftung_Tabelle_Ausrichtung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Faktor|Factor|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Faktor() As String
            Get
                Return CType(Me("Beschriftung_Faktor"),String)
            End Get
            Set
                Me("Beschriftung_Faktor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizwert|Calorific Value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizwert() As String
            Get
                Return CType(Me("Beschriftung_Heizwert"),String)
            End Get
            Set
                Me("Beschriftung_Heizwert") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Heizöl EL|Fuel Oil EL|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Heizoel() As String
            Get
                Return CType(Me("Beschriftung_Heizoel"),String)
            End Get
            Set
                Me("Beschriftung_Heizoel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Erdgas H|Natural Gas H|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Erdgas() As String
            Get
                Return CType(Me("Beschriftung_Erdgas"),String)
            End Get
            Set
                Me("Beschriftung_Erdgas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flüssiggas|Liquefied Gas|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fluessiggas() As String
            Get
                Return CType(Me("Beschriftung_Fluessiggas"),String)
            End Get
            Set
                Me("Beschriftung_Fluessiggas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Steinkohle|Hard Coal|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Steinkohle() As String
            Get
                Return CType(Me("Beschriftung_Steinkohle"),String)
            End Get
            Set
                Me("Beschriftung_Steinkohle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Braunkohle|Brown Coal|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Braunkohle() As String
            Get
                Return CType(Me("Beschriftung_Braunkohle"),String)
            End Get
            Set
                Me("Beschriftung_Braunkohle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Holz|Wood|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Holz() As String
            Get
                Return CType(Me("Beschriftung_Holz"),String)
            End Get
            Set
                Me("Beschriftung_Holz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernwärme KWK-fossiler Brennstoff|Local/District Heating CHP,-fossil fuel|3|4|5|6|" &  _
            "7|8|")>  _
        Public Property Beschriftung_Fernwaerme_KWK() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_KWK"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_KWK") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernwärme KWK-erneuerbarer Brennstoff|Local/District Heating CHP,-renewable energ" &  _
            "y|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fernwaerme_KWK_ern() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_KWK_ern"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_KWK_ern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernwärme Heizwerk-fossiler Brennstoff|Local/District Heating Station, fossil fuel" &  _
            "|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fernwaerme_HW() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_HW"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_HW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nah-/Fernwärme Heizwerk-erneuerbarer Brennstoff|Local/District Heating Station, renewab" &  _
            "le energy|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Fernwaerme_HW_ern() As String
            Get
                Return CType(Me("Beschriftung_Fernwaerme_HW_ern"),String)
            End Get
            Set
                Me("Beschriftung_Fernwaerme_HW_ern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strom-Mix|Mixed Power|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Strom() As String
            Get
                Return CType(Me("Beschriftung_Strom"),String)
            End Get
            Set
                Me("Beschriftung_Strom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Solarenergie, Umgebungswärme|Solar Energy, ambient warmth|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Solarenergie() As String
            Get
                Return CType(Me("Beschriftung_Solarenergie"),String)
            End Get
            Set
                Me("Beschriftung_Solarenergie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung einfach|Single Glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung_1() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_1"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung zweifach|Double Glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung_2() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_2"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verglasung dreifach|Triple Glazing|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung_3() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_3"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mehrscheibenisolierverglasung 2fach|Multi-pane Heat Absorbing Glazing, double|3|4|5|6" &  _
            "|7|8|")>  _
        Public Property Beschriftung_Verglasung_4() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_4"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mehrscheibenisolierverglasung 3fach|Multi-pane Heat Absorbing Glazing, triple|3|4|5|6" &  _
            "|7|8|")>  _
        Public Property Beschriftung_Verglasung_5() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_5"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sonnenschutzverglasung 2fach|Tinted Glass Glazing, double|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Verglasung_6() As String
            Get
                Return CType(Me("Beschriftung_Verglasung_6"),String)
            End Get
            Set
                Me("Beschriftung_Verglasung_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kunststoffrahmen PUR mit Metallkern|Plastic Frame, PUR with metal core|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_1() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_1"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kunststoffrahmen PVC 2 Hohlkammern|Plastic Frame, PVC 2 hollow cavity sections|3|4|5|6" &  _
            "|7|8|")>  _
        Public Property Beschriftung_Rahmen_2() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_2"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Kunststoffrahmen PVC 3 Hohlkammern|Plastic Frame, PVC 3 hollow cavity sections|3|4|5|6" &  _
            "|7|8|")>  _
        Public Property Beschriftung_Rahmen_3() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_3"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hartholzrahmen 50 mm|Hardwood Frame, 50 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_4() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_4"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hartholzrahmen 75 mm|Hardwood Frame, 75 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_5() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_5"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hartholzrahmen 100 mm|Hardwood Frame, 100 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_6() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_6"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hartholzrahmen 125 mm|Hardwood Frame, 125 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_7() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_7"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hartholzrahmen 150 mm|Hardwood Frame, 150 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_8() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_8"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weichholzrahmen 50 mm|Softwood Frame, 50 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_9() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_9"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weichholzrahmen 75 mm|Softwood Frame, 75 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_10() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_10"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weichholzrahmen 100 mm|Softwood Frame, 100 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_11() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_11"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weichholzrahmen 125 mm|Softwood Frame, 125 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_12() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_12"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weichholzrahmen 150 mm|Softwood Frame, 150 mm|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Rahmen_13() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_13"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallrahmen ohne thermische Trennung|Metal Frame without thermal isolation|3|4|5|6|" &  _
            "7|8|")>  _
        Public Property Beschriftung_Rahmen_14() As String
            Get
                Return CType(Me("Beschriftung_Rahmen_14"),String)
            End Get
            Set
                Me("Beschriftung_Rahmen_14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Holz- und Kunststoffrahmen/Unbeschichtetes Glas|Wooden and Plastic Frames/Uncoated gla" &  _
            "ss|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstand_1() As String
            Get
                Return CType(Me("Beschriftung_Abstand_1"),String)
            End Get
            Set
                Me("Beschriftung_Abstand_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Holz- und Kunststoffrahmen/Beschichtetes Glas|Wooden and Plastic Frames/Coated glass|" &  _
            "3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstand_2() As String
            Get
                Return CType(Me("Beschriftung_Abstand_2"),String)
            End Get
            Set
                Me("Beschriftung_Abstand_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallrahmen m. Therm. Trennung/Unbeschichtetes Glas|Metal Frame with thermal isolation" &  _
            " /Uncoated glass|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstand_3() As String
            Get
                Return CType(Me("Beschriftung_Abstand_3"),String)
            End Get
            Set
                Me("Beschriftung_Abstand_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallrahmen m. Therm. Trennung/Beschichtetes Glas|Metal Frame with thermal isolation " &  _
            "/Coated glass|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstand_4() As String
            Get
                Return CType(Me("Beschriftung_Abstand_4"),String)
            End Get
            Set
                Me("Beschriftung_Abstand_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallrahmen o. Therm. Trennung/Unbeschichtetes Glas|Metal Frame without thermal isola" &  _
            "tion /Uncoated glass|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstand_5() As String
            Get
                Return CType(Me("Beschriftung_Abstand_5"),String)
            End Get
            Set
                Me("Beschriftung_Abstand_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Metallrahmen o. Therm. Trennung/Beschichtetes Glas|Metal Frame without thermal isolati" &  _
            "on/Coated glass|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Abstand_6() As String
            Get
                Return CType(Me("Beschriftung_Abstand_6"),String)
            End Get
            Set
                Me("Beschriftung_Abstand_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzklima Deutschland|Reference Climate, Germany|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Referenzklima() As String
            Get
                Return CType(Me("Beschriftung_Referenzklima"),String)
            End Get
            Set
                Me("Beschriftung_Referenzklima") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Parlament")>  _
        Public Property Beschriftung_Gebaeudetyp_1100() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_1100"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_1100") = value
            End Set
        End Property
    End Class
End Namespace
