' Backs a form for printing an energy certificate. It shows a signature image from a path typed
' into a text box and switches the inspection controls on or off. It also fills the heating and
' hot-water "main energy carrier" boxes from the primary energy factor table, opens Explorer and
' names the running Windows version. Both suggestion buttons run the same loop over
' VB_Konstante.Primaerenergiefaktor and cut the joined text to 40 characters through LeftX. The
' handlers share only the form's controls and that table with its count
' VB_Anzahl_Primaerenergiefaktoren.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the picture only when the text box holds a path to an existing file. A missing file
    ''' swaps in the placeholder resource and empties the box, so a later call does nothing. Empty
    ''' text leaves the current picture as it is.
    ''' </summary>
    Private Sub Unterschrift_zeigen()
        Try

            If Text_Unterschrift.Text <> "" Then
                If System.IO.File.Exists(Text_Unterschrift.Text) = True Then
                    Picture_Unterschrift.Load(Text_Unterschrift.Text)
                Else
                    Picture_Unterschrift.Image = My.Resources.kein_Bild_klein
                    Text_Unterschrift.Text = ""
                End If
            Else


            End If


        Catch ex As Exception
            ' Err is filled from the caught exception, so its legacy number picks the message;
            ' every number except 53 shows the number, description and stack trace.
            Dim Fehler As Integer
            Fehler = Err.Number
            Select Case Fehler
                Case 53
                    '53 = Datei nicht gefunden
                    MsgBox(Prompt:="Die Verknüpfung zu dieser Bilddatei liegt nicht mehr vor. Bitte laden Sie die Datei neu.", Buttons:=MsgBoxStyle.Critical, Title:="Fehler")
                Case Else
                    MsgBox(Prompt:="Es ist ein Fehler aufgetreten!" & vbCrLf & vbCrLf & "Fehlernummer: " & Err.Number & vbCrLf & Err.Description & vbCrLf & ex.StackTrace, Buttons:=MsgBoxStyle.Critical, Title:="Fehler")
            End Select
        End Try
    End Sub

    ''' <summary>
    ''' With no argument Explorer opens on its own. A folder opens in Explorer view (/e). Any other
    ''' path opens its parent with the item selected (/select), and that includes a path that does
    ''' not exist. The path is wrapped in quotes so spaces survive.
    ''' </summary>
    Public Sub OpenExplorer(Optional ByVal FileOrFolder As String = "")

        If FileOrFolder.Length > 0 Then
            If IsFolder(FileOrFolder) Then
                Process.Start("explorer", "/e,""" & FileOrFolder & """")
            Else
                Process.Start("explorer", "/e,/select,""" & FileOrFolder & """")
            End If
        Else
            Process.Start("explorer")
        End If

    End Sub

    ''' <summary>
    ''' Any exception from the directory check counts as "not a folder", which sends the path down
    ''' the /select branch.
    ''' </summary>
    Private Function IsFolder(ByVal PathOrFile As String) As Boolean
        Try
            Return My.Computer.FileSystem.DirectoryExists(PathOrFile)
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps platform plus major and minor version to a name. A pair not listed, such as NT 10.0 or
    ''' 6.4, falls through every Select, so the function returns Nothing.
    ''' </summary>
    Public Function GetOSVersion() As String

        Dim OS = Environment.OSVersion
        Dim VER = OS.Version
        Select Case OS.Platform
            Case PlatformID.Win32Windows
                Select Case VER.Minor
                    Case 0
                        GetOSVersion = "Windows 95"
                    Case 10
                        GetOSVersion = "Windows 98"
                    Case 90
                        GetOSVersion = "Windows ME"
                End Select
            Case PlatformID.Win32NT
                Select Case VER.Major
                    Case 4
                        Select Case VER.Minor
                            Case 0
                                GetOSVersion = "Windows NT4"
                        End Select
                    Case 5
                        Select Case VER.Minor
                            Case 0
                                GetOSVersion = "Windows 2000"
                            Case 1
                                GetOSVersion = "Windows XP"
                            Case 2
                                GetOSVersion = "Windows Server 2003"
                        End Select
                    Case 6
                        Select Case VER.Minor
                            Case 0
                                GetOSVersion = "Windows Vista"
                            Case 1
                                GetOSVersion = "Windows 7"
                            Case 2
                                GetOSVersion = "Windows 8"
                            Case 3
                                GetOSVersion = "Windows 8.1"
                        End Select
                End Select
        End Select

    End Function

    ''' <summary>
    ''' Checking the box disables all six air-conditioning and inspection-date controls; unchecking
    ''' enables them again. Their entered values stay untouched.
    ''' </summary>
    Private Sub Check_keine_inspektionspflichtige_Anlage_CheckedChanged(sender As Object, e As EventArgs) Handles Check_keine_inspektionspflichtige_Anlage.CheckedChanged
        Select Case Check_keine_inspektionspflichtige_Anlage.Checked
            Case True
                Label_Klimaanlage.Enabled = False
                Combo_Klimaanlage.Enabled = False
                Label_anzahl_Klimaanlagen.Enabled = False
                Text_Anzahl_Klimaanlagen.Enabled = False
                Label_faelligkeit_Inspektion.Enabled = False
                Date_faelligkeit_Inspektion.Enabled = False
            Case Else
                Label_Klimaanlage.Enabled = True
                Combo_Klimaanlage.Enabled = True
                Label_anzahl_Klimaanlagen.Enabled = True
                Text_Anzahl_Klimaanlagen.Enabled = True
                Label_faelligkeit_Inspektion.Enabled = True
                Date_faelligkeit_Inspektion.Enabled = True
        End Select
    End Sub

    Public Function Leerzeichen_entfernen(Wert As String) As String
        ' Trim removes only leading and trailing spaces, not inner ones.
        Leerzeichen_entfernen = Trim(Wert)
    End Function

    Private Sub Combo_Gebaeudetyp_NWB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Gebaeudetyp_NWB.SelectedIndexChanged


        ' The item data stored with the selected entry decides, not its position; only item data
        ' 53 shows the free-text box.
        Select Case VB6.GetItemData(Combo_Gebaeudetyp_NWB, Combo_Gebaeudetyp_NWB.SelectedIndex)
            Case 53

                Text_Gebaeudetyp_NWB.Visible = True

            Case Else
                Text_Gebaeudetyp_NWB.Visible = False
        End Select

    End Sub

    Private Sub Button_Energieträger_Heizung_Vorschlag_Click(sender As Object, e As EventArgs) Handles Button_Energieträger_Heizung_Vorschlag.Click
        Dim A As Single
        Dim Menge As Single = 0
        Dim kurztext As String = ""


        ' Runs inclusively from 0 to the count and takes each factor whose PE_Ergebnis.Jahr is
        ' positive. Menge only tells the first match from later ones, so the separator ", " goes
        ' between names. Example: matches "Gas" and "Strom" give "Gas, Strom".
        For A = 0 To VB_Anzahl_Primaerenergiefaktoren
            If VB_Konstante.Primaerenergiefaktor(A).PE_Ergebnis.Jahr > 0 Then
                If Menge = 0 Then
                    kurztext = VB_Konstante.Primaerenergiefaktor(A).Name_Kurz
                    Menge = Menge + 1

                Else
                    kurztext = kurztext & ", " & VB_Konstante.Primaerenergiefaktor(A).Name_Kurz
                    Menge = Menge + 1

                End If
            End If
        Next

        ' Text beyond 40 characters is cut off, even in the middle of a name.
        Text_Wesentliche_Energietraeger_Heizung.Text = LeftX(kurztext, 40)
    End Sub

    Private Sub Button_Energieträger_Warmwasser_Vorschlag_Click(sender As Object, e As EventArgs) Handles Button_Energieträger_Warmwasser_Vorschlag.Click
        Dim A As Single
        Dim Menge As Single = 0
        Dim kurztext As String = ""


        ' Same selection as the heating button, so both boxes get the same list.
        For A = 0 To VB_Anzahl_Primaerenergiefaktoren
            If VB_Konstante.Primaerenergiefaktor(A).PE_Ergebnis.Jahr > 0 Then
                If Menge = 0 Then
                    kurztext = VB_Konstante.Primaerenergiefaktor(A).Name_Kurz
                    Menge = Menge + 1

                Else
                    kurztext = kurztext & ", " & VB_Konstante.Primaerenergiefaktor(A).Name_Kurz
                    Menge = Menge + 1

                End If
            End If
        Next

        Text_Wesentliche_Energietraeger_Warmwasser.Text = LeftX(kurztext, 40)
    End Sub

    Public Function LeftX(sText As String, nLen As Integer) As String
        ' Clamping keeps Substring from throwing when the text is shorter. "Gas, Strom" with 40
        ' returns all 10 characters.
        If nLen > sText.Length Then nLen = sText.Length
        LeftX = sText.Substring(0, nLen)
    End Function
    Public Function RightX(sText As String, nLen As Integer) As String
        ' Same clamp; "Strom" with 3 starts at index 2 and gives "rom".
        If nLen > sText.Length Then nLen = sText.Length
        RightX = sText.Substring(sText.Length - nLen)
    End Function

    Private Sub Button_EE_ab_2024_Erfuellung_Berechnung_Liste_Click(sender As Object, e As EventArgs) Handles Button_EE_ab_2024_Erfuellung_Berechnung_Liste.Click
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Opens the form as an MDI child of Form_Zentrale_2 with a translated caption. Select
        ' brings it to the front if it is already open.
        Form_EE2024.MdiParent = Form_Zentrale_2
        Form_EE2024.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Form_EE2024.Show()
        Form_EE2024.Select()
    End Sub

    Private Sub Button_Box_Ergebnisprotokoll_Click(sender As Object, e As EventArgs) Handles Button_Box_Ergebnisprotokoll.Click
        ' Only hides the box; its contents remain for the next time it is shown.
        Box_Ergebnisprotokoll.Visible = False
    End Sub


End Class
