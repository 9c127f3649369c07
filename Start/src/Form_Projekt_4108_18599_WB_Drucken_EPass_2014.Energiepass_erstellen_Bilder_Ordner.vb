' Produces the energy certificate by saving the project, writing it as XML and running the
' external print application on that XML. It also handles the house photo and signature images,
' opens explorer folders and suggests the main energy carriers. Three buttons all call
' Energiepass_erstellen with a mode number: 0 for a certificate preview, 1 for the final
' certificate with login data, 2 for the interactive print application. That method builds file
' names from the data path and project number, assembles a command line, writes the XML through
' the 4108 or 18599 writer chosen by Ausdrucktyp, then waits for the process. In mode 1 the
' registration number is read back from that XML afterwards. The image buttons only keep a path in
' a text box and show it, while the command line takes its image paths from the project address
' data.
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

#Region "Auswahltexte"

    ''' <summary>
    ''' Maps a component index from 0 to 31 to its German label, for example 11 gives "Kellerdecke".
    ''' A value outside 0 to 31 matches no case, so the function returns Nothing rather than an
    ''' empty string.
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
    ''' Maps 0 to the "larger modernisation" wording and 1 to the "single measure" wording. Any
    ''' other value returns Nothing.
    ''' </summary>
    Public Function Auswahl_Massnahme_Text(Wert As Integer) As String
        Select Case Wert
            Case 0
                Auswahl_Massnahme_Text = "in Zusammenhang mit größerer Modernisierung"
            Case 1
                Auswahl_Massnahme_Text = "als Einzelmaßnahme"
        End Select
    End Function

#End Region

#Region "Energiepass erstellen"

    ''' <summary>
    ''' Mode 0 writes "-Vorschau" XML and PDF files and calls the console program without login
    ''' data, so the result is only a draft.
    ''' </summary>
    Private Sub Button_Vorschau_Energieausweis_erzeugen_Click(sender As Object, e As EventArgs) Handles Button_Vorschau_Energieausweis_erzeugen.Click
        Energiepass_erstellen(0)
    End Sub

    ''' <summary>
    ''' Mode 1 is the only mode that passes the MD5 password and access ID and later reads a
    ''' registration number back into the form.
    ''' </summary>
    Private Sub Button_Energieausweis_erzeugen_Click(sender As Object, e As EventArgs) Handles Button_Energieausweis_erzeugen.Click
        Energiepass_erstellen(1)
    End Sub

    ''' <summary>
    ''' Mode 2 starts the windowed Druckapplikation2016.exe instead of the console program, using
    ''' the same preview file names as mode 0.
    ''' </summary>
    Private Sub Button_Vorschau_Druckapplikation_Click(sender As Object, e As EventArgs) Handles Button_Vorschau_Druckapplikation.Click
        Energiepass_erstellen(2)
    End Sub

    ''' <summary>
    ''' Art selects one of three branches that fill the file names and the argument string Befehl;
    ''' all later steps share them. The order matters: the project is saved first, then the images
    ''' are copied and the arguments built, then the XML is written, and the program runs only if
    ''' that XML exists. A value of Art other than 0, 1 or 2 leaves the file names unassigned.
    ''' </summary>
    Public Sub Energiepass_erstellen(Art As Integer)
        Dim DateinameProjektXML As String
        Dim DateinameEPassPDF As String
        Dim DateinameHausfotoJPG As String
        Dim DateinameUnterschriftJPG As String
        Dim DateinameExecute As String
        Dim Befehl As String

        ' This is only a warning; execution continues after it is closed. GetOSVersion is called
        ' twice here, once per comparison.
        If GetOSVersion() = "Windows XP" OrElse GetOSVersion() = "Windows 2000" Then
            MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
        End If

        ' Daten_speichern sets Speichern_OK; the empty Then branch means nothing at all happens
        ' when saving failed.
        Daten_speichern()

        If Speichern_OK = False Then
        Else
            'Projektordner wurde erstellt, Daten wurden gespeichert

            If VB_Version.Registrierung.Demo = True Then
                ' Demo installations stop here, before any file is copied or written.
                System.Windows.Forms.MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                'Zugangskennung und Passwort
                'Passwort als MD5-Wert
                Dim strPasswort As String = MD5StringHash(VB_Konstante.Firmendaten.Passwort)
                ' The password is sent only as a 32-character MD5 hex string, and only mode 1
                ' places it and the access ID on the command line after -pw and -us.
                Dim strZugangskennung As String = VB_Konstante.Firmendaten.Zugangskennung.ToString

                'Hausfoto und Unterschrift werden kopiert (aufgrund der Pfaddeklaration nicht in die Druckapplikation integriert)
                'Hausfoto und Unterschrift werden als JPG 300dpi gespeichert

                Select Case Art
                    ' For a project number of 123 the preview names become DatenPfadEnergieausweis
                    ' & "123-Energieausweis-Vorschau.xml" and "...-Vorschau.pdf". The image copies
                    ' are named "123-Hausfoto.jpg" and "123-Unterschrift.jpg" and are shared by
                    ' all three modes.
                    Case 0
                        'Vorschau Energieausweis

                        'Xml-Datei des Energiepasses
                        DateinameProjektXML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.xml"

                        'Zu erzeugender Energiepass
                        DateinameEPassPDF = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.pdf"

                        '2. Hausfoto wird kopiert (Bildgröße 7,62 cm x 5,71 cm (3,00" x 2,25"))
                        DateinameHausfotoJPG = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"

                        '3. Unterschrift wird kopiert (Bildgröße 7,62 cm x 5,71 cm (3,00" x 2,25"))
                        DateinameUnterschriftJPG = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"

                        'Programm
                        DateinameExecute = VB_Version.DatenPfadDruckapplikation2016 & "Druckapplikation2016Console.exe"

                        ' The console program needs this first argument to run without a window;
                        ' the optional -i and -s arguments are appended after it.
                        Befehl = "-application de.lmis.enev.headless.application"

                        'Die Hausfotografie auf dem Energieausweis wird aufgedruckt
                        If Not VB_Allgemein.Projektadressen.Objekt_Foto = "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                            ' The source image is copied into the certificate folder, overwriting
                            ' an earlier copy, and the quoted copy path is passed with -i. If the
                            ' path is empty or the file is gone, there is no -i argument and the
                            ' certificate is printed without a photo.
                            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, DateinameHausfotoJPG, True)
                            Befehl = Befehl & " -i """ & DateinameHausfotoJPG & """"
                        End If

                        'Die Unterschrift auf dem Energieausweis wird aufgedruckt
                        If Not VB_Allgemein.Projektadressen.Bild_Unterschrift = "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, DateinameUnterschriftJPG, True)
                            Befehl = Befehl & " -s """ & DateinameUnterschriftJPG & """"
                        End If

                        ' -d and -o "pdf" set the output, and -dr comes directly before the quoted
                        ' XML path. Anything Zusatz140Regel returns is inserted between them with
                        ' no space added. With a photo this gives, for example, -application
                        ' de.lmis.enev.headless.application -i "…-Hausfoto.jpg" -d -o
                        ' "…-Vorschau.pdf" -dr "…-Vorschau.xml".
                        Befehl = Befehl & " -d -o """ & DateinameEPassPDF & """ -dr " & Zusatz140Regel() & """" & DateinameProjektXML & """"

                    ' The final certificate uses names without "-Vorschau", so a preview never
                    ' overwrites a final XML or PDF of the same project.
                    Case 1

                        'Xml-Datei des Energiepasses
                        DateinameProjektXML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.xml"

                        'Zu erzeugender Energiepass
                        DateinameEPassPDF = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis.pdf"

                        '2. Hausfoto wird kopiert (Bildgröße 7,62 cm x 5,71 cm (3,00" x 2,25"))
                        DateinameHausfotoJPG = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"

                        '3. Unterschrift wird kopiert (Bildgröße 7,62 cm x 5,71 cm (3,00" x 2,25"))
                        DateinameUnterschriftJPG = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"

                        'Programm
                        DateinameExecute = VB_Version.DatenPfadDruckapplikation2016 & "Druckapplikation2016Console.exe"

                        ' This matches the preview branch; only the file names and the login
                        ' arguments added below differ.
                        Befehl = "-application de.lmis.enev.headless.application"

                        'Die Hausfotografie auf dem Energieausweis wird aufgedruckt
                        If Not VB_Allgemein.Projektadressen.Objekt_Foto = "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, DateinameHausfotoJPG, True)
                            Befehl = Befehl & " -i """ & DateinameHausfotoJPG & """"
                        End If

                        'Die Unterschrift auf dem Energieausweis wird aufgedruckt
                        If Not VB_Allgemein.Projektadressen.Bild_Unterschrift = "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, DateinameUnterschriftJPG, True)
                            Befehl = Befehl & " -s """ & DateinameUnterschriftJPG & """"
                        End If

                        ' Here the login part -c -pw <hash> -us <ID> comes between the output path
                        ' and -dr, in that order.
                        Befehl = Befehl & " -d -o """ & DateinameEPassPDF & """ -c -pw " & strPasswort & " -us " & strZugangskennung & " -dr " & Zusatz140Regel() & """" & DateinameProjektXML & """"

                        'Wenn die Datei schon existiert, soll sie überschrieben werden
                        If IO.File.Exists(DateinameProjektXML) = True Then
                            ' The check runs after the images have been copied and the arguments
                            ' built, but before the XML is written. Answering No therefore leaves
                            ' the old XML in place, apart from the copied image files. The MsgBox
                            ' result is stored in a Single and compared with the MsgBoxResult
                            ' values.
                            Dim ValResult As Single = MsgBox("Ein Energieausweis mit der Projektnummer " & VB_Allgemein.Projektadressen.ProjektNr.ToString & " ist bereits vorhanden. Wollen Sie diesen Energieausweis überschreiben.", MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
                            Select Case ValResult
                                Case MsgBoxResult.Yes
                                    ' The old XML is deleted so that the writer below creates it
                                    ' fresh from the current data.
                                    Kill(DateinameProjektXML)
                                Case MsgBoxResult.Cancel, MsgBoxResult.No
                                    ' Declining returns the user to the second tab with the
                                    ' project number field focused, so another number can be
                                    ' entered, and leaves the method.
                                    TabControl.Tabs(1).Selected = True
                                    Text_ProjektNr.Select()
                                    Exit Sub
                            End Select
                        End If
                    ' The windowed application takes no -application or -d/-o switches, so Befehl
                    ' starts empty. Each later fragment begins with its own leading space.
                    Case 2
                        'Vorschau Druckapplikation

                        'Xml-Datei des Energiepasses
                        DateinameProjektXML = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.xml"

                        'Zu erzeugender Energiepass
                        DateinameEPassPDF = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Energieausweis-Vorschau.pdf"

                        '2. Hausfoto wird kopiert (Bildgröße 7,62 cm x 5,71 cm (3,00" x 2,25"))
                        DateinameHausfotoJPG = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Hausfoto.jpg"

                        '3. Unterschrift wird kopiert (Bildgröße 7,62 cm x 5,71 cm (3,00" x 2,25"))
                        DateinameUnterschriftJPG = VB_Version.DatenPfadEnergieausweis & VB_Allgemein.Projektadressen.ProjektNr.ToString & "-Unterschrift.jpg"

                        'Programm
                        DateinameExecute = VB_Version.DatenPfadDruckapplikation2016 & "Druckapplikation2016.exe"

                        ' Because Befehl starts empty, the argument string begins with a space
                        ' when no image is added.
                        Befehl = ""

                        'Die Hausfotografie auf dem Energieausweis wird aufgedruckt
                        If Not VB_Allgemein.Projektadressen.Objekt_Foto = "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto) = True Then
                            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, DateinameHausfotoJPG, True)
                            Befehl = Befehl & " -i """ & DateinameHausfotoJPG & """"
                        End If

                        'Die Unterschrift auf dem Energieausweis wird aufgedruckt
                        If Not VB_Allgemein.Projektadressen.Bild_Unterschrift = "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then
                            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, DateinameUnterschriftJPG, True)
                            Befehl = Befehl & " -s """ & DateinameUnterschriftJPG & """"
                        End If

                        ' The PDF path is passed as a bare quoted argument, without -o, before -dr
                        ' and the XML path.
                        Befehl = Befehl & " """ & DateinameEPassPDF & """ -dr " & Zusatz140Regel() & """" & DateinameProjektXML & """"

                End Select

                'Projekt Xml-Datei speichern
                Select Case Ausdrucktyp
                    ' The XML writer is chosen by Ausdrucktyp: 4108 or 18599. For any other value
                    ' nothing is written here, so the existence check below only passes if an XML
                    ' of that name is already on disk.
                    Case 4108
                        Daten_EnEV_WB_4108_XML_2016_speichern(DateinameProjektXML)
                    Case 18599
                        Daten_EnEV_WB_18599_XML_2016_speichern(DateinameProjektXML)
                End Select

                'Energieausweiss erstellen
                If System.IO.File.Exists(DateinameProjektXML) = True Then
                    ' If the XML exists after the writer ran, the external program is started on
                    ' it; otherwise the warning in the Else branch is shown.
                    Dim Energieausweis As Process
                    Energieausweis = Nothing

                    ' Process.Start returns the started process, whose exit is awaited next.
                    Energieausweis = System.Diagnostics.Process.Start(DateinameExecute, Befehl) 'Energiepass erstellen

                    ' WaitForExit(1000) returns True once the process has ended and False after
                    ' each second of waiting. The loop therefore polls every second and holds the
                    ' form's thread until the certificate program finishes.
                    Do Until Energieausweis.WaitForExit(1000)
                        'Zwangspause bis der Energieausweis generiert wurde
                    Loop

                    ' The exit code is read only after the loop, because ExitCode is only
                    ' available once the process has exited. Art is passed along with it.
                    ExitCodeProcess2016(Energieausweis.ExitCode, Art)

                    'Registrierungsnummer
                    Select Case Art
                        ' Only mode 1 reads a registration number back; the preview modes read
                        ' nothing after the run.
                        Case 0
                            'keine Registriernummer
                        Case 1
                            'Registriernummer einfügen
                            'XML-Datei des Energieausweises oeffnen
                            Dim xmlDatei As System.Xml.XmlReader
                            ' The same XML that was passed to the print application is read again
                            ' after the run. The registration number is expected in it.
                            xmlDatei = New XmlTextReader(DateinameProjektXML)
                            Dim strElement As String

                            With xmlDatei
                                While .Read()

                                    Select Case .NodeType
                                        Case XmlNodeType.Element

                                            ' strElement keeps the name of the most recently
                                            ' opened element, so each following text node is
                                            ' matched against that name.
                                            If Not .Name = "" Then
                                                strElement = .Name
                                            End If
                                        Case XmlNodeType.Text

                                            If Not .Value = "" Then
                                                Select Case strElement
                                                    Case "Registriernummer"

                                                        ' Only a value of exactly 17 characters is accepted.
                                                        ' Text of any other length under a Registriernummer
                                                        ' element leaves the field unchanged. If several
                                                        ' qualifying nodes occur, the last one wins.
                                                        If .Value.Length = 17 Then
                                                            Text_Registriernummer.Text = .Value
                                                        End If
                                                End Select
                                            End If
                                    End Select
                                End While
                                ' The reader is closed so that the XML file is released for later
                                ' overwriting or deletion.
                                .Close()
                            End With
                    End Select

                Else
                    System.Windows.Forms.MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Encodes the string as ASCII, so any character outside ASCII becomes "?" before hashing. It
    ''' hashes the bytes with MD5 and writes each of the 16 hash bytes as two uppercase hex digits,
    ''' giving 32 characters.
    ''' </summary>
    Public Function MD5StringHash(ByVal strString As String) As String
        Dim md5 As New MD5CryptoServiceProvider
        Dim ByteSourceText As Byte() = Encoding.ASCII.GetBytes(strString)
        Dim ByteHash As Byte() = md5.ComputeHash(ByteSourceText)


        Dim strOutput As String = ""
        Dim strHex As String = ""

        ' Hex() drops leading zeros, so a byte 0x0A gives "A" and is padded to "0A". Without the
        ' padding the string would be shorter and the hash misaligned.
        For intCounter As Integer = 0 To ByteHash.Length - 1
            strHex = Hex(ByteHash(intCounter))
            If Len(strHex) = 1 Then
                strHex = "0" & strHex
            End If
            strOutput &= strHex
        Next

        MD5StringHash = strOutput

    End Function

    ''' <summary>
    ''' The result is placed directly between "-dr " and the quoted XML path in every mode. Any text
    ''' returned must therefore end with its own separating space. The branches distinguish new
    ''' build (0) and modernisation (1) for the 4108 and 18599 calculation types; none of them
    ''' assigns a value, so the function returns "".
    ''' </summary>
    Public Function Zusatz140Regel() As String
        Zusatz140Regel = ""

        'Anlass der Berechnung
        Select Case Ausdrucktyp
            Case 4108

                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0 ' Neubau

                    Case 1 'Modernisierung

                End Select

            Case 18599

                Select Case VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
                    Case 0 ' Neubau

                    Case 1 'Modernisierung

                End Select
        End Select
    End Function

#End Region

#Region "Bild"
    'Lade die jpg-Datei mit folgender Auflösung:
    'Hochformat: Breite = 7,62 cm  Höhe = 5,71 cm | Auflösung 300 dpi (1 Zoll = 2,54 cm)
    '7,62 cm = 3,00 Inch x 300 dpi = 900 Pixel | 5,71 cm = 2,25 Inch x 300 dpi = 675 Pixel

    'Quadratisches Bild 300 dpi= 675 Pixel x 675 Pixel
    '5,71 cm = 2,25 Inch x 300 dpi = 675 Pixel

    'Der Ausdruck bei diesem Verfahren ist bildschirmunabhängig.
    '900 Pixel entsprechen 3 Zoll bei 300 dpi unabhängig von der Bildschirmauflösung

    Private Sub Button_Bild_Laden_Click(sender As Object, e As EventArgs) Handles Button_Bild_Laden.Click
        ' Every error from the dialog or from loading the image is caught and shown with its
        ' number, description and stack trace.
        Try
            Dim Dialog As New OpenFileDialog

            'Standarddateiname und Dateimuster (Filter)
            Dialog.CheckFileExists = True
            Dialog.CheckPathExists = True
            Dialog.DefaultExt = "jpg"
            Dialog.DereferenceLinks = True
            Dialog.Multiselect = False
            Dialog.RestoreDirectory = True
            Dialog.ShowHelp = True
            Dialog.ShowReadOnly = False
            Dialog.ReadOnlyChecked = False
            Dialog.ValidateNames = True
            Dialog.Filter = "Bilddatei|*.jpg"
            Dialog.Title = "Wählen Sie ein Bild aus."
            ' CheckFileExists and CheckPathExists make the dialog reject paths that do not exist.
            ' The filter limits the choice to .jpg files.
            If Dialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                'Bild laden
                If Not Dialog.FileName = "" Then
                    Text_Hausfoto.Text = Dialog.FileName
                    Hausfoto_zeigen()
                End If
            End If
        Catch ex As Exception
            ' Err.Number and Err.Description are filled from the caught exception, so they
            ' describe the same error as ex.
            MsgBox("Es ist ein Fehler aufgetreten!" & vbNewLine & vbNewLine & _
                      "Fehlernummer: " & CStr(Err.Number) & vbNewLine & _
                      Err.Description & vbNewLine & _
                      ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub
    ''' <summary>
    ''' The text box is cleared along with the image, so the path cannot be loaded again from it.
    ''' </summary>
    Private Sub Button_Bild_Loeschen_Click(sender As Object, e As EventArgs) Handles Button_Bild_Loeschen.Click
        'Bild löschen
        Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
        Text_Hausfoto.Text = ""
    End Sub
    ''' <summary>
    ''' Displays the path held in Text_Hausfoto. An empty path does nothing, so an image already
    ''' shown stays as it is.
    ''' </summary>
    Private Sub Hausfoto_zeigen()
        Try
            If Not Me.Text_Hausfoto.Text = "" Then
                'Prüfen, ob die Datei existiert
                If IO.File.Exists(Me.Text_Hausfoto.Text) = True Then
                    ' PictureBox.Load reads the file synchronously from the given path.
                    Picture_Hausfoto.Load(Me.Text_Hausfoto.Text)
                Else
                    ' If the file has gone missing, the placeholder is shown and the path is
                    ' cleared, so a stale path is not kept in the form.
                    Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
                    Me.Text_Hausfoto.Text = ""
                End If
            Else
                'Kein Hausfoto vorhanden
            End If
        Catch ex As Exception
            ' Number 53 is the Visual Basic runtime code for a file that was not found. It can
            ' still occur if the file disappears between the existence check and Load.
            Select Case Err.Number
                Case 53
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", MsgBoxStyle.Critical, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" & vbNewLine & vbNewLine & _
                      "Fehlernummer: " & CStr(Err.Number) & vbNewLine & _
                      Err.Description & vbNewLine & _
                      ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
            End Select

        End Try
    End Sub

    'Unterschrift
    Private Sub Button_Unterschrift_Laden_Click(sender As Object, e As EventArgs) Handles Button_Unterschrift_Laden.Click
        ' This is the same flow as the house photo button, but it fills Text_Unterschrift and
        ' calls Unterschrift_zeigen.
        Try
            Dim Dialog As New OpenFileDialog

            'Standarddateiname und Dateimuster (Filter)
            Dialog.CheckFileExists = True
            Dialog.CheckPathExists = True
            Dialog.DefaultExt = "jpg"
            Dialog.DereferenceLinks = True
            Dialog.Multiselect = False
            Dialog.RestoreDirectory = True
            Dialog.ShowHelp = True
            Dialog.ShowReadOnly = False
            Dialog.ReadOnlyChecked = False
            Dialog.ValidateNames = True
            Dialog.Filter = "Bilddatei|*.jpg"
            Dialog.Title = "Wählen Sie ein Bild aus."
            If Dialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                'Bild laden
                If Not Dialog.FileName = "" Then
                    Text_Unterschrift.Text = Dialog.FileName
                    Unterschrift_zeigen()
                End If
            End If
        Catch ex As Exception
            MsgBox("Es ist ein Fehler aufgetreten!" & vbNewLine & vbNewLine &
                      "Fehlernummer: " & CStr(Err.Number) & vbNewLine &
                      Err.Description & vbNewLine &
                      ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' This resets the signature picture box to the placeholder image and clears its path.
    ''' </summary>
    Private Sub Button_Unterschrift_Loeschen_Click(sender As Object, e As EventArgs) Handles Button_Unterschrift_Loeschen.Click
        'Bild löschen
        Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
        Text_Unterschrift.Text = ""
    End Sub

    ''' <summary>
    ''' This matches Hausfoto_zeigen but works on the signature text box and picture box. An empty
    ''' path leaves the current image unchanged.
    ''' </summary>
    Private Sub Unterschrift_zeigen()
        Try
            If Not Me.Text_Unterschrift.Text = "" Then
                'Prüfen, ob die Datei existiert
                If IO.File.Exists(Me.Text_Unterschrift.Text) = True Then
                    Picture_Unterschrift.Load(Me.Text_Unterschrift.Text)
                Else
                    ' A missing file resets the picture and clears the stored path.
                    Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
                    Me.Text_Unterschrift.Text = ""
                End If
            Else
                'Keine Unterschrift vorhanden
            End If
        Catch ex As Exception
            ' Error 53 gets a specific message asking the user to reload the image; any other
            ' error shows the generic error text.
            Select Case Err.Number
                Case 53
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", MsgBoxStyle.Critical, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" & vbNewLine & vbNewLine & _
                      "Fehlernummer: " & CStr(Err.Number) & vbNewLine & _
                      Err.Description & vbNewLine & _
                      ex.StackTrace, MsgBoxStyle.Critical, "Fehler")
            End Select

        End Try
    End Sub
#End Region

#Region "Dateien und Ordner öffnen"

    ''' <summary>
    ''' Any exception, for example from starting explorer, is swallowed silently with no message.
    ''' </summary>
    Private Sub Button_Ausgabeordner_oeffnen_Click(sender As Object, e As EventArgs) Handles Button_Ausgabeordner_oeffnen.Click
        Try
            ' The OS warning is informational only; the folder is opened anyway.
            If GetOSVersion() = "Windows XP" OrElse GetOSVersion() = "Windows 2000" Then
                MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End If

            ' This opens the folder where the certificate XML, PDF and image copies are written.
            OpenExplorer(VB_Version.DatenPfadEnergieausweis)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button_LOG_Ordner_oeffnen_Click(sender As Object, e As EventArgs) Handles Button_LOG_Ordner_oeffnen.Click
        Try
            If GetOSVersion() = "Windows XP" OrElse GetOSVersion() = "Windows 2000" Then
                MsgBox("Das Betriebssystem Windows XP wird von der offiziellen Druckapplikation des Verordnungsgebers nicht unterstützt.", MsgBoxStyle.Critical, "Achtung!")
            End If

            ' This opens the print application's folder under the user's local application data.
            ' Exceptions are ignored as in the button above.
            OpenExplorer(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\druckapplikation2020\")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An existing directory is opened in explorer. Any other path, including one that does not
    ''' exist, is passed with /select so that explorer opens the parent and highlights the item.
    ''' With no argument, a plain explorer window opens.
    ''' </summary>
    Public Sub OpenExplorer(Optional ByVal FileOrFolder As String = "")
        'OpenExplorer 7.9.2012

        If FileOrFolder.Length > 0 Then
            ' IsFolder returns False for anything that is not an existing directory, so a missing
            ' folder falls into the file branch.
            If IsFolder(FileOrFolder) Then
                Process.Start("explorer", "/e," & FileOrFolder)
            Else
                ' No quotes are added around the path, so it is passed to explorer exactly as
                ' given.
                Process.Start("explorer", "/e,/select," & FileOrFolder)
            End If
        Else
            ' The empty default argument reaches this branch.
            Process.Start("explorer")
        End If
    End Sub

    ''' <summary>
    ''' DirectoryExists returns False both for files and for paths that do not exist. The Try turns
    ''' any exception into False as well.
    ''' </summary>
    Private Function IsFolder(ByVal PathOrFile As String) As Boolean
        'IsFolder(ByVal PathOrFile As String) As Boolean      7.9.2012
        'Übergeben wird ein Ordner oder eine Datei. Liegt nur ein Dateiname vor, wird die Prüfung
        'anhand des Programmpfades durchgeführt. Insofern ist die Angabe des kompletten Ordnerpfades
        'empfehlenswert.
        ' True  - Laufwerk oder Ordner
        ' False - Datei

        Dim Result As Boolean

        'Ist ein Verzeichnis angegeben worden?
        Try
            ' True only for an existing drive or directory.
            Result = My.Computer.FileSystem.DirectoryExists(PathOrFile)
        Catch ex As Exception
            Result = False
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Returns a readable Windows name from the platform and major/minor version numbers. A
    ''' combination not listed here reaches the end of the function without Return and yields
    ''' Nothing, which simply fails the "Windows XP" and "Windows 2000" comparisons made by the
    ''' callers.
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim osv As OperatingSystem = Environment.OSVersion()
        Dim version As Version = osv.Version

        ' Win32Windows covers the 9x family; Win32NT covers the NT family, where the major version
        ' comes first.
        Select Case osv.Platform

            Case PlatformID.Win32Windows

                ' For the 9x family only the minor number tells the versions apart: 0, 10 and 90.
                Select Case version.Minor
                    Case 0
                        Return "Windows 95"
                    Case 10
                        Return "Windows 98"
                    Case 90
                        Return "Windows ME"
                End Select
            ' For the NT family the major version is checked first, then the minor number, for
            ' example 5.1 gives "Windows XP" and 6.3 gives "Windows 8.1".
            Case PlatformID.Win32NT

                Select Case version.Major 'Major version
                    Case 4
                        Select Case version.Minor
                            Case 0
                                Return "Windows NT4"
                        End Select

                    Case 5
                        Select Case version.Minor
                            Case 0
                                Return "Windows 2000"
                            Case 1
                                Return "Windows XP"
                            Case 2
                                Return "Windows Server 2003"
                        End Select

                    Case 6
                        'case 6 for minor 1 is computed with Windows 7.
                        Select Case version.Minor
                            Case 0
                                Return "Windows Vista"
                            Case 1
                                Return "Windows 7"
                            Case 2
                                Return "Windows 8"
                            Case 3
                                Return "Windows 8.1"
                        End Select

                End Select
        End Select
    End Function

#End Region

#Region "Energieträger"
    ''' <summary>
    ''' Builds a comma-separated list of the short names of every primary energy factor whose annual
    ''' result is above zero. The list is written into the main energy carriers field, cut to 40
    ''' characters.
    ''' </summary>
    Private Sub Button_Energieträger_Vorschlag_Click(sender As Object, e As EventArgs) Handles Button_Energieträger_Vorschlag.Click
        'Vorschlag der Energieträger generieren, die als wesentlicher Energieträger genutzt werden
        Dim Zähler As Single = 0
        Dim Vorschlag As String = ""
        ' The loop runs from 0 up to VB_Anzahl_Primaerenergiefaktoren inclusive. Its counter is a
        ' Single and is converted with CInt for each array index.
        For i As Single = 0 To Modul_Variablen.VB_Anzahl_Primaerenergiefaktoren
            'Prüfen, ob der Anteil größer als Null ist. Dann ist dieser Energieträger im Energieausweis zu bezeichnen
            If Modul_Variablen.VB_Konstante.Primaerenergiefaktor(CInt(i)).PE_Ergebnis.Jahr > 0 Then
                ' Zähler only marks whether a name has been added yet, so the first name gets no
                ' ", " before it. Two carriers with the short names "Gas" and "Strom" give "Gas,
                ' Strom".
                If Zähler = 0 Then
                    Vorschlag = Modul_Variablen.VB_Konstante.Primaerenergiefaktor(CInt(i)).Name_Kurz
                    Zähler = Zähler + 1
                Else
                    Vorschlag = Vorschlag & ", " & Modul_Variablen.VB_Konstante.Primaerenergiefaktor(CInt(i)).Name_Kurz
                    Zähler = Zähler + 1
                End If
            End If
        Next

        ' A list longer than 40 characters is cut at character 40, which can split a name. A
        ' shorter list such as "Gas, Strom" is kept whole.
        Text_Wesentliche_Energietraeger.Text = LeftX(Vorschlag, 40)

    End Sub
    ''' <summary>
    ''' This returns the first nLen characters, clamped to the string length, so LeftX("Strom", 40)
    ''' gives "Strom". A negative nLen makes Substring throw.
    ''' </summary>
    Function LeftX(ByVal sText As String, ByVal nLen As Integer) As String
        If nLen > sText.Length Then nLen = sText.Length
        LeftX = sText.Substring(0, nLen)
    End Function

    ''' <summary>
    ''' This returns the last nLen characters, clamped the same way: RightX("Heizöl", 3) gives "zöl"
    ''' and RightX("Gas", 10) gives "Gas".
    ''' </summary>
    Function RightX(ByVal sText As String, ByVal nLen As Integer) As String
        If nLen > sText.Length Then nLen = sText.Length
        RightX = sText.Substring(sText.Length - nLen)
    End Function

#End Region

End Class
