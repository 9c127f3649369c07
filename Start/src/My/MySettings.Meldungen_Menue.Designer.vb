Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht der Wandbauteile|Overview of the wall components|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Wand() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Wand"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Wand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht Warmwasserbereitung|Overview of the hot water generation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Warmwasser() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Warmwasser"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Warmwasser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht Wohnungslüftung|Overview of the home ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Wohnungslueftung() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Wohnungslueftung"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Wohnungslueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übersicht der Zonen|Overview of the zones|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Zonen() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Zonen"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Zonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Umfang|perimeter|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Umfang() As String
            Get
                Return CType(Me("Beschriftung_Umfang"),String)
            End Get
            Set
                Me("Beschriftung_Umfang") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("U-Wert|U-Value|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_UWert() As String
            Get
                Return CType(Me("Beschriftung_UWert"),String)
            End Get
            Set
                Me("Beschriftung_UWert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("U-Wert Rahmen|U-Value  frame|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_UWert_Rahmen() As String
            Get
                Return CType(Me("Beschriftung_UWert_Rahmen"),String)
            End Get
            Set
                Me("Beschriftung_UWert_Rahmen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Volumen|Volumes|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Volumen() As String
            Get
                Return CType(Me("Beschriftung_Volumen"),String)
            End Get
            Set
                Me("Beschriftung_Volumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorbemerkung|Preliminary note|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Vorbemerkung() As String
            Get
                Return CType(Me("Beschriftung_Vorbemerkung"),String)
            End Get
            Set
                Me("Beschriftung_Vorbemerkung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wand Nr.|Wall No.|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nr() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nr"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenwand gegen Außenluft|Exterior wall against outside air|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu unbeheizten Räumen (außer Kellerräumen)|Wall towards unheated rooms (except of bas"& _ 
            "ement rooms)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Abseiten (Drempel)|Walls towards eaves storage cupboards (miter sill)|3|4|5|6|7|8|"& _ 
            "")>  _
        Public Property Beschriftung_Wand_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Einfachverglasung)|Walls towards winter garden (single glazing)|3|4|"& _ 
            "5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Zweifachverglasung)|Walls towards winter garden (double glazing)|3|4|"& _ 
            "5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Wärmeschutzverglasung)|Walls towards winter garden (heat absorbing g"& _ 
            "lazing)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wand_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_6"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandfläche|Wall area|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wandflaeche() As String
            Get
                Return CType(Me("Beschriftung_Wandflaeche"),String)
            End Get
            Set
                Me("Beschriftung_Wandflaeche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Warmwasser|Warm water|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Warmwasser() As String
            Get
                Return CType(Me("Beschriftung_Warmwasser"),String)
            End Get
            Set
                Me("Beschriftung_Warmwasser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wohnungslüftung|Home ventilation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Wohnungslueftung() As String
            Get
                Return CType(Me("Beschriftung_Wohnungslueftung"),String)
            End Get
            Set
                Me("Beschriftung_Wohnungslueftung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zonenzuordnung|Zones allocation|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zonenzuordnung() As String
            Get
                Return CType(Me("Beschriftung_Zonenzuordnung"),String)
            End Get
            Set
                Me("Beschriftung_Zonenzuordnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenbauteil (gegen Außenluft)|Exterior component (against outside air)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zone_Bauteillage1() As String
            Get
                Return CType(Me("Beschriftung_Zone_Bauteillage1"),String)
            End Get
            Set
                Me("Beschriftung_Zone_Bauteillage1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenbauteil (zwischen 2 Zonen)|Interior  component (between 2 zones)|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Zone_Bauteillage2() As String
            Get
                Return CType(Me("Beschriftung_Zone_Bauteillage2"),String)
            End Get
            Set
                Me("Beschriftung_Zone_Bauteillage2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Achtung!|Warning!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Achtung() As String
            Get
                Return CType(Me("Meldung_Achtung"),String)
            End Get
            Set
                Me("Meldung_Achtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Anlage ist bereits geöffnet!|The component is already opened!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Anlage_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_Anlage_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_Anlage_ist_Geoeffnet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Das Bauteil ist bereits geöffnet!|The component is already opened!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Bauteil_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_Bauteil_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_Bauteil_ist_Geoeffnet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wollen Sie den Bereich wirklich löschen?|Do you really want to delete range?|3|4|5|6|7|"& _ 
            "8|")>  _
        Public Property Meldung_Bereich_loeschen() As String
            Get
                Return CType(Me("Meldung_Bereich_loeschen"),String)
            End Get
            Set
                Me("Meldung_Bereich_loeschen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Referenzbauteil Datei|Reference component  data file|3|4|5|6|7|8|")>  _
        Public Property Meldung_Bereichsbezeichnung() As String
            Get
                Return CType(Me("Meldung_Bereichsbezeichnung"),String)
            End Get
            Set
                Me("Meldung_Bereichsbezeichnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Bezeichnung fehlt, bitte geben Sie eine Bezeichnung ein.|The marking is missing, pleas"& _ 
            "e enter the marking|3|4|5|6|7|8|")>  _
        Public Property Meldung_Bezeichnung_fehlt() As String
            Get
                Return CType(Me("Meldung_Bezeichnung_fehlt"),String)
            End Get
            Set
                Me("Meldung_Bezeichnung_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Dachneigung kann nicht negativ sein.|The roof pitch cannot be negative.|3|4|5|6|7|8|")>  _
        Public Property Meldung_Dachneigung_Negativ() As String
            Get
                Return CType(Me("Meldung_Dachneigung_Negativ"),String)
            End Get
            Set
                Me("Meldung_Dachneigung_Negativ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Dachneigung kann nicht größer 90° sein.|The roof pitch cannot be more than 90°.|3"& _ 
            "|4|5|6|7|8|")>  _
        Public Property Meldung_Dachneigung_zu_gross() As String
            Get
                Return CType(Me("Meldung_Dachneigung_zu_gross"),String)
            End Get
            Set
                Me("Meldung_Dachneigung_zu_gross") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Projektdatei Nichtwohnbau")>  _
        Public Property Meldung_Dateibezeichnung() As String
            Get
                Return CType(Me("Meldung_Dateibezeichnung"),String)
            End Get
            Set
                Me("Meldung_Dateibezeichnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Datei wurde mit einer anderen Programmversion erstellt!|The data file was stored usin"& _ 
            "g another program version!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Dateikennung_falsch() As String
            Get
                Return CType(Me("Meldung_Dateikennung_falsch"),String)
            End Get
            Set
                Me("Meldung_Dateikennung_falsch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Alle vorhandenen Daten werden gelöscht.|All existing data will be deleted.|3|4|5|6|7|8|")>  _
        Public Property Meldung_Daten_Loeschen() As String
            Get
                Return CType(Me("Meldung_Daten_Loeschen"),String)
            End Get
            Set
                Me("Meldung_Daten_Loeschen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sollten sich bereits Eingabedaten im Speicher befinden, dann werden diese jetzt "& _ 
            "überschrieben.|Should you find input data already saved, then  they will be overwr"& _ 
            "ite now!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Daten_Ueberschreiben() As String
            Get
                Return CType(Me("Meldung_Daten_Ueberschreiben"),String)
            End Get
            Set
                Me("Meldung_Daten_Ueberschreiben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Es sind keine Schichtbereiche definiert.|There are no layer areas defined|3|4|5|6|7|8|")>  _
        Public Property Meldung_Keine_Schichtbereiche() As String
            Get
                Return CType(Me("Meldung_Keine_Schichtbereiche"),String)
            End Get
            Set
                Me("Meldung_Keine_Schichtbereiche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wählen Sie eine Datei aus.|Please chose a data file|3|4|5|6|7|8|")>  _
        Public Property Meldung_Laden_Titel() As String
            Get
                Return CType(Me("Meldung_Laden_Titel"),String)
            End Get
            Set
                Me("Meldung_Laden_Titel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bitte geben Sie nur Zahlen ein.|Please enter only numbers.|3|4|5|6|7|8|")>  _
        Public Property Meldung_Nur_Zahlen() As String
            Get
                Return CType(Me("Meldung_Nur_Zahlen"),String)
            End Get
            Set
                Me("Meldung_Nur_Zahlen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wollen Sie die vorhandenen Daten speichern?|Do you want to save existing data file?|3|4"& _ 
            "|5|6|7|8|")>  _
        Public Property Meldung_Programm_beenden() As String
            Get
                Return CType(Me("Meldung_Programm_beenden"),String)
            End Get
            Set
                Me("Meldung_Programm_beenden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Prozentangaben für die Schichtbereiche sind unlogisch.|The percentage information for"& _ 
            " the layer are illogical|3|4|5|6|7|8|")>  _
        Public Property Meldung_Prozent_Schichtbereiche() As String
            Get
                Return CType(Me("Meldung_Prozent_Schichtbereiche"),String)
            End Get
            Set
                Me("Meldung_Prozent_Schichtbereiche") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Das Nutzungsprofil ist bereits geöffnet!|Application is already opened!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Nutzungsprofil_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_Nutzungsprofil_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_Nutzungsprofil_ist_Geoeffnet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Datei-Bauteilaufbau|Data file - Component architecture|3|4|5|6|7|8|")>  _
        Public Property Meldung_RBT_Dateibezeichnung() As String
            Get
                Return CType(Me("Meldung_RBT_Dateibezeichnung"),String)
            End Get
            Set
                Me("Meldung_RBT_Dateibezeichnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Datei-Öffnung|Data file - Opening|3|4|5|6|7|8|")>  _
        Public Property Meldung_ROE_Dateibezeichnung() As String
            Get
                Return CType(Me("Meldung_ROE_Dateibezeichnung"),String)
            End Get
            Set
                Me("Meldung_ROE_Dateibezeichnung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wollen Sie die Schicht |Do you want the layer |3|4|5|6|7|8|")>  _
        Public Property Meldung_Schicht_loeschen_Teil_1() As String
            Get
                Return CType(Me("Meldung_Schicht_loeschen_Teil_1"),String)
            End Get
            Set
                Me("Meldung_Schicht_loeschen_Teil_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("wirklich löschen ?| really delete?|3|4|5|6|7|8|")>  _
        Public Property Meldung_Schicht_loeschen_Teil_2() As String
            Get
                Return CType(Me("Meldung_Schicht_loeschen_Teil_2"),String)
            End Get
            Set
                Me("Meldung_Schicht_loeschen_Teil_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Schichtbereiche haben eine unterschiedliche Dicke!|The layer areas have different thi"& _ 
            "cknesses!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Schichtbereiche_Dicke() As String
            Get
                Return CType(Me("Meldung_Schichtbereiche_Dicke"),String)
            End Get
            Set
                Me("Meldung_Schichtbereiche_Dicke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Speichern Sie ihre Datei.|Save your data file.|3|4|5|6|7|8|")>  _
        Public Property Meldung_Speichern_Titel() As String
            Get
                Return CType(Me("Meldung_Speichern_Titel"),String)
            End Get
            Set
                Me("Meldung_Speichern_Titel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sie müssen einen Bauteiltyp auswählen.|You must chose a component type.|3|4|5|6|7|8|")>  _
        Public Property Meldung_Typ_fehlt() As String
            Get
                Return CType(Me("Meldung_Typ_fehlt"),String)
            End Get
            Set
                Me("Meldung_Typ_fehlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die Zone ist bereits geöffnet!|The zone is already opened!|3|4|5|6|7|8|")>  _
        Public Property Meldung_Zone_ist_Geoeffnet() As String
            Get
                Return CType(Me("Meldung_Zone_ist_Geoeffnet"),String)
            End Get
            Set
                Me("Meldung_Zone_ist_Geoeffnet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beenden|Finish|3|4|5|6|7|8|")>  _
        Public Property Menue_Beenden() As String
            Get
                Return CType(Me("Menue_Beenden"),String)
            End Get
            Set
                Me("Menue_Beenden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dokument EnEV|Document EnEV|3|4|5|6|7|8|")>  _
        Public Property Menue_Dokument_EnEV() As String
            Get
                Return CType(Me("Menue_Dokument_EnEV"),String)
            End Get
            Set
                Me("Menue_Dokument_EnEV") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hilfe|Help|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Hilfe() As String
            Get
                Return CType(Me("Beschriftung_Hilfe"),String)
            End Get
            Set
                Me("Beschriftung_Hilfe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Info|Info|3|4|5|6|7|8|")>  _
        Public Property Menue_Info() As String
            Get
                Return CType(Me("Menue_Info"),String)
            End Get
            Set
                Me("Menue_Info") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daten-Laden|Data file-loading|3|4|5|6|7|8|")>  _
        Public Property Menue_Laden() As String
            Get
                Return CType(Me("Menue_Laden"),String)
            End Get
            Set
                Me("Menue_Laden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Neu|New|3|4|5|6|7|8|")>  _
        Public Property Menue_Neu() As String
            Get
                Return CType(Me("Menue_Neu"),String)
            End Get
            Set
                Me("Menue_Neu") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster/Türen|Openings|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Oeffnungen() As String
            Get
                Return CType(Me("Beschriftung_Oeffnungen"),String)
            End Get
            Set
                Me("Beschriftung_Oeffnungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Daten-Speichern|Save data|3|4|5|6|7|8|")>  _
        Public Property Menue_Speichern() As String
            Get
                Return CType(Me("Menue_Speichern"),String)
            End Get
            Set
                Me("Menue_Speichern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sprache|Language|3|4|5|6|7|8|")>  _
        Public Property Menue_Sprache() As String
            Get
                Return CType(Me("Menue_Sprache"),String)
            End Get
            Set
                Me("Menue_Sprache") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gebäudezonen|Construction zones|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Gebaeudezonen() As String
            Get
                Return CType(Me("Beschriftung_Gebaeudezonen"),String)
            End Get
            Set
                Me("Beschriftung_Gebaeudezonen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Randbedingungen [Wohnbau]|Marginal conditions [domestic architecture]|3|4|5|6|7|8|")>  _
        Public Property Beschriftung_Uebersicht_Wohnbau() As String
            Get
                Return CType(Me("Beschriftung_Uebersicht_Wohnbau"),String)
            End Get
            Set
                Me("Beschriftung_Uebersicht_Wohnbau") = value
            End Set
        End Property
    End Class
End Namespace
