' Produces the energy certificate for the current project and supports the form's image and folder
' buttons. Energiepass_erstellen first relies on Daten_speichern setting Speichern_OK. It then has
' Daten_EnEV_NWB_18599_XML_2016_speichern write an XML data file and starts an external console
' print application, whose command line is built from project-based paths, optional images and,
' for the final run, hashed credentials. It waits for that process to exit and, on the final run,
' reads a registration number back out of the XML. Image pickers keep a path text box and a
' picture box in step, and small helpers map numeric choices to labels, detect the Windows
' version, open Explorer and truncate strings.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography
Imports System.Xml

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a component selection index from 0 to 31 to its German label. A value outside that
    ''' range matches no Case, so the function returns Nothing.
    ''' </summary>
    Public Function Auswahl_Bauteil_Text(ByVal Wert As Integer) As String
        Select Case Wert
            Case 0 : Auswahl_Bauteil_Text = "keine Maßnahme"
            Case 1 : Auswahl_Bauteil_Text = "Dach"
            Case 2 : Auswahl_Bauteil_Text = "oberste Geschossdecke"
            Case 3 : Auswahl_Bauteil_Text = "Abseiten"
            Case 4 : Auswahl_Bauteil_Text = "Gauben"
            Case 5 : Auswahl_Bauteil_Text = "Dachfenster"
            Case 6 : Auswahl_Bauteil_Text = "Außenwand gg. Außenluft"
            Case 7 : Auswahl_Bauteil_Text = "Fenster"
            Case 8 : Auswahl_Bauteil_Text = "Rollläden und -kästen"
            Case 9 : Auswahl_Bauteil_Text = "Eingangstür"
            Case 10 : Auswahl_Bauteil_Text = "Nebentür"
            Case 11 : Auswahl_Bauteil_Text = "Kellerdecke"
            Case 12 : Auswahl_Bauteil_Text = "Boden gg. Außenluft"
            Case 13 : Auswahl_Bauteil_Text = "Außenwand gg. Erdreich"
            Case 14 : Auswahl_Bauteil_Text = "Boden gegen Erdreich"
            Case 15 : Auswahl_Bauteil_Text = "Luftundichtigkeiten"
            Case 16 : Auswahl_Bauteil_Text = "Heizung"
            Case 17 : Auswahl_Bauteil_Text = "Wärmeerzeuger"
            Case 18 : Auswahl_Bauteil_Text = "Wärmeverteilung / -abgabe"
            Case 19 : Auswahl_Bauteil_Text = "Warmwasserbereitung"
            Case 20 : Auswahl_Bauteil_Text = "Lüftung"
            Case 21 : Auswahl_Bauteil_Text = "Lüftungskonzept"
            Case 22 : Auswahl_Bauteil_Text = "Lüftungsanlage"
            Case 23 : Auswahl_Bauteil_Text = "Luftverteilung / -abgabe"
            Case 24 : Auswahl_Bauteil_Text = "Kühlung"
            Case 25 : Auswahl_Bauteil_Text = "Kälteerzeugung"
            Case 26 : Auswahl_Bauteil_Text = "Kälteverteilung / -abgabe"
            Case 27 : Auswahl_Bauteil_Text = "Be-/Entfeuchtung"
            Case 28 : Auswahl_Bauteil_Text = "Beleuchtung"
            Case 29 : Auswahl_Bauteil_Text = "Anlagenregelung"
            Case 30 : Auswahl_Bauteil_Text = "Gebäudeautomation"
            Case 31 : Auswahl_Bauteil_Text = "Sonstiges"
        End Select
    End Function
    ''' <summary>
    ''' Only 0 and 1 have labels, and any other value returns Nothing.
    ''' </summary>
    Public Function Auswahl_Massnahme_Text(ByVal Wert As Integer) As String
        Select Case Wert
            Case 0 : Auswahl_Massnahme_Text = "in Zusammenhang mit größerer Modernisierung"
            Case 1 : Auswahl_Massnahme_Text = "als Einzelmaßnahme"
        End Select
    End Function
    ''' <summary>
    ''' Art 0 is the preview run: it uses "-Vorschau" file names, passes no credentials, asks
    ''' nothing about overwriting and reads nothing back.
    ''' </summary>
    Private Sub Button_Vorschau_Energieausweis_erzeugen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Vorschau_Energieausweis_erzeugen.Click
        Energiepass_erstellen(0)
    End Sub
    ''' <summary>
    ''' Art 1 is the final run, which adds credentials, asks before overwriting an existing XML and
    ''' reads the registration number back afterwards.
    ''' </summary>
    Private Sub Button_Energieausweis_erzeugen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Energieausweis_erzeugen.Click
        Energiepass_erstellen(1)
    End Sub
    ''' <summary>
    ''' Any Art other than 0 takes the final branch when building the command line, but only Art = 1
    ''' reads the registration number back. Every output path is the data folder followed directly
    ''' by the project number, so the folder value has to carry its own trailing separator: with
    ''' folder "C:\EA\" and project 42, the preview XML is "C:\EA\42-Energieausweis-Vorschau.xml".
    ''' </summary>
    Public Sub Energiepass_erstellen(ByVal Art As Integer)
        Dim Dateipfad_Daten_NWB_XML_2015, Dateipfad_Druckapp_NWB_Energieausweis_PDF_2015, Dateipfad_Druckapp_NWB_Hausfoto_2015, Dateipfad_Druckapp_NWB_Unterschrift_2015, Dateipfad_Druckapp_NWB_exe_2015, Startparameter_NWB As String
        Dim MDPasswort As String
        Dim Zugangskennung As String

        ' The Windows XP/2000 case only shows a warning, and execution carries on either way.
        Select Case GetOSVersion()
            Case "Windows XP", "Windows 2000"
                MsgBox("Das Betriebssystem Windows XP/2000 wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
        End Select

        ' Project data must be saved before the XML is generated, because the XML writer works
        ' from the saved state. Daten_speichern reports its outcome through Speichern_OK rather
        ' than a return value.
        Daten_speichern()

        If Speichern_OK = False Then Exit Sub

        Dim Antwort As Single
        Dim oXmlReader As XmlReader
        Dim sFieldname As String

        ' In demo mode nothing is written and no process is started.
        If VB_Version.Registrierung.Demo = True Then
            MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The password is turned into a 32-character hex MD5 string before it goes on the
            ' command line, while the access ID is passed as its plain ToString text.
            MDPasswort = Me.MD5StringHash(VB_Konstante.Firmendaten.Passwort)
            Zugangskennung = VB_Konstante.Firmendaten.Zugangskennung.ToString

            If Art = 0 Then
                Dateipfad_Daten_NWB_XML_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.xml"
                Dateipfad_Druckapp_NWB_Energieausweis_PDF_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.pdf"
                Dateipfad_Druckapp_NWB_Hausfoto_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"
                Dateipfad_Druckapp_NWB_Unterschrift_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"
                Dateipfad_Druckapp_NWB_exe_2015 = VB_Version.DatenPfadDruckapplikation2016 & "Druckapplikation2016Console.exe"

                Startparameter_NWB = "-application de.lmis.enev.headless.application"

                ' The photo is copied under a fixed project-based name, overwriting any earlier
                ' copy, and the -i flag is added only after the copy. If the stored path is empty
                ' or the file is gone, the flag is left out and the print application gets no
                ' photo.
                If VB_Allgemein.Projektadressen.Objekt_Foto <> "" And IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                    My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, Dateipfad_Druckapp_NWB_Hausfoto_2015, True)
                    Startparameter_NWB = Startparameter_NWB & " -i """ & Dateipfad_Druckapp_NWB_Hausfoto_2015 & """"
                End If
                ' The signature works the same way and controls the -s flag.
                If VB_Allgemein.Projektadressen.Bild_Unterschrift <> "" And IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                    My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, Dateipfad_Druckapp_NWB_Unterschrift_2015, True)
                    Startparameter_NWB = Startparameter_NWB & " -s """ & Dateipfad_Druckapp_NWB_Unterschrift_2015 & """"
                End If

                ' The output PDF and the data XML are quoted so paths with spaces stay single
                ' arguments. The result looks like: -application … -i "…-Hausfoto.jpg" -d -o
                ' "…-Vorschau.pdf" -dr "…-Vorschau.xml".
                Startparameter_NWB = Startparameter_NWB & " -d -o """ & Dateipfad_Druckapp_NWB_Energieausweis_PDF_2015 & """ -dr """ & Dateipfad_Daten_NWB_XML_2015 & """"
            Else
                Dateipfad_Daten_NWB_XML_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.xml"
                Dateipfad_Druckapp_NWB_Energieausweis_PDF_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.pdf"
                Dateipfad_Druckapp_NWB_Hausfoto_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"
                Dateipfad_Druckapp_NWB_Unterschrift_2015 = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"
                Dateipfad_Druckapp_NWB_exe_2015 = VB_Version.DatenPfadDruckapplikation2016 & "Druckapplikation2016Console.exe"

                Startparameter_NWB = "-application de.lmis.enev.headless.application"

                If VB_Allgemein.Projektadressen.Objekt_Foto <> "" And IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                    My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, Dateipfad_Druckapp_NWB_Hausfoto_2015, True)
                    Startparameter_NWB = Startparameter_NWB & " -i """ & Dateipfad_Druckapp_NWB_Hausfoto_2015 & """"
                End If
                If VB_Allgemein.Projektadressen.Bild_Unterschrift <> "" And IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                    My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, Dateipfad_Druckapp_NWB_Unterschrift_2015, True)
                    Startparameter_NWB = Startparameter_NWB & " -s """ & Dateipfad_Druckapp_NWB_Unterschrift_2015 & """"
                End If

                ' The final run adds -c and -b plus the hashed password (-pw) and the access ID
                ' (-us), both appended without quotes, before the -dr data file.
                Startparameter_NWB = Startparameter_NWB & " -d -o """ & Dateipfad_Druckapp_NWB_Energieausweis_PDF_2015 & """ -c -b -pw " & MDPasswort & " -us " & Zugangskennung & " -dr """ & Dateipfad_Daten_NWB_XML_2015 & """"

                ' An existing final XML triggers a prompt. Yes deletes the old file so the writer
                ' starts from nothing. No sends the user back to the first tab with the project
                ' number field focused so another number can be entered, and nothing is generated.
                If IO.File.Exists(Dateipfad_Daten_NWB_XML_2015) = True Then
                    Antwort = MsgBox("Ein Energieausweis mit der Projektnummer " & VB_Allgemein.Projektadressen.ProjektNr.ToString & " ist bereits vorhanden. Wollen Sie diesen Energieausweis überschreiben.", MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
                    Select Case Antwort
                        Case vbYes : Kill(Dateipfad_Daten_NWB_XML_2015)
                        Case vbCancel, vbNo
                            TabControl.Tabs.Item(1).Selected = True
                            Text_ProjektNr.Select()
                            Exit Sub
                    End Select
                End If
            End If


            ' The writer's success is judged afterwards only by whether the XML file exists.
            Daten_EnEV_NWB_18599_XML_2016_speichern(Dateipfad_Daten_NWB_XML_2015)

            If IO.File.Exists(Dateipfad_Daten_NWB_XML_2015) = True Then
                Dim p1 As Process
                p1 = Nothing
                ' The command line is run through Process.Start with the executable path from the
                ' application's print folder.
                p1 = Process.Start(Dateipfad_Druckapp_NWB_exe_2015, Startparameter_NWB)

                ' This loop polls in one-second steps until the process has ended, blocking the
                ' form meanwhile. ExitCode below may only be read after this point.
                Do
                Loop Until p1.WaitForExit(1000) = True

                ExitCodeProcess2016(p1.ExitCode, Art)

                Select Case Art
                    Case 1
                        ' On the final run the same XML is read again after the print application
                        ' has finished, with DTDs ignored. The reader remembers the name of the
                        ' last element it saw, so each text node is attributed to its enclosing
                        ' element.
                        oXmlReader = New XmlTextReader(Dateipfad_Daten_NWB_XML_2015) With {.DtdProcessing = DtdProcessing.Ignore}
                        With oXmlReader
                            While (.Read)
                                Select Case (.NodeType)
                                    Case XmlNodeType.Element
                                        If (.Name <> "") Then
                                            sFieldname = .Name
                                        End If
                                    Case XmlNodeType.Text
                                        If (.Value <> "") Then
                                            Select Case sFieldname
                                                Case "Registriernummer"
                                                    ' Only a value of exactly 17 characters is taken.
                                                    ' Any other length leaves Text_Registriernummer
                                                    ' unchanged.
                                                    If .Value.Length = 17 Then Text_Registriernummer.Text = .Value
                                            End Select
                                        End If
                                End Select
                            End While
                            .Close()
                        End With
                        ' The reader is closed before the reference is dropped, which releases the
                        ' file handle on the XML.
                        oXmlReader = Nothing
                End Select

            Else
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hashes the ASCII bytes of the input, so any non-ASCII character is encoded as "?" before
    ''' hashing. Hex() yields uppercase digits without padding, so single-digit bytes get a leading
    ''' zero: byte 10 gives "A" and becomes "0A". The result is always 32 uppercase hex characters.
    ''' </summary>
    Function MD5StringHash(ByVal strString As String) As String
        Dim abytHash() As Byte
        Dim objMD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        MD5StringHash = ""
        Dim strHash As String = ""
        Dim a() As Byte = System.Text.Encoding.ASCII.GetBytes(strString)
        abytHash = objMD5.ComputeHash(a)
        For i As Integer = 0 To abytHash.Length - 1
            strHash = Hex(abytHash(i))
            If Len(strHash) = 1 Then strHash = "0" & strHash
            MD5StringHash = MD5StringHash & strHash
        Next
    End Function
    ''' <summary>
    ''' Lets the user pick one existing .jpg file, stores its path in Text_Hausfoto and refreshes
    ''' the preview. Cancelling leaves both unchanged, and any exception is shown with its number,
    ''' description and stack trace.
    ''' </summary>
    Private Sub Button_Bild_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Bild_Laden.Click
        Try
            Dim OpenFileDialog1 As New OpenFileDialog
            With OpenFileDialog1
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
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If .FileName <> "" Then
                        Text_Hausfoto.Text = .FileName
                        Hausfoto_zeigen()
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the photo preview to the built-in placeholder and clears the stored path.
    ''' </summary>
    Private Sub Button_Bild_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Bild_Loeschen.Click
        Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
        Text_Hausfoto.Text = ""
    End Sub
    ''' <summary>
    ''' Loads the preview from the path in Text_Hausfoto. An empty path does nothing, and a path to
    ''' a missing file is treated like a removal by resetting both the picture and the text. Error
    ''' 53 is the VB runtime's "file not found", which gets its own message asking the user to load
    ''' the file again.
    ''' </summary>
    Private Sub Hausfoto_zeigen()
        Try
            If Text_Hausfoto.Text <> "" Then
                If IO.File.Exists(Text_Hausfoto.Text) = True Then
                    Picture_Hausfoto.Load(Text_Hausfoto.Text)
                Else
                    Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
                    Text_Hausfoto.Text = ""
                End If
            Else
            End If
        Catch ex As Exception
            Select Case Err.Number
                Case 53
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", MsgBoxStyle.Critical, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
            End Select
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the photo picker, but for the signature image and its text box.
    ''' </summary>
    Private Sub Button_Unterschrift_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Unterschrift_Laden.Click
        Try
            Dim OpenFileDialog1 As New OpenFileDialog
            With OpenFileDialog1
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
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If .FileName <> "" Then
                        Text_Unterschrift.Text = .FileName
                        Unterschrift_zeigen()
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the signature preview to the placeholder and clears its path.
    ''' </summary>
    Private Sub Button_Unterschrift_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Unterschrift_Loeschen.Click
        Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
        Text_Unterschrift.Text = ""
    End Sub
    ''' <summary>
    ''' Mirrors Hausfoto_zeigen for the signature: an empty path is ignored, a missing file resets
    ''' both controls, and error 53 gets its own message.
    ''' </summary>
    Private Sub Unterschrift_zeigen()
        Try
            If Text_Unterschrift.Text <> "" Then
                If IO.File.Exists(Text_Unterschrift.Text) = True Then
                    Picture_Unterschrift.Load(Text_Unterschrift.Text)
                Else
                    Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
                    Text_Unterschrift.Text = ""
                End If
            Else
            End If
        Catch ex As Exception
            Select Case Err.Number
                Case 53
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", MsgBoxStyle.Critical, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
            End Select
        End Try
    End Sub
    ''' <summary>
    ''' Opens the certificate data folder in Explorer. The OS check only warns, and any exception is
    ''' silently ignored.
    ''' </summary>
    Private Sub Button_Ausgabeordner_oeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Ausgabeordner_oeffnen.Click
        Try
            Select Case GetOSVersion()
                Case "Windows XP", "Windows 2000"
                    MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End Select
            OpenExplorer(VB_Version.DatenPfadEnergieausweis)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button_LOG_Ordner_oeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_LOG_Ordner_oeffnen.Click
        Try
            Select Case GetOSVersion()
                Case "Windows XP", "Windows 2000"
                    MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End Select
            ' Opens the print application's folder under the user's local application data, where
            ' it keeps its files.
            OpenExplorer(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2016\")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A path that is an existing folder opens with "/e,". Anything else, including a path that
    ''' does not exist, is passed to "/e,/select," so Explorer opens the parent with the item
    ''' selected. An empty argument opens a plain Explorer window.
    ''' </summary>
    Public Sub OpenExplorer(Optional ByVal FileOrFolder As String = "")
        If FileOrFolder.Length > 0 Then
            If IsFolder(FileOrFolder) = True Then
                Process.Start("explorer", "/e," & FileOrFolder)
            Else
                Process.Start("explorer", "/e,/select," & FileOrFolder)
            End If
        Else
            Process.Start("explorer")
        End If
    End Sub
    ''' <summary>
    ''' Any exception from the existence check is reported as "not a folder", which sends
    ''' OpenExplorer down the select branch.
    ''' </summary>
    Private Function IsFolder(ByVal PathOrFile As String) As Boolean
        Try
            Return My.Computer.FileSystem.DirectoryExists(PathOrFile)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Maps Environment.OSVersion's platform, major and minor numbers to a name: for example,
    ''' Win32NT with 5.1 gives "Windows XP", and 6.1 gives "Windows 7". Any combination not listed,
    ''' such as major 10, leaves the result Nothing, so callers' Select Case checks simply match
    ''' nothing.
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim osInfo As System.OperatingSystem = System.Environment.OSVersion
        Dim osVers As System.Version
        osVers = osInfo.Version

        Select Case osInfo.Platform
            Case System.PlatformID.Win32Windows
                Select Case osVers.Minor
                    Case 0 : GetOSVersion = "Windows 95"
                    Case 10 : GetOSVersion = "Windows 98"
                    Case 90 : GetOSVersion = "Windows ME"
                End Select
            Case System.PlatformID.Win32NT
                Select Case osVers.Major
                    Case 4
                        Select Case osVers.Minor
                            Case 0 : GetOSVersion = "Windows NT4"
                        End Select
                    Case 5
                        Select Case osVers.Minor
                            Case 0 : GetOSVersion = "Windows 2000"
                            Case 1 : GetOSVersion = "Windows XP"
                            Case 2 : GetOSVersion = "Windows Server 2003"
                        End Select
                    Case 6
                        Select Case osVers.Minor
                            Case 0 : GetOSVersion = "Windows Vista"
                            Case 1 : GetOSVersion = "Windows 7"
                            Case 2 : GetOSVersion = "Windows 8"
                            Case 3 : GetOSVersion = "Windows 8.1"
                        End Select
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Item data 0 shows the free-text building type box. Every other item data value hides it.
    ''' </summary>
    Private Sub Combo_Gebaeudetyp_NWB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Gebaeudetyp_NWB.SelectedIndexChanged
        Select Case Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Combo_Gebaeudetyp_NWB, Combo_Gebaeudetyp_NWB.SelectedIndex)
            Case 0 ' bekannt
                Text_Gebaeudetyp_NWB.Visible = True
            Case Else ' vorgegeben
                Text_Gebaeudetyp_NWB.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Joins the short names of all primary energy factors whose PE_Ergebnis.Jahr is positive, in
    ''' array order from index 0 up to and including VB_Anzahl_Primaerenergiefaktoren. n only tells
    ''' the first name, which is written without a leading comma, apart from the rest. For example,
    ''' a positive year on entries named "Erdgas" and "Strom" gives "Erdgas, Strom".
    ''' </summary>
    Private Sub Button_Energieträger_Vorschlag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Energieträger_Vorschlag.Click
        Dim z, n As Single
        Dim pe_text As String = ""

        n = 0

        For z = 0 To VB_Anzahl_Primaerenergiefaktoren
            If VB_Konstante.Primaerenergiefaktor(z).PE_Ergebnis.Jahr > 0 Then
                If n = 0 Then
                    pe_text = VB_Konstante.Primaerenergiefaktor(z).Name_Kurz
                    n = n + 1
                Else
                    pe_text = pe_text & ", " & VB_Konstante.Primaerenergiefaktor(z).Name_Kurz
                    n = n + 1
                End If
            End If
        Next

        ' The joined list is cut to 40 characters, which can end partway through a name. If no
        ' entry qualifies, the text box is set to an empty string.
        Text_Wesentliche_Energietraeger.Text = LeftX(pe_text, 40)
    End Sub

    ''' <summary>
    ''' Clamps nLen to the string length so a short string comes back whole: LeftX("Gas", 10) gives
    ''' "Gas" and LeftX("Heizöl", 3) gives "Hei". nLen must not be negative.
    ''' </summary>
    Public Function LeftX(ByVal sText As String, ByVal nLen As Integer) As String
        If nLen > sText.Length Then nLen = sText.Length
        Return sText.Substring(0, nLen)
    End Function

    ''' <summary>
    ''' Takes the last nLen characters, with the same clamping: RightX("Heizöl", 2) gives "öl", and
    ''' asking for more than the length returns the whole string.
    ''' </summary>
    Public Function RightX(ByVal sText As String, ByVal nLen As Integer) As String
        If nLen > sText.Length Then nLen = sText.Length
        Return sText.Substring(sText.Length - nLen)
    End Function

End Class
