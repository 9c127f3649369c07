' Checks the platform and the licence state and shows the result in the main form.
' Registrierung_Pruefen without arguments maps VB_Version.Hersteller to a product key, a program
' number and an ID prefix, then calls the overload. The overload tries a blue hardlock, then a
' matrix hardlock, then a Key.lic licence file, and records the outcome in
' VB_Version.Registrierung.Demo, the INI data file, the status bar, the menu and the trial panel.
' The ISFP check may only run after that, because it depends on Demo. Loading a new licence file
' copies it over Key.lic and repeats the whole check, while the remaining handlers open MDI child
' forms, toggle the development flag and start the wiki INI exports.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DLL_Lock
Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    ' Diese Sub muß ins Beiblattprogramm, ins Zentralprogramm und in den Projektdateientworfer.
    ' Bei alleinigem Update des Zentralprogramms muß nur die Hinweisdatei und nicht alle Beiblätter neu gemacht werden.

    Private Sub System_pruefen()
        ' Any exception raised during the check is caught and ignored, so a failing OS or role
        ' query never interrupts the caller.
        Try
            ' GetOSVersion returns Nothing for any platform or version pair it does not list;
            ' Nothing matches neither name, so such systems leave here at once.
            Dim System_Version As String = GetOSVersion()
            If System_Version <> "Windows Vista" AndAlso System_Version <> "Windows 7" Then
                Exit Sub
            End If

            ' The hint appears only on those two systems, and only when the current principal is
            ' not in the built-in Administrators role.
            If IsAdmin() = False Then
                Dim info As TaskDialogInfo = CreateTaskDialogInfo("Achtung",
                                                                  "Administratorrechte fehlen!",
                                                                  "Bei ihrem Betriebssystem ist es erforderlich das Sie nach erfolgter Installation unserer Software noch die Administrationsrechten einstellen. Dazu öffnen Sie vor dem Start der Software mit der rechten Maustaste auf dem Icon das Menü -Eigenschaften-. Auf der Karteikarte -Kompatibilität- müssen Sie die Auswahl -Programm als Administrator ausführen- setzen.",
                                                                  "")
                ' The dialog offers only an Ok button, so its result is never evaluated.
                Dim result As eTaskDialogResult = TaskDialog.Show(info)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Function IsAdmin() As Boolean
        ' CurrentPrincipal is cast to WindowsPrincipal; if the thread carries another principal
        ' type the cast throws, and System_pruefen absorbs that in its Catch.
        Dim identity As System.Security.Principal.WindowsPrincipal = CType(System.Threading.Thread.CurrentPrincipal, System.Security.Principal.WindowsPrincipal)
        Return identity.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
    End Function
    ''' <summary>
    ''' Maps Environment.OSVersion to a Windows name by platform, major and minor number: Win32NT
    ''' 6.1 gives "Windows 7" and 6.0 gives "Windows Vista". Any pair not listed, for example major
    ''' 10, leaves myVersion unassigned, and the function returns Nothing.
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim myVersion As String
        Dim osVersion As OperatingSystem = Environment.OSVersion
        Dim myVersion2 As Version = osVersion.Version
        Select Case osVersion.Platform
            Case PlatformID.Win32Windows
                Select Case myVersion2.Minor
                    Case 0
                        myVersion = "Windows 95"
                    Case 10
                        myVersion = "Windows 98"
                    Case 90
                        myVersion = "Windows ME"
                End Select
            Case PlatformID.Win32NT
                Select Case myVersion2.Major
                    Case 4
                        Select Case myVersion2.Minor
                            Case 0
                                myVersion = "Windows NT4"
                        End Select
                    Case 5
                        Select Case myVersion2.Minor
                            Case 0
                                myVersion = "Windows 2000"
                            Case 1
                                myVersion = "Windows XP"
                            Case 2
                                myVersion = "Windows Server 2003"
                        End Select
                    Case 6 ' hier die Zielbereich
                        Select Case myVersion2.Minor
                            Case 0
                                myVersion = "Windows Vista"
                            Case 1
                                myVersion = "Windows 7"
                        End Select
                End Select
        End Select
        ' Assigning to the function name sets the return value.
        GetOSVersion = myVersion
    End Function

    Private Sub Hinweistext_GEG()
        ' The counter gives each alert its own id, which DesktopAlert.Show receives together with
        ' the click callback.
        _RunningAlertId += 1
        ' The <b> tags use the alert's text markup to render the message bold.
        Dim Text As String = "<b>Ihre Softwareversion enspricht nicht mehr dem gültigen Gebäudeenergiegesetz (GEG). Sie können keine gültigen Berechnungen mehr erstellen. Bitte wenden Sie sich an ihren Vertriebspartner.</b>"
        Dim Alarm_Farbe As eDesktopAlertColor = eDesktopAlertColor.Red
        Dim Alarm_Position As eAlertPosition = eAlertPosition.BottomLeft
        DesktopAlert.Show(Text, ChrW(&HF015), eSymbolSet.Awesome, Color.White, Alarm_Farbe, Alarm_Position, 30, _RunningAlertId, AddressOf AlertClicked)
    End Sub
    ''' <summary>
    ''' Click callback for the alert; it does nothing with the id it receives.
    ''' </summary>
    Private Sub AlertClicked(ByVal alertId As Long)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form_Bild_als_XML_speichern.Show()
    End Sub
    ''' <summary>
    ''' Builds the dialog used by System_pruefen. The helper functions below each return Nothing, so
    ''' the dialog has no radio buttons, command buttons, checkbox or footer image, only Ok.
    ''' </summary>
    Private Function CreateTaskDialogInfo(Formulartext As String, Ueberschrift As String, Textfeld As String, Fusstext As String) As TaskDialogInfo
        Dim CTDI As New TaskDialogInfo(
                                        Formulartext,
                                        eTaskDialogIcon.ClearStorageAlt2,
                                        Ueberschrift,
                                        Textfeld,
                                        eTaskDialogButton.Ok,
                                        eTaskDialogBackgroundColor.Default,
                                        GetRadioButtons(), ' Option Buttons
                                        GetCommandButtons(), ' Action buttons appear on task dialog footer
                                        GetCheckBoxCommand(), ' Makes last option (commands[0]) checkbox
                                        Fusstext,
                                        GetFooterImage()
                                        )
        Return CTDI
    End Function
    Private Function GetFooterImage() As System.Drawing.Image
        Return Nothing
    End Function
    Private Function GetCheckBoxCommand() As Command
        Return Nothing
    End Function
    Private Function GetCommandButtons() As Command()
        Return Nothing
    End Function
    Private Function GetRadioButtons() As Command()
        Return Nothing
    End Function

    Public Sub Registrierung_Pruefen()
        ' DateDiff counts the days from now to Enddatum; a negative result means the end date has
        ' passed. For example, an Enddatum one day ago gives -1 and raises the red alert, yet the
        ' licence check below still runs.
        If DateDiff("d", Now, VB_Version.Enddatum) < 0 Then
            Hinweistext_GEG()
        End If
        ' Each known Hersteller code selects the product key, program number and ID prefix for the
        ' check. An unknown code runs no check and leaves Demo as it was. Codes that share a key
        ' differ only in the program number, for example 80 checks 133 and 81 checks 132.
        Select Case VB_Version.Hersteller
            Case 16 '"nicht13"
                Registrierung_Pruefen("MITARO-11", 117, "V11")
            Case 17 '"2013"
                Registrierung_Pruefen("MITARO-12", 123, "V12")
            Case 18 '"2016"
                Registrierung_Pruefen("MITARO-13", 133, "V13")
            Case 19 '"2021"
                Registrierung_Pruefen("MITARO-14", 143, "V14")

            Case 50 '"2013 V4"
                Registrierung_Pruefen("GEG-PRO-11", 117, "X1")
            Case 51 '"2013 V3"
                Registrierung_Pruefen("GEG-PRO-11", 116, "X1")
            Case 70 '"2016 V4"
                Registrierung_Pruefen("GEG-PRO-12", 123, "X2")
            Case 71 '"2016 V3"
                Registrierung_Pruefen("GEG-PRO-12", 122, "X2")
            Case 80 '"2021 V4"
                Registrierung_Pruefen("GEG-PRO-13", 133, "X3")
            Case 81 '"2021 V3"
                Registrierung_Pruefen("GEG-PRO-13", 132, "X3")

            Case 90 '"2024"
                Registrierung_Pruefen("GEG-PRO-14", 143, "X4")
            Case 91 '"2024"
                Registrierung_Pruefen("GEG-PRO-14", 142, "X4")
        End Select

        ' This reads Demo after the check above has set it, so the order matters. A licensed 81 or
        ' 91 build additionally checks ISFP under its own program number, while every other
        ' licensed code keeps its earlier Demo_ISFP.
        If VB_Version.Registrierung.Demo = False Then
            Select Case VB_Version.Hersteller
                Case 81 '"2021 V3"
                    Registrierung_ISFP_Pruefen("GEG-PRO-13", 134)
                Case 91 '"2024"
                    Registrierung_ISFP_Pruefen("GEG-PRO-14", 144)
            End Select
        Else
            ' A demo main licence always marks ISFP as demo too.
            VB_Version.Registrierung.Demo_ISFP = True
        End If

    End Sub

    ''' <summary>
    ''' Tries three sources in order and stops at the first success: blue hardlock, then matrix
    ''' hardlock, then the Key.Lic licence file in DatenPfadLizenz. Each success sets Demo to False
    ''' and stores the licence name and number in the data INI.
    ''' </summary>
    Public Sub Registrierung_Pruefen(Hersteller As String, Programmnummer As Integer, Zusatz As String)

        Dim ini As New Modul_INI(VB_Version.Datendatei)

        Dim DLL_Lock_Class As New Class_Lock

        If DLL_Lock_Class.Pruefen_Hardlock_Blau(Programmnummer) = True Then
            ' A Restlaufzeit of 10000 days or more counts as unlimited, so only the number is
            ' shown. Below that the remaining days are appended, for example 250 gives "... -
            ' Restlaufzeit: 250 Tage".
            If DLL_Lock_Class.Restlaufzeit < 10000 Then
                UltraStatusBar.Panels("StatusLabelLizenz").Text = "Hardlocknummer: " & DLL_Lock_Class.Lizenznummer & " - Restlaufzeit: " & DLL_Lock_Class.Restlaufzeit & " Tage"
            Else
                UltraStatusBar.Panels("StatusLabelLizenz").Text = "Hardlocknummer: " & DLL_Lock_Class.Lizenznummer
            End If
            VB_Version.Registrierung.Demo = False
            ini.Write("Daten", "Lizenzname", DLL_Lock_Class.Benutzername)
            ini.Write("Daten", "Lizenznummer", DLL_Lock_Class.Lizenznummer)
            With UltraToolbarsManager1
                ' With a hardlock present, the menu entries for loading a licence file, the test
                ' licence and activation are hidden.
                .Tools("Menue_Lizenzdatei_einlesen").SharedProps.Visible = False
                .Tools("Menue_Testlizenz").SharedProps.Visible = False
                .Tools("Menue_Freischalten").SharedProps.Visible = False
            End With
        Else
            If DLL_Lock_Class.Pruefen_Hardlock_Matrix(Programmnummer) = True Then
                If DLL_Lock_Class.Restlaufzeit < 10000 Then
                    UltraStatusBar.Panels("StatusLabelLizenz").Text = "Hardlocknummer: " & DLL_Lock_Class.Lizenznummer & " - Restlaufzeit: " & DLL_Lock_Class.Restlaufzeit & " Tage"
                Else
                    UltraStatusBar.Panels("StatusLabelLizenz").Text = "Hardlocknummer: " & DLL_Lock_Class.Lizenznummer
                End If
                VB_Version.Registrierung.Demo = False
                ini.Write("Daten", "Lizenzname", DLL_Lock_Class.Benutzername)
                ini.Write("Daten", "Lizenznummer", DLL_Lock_Class.Lizenznummer)

                With UltraToolbarsManager1
                    .Tools("Menue_Lizenzdatei_einlesen").SharedProps.Visible = False
                    .Tools("Menue_Testlizenz").SharedProps.Visible = False
                    .Tools("Menue_Freischalten").SharedProps.Visible = False
                End With
            Else
                Dim PfadLizenzdatei As String = VB_Version.DatenPfadLizenz & "\Key.Lic"
                Dim Laufzeit_VB As Integer = 20
                ' The Testlizenz entry selects the trial length in days; an empty or unknown value
                ' keeps the default of 20.
                Dim Testlizenz As String = ini.ReadString("Daten", "Testlizenz", "")

                Select Case Testlizenz
                    Case "<TESTLIZENZ_CODE_30>" ' 0 Demo 30Tage 
                        Laufzeit_VB = 30
                    Case "<TESTLIZENZ_CODE_45>" ' 1 Vollversion 45Tage 
                        Laufzeit_VB = 45
                    Case "<TESTLIZENZ_CODE_60>" ' 2 60Tage 
                        Laufzeit_VB = 60
                    Case "<TESTLIZENZ_CODE_75>" ' 3 Vertrieb 75Tage 
                        Laufzeit_VB = 75
                    Case "<TESTLIZENZ_CODE_90>" ' 4 90Tage 
                        Laufzeit_VB = 90
                    Case "<TESTLIZENZ_CODE_120>" ' 5 120Tage 
                        Laufzeit_VB = 120
                    Case "<TESTLIZENZ_CODE_180>" ' 6 180Tage 
                        Laufzeit_VB = 180
                    Case Else
                        ' Standart: 20 Tage
                        Laufzeit_VB = 20
                End Select

                ' The lock class receives the product key, file path, trial length and program
                ' number; afterwards Restlaufzeit, Lizenznummer and Benutzername are read from it.
                If DLL_Lock_Class.Pruefen_Lizenz_Datei(Hersteller, PfadLizenzdatei, Laufzeit_VB, Programmnummer) = True Then
                    ' With fewer than 10000 remaining days the licence file counts as a trial, so
                    ' the status bar shows the days left and the trial panel opens. Otherwise the
                    ' user name and number are shown.
                    If DLL_Lock_Class.Restlaufzeit < 10000 Then
                        UltraStatusBar.Panels("StatusLabelLizenz").Text = "Testlizenz" & " - Restlaufzeit: " & DLL_Lock_Class.Restlaufzeit & " Tage"
                        ' Centres the panel horizontally and places it 200 pixels above the
                        ' vertical centre. For example, a form width of 1200 and a panel width of
                        ' 400 give Left 400.
                        PanelDemoversion.Left = (Me.Width / 2) - (PanelDemoversion.Width / 2)
                        PanelDemoversion.Top = (Me.Height / 2) - (PanelDemoversion.Height / 2) - 200
                        PanelDemoversion.Visible = True
                        ' Maximum is set before Value so the remaining days fall within the bar's
                        ' range; a ProgressBar Value above Maximum throws.
                        ProgressBar.Maximum = Laufzeit_VB
                        Label_max_Starts.Text = Laufzeit_VB
                        Label_Hinweis_Starts.Text = "Sie können diese Version noch an " & DLL_Lock_Class.Restlaufzeit & " Tagen testen."
                        TextBox_Hardware_ID.Text = "Hardware ID: " & Zusatz & "-" & DLL_Lock_Class.Lizenznummer
                        ProgressBar.Value = DLL_Lock_Class.Restlaufzeit
                    Else
                        UltraStatusBar.Panels("StatusLabelLizenz").Text = "Benutzername: " & DLL_Lock_Class.Benutzername & " - Lizenznummer: " & DLL_Lock_Class.Lizenznummer
                    End If
                    ' A valid licence file also clears Demo, but unlike the hardlock branches it
                    ' keeps the licence-file and test-licence menu entries visible.
                    VB_Version.Registrierung.Demo = False
                    ini.Write("Daten", "Lizenzname", DLL_Lock_Class.Benutzername)
                    ini.Write("Daten", "Lizenznummer", DLL_Lock_Class.Lizenznummer)
                    With UltraToolbarsManager1
                        .Tools("Menue_Lizenzdatei_einlesen").SharedProps.Visible = True
                        .Tools("Menue_Testlizenz").SharedProps.Visible = True
                        .Tools("Menue_Freischalten").SharedProps.Visible = False
                    End With
                Else
                    ' With no valid source the program runs as a demo. The panel shows the same
                    ' trial information, Demo becomes True, and the INI records "Demoversion" for
                    ' both the name and the number.
                    UltraStatusBar.Panels("StatusLabelLizenz").Text = "Demoversion"
                    PanelDemoversion.Left = (Me.Width / 2) - (PanelDemoversion.Width / 2)
                    PanelDemoversion.Top = (Me.Height / 2) - (PanelDemoversion.Height / 2) - 200
                    PanelDemoversion.Visible = True
                    ProgressBar.Maximum = Laufzeit_VB
                    Label_max_Starts.Text = Laufzeit_VB
                    Label_Hinweis_Starts.Text = "Sie können diese Version noch an " & DLL_Lock_Class.Restlaufzeit & " Tagen testen."
                    TextBox_Hardware_ID.Text = "Hardware ID: " & Zusatz & "-" & DLL_Lock_Class.Lizenznummer
                    ProgressBar.Value = DLL_Lock_Class.Restlaufzeit
                    VB_Version.Registrierung.Demo = True
                    ini.Write("Daten", "Lizenzname", "Demoversion")
                    ini.Write("Daten", "Lizenznummer", "Demoversion")
                    With UltraToolbarsManager1
                        .Tools("Menue_Lizenzdatei_einlesen").SharedProps.Visible = True
                        .Tools("Menue_Testlizenz").SharedProps.Visible = True
                        .Tools("Menue_Freischalten").SharedProps.Visible = False
                    End With
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the same three-step sequence as the overload, using the ISFP program number, but only
    ''' sets Demo_ISFP and touches neither the UI nor the INI.
    ''' </summary>
    Sub Registrierung_ISFP_Pruefen(Hersteller As String, Programmnummer As Integer)

        Dim ini As New Modul_INI(VB_Version.Datendatei)

        Dim DLL_Lock_Class As New Class_Lock

        If DLL_Lock_Class.Pruefen_Hardlock_Blau(Programmnummer) = True Then
            VB_Version.Registrierung.Demo_ISFP = False
        Else
            If DLL_Lock_Class.Pruefen_Hardlock_Matrix(Programmnummer) = True Then
                VB_Version.Registrierung.Demo_ISFP = False
            Else
                Dim PfadLizenzdatei As String = VB_Version.DatenPfadLizenz & "\Key.Lic"
                Dim Laufzeit_VB As Integer = 20
                Dim Testlizenz As String = ini.ReadString("Daten", "Testlizenz", "")

                Select Case Testlizenz
                    Case "<TESTLIZENZ_CODE_30>" ' 0 Demo 30Tage 
                        Laufzeit_VB = 30
                    Case "<TESTLIZENZ_CODE_45>" ' 1 Vollversion 45Tage 
                        Laufzeit_VB = 45
                    Case "<TESTLIZENZ_CODE_60>" ' 2 60Tage 
                        Laufzeit_VB = 60
                    Case "<TESTLIZENZ_CODE_75>" ' 3 Vertrieb 75Tage 
                        Laufzeit_VB = 75
                    Case "<TESTLIZENZ_CODE_90>" ' 4 90Tage 
                        Laufzeit_VB = 90
                    Case "<TESTLIZENZ_CODE_120>" ' 5 120Tage 
                        Laufzeit_VB = 120
                    Case "<TESTLIZENZ_CODE_180>" ' 6 180Tage 
                        Laufzeit_VB = 180
                    Case Else
                        ' Standart: 20 Tage
                        Laufzeit_VB = 20
                End Select
                If DLL_Lock_Class.Pruefen_Lizenz_Datei(Hersteller, PfadLizenzdatei, Laufzeit_VB, Programmnummer) = True Then

                    VB_Version.Registrierung.Demo_ISFP = False
                Else
                    VB_Version.Registrierung.Demo_ISFP = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Lets the user pick a .lic file and copies it over Key.lic in DatenPfadLizenz, overwriting
    ''' any existing file, then reruns the full check. Windows paths ignore case, so this is the
    ''' same file that the checks read as Key.Lic.
    ''' </summary>
    Private Sub Aktion_Form_Lizenzdatei_2022_einlesen()
        Try
            Dim myOpenFileDialog As New OpenFileDialog
            myOpenFileDialog.CheckFileExists = True
            myOpenFileDialog.CheckPathExists = True
            myOpenFileDialog.DefaultExt = "lic"
            myOpenFileDialog.DereferenceLinks = True
            myOpenFileDialog.Multiselect = False
            myOpenFileDialog.RestoreDirectory = True
            myOpenFileDialog.ShowHelp = True
            myOpenFileDialog.ShowReadOnly = False
            myOpenFileDialog.ReadOnlyChecked = False
            myOpenFileDialog.ValidateNames = True
            myOpenFileDialog.Filter = "Lizenzdatei|*.lic"
            myOpenFileDialog.Title = "Wählen Sie eine Lizenzdatei aus."

            If myOpenFileDialog.ShowDialog = DialogResult.OK Then
                If myOpenFileDialog.FileName <> "" Then
                    My.Computer.FileSystem.CopyFile(myOpenFileDialog.FileName, VB_Version.DatenPfadLizenz & "\Key.lic", True)
                    Registrierung_Pruefen()
                    ' The panel is hidden after the recheck, so it ends up hidden even if the
                    ' recheck showed it again.
                    PanelDemoversion.Visible = False
                End If
            End If
        Catch ex As Exception
            ' Inside a VB Catch block, Err holds the number of the caught exception. Numbers 5 and
            ' 57 are reported as a wrong key file; any other error is shown with its number,
            ' description and stack trace.
            Select Case Err.Number
                Case 5, 57
                    MsgBox("Bei dieser Datei handelt es sich nicht um die richtige Key Datei!" & vbCrLf & vbCrLf & "Bitte laden Sie die richtige Key Datei.", MsgBoxStyle.Critical, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
            End Select
        End Try
    End Sub

    Private Sub Button_Demo_starten_Click(sender As Object, e As EventArgs) Handles Button_Demo_starten.Click
        ' Closes the trial panel only; the Demo state stays unchanged.
        PanelDemoversion.Visible = False
    End Sub

    Private Sub Button_Lizenzdatei_laden_Click(sender As Object, e As EventArgs) Handles Button_Lizenzdatei_laden.Click
        Aktion_Form_Lizenzdatei_2022_einlesen()
    End Sub

    Private Sub Button_Beiblatt_3_Click(sender As Object, e As EventArgs) Handles Button_Beiblatt_3.Click
        ' The MDI width is stored in VB_Version before a child form is created.
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Typ 6 opens the form with argument 1 and Typ 7 with argument 0; any other Typ opens
        ' nothing.
        Select Case VB_Version.Typ
            Case 6 '"GEG Neubau "
                Dim FormTmp As New Form_Beiblatt_3(1)
                FormTmp.MdiParent = Me
                FormTmp.Visible = False
                FormTmp.Show()
                FormTmp.Select()
            Case 7 '"GEG Altbau"
                Dim FormTmp As New Form_Beiblatt_3(0)
                FormTmp.MdiParent = Me
                FormTmp.Visible = False
                FormTmp.Show()
                FormTmp.Select()
        End Select
    End Sub

    Private Sub Check_Debug_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Debug.CheckedChanged
        ' Mirrors the checkbox state into VB_Version.Entwicklung.
        If Check_Debug.Checked = True Then
            VB_Version.Entwicklung = True
        Else
            VB_Version.Entwicklung = False
        End If
    End Sub

    Private Sub Button_Wiki_2026_Click(sender As Object, e As EventArgs)

        ' The combo text is passed on unchanged as the year string.
        Dim Jahr_tmp As String = Combo_INI_Jahr_schreiben.Text
        Wiki_INI_WB_2026_erstellen(Jahr_tmp)

    End Sub

    Private Sub Button_Wiki_2018_Click(sender As Object, e As EventArgs)

        Dim Jahr_tmp As String = Combo_INI_Jahr_schreiben.Text
        Wiki_INI_WB_2018_erstellen(Jahr_tmp)

    End Sub

    Private Sub Button_Wiki_alle_Click(sender As Object, e As EventArgs) Handles Button_Wiki_alle.Click
        Wiki_INI_WB_ALLE_erstellen()
    End Sub

    Private Sub Button_Wiki_einzel_Click(sender As Object, e As EventArgs) Handles Button_Wiki_einzel.Click
        ' CInt throws if the year combo text is not numeric, for example when it is empty.
        Wiki_INI_WB_EINZEL_erstellen(CInt(Combo_INI_Jahr_schreiben.Text), Combo_INI_Gebaeude_schreiben.Text, Combo_INI_Aufbau_schreiben.Text, Combo_INI_Typ_schreiben.Text)
    End Sub

    Private Sub Combo_INI_Gebaeude_schreiben_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_INI_Gebaeude_schreiben.SelectedIndexChanged

    End Sub

End Class
