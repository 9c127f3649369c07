' Part of the certificate print form, holding its image and helper logic. It loads a house photo
' or signature from a path kept in a text box into a picture box, or falls back to a placeholder
' image. It also opens Explorer on a path, maps the OS version to a Windows name, and toggles the
' inspection inputs. Two buttons build a comma-separated list of short names of the primary energy
' factors that have a yearly result, cut to 40 characters. Other handlers open the
' renewable-energy window as an MDI child or hide the result box.
Imports System.IO
Imports combit.ListLabel27
Imports System.Resources
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text box holds the path and the picture box shows it. An empty path leaves the current
    ''' image untouched.
    ''' </summary>
    Private Sub Hausfoto_zeigen()

        Try
            If Text_Hausfoto.Text <> "" Then
                If File.Exists(Text_Hausfoto.Text) = True Then
                    Picture_Hausfoto.Load(Text_Hausfoto.Text)
                Else
                    ' A missing file gets the placeholder, and the path is cleared so later calls
                    ' do not try the stale path again.
                    Picture_Hausfoto.Image = My.Resources.kein_Bild_klein
                    Text_Hausfoto.Text = ""
                End If
            Else
            End If
        Catch ex As Exception

            Dim nErr As Integer

            ' In a VB Catch block the Err object is filled from the caught exception, so
            ' Err.Number gives the classic VB error code.
            nErr = Err.Number

            Select Case nErr
                ' Code 53 is VB's file-not-found number. It gets a friendlier message asking the
                ' user to load the image again, and every other error shows its number,
                ' description and stack trace.
                Case 53 'Datei nicht gefunden
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" + vbNewLine + vbNewLine + "Fehlernummer: " + Err.Number.ToString + vbNewLine + Err.Description + vbNewLine + ex.StackTrace, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
            End Select
        End Try

    End Sub

    ''' <summary>
    ''' Only one .jpg file can be chosen. When the user confirms, the path is written to
    ''' Text_Unterschrift and then displayed through Unterschrift_zeigen, which reads the path back
    ''' from that text box.
    ''' </summary>
    Private Sub Button_Unterschrift_Laden_Click(sender As System.Object, e As System.EventArgs) Handles Button_Unterschrift_Laden.Click
        Try
            ' Create an instance of the open file dialog box.
            Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()

            ' Set filter options and filter index.
            openFileDialog1.CheckFileExists = True
            openFileDialog1.CheckPathExists = True
            openFileDialog1.DefaultExt = "jpg"
            openFileDialog1.DereferenceLinks = True
            openFileDialog1.Multiselect = False
            openFileDialog1.RestoreDirectory = True
            openFileDialog1.ShowHelp = True
            openFileDialog1.ShowReadOnly = False
            openFileDialog1.ReadOnlyChecked = False
            openFileDialog1.ValidateNames = True
            openFileDialog1.Filter = "Bilddatei|*.jpg"
            openFileDialog1.Title = "Wählen Sie ein Bild aus."

            ' Call the ShowDialog method to show the dialog box.
            Dim userClickedOK As DialogResult = openFileDialog1.ShowDialog()

            ' Process input if the user clicked OK.
            If (userClickedOK = System.Windows.Forms.DialogResult.OK) Then

                ' A non-empty name check on top of the OK result; only then are the text box and
                ' the image updated.
                If openFileDialog1.FileName <> "" Then

                    Text_Unterschrift.Text = openFileDialog1.FileName
                    Unterschrift_zeigen()

                End If

            End If

        Catch ex As Exception
            MsgBox("Es ist ein Fehler aufgetreten!" + vbNewLine + vbNewLine + "Fehlernummer: " + Err.Number.ToString + vbNewLine + Err.Description + vbNewLine + ex.StackTrace, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the display to the placeholder and clears the path, which leaves the same state
    ''' Unterschrift_zeigen produces for a missing file.
    ''' </summary>
    Private Sub Button_Unterschrift_Loeschen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Unterschrift_Loeschen.Click
        Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
        Text_Unterschrift.Text = ""
    End Sub

    ''' <summary>
    ''' Works the same way as Hausfoto_zeigen but on the signature controls. The picture box holds
    ''' whatever was loaded last until another load or reset replaces it.
    ''' </summary>
    Private Sub Unterschrift_zeigen()

        Try
            If Text_Unterschrift.Text <> "" Then
                If File.Exists(Text_Unterschrift.Text) = True Then
                    Picture_Unterschrift.Load(Text_Unterschrift.Text)
                Else
                    Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
                    Text_Unterschrift.Text = ""
                End If
            Else
            End If
        Catch ex As Exception

            Dim nErr As Integer

            nErr = Err.Number

            Select Case nErr
                Case 53 'Datei nicht gefunden
                    MsgBox("Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                Case Else
                    MsgBox("Es ist ein Fehler aufgetreten!" + vbNewLine + vbNewLine + "Fehlernummer: " + Err.Number.ToString + vbNewLine + Err.Description + vbNewLine + ex.StackTrace, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
            End Select
        End Try

    End Sub

    ''' <summary>
    ''' With no argument the Length check sees the default "" and opens a plain Explorer window. For
    ''' a folder, Explorer opens in that folder. For anything else, the /select switch opens the
    ''' parent folder with the item highlighted.
    ''' </summary>
    Public Sub OpenExplorer(Optional ByVal FileOrFolder As String = "")
        If FileOrFolder.Length > 0 Then
            If Me.IsFolder(FileOrFolder) Then
                System.Diagnostics.Process.Start("explorer", "/e," & FileOrFolder)
            Else
                System.Diagnostics.Process.Start("explorer", "/e,/select," & FileOrFolder)
            End If
        Else
            System.Diagnostics.Process.Start("explorer")
        End If
    End Sub

    ''' <summary>
    ''' Any exception from the existence check is turned into False, so OpenExplorer then treats the
    ''' path as a file and uses /select.
    ''' </summary>
    Private Function IsFolder(ByVal PathOrFile As String) As Boolean
        Try
            Return My.Computer.FileSystem.DirectoryExists(PathOrFile)
        Catch ex As Exception

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps the platform and the major/minor version to a display name. For example, Win32NT 6.1
    ''' gives "Windows 7".
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim _Version As String
        Dim _OS As OperatingSystem = Environment.OSVersion
        Dim _OSVersion As Version = _OS.Version
        Select Case _OS.Platform
            Case PlatformID.Win32Windows
                Select Case _OSVersion.Minor
                    Case 0 : _Version = "Windows 95"
                    Case 10 : _Version = "Windows 98"
                    Case 90 : _Version = "Windows ME"
                End Select
            Case PlatformID.Win32NT
                Select Case _OSVersion.Major
                    Case 4
                        Select Case _OSVersion.Minor
                            Case 0 : _Version = "Windows NT4"
                        End Select
                    Case 5
                        Select Case _OSVersion.Minor
                            Case 0 : _Version = "Windows 2000"
                            Case 1 : _Version = "Windows XP"
                            Case 2 : _Version = "Windows Server 2003"
                        End Select
                    Case 6
                        Select Case _OSVersion.Minor
                            Case 0 : _Version = "Windows Vista"
                            Case 1 : _Version = "Windows 7"
                            Case 2 : _Version = "Windows 8"
                            Case 3 : _Version = "Windows 8.1"
                        End Select
                End Select
        End Select
        ' Combinations not listed in the Select blocks leave _Version unassigned, so the function
        ' returns Nothing for them.
        Return _Version
    End Function

    ''' <summary>
    ''' When checked, the air-conditioning type, count and inspection-date inputs and their labels
    ''' are all disabled; when unchecked, they are all enabled again.
    ''' </summary>
    Private Sub Check_keine_inspektionspflichtige_Anlage_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_keine_inspektionspflichtige_Anlage.CheckedChanged

        Select Case Check_keine_inspektionspflichtige_Anlage.Checked

            Case True

                Label_Klimaanlage.Enabled = False
                Combo_Klimaanlage.Enabled = False
                Label_anzahl_Klimaanlagen.Enabled = False
                Text_Anzahl_Klimaanlagen.Enabled = False
                Label_faelligkeit_Inspektion.Enabled = False
                Date_faelligkeit_Inspektion.Enabled = False

            Case False

                Label_Klimaanlage.Enabled = True
                Combo_Klimaanlage.Enabled = True
                Label_anzahl_Klimaanlagen.Enabled = True
                Text_Anzahl_Klimaanlagen.Enabled = True
                Label_faelligkeit_Inspektion.Enabled = True
                Date_faelligkeit_Inspektion.Enabled = True


        End Select

    End Sub

    ''' <summary>
    ''' Trim removes only leading and trailing spaces, so inner spaces stay. For example, "  a b "
    ''' becomes "a b".
    ''' </summary>
    Public Function Leerzeichen_entfernen(Wert As String) As String

        Leerzeichen_entfernen = Trim(Wert)

    End Function


    ''' <summary>
    ''' Goes through every index from 0 up to and including VB_Anzahl_Primaerenergiefaktoren. A
    ''' factor takes part only if its yearly result is greater than zero.
    ''' </summary>
    Private Sub Button_Energieträger_Heizung_Vorschlag_Click(sender As System.Object, e As System.EventArgs) Handles Button_Energieträger_Heizung_Vorschlag.Click

        Dim x As Single
        Dim Zähler As Single = 0
        Dim Ausgabe As String = ""

        For x = 0 To VB_Anzahl_Primaerenergiefaktoren

            If VB_Konstante.Primaerenergiefaktor(x).PE_Ergebnis.Jahr > 0 Then

                ' Zähler tells the first matching name from the rest, so only later names get a ",
                ' " in front. For example, matches "A", then "B", give "A, B".
                If Zähler = 0 Then

                    Ausgabe = VB_Konstante.Primaerenergiefaktor(x).Name_Kurz

                    Zähler += 1


                Else

                    Ausgabe = Ausgabe & ", " & VB_Konstante.Primaerenergiefaktor(x).Name_Kurz

                    Zähler += 1

                End If


            End If

        Next

        ' The joined list is cut to its first 40 characters, so a long list can end partway
        ' through a name.
        Text_Wesentliche_Energietraeger_Heizung.Text = LeftX(Ausgabe, 40)

    End Sub


    ''' <summary>
    ''' Builds the same list with the same filter as the heating button, but writes it into the
    ''' hot-water field.
    ''' </summary>
    Private Sub Button_Energieträger_Warmwasser_Vorschlag_Click(sender As System.Object, e As System.EventArgs) Handles Button_Energieträger_Warmwasser_Vorschlag.Click

        Dim x As Single
        Dim Zähler As Single = 0
        Dim Ausgabe As String = ""

        For x = 0 To VB_Anzahl_Primaerenergiefaktoren

            If VB_Konstante.Primaerenergiefaktor(x).PE_Ergebnis.Jahr > 0 Then

                If Zähler = 0 Then

                    Ausgabe = VB_Konstante.Primaerenergiefaktor(x).Name_Kurz

                    Zähler += 1


                Else

                    Ausgabe = Ausgabe & ", " & VB_Konstante.Primaerenergiefaktor(x).Name_Kurz

                    Zähler += 1

                End If


            End If

        Next

        Text_Wesentliche_Energietraeger_Warmwasser.Text = LeftX(Ausgabe, 40)

    End Sub

    ' Links(Text;Anzahl der Zeichen)-Funktion
    Public Function LeftX(ByVal sText As String, ByVal nLen As Integer) As String
        ' A length longer than the text is clamped, so LeftX("abc", 40) returns "abc"; a negative
        ' length makes Substring throw.
        If (nLen > sText.Length) Then nLen = sText.Length
        Return sText.Substring(0, nLen)
    End Function
    ' Rechts(Text;Anzahl der Zeichen)-Funktion
    Public Function RightX(ByVal sText As String, ByVal nLen As Integer) As String
        ' Clamps the same way and takes the last nLen characters. For example, RightX("abcdef", 2)
        ' returns Substring(4), which is "ef".
        If (nLen > sText.Length) Then nLen = sText.Length
        Return sText.Substring(sText.Length - nLen)
    End Function

    Private Sub Button_EE_ab_2024_Erfuellung_Berechnung_Liste_Click(sender As System.Object, e As System.EventArgs) Handles Button_EE_ab_2024_Erfuellung_Berechnung_Liste.Click

        ' Shows the wait cursor while the child window is set up and opened.
        Cursor.Current = Cursors.WaitCursor

        ' The window is attached to Form_Zentrale_2 as an MDI child before Show. Select then
        ' brings it to the front and gives it focus, even if it was already open.
        Form_EE2024.MdiParent = Form_Zentrale_2
        Form_EE2024.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Form_EE2024.Show()
        Form_EE2024.Select()

    End Sub

    Private Sub Button_Box_Ergebnisprotokoll_Click(sender As System.Object, e As System.EventArgs) Handles Button_Box_Ergebnisprotokoll.Click

        ' Only hides the result box, so its contents stay in place for the next time it is shown.
        Box_Ergebnisprotokoll.Visible = False

    End Sub


End Class
