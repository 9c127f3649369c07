''' <summary>
''' Edits one investment-cost entry, VB_EB_Investitionskosten(VB_Nummer_Bauteil), next to a
''' two-level catalog read from LB.xml and Position.xml under the template data path. The
''' constructor stores the index and sets the captions. Load copies the entry into the controls,
''' parses both XML files into the LB and Position arrays, and then fills the area tree, which fills
''' the position tree for area 0. Clicking an area node refills the position tree with the positions
''' whose LB field equals that node's index. OK writes the name, active flag and additional quantity
''' back into the shared entry; OK and Abbrechen set Sofortbeenden so OnClosing closes without
''' asking, while any other close asks first.
''' </summary>
Public Class Form_Energieberatung_Investitionskosten_Detail
    ''' <summary>
    ''' Index into the shared VB_EB_Investitionskosten array, set once in the constructor and used
    ''' by Load and OK.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 until OK or Abbrechen sets it to 1 just before Close; OnClosing asks for
    ''' confirmation only while it is still 0.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

#Region " Deklarationen"

    ''' <summary>
    ''' One catalog area as filled by LB_Lesen, which sets only Bezeichnung, GuidID and Aktiv; Aktiv
    ''' = 1 together with a non-empty Bezeichnung puts it in the area tree.
    ''' </summary>
    Structure VarLB
        Public Bezeichnung As String
        Public GuidID As String
        Public Aktiv As Single
        Public Favorit As Single
        Public Anzahl_DB_Positionen As Single
    End Structure

    ''' <summary>
    ''' Indices 0 to 1000; LB_Laden stores the first LBTyp element at index 0, and an area tree
    ''' node's Name is its index in this array.
    ''' </summary>
    Public LB(1000) As VarLB

    ''' <summary>
    ''' One catalog position; its LB field holds the index of the area it belongs to and is matched
    ''' in Auswahl_Datenbank_fuellen.
    ''' </summary>
    Structure VarPosition
        Public GuidID As String
        Public Aktiv As Single
        Public Favorit As Single
        Public Bezeichnung As String
        Public Kurztext As String
        Public Langtext As String
        Public LB As Single
        Public Einheit As String
        Public Kosten As Single
        Public Kosten_min As Single
        Public Kosten_max As Single
        Public DIN276 As Single
    End Structure

    ''' <summary>
    ''' Indices 0 to 10000; Position_Laden stores the first MatTyp element at index 1, which matches
    ''' the loop from 1 in Auswahl_Datenbank_fuellen.
    ''' </summary>
    Public Position(10000) As VarPosition

#End Region
    ''' <summary>
    ''' Takes the index of the entry to edit, applies the shared visual style and sets the captions
    ''' through MySprache from keys in My.Settings; no data is read until Load.
    ''' </summary>
    Public Sub New(ByVal Nummer_Bauteil As Single)
        InitializeComponent()

        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Menge)

        VB_Nummer_Bauteil = Nummer_Bauteil

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        UltraTabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)

        Frame_Menge.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Menge_Bauteil.Text = MySprache(My.Settings.Beschriftung_Menge_Bauteil)
        Label_Menge_Zusatz.Text = MySprache(My.Settings.Beschriftung_Menge_Zusatz)
        Label_Menge_Gesamt.Text = MySprache(My.Settings.Beschriftung_Menge_Gesamt)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    Private Sub Form_Energieberatung_Investitionskosten_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Menge_Zusatz is formatted with -1 digits after the decimal, which uses the regional
        ' default number of decimals.
        With VB_EB_Investitionskosten(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            Text_Menge_Bauteil.Text = .Menge_Bauteile
            FormelControl_Menge.Wert = FormatNumber(.Menge_Zusatz, -1)
            FormelControl_Menge.Formel = .Menge_Zusatz_Formel
            Text_Menge_Gesamt.Text = .Menge_Gesamt
        End With

        ' Both arrays must be loaded before LB_Tree_fuellen, because it ends by filling the
        ' position tree for area 0 from Position.
        LB_Laden()
        Position_Laden()
        LB_Tree_fuellen()

    End Sub
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try
            ' An empty name keeps the window open, since Sofortbeenden stays 0 and nothing is
            ' written.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Me.Text_Bezeichnung.Select()
                Exit Sub
            End If

            Me.Visible = False

            ' Only the name, active flag and additional quantity with its formula are written back
            ' to the shared entry.
            With VB_EB_Investitionskosten(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Menge_Zusatz = FormelControl_Menge.Wert
                .Menge_Zusatz_Formel = FormelControl_Menge.Formel
            End With

        Catch ex As Exception

        End Try

        ' Reached even when the write-back threw, because that exception is swallowed; the flag is
        ' set before Close so OnClosing skips the prompt.
        Sofortbeenden = 1
        Modul_Form_geoeffnet.formschliessen(Name)
        Me.Close()

    End Sub
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        Modul_Form_geoeffnet.formschliessen(Name)
        Me.Close()
    End Sub

    Protected Overloads Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        ' The base handler runs first, so Closing subscribers see e before the prompt may set
        ' Cancel.
        MyBase.OnClosing(e)

        ' Still 0 unless OK or Abbrechen ran, so every other close path asks first.
        If Sofortbeenden = 0 Then
            Dim antwort As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' On No, the close is cancelled and the window, hidden by OK or Abbrechen, is shown
            ' again.
            If antwort = MsgBoxResult.No Then
                e.Cancel = True
                Me.Visible = True
            Else
                ' On Yes the form is unregistered the same way the two buttons do it before
                ' closing.
                Modul_Form_geoeffnet.formschliessen(Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the total whenever focus enters the formula control, the name box or either
    ''' button, so the shown total is current before saving.
    ''' </summary>
    Private Sub FormelControl_Menge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormelControl_Menge.GotFocus, Text_Bezeichnung.GotFocus, Button_OK.GotFocus, Button_Abbrechen.GotFocus
        Call Berechnen()
    End Sub
    Private Sub Text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormelControl_Menge.LostFocus, Text_Menge_Bauteil.LostFocus
        Call Berechnen()
    End Sub
    ''' <summary>
    ''' Builds the total from the component count text and the formula control's value; it reads
    ''' only the controls, not the stored entry.
    ''' </summary>
    Private Sub Berechnen()
        With VB_EB_Investitionskosten(VB_Nummer_Bauteil)
            Text_Menge_Gesamt.Text = Text_Menge_Bauteil.Text + FormelControl_Menge.Wert
        End With
    End Sub

    ''' <summary>
    ''' Streams LB.xml: each LBTyp element starts a new area, any other element name becomes the
    ''' current field, and each non-empty text node is passed to LB_Lesen with both.
    ''' </summary>
    Private Sub LB_Laden()

        ' Starts at -1, so for <LBTyp><Bezeichnung>A</Bezeichnung></LBTyp> the text lands in
        ' LB(0).Bezeichnung.
        Dim Anzahl As Single = -1
        Dim Level As String = ""
        Dim Wert As String = ""

        Dim Dateiname As String = VB_Version.DatenPfadVorlagen & "\Daten\LB.xml"

        Try

            ' With no XmlResolver, external DTDs or entities referenced by the file are not
            ' fetched.
            Dim reader As System.Xml.XmlReader = New System.Xml.XmlTextReader(Dateiname) With {.XmlResolver = Nothing}

            With reader

                While .Read

                    Select Case .NodeType
                        Case Xml.XmlNodeType.Element
                            If .Name = "LBTyp" Then
                                Anzahl = Anzahl + 1
                            Else
                                If .Name <> "" Then
                                    Level = .Name
                                End If
                            End If

                        Case Xml.XmlNodeType.Text
                            If .Value <> "" Then
                                Wert = .Value
                                LB_Lesen(Anzahl, Level, Wert)
                            End If

                    End Select
                End While

                .Close()

            End With
        Catch ex As Exception
            ' A missing or malformed file shows the message and keeps the areas read so far; the
            ' form still opens.
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Unknown field names are ignored and Aktiv is converted from text to Single; text before the
    ''' first LBTyp gives index -1, which throws and is shown as a message.
    ''' </summary>
    Private Sub LB_Lesen(ByVal Nr As Single, ByVal Typ As String, ByVal Wert As String)

        Try

            With LB(Nr)

                Select Case Typ

                    Case "Bezeichnung" : .Bezeichnung = Wert
                    Case "GuidID" : .GuidID = Wert
                    Case "Aktiv" : .Aktiv = Wert
                End Select
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Position_Laden()

        Try

            ' Starts at 0, so the first MatTyp goes to Position(1); text before any MatTyp would
            ' land in Position(0).
            Dim Anzahl As Single = 0
            Dim Level As String = ""
            Dim Wert As String = ""

            Dim Dateiname As String = VB_Version.DatenPfadVorlagen & "\Daten\Position.xml"

            Dim reader As System.Xml.XmlReader = New System.Xml.XmlTextReader(Dateiname) With {.XmlResolver = Nothing}

            With reader

                While .Read

                    Select Case .NodeType
                        Case Xml.XmlNodeType.Element
                            If .Name = "MatTyp" Then
                                Anzahl = Anzahl + 1
                            Else
                                If .Name <> "" Then
                                    Level = .Name
                                End If
                            End If

                        Case Xml.XmlNodeType.Text
                            If .Value <> "" Then
                                Wert = .Value
                                Position_Lesen(Anzahl, Level, Wert)
                            End If

                    End Select
                End While

                .Close()

            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub Position_Lesen(ByVal Nr As Single, ByVal Typ As String, ByVal Wert As String)

        Try

            ' Under culture LCID 2055 commas become dots before the numeric fields are converted;
            ' the replacement applies to every field, text fields included.
            Select Case My.Application.Culture.LCID
                Case 2055
                    Wert = Replace(Wert, ",", ".")
                Case Else
                    Wert = Wert
            End Select

            ' æ and ç in the file are turned into < and > in every field.
            Wert = Replace(Wert, "æ", "<")
            Wert = Replace(Wert, "ç", ">")

            ' Numeric fields (Aktiv, LB, Favorit, Kosten, Kosten_min, Kosten_max, DIN276) are
            ' converted implicitly from text; a value that does not parse throws and is reported
            ' for that field only, leaving the rest of the position intact.
            With Position(Nr)

                Select Case Typ
                    Case "GuidID" : .GuidID = Wert
                    Case "Aktiv" : .Aktiv = Wert
                    Case "Bezeichnung" : .Bezeichnung = Wert
                    Case "Kurztext" : .Kurztext = Wert
                    Case "Langtext" : .Langtext = Wert
                    Case "Einheit" : .Einheit = Wert
                    Case "LB" : .LB = Wert
                    Case "Favorit" : .Favorit = Wert
                    Case "Kosten" : .Kosten = Wert
                    Case "Kosten_min" : .Kosten_min = Wert
                    Case "Kosten_max" : .Kosten_max = Wert
                    Case "DIN276" : .DIN276 = Wert
                End Select
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one root node per active, named area, keyed by its index so the node click can recover
    ''' it; Tag ends as the last index added.
    ''' </summary>
    Private Sub LB_Tree_fuellen()

        Dim Z As Integer
        Dim DB_Font As New Font("Arial", 8, FontStyle.Regular)

        TreeView_Datenbank_Bereich.Font = DB_Font

        TreeView_Datenbank_Bereich.Nodes.Clear()

        For Z = 0 To 1000

            If LB(Z).Aktiv = 1 Then

                If LB(Z).Bezeichnung <> "" Then
                    TreeView_Datenbank_Bereich.Nodes.Add(Z.ToString, LB(Z).Bezeichnung)
                    TreeView_Datenbank_Bereich.Tag = Z
                End If

            End If

        Next

        ' Area 0 is listed by default, even when it is inactive or has no node in the tree.
        Auswahl_Datenbank_fuellen(0)

    End Sub
    Private Sub TreeView_Datenbank_Bereich_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Datenbank_Bereich.NodeMouseClick
        Try
            ' The node key is the area index as text; a parse failure is silently ignored.
            Dim LB_Nummer As Single = CInt(e.Node.Name)
            Call Auswahl_Datenbank_fuellen(LB_Nummer)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the position tree with every active, named position whose LB equals the given area,
    ''' in index order and keyed by position index; Tag ends at the last one added. For example,
    ''' with LB = 3, Position(7) is listed if its Aktiv is 1, its LB is 3 and its Bezeichnung is
    ''' set.
    ''' </summary>
    Private Sub Auswahl_Datenbank_fuellen(ByVal LB As Integer)

        Dim Z As Integer
        Dim DB_Font As New Font("Arial", 8, FontStyle.Regular)

        Me.TreeView_Datenbank_Detail.Font = DB_Font
        Me.TreeView_Datenbank_Detail.Nodes.Clear()

        For Z = 1 To 10000

            If Position(Z).Aktiv = 1 Then

                If Position(Z).LB = LB Then
                    If Position(Z).Bezeichnung <> "" Then
                        Me.TreeView_Datenbank_Detail.Nodes.Add(Z.ToString, Position(Z).Bezeichnung)
                        Me.TreeView_Datenbank_Detail.Tag = Z
                    End If
                End If

            End If

        Next

    End Sub

    Private Sub TreeView_Datenbank_Detail_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView_Datenbank_Detail.KeyDown, TreeView_Datenbank_Detail.KeyUp

    End Sub
    Private Sub TreeView_Datenbank_Detail_Auswahl(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_Datenbank_Detail.NodeMouseClick

    End Sub

    Private Sub Datenbank_Selektieren(ByVal Nummer As Integer)

    End Sub

End Class
