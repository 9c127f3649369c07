' Edits one entry of the shared VB_BT_Wintergarten array, chosen by the number passed to the
' constructor, and lists the walls, windows and floor slabs whose Wintergarten field points at
' that entry, together with the entry's monthly result rows. The constructor sets localized
' captions. Load copies the entry's name, active flag and six factors into the text boxes, and OK
' writes them back before closing. Resize and Activated start Timer1, whose tick rebuilds both
' lists' columns from the main window width and refills them from the shared arrays. Sofortbeenden
' decides whether closing asks the user for confirmation.
Option Explicit On 

Imports DLL_Structure.Class_Structure

Public Class Form_Bauteil_Wintergarten_Detail_WB_4108

    ''' <summary>
    ''' Index into VB_BT_Wintergarten, and also the value that each wall, window and slab entry's
    ''' Wintergarten field must equal for that entry to be listed here.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 while the form is open, so OnClosing asks before closing. Both buttons set it to 1
    ''' before calling Close so the question is skipped.
    ''' </summary>
    Private Sofortbeenden As Single = 0

    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Styling is applied by shared helpers keyed on VB_Version.Optik, so the form follows the
        ' program-wide look rather than fixed designer colours.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Every caption comes from MySprache using a key stored in My.Settings, so changing the
        ' language needs no edits here, only different lookup results.
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        'Form
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Bauteile)
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Ergebnisse)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)

        Label_Wintergarten_Energiedurchlassgrad.Text = MySprache(My.Settings.Beschriftung_Energiedurchlassgrad)

        ' Two-part captions are built from two separate lookups joined by a space, e.g. the
        ' reduction factor caption followed by the window caption.
        Label_Abminderungsfaktor_Fenster.Text = MySprache(My.Settings.Beschriftung_Abminderungsfaktor) & " " & MySprache(My.Settings.Beschriftung_Fenster)
        Label_Wintergarten_Verschattung.Text = MySprache(My.Settings.Beschriftung_Verschattung)
        Label_Wintergarten_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_Sonnenschutz)
        Label_Wintergarten_Rahmenanteil.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Label_Abminderungsfaktor_Sohle.Text = MySprache(My.Settings.Beschriftung_Abminderungsfaktor) & " " & MySprache(My.Settings.Beschriftung_Sohle)
        Label_Wintergarten_Fx.Text = MySprache(My.Settings.Beschriftung_Faktor_Fx)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    ''' <summary>
    ''' Fills the controls from the selected array entry. Button_OK_Click writes the same six factor
    ''' fields back, so any field added here must also be added there.
    ''' </summary>
    Private Sub Form_Bauteil_Wintergarten_Detail_WB_4108_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Form Variablen
        With VB_BT_Wintergarten(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            Text_Wintergarten_Verschattung.Text = .Faktor_F_S_e
            Text_Wintergarten_Sonnenschutz.Text = .Faktor_F_C_e
            Text_Wintergarten_Rahmenanteil.Text = .Faktor_F_F_e
            ' The Strahlungseinfall box is bound to Faktor_F_W_e. Button_OK_Click uses the same
            ' pairing.
            Text_Wintergarten_Strahlungseinfall.Text = .Faktor_F_W_e
            Text_Wintergarten_Energiedurchlassgrad.Text = .Faktor_g_e
            Text_Wintergarten_Fx.Text = .Faktor_F_x
        End With
    End Sub

    ''' <summary>
    ''' Resizing only starts the timer. The column widths, which depend on VB_Version.MDI_Breite,
    ''' are rebuilt later in Timer1_Tick.
    ''' </summary>
    Private Sub Form_Bauteil_Wintergarten_Detail_4108_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Timer1.Start()
    End Sub

    Private Sub Form_Bauteil_Wintergarten_Detail_4108_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Stopping the timer first makes each Start produce a single rebuild instead of one on every
    ''' interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ListView_Abmessung()
    End Sub

    ''' <summary>
    ''' Saves the edits into the shared entry and closes without the confirmation question.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' An empty name is refused before anything is written. The focus goes back to the name
            ' box so the user can type it.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()

                Exit Sub
            End If

            ' The form is hidden before writing back and shown again only if writing fails.
            Me.Visible = False

            'Form Variablen
            With VB_BT_Wintergarten(VB_Nummer_Bauteil)
                ' Fields are assigned one at a time. If a conversion throws partway, for example
                ' non-numeric text assigned to a numeric field, the fields already assigned keep
                ' their new values.
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                'Energetische
                .Faktor_F_S_e = Text_Wintergarten_Verschattung.Text
                .Faktor_F_C_e = Text_Wintergarten_Sonnenschutz.Text
                .Faktor_F_F_e = Text_Wintergarten_Rahmenanteil.Text
                .Faktor_F_W_e = Text_Wintergarten_Strahlungseinfall.Text
                .Faktor_g_e = Text_Wintergarten_Energiedurchlassgrad.Text
                .Faktor_F_x = Text_Wintergarten_Fx.Text
            End With
        Catch ex As Exception
            ' On failure the message is shown, the form becomes visible again and stays open, and
            ' Sofortbeenden remains 0.
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' Set before Close so OnClosing skips the question. formschliessen is then called here
        ' rather than in OnClosing, so it runs once on this path.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Nothing is written back, so any edits made since Load are discarded.
        Me.Visible = False

        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The base handler runs first, then the question is asked only for closes not started by the
    ''' buttons, such as the window's close box.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        If Sofortbeenden = 0 Then
            Dim Antwort As Single
            ' The MsgBox result is kept in a Single and compared with MsgBoxResult.No through
            ' implicit conversion.
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort = MsgBoxResult.No Then
                e.Cancel = True
                ' Answering No cancels the close and shows the form again. Answering Yes lets it
                ' close after formschliessen.
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recreates the columns and groups of both lists, then refills them. The groups must exist
    ''' before the refill because each item is assigned to a group by index.
    ''' </summary>
    Private Sub ListView_Abmessung()
        'Bauteilliste
        With ListView_Bauteile
            .BeginUpdate()
            With .Columns
                .Clear()
                .Add("Nr.", 30, HorizontalAlignment.Center)
                ' The name column takes whatever width remains. For example, with MDI_Breite 1200
                ' it gets 1200 - 510 - 15 = 675 pixels.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), CType(VB_Version.MDI_Breite - 510 - 15, Integer), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_GWert), 80, HorizontalAlignment.Center)
                .Add("Fx", 80, HorizontalAlignment.Center)
            End With

            With .Groups
                .Clear()
                ' Groups are addressed by position, not key: 0 walls, 1 windows to the
                ' Wintergarten, 2 windows to outside air, 3 floor slab. ListView_Aktualisieren
                ' uses these indexes.
                .Add("Key2", MySprache(My.Settings.Beschriftung_Wand))
                .Add("Key3", MySprache(My.Settings.Beschriftung_Fenster_Wintergarten))
                .Add("Key3", MySprache(My.Settings.Beschriftung_Fenster_Aussenluft))
                .Add("Key4", MySprache(My.Settings.Beschriftung_Sohle))
            End With

            .EndUpdate()
        End With

        'Liste aktualisieren
        ListView_Aktualisieren()

        'Ergebnisse
        With ListView_Ergebnisse
            With .Columns
                .Clear()
                ' The label column width follows the main window. For example, with MDI_Breite
                ' 1200 it is 450, next to thirteen 50-pixel value columns.
                .Add("" _
                     , (CType(VB_Version.MDI_Breite - (750), Integer)), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jan), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Feb), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Apr), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mai), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jun), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jul), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Aug), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Sep), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Okt), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Nov), 50, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Dez), 50, HorizontalAlignment.Right)
            End With

            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Ergebnisse))
            End With
        End With

        ListView_Ergebnisse_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Rebuilds the component list from the shared VB_BT_Wand, VB_BT_Fenster and VB_BT_Sohle
    ''' arrays. Any exception ends the refill without a message.
    ''' </summary>
    Private Sub ListView_Aktualisieren()
        Try
            Dim Gruppe As Single

            ' The items are removed while iterating a copied array, so removal does not change the
            ' collection being enumerated.
            ListView_Bauteile.BeginUpdate()

            'Löschen
            For Each Element As ListViewItem In ListView_Bauteile.Items.Cast(Of ListViewItem)().ToArray()
                Element.Remove()
            Next

            'Wanddaten ----------------------------------------------------------------------------------
            Gruppe = 0 'Wand
            ' The arrays are walked from index 1 to their counts. Entries with an empty
            ' Bezeichnung are skipped as unused slots.
            For i As Single = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    If (.Bezeichnung <> "") Then
                        If (.Wintergarten = VB_Nummer_Bauteil) Then
                            Select Case .Nutzungsart
                                ' Walls with Nutzungsart 0 to 2 are not listed. Walls with 3 to 5
                                ' are listed with their net area, e.g. Flaeche 12.5 and
                                ' Abzugsflaeche 2.0 show as 10.50.
                                Case 0, 1, 2
                                Case 3, 4, 5
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(i, .Bezeichnung, .Himmelsrichtung_Lang, (.Flaeche - .Abzugsflaeche), .UWert, 0, .FX, Gruppe))
                            End Select
                        End If
                    End If
                End With
            Next

            'Fensterdaten -------------------------------------------------------------------------------
            For i As Single = 1 To VB_Anzahl_BT_Fenster
                With VB_BT_Fenster(i)
                    If (.Bezeichnung <> "") Then
                        If (.Wintergarten = VB_Nummer_Bauteil) Then
                            Select Case .Nutzungsart
                                Case 0 'Gesamt
                                ' Windows with Nutzungsart 1 to 3 go to group 1 and those with 4
                                ' go to group 2. Gruppe is set for each window because both cases
                                ' share the loop.
                                Case 1, 2, 3
                                    Gruppe = 1
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(i, .Bezeichnung, .Himmelsrichtung_Lang, (.Flaeche), .UWert_Gesamt, .GWert_Gesamt, .FX, Gruppe))
                                Case 4 'Wintergarten
                                    Gruppe = 2
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(i, .Bezeichnung, .Himmelsrichtung_Lang, (.Flaeche), .UWert_Gesamt, .GWert_Gesamt, .FX, Gruppe))
                            End Select
                        End If
                    End If
                End With
            Next

            'Bodenplattendaten -------------------------------------------------------------------------
            Gruppe = 3 'Bodenplatte
            For i As Single = 1 To VB_Anzahl_BT_Sohle
                With VB_BT_Sohle(i)
                    If (.Bezeichnung <> "") Then
                        If (.Wintergarten = VB_Nummer_Bauteil) Then
                            Select Case .Nutzungsart
                                ' Only slabs with Nutzungsart 6 are listed. They have no
                                ' orientation text, and a G value of 0 leaves their g column
                                ' blank.
                                Case 0, 1, 2, 3, 4, 5
                                Case 6 'Bodenplatte
                                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(i, .Bezeichnung, "", (.Flaeche - .Abzugsflaeche), .UWert, 0, .FX, Gruppe))
                            End Select
                        End If
                    End If
                End With
            Next

            ListView_Bauteile.EndUpdate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the result list and adds one row per orientation, then Qsi, then Qs_Gesamt, all from
    ''' the selected entry, with one decimal place and in group 0.
    ''' </summary>
    Private Sub ListView_Ergebnisse_Aktualisieren()
        ListView_Ergebnisse.BeginUpdate()

        'Löschen
        For Each Element As ListViewItem In ListView_Ergebnisse.Items.Cast(Of ListViewItem)().ToArray()
            Element.Remove()
        Next

        ' The Tag strings such as "Qsd-N" identify each row independently of the translated row
        ' text.
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Nord), "Qsd-N" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Nord _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Nord_West), "Qsd-NW" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Nord_West _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_West), "Qsd-W" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_West _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Sued_West), "Qsd-SW" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Sued_West _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Sued), "Qsd-S" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Sued _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Sued_Ost), "Qsd-SO" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Sued_Ost _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Ost), "Qsd-O" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Ost _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsd - " & MySprache(My.Settings.HR_Nord_Ost), "Qsd-NO" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsd_Nord_Ost _
                                                              , 1, 0))
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, "Qsi", "Qsi" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qsi _
                                                              , 1, 0))

        'Gesamt
        ListView_Ergebnisse.Items.Add(ListViewItem_Ergebnisse(ListView_Ergebnisse, MySprache(My.Settings.Beschriftung_Ergebnisse), "Gewinn" _
                                                              , VB_BT_Wintergarten(VB_Nummer_Bauteil).Qs_Gesamt _
                                                              , 1, 0))

        ListView_Ergebnisse.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds one component row: number, name, orientation, area with two decimals, then U, g and
    ''' Fx values. Gruppe selects the group by its position in ListView_Bauteile.Groups.
    ''' </summary>
    Public Function ListViewItem_Bauteile(ByVal Nr As Integer, ByVal Bezeichnung As String _
                               , ByVal Himmelsrichtung As String _
                               , ByVal Flaeche As Single, ByVal U_Wert As Single, ByVal G_Wert As Single, ByVal Fx As Single _
                               , ByVal Gruppe As Integer) As ListViewItem

        Dim Eintrag As New ListViewItem

        ' The number is converted to text implicitly. Callers pass a Single loop index that is
        ' converted to Integer on the way in.
        Eintrag.Text = Nr

        With Eintrag.SubItems
            .Add(Bezeichnung)

            'Himmelsrichtung
            .Add(Himmelsrichtung)

            'Fläche
            .Add(FormatNumber(Flaeche, 2))

            'U-Wert
            If U_Wert > 0 Then
                ' A value of zero or less gives an empty cell instead of "0.00". The area is
                ' always shown, even when it is zero.
                .Add(FormatNumber(U_Wert, 2))
            Else
                .Add("")
            End If

            'G-Wert
            If G_Wert > 0 Then
                .Add(FormatNumber(G_Wert, 2))
            Else
                .Add("")
            End If

            'F_x
            If Fx > 0 Then
                .Add(FormatNumber(Fx, 2))
            Else
                .Add("")
            End If
        End With

        Eintrag.Tag = Me.Tag
        ' The index must be within the groups created in ListView_Abmessung, which are 0 to 3.
        Eintrag.Group = ListView_Bauteile.Groups(Gruppe)

        Return Eintrag
    End Function

    ''' <summary>
    ''' Builds one result row: the label, then the yearly value and the twelve monthly values of
    ''' VarErgebnisse, each formatted with Kommastelle decimals.
    ''' </summary>
    Public Function ListViewItem_Ergebnisse(ByVal Listview As ListView, ByVal Text As String, ByVal Tag As String _
                               , ByVal Werte As VarErgebnisse, ByVal Kommastelle As Integer _
                               , ByVal Gruppe As Integer) As ListViewItem

        Dim Eintrag As New ListViewItem

        Eintrag.Text = Text

        With Eintrag.SubItems
            ' FormatNumber rounds to the requested decimals using the current culture. For
            ' example, 123.456 with Kommastelle 1 shows as 123.5.
            .Add(FormatNumber(Werte.Jahr, Kommastelle))
            .Add(FormatNumber(Werte.Januar, Kommastelle))
            .Add(FormatNumber(Werte.Februar, Kommastelle))
            .Add(FormatNumber(Werte.Maerz, Kommastelle))
            .Add(FormatNumber(Werte.April, Kommastelle))
            .Add(FormatNumber(Werte.Mai, Kommastelle))
            .Add(FormatNumber(Werte.Juni, Kommastelle))
            .Add(FormatNumber(Werte.Juli, Kommastelle))
            .Add(FormatNumber(Werte.August, Kommastelle))
            .Add(FormatNumber(Werte.September, Kommastelle))
            .Add(FormatNumber(Werte.Oktober, Kommastelle))
            .Add(FormatNumber(Werte.November, Kommastelle))
            .Add(FormatNumber(Werte.Dezember, Kommastelle))
        End With

        Eintrag.Tag = Tag
        ' The group index is looked up in ListView_Ergebnisse, which holds only the single group
        ' at index 0.
        Eintrag.Group = ListView_Ergebnisse.Groups(Gruppe)

        Return Eintrag
    End Function

    ''' <summary>
    ''' Only the name box is wired to this handler, so entering it selects its whole text.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)
        'Text im Text Fenster auswählen
        Try
            ' The call is late-bound on Object. A sender without a Select(start, length) method
            ' throws, and the error is swallowed.
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub
End Class
