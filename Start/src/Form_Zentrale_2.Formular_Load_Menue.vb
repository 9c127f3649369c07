' Runs the main window's startup and menu setup. The constructor, Load and Activated each register
' this form in VB_Version as master form number 1. Load does quick setup, keeps the toolbar and
' dock managers hidden, and starts Timer1. The Timer1 tick then does the heavier startup: it
' adjusts the layout, fills the file list, runs the calculation, shows the start dialog chosen by
' manufacturer code, checks registration, loads the menus, shows the update reminder, asks for
' company data, opens a file from the command line, and only then shows the toolbars. OnClosing
' asks the user to confirm unless Sofortbeenden is nonzero.
Imports DevComponents.DotNetBar

Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While this is 0, OnClosing asks for confirmation; any other value lets the window close
    ''' without asking.
    ''' </summary>
    Private Sofortbeenden As Single = 0
    ''' <summary>
    ''' Becomes True only when Timer1_Tick finishes every startup step without an exception.
    ''' </summary>
    Private Laden_Fertig As Boolean = False
    Private _RunningAlertId As Long = 0
    ''' <summary>
    ''' Registers the form right after InitializeComponent, so code that uses
    ''' VB_Version.Masterformular finds this form even before Load runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        VB_Version.Masterformular = Me
        VB_Version.Masterformular_Nummer = 1
    End Sub
    ''' <summary>
    ''' Runs on every activation, including when a modal dialog opened over this form closes. Each
    ''' time it registers the form as master again and recalculates through Alles_Berechnen.
    ''' </summary>
    Private Sub Form_Zentrale_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        VB_Version.Masterformular = Me
        VB_Version.Masterformular_Nummer = 1
        Alles_Berechnen()
    End Sub
    ''' <summary>
    ''' Only quick setup happens here. Work that involves modal dialogs waits for Timer1_Tick, which
    ''' lets Load return and the form appear first.
    ''' </summary>
    Private Sub Form_Zentrale_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        VB_Version.Masterformular = Me
        VB_Version.Masterformular_Nummer = 1

        ' Forces language 1 on every start, whatever value was saved before.
        My.Settings.Sprache = 1
        ' Both managers stay hidden until Timer1_Tick has finished loading the menus.
        UltraToolbarsManager1.Visible = False
        UltraDockManager1.Visible = False

        Version_Setzen()
        ToolTip_setzen()
        Verknuepfung_Setzen()
        Registrierung_Setzen()
        Light_Demo_setzen()

        'Alle Variablen setzen
        Variablen_Alle_Neu()

        'Alle Allgemeinen Einstellungen werden hier geladen
        Load_Allgemeines()

        'Timer, um das Start-Formular aufzurufen
        Timer1.Start()

    End Sub
    Private Sub Form_Zentrale_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Any exception from the layout or the calculation is swallowed, so resizing never shows
        ' an error.
        Try
            Container_anpassen()
            Alles_Berechnen()
        Catch ex As Exception

        End Try
        
    End Sub
    ''' <summary>
    ''' Pins or unpins the dock panes based on the form size. For example, a 1000 x 800 window pins
    ''' pane 2 (800 &gt;= 768) and unpins panes 0 and 1 (1000 &lt; 1024). If there are fewer than
    ''' three panes, the lookup throws and the empty Catch ignores it.
    ''' </summary>
    Private Sub Container_anpassen()

        Try
            If Me.Height < 768 Then
                Me.UltraDockManager1.ControlPanes.Item(2).Pinned = False
            Else
                Me.UltraDockManager1.ControlPanes.Item(2).Pinned = True
            End If
            If Me.Width < 1024 Then
                Me.UltraDockManager1.ControlPanes.Item(0).Pinned = False
                Me.UltraDockManager1.ControlPanes.Item(1).Pinned = False
            Else
                Me.UltraDockManager1.ControlPanes.Item(0).Pinned = True
                Me.UltraDockManager1.ControlPanes.Item(1).Pinned = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first, so the startup sequence runs once even while the modal
        ' dialogs below keep processing messages.
        Timer1.Stop()
        Try

            'Container_anpassen
            Container_anpassen()

            'Dateiliste
            Dateiliste_eintragen()

            'Berechnung durchführen
            Alles_Berechnen()

            'Masterformular anzeigen
            Select Case VB_Version.Hersteller
                ' Manufacturer codes choose the start dialog; 16 to 19 share one dialog. Any code
                ' not listed shows no dialog and startup continues.
                Case 16, 17, 18, 19
                    Form_Allgemeines_Start_MITARO.ShowDialog()
                Case 50
                    Form_Allgemeines_Start_NWB_2020.ShowDialog()
                Case 51
                    Form_Allgemeines_Start_WB_2020.ShowDialog()
                Case 70
                    Form_Allgemeines_Start_NWB_2023.ShowDialog()
                Case 71
                    Form_Allgemeines_Start_WB_2023.ShowDialog()
                Case 80
                    Form_Allgemeines_Start_NWB_2024.ShowDialog()
                Case 81
                    Form_Allgemeines_Start_WB_2024.ShowDialog()
                Case 90
                    Form_Allgemeines_Start_NWB_2025.ShowDialog()
                Case 91
                    Form_Allgemeines_Start_WB_2025.ShowDialog()
            End Select

            ' In development mode, pane 1 is reopened, labelled "Debug", and pane 0 is activated.
            ' Otherwise pane 1 is closed.
            If VB_Version.Entwicklung = True Then
                UltraDockManager1.ControlPanes.Item(1).Closed = False
                UltraDockManager1.ControlPanes.Item(1).Text = "Debug"
                UltraDockManager1.ControlPanes.Item(1).TextTab = "Debug"
                UltraDockManager1.ControlPanes.Item(0).Activate()
            Else
                UltraDockManager1.ControlPanes.Item(1).Closed = True
            End If

            'Registrierung prüfen
            Registrierung_Pruefen()

            'Menüs laden
            Load_Menue()

            'Autoupdate-Nachfrage
            Autoupdate_Hinweis()

            'Abfrage Firmendaten
            If VB_Konstante.Firmendaten.Name_1 = "" Then
                ' Asks for company data only while the first name field is still empty.
                Aktion_Firmendaten()
            End If

            'Evtl. vorhandene Dateien öffnen
            Dim Zaehler As Integer = 0
            ' Index 0 is the program path, so only the argument at index 1 is opened and any later
            ' ones are ignored. The extension test is case-sensitive and covers only the spellings
            ' listed. For example, "Haus.wb1" is loaded, "Plan.e41" goes to the ArCon import, and
            ' "Haus.Nwb" is ignored.
            For Each Datei As String In Environment.GetCommandLineArgs
                If Zaehler = 1 Then
                    Dim Dateiinfo As New IO.FileInfo(Datei)
                    Select Case Dateiinfo.Extension
                        Case ".NWB", ".WB1", ".WB2", ".nwb", ".wb1", ".wb2"
                            Aktion_Laden_Jetzt(Datei)
                        Case ".e18", ".e41"
                            Aktion_ArCon_Import(Datei)
                    End Select
                End If
                Zaehler = Zaehler + 1
            Next
            ' The UI is revealed only after all steps above succeeded. If an exception occurs, the
            ' message box shows instead and the managers stay hidden.
            UltraToolbarsManager1.Ribbon.IsMinimized = True
            UltraToolbarsManager1.Visible = True
            UltraDockManager1.Visible = True

            'Timer2 starten
            Timer2.Start()
            ' Skipped on any exception, so Laden_Fertig shows whether startup finished completely.
            Laden_Fertig = True
        Catch ex As Exception
            ' The error message shows the VB error number, its description and the stack trace.
            MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try

    End Sub
    ''' <summary>
    ''' Stops itself on its first tick and does nothing else.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try

            Timer2.Stop()

        Catch ex As Exception
            MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub
    Private Sub Load_Allgemeines()

        ' The title has the form "Programmname   [Versionsnummer]", with three spaces before the
        ' bracket.
        Me.Text = VB_Version.Programmname & "   [" & VB_Version.Versionsnummer & "]"

        ' Status bar panels are looked up by key, so a missing key throws.
        Me.UltraStatusBar.Panels.Item("StatusLabelHerstellername").Text = VB_Version.Herstellername
        Me.UltraStatusBar.Panels.Item("StatusLabelLizenz").Text = VB_Version.Lizenzname & " [" & VB_Version.Lizenznummer & "]"

        ' Both calls apply the same VB_Version.Optik setting, one to the form background and one
        ' to the tabbed MDI manager.
        FormHintergrundBild(VB_Version.Optik, Me)
        TabbedMdiStyle(VB_Version.Optik, UltraTabbedMdiManager1)

    End Sub
    ''' <summary>
    ''' Counts program starts under key "Start" in section "Daten" of the data file, with a default
    ''' of "0". Values 0 and multiples of 50 up to 600 show the reminder and reset the stored count
    ''' to 1; any other value is incremented and written back. For example, a stored 49 is saved as
    ''' 50, and the next start reads 50, shows the reminder and stores 1. The first start with no
    ''' stored key reads 0 and shows the reminder. The count resets once it reaches 50, so the
    ''' higher listed values matter only if the stored count is already above 50. Values above 600
    ''' just keep increasing.
    ''' </summary>
    Private Sub Autoupdate_Hinweis()

        'Automatisches Update

        'INI-Datei ermitteln
        Dim INI As New Modul_INI(VB_Version.Datendatei)

        'Update-Intervall ablesen
        VB_Konstante.Firmendaten.Anzahl_Start = INI.ReadSingle("Daten", "Start", "0")

        'Auswertung, ob ein Update sinnvoll ist
        Select Case VB_Konstante.Firmendaten.Anzahl_Start
            Case 0, 50, 100, 150, 200, 250, 300, 350, 400, 450, 500, 550, 600
                MsgBox(MySprache(My.Settings.Meldung_Autoupdate), MsgBoxStyle.Critical, "AutoUpdate")
                'Neustart des Counters
                INI.Write("Daten", "Start", 1)
            Case Else
                'Neustart-Counter um 1 erhöhen
                VB_Konstante.Firmendaten.Anzahl_Start += 1
                'Einschreiben in die INI
                INI.Write("Daten", "Start", VB_Konstante.Firmendaten.Anzahl_Start)
        End Select

    End Sub
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' Base handlers run first. The question is asked only while Sofortbeenden is 0.
        If Sofortbeenden = 0 Then
            ' MsgBox returns a MsgBoxResult, which is stored here as a number: 6 means Yes and 7
            ' means No.
            Dim Sicherheitsabfrage As Single = MsgBox(MySprache(My.Settings.Meldung_Programm_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            Select Case Sicherheitsabfrage
                Case 2
                    'Abbrechen
                    e.Cancel = True
                ' Yes cancels the close and opens "save as". The window stays open, and the user
                ' has to close it again afterwards.
                Case 6
                    'Ja --> Speichern
                    'Abbrechen
                    e.Cancel = True
                    'Speichern
                    Aktion_Speichern_unter()
                ' No deletes the temporary files and lets the close go ahead, because e.Cancel is
                ' left unchanged.
                Case 7
                    'Nein --> Beenden

                    'Temporäre Dateien löschen
                    Alle_Dateien_Temp_Loeschen()

            End Select
        End If
    End Sub
    Private Sub ToolTip_setzen()
    End Sub

    ''' <summary>
    ''' Type 6 picks a menu by calculation mode: 0 is MZM, 1 is EZM and 3 is Anbau. Modes 2 and 4,
    ''' and any type other than 6 or 7, leave the menus unchanged. Type 7 loads the 4108 menu.
    ''' </summary>
    Public Sub Load_Menue()
        Select Case VB_Version.Typ
            Case 6
                'Nichtwohnbau 18599
                Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                    Case 0
                        'MZM 
                        Load_Menue_MZM()
                    Case 1
                        'EZM
                        Load_Menue_EZM()
                    Case 2
                        'AZM
                    Case 3
                        'Anbau
                        Load_Menue_Anbau()
                    Case 4
                        'Manuelle_Daten
                End Select


            Case 7
                'Wohnbau EnEV2014
                Load_Menue_4108()
        End Select
    End Sub
    ''' <summary>
    ''' Sets up the ribbon for the MZM case. It shows the non-residential 18599 print, certificate
    ''' and general tools and hides the residential ones. Every tool, tab and group is looked up by
    ''' key, so a key that is missing throws.
    ''' </summary>
    Public Sub Load_Menue_MZM()

        With UltraToolbarsManager1

            'Menüpunkte vorbereiten

            'CAD-Import
            .Tools.Item("Menue_CAD_Import").SharedProps.Enabled = True

            'Drucken
            .Tools.Item("Menue_Drucken_NWB_18599").SharedProps.Visible = True
            .Tools.Item("Menue_Drucken_WB_18599").SharedProps.Visible = False
            .Tools.Item("Menue_Drucken_WB_4108").SharedProps.Visible = False

            'Energieausweis
            .Tools.Item("Energieausweis_NWB_18599").SharedProps.Visible = True
            .Tools.Item("Energieausweis_WB_18599").SharedProps.Visible = False
            .Tools.Item("Energieausweis_WB_4108").SharedProps.Visible = False

            'Allgemeines
            .Ribbon.Tabs.Item("Obermenue_Allgemeines_18599").Visible = True
            .Ribbon.Tabs.Item("Obermenue_Allgemeines_4108").Visible = False
            ' Of the three calculation-mode groups, only the MZM group is shown.
            .Ribbon.Tabs.Item("Obermenue_Allgemeines_18599").Groups.Item("Group_EZM").Visible = False
            .Ribbon.Tabs.Item("Obermenue_Allgemeines_18599").Groups.Item("Group_MZM").Visible = True
            .Ribbon.Tabs.Item("Obermenue_Allgemeines_18599").Groups.Item("Group_Anbau").Visible = False

            'Primärenergiefaktoren
            .Tools.Item("Menue_Primaerenergiefaktoren_18599").SharedProps.Visible = True

            'Bauteile
            .Ribbon.Tabs.Item("Obermenue_Bauteile").Visible = True

            ' Disables reference window, TWD and winter garden and enables room, as the lines
            ' below show.
            .Tools.Item("Menue_Referenzfenster").SharedProps.Enabled = False

            'Raum
            .Tools.Item("Menue_Raum").SharedProps.Enabled = True

            'TWD
            .Tools.Item("Menue_TWD").SharedProps.Enabled = False

            'Wintergarten
            .Tools.Item("Menue_Wintergarten").SharedProps.Enabled = False

            'Anlagentechnik
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Visible = True
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_4108").Visible = False
            ' The group is cleared before the five tools are added again. Without this, each call
            ' would add duplicates. The size can only be set once a tool is in the group.
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.Clear()
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Beleuchtung_18599")
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Heizung_18599")
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Warmwasser_18599")
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Lueftung_18599")
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Klima_18599")
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.Item("Menue_Beleuchtung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.Item("Menue_Heizung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.Item("Menue_Warmwasser_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.Item("Menue_Lueftung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs.Item("Obermenue_Anlagentechnik_18599").Groups.Item("Group_Anlagentechnik_18599").Tools.Item("Menue_Klima_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large

            'Energieberatung
            .Ribbon.Tabs.Item("Obermenue_Energieberatung").Visible = True
            ' The consulting tab is visible, but its manual-data, KfW and ISFP groups are hidden
            ' and the KfW XML and ISFP tools are disabled.
            .Ribbon.Tabs.Item("Obermenue_Energieberatung").Groups.Item("Group_Energieberatung_Manuelle_Daten").Visible = False
            .Ribbon.Tabs.Item("Obermenue_Energieberatung").Groups.Item("Group_KfW").Visible = False
            .Tools.Item("Menue_KfW_XML").SharedProps.Enabled = False
            .Ribbon.Tabs.Item("Obermenue_Energieberatung").Groups.Item("Group_ISFP").Visible = False
            .Tools.Item("Menue_ISFP").SharedProps.Enabled = False

            'Sommerlicher Wärmeschutz
            .Ribbon.Tabs.Item("Obermenue_Sommerlicher_Waermeschutz").Visible = True

            'Datenbank
            .Ribbon.Tabs.Item("Obermenue_Datenbank").Visible = True
            ' Shows the non-residential usage profiles and hides the residential ones.
            .Ribbon.Tabs.Item("Obermenue_Datenbank").Groups.Item("Group_Nutzungsprofile_NWB").Visible = True
            .Ribbon.Tabs.Item("Obermenue_Datenbank").Groups.Item("Group_Nutzungsprofile_WB").Visible = False

            'Vergleichsberechnung
            .Tools.Item("Vergleichsberechnungen").SharedProps.Enabled = False

            ' The online calculation, iteration and EnEV/KfW switches and their labels are shown,
            ' after the toolbar settings in the With block.
            SwitchButton_Onlineberechnung.Visible = True
            Label_Onlineberechnung.Visible = True
            SwitchButton_Iteration.Visible = True
            Label_Iteration.Visible = True
            SwitchButton_EnEV_KfW.Visible = True
            Label_Anzeige.Visible = True

        End With

        Chart1.Visible = True

        ' Load_Sprache runs last, once the tool set and visibility above are final.
        Load_Sprache()

    End Sub

End Class
