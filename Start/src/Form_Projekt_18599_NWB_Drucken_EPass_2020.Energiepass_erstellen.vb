' Creates energy certificates by saving the project, writing the project data as XML and running
' an external console print application as a child process that the form waits for.
' Energiepass_erstellen serves GEG years 2020, 2023 and 2024 and passes all inputs as command-line
' switches. Energiepass_2025_erstellen writes a separate control file and passes only three quoted
' arguments. Both methods read the global state in Modul_Variablen, VB_GEG and Speichern_OK, and
' both read an XML file back after the run to fill form fields. The remaining handlers open output
' folders, pick the house photo and signature images, and provide Base64 and MD5 helpers.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Security.Cryptography

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a selection index from 0 to 31 onto its German component or system label. Any value
    ''' outside that range matches no Case, so the function returns Nothing, which is the default
    ''' for a String function in VB.
    ''' </summary>
    Public Function Auswahl_Bauteil_Text(ByVal Wert As Integer) As String
        Select Case Wert
            Case 0
                Return "keine Maßnahme"
            Case 1
                Return "Dach"
            Case 2
                Return "oberste Geschossdecke"
            Case 3
                Return "Abseiten"
            Case 4
                Return "Gauben"
            Case 5
                Return "Dachfenster"
            Case 6
                Return "Außenwand gg. Außenluft"
            Case 7
                Return "Fenster"
            Case 8
                Return "Rollläden und -kästen"
            Case 9
                Return "Eingangstür"
            Case 10
                Return "Nebentür"
            Case 11
                Return "Kellerdecke"
            Case 12
                Return "Boden gg. Außenluft"
            Case 13
                Return "Außenwand gg. Erdreich"
            Case 14
                Return "Boden gegen Erdreich"
            Case 15
                Return "Luftundichtigkeiten"
            Case 16
                Return "Heizung"
            Case 17
                Return "Wärmeerzeuger"
            Case 18
                Return "Wärmeverteilung / -abgabe"
            Case 19
                Return "Warmwasserbereitung"
            Case 20
                Return "Lüftung"
            Case 21
                Return "Lüftungskonzept"
            Case 22
                Return "Lüftungsanlage"
            Case 23
                Return "Luftverteilung / -abgabe"
            Case 24
                Return "Kühlung"
            Case 25
                Return "Kälteerzeugung"
            Case 26
                Return "Kälteverteilung / -abgabe"
            Case 27
                Return "Be-/Entfeuchtung"
            Case 28
                Return "Beleuchtung"
            Case 29
                Return "Anlagenregelung"
            Case 30
                Return "Gebäudeautomation"
            Case 31
                Return "Sonstiges"
        End Select
    End Function

    ''' <summary>
    ''' Maps 0 and 1 onto the two ways a measure can be carried out. Any other value returns
    ''' Nothing.
    ''' </summary>
    Public Function Auswahl_Massnahme_Text(ByVal Wert As Integer) As String
        Select Case Wert
            Case 0
                Return "in Zusammenhang mit größerer Modernisierung"
            Case 1
                Return "als Einzelmaßnahme"
        End Select
    End Function

    ''' <summary>
    ''' Art 0 produces a preview without credentials. Any other value produces the final certificate
    ''' with credentials and an overwrite prompt. Only Art 1 reads the registration number back
    ''' afterwards. The button handlers below pass 0 and 1.
    ''' </summary>
    Public Sub Energiepass_erstellen(ByVal Art As Integer)

        Dim Betriebssystem As String
        Betriebssystem = GetOSVersion()
        ' The operating-system check only warns. Execution continues on every system, so the print
        ' application is still started after the message.
        Select Case Betriebssystem
            Case "Windows XP", "Windows 2000"
                MsgBox("Das Betriebssystem Windows XP/2000 wird von der offiziellen Druckapplikation " & _
                       "des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            Case Else
        End Select

        ' The project is saved first. Everything after this runs only when Speichern_OK is True
        ' once the save has returned, so an unsuccessful save ends the method without a further
        ' message.
        Call Daten_speichern()

        If Speichern_OK = True Then

            ' With a demo registration, the method shows a warning and creates neither a preview
            ' nor a certificate.
            If Modul_Variablen.VB_Version.Registrierung.Demo = True Then
                MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.",
                            My.Application.Info.Title, MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
            Else

                Dim Datei_Steuer1 As String
                Dim Datei_Steuer2 As String

                Dim Datei_Bild_Foto As String
                Dim Datei_Bild_Unterschrift As String

                Dim Druckapplikation_Pfad As String

                Dim Druckapplikation_Parameter As String

                Dim Passwort_MD5 As String
                ' The password is turned into 32 uppercase hex characters by MD5StringHash. It is
                ' computed for both modes but appended only in the final branch, as the -pw value.
                Passwort_MD5 = MD5StringHash(Modul_Variablen.VB_Konstante.Firmendaten.Passwort)

                Dim Zugangskennung_string As String
                Zugangskennung_string = Modul_Variablen.VB_Konstante.Firmendaten.Zugangskennung.ToString

                If Art = 0 Then

                    ' The file names are the data folder followed directly by the project number,
                    ' so DatenPfadEnergieausweis must already end in a path separator. For
                    ' example, a data folder of C:\EA\ and ProjektNr 42 give
                    ' C:\EA\42-Energieausweis-Vorschau.xml.
                    Datei_Steuer1 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.xml"
                    Datei_Steuer2 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.pdf"

                    ' The photo and signature are copied to fixed per-project names, so the print
                    ' application always receives predictable paths. Preview and final mode use
                    ' the same two names.
                    Datei_Bild_Foto = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"
                    Datei_Bild_Unterschrift = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"

                    ' Only 2020, 2023 and 2024 assign a print application path. 2025 shows a
                    ' message and ends the run.
                    Select Case VB_GEG
                        Case 2020
                            Druckapplikation_Pfad = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2020 & "Druckapplikation2020Console.exe"
                        Case 2023
                            Druckapplikation_Pfad = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2023 & "Druckapplikation2023Console.exe"
                        Case 2024
                            Druckapplikation_Pfad = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2024 & "Druckapplikation2024Console.exe"
                        Case 2025
                            MsgBox("Für diese GEG gibt es noch kein Drucktool")
                            Exit Sub
                    End Select

                    ' Each argument string starts with this fixed application switch, and the
                    ' optional and required switches are appended after it.
                    Druckapplikation_Parameter = "-application de.lmis.enev.headless.application"

                    ' The -i switch is added only when a photo path is set and the file exists.
                    ' Because And is not short-circuiting, File.Exists is also called for an empty
                    ' path and returns False there.
                    If Not Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto = "" And File.Exists(Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                        ' Overwrite is True, so a copy left by an earlier run is replaced without
                        ' error.
                        My.Computer.FileSystem.CopyFile(Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto, Datei_Bild_Foto, True)
                        ' Chr(34) wraps the path in double quotes, so a path containing spaces
                        ' stays a single argument.
                        Druckapplikation_Parameter = Druckapplikation_Parameter & " -i " & Chr(34) & Datei_Bild_Foto & Chr(34)
                    End If

                    If Not Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift = "" And File.Exists(Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                        My.Computer.FileSystem.CopyFile(Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift, Datei_Bild_Unterschrift, True)
                        Druckapplikation_Parameter = Druckapplikation_Parameter & " -s " & Chr(34) & Datei_Bild_Unterschrift & Chr(34)
                    End If

                    ' Preview tail example: -d -o "C:\EA\42-Energieausweis-Vorschau.pdf" -dr
                    ' "C:\EA\42-Energieausweis-Vorschau.xml". The PDF target follows -o and the
                    ' XML data file follows -dr.
                    Druckapplikation_Parameter = Druckapplikation_Parameter & " -d -o " & Chr(34) & Datei_Steuer2 & Chr(34) & " -dr " & Chr(34) & Datei_Steuer1 & Chr(34)

                Else

                    ' Final mode uses the same names without -Vorschau, so a project's preview and
                    ' final files sit side by side in one folder.
                    Datei_Steuer1 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.xml"
                    Datei_Steuer2 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.pdf"

                    Datei_Bild_Foto = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"
                    Datei_Bild_Unterschrift = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"

                    Select Case VB_GEG
                        Case 2020
                            Druckapplikation_Pfad = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2020 & "Druckapplikation2020Console.exe"
                        Case 2023
                            Druckapplikation_Pfad = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2023 & "Druckapplikation2023Console.exe"
                        Case 2024
                            Druckapplikation_Pfad = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2024 & "Druckapplikation2024Console.exe"
                        Case 2025
                            MsgBox("Für diese GEG gibt es noch kein Drucktool")
                            Exit Sub
                    End Select

                    Druckapplikation_Parameter = "-application de.lmis.enev.headless.application"

                    If Not Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto = "" And File.Exists(Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                        My.Computer.FileSystem.CopyFile(Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto, Datei_Bild_Foto, True)
                        Druckapplikation_Parameter = Druckapplikation_Parameter & " -i " & Chr(34) & Datei_Bild_Foto & Chr(34)
                    End If

                    If Not Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift = "" And File.Exists(Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                        My.Computer.FileSystem.CopyFile(Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift, Datei_Bild_Unterschrift, True)
                        Druckapplikation_Parameter = Druckapplikation_Parameter & " -s " & Chr(34) & Datei_Bild_Unterschrift & Chr(34)
                    End If

                    ' In final mode, -c, -b and the credentials go between the PDF target and the
                    ' data file. The hex hash contains no spaces, so it is passed without quotes.
                    Druckapplikation_Parameter = Druckapplikation_Parameter & " -d -o " & Chr(34) & Datei_Steuer2 & Chr(34) & " -c -b -pw " & Passwort_MD5 & " -us " & Zugangskennung_string & " -dr " & Chr(34) & Datei_Steuer1 & Chr(34)

                    ' Only final mode asks before replacing an existing data XML. Preview mode
                    ' simply writes its XML again in the save step below.
                    If File.Exists(Datei_Steuer1) Then

                        Dim Frage As Single = MsgBox("Ein Energieausweis mit der Projektnummer " & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString &
                                                     " ist bereits vorhanden. Wollen Sie diesen Energieausweis überschreiben.",
                                                     MsgBoxStyle.YesNo, Modul_Sprache.MySprache(My.Settings.Meldung_Achtung))

                        ' Yes deletes the old XML so the new one is written from scratch. No
                        ' returns the user to the project data tab with focus on the project
                        ' number, and nothing is generated.
                        Select Case Frage
                            Case vbYes
                                Kill(Datei_Steuer1)
                            Case vbCancel, vbNo
                                TabControl.Tabs.Item("Projekt_Daten").Selected = True
                                Text_ProjektNr.Select()
                                Exit Sub
                        End Select


                    End If

                End If

                ' Writes the data XML that the -dr switch points to, for the year in VB_GEG. The
                ' existence check that follows is the only test of whether this write produced a
                ' file.
                Call Daten_GEG_XML_2020_2023_2024_speichern(Datei_Steuer1, 2, VB_GEG)

                If IO.File.Exists(Datei_Steuer1) = True Then

                    Dim Druckapplikation_2020 As Process
                    Druckapplikation_2020 = Nothing

                    ' Starts the print application with the assembled argument string. The loop
                    ' waits in one-second slices until the process ends, and the UI thread stays
                    ' blocked for the whole run.
                    Druckapplikation_2020 = Process.Start(Druckapplikation_Pfad, Druckapplikation_Parameter)
                    Do While Not Druckapplikation_2020.WaitForExit(1000)
                    Loop

                    ' The exit code is read and passed on together with Art before Dispose
                    ' releases the process.
                    ExitCodeProcess2020(Druckapplikation_2020.ExitCode, Art)
                    Druckapplikation_2020.Dispose()

                    ' Only Art 1 reads the file back. A preview run ends after the exit-code
                    ' handling.
                    Select Case Art

                        Case 1

                            ' Opens the same data XML again after the print run to pick up a
                            ' Registriernummer element from it.
                            Dim Datei_Lesen_Quelle As System.Xml.XmlReader
                            Datei_Lesen_Quelle = New XmlTextReader(Datei_Steuer1)

                            ' Text nodes carry no element name, so the name of the most recently
                            ' opened element is kept here. Each text value is then attributed to
                            ' that element.
                            Dim Knoten_Name As String

                            With Datei_Lesen_Quelle

                                Do While Datei_Lesen_Quelle.Read

                                    Select Case Datei_Lesen_Quelle.NodeType

                                        Case XmlNodeType.Element

                                            If Not Datei_Lesen_Quelle.Name = "" Then
                                                Knoten_Name = Datei_Lesen_Quelle.Name
                                            End If

                                        Case XmlNodeType.Text

                                            If Not Datei_Lesen_Quelle.Value = "" Then

                                                Select Case Knoten_Name
                                                    Case "Registriernummer"

                                                        ' Only a value of exactly 17 characters is taken
                                                        ' into the form. Any other length leaves
                                                        ' Text_Registriernummer unchanged, and if several
                                                        ' valid values appear, the last one wins.
                                                        If Datei_Lesen_Quelle.Value.Length = 17 Then
                                                            Text_Registriernummer.Text = Datei_Lesen_Quelle.Value
                                                        End If

                                                    Case Else
                                                        'nix
                                                End Select

                                            End If

                                        Case Else
                                    End Select
                                Loop

                                ' Closing the reader releases the file, so a later run can delete
                                ' it through the overwrite prompt.
                                .Close()

                            End With

                    End Select

                Else
                    ' Shown when the data XML does not exist after the save step. In that case the
                    ' print application is never started.
                    MessageBox.Show("Die Datei konnte nicht gefunden werden.",
                                My.Application.Info.Title, MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)

                End If

            End If

        End If

    End Sub

    Private Sub Button_Vorschau_Energieausweis_erzeugen_Click(ByVal sender As System.Object,
                                                              ByVal e As System.EventArgs) _
        Handles Button_Vorschau_Energieausweis_erzeugen.Click

        ' Preview run, so no credentials are sent and there is no overwrite prompt.
        Energiepass_erstellen(0)

    End Sub

    Private Sub Button_Energieausweis_erzeugen_Click(ByVal sender As System.Object,
                                                     ByVal e As System.EventArgs) _
        Handles Button_Energieausweis_erzeugen.Click

        ' Final run, which also fills the registration number from the XML afterwards.
        Energiepass_erstellen(1)

    End Sub

    ''' <summary>
    ''' Opens the certificate output folder. The operating-system message is only informational, and
    ''' any exception is swallowed, so a failure here shows nothing.
    ''' </summary>
    Private Sub Button_Ausgabeordner_oeffnen_Click(ByVal sender As System.Object,
                                                   ByVal e As System.EventArgs) _
        Handles Button_Ausgabeordner_oeffnen.Click

        Try

            Dim Betriebssystem As String
            Betriebssystem = GetOSVersion()
            Select Case Betriebssystem
                Case "Windows XP", "Windows 2000"
                    MsgBox("Das Betriebssystem Windows XP wird von der offiziellen" &
                           " Druckapplikation des Verordnungsgebers nicht unterstützt.", _
                           MsgBoxStyle.Critical, "Achtung!")
                Case Else
                    'nix
            End Select

            OpenExplorer(Modul_Variablen.VB_Version.DatenPfadEnergieausweis)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the log folder of the print application for the year in VB_GEG, under the local
    ''' application-data folder.
    ''' </summary>
    Private Sub Button_LOG_Ordner_oeffnen_Click(ByVal sender As System.Object,
                                                ByVal e As System.EventArgs) _
        Handles Button_LOG_Ordner_oeffnen.Click

        Try

            Dim Betriebssystem As String
            Betriebssystem = GetOSVersion()
            Select Case Betriebssystem
                Case "Windows XP", "Windows 2000"
                    MsgBox("Das Betriebssystem Windows XP wird von der offiziellen" &
                           " Druckapplikation des Verordnungsgebers nicht unterstützt.",
                           MsgBoxStyle.Critical, "Achtung!")
                Case Else
                    ' nix
            End Select

            ' For example, with a local application-data folder ending in \AppData\Local, GEG 2023
            ' opens \AppData\Local\druckapplikation2023\. GEG 2025 only shows a message, and any
            ' other year does nothing.
            Select Case VB_GEG
                Case 2020
                    OpenExplorer(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2020\")
                Case 2023
                    OpenExplorer(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2023\")
                Case 2024
                    OpenExplorer(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2024\")
                Case 2025
                    MsgBox("Für diese GEG gibt es noch kein Drucktool")
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Art 0 is a preview, Art 1 and 2 are final runs with an overwrite prompt, and Art 5 requests
    ''' a registration number using the preview file names. Unlike the older path, the whole body is
    ''' wrapped in Try, so errors reach Fehlerfenster.
    ''' </summary>
    Public Sub Energiepass_2025_erstellen(ByVal Art As Integer)

        Try

            Dim Betriebssystem As String
            Betriebssystem = GetOSVersion()
            Select Case Betriebssystem
                Case "Windows XP", "Windows 2000"
                    MsgBox("Das Betriebssystem Windows XP/2000 wird von der offiziellen Druckapplikation " &
                           "des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
                Case Else
            End Select

            Call Daten_speichern()

            If Speichern_OK = True Then

                If Modul_Variablen.VB_Version.Registrierung.Demo = True Then
                    MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.",
                                My.Application.Info.Title, MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
                Else

                    Dim Datei_Steuer1 As String
                    Dim Datei_Steuer2 As String

                    Dim Druckapplikation As String

                    Dim Druckapplikation_Parameter As String

                    Dim Steuerdatei_pfad As String

                    Dim Passwort_MD5 As String
                    Passwort_MD5 = MD5StringHash(Modul_Variablen.VB_Konstante.Firmendaten.Passwort)

                    Dim Zugangskennung_string As String
                    Zugangskennung_string = Modul_Variablen.VB_Konstante.Firmendaten.Zugangskennung.ToString

                    ' The same executable from DatenPfadDruckapplikation2026 is used whatever
                    ' VB_GEG holds. VB_GEG is passed only to the two writers.
                    Druckapplikation = Modul_Variablen.VB_Version.DatenPfadDruckapplikation2026 & "Druckapplikation2026.exe"

                    Dim Datei_Ergebnis_Protokoll As String

                    Select Case Art
                        Case 0
                            ' Every mode shares the single control file name
                            ' ProjektNr-Steuerdatei.xml. Datei_Steuer2 is the data XML, and its
                            ' name differs between preview and final.
                            Datei_Steuer1 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Steuerdatei.xml"
                            Datei_Steuer2 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.xml"
                            Steuerdatei_pfad = Modul_Variablen.VB_Version.DatenPfadEnergieausweis
                            ' Datei_Ergebnis_Protokoll is a bare file name, and its folder travels
                            ' separately as Steuerdatei_pfad. For example, ProjektNr 42 gives
                            ' 42-Energieausweis-Vorschau.pdf together with the folder
                            ' DatenPfadEnergieausweis.
                            Datei_Ergebnis_Protokoll = Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.pdf"
                        Case 1, 2
                            Datei_Steuer1 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Steuerdatei.xml"
                            Datei_Steuer2 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.xml"
                            Steuerdatei_pfad = Modul_Variablen.VB_Version.DatenPfadEnergieausweis
                            Datei_Ergebnis_Protokoll = Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.pdf"

                            ' The prompt checks the data XML, not the control file. Answering Yes
                            ' deletes only the data XML.
                            If File.Exists(Datei_Steuer2) Then       'bestehenden EPass überschreiben?
                                Dim Frage As Single = MsgBox("Ein Energieausweis mit der Projektnummer " & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString &
                                                             " ist bereits vorhanden. Wollen Sie diesen Energieausweis überschreiben.",
                                                             MsgBoxStyle.YesNo, Modul_Sprache.MySprache(My.Settings.Meldung_Achtung))

                                Select Case Frage
                                    Case vbYes
                                        Kill(Datei_Steuer2)
                                    Case vbCancel, vbNo
                                        TabControl.Tabs.Item("Projekt_Daten").Selected = True
                                        Text_ProjektNr.Select()
                                        Exit Sub
                                End Select
                            End If

                        Case 5    'Registriernummer
                            Datei_Steuer1 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Steuerdatei.xml"
                            ' Art 5 uses exactly the preview names, so a registration request
                            ' overwrites the preview files without a prompt.
                            Datei_Steuer2 = Modul_Variablen.VB_Version.DatenPfadEnergieausweis & Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.xml"
                            Steuerdatei_pfad = Modul_Variablen.VB_Version.DatenPfadEnergieausweis
                            Datei_Ergebnis_Protokoll = Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.pdf"
                    End Select

                    ' Produces three quoted arguments: "C:\EA\42-Steuerdatei.xml" "<access id>"
                    ' "<32 hex characters>". All further inputs reach the application through the
                    ' control file instead of switches.
                    Druckapplikation_Parameter = Chr(34) & Datei_Steuer1 & Chr(34) & " " & Chr(34) & Zugangskennung_string & Chr(34) & " " & Chr(34) & Passwort_MD5 & Chr(34) 'Variante für Steuerdatei

                    ' Writes the control file first, with Art, the data file name, the folder and
                    ' the result name, and then writes the data XML. Both files must exist before
                    ' the application is started.
                    Daten_Steuerdatei_speichern(Datei_Steuer1, Art, 2, VB_GEG, Datei_Steuer2, Steuerdatei_pfad, Datei_Ergebnis_Protokoll)
                    Call Daten_GEG_XML_2020_2023_2024_speichern(Datei_Steuer2, 2, VB_GEG)

                    If File.Exists(Datei_Steuer1) And File.Exists(Datei_Steuer2) Then
                        Dim Druckapplikation_Durchlauf As Process
                        Druckapplikation_Durchlauf = Nothing

                        ' Starts the executable and waits in one-second slices until it exits. The
                        ' form does not respond during the run.
                        Druckapplikation_Durchlauf = Process.Start(Druckapplikation, Druckapplikation_Parameter)
                        Do While Not Druckapplikation_Durchlauf.WaitForExit(1000)
                        Loop

                        ' The exit code goes to ExitCodeProcess2025 together with Art before the
                        ' process is disposed.
                        ExitCodeProcess2025(Druckapplikation_Durchlauf.ExitCode, Art)
                        Druckapplikation_Durchlauf.Dispose()

                        Dim Datei_Lesen_Quelle As System.Xml.XmlReader
                        ' Unlike the 2020 path, the file read back here is the control file, and
                        ' it is read for every Art, including previews.
                        Datei_Lesen_Quelle = New XmlTextReader(Datei_Steuer1)

                        Dim Knoten_Name As String

                        With Datei_Lesen_Quelle

                            Do While Datei_Lesen_Quelle.Read

                                Select Case Datei_Lesen_Quelle.NodeType

                                    Case XmlNodeType.Element
                                        If Not Datei_Lesen_Quelle.Name = "" Then
                                            Knoten_Name = Datei_Lesen_Quelle.Name
                                        End If

                                    Case XmlNodeType.Text

                                        If Not Datei_Lesen_Quelle.Value = "" Then
                                            Select Case Knoten_Name
                                                Case "Registriernummer"
                                                    ' The registration number is filled only when Art is
                                                    ' above 0, so a preview never sets it, while final
                                                    ' runs and Art 5 do. The same 17-character rule
                                                    ' applies as in the older path.
                                                    If Art > 0 Then            'bei Vorlage keine Registriermnummer in Formular
                                                        If Datei_Lesen_Quelle.Value.Length = 17 Then
                                                            Text_Registriernummer.Text = Datei_Lesen_Quelle.Value
                                                        End If
                                                    End If

                                                ' The Base64 text is decoded with the system default
                                                ' encoding and shown as an HTML document in the
                                                ' browser control. The surrounding box is made
                                                ' visible only when such a value is present.
                                                Case "Ergebnisprotokoll-Base64"
                                                    If Not Datei_Lesen_Quelle.Value = "" Then
                                                        Box_Ergebnisprotokoll.Visible = True
                                                        Browser_Ergebnisprotokoll.DocumentText = Base64_to_String(Datei_Lesen_Quelle.Value)
                                                    End If
                                            End Select

                                        End If
                                    Case Else
                                        'nix
                                End Select
                            Loop

                            .Close()

                        End With
                    Else
                        MessageBox.Show("Die Datei konnte nicht gefunden werden.",
                                    My.Application.Info.Title, MessageBoxButtons.OK,
                                    MessageBoxIcon.Warning)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception in the method, including from the process start or the XML reading, is
            ' reported through Fehlerfenster.
            Fehlerfenster(ex)
        End Try

    End Sub

    Private Sub Button_Vorschau_Energieausweis_erzeugen_2025_Click(sender As Object, e As EventArgs) _
        Handles Button_Vorschau_Energieausweis_erzeugen_2025.Click

        Energiepass_2025_erstellen(0)

    End Sub

    Private Sub Button_Energieausweis_erzeugen_2025_Click(sender As Object, e As EventArgs) _
        Handles Button_Energieausweis_erzeugen_2025.Click

        ' When checked, the run uses Art 2, and the box is cleared again, so the next click
        ' reverts to Art 1. In the code shown, Art 1 and 2 differ only in the value passed to the
        ' control-file writer and the exit-code handler.
        If Check_Registriernummer_Laden.Checked = True Then
            Energiepass_2025_erstellen(2)
            Check_Registriernummer_Laden.Checked = False
        Else
            Energiepass_2025_erstellen(1)
        End If

    End Sub

    Private Sub Button_Registriernummer_2025_Click(sender As Object, e As EventArgs) _
        Handles Button_Registriernummer_2025.Click

        ' Requests a registration number through Art 5, which uses the preview file names and
        ' fills Text_Registriernummer from the control file.
        Energiepass_2025_erstellen(5)

    End Sub

    Private Sub Button_Ausgabeordner_oeffnen_2025_Click(sender As Object, e As EventArgs) _
        Handles Button_Ausgabeordner_oeffnen_2025.Click

        ' Opens the certificate output folder, with the same informational operating-system
        ' message as the older button. Any exception is swallowed.
        Try

            Dim Betriebssystem As String
            Betriebssystem = GetOSVersion()
            Select Case Betriebssystem
                Case "Windows XP", "Windows 2000"
                    MsgBox("Das Betriebssystem Windows XP wird von der offiziellen" &
                           " Druckapplikation des Verordnungsgebers nicht unterstützt.",
                           MsgBoxStyle.Critical, "Achtung!")
                Case Else
                    'nix
            End Select

            OpenExplorer(Modul_Variablen.VB_Version.DatenPfadEnergieausweis)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Encoding.Default depends on the machine's settings, so the Base64 result round-trips through
    ''' Base64_to_String only on a system with the same default encoding.
    ''' </summary>
    Public Function String_To_Base64(ByVal sText As String) As String

        Dim myByte() As Byte

        myByte = System.Text.Encoding.Default.GetBytes(sText)

        Return Convert.ToBase64String(myByte)

    End Function

    ''' <summary>
    ''' Convert.FromBase64String throws a FormatException on text that is not valid Base64. In
    ''' Energiepass_2025_erstellen, that exception reaches Fehlerfenster.
    ''' </summary>
    Public Function Base64_to_String(ByVal sText As String) As String

        Dim myByte() As Byte

        myByte = Convert.FromBase64String(sText)

        Return System.Text.Encoding.Default.GetString(myByte)

    End Function

    ''' <summary>
    ''' Returns the MD5 of the ASCII bytes as 32 uppercase hex characters. ASCII encoding replaces
    ''' non-ASCII characters such as umlauts with "?" before hashing, so "ä" and "?" give the same
    ''' hash.
    ''' </summary>
    Public Function MD5StringHash(ByVal strString As String) As String
        Dim arrData() As Byte
        Dim arrHash() As Byte
        Dim objMD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        'Überführung in Byte-Array
        arrData = System.Text.Encoding.ASCII.GetBytes(strString)
        'Hash-Berechnung
        arrHash = objMD5.ComputeHash(arrData)
        Dim I As Integer
        Dim strTemp As String = ""
        Dim strReturn As String = ""
        'Erzeugung von Hex-Codierten-String
        For I = 0 To arrHash.Length - 1
            ' Hex$ drops leading zeros and returns uppercase, so byte 10 becomes "A" and is padded
            ' to "0A", while byte 255 stays "FF". Sixteen bytes yield exactly 32 characters.
            strTemp = Hex$(arrHash(I))
            If Len(strTemp) = 1 Then strTemp = "0" & strTemp
            strReturn = strReturn & strTemp
        Next
        'Rückgabe des Ergebnisses
        Return strReturn
    End Function

    ''' <summary>
    ''' Lets the user pick a single .jpg file, stores its path in Text_Hausfoto and refreshes the
    ''' preview through Hausfoto_zeigen. Cancelling the dialog leaves the path and the image
    ''' unchanged.
    ''' </summary>
    Private Sub Button_Bild_Laden_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles Button_Bild_Laden.Click

        Try

            Dim Ladebox As New OpenFileDialog

            With Ladebox

                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "jpg"
                .DereferenceLinks = True
                .Multiselect = False
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .ReadOnlyChecked = False
                .ValidateNames = True
                .Filter = "Bilddatei|*.jpg"
                .Title = "Wählen Sie ein Bild aus."

                If .ShowDialog() = DialogResult.OK Then
                    If Not .FileName = "" Then

                        Text_Hausfoto.Text = .FileName

                        Call Hausfoto_zeigen()

                    Else

                    End If
                Else

                End If

            End With

        Catch Fehler As Exception

            MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf &
                   "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & Fehler.StackTrace, _
                   MsgBoxStyle.Critical, "Fehler")

        End Try

    End Sub

    Private Sub Button_Bild_Loeschen_Click(ByVal sender As System.Object,
                                           ByVal e As System.EventArgs) Handles Button_Bild_Loeschen.Click

        ' Resets the image to the placeholder resource and empties the path field, so an empty
        ' path means there is no house photo.
        Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
        Text_Hausfoto.Text = ""

    End Sub

    ''' <summary>
    ''' An empty path leaves the current image untouched. A path whose file no longer exists resets
    ''' both the image and the path, so the field never keeps a path to a missing file.
    ''' </summary>
    Private Sub Hausfoto_zeigen()

        Try

            If Not Text_Hausfoto.Text = "" Then

                If File.Exists(Text_Hausfoto.Text) = True Then

                    Picture_Hausfoto.Load(Text_Hausfoto.Text)

                Else
                    Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
                    Text_Hausfoto.Text = ""
                End If

            Else

            End If

        Catch Fehler As Exception

            ' Err.Number 53 is the Visual Basic file-not-found error and gets a message asking the
            ' user to reload the file. Every other error shows its number, description and stack
            ' trace.
            Select Case Err.Number
                Case 53
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor." & _
                           " Bitte laden Sie die Datei neu.",
                           MsgBoxStyle.Critical, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf &
                           "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & Fehler.StackTrace, _
                           MsgBoxStyle.Critical, "Fehler")
            End Select

        End Try

    End Sub

    ''' <summary>
    ''' Works like the photo picker but fills Text_Unterschrift and refreshes the display through
    ''' Unterschrift_zeigen.
    ''' </summary>
    Private Sub Button_Unterschrift_Laden_Click(ByVal sender As System.Object,
                                                ByVal e As System.EventArgs) Handles Button_Unterschrift_Laden.Click

        Try

            Dim Ladebox As New OpenFileDialog

            With Ladebox

                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "jpg"
                .DereferenceLinks = True
                .Multiselect = False
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .ReadOnlyChecked = False
                .ValidateNames = True
                .Filter = "Bilddatei|*.jpg"
                .Title = "Wählen Sie ein Bild aus."

                If .ShowDialog() = DialogResult.OK Then
                    If Not .FileName = "" Then

                        Text_Unterschrift.Text = .FileName

                        Call Unterschrift_zeigen()

                    Else

                    End If
                Else

                End If

            End With

        Catch Fehler As Exception

            MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf &
                   "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & Fehler.StackTrace, _
                   MsgBoxStyle.Critical, "Fehler")

        End Try

    End Sub

    Private Sub Button_Unterschrift_Loeschen_Click(ByVal sender As System.Object,
                                                   ByVal e As System.EventArgs) Handles Button_Unterschrift_Loeschen.Click

        ' Resets the signature preview to the placeholder and clears its path, mirroring the photo
        ' reset.
        Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
        Text_Unterschrift.Text = ""

    End Sub
End Class
