' Edits a material catalogue stored as one overview file plus one file per material group in the
' Material folder of the template path. A timer started on load reads the overview and each group
' file into fixed arrays. It then fills the group combo, whose selection event fills the material
' list. Picking a list item copies that material into the detail fields. Saving copies the fields
' back and rewrites every group file that loaded, while the new-material menu entry adds a blank
' material that exists in memory only until saved.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_Baustoff

    ''' <summary>
    ''' Group index taken from the combo's item data, used as the first index of VB_BT and
    ''' VB_BT_Anzahl.
    ''' </summary>
    Private Auswahl_Gruppe As Single
    ''' <summary>
    ''' One-based material index within the current group, matching list position plus one; 0 means
    ''' no material is selected, and saving is then skipped.
    ''' </summary>
    Private Auswahl_Bauteil As Single

    ''' <summary>
    ''' One material record, held in the order in which the group files store its seven fields.
    ''' </summary>
    Structure VarBaustoff

        Dim BEZEICHNUNG As String
        Dim DICHTE As Single
        Dim CWIRK As Single
        Dim Lambda As Single

        ''' <summary>
        ''' Hatch code, compared with the item data of the hatch combo entries rather than with
        ''' their positions.
        ''' </summary>
        Dim Schraffur As Single
        Dim MueMin As Single
        Dim MueMax As Single

    End Structure

    ''' <summary>
    ''' Group names and their file names are read in pairs from the overview file; index 0 to 20 fit
    ''' these arrays.
    ''' </summary>
    Private DB_Materialgruppen(20) As String
    Private DB_MaterialgruppenDatei(20) As String
    ''' <summary>
    ''' Count of groups read from the overview file; it stays 0 when that file's header does not
    ''' match, so no group is listed.
    ''' </summary>
    Private DB_MaterialgruppenAnzahl As Single
    ''' <summary>
    ''' Only groups marked True here are written back, so a group file whose header did not match is
    ''' never overwritten.
    ''' </summary>
    Private DB_MaterialgruppenGeladen(20) As Boolean

    ''' <summary>
    ''' Material count per group, kept as text and converted with CInt wherever it is used.
    ''' </summary>
    Private VB_BT_Anzahl() As String
    ''' <summary>
    ''' Materials are stored at second index 1 up to the group's count; second index 0 is left
    ''' unused.
    ''' </summary>
    Private VB_BT(,) As VarBaustoff

    Sub New()
        MyBase.New()
        InitializeComponent()

        ReDim VB_BT_Anzahl(20)
        ReDim VB_BT(20, 300)

        ' Each hatch label is paired with its code as item data, so combo position and code
        ' differ; for example, position 11 holds code 20.
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_0))
        SetItemData(Combo_Schicht_Schraffur, 0, 0)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_1))
        SetItemData(Combo_Schicht_Schraffur, 1, 1)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_10))
        SetItemData(Combo_Schicht_Schraffur, 2, 10)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_11))
        SetItemData(Combo_Schicht_Schraffur, 3, 11)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_12))
        SetItemData(Combo_Schicht_Schraffur, 4, 12)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_13))
        SetItemData(Combo_Schicht_Schraffur, 5, 13)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_14))
        SetItemData(Combo_Schicht_Schraffur, 6, 14)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_15))
        SetItemData(Combo_Schicht_Schraffur, 7, 15)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_16))
        SetItemData(Combo_Schicht_Schraffur, 8, 16)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_17))
        SetItemData(Combo_Schicht_Schraffur, 9, 17)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_18))
        SetItemData(Combo_Schicht_Schraffur, 10, 18)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_20))
        SetItemData(Combo_Schicht_Schraffur, 11, 20)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_21))
        SetItemData(Combo_Schicht_Schraffur, 12, 21)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_22))
        SetItemData(Combo_Schicht_Schraffur, 13, 22)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_23))
        SetItemData(Combo_Schicht_Schraffur, 14, 23)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_30))
        SetItemData(Combo_Schicht_Schraffur, 15, 30)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_40))
        SetItemData(Combo_Schicht_Schraffur, 16, 40)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_50))
        SetItemData(Combo_Schicht_Schraffur, 17, 50)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_60))
        SetItemData(Combo_Schicht_Schraffur, 18, 60)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_70))
        SetItemData(Combo_Schicht_Schraffur, 19, 70)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_71))
        SetItemData(Combo_Schicht_Schraffur, 20, 71)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_80))
        SetItemData(Combo_Schicht_Schraffur, 21, 80)
        Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_90))
        SetItemData(Combo_Schicht_Schraffur, 22, 90)

        ' Applies the shared look to the form and its three group boxes, then sets every caption
        ' from the settings through MySprache.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Auswahl_Bereich)
        GroupBoxStyle(VB_Version.Optik, Group_Uebersicht_Baustoffe)
        GroupBoxStyle(VB_Version.Optik, Group_Detail_Baustoffe)

        Group_Auswahl_Bereich.Text = MySprache(My.Settings.Beschriftung_Auswahl_Bereich)
        Group_Uebersicht_Baustoffe.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Baustoffe)
        Group_Detail_Baustoffe.Text = MySprache(My.Settings.Beschriftung_Detail_Baustoffe)

        Menu_Neu.Text = MySprache(My.Settings.Beschriftung_Neu)
        Menu_Loeschen.Text = MySprache(My.Settings.Beschriftung_Loeschen)

        Label_Schicht_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Schicht_Dichte.Text = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
        Label_Schicht_Lambda.Text = MySprache(My.Settings.Beschriftung_Lambda)
        Label_Schicht_Diffussionswiderstand.Text = MySprache(My.Settings.Beschriftung_Tabelle_Diffussionswiderstand)
        Label_Schicht_Schraffur.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schraffur)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' These four handlers are wired here, while the others use Handles clauses.
        AddHandler ListView_Baustoffe.SelectedIndexChanged, AddressOf ListView_SelectedIndexChanged
        AddHandler Button_OK.Click, AddressOf Button_OK_Click
        AddHandler Menu_Neu.Click, AddressOf Menu_Neu_Click
        AddHandler Timer1.Tick, AddressOf Timer1_Tick

    End Sub

    Private Sub Form_Allgemeines_Baustoff_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Only the timer is started here; the tick handler does the file reading.
        Me.Timer1.Start()

    End Sub

    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads the overview file and then each group file it names into the arrays, then lists the
    ''' groups in the group combo.
    ''' </summary>
    Private Sub Material_Datein_lesen()

        Dim Version As String = ""
        Dim Name As String = ""

        Try

            Dim Datei_Anzahl As Integer


            ' Channel 1 is closed first so the open cannot fail if it was left open. The file is
            ' opened once only to check its header, then opened again so reading starts from the
            ' top.
            FileClose(1)
            FileOpen(1, VB_Version.DatenPfadVorlagen & "\Material\uebersicht.EnM", OpenMode.Input)
            Input(1, Version)
            FileClose(1)

            If Version = "EnEV-PRO" Then
                FileOpen(2, VB_Version.DatenPfadVorlagen & "\Material\uebersicht.EnM", OpenMode.Input)
                Input(2, Version)
                ' After the header, the overview holds the group count followed by one name and
                ' one file-name pair per group.
                Input(2, DB_MaterialgruppenAnzahl)

                For Datei_Anzahl = 0 To DB_MaterialgruppenAnzahl - 1
                    Input(2, DB_Materialgruppen(Datei_Anzahl))
                    Input(2, DB_MaterialgruppenDatei(Datei_Anzahl))
                Next

                FileClose(2)
            End If


            Dim Datei_Anzahl1 As Integer


            Dim A As Integer
            Dim A1 As Integer

            Dim VB_BT_Anzahl1 As Integer

            For A = 0 To DB_MaterialgruppenAnzahl - 1

                DB_MaterialgruppenGeladen(A) = False
                ' Each group file gets the same two-pass check; if its header does not match, the
                ' group keeps no entries and stays marked as not loaded.
                FileOpen(3, VB_Version.DatenPfadVorlagen & "\Material\" & DB_MaterialgruppenDatei(A), OpenMode.Input)
                Input(3, Version)
                FileClose(3)

                If Version = "EnEV-PRO" Then
                    FileOpen(4, VB_Version.DatenPfadVorlagen & "\Material\" & DB_MaterialgruppenDatei(A), OpenMode.Input)
                    Input(4, Version)
                    Input(4, Name)
                    ' A group file holds the header, a name, the material count, and then seven
                    ' values per material in the order of VarBaustoff.
                    Input(4, VB_BT_Anzahl(A))

                    VB_BT_Anzahl1 = CInt(VB_BT_Anzahl(A))
                    For Datei_Anzahl1 = 1 To VB_BT_Anzahl1

                        Input(4, VB_BT(A, Datei_Anzahl1).BEZEICHNUNG)
                        Input(4, VB_BT(A, Datei_Anzahl1).DICHTE)
                        Input(4, VB_BT(A, Datei_Anzahl1).CWIRK)
                        Input(4, VB_BT(A, Datei_Anzahl1).Lambda)

                        Input(4, VB_BT(A, Datei_Anzahl1).Schraffur)
                        Input(4, VB_BT(A, Datei_Anzahl1).MueMin)
                        Input(4, VB_BT(A, Datei_Anzahl1).MueMax)

                    Next

                    FileClose(4)
                    ' The loaded flag is set only after every entry has been read, so a file that
                    ' fails midway is not rewritten later.
                    DB_MaterialgruppenGeladen(A) = True
                End If
            Next

            For A1 = 0 To DB_MaterialgruppenAnzahl - 1
                Auswahl_Bereich.Items.Add(DB_Materialgruppen(A1))
                ' The item data equals the group's array index, and Auswahl_Bereich_fuellen reads
                ' it back as the group index.
                SetItemData(Auswahl_Bereich, A1, A1)
            Next

            If Auswahl_Bereich.Items.Count > 0 Then
                ' Setting the index raises SelectedIndexChanged, which fills the material list for
                ' the first group.
                Auswahl_Bereich.SelectedIndex = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message & " / " & ex.StackTrace)
        Finally
            ' Channels 2 to 4 are closed here so that an exception thrown during reading leaves no
            ' group file open.
            FileClose(2, 3, 4)
        End Try

    End Sub

    Private Sub Auswahl_Bereich_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Bereich.SelectedIndexChanged

        Try
            Auswahl_Bereich_fuellen()
        Catch ex As Exception
            MsgBox(ex.Message & " / " & ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Rewrites each loaded group file from the arrays in the same layout that
    ''' Material_Datein_lesen reads.
    ''' </summary>
    Private Sub Material_Datein_schreiben()

        Try
            Dim DB_MaterialgruppenIndex As Integer
            Dim Variable_Index As Integer

            For DB_MaterialgruppenIndex = 0 To DB_MaterialgruppenAnzahl - 1
                ' Groups that were not loaded are skipped so that their files on disk stay as they
                ' are.
                If Not DB_MaterialgruppenGeladen(DB_MaterialgruppenIndex) Then
                    Continue For
                End If
                If System.IO.File.Exists(VB_Version.DatenPfadVorlagen & "\Material\" & DB_MaterialgruppenDatei(DB_MaterialgruppenIndex)) Then
                    Kill(VB_Version.DatenPfadVorlagen & "\Material\" & DB_MaterialgruppenDatei(DB_MaterialgruppenIndex))
                End If

                FileClose(1)
                FileOpen(1, VB_Version.DatenPfadVorlagen & "\Material\" & DB_MaterialgruppenDatei(DB_MaterialgruppenIndex), OpenMode.Output)
                WriteLine(1, "EnEV-PRO")
                WriteLine(1, DB_Materialgruppen(DB_MaterialgruppenIndex))
                ' The group name written here comes from the overview list, not from the name read
                ' out of the group file.
                WriteLine(1, CInt(VB_BT_Anzahl(DB_MaterialgruppenIndex)))
                For Variable_Index = 1 To CInt(VB_BT_Anzahl(DB_MaterialgruppenIndex))

                    ' WriteLine writes the seven fields of each entry as delimited values on one
                    ' line, in the order Input reads them back. An exception stops the loop, so
                    ' any later groups are not written.
                    WriteLine(1, VB_BT(DB_MaterialgruppenIndex, Variable_Index).BEZEICHNUNG, VB_BT(DB_MaterialgruppenIndex, Variable_Index).DICHTE, VB_BT(DB_MaterialgruppenIndex, Variable_Index).CWIRK, VB_BT(DB_MaterialgruppenIndex, Variable_Index).Lambda, VB_BT(DB_MaterialgruppenIndex, Variable_Index).Schraffur, VB_BT(DB_MaterialgruppenIndex, Variable_Index).MueMin, VB_BT(DB_MaterialgruppenIndex, Variable_Index).MueMax)

                Next
                FileClose(1)
            Next
        Catch ex As Exception
            MsgBox(ex.Message & " / " & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Resets any non-numeric entry in the numeric detail fields to 0 and moves focus back to that
    ''' field.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Schicht_Dichte.LostFocus, TextBox_Schicht_MueMin.LostFocus, TextBox_Schicht_MueMax.LostFocus, TextBox_Schicht_C.LostFocus, TextBox_Schicht_Lambda.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' The material files are read once the form is shown, so the window appears before the
    ''' files are parsed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        ' The timer is stopped first so the files are read only once.
        Timer1.Stop()
        Material_Datein_lesen()
    End Sub

    ''' <summary>
    ''' Lists the materials of the selected group, entries 1 to its count, in file order.
    ''' </summary>
    Private Sub Auswahl_Bereich_fuellen()
        ' The item data of the selected combo entry gives the group index, which is equal to its
        ' position.
        Auswahl_Gruppe = GetItemData(Auswahl_Bereich, Auswahl_Bereich.SelectedIndex)
        ' Clearing the material index stops a save from writing into the newly chosen group before
        ' a material is picked.
        Auswahl_Bauteil = 0
        With ListView_Baustoffe
            .BeginUpdate()
            ' One full-width column is created on the first fill only; later fills reuse it.
            If .Columns.Count = 0 Then .Columns.Add("", .ClientSize.Width - 4, HorizontalAlignment.Left)
            .Items.Clear()
            ' List position i minus 1 shows entry i; for example, entry 1 becomes item 0.
            For i As Integer = 1 To CInt(VB_BT_Anzahl(CInt(Auswahl_Gruppe)))
                .Items.Add(VB_BT(CInt(Auswahl_Gruppe), i).BEZEICHNUNG)
            Next
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Shows the selected material in the detail fields. The list position plus one is the
    ''' material's index in its group.
    ''' </summary>
    Private Sub ListView_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Deselecting also raises this event with an empty selection, and that case is ignored.
        If ListView_Baustoffe.SelectedIndices.Count = 0 Then Exit Sub
        Auswahl_Bauteil = ListView_Baustoffe.SelectedIndices(0) + 1
        With VB_BT(CInt(Auswahl_Gruppe), CInt(Auswahl_Bauteil))
            TextBox_Schicht_Bezeichnung.Text = .BEZEICHNUNG
            TextBox_Schicht_Dichte.Value = CDec(.DICHTE)
            TextBox_Schicht_C.Value = CDec(.CWIRK)
            TextBox_Schicht_Lambda.Value = CDec(.Lambda)
            TextBox_Schicht_MueMin.Value = CDec(.MueMin)
            TextBox_Schicht_MueMax.Value = CDec(.MueMax)
            ' The hatch code is matched against each entry's item data; code 20 selects position
            ' 11. If no entry matches, the combo keeps its previous selection.
            For i As Integer = 0 To Combo_Schicht_Schraffur.Items.Count - 1
                If GetItemData(Combo_Schicht_Schraffur, i) = .Schraffur Then Combo_Schicht_Schraffur.SelectedIndex = i
            Next
        End With
    End Sub

    ''' <summary>
    ''' Stores the detail fields in the selected material and writes all group files again.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs)
        ' Nothing is stored until a material has been selected in the list.
        If Auswahl_Bauteil < 1 Then Exit Sub
        With VB_BT(CInt(Auswahl_Gruppe), CInt(Auswahl_Bauteil))
            .BEZEICHNUNG = TextBox_Schicht_Bezeichnung.Text
            .DICHTE = CSng(TextBox_Schicht_Dichte.Value)
            .CWIRK = CSng(TextBox_Schicht_C.Value)
            .Lambda = CSng(TextBox_Schicht_Lambda.Value)
            .MueMin = CSng(TextBox_Schicht_MueMin.Value)
            .MueMax = CSng(TextBox_Schicht_MueMax.Value)
            .Schraffur = GetItemData(Combo_Schicht_Schraffur, Combo_Schicht_Schraffur.SelectedIndex)
        End With
        ' All loaded groups are rewritten, not only the group that was edited.
        Material_Datein_schreiben()
        ' Only the edited item's text is updated, so the list keeps its selection and scroll
        ' position.
        ListView_Baustoffe.Items(CInt(Auswahl_Bauteil) - 1).Text = TextBox_Schicht_Bezeichnung.Text
    End Sub

    ''' <summary>
    ''' Appends a material to the selected group and selects it for editing.
    ''' </summary>
    Private Sub Menu_Neu_Click(sender As Object, e As EventArgs)
        Dim Gruppe As Integer = CInt(Auswahl_Gruppe)
        ' The count text is raised by one; for example, "5" becomes 6 and is stored back as "6",
        ' and the new material takes index 6.
        Dim Anzahl As Integer = CInt(VB_BT_Anzahl(Gruppe)) + 1
        VB_BT_Anzahl(Gruppe) = CStr(Anzahl)
        ' The new entry is named after the menu caption and its numeric fields are 0; it reaches
        ' disk only when Button_OK_Click saves.
        VB_BT(Gruppe, Anzahl) = New VarBaustoff With {.BEZEICHNUNG = Menu_Neu.Text}
        Auswahl_Bereich_fuellen()
        ' Refilling the list resets the selection, and selecting the new last item raises the
        ' list's change event, which sets Auswahl_Bauteil and fills the detail fields.
        ListView_Baustoffe.Items(Anzahl - 1).Selected = True
    End Sub

End Class
