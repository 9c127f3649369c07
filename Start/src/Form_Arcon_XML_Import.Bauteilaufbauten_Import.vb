' Imports building components from a CAD XML export into indexed arrays and lets the user correct
' them before they are used. Datensatz_Bauteil_Import fills zones, rooms, wall segments, windows,
' ceilings, roofs, soles and constructions. A saved RBT construction file can also be loaded into
' one construction slot: BauteilLaden_Import passes it to Bauteilaufbauten_Import_Laden, which
' parses each key and hands the value to the field setters. Elements refer to a construction by
' its Bauteil_ID in their Bauteilaufbau field, and Bauteile_UWert_Berechnen copies each
' construction's computed U-value to every element that refers to it. The list and button handlers
' reach the arrays through the slot number kept in each ListView item's Name, and each of them
' calls Tabellen_Aktualisieren after a change.
Imports System.Windows.Forms
Imports System.Xml
Imports System.IO

Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

#Region "XML Daten einlesen"
    ''' <summary>
    ''' Window record. Wandsegment_ID ties it to its wall segment and Dach_ID to its roof;
    ''' Datensatz_Bauteil_Import copies both from the parent entry that is current when the window's
    ''' id record arrives.
    ''' </summary>
    Public Structure VarImportFenster_Dachfenster
        Dim Fenster_ID As Long
        Dim Bezeichnung As String
        Dim Typ As String
        Dim Breite As Single
        Dim Hoehe As Single
        Dim Bruestung As Single
        Dim Flaeche As Single
        Dim Wandsegment_ID As Long
        Dim Dach_ID As Long
        Dim Raum_ID As Long
        Dim Raum_Lang As String
        Dim Geschoss As String
        Dim UWert As Single
        Dim GWert As Single
    End Structure
    ''' <summary>
    ''' Wall record. Bauteilaufbau holds the Bauteil_ID of the assigned construction, not its slot
    ''' number. A Wand_ID of 0 makes Bauteile_UWert_Berechnen skip the entry. Zone_1 receives the
    ''' running zone counter, not the file's zone id.
    ''' </summary>
    Public Structure VarImportWand_Abseite_Keller
        Dim Wand_ID As Long
        Dim Wandsegment_ID As Long
        Dim Bezeichnung As String
        Dim Flaeche As Single
        Dim UWert As Single
        ''' <summary>
        ''' Aussenbauteil and Wandtyp keep the numeric codes read from the file's position and
        ''' walltype fields.
        ''' </summary>
        Dim Aussenbauteil As Single
        Dim Himmelsrichtung As Single
        Dim Himmelsrichtung_Lang As String
        Dim Zone_1 As Single
        Dim Zone_2 As Single
        Dim Raum_ID As Long
        Dim Raum_Lang As String
        Dim Dicke As Single
        Dim Bauteilaufbau As Single
        Dim Geschoss As String
        Dim Wandtyp As Single
    End Structure
    ''' <summary>
    ''' Floor slab record. Typ keeps the file's numeric type code, and Bauteilaufbau holds the
    ''' Bauteil_ID whose U-value the U-value pass copies into UWert.
    ''' </summary>
    Public Structure VarImportSohle
        Dim Sohle_ID As Long
        Dim Bezeichnung As String
        Dim Flaeche As Single
        Dim UWert As Single
        Dim Zone_1 As Single
        Dim Zone_2 As Single
        Dim Typ As Single
        Dim Bauteilaufbau As Single
    End Structure
    ''' <summary>
    ''' Ceiling record. Raum_ID is copied from the room that is current when the ceiling id arrives,
    ''' so a room must come before its ceilings in the file.
    ''' </summary>
    Public Structure VarImportDecke
        Dim Decke_ID As Long
        Dim Bezeichnung As String
        Dim Flaeche As Single
        Dim UWert As Single
        Dim Zone_1 As Single
        Dim Zone_2 As Single
        Dim Typ As Single
        Dim Bauteilaufbau As Single
        Dim Raum_ID As Long
        Dim Raum_Lang As String
        Dim Geschoss As String
        Dim Zone_Lang As String
    End Structure
    ''' <summary>
    ''' Roof record. Himmelsrichtung is text here, unlike the numeric wall orientation, so the roof
    ''' orientation is stored exactly as read.
    ''' </summary>
    Public Structure VarImportDach
        Dim Dach_ID As Long
        Dim Bezeichnung As String
        Dim Flaeche As Single
        Dim UWert As Single
        Dim Zone As Single
        Dim Himmelsrichtung As String
        Dim Himmelsrichtung_Lang As String
        Dim Neigung As Single
        Dim Bauteilaufbau As Single
    End Structure
    ''' <summary>
    ''' Room record. Zone receives the running zone counter at the moment the room id is read, which
    ''' is an array slot and not the file's zone id.
    ''' </summary>
    Public Structure VarImportRaum
        Dim Raum_ID As Long
        Dim Bezeichnung As String
        Dim Nettoflaeche As Single
        Dim Bruttoflaeche As Single
        Dim Nettovolumen As Single
        Dim Bruttovolumen As Single
        Dim Geschoss As String
        Dim Beheizt As Boolean
        Dim Zone As Single
        Dim Zone_Lang As String
    End Structure
#End Region
    ''' <summary>
    ''' Marks each selected knee wall entry as empty by setting its Wand_ID to 0, using the slot
    ''' number stored in the item's Name. Bauteile_UWert_Berechnen then skips these entries.
    ''' Unselected rows are left untouched.
    ''' </summary>
    Private Sub Button_Abseite_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Abseite_Loeschen_zuweisen.Click
        For Each markItem As ListViewItem In ListView_Abseite.Items
            If (markItem.Selected) Then
                With VB_Importbauteil_Abseite(CSng(markItem.Name))
                    .Wand_ID = 0
                End With
            End If
        Next

        Tabellen_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Loads the selected basement wall into the editor fields and rebuilds the construction
    ''' dropdown. With several rows selected, each row is processed in turn, and the last one stays
    ''' both in the fields and in Keller_Aktiv.
    ''' </summary>
    Private Sub ListView_Keller_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Keller.SelectedIndexChanged
        If ListView_Keller.SelectedItems Is Nothing OrElse ListView_Keller.SelectedItems.Count <= 0 Then Exit Sub

        For Each markItem As ListViewItem In ListView_Keller.SelectedItems
            Try
                Dim Nr, DropNr As Integer
                Nr = 0
                Keller_Aktiv = markItem.Name

                ' The dropdown is rebuilt on every selection, so it lists the constructions as
                ' they are at that moment.
                Auswahl_Keller_Bauteilaufbau.Items.Clear()

                ' Position 0 is "keine Auswahl" with item data 0. Button_Keller_Aendern turns this
                ' into the Bauteil_ID of slot 0, which Variablen_Zuruecksetzen clears.
                Auswahl_Keller_Bauteilaufbau.Items.Add("keine Auswahl")
                SetItemData(Me.Auswahl_Keller_Bauteilaufbau, 0, 0)
                'Bauteilauswahl
                Nr = Nr + 1
                ' Only slots with a nonzero Bauteil_ID are listed, and each list position keeps
                ' its slot number as item data. Example: if slots 1 and 3 are filled and slot 2 is
                ' empty, position 1 maps to slot 1 and position 2 maps to slot 3.
                For i As Integer = 1 To VB_Importbauteil_Anzahl
                    With VB_Importbauteil_Bauteil(i)
                        If .Bauteil_ID <> 0 Then
                            Auswahl_Keller_Bauteilaufbau.Items.Add(.Bezeichnung)
                            SetItemData(Me.Auswahl_Keller_Bauteilaufbau, Nr, i)
                            Nr = Nr + 1
                        End If
                    End With
                Next i
                With VB_Importbauteil_Keller(Keller_Aktiv)
                    Text_Keller_Bezeichnung.Text = .Bezeichnung
                    Text_Keller_Flaeche.Text = .Flaeche

                    ' Finds the slot whose Bauteil_ID matches the wall's Bauteilaufbau. The loop
                    ' has no Exit For, so the last match wins. If nothing matches, DropNr stays 0
                    ' and the dropdown shows "keine Auswahl".
                    DropNr = 0
                    For n As Integer = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(n).Bauteil_ID = .Bauteilaufbau Then DropNr = n
                    Next n

                    'Bauteil
                    Auswahl_Keller_Bauteilaufbau.SelectedIndex = 0
                    ' Turns the slot number back into a list position through the item data. A
                    ' DropNr that points at a slot with Bauteil_ID 0 is never in the list, so
                    ' position 0 stays selected.
                    For d As Integer = 0 To Auswahl_Keller_Bauteilaufbau.Items.Count - 1
                        If GetItemData(Me.Auswahl_Keller_Bauteilaufbau, d) = DropNr Then
                            Auswahl_Keller_Bauteilaufbau.SelectedIndex = d
                        End If
                    Next

                End With

            Catch ex As Exception
                ' Errors are reported per row, so one failing row does not stop the remaining
                ' selected rows.
                MsgBox(ex.Message)
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Writes the editor fields back into the basement wall last selected in ListView_Keller. The
    ''' texts are converted implicitly into the numeric fields, so an area that is not a number
    ''' throws here.
    ''' </summary>
    Private Sub Button_Keller_Aendern_Click(sender As Object, e As EventArgs) Handles Button_Keller_Aendern.Click
        With VB_Importbauteil_Keller(Keller_Aktiv)
            .Bezeichnung = Text_Keller_Bezeichnung.Text
            .Flaeche = Text_Keller_Flaeche.Text

            Dim ListIndex As Integer = 0
            ' The dropdown position is mapped to a slot through item data. The slot's Bauteil_ID
            ' is stored, not the slot number, because the U-value pass matches by Bauteil_ID.
            ListIndex = GetItemData(Me.Auswahl_Keller_Bauteilaufbau, Auswahl_Keller_Bauteilaufbau.SelectedIndex)
            .Bauteilaufbau = VB_Importbauteil_Bauteil(ListIndex).Bauteil_ID
        End With
        Tabellen_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Assigns the construction chosen in the bulk dropdown to every selected basement row at once.
    ''' Unselected rows keep their construction.
    ''' </summary>
    Private Sub Button_Keller_Auswahl_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Keller_Auswahl_zuweisen.Click
        For Each markItem As ListViewItem In ListView_Keller.Items
            If (markItem.Selected) Then
                With VB_Importbauteil_Keller(CSng(markItem.Name))
                    Dim ListIndex As Integer = 0
                    ListIndex = GetItemData(Me.Auswahl_Keller_Bauteilaufbau_zuweisen, Auswahl_Keller_Bauteilaufbau_zuweisen.SelectedIndex)
                    .Bauteilaufbau = VB_Importbauteil_Bauteil(ListIndex).Bauteil_ID
                End With
            End If
        Next

        Tabellen_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Sets Wand_ID of each selected basement row to 0, which excludes the row from the U-value
    ''' pass in the same way as the knee wall button.
    ''' </summary>
    Private Sub Button_Keller_Loeschen_zuweisen_Click(sender As Object, e As EventArgs) Handles Button_Keller_Loeschen_zuweisen.Click
        For Each markItem As ListViewItem In ListView_Keller.Items
            If (markItem.Selected) Then
                With VB_Importbauteil_Keller(CSng(markItem.Name))
                    .Wand_ID = 0
                End With
            End If
        Next

        Tabellen_Aktualisieren()
    End Sub
#Region "Bauteile"

    ''' <summary>
    ''' Maps a construction type number to its translated label. Types 1 to 13 each have their own
    ''' label, and type 2 uses the knee wall label. Any other value, for example 0 or 14, falls back
    ''' to the label of type 1.
    ''' </summary>
    Public Function Funktion_Typ_Name(Typ As Single) As String
        Select Case Typ
            Case 1
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_1)
            Case 2
                Return MySprache(My.Settings.Beschriftung_Abseitenwand)
            Case 3
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_3)
            Case 4
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_4)
            Case 5
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_5)
            Case 6
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_6)
            Case 7
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_7)
            Case 8
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_8)
            Case 9
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_9)
            Case 10
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_10)
            Case 11
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_11)
            Case 12
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_12)
            Case 13
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_13)
            Case Else
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_1)
        End Select
    End Function
    ''' <summary>
    ''' Computes a U-value for every named construction with the external calculator, then passes it
    ''' to each wall, sole, ceiling, roof, knee wall and basement entry that refers to it. The
    ''' constructions are computed first, so the elements receive the new values.
    ''' </summary>
    Private Sub Bauteile_UWert_Berechnen()
        Dim i, n, z As Single

        Dim DLL_UWert As New DLL_6946.Class_UWert

        For z = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Bauteil(z)
                ' A slot with an empty name is unused and keeps its previous UWert.
                If .Bezeichnung <> "" Then
                    ' Clear resets the calculator between constructions, so the layers of the
                    ' previous construction do not carry over.
                    DLL_UWert.Clear()
                    DLL_UWert.VB_Class_RSI = .RSIWert
                    DLL_UWert.VB_Class_RSE = .RSEWert
                    ' The shares of areas 2 to 4 are passed here. The calculator then receives 15
                    ' layers for each of the four areas, as thickness and lambda.
                    DLL_UWert.VB_Class_Anteil(2) = .Prozent(2)
                    DLL_UWert.VB_Class_Anteil(3) = .Prozent(3)
                    DLL_UWert.VB_Class_Anteil(4) = .Prozent(4)
                    For n = 1 To 4
                        For i = 1 To 15
                            DLL_UWert.VB_Class_BT_Dicke(n, i) = .Schichtaufbau(n, i).Dicke
                            DLL_UWert.VB_Class_BT_Lambda(n, i) = .Schichtaufbau(n, i).Lambda
                        Next
                    Next

                    DLL_UWert.UWert_Berechnen()

                    ' FormatNumber rounds to three decimals and returns text, which is converted
                    ' back into the Single field. For example, 0.23456 becomes 0.235.
                    .UWert = FormatNumber(DLL_UWert.VB_UWert, 3)
                End If
            End With

        Next

        ' Each linked element takes the U-value of the first construction whose Bauteil_ID equals
        ' its Bauteilaufbau. Entries with id 0, or with no matching construction, keep their old
        ' U-value. The same lookup is repeated below for each element list.
        For n = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Wand(n)
                If .Wand_ID <> 0 Then
                    For i = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            .UWert = VB_Importbauteil_Bauteil(i).UWert
                            Exit For
                        End If
                    Next
                End If
            End With
        Next

        For n = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Sohle(n)
                If .Sohle_ID <> 0 Then
                    For i = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            .UWert = VB_Importbauteil_Bauteil(i).UWert
                            Exit For
                        End If
                    Next
                End If
            End With
        Next

        For n = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Decke(n)
                If .Decke_ID <> 0 Then
                    For i = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            .UWert = VB_Importbauteil_Bauteil(i).UWert
                            Exit For
                        End If
                    Next
                End If
            End With
        Next

        For n = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Dach(n)
                If .Dach_ID <> 0 Then
                    For i = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            .UWert = VB_Importbauteil_Bauteil(i).UWert
                            Exit For
                        End If
                    Next
                End If
            End With
        Next

        For n = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Abseite(n)
                If .Wand_ID <> 0 Then
                    For i = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            .UWert = VB_Importbauteil_Bauteil(i).UWert
                            Exit For
                        End If
                    Next
                End If
            End With
        Next


        ' Basement walls also use Wand_ID as their empty marker, so rows cleared by
        ' Button_Keller_Loeschen_zuweisen are skipped.
        For n = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Keller(n)
                If .Wand_ID <> 0 Then
                    For i = 1 To VB_Importbauteil_Anzahl
                        If VB_Importbauteil_Bauteil(i).Bauteil_ID = .Bauteilaufbau Then
                            .UWert = VB_Importbauteil_Bauteil(i).UWert
                            Exit For
                        End If
                    Next
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Replaces the active construction with one from a saved file after a yes/no confirmation. The
    ''' confirmation comes before the slot check, so with no active slot the user is still asked,
    ''' but nothing is loaded.
    ''' </summary>
    Private Sub Menue_Bauteil_Austauschen_Click(sender As Object, e As EventArgs) Handles Menue_Bauteil_Austauschen.Click
        Dim Dateiname As Single
        ' The MsgBox result is kept in a Single and compared with vbNo. Any other answer
        ' continues.
        Dateiname = MsgBox("                              " & MySprache(My.Settings.Meldung_Daten_Ueberschreiben) & "                              ", vbYesNo, MySprache(My.Settings.Meldung_Achtung))
        If Dateiname = vbNo Then
            Exit Sub
        End If

        If Bauteil_Aktiv <= 0 Then Exit Sub

        ' The loader writes only the records it reads, so fields and layers that the file lacks
        ' keep their previous values in that slot.
        BauteilLaden_Import(Bauteil_Aktiv)
        Tabellen_Aktualisieren()

    End Sub
    ''' <summary>
    ''' Loads a saved construction into the first slot with an empty name and gives it a fresh id.
    ''' If every slot up to VB_Importbauteil_Anzahl has a name, nothing happens.
    ''' </summary>
    Private Sub Menue_Bauteil_hinzuladen_Click(sender As Object, e As EventArgs) Handles Menue_Bauteil_hinzuladen.Click
        Dim i As Single

        For i = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Bauteil(i)
                If .Bezeichnung = "" Then
                    Bauteil_Aktiv = i

                    BauteilLaden_Import(i)
                    ' Each added construction gets an id one below the previous one, so two
                    ' additions in a row get different ids. The counter lives outside this method
                    ' and keeps its value between calls.
                    ManuelleBauteilNummer -= 1

                    .Bauteil_ID = ManuelleBauteilNummer
                    Tabellen_Aktualisieren()

                    Exit For
                End If
            End With
        Next

    End Sub
    ''' <summary>
    ''' Lets the user pick an RBT file and loads it into slot Nr. Cancelling the dialog leaves the
    ''' slot unchanged.
    ''' </summary>
    Sub BauteilLaden_Import(ByVal Nr As Single)

        Dim Dateidialog As New OpenFileDialog

        Dateidialog.InitialDirectory = VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden
        ' The dialog accepts only existing files and a single selection. RestoreDirectory puts the
        ' working directory back to its earlier value after the dialog closes.
        Dateidialog.CheckFileExists = True

        Dateidialog.CheckPathExists = True
        Dateidialog.DefaultExt = "RBT"
        Dateidialog.DereferenceLinks = True

        Dateidialog.Multiselect = False
        Dateidialog.RestoreDirectory = True
        Dateidialog.ShowHelp = False
        Dateidialog.ShowReadOnly = False
        Dateidialog.ReadOnlyChecked = False
        Dateidialog.ValidateNames = True

        ' The filter label is translated, and the pattern limits the list to *.RBT files.
        Dateidialog.Filter = MySprache(My.Settings.Meldung_RBT_Dateibezeichnung) & "|*.RBT"
        Dateidialog.FilterIndex = 1
        Dateidialog.Title = MySprache(My.Settings.Meldung_Laden_Titel)

        If Dateidialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Bauteilaufbauten_Import_Laden(Dateidialog.FileName, Nr)
        End If

    End Sub
    ''' <summary>
    ''' Reads a saved construction file as a flat sequence of elements and hands each element name
    ''' and its text to the key parser, which writes into slot Nummer. Any exception, whether from
    ''' the file or from a conversion further down, is shown with its stack trace and ends the load.
    ''' Records already read stay in place.
    ''' </summary>
    Public Sub Bauteilaufbauten_Import_Laden(ByVal Datei As String, ByVal Nummer As Single)

        Dim Schluessel, Wert As String
        Schluessel = ""
        Wert = ""
        Try

            If File.Exists(Datei) Then
                Dim rdr As XmlReader

                ' Setting XmlResolver to Nothing stops the reader from resolving external
                ' resources that the file references, such as DTDs.
                rdr = New XmlTextReader(Datei) With {.XmlResolver = Nothing}
                Try
                With rdr
                    Do While .Read()
                        ' The name of the latest start element is remembered, and each non-empty
                        ' text node is dispatched under that name. Elements without text produce
                        ' no record. Text that follows a child element is filed under that child's
                        ' name.
                        Select Case .NodeType
                            Case XmlNodeType.Element
                                If .Name <> "" Then Schluessel = .Name
                            Case XmlNodeType.Text
                                If .Value <> "" Then
                                    Wert = .Value
                                    Datensatz_Bauteilaufbauten_Lesen_Import(Schluessel, Wert, Nummer)
                                End If
                        End Select
                    Loop
                    .Close()
                End With
                Finally
                    ' Finally closes the reader even when a record throws, so the file is not left
                    ' open.
                    rdr.Close()
                End Try

            Else
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Splits an element name into hyphen-separated parts from right to left and passes records
    ''' whose name starts with "RB" on to the construction setters. Example: "RB-1-S2-3-5-x" drops
    ''' "x", then yields LaufendeNr 5, SchichtNr 3, UnterTyp "S2", BauteilNr 1 and the prefix "RB".
    ''' </summary>
    Public Sub Datensatz_Bauteilaufbauten_Lesen_Import(ByVal Schluessel As String, ByVal Wert As String, ByVal Nummer As Single)
        Dim KeyA, KeyB, KeyC, KeyD, KeyE, KeyF As String
        Dim Location As Single

        KeyA = Schluessel

        ' InStrRev returns 0 when there is no hyphen, and the If treats 0 as False, so the whole
        ' string is kept.
        Location = InStrRev(KeyA, "-")
        If Location Then
            KeyB = Microsoft.VisualBasic.Left(KeyA, Location - 1)
        Else
            KeyB = KeyA
        End If

        Location = InStrRev(KeyB, "-")
        ' With no hyphen left, Mid from position 1 returns the whole string. Converting that
        ' string to a Single throws unless it is numeric, which ends the load in
        ' Bauteilaufbauten_Import_Laden.
        KeyC = Mid(KeyB, Location + 1)
        Dim LaufendeNr As Single = KeyC

        Location = InStrRev(KeyB, "-")
        If Location Then
            KeyC = Microsoft.VisualBasic.Left(KeyB, Location - 1)
        Else
            KeyC = KeyB
        End If

        Location = InStrRev(KeyC, "-")
        KeyD = Mid(KeyC, Location + 1)
        Dim SchichtNr As Single = KeyD

        Location = InStrRev(KeyC, "-")
        If Location Then
            KeyD = Microsoft.VisualBasic.Left(KeyC, Location - 1)
        Else
            KeyD = KeyC
        End If

        Location = InStrRev(KeyD, "-")
        KeyE = Mid(KeyD, Location + 1)
        ' UnterTyp stays text, so it can be "00" for header fields or "S1" to "S4" for layer
        ' areas.
        Dim UnterTyp As String = KeyE

        If Location Then
            KeyE = Microsoft.VisualBasic.Left(KeyD, Location - 1)
        Else
            KeyE = KeyD
        End If

        Location = InStrRev(KeyE, "-")
        KeyF = Mid(KeyE, Location + 1)
        ' The record is passed on below with Nummer, the slot chosen by the caller, so the target
        ' slot does not depend on the number inside the file.
        Dim BauteilNr As Single = KeyF
        ' The prefix is the first two characters of what remains after the numbers are cut off.
        KeyF = Microsoft.VisualBasic.Left(KeyE, 2)

        ' Turns ' into < and ´ into > in the value before it is stored.
        Wert = ReplaceX(Wert, False)

        Select Case KeyF
            Case "RB" 'Bauteile
                Datensatz_Lesen_Import_Bauteilaufbauten(Wert, LaufendeNr, SchichtNr, UnterTyp, Nummer)
        End Select

    End Sub
    ''' <summary>
    ''' Routes one record to a construction field. Under "00", LaufendeNr 1 to 20 selects a header
    ''' or climate field. "S1" to "S4" select layer area 1 to 4, with LaufendeNr choosing the field
    ''' and SchichtNr the layer. Unknown subtypes or numbers are ignored, and text that is not a
    ''' number throws when it goes into a number field.
    ''' </summary>
    Private Sub Datensatz_Lesen_Import_Bauteilaufbauten(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        Dim Schicht As Single
        With VB_Importbauteil_Bauteil(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' CBool accepts "True", "False" or numeric text. Any other text
                            ' throws.
                            .Aktiv = CBool(Wert)
                        Case 3
                            .UWert = Wert
                        Case 4
                            .Typ = Wert
                        Case 5
                            .RSIWert = Wert
                        Case 6
                            .RSEWert = Wert
                        Case 7
                            .Prozent(2) = Wert
                        Case 8
                            .Prozent(3) = Wert
                        Case 9
                            .Prozent(4) = Wert
                        Case 10
                            .Bemerkung = Wert
                        Case 11
                            .Klima.Dunst_Temp_Innen = Wert
                        Case 12
                            .Klima.Dunst_Temp_Aussen = Wert
                        Case 13
                            .Klima.Dunst_Feucht_Innen = Wert
                        Case 14
                            .Klima.Dunst_Feucht_Aussen = Wert
                        Case 15
                            .Klima.Dunst_Dauer = Wert
                        Case 16
                            .Klima.Tau_Temp_Innen = Wert
                        Case 17
                            .Klima.Tau_Temp_Aussen = Wert
                        Case 18
                            .Klima.Tau_Feucht_Innen = Wert
                        Case 19
                            .Klima.Tau_Feucht_Aussen = Wert
                        Case 20
                            .Klima.Tau_Dauer = Wert
                    End Select
                Case "S1"
                    Schicht = 1
                    Call Datensatz_Lesen_Bauteilaufbauten_Import_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Schicht, SchichtNr)
                Case "S2"
                    Schicht = 2
                    Call Datensatz_Lesen_Bauteilaufbauten_Import_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Schicht, SchichtNr)
                Case "S3"
                    Schicht = 3
                    Call Datensatz_Lesen_Bauteilaufbauten_Import_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Schicht, SchichtNr)
                Case "S4"
                    Schicht = 4
                    Call Datensatz_Lesen_Bauteilaufbauten_Import_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Schicht, SchichtNr)
            End Select

        End With

    End Sub

#End Region

    ''' <summary>
    ''' Swaps characters in one direction. False turns ' into &lt; and ´ into &gt;, and True turns
    ''' &lt; into ' and &gt; into ´. The result is returned through the function name as an untyped
    ''' value.
    ''' </summary>
    Function ReplaceX(ByVal Wert As String, Richtung As Boolean)
        Select Case Richtung
            Case False
                Wert = Replace(Wert, "'", "<")
                Wert = Replace(Wert, "´", ">")
            Case True
                Wert = Replace(Wert, "<", "'")
                Wert = Replace(Wert, ">", "´")
        End Select
        ReplaceX = Wert
    End Function

    ''' <summary>
    ''' Empties every import list, so entries of an earlier file do not mix with the next one, and
    ''' gives each imported construction its share and layer arrays (four areas, layers 1 to 15).
    ''' </summary>
    Private Sub Variablen_Zuruecksetzen()
        ' Arrays are reference types, so clearing the loop variable clears the shared list itself.
        ' Array.Clear resets each structure to its defaults, which also sets its array fields to
        ' Nothing.
        For Each Liste As Array In New Array() {VB_Importbauteil_Wandsegmente, VB_Importbauteil_Bauteil, VB_Importbauteil_Zone, VB_Importbauteil_Raum,
                                               VB_Importbauteil_Wand, VB_Importbauteil_Fenster, VB_Importbauteil_Sohle, VB_Importbauteil_Decke,
                                               VB_Importbauteil_Dach, VB_Importbauteil_Dachfenster, VB_Importbauteil_Keller, VB_Importbauteil_Abseite}
            Array.Clear(Liste, 0, Liste.Length)
        Next
        ' Recreates Prozent (0 to 4) and Schichtaufbau (0 to 4 by 0 to 15) for slots 0 through
        ' VB_Importbauteil_Anzahl. The clear above left them Nothing, and the setters index into
        ' them.
        For i As Integer = 0 To CInt(VB_Importbauteil_Anzahl)
            ReDim VB_Importbauteil_Bauteil(i).Prozent(4)
            ReDim VB_Importbauteil_Bauteil(i).Schichtaufbau(4, 15)
        Next
    End Sub

    ''' <summary>
    ''' Stores one layer value of an imported construction, in the field order of the saved
    ''' constructions (Material, Dichte, Lambda, CWirk, Dicke, Muster, MueMin, MueMax).
    ''' </summary>
    Private Sub Datensatz_Lesen_Bauteilaufbauten_Import_Schichtaufbau(ByVal Wert As String, ByVal BauteilNr As Single, ByVal LaufendeNr As Single, ByVal Bereich As Single, ByVal SchichtNr As Single)
        ' Area and layer must lie within the bounds created in Variablen_Zuruecksetzen, up to 4
        ' and 15; larger numbers throw. A LaufendeNr outside 1 to 8 is ignored.
        With VB_Importbauteil_Bauteil(BauteilNr).Schichtaufbau(Bereich, SchichtNr)
            Select Case LaufendeNr
                Case 1 : .Material = Wert
                Case 2 : .Dichte = Wert
                Case 3 : .Lambda = Wert
                Case 4 : .CWirk = Wert
                Case 5 : .Dicke = Wert
                Case 6 : .Muster = Wert
                Case 7 : .MueMin = Wert
                Case 8 : .MueMax = Wert
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Books one record of the CAD file. The group records that ArCon_Import_Laden itself creates
    ''' open the entry under the running counter and keep the file's id, and a section stores its
    ''' share. Inside a group, each child element's name and text arrive as Variable and Wert: the
    ''' names below (name, area, uvalue, orientation, ...) are the fields this import takes over.
    ''' A wall is one wall segment; Bauteile_Zusammenfassen sorts the segments into walls, knee
    ''' walls and basement walls. Numbers use a decimal point.
    ''' </summary>
    Private Sub Datensatz_Bauteil_Import(ByVal Gruppierung As String, ByVal Variable As String, ByVal Wert As String, ByVal Zone_ID As Single, ByVal Raum_ID As Single, ByVal Wand_ID As Single, ByVal Element_ID As Single,
                                         ByVal Decke_ID As Single, ByVal Dach_ID As Single, ByVal Bauteilaufbau_ID As Single, ByVal Schichtbereich_ID As Single, ByVal Schicht_ID As Single, ByVal Dachfenster_ID As Single, ByVal Sohle_ID As Single)
        ' Val reads a leading number with a decimal point, stops at the first other character and
        ' gives 0 for plain text; for example, "12.5m" gives 12.5. CLng then rounds halves to the
        ' even number, so "12.5" gives an ID of 12.
        Dim ID As Long = CLng(Val(Wert))
        Dim Zahl As Single = CSng(Val(Wert))
        Select Case Variable
            ' The id cases are checked before Gruppierung, so they apply in every group.
            Case "zoneid" : VB_Importbauteil_Zone(Zone_ID).Zone_ID = ID
            Case "roomid"
                ' The room records the running zone counter, not the zone's file id.
                VB_Importbauteil_Raum(Raum_ID).Raum_ID = ID
                VB_Importbauteil_Raum(Raum_ID).Zone = Zone_ID
            Case "wallid"
                ' A segment's Wand_ID and Wandsegment_ID both receive the file id. Its Raum_ID is
                ' copied from the current room, so room ids must be read before the walls inside
                ' them.
                VB_Importbauteil_Wandsegmente(Wand_ID).Wand_ID = ID
                VB_Importbauteil_Wandsegmente(Wand_ID).Wandsegment_ID = ID
                VB_Importbauteil_Wandsegmente(Wand_ID).Raum_ID = VB_Importbauteil_Raum(Raum_ID).Raum_ID
                VB_Importbauteil_Wandsegmente(Wand_ID).Zone_1 = Zone_ID
            Case "elementid"
                ' Windows take their room and wall segment ids from the entries current at that
                ' moment, which ties each window to the segment read just before it.
                VB_Importbauteil_Fenster(Element_ID).Fenster_ID = ID
                VB_Importbauteil_Fenster(Element_ID).Raum_ID = VB_Importbauteil_Raum(Raum_ID).Raum_ID
                VB_Importbauteil_Fenster(Element_ID).Wandsegment_ID = VB_Importbauteil_Wandsegmente(Wand_ID).Wandsegment_ID
            Case "ceilingid"
                VB_Importbauteil_Decke(Decke_ID).Decke_ID = ID
                VB_Importbauteil_Decke(Decke_ID).Raum_ID = VB_Importbauteil_Raum(Raum_ID).Raum_ID
            Case "roofid" : VB_Importbauteil_Dach(Dach_ID).Dach_ID = ID
            Case "roofwindowid"
                ' Roof windows take the Dach_ID of the current roof entry.
                VB_Importbauteil_Dachfenster(Dachfenster_ID).Fenster_ID = ID
                VB_Importbauteil_Dachfenster(Dachfenster_ID).Dach_ID = VB_Importbauteil_Dach(Dach_ID).Dach_ID
            Case "soleid" : VB_Importbauteil_Sohle(Sohle_ID).Sohle_ID = ID
            Case "Bauteilid"
                ' The raw text is kept as CAD_ID, next to the numeric Bauteil_ID that elements
                ' match through superstructureid.
                VB_Importbauteil_Bauteil(Bauteilaufbau_ID).CAD_ID = Wert
                VB_Importbauteil_Bauteil(Bauteilaufbau_ID).Bauteil_ID = ID
                VB_Importbauteil_Bauteil(Bauteilaufbau_ID).Aktiv = True
            ' Prozent has slots 0 to 4, so a section counter above 4 throws.
            Case "SchichtbereichAnteil" : VB_Importbauteil_Bauteil(Bauteilaufbau_ID).Prozent(Schichtbereich_ID) = Val(Wert)
            Case Else
                Select Case Gruppierung
                    Case "bauteil"
                        With VB_Importbauteil_Bauteil(Bauteilaufbau_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "type" : .Typ = Zahl
                                Case "rsi" : .RSIWert = Zahl
                                Case "rse" : .RSEWert = Zahl
                            End Select
                        End With
                    Case "schicht"
                        ' The position in this list gives the field number used by the layer
                        ' setter; for example, "lambda" at index 2 becomes field 3. Names not in
                        ' the list give 0 and are ignored.
                        Dim Feld() As String = {"material", "density", "lambda", "capacity", "thickness", "pattern", "mumin", "mumax"}
                        Dim Nr As Integer = Array.IndexOf(Feld, Variable) + 1
                        ' Only material is passed as text. The other fields pass the parsed number
                        ' rendered back as text. Section 0 is stored as area 1.
                        If Nr > 0 Then Datensatz_Lesen_Bauteilaufbauten_Import_Schichtaufbau(If(Nr = 1, Wert, CStr(Zahl)), Bauteilaufbau_ID, Nr, Math.Max(Schichtbereich_ID, 1), Schicht_ID)
                    Case "zone"
                        With VB_Importbauteil_Zone(Zone_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                ' "1", or "true" in any letter case, counts as heated. Any other
                                ' text counts as unheated.
                                Case "heated" : .Beheizt = (Wert = "1" Or LCase(Wert) = "true")
                                Case "netarea" : .Nettoflaeche = Zahl
                                Case "grossarea" : .Bruttoflaeche = Zahl
                                Case "netvolume" : .Nettovolumen = Zahl
                                Case "grossvolume" : .Bruttovolumen = Zahl
                            End Select
                        End With
                    Case "room"
                        With VB_Importbauteil_Raum(Raum_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "storey" : .Geschoss = Wert
                                Case "netarea" : .Nettoflaeche = Zahl
                                Case "grossarea" : .Bruttoflaeche = Zahl
                                Case "netvolume" : .Nettovolumen = Zahl
                                Case "grossvolume" : .Bruttovolumen = Zahl
                            End Select
                        End With
                    Case "wall"
                        With VB_Importbauteil_Wandsegmente(Wand_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "area" : .Flaeche = Zahl
                                Case "uvalue" : .UWert = Zahl
                                Case "orientation" : .Himmelsrichtung = Zahl
                                Case "orientationname" : .Himmelsrichtung_Lang = Wert
                                Case "position" : .Aussenbauteil = Zahl
                                Case "walltype" : .Wandtyp = Zahl
                                Case "thickness" : .Dicke = Zahl
                                ' superstructureid is the Bauteil_ID that the U-value pass matches
                                ' against.
                                Case "superstructureid" : .Bauteilaufbau = Zahl
                            End Select
                        End With
                    Case "element"
                        With VB_Importbauteil_Fenster(Element_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "type" : .Typ = Wert
                                Case "width" : .Breite = Zahl
                                Case "height" : .Hoehe = Zahl
                                Case "area" : .Flaeche = Zahl
                                Case "uvalue" : .UWert = Zahl
                                Case "gvalue" : .GWert = Zahl
                            End Select
                        End With
                    Case "ceiling"
                        With VB_Importbauteil_Decke(Decke_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "area" : .Flaeche = Zahl
                                Case "uvalue" : .UWert = Zahl
                                Case "type" : .Typ = Zahl
                                Case "superstructureid" : .Bauteilaufbau = Zahl
                            End Select
                        End With
                    Case "roof"
                        With VB_Importbauteil_Dach(Dach_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "area" : .Flaeche = Zahl
                                Case "uvalue" : .UWert = Zahl
                                ' Roof orientation is kept as raw text because the roof record
                                ' stores it as a string.
                                Case "orientation" : .Himmelsrichtung = Wert
                                Case "orientationname" : .Himmelsrichtung_Lang = Wert
                                Case "angle" : .Neigung = Zahl
                                Case "superstructureid" : .Bauteilaufbau = Zahl
                            End Select
                        End With
                    Case "sole"
                        With VB_Importbauteil_Sohle(Sohle_ID)
                            Select Case Variable
                                Case "name" : .Bezeichnung = Wert
                                Case "area" : .Flaeche = Zahl
                                Case "uvalue" : .UWert = Zahl
                                Case "type" : .Typ = Zahl
                                Case "superstructureid" : .Bauteilaufbau = Zahl
                            End Select
                        End With
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Shows the layer areas of the selected construction, one Glaser diagram per area tab.
    ''' </summary>
    Private Sub ListView_Bauteilaufbau_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Bauteilaufbau.SelectedIndexChanged
        ' Only the first selected item is shown, and its Name holds the slot number.
        If ListView_Bauteilaufbau.SelectedItems.Count = 0 Then Exit Sub
        Bauteil_Aktiv = ListView_Bauteilaufbau.SelectedItems(0).Name
        ' The four controls correspond to areas 1 to 4, in order.
        Dim Grafik() As Glaserdiagramm.GlaserControl = {GlaserControl1, GlaserControl2, GlaserControl3, GlaserControl4}
        With VB_Importbauteil_Bauteil(Bauteil_Aktiv)
            For Bereich As Integer = 1 To 4
                With Grafik(Bereich - 1)
                    ' Clearing before adding keeps layers of the previously shown construction
                    ' from remaining in the diagram.
                    .Clear()
                    .DatenPfad = VB_Version.DatenPfadTemp
                    .RSI = VB_Importbauteil_Bauteil(Bauteil_Aktiv).RSIWert
                    .RSE = VB_Importbauteil_Bauteil(Bauteil_Aktiv).RSEWert
                    .Typ = VB_Importbauteil_Bauteil(Bauteil_Aktiv).Bezeichnung
                    ' j counts only layers that have a material, so gaps close up. For example,
                    ' filled layers 1 and 3 are drawn as 1 and 2.
                    Dim j As Integer = 0
                    For i As Integer = 1 To 15
                        With VB_Importbauteil_Bauteil(Bauteil_Aktiv).Schichtaufbau(Bereich, i)
                            If .Material <> "" Then
                                j += 1
                                Grafik(Bereich - 1).Add(j, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                            End If
                        End With
                    Next
                    .Prozent = VB_Importbauteil_Bauteil(Bauteil_Aktiv).Prozent(Bereich)
                    .Schichtbereich = CStr(Bereich)
                    ' Aktualisieren comes last, so the diagram is drawn with the share and the
                    ' area number already set.
                    .Aktualisieren()
                End With
            Next
        End With
    End Sub


End Class
