Imports Start.Modul_Sprache

Imports combit.Reporting.DataProviders 'The XmlDataProvider is defined in this namespace
Imports combit.Reporting.Extensibility
Imports combit.Reporting.Repository

Public Class Form_Beiblatt_3
    Private Anzahl_Seiten As Integer                                            'Variable Seitenanzahl
    Private Anzahl_Druckvorlagen As Integer
    Private Datei_Vorlage(100) As String                                 ' Variable Vorlagendateiname
    Private Datei_Ausgabe(100) As String                                ' Variable Ausgabedateiname
    Private Datei_Seitenzahl(100) As String
    Private Datei_Seitennummer(100) As String
    Private Datei_Bezeichnung(100) As String
    'List & Label
    Private List_Label_Lizenz As String = "<PdbbG>"

    Private Design As Boolean                                                  'Status, ob die Vorlage im Design oder Vorschaumodus geöffnet wird
    Private Form_Typ As Integer
    Public Sub New(ByVal Typ As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu. 
        Form_Typ = Typ
        ' Typ 0 is residential and 1 non-residential; any other value keeps the designer title.
        Select Case Form_Typ
            Case Is = 0
                Me.Text = MySprache(My.Settings.Beschriftung_Ausdruck_Beiblatt_3) & " (Wohnbau)"
            Case Is = 1
                Me.Text = MySprache(My.Settings.Beschriftung_Ausdruck_Beiblatt_3) & " (Nichtwohnbau)"
        End Select

        ' Collecting twice around the finalizer wait also reclaims objects that were only released
        ' by finalizers.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()


        'Wenn Demoversion dann Speichern deaktivieren
        If VB_Version.Registrierung.Demo = True And VB_Version.Entwicklung = False Then
            ' Demo licences lose saving, printing and the template menu, except in the development
            ' build.
            PreviewControl.ToolbarButtons.SaveAs = combit.Reporting.LlButtonState.Hidden
            PreviewControl.ToolbarButtons.PrintAllPages = combit.Reporting.LlButtonState.Hidden
            PreviewControl.ToolbarButtons.PrintCurrentPage = combit.Reporting.LlButtonState.Hidden
            Obermenu_Vorlage_Beiblatt_3.Visible = False
        End If

        FormHintergrundFarbe(VB_Version.Optik, Me)

    End Sub


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Visible = True
        Cursor.Current = Cursors.Default

        ' Load runs before the form is shown, so the modal prompt is held back 500 ms to let the
        ' window appear behind it first.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()

        Dim RC As Single                            ' Variable für Messagebox Retourcode

        'Sicherheitsanfrage, ob der Ausdruck erstellt werden soll.
        RC = MsgBox(MySprache(My.Settings.Meldung_Ausdruck_erstellen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        Select Case RC
            Case vbNo : GoTo Abbruch
            Case vbYes
        End Select

        Panel_Druckvorgang.Visible = True
        Text_Druckvorgang.Text = "Ausdruck wird erstellt."
        Circular_Druckvorgang.IsRunning = True

        ' The 200 ms delay lets the panel and spinner paint before the blocking print run starts.
        Timer3.Start()
        Exit Sub

Abbruch:
    End Sub

    ''' <summary>
    ''' The report engine and preview are disposed here whether or not e.Cancel was set, so the form
    ''' cannot print again afterwards.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ListLabel_SE.Dispose()
        PreviewControl.Dispose()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        Ausdruck_starten()
    End Sub
    ''' <summary>
    ''' Runs on the UI thread, so the window does not repaint until the print run has finished.
    ''' </summary>
    Private Sub Ausdruck_starten()

        Try
            Cursor.Current = Cursors.WaitCursor

            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()

            ListLabel_anmelden() 'List & Label Anmeldung

            'Als Datenquelle wird eine XML-Datei verwendet, welche über den XmlDataProvider angebunden wird.
            'Die zu verwendende XPath-Einstellung wird über das Element MasterPath in der RPT-Datei festgelegt.
            Dim XmlDataProvider As New XmlDataProvider(VB_Version.DatenPfadVorlagen & "\Vorlagen\Ausgabe.xml")

            ListLabel_SE.DataSource = XmlDataProvider
            ' AsVariables provides the master data fields as variables rather than as a table.
            ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables

            'Nachdem mehrere Vorlagen in einer Reihenfolge ausgedruckt werden sollen, muss zuerst der Designmodus der Vorlage auf FALSE gesetzt werden
            Design = False
            'List & Label wird für die erste Vorlage angemeldet, für alle Weiteren muss die Anmeldung ebenfalls erfolgen
            ListLabel_anmelden()

            'Anzahl Seiten

            Anzahl_Seiten = 0

            'Bildnummer erhöhen
            VB_Version.Bildnummer += 1
            Text_Druckvorgang.Text = "Ausdruch gemäß Beiblatt 3 wird gedruckt."
            'Ausgabedatei
            Datei_Ausgabe(0) = VB_Version.DatenPfadTemp & "\temp\" & "Druck_Beiblatt_3_" & CStr(VB_Version.Bildnummer) & ".ll"
            'Vorlagedatei
            Datei_Vorlage(0) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_Beiblatt_3.lst"

            Datei_Bezeichnung(0) = "Ausdruck gemäß Beiblatt 3"
            ' Anzahl_Seiten was reset to 0 above, so this is always "0".
            Datei_Seitennummer(0) = CStr(Anzahl_Seiten)

            ' Print_4108 shows its own errors and does not rethrow, so the preview file name below
            ' is set even when printing failed.
            Print_4108(Datei_Vorlage(0), Datei_Ausgabe(0))
            ' This must come after printing so the preview loads the finished file. Bildnummer
            ' grows on every run, so each refresh writes a new name, e.g. Druck_Beiblatt_3_7.ll,
            ' then Druck_Beiblatt_3_8.ll.
            PreviewControl.FileName = Datei_Ausgabe(0)

            ' Timer2 runs on success and on failure, so the progress panel always closes about 1.5
            ' s later.
            Timer2.Start()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
            Timer2.Start()
        End Try
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()

        Cursor.Current = Cursors.Default

        Text_Druckvorgang.Text = ""
        Panel_Druckvorgang.Visible = False
        Circular_Druckvorgang.IsRunning = False
    End Sub
    Private Function GetGeneric_Druck_4108() As List(Of Class_Druck_4108)
        Return Nothing
    End Function

    Private Sub Liste_Normen_anmelden()
        Exit Sub

    End Sub
    Private Sub ListLabel_AutoDefineNewPage(ByVal sender As Object, ByVal e As combit.Reporting.AutoDefineNewPageEventArgs) Handles ListLabel_SE.AutoDefineNewPage
        If Design = True Then
            'Damit die aktuell bearbeitete Vorlage stets korrekt angemeldet ist, muss 
            'in der Prozedur des Ereignis' AutoDefineNewPage die Anmeldefunktion der aktuellen
            'List & Label Vorlage aufgerufen werden. 
            ListLabel_anmelden()
        End If

    End Sub
    ''' <summary>
    ''' Registration errors are only shown, never rethrown, so printing goes on without the missing
    ''' variables.
    ''' </summary>
    Private Sub ListLabel_anmelden()
        Try


            ListLabel_Allgemeines_anmelden()                                    'List & Label Variablen anmelden

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)

        End Try
    End Sub
    Private Sub ListLabel_Allgemeines_anmelden()

        'Allgemeine Informationen anmelden
        With ListLabel_SE
            .Variables.Add("Randbedingungen.Registriernummer_drucken", True)

            .Variables.Add("Allgemein.Programmname", VB_Version.Programmname & " [" & VB_Version.Versionsnummer & "]")
            .Variables.Add("Allgemein.Herstellername", VB_Version.Herstellername)
            .Variables.Add("Allgemein.Lizenzname", VB_Version.Lizenzname)
            .Variables.Add("Allgemein.Buerozeile", VB_Konstante.Firmendaten.Buerozeile)
            ' This takes the value of Anzahl_Seiten at the moment of registration.
            .Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
            ' The short date follows the current culture.
            .Variables.Add("Allgemein.Ausstellungsdatum", FormatDateTime(VB_Allgemein.Energieausweis.Ausstellungsdatum, vbShortDate))
            .Variables.Add("Allgemein.Style", 1)
            ' Designer objects named Lizenzname cannot be edited by the user.
            .DesignerWorkspace.ReadOnlyObjects.Add("Lizenzname")

            .Variables.Add("Bauvorhaben.Bezeichnung", VB_Allgemein.Projektadressen.Bezeichnung)
            .Variables.Add("Bauvorhaben.ProjektNr", VB_Allgemein.Projektadressen.ProjektNr)
        End With
    End Sub
    Private Sub Print_4108(Vorlagedatei As String, Ausgabedatei As String)

        Try
            ' The licence is set again before every Print, Design and Export call.
            ListLabel_SE.LicensingInfo = List_Label_Lizenz

            'Die Exportoptionen löschen
            Me.ListLabel_SE.ExportOptions.Clear()

            ' This is set on every run, because the output path changes each time.
            ListLabel_SE.Core.LlSetOptionString(CType(46, combit.Reporting.LlOptionString), Ausgabedatei)

            ListLabel_SE.Print(combit.Reporting.LlProject.List, Vorlagedatei)

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub Design_4108(Vorlagedatei As String)

        ListLabel_anmelden() 'List & Label Anmeldung

        'Als Datenquelle wird eine XML-Datei verwendet, welche über den XmlDataProvider angebunden wird.
        'Die zu verwendende XPath-Einstellung wird über das Element MasterPath in der RPT-Datei festgelegt.
        Dim XmlDataProvider As New XmlDataProvider(VB_Version.DatenPfadVorlagen & "\Vorlagen\Ausgabe.xml")

        ListLabel_SE.DataSource = XmlDataProvider
        ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables

        Try

            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ListLabel_SE.Design(0, combit.Reporting.LlProject.List, Vorlagedatei) 'unload bei 24 verursacht .Net Fehler !!!
        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub
    Private Sub Export_4108(Vorlagedatei As String, Dateiname As String, Exports As String)

        ListLabel_anmelden() 'List & Label Anmeldung

        'Als Datenquelle wird eine XML-Datei verwendet, welche über den XmlDataProvider angebunden wird.
        'Die zu verwendende XPath-Einstellung wird über das Element MasterPath in der RPT-Datei festgelegt.
        Dim XmlDataProvider As New XmlDataProvider(VB_Version.DatenPfadVorlagen & "\Vorlagen\Ausgabe.xml")

        ListLabel_SE.DataSource = XmlDataProvider
        ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables

        Try
            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ' Die erlaubten Exporte über LlSetOptionString setzen
            ListLabel_SE.Core.LlSetOptionString(CType(18, combit.Reporting.LlOptionString), Exports)
            ' The export dialog is owned by this form's window handle.
            ListLabel_SE.Print(0, combit.Reporting.LlProject.List, Vorlagedatei, False, combit.Reporting.LlPrintMode.Export,
                               CType(6, combit.Reporting.LlBoxType), Me.Handle, "Seitenexport", True, "")


        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub Menue_Aktualiseren_Click(sender As Object, e As EventArgs) Handles Menue_Aktualiseren.Click
        Cursor.Current = Cursors.WaitCursor

        Panel_Druckvorgang.Visible = True
        Text_Druckvorgang.Text = "Ausdruck wird erstellt."
        Circular_Druckvorgang.IsRunning = True

        ' Refresh uses the same Timer3 path as the first run but skips the confirmation prompt.
        Timer3.Start()
        ' The wait cursor is only brief here, because the work runs later in Timer3_Tick, which
        ' sets its own wait cursor.
        Cursor.Current = Cursors.Default

        Exit Sub
    End Sub
    Private Sub Menu_Vorlage_Beiblatt_3_Click(sender As Object, e As EventArgs) Handles Menu_Vorlage_Beiblatt_3.Click

        ' Design stays True after the designer closes, until the next print run sets it back to
        ' False.
        Design = True

        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_Beiblatt_3.lst")
        Exit Sub

    End Sub

End Class
