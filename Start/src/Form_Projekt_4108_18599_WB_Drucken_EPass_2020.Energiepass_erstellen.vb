' Produces energy certificates (Energieausweis) for the open project by saving the form data,
' writing an XML input file and running an external print application that turns it into a PDF.
' There are two pipelines. Energiepass_erstellen puts the GEG XML path and all options on the
' command line of a console program picked by law year. Energiepass_2025_erstellen first writes a
' control XML and passes only that file, the user ID and the hashed password to one fixed program.
' Both pipelines follow the same order: save, block demo licences and DIN V 4108 calculations for
' newer law years, write the files, wait for the process, evaluate its exit code, and then read
' the registration number back into the form. The second pipeline also reads a Base64 result log.
' Button handlers pick the mode number, and the helpers supply labels, Base64 conversion, MD5
' hashing and house photo handling.
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Maps a component code 0–31 to its German display label. Any value outside that range matches
    ''' no Case, so the function returns its default value, Nothing, rather than an empty string.
    ''' Callers that concatenate or compare the result should expect that.
    ''' </summary>
    Public Function Auswahl_Bauteil_Text(Wert As Integer) As String
        Select Case Wert
            Case 0
                Auswahl_Bauteil_Text = "keine Maßnahme"
            Case 1
                Auswahl_Bauteil_Text = "Dach"
            Case 2
                Auswahl_Bauteil_Text = "oberste Geschossdecke"
            Case 3
                Auswahl_Bauteil_Text = "Abseiten"
            Case 4
                Auswahl_Bauteil_Text = "Gauben"
            Case 5
                Auswahl_Bauteil_Text = "Dachfenster"
            Case 6
                Auswahl_Bauteil_Text = "Außenwand gg. Außenluft"
            Case 7
                Auswahl_Bauteil_Text = "Fenster"
            Case 8
                Auswahl_Bauteil_Text = "Rollläden und -kästen"
            Case 9
                Auswahl_Bauteil_Text = "Eingangstür"
            Case 10
                Auswahl_Bauteil_Text = "Nebentür"
            Case 11
                Auswahl_Bauteil_Text = "Kellerdecke"
            Case 12
                Auswahl_Bauteil_Text = "Boden gg. Außenluft"
            Case 13
                Auswahl_Bauteil_Text = "Außenwand gg. Erdreich"
            Case 14
                Auswahl_Bauteil_Text = "Boden gegen Erdreich"
            Case 15
                Auswahl_Bauteil_Text = "Luftundichtigkeiten"
            Case 16
                Auswahl_Bauteil_Text = "Heizung"
            Case 17
                Auswahl_Bauteil_Text = "Wärmeerzeuger"
            Case 18
                Auswahl_Bauteil_Text = "Wärmeverteilung / -abgabe"
            Case 19
                Auswahl_Bauteil_Text = "Warmwasserbereitung"
            Case 20
                Auswahl_Bauteil_Text = "Lüftung"
            Case 21
                Auswahl_Bauteil_Text = "Lüftungskonzept"
            Case 22
                Auswahl_Bauteil_Text = "Lüftungsanlage"
            Case 23
                Auswahl_Bauteil_Text = "Luftverteilung / -abgabe"
            Case 24
                Auswahl_Bauteil_Text = "Kühlung"
            Case 25
                Auswahl_Bauteil_Text = "Kälteerzeugung"
            Case 26
                Auswahl_Bauteil_Text = "Kälteverteilung / -abgabe"
            Case 27
                Auswahl_Bauteil_Text = "Be-/Entfeuchtung"
            Case 28
                Auswahl_Bauteil_Text = "Beleuchtung"
            Case 29
                Auswahl_Bauteil_Text = "Anlagenregelung"
            Case 30
                Auswahl_Bauteil_Text = "Gebäudeautomation"
            Case 31
                Auswahl_Bauteil_Text = "Sonstiges"
        End Select
    End Function
    ''' <summary>
    ''' Maps a measure type to its label: 0 means part of a larger modernisation, 1 means a single
    ''' measure. Any other value leaves the result at Nothing.
    ''' </summary>
    Public Function Auswahl_Massnahme_Text(Wert As Integer) As String
        Select Case Wert
            Case 0
                Auswahl_Massnahme_Text = "in Zusammenhang mit größerer Modernisierung"
            Case 1
                Auswahl_Massnahme_Text = "als Einzelmaßnahme"
        End Select
    End Function

    ''' <summary>
    ''' Builds a certificate through the year-specific console print tool. Art 0 makes a preview
    ''' with no credentials and no overwrite prompt. Art 1 makes the final certificate, adds the
    ''' login options and reads the registration number back afterwards. The order is fixed: save,
    ''' check the licence, choose paths and program, build arguments, write the XML, run the tool
    ''' and evaluate its exit code.
    ''' </summary>
    Public Sub Energiepass_erstellen(Art As Integer)

        Dim VersionOs As String = GetOSVersion()

        ' The old-OS check only warns; execution continues afterwards. Because `Or` is not
        ' short-circuiting, both comparisons are always evaluated.
        If VersionOs = "Windows XP" Or VersionOs = "Windows 2000" Then
            MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
        End If

        ' Daten_speichern reports its outcome through Speichern_OK. Everything below runs only
        ' after a successful save, so the XML is built from the stored project data.
        Daten_speichern()

        If Speichern_OK = False Then
            Exit Sub
        End If

        Dim Pfad_XML As String
        Dim Pfad_PDF As String
        Dim Pfad_Programm As String
        Dim Datei_Bild As String
        Dim Datei_Unterschrift As String
        Dim Parameter As String
        Dim MD5_Passwort As String
        Dim Response As Single
        Dim User As String


        If VB_Version.Registrierung.Demo = True Then
            ' Ausgabe bei der Demoversion
            MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else

            ' The hash and the user ID are computed for every mode, but only the final-certificate
            ' command line uses them.
            MD5_Passwort = MD5StringHash(VB_Konstante.Firmendaten.Passwort)
            User = VB_Konstante.Firmendaten.Zugangskennung.ToString

            Select Case Art
                Case 0
                    Pfad_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis-Vorschau.xml"
                    Pfad_PDF = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis-Vorschau.pdf"
                    Datei_Bild = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Hausfoto.jpg"
                    Datei_Unterschrift = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Unterschrift.jpg"
                    ' Chooses the console program by law year in VB_GEG. For 2024 only a DIN V
                    ' 18599 calculation gets a program. For 2026 no tool exists. Both rejections
                    ' leave before any file is copied or written.
                    Select Case VB_GEG
                        Case 2020
                            Pfad_Programm = VB_Version.DatenPfadDruckapplikation2020 & "Druckapplikation2020Console.exe"
                        Case 2023
                            Pfad_Programm = VB_Version.DatenPfadDruckapplikation2023 & "Druckapplikation2023Console.exe"
                        Case 2024
                            Select Case Ausdrucktyp
                                Case 4108
                                    'Bei GEG-Random mit der Vorschau soll kein Drucktool aufgerufen werden, da die neue Druckapplikation 2024 ein EnEV-Verfahren überschreibt.
                                    MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", 64, "Fehlermeldung")
                                    Exit Sub
                                Case 18599
                                    Pfad_Programm = VB_Version.DatenPfadDruckapplikation2024 & "Druckapplikation2024Console.exe"
                            End Select
                        Case 2026
                            Select Case Ausdrucktyp
                                Case 4108
                                    'Bei GEG-Random mit der Vorschau soll kein Drucktool aufgerufen werden, da die neue Druckapplikation 2024 ein EnEV-Verfahren überschreibt.
                                    MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", 64, "Fehlermeldung")
                                    Exit Sub
                                Case 18599
                                    MsgBox("Für diese GModG 2026 gibt es noch kein Drucktool", vbOKOnly)
                                    Exit Sub
                            End Select
                    End Select

                    ' Starts the command line with the headless application switch. Optional image
                    ' arguments are appended to it, followed by the output and input paths.
                    Parameter = "-application de.lmis.enev.headless.application"

                    ' The photo is copied under a project-numbered name into the output folder,
                    ' overwriting any earlier copy. Only then is `-i` added, so the tool never
                    ' receives a path that was not copied. An empty setting or a missing file
                    ' simply omits the photo.
                    If VB_Allgemein.Projektadressen.Objekt_Foto <> "" And (System.IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto)) Then
                        My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, Datei_Bild, True)
                        Parameter = Parameter & " -i """ & Datei_Bild & """"
                    End If
                    ' The signature image follows the same rule as the photo but uses the `-s`
                    ' switch and a separate target file name.
                    If VB_Allgemein.Projektadressen.Bild_Unterschrift <> "" And (System.IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift)) Then
                        My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, Datei_Unterschrift, True)
                        Parameter = Parameter & " -s """ & Datei_Unterschrift & """"
                    End If

                    ' Preview arguments pass no credentials. For example, with project number 123
                    ' the line ends with `-d -o "<folder>123-Energieausweis-Vorschau.pdf" -dr
                    ' "<folder>123-Energieausweis-Vorschau.xml"`. This holds because
                    ' Zusatz140Regel returns an empty string here.
                    Parameter = Parameter & " -d -o """ & Pfad_PDF & """ -dr " & Zusatz140Regel() & """" & Pfad_XML & """"


                ' The final certificate uses file names without the "-Vorschau" suffix, so the
                ' preview and final outputs of one project can exist side by side.
                Case 1
                    Pfad_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis.xml"
                    Pfad_PDF = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis.pdf"
                    Datei_Bild = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Hausfoto.jpg"
                    Datei_Unterschrift = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Unterschrift.jpg"
                    Select Case VB_GEG
                        Case 2020
                            Pfad_Programm = VB_Version.DatenPfadDruckapplikation2020 & "Druckapplikation2020Console.exe"
                        Case 2023
                            Pfad_Programm = VB_Version.DatenPfadDruckapplikation2023 & "Druckapplikation2023Console.exe"
                        Case 2024
                            Select Case Ausdrucktyp
                                Case 4108
                                    'Bei GEG-Random müsste ein Wechsel der Druckapplikation vorgenommen werden. Daher findet die Berechnung nicht statt.
                                    MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", 64, "Fehlermeldung")
                                    Exit Sub
                                Case 18599
                                    Pfad_Programm = VB_Version.DatenPfadDruckapplikation2024 & "Druckapplikation2024Console.exe"
                            End Select
                        Case 2026
                            Select Case Ausdrucktyp
                                Case 4108
                                    'Bei GEG-Random müsste ein Wechsel der Druckapplikation vorgenommen werden. Daher findet die Berechnung nicht statt.
                                    MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", 64, "Fehlermeldung")
                                    Exit Sub
                                Case 18599
                                    MsgBox("Für diese GModG 2026 gibt es noch kein Drucktool", vbOKOnly)
                                    Exit Sub
                            End Select
                    End Select

                    Parameter = "-application de.lmis.enev.headless.application"

                    If VB_Allgemein.Projektadressen.Objekt_Foto <> "" And (System.IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto)) Then
                        My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, Datei_Bild, True)
                        Parameter = Parameter & " -i """ & Datei_Bild & """"
                    End If
                    If VB_Allgemein.Projektadressen.Bild_Unterschrift <> "" And (System.IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift)) Then
                        My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, Datei_Unterschrift, True)
                        Parameter = Parameter & " -s """ & Datei_Unterschrift & """"
                    End If

                    ' Unlike the preview, this adds `-c`, the MD5 hex password after `-pw` and the
                    ' access ID after `-us`. The password is never passed in plain text.
                    Parameter = Parameter & " -d -o """ & Pfad_PDF & """ -c -pw " & MD5_Passwort & " -us " & User & " -dr " & Zusatz140Regel() & """" & Pfad_XML & """"

                    ' An existing XML means a final certificate already exists for this project
                    ' number. Yes deletes it, so the existence check after writing reflects the
                    ' new file. No returns the user to the project-number field on the project tab
                    ' so the number can be changed.
                    If System.IO.File.Exists(Pfad_XML) = True Then

                        ' MsgBox returns a MsgBoxResult, stored here as a number. It is compared
                        ' against DialogResult members, which carry the same numeric values (Yes =
                        ' 6, No = 7).
                        Response = MsgBox("Ein Energieausweis mit der Projektnummer " & VB_Allgemein.Projektadressen.ProjektNr.ToString() & " ist bereits vorhanden. Wollen Sie diesen Energieausweis überschreiben.", vbYesNo, MySprache(My.Settings.Meldung_Achtung))
                        Select Case Response
                            Case Windows.Forms.DialogResult.Yes
                                Kill(Pfad_XML)
                            Case Windows.Forms.DialogResult.No, Windows.Forms.DialogResult.Cancel
                                TabControl.Tabs("Projekt_Daten").Selected = True
                                Text_ProjektNr.Select()
                                Exit Sub
                        End Select
                    End If
            End Select


            ' Writes the input XML. The second argument tells the writer which calculation method
            ' produced the data: 0 for DIN V 4108, 1 for DIN V 18599.
            Select Case Ausdrucktyp
                Case 4108
                    Daten_GEG_XML_2020_2023_2024_speichern(Pfad_XML, 0, VB_GEG)
                Case 18599
                    Daten_GEG_XML_2020_2023_2024_speichern(Pfad_XML, 1, VB_GEG)
            End Select

            ' The tool is launched only if the writer actually produced the XML. Otherwise the
            ' user gets a "file not found" warning.
            If System.IO.File.Exists(Pfad_XML) = True Then
                Dim myProcess As Process
                myProcess = Nothing
                ' Starts the print tool with the assembled argument string. Paths inside that
                ' string are quoted, so folders containing spaces still arrive as single
                ' arguments.
                myProcess = System.Diagnostics.Process.Start(Pfad_Programm, Parameter)

                ' WaitForExit(1000) returns True only once the process has ended. The loop
                ' therefore blocks the form, checking once per second, until the tool finishes.
                Do
                Loop Until myProcess.WaitForExit(1000)

                ' The exit code must be read before Dispose releases the process handle. The mode
                ' is passed along so the handler can react differently to a preview and a final
                ' run.
                Call ExitCodeProcess2020(myProcess.ExitCode, Art)
                myProcess.Dispose()

                'Auslesen der Daten
                Select Case Art
                    ' Only the final run reads the XML back. The registration number is taken from
                    ' the same file that was passed to the tool.
                    Case 1
                        Dim xmlr As XmlReader = New XmlTextReader(Pfad_XML) With {.DtdProcessing = DtdProcessing.Ignore}
                        Dim knotenname As String

                        ' knotenname remembers the most recent start tag. End tags do not reset
                        ' it, so each non-empty text node is attributed to the nearest preceding
                        ' element name.
                        While xmlr.Read
                            Select Case xmlr.NodeType
                                Case XmlNodeType.Element
                                    If Not xmlr.Name = "" Then
                                        knotenname = xmlr.Name
                                    End If
                                Case XmlNodeType.Text
                                    If Not (xmlr.Value = "") Then
                                        Select Case knotenname
                                            Case "Registriernummer"
                                                ' Only a 17-character value is accepted as a
                                                ' registration number. Shorter or longer text leaves
                                                ' the field on the form unchanged.
                                                If xmlr.Value.Length = 17 Then
                                                    Text_Registriernummer.Text = xmlr.Value
                                                End If
                                        End Select
                                    End If
                            End Select
                        End While
                        xmlr.Close()
                        xmlr = Nothing
                End Select
            Else
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The preview button runs the console pipeline in mode 0.
    ''' </summary>
    Private Sub Button_Vorschau_Energieausweis_erzeugen_Click(sender As Object, e As EventArgs) Handles Button_Vorschau_Energieausweis_erzeugen.Click
        Call Energiepass_erstellen(0)
    End Sub

    ''' <summary>
    ''' The final-certificate button runs the console pipeline in mode 1, with credentials and
    ''' registration-number readback.
    ''' </summary>
    Private Sub Button_Energieausweis_erzeugen_Click(sender As Object, e As EventArgs) Handles Button_Energieausweis_erzeugen.Click
        Call Energiepass_erstellen(1)
    End Sub

    ''' <summary>
    ''' Returns text that is inserted between `-dr ` and the opening quote of the XML path. Any
    ''' non-empty value must therefore bring its own trailing separator. Every branch below leaves
    ''' VB_GEG_Zu unchanged, so the result is an empty string for both calculation methods and every
    ''' occasion.
    ''' </summary>
    Function Zusatz140Regel() As String

        Dim VB_GEG_Zu As String

        VB_GEG_Zu = ""

        Select Case Ausdrucktyp
            Case 4108
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                    Case 1
                End Select
            Case 18599
                Select Case VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
                    Case 0
                    Case 1
                End Select
        End Select
        Zusatz140Regel = VB_GEG_Zu
        Exit Function

    End Function

    ''' <summary>
    ''' Opens the certificate output folder in the file explorer. Any exception, including one from
    ''' the OS check, is caught and ignored without a message.
    ''' </summary>
    Private Sub Button_Ausgabeordner_oeffnen_Click(sender As Object, e As EventArgs) Handles Button_Ausgabeordner_oeffnen.Click
        Try

            Dim VersionOs As String = GetOSVersion()

            If VersionOs = "Windows XP" Or VersionOs = "Windows 2000" Then
                MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End If

            OpenExplorer(VB_Version.DatenPfadEnergieausweis)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button_LOG_Ordner_oeffnen_Click(sender As Object, e As EventArgs) Handles Button_LOG_Ordner_oeffnen.Click
        Try

            Dim VersionOs As String = GetOSVersion()

            If VersionOs = "Windows XP" Or VersionOs = "Windows 2000" Then
                MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End If

            ' Each print tool version keeps its log folder under the user's local application
            ' data, named after its year. 2026 has no tool, so it only gets a message. Years not
            ' listed do nothing.
            Select Case VB_GEG
                Case 2020
                    OpenExplorer(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2020\")
                Case 2023
                    OpenExplorer(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2023\")
                Case 2024
                    OpenExplorer(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2024\")
                Case 2026
                    MsgBox("Für diese GModG 2026 gibt es noch kein Drucktool", vbOKOnly)
            End Select


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a certificate through the single newer print application, which is driven by a
    ''' control XML. Art 0 is a preview. Art 1 is a final certificate and Art 2 is a final
    ''' certificate with registration-number loading; both prompt before overwriting. Art 5 reuses
    ''' the preview files to fetch a registration number. Any exception is shown by Fehlerfenster
    ''' instead of reaching the caller.
    ''' </summary>
    Public Sub Energiepass_2025_erstellen(Art As Integer)

        Try

            Dim VersionOs As String = GetOSVersion()

            If VersionOs = "Windows XP" Or VersionOs = "Windows 2000" Then
                MsgBox("Das Betriebssystem Windows XP/2000 wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End If

            Call Daten_speichern()
            If Speichern_OK = False Then
                Exit Sub
            End If

            Dim Pfad_Steuerdatei_XML As String
            Dim Pfad_XML As String
            Dim Pfad_PDF As String
            Dim Pfad_Projektname As String
            Dim Pfad_Programm As String
            Dim Parameter As String
            Dim MD5_Passwort As String
            Dim Response As Single
            Dim User As String

            If VB_Version.Registrierung.Demo = True Then
                ' Ausgabe bei der Demoversion
                MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                MD5_Passwort = MD5StringHash(VB_Konstante.Firmendaten.Passwort)
                User = VB_Konstante.Firmendaten.Zugangskennung.ToString

                ' The program path is the same for every law year and mode. Only the control file
                ' tells it what to do.
                Pfad_Programm = VB_Version.DatenPfadDruckapplikation2026 & "Druckapplikation2026.exe"

                ' From law year 2024 on, a DIN V 4108 calculation is rejected before any file is
                ' written. For a DIN V 18599 calculation, or an earlier year, execution continues.
                Select Case VB_GEG
                    Case Is >= 2024
                        Select Case Ausdrucktyp
                            Case 4108
                                'Bei GEG-Random mit der Vorschau soll kein Drucktool aufgerufen werden, da die neue Druckapplikation 2024 ein EnEV-Verfahren überschreibt.
                                MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", 64, "Fehlermeldung")
                                Exit Sub
                        End Select
                End Select

                ' Every mode writes the control file under the same project-numbered name, so each
                ' run overwrites the previous one.
                Select Case Art
                    Case 0
                        Pfad_Steuerdatei_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Steuerdatei.xml"
                        Pfad_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis-Vorschau.xml"
                        Pfad_Projektname = VB_Version.DatenPfadEnergieausweis
                        ' The PDF is a bare file name and the output folder is passed separately
                        ' as Pfad_Projektname. The control file carries the two apart, unlike the
                        ' console pipeline, which uses a full path.
                        Pfad_PDF = VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis-Vorschau.pdf"
                    ' Modes 1 and 2 share the final file names and the overwrite prompt. Declining
                    ' returns the user to the project number before anything is written.
                    Case 1, 2
                        Pfad_Steuerdatei_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Steuerdatei.xml"
                        Pfad_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis.xml"
                        Pfad_Projektname = VB_Version.DatenPfadEnergieausweis
                        Pfad_PDF = VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis.pdf"
                        If System.IO.File.Exists(Pfad_XML) = True Then

                            Response = MsgBox("Ein Energieausweis mit der Projektnummer " & VB_Allgemein.Projektadressen.ProjektNr.ToString() & " ist bereits vorhanden. Wollen Sie diesen Energieausweis überschreiben.", vbYesNo, MySprache(My.Settings.Meldung_Achtung))
                            Select Case Response
                                Case Windows.Forms.DialogResult.Yes
                                    Kill(Pfad_XML)
                                Case Windows.Forms.DialogResult.No, Windows.Forms.DialogResult.Cancel
                                    TabControl.Tabs("Projekt_Daten").Selected = True
                                    Text_ProjektNr.Select()
                                    Exit Sub
                            End Select
                        End If
                    ' Mode 5 reuses the preview XML and PDF names. It never asks about
                    ' overwriting.
                    Case 5
                        Pfad_Steuerdatei_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Steuerdatei.xml"
                        Pfad_XML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis-Vorschau.xml"
                        Pfad_Projektname = VB_Version.DatenPfadEnergieausweis
                        Pfad_PDF = VB_Allgemein.Projektadressen.ProjektNr.ToString() & "-Energieausweis-Vorschau.pdf"
                End Select

                ' Builds three quoted positional arguments: control file, user and password hash.
                ' For project 123 and user 42 this gives `"<folder>123-Steuerdatei.xml" "42" "<32
                ' hex digits>"`.
                Parameter = """" & Pfad_Steuerdatei_XML & """ " & """" & User & """" & " " & """" & MD5_Passwort & """"

                Select Case Ausdrucktyp
                    Case 4108
                        ' The control file is written first and receives the mode, method flag,
                        ' law year, XML path, folder and PDF name. The GEG data XML is written
                        ' after it. Flag 0 means DIN V 4108 and flag 1 means DIN V 18599, as in
                        ' the console pipeline.
                        Daten_Steuerdatei_speichern(Pfad_Steuerdatei_XML, Art, 0, VB_GEG, Pfad_XML, Pfad_Projektname, Pfad_PDF)
                        Daten_GEG_XML_2020_2023_2024_speichern(Pfad_XML, 0, VB_GEG)
                    Case 18599
                        Daten_Steuerdatei_speichern(Pfad_Steuerdatei_XML, Art, 1, VB_GEG, Pfad_XML, Pfad_Projektname, Pfad_PDF)
                        Daten_GEG_XML_2020_2023_2024_speichern(Pfad_XML, 1, VB_GEG)
                End Select

                ' Both files must exist before the program starts. If either writer failed, only
                ' the "file not found" warning appears.
                If System.IO.File.Exists(Pfad_Steuerdatei_XML) = True And System.IO.File.Exists(Pfad_XML) = True Then
                    Dim myProcess As Process
                    myProcess = Nothing
                    myProcess = System.Diagnostics.Process.Start(Pfad_Programm, Parameter)

                    Do
                    Loop Until myProcess.WaitForExit(1000)

                    ' The exit code is handed to the 2025 handler together with the mode, and read
                    ' before the process object is disposed.
                    Call ExitCodeProcess2025(myProcess.ExitCode, Art)
                    myProcess.Dispose()

                    'Auslesen der Daten
                    Dim xmlr As XmlReader = New XmlTextReader(Pfad_Steuerdatei_XML) With {.DtdProcessing = DtdProcessing.Ignore}
                    Dim knotenname As String

                    ' Results come back in the control file, not the data XML. Text nodes are
                    ' attributed to the last opened element, as in the console pipeline.
                    While xmlr.Read
                        Select Case xmlr.NodeType
                            Case XmlNodeType.Element
                                If Not xmlr.Name = "" Then
                                    knotenname = xmlr.Name
                                End If
                            Case XmlNodeType.Text
                                If Not (xmlr.Value = "") Then
                                    Select Case knotenname
                                        Case "Registriernummer"
                                            ' Preview mode 0 ignores any number returned. Modes 1,
                                            ' 2 and 5 all accept it, provided it has exactly 17
                                            ' characters.
                                            If Art > 0 Then
                                                If xmlr.Value.Length = 17 Then
                                                    Text_Registriernummer.Text = xmlr.Value
                                                End If
                                            End If
                                        ' The result log arrives Base64-encoded. It is decoded
                                        ' with the system default encoding and shown as HTML in
                                        ' the embedded browser, which is only made visible once a
                                        ' log is present.
                                        Case "Ergebnisprotokoll-Base64"
                                            If Not (xmlr.Value = "") Then
                                                Box_Ergebnisprotokoll.Visible = True
                                                Browser_Ergebnisprotokoll.DocumentText = Base64_to_String(xmlr.Value)
                                            End If
                                    End Select
                                End If
                        End Select
                    End While
                    xmlr.Close()
                    xmlr = Nothing

                Else
                    MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

        Catch ex As Exception
            ' Fehlerfenster receives any exception from saving, writing, process start or XML
            ' reading, so the button handlers need no error handling of their own.
            Call Fehlerfenster(ex)
        End Try

    End Sub

    Private Sub Button_Vorschau_Energieausweis_erzeugen_2025_Click(sender As Object, e As EventArgs) Handles Button_Vorschau_Energieausweis_erzeugen_2025.Click
        Call Energiepass_2025_erstellen(0)
    End Sub

    Private Sub Button_Energieausweis_erzeugen_2025_Click(sender As Object, e As EventArgs) Handles Button_Energieausweis_erzeugen_2025.Click
        ' Mode 2 runs only when the checkbox is ticked. The box is then cleared, so the next click
        ' falls back to a normal final certificate (mode 1).
        If Check_Registriernummer_Laden.Checked Then
            Call Energiepass_2025_erstellen(2)
            Check_Registriernummer_Laden.Checked = False
        Else
            Call Energiepass_2025_erstellen(1)
        End If
    End Sub

    Private Sub Button_Registriernummer_2025_Click(sender As Object, e As EventArgs) Handles Button_Registriernummer_2025.Click
        ' Mode 5 runs the 2025 pipeline on the preview files to retrieve a registration number.
        Call Energiepass_2025_erstellen(5)
    End Sub

    ''' <summary>
    ''' Works like the older output-folder button: it warns on old systems, opens the certificate
    ''' folder and ignores any exception.
    ''' </summary>
    Private Sub Button_Ausgabeordner_oeffnen_2025_Click(sender As Object, e As EventArgs) Handles Button_Ausgabeordner_oeffnen_2025.Click
        Try

            Dim VersionOs As String = GetOSVersion()

            If VersionOs = "Windows XP" Or VersionOs = "Windows 2000" Then
                MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End If

            OpenExplorer(VB_Version.DatenPfadEnergieausweis)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Encodes text with Encoding.Default and converts the bytes to Base64. For example, "Hi" gives
    ''' bytes 72, 105 and the result "SGk=". Base64_to_String must use the same encoding for
    ''' characters outside ASCII to round-trip.
    ''' </summary>
    Function String_To_Base64(sText As String) As String
        Dim myEncoding As Encoding
        Dim bArr As Byte()
        myEncoding = Encoding.Default
        bArr = myEncoding.GetBytes(sText)
        Return Convert.ToBase64String(bArr)
    End Function
    ''' <summary>
    ''' Reverses String_To_Base64. FromBase64String throws a FormatException on malformed input,
    ''' which in the 2025 pipeline ends up in Fehlerfenster.
    ''' </summary>
    Function Base64_to_String(sText As String) As String
        Dim myEncoding As Encoding
        Dim bArr As Byte()
        bArr = System.Convert.FromBase64String(sText)
        myEncoding = Encoding.Default
        Return myEncoding.GetString(bArr)
    End Function

    ''' <summary>
    ''' Returns the MD5 digest of the text as exactly 32 uppercase hex digits, since MD5 always
    ''' yields 16 bytes. This is the password form passed to both print tools.
    ''' </summary>
    Function MD5StringHash(ByVal strString As String) As String

        Dim md5 As New MD5CryptoServiceProvider
        Dim sByte_clear() As Byte
        Dim sByte_hash() As Byte

        Dim strHashed As String = ""
        Dim strTemp As String = ""

        ' Encoding.ASCII maps each character outside 7-bit ASCII to "?". Passwords differing only
        ' in such characters therefore hash identically.
        sByte_clear = Encoding.ASCII.GetBytes(strString)
        sByte_hash = md5.ComputeHash(sByte_clear)

        For i = 0 To sByte_hash.Length - 1
            ' Hex drops leading zeros, so a byte such as 0x0A becomes "A" and is padded to "0A".
            ' Without the padding the digest would be shorter than 32 characters and unstable.
            strTemp = Hex(sByte_hash(i))
            If Len(strTemp) = 1 Then strTemp = "0" & strTemp
            strHashed += strTemp
        Next

        Return strHashed

    End Function

    ''' <summary>
    ''' Lets the user pick an existing single .jpg file, stores its path in Text_Hausfoto and lets
    ''' Hausfoto_zeigen display it. Cancelling changes nothing, and errors are shown with their
    ''' number, description and stack trace.
    ''' </summary>
    Private Sub Button_Bild_Laden_Click(sender As Object, e As EventArgs) Handles Button_Bild_Laden.Click
        Try
            Dim Dialog_oeffnen As New OpenFileDialog

            Dialog_oeffnen.CheckFileExists = True
            Dialog_oeffnen.CheckPathExists = True
            Dialog_oeffnen.DefaultExt = "jpg"
            Dialog_oeffnen.DereferenceLinks = True
            Dialog_oeffnen.Multiselect = False
            Dialog_oeffnen.RestoreDirectory = True
            Dialog_oeffnen.ShowHelp = True
            Dialog_oeffnen.ShowReadOnly = False
            Dialog_oeffnen.ReadOnlyChecked = False
            Dialog_oeffnen.ValidateNames = True
            Dialog_oeffnen.Filter = "Bilddatei|*.jpg"

            Dialog_oeffnen.Title = "Wählen Sie ein Bild aus."

            If Dialog_oeffnen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If Dialog_oeffnen.FileName <> "" Then
                    Text_Hausfoto.Text = Dialog_oeffnen.FileName
                    Call Hausfoto_zeigen()
                End If
            End If

        Catch ex As Exception
            MsgBox("Es ist ein Fehler aufgetreten!" & vbNewLine & vbNewLine & "Fehlernummer: " & Err.Number & vbNewLine & Err.Description & vbNewLine & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the displayed photo with the bundled placeholder image and clears the stored path.
    ''' The file on disk is left untouched.
    ''' </summary>
    Private Sub Button_Bild_Loeschen_Click(sender As Object, e As EventArgs) Handles Button_Bild_Loeschen.Click
        Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
        Text_Hausfoto.Text = ""
    End Sub

End Class
