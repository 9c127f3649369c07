Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("43:Gewerbliche und industrielle Gebäude - leichte Arbeit, überwiegend sitzende T"& _ 
            "ätigkeit")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_43() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_43"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_43") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("44:Gebäude für Lagerung")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_44() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_44"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_44") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("45:Verkaufsstätten (al"& _ 
            "lgemein)")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_45() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_45"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_45") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("46:Kaufhäuser")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_46() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_46"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_46") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("47:Kaufhauszentren / E"& _ 
            "inkaufszentren")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_47() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_47"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_47") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48:Märkte")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_48() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_48"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_48") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("49:Märkte mit sehr hohe"& _ 
            "m Anteil von Kühlung für Lebensmittel")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_49() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_49"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_49") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50:Läden")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_50() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_50"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("51:Läden mit sehr hohem"& _ 
            " Anteil von Kühlung für Lebensmittel")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_51() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_51"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("52:Fernmeldetechnik")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_52() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_52"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_52") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aktive Kühlung")>  _
        Public Property Beschriftung_Erzeuger_Aktive_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Aktive_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Aktive_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Passive Kühlung")>  _
        Public Property Beschriftung_Erzeuger_Passive_Kuehlung() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_Passive_Kuehlung"),String)
            End Get
            Set
                Me("Beschriftung_Erzeuger_Passive_Kuehlung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Art der Verteilung")>  _
        Public Property Beschriftung_Verteilung_Art() As String
            Get
                Return CType(Me("Beschriftung_Verteilung_Art"),String)
            End Get
            Set
                Me("Beschriftung_Verteilung_Art") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aufstellung im beheizt"& _ 
            "en Bereich")>  _
        Public Property Beschriftung_Aufstellung_beheizter_Bereich() As String
            Get
                Return CType(Me("Beschriftung_Aufstellung_beheizter_Bereich"),String)
            End Get
            Set
                Me("Beschriftung_Aufstellung_beheizter_Bereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nutzkältebedarf")>  _
        Public Property Beschriftung_Nutzkaeltebedarf() As String
            Get
                Return CType(Me("Beschriftung_Nutzkaeltebedarf"),String)
            End Get
            Set
                Me("Beschriftung_Nutzkaeltebedarf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("gekülte Fläche")>  _
        Public Property Beschriftung_gekuelte_Flaeche() As String
            Get
                Return CType(Me("Beschriftung_gekuelte_Flaeche"),String)
            End Get
            Set
                Me("Beschriftung_gekuelte_Flaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("53:Sonstiges")>  _
        Public Property Beschriftung_Gebaeudetyp_2020_53() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudetyp_2020_53"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudetyp_2020_53") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Glasdächer, Lichtbänder"& _ 
            ", Lichtkuppeln, Türen/Tore")>  _
        Public Property Beschriftung_Lichtband_Bauteile() As String
            Get
                Return CType(Me("Beschriftung_Lichtband_Bauteile"),String)
            End Get
            Set
                Me("Beschriftung_Lichtband_Bauteile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Glasdächer, Lichtbänder"& _ 
            ", Lichtkuppeln, Türen/Tore")>  _
        Public Property Beschriftung_Lichtband() As String
            Get
                Return CType(Me("Beschriftung_Lichtband"),String)
            End Get
            Set
                Me("Beschriftung_Lichtband") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mittlerer U-Wert (Glasd"& _ 
            "ächer, Lichtbänder, Lichtkuppeln, Türen/Tore)")>  _
        Public Property Beschriftung_U_Durchschnitt_Lichtband() As String
            Get
                Return CType(Me("Beschriftung_U_Durchschnitt_Lichtband"),String)
            End Get
            Set
                Me("Beschriftung_U_Durchschnitt_Lichtband") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für eff"& _ 
            "iziente Gebäude Wohngebäude (BEG) vom 01.02.2021")>  _
        Public Property Beschriftung_BEG_WB_Foerderbedingungen_0() As String
            Get
                Return CType(Me("Beschriftung_BEG_WB_Foerderbedingungen_0"),String)
            End Get
            Set
                Me("Beschriftung_BEG_WB_Foerderbedingungen_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bundesförderung für eff"& _ 
            "iziente Gebäude Nichtwohngebäude (BEG) vom 01.02.2021")>  _
        Public Property Beschriftung_BEG_NWB_Foerderbedingungen_0() As String
            Get
                Return CType(Me("Beschriftung_BEG_NWB_Foerderbedingungen_0"),String)
            End Get
            Set
                Me("Beschriftung_BEG_NWB_Foerderbedingungen_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderbedingungen")>  _
        Public Property Beschriftung_Foerderbedingungen() As String
            Get
                Return CType(Me("Beschriftung_Foerderbedingungen"),String)
            End Get
            Set
                Me("Beschriftung_Foerderbedingungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EE-Klasse erfüllt")>  _
        Public Property Beschriftung_EE_Klasse() As String
            Get
                Return CType(Me("Beschriftung_EE_Klasse"),String)
            End Get
            Set
                Me("Beschriftung_EE_Klasse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NH-Klasse erfüllt")>  _
        Public Property Beschriftung_NH_Klasse() As String
            Get
                Return CType(Me("Beschriftung_NH_Klasse"),String)
            End Get
            Set
                Me("Beschriftung_NH_Klasse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Plus-Klasse erfüllt")>  _
        Public Property Beschriftung_Plus_Klasse() As String
            Get
                Return CType(Me("Beschriftung_Plus_Klasse"),String)
            End Get
            Set
                Me("Beschriftung_Plus_Klasse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Effizienzgebäude")>  _
        Public Property Beschriftung_Effizienzgebaeude() As String
            Get
                Return CType(Me("Beschriftung_Effizienzgebaeude"),String)
            End Get
            Set
                Me("Beschriftung_Effizienzgebaeude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Förderung")>  _
        Public Property Beschriftung_Foerderung() As String
            Get
                Return CType(Me("Beschriftung_Foerderung"),String)
            End Get
            Set
                Me("Beschriftung_Foerderung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 Plus (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_Plus_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_Plus_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_Plus_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 Plus und EE-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_Plus_EE_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_Plus_EE_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_Plus_EE_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 und EE-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_EE_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_EE_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_EE_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 und NH-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_NH_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_NH_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_NH_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 und EE-Klasse und NH-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_EE_NH_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_40_EE_NH_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_EE_NH_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_55_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 und EE-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_EE_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_55_EE_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_EE_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 und NH-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_NH_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_55_NH_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_NH_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 und EE-Klasse und NH-Klasse (Neubau) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_EE_NH_Neubau() As String
            Get
                Return CType(Me("Beschriftung_EH_55_EE_NH_Neubau"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_EE_NH_Neubau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen eine"& _ 
            "s Effizienzgebäudes werden nicht erfüllt.")>  _
        Public Property Beschriftung_EH_nicht_erfuellt() As String
            Get
                Return CType(Me("Beschriftung_EH_nicht_erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_EH_nicht_erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 und EE-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_EE_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_EE_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_EE_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 40 und EE-Klasse und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_40_EE_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_40_EE_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_40_EE_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 und EE-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_EE_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_EE_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_EE_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 55 und EE-Klasse und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_55_EE_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_55_EE_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_55_EE_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 70 (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_70_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_70_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_70_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 70 und EE-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_70_EE_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_70_EE_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_70_EE_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 70 und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_70_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_70_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_70_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 70 und EE-Klasse und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_70_EE_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_70_EE_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_70_EE_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 100 (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_100_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_100_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_100_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 100 und EE-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_100_EE_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_100_EE_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_100_EE_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 100 und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_100_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_100_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_100_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anforderungen an ei"& _ 
            "n Effizienzgebäude 100 und EE-Klasse und NH-Klasse (Sanierung) werden erfüllt.")>  _
        Public Property Beschriftung_EH_100_EE_NH_Sanierung() As String
            Get
                Return CType(Me("Beschriftung_EH_100_EE_NH_Sanierung"),String)
            End Get
            Set
                Me("Beschriftung_EH_100_EE_NH_Sanierung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 40 - Der mittlere Wä"& _ 
            "rmedurchgangskoeffizient für alle Bauteile wird nicht in allen Zonen eingehalten.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EG 40 - Der mittlere Wä"& _ 
            "rmedurchgangskoeffizient für alle Bauteile wird in allen Zonen eingehalten.")>  _
        Public Property Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40() As String
            Get
                Return CType(Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40"),String)
            End Get
            Set
                Me("Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40") = value
            End Set
        End Property
    End Class
End Namespace
