' Edits one ventilation system record: the entry of VB_Wohnungslueftung at the index passed to the
' constructor. The constructor styles the form, fills the combo boxes with translated captions,
' and attaches a numeric code to each item through SetItemData. Load then selects the items whose
' codes match the stored record. The OK handler reads the codes back with GetItemData and writes
' them into the same record. Choosing a system type shows the detail group and enables the inputs
' that type uses, and the Sofortbeenden flag tells OnClosing whether a button already ended the
' form or the user must confirm closing.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6
Public Class Form_Anlage_Wohnungslueftung_Detail
    ''' <summary>
    ''' Index of the edited record in VB_Wohnungslueftung, set once in the constructor and used by
    ''' both Load and OK.
    ''' </summary>
    Dim VB_Nummer_Anlage As Single
    ''' <summary>
    ''' Stays 0 until OK or Cancel sets it to 1; while it is 0, OnClosing asks the user before the
    ''' window may close.
    ''' </summary>
    Dim Sofortbeenden As Single = 0
    ''' <summary>
    ''' Must run before Load, because Load matches the stored codes against the items added here.
    ''' Item positions and codes differ, so later code always goes through GetItemData rather than
    ''' the list index.
    ''' </summary>
    Public Sub New(ByVal Nummer_Anlage As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Group_Anlage_1)
        VB_Nummer_Anlage = Nummer_Anlage
        Dim i As Integer

        Auswahl_WLA_Anlagentyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_1))
        ' The counter holds the position of the item just added: codes 1, 4 and 5 sit at positions
        ' 0, 1 and 2, so a stored type 4 is shown as the second entry.
        i = 0
        SetItemData(Auswahl_WLA_Anlagentyp, i, 1)
        i = i + 1
        Auswahl_WLA_Anlagentyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_4))
        SetItemData(Auswahl_WLA_Anlagentyp, i, 4)
        i = i + 1
        Auswahl_WLA_Anlagentyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_5))
        SetItemData(Auswahl_WLA_Anlagentyp, i, 5)

        ' The fan type and operating mode choices depend on the energy law setting. For a value
        ' not listed, both lists stay empty, so Load selects nothing there and OK leaves the
        ' stored codes as they were.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 5, 6, 8, 10, 12
                Auswahl_WLA_1_Ventilatortyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_AC))
                SetItemData(Auswahl_WLA_1_Ventilatortyp, 0, 1)
                Auswahl_WLA_1_Ventilatortyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_DC))
                SetItemData(Auswahl_WLA_1_Ventilatortyp, 1, 2)

                Auswahl_WLA_1_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_1))
                SetItemData(Auswahl_WLA_1_Betriebsart, 0, 1)
                Auswahl_WLA_1_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_2))
                SetItemData(Auswahl_WLA_1_Betriebsart, 1, 2)
            ' A third mode is inserted in the middle here, so position 1 holds code 3 and code 2
            ' moves to position 2; a stored mode 2 is therefore selected at index 2, not 1.
            Case 14
                Auswahl_WLA_1_Ventilatortyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_AC))
                SetItemData(Auswahl_WLA_1_Ventilatortyp, 0, 1)
                Auswahl_WLA_1_Ventilatortyp.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_DC))
                SetItemData(Auswahl_WLA_1_Ventilatortyp, 1, 2)

                Auswahl_WLA_1_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_1))
                SetItemData(Auswahl_WLA_1_Betriebsart, 0, 1)
                Auswahl_WLA_1_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_3))
                SetItemData(Auswahl_WLA_1_Betriebsart, 1, 3)
                Auswahl_WLA_1_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_2))
                SetItemData(Auswahl_WLA_1_Betriebsart, 2, 2)
        End Select


        Auswahl_WLA_1_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Baujahr_1))
        SetItemData(Auswahl_WLA_1_Baujahr, 0, 1)
        Auswahl_WLA_1_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_WLA_1_Baujahr_2))
        SetItemData(Auswahl_WLA_1_Baujahr, 1, 2)

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Schnelleingabe)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Anlagentyp.Text = MySprache(My.Settings.Beschriftung_Anlagentyp)
        Label_WLA_1_Ventilatortyp.Text = MySprache(My.Settings.Beschriftung_Ventilatortyp)
        Label_WLA_1_Betriebsart.Text = MySprache(My.Settings.Beschriftung_Betriebsart)
        Label_WLA_1_Baujahr.Text = MySprache(My.Settings.Beschriftung_Baujahr)
        Label_n_exch_mth.Text = MySprache(My.Settings.Beschriftung_Grad_Waermerueckgewinnung)
        Label_Anteil_Gesamtvolumen.Text = MySprache(My.Settings.Beschriftung_Anteil_Gesamtvolumen)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub
    Private Sub Form_Anlage_Wohnungslueftung_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Single
        ' Each loop scans all items and selects the one whose code equals the stored value. If
        ' none matches, the box stays unselected; if several matched, the last would win. Setting
        ' the system type index raises its SelectedIndexChanged handler, which shows the group and
        ' enables the matching fields.
        With VB_Wohnungslueftung(VB_Nummer_Anlage)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            For i = 0 To Auswahl_WLA_Anlagentyp.Items.Count - 1
                If GetItemData(Auswahl_WLA_Anlagentyp, i) = .WLA_Anlagentyp Then Auswahl_WLA_Anlagentyp.SelectedIndex = i
            Next i

            For i = 0 To Auswahl_WLA_1_Ventilatortyp.Items.Count - 1
                If GetItemData(Auswahl_WLA_1_Ventilatortyp, i) = .WLA_1_Ventilatortyp Then Auswahl_WLA_1_Ventilatortyp.SelectedIndex = i
            Next i

            For i = 0 To Auswahl_WLA_1_Betriebsart.Items.Count - 1
                If GetItemData(Auswahl_WLA_1_Betriebsart, i) = .WLA_1_Betriebsart Then Auswahl_WLA_1_Betriebsart.SelectedIndex = i
            Next i

            For i = 0 To Auswahl_WLA_1_Baujahr.Items.Count - 1
                If GetItemData(Auswahl_WLA_1_Baujahr, i) = .WLA_1_Baujahr Then Auswahl_WLA_1_Baujahr.SelectedIndex = i
            Next i

            ' These values go into the text boxes by implicit conversion; only the area is
            ' formatted with FormatNumber.
            n_exch_mth.Text = .n_exch_mth
            Anteil_Gesamtvolumen.Text = .Anteil_Gesamtvolumen

            Text_Flaeche.Text = FormatNumber(.Flaeche)
        End With
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' An exception while writing back is swallowed and the form still closes below. Fields
        ' assigned before the failing line keep their new values, and the rest keep their old
        ' ones.
        Try
            ' An empty name stops the save and returns focus to the name box, leaving the form
            ' open and the record unchanged.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            Me.Visible = False
            With VB_Wohnungslueftung(VB_Nummer_Anlage)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                ' A box without a selection keeps the stored code instead of reading item data for
                ' index -1.
                If Auswahl_WLA_Anlagentyp.SelectedIndex >= 0 Then .WLA_Anlagentyp = GetItemData(Auswahl_WLA_Anlagentyp, Auswahl_WLA_Anlagentyp.SelectedIndex)

                If Auswahl_WLA_1_Ventilatortyp.SelectedIndex >= 0 Then .WLA_1_Ventilatortyp = GetItemData(Auswahl_WLA_1_Ventilatortyp, Auswahl_WLA_1_Ventilatortyp.SelectedIndex)
                If Auswahl_WLA_1_Betriebsart.SelectedIndex >= 0 Then .WLA_1_Betriebsart = GetItemData(Auswahl_WLA_1_Betriebsart, Auswahl_WLA_1_Betriebsart.SelectedIndex)
                If Auswahl_WLA_1_Baujahr.SelectedIndex >= 0 Then .WLA_1_Baujahr = GetItemData(Auswahl_WLA_1_Baujahr, Auswahl_WLA_1_Baujahr.SelectedIndex)

                .n_exch_mth = n_exch_mth.Text
                .Anteil_Gesamtvolumen = Anteil_Gesamtvolumen.Text

                ' Only in development builds are the saved values written to the debugger output,
                ' framed by separator lines.
                If VB_Version.Entwicklung = True Then
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Bezeichnung", .Bezeichnung)
                    Debugwert_schreiben(".Aktiv", .Aktiv)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".WLA_Anlagentyp", .WLA_Anlagentyp)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".WLA_1_Ventilatortyp", .WLA_1_Ventilatortyp)
                    Debugwert_schreiben(".WLA_1_Betriebsart", .WLA_1_Betriebsart)
                    Debugwert_schreiben(".WLA_1_Baujahr", .WLA_1_Baujahr)
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".n_exch_mth", .n_exch_mth)
                    Debugwert_schreiben(".Anteil_Gesamtvolumen", .Anteil_Gesamtvolumen)
                    Debugwert_schreiben("'---------------------------------------------------")
                End If
            End With
        Catch ex As Exception
        End Try
        ' Setting the flag before Close keeps OnClosing from asking the user for confirmation.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub


    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on every close, including the window's close button. While the flag is 0 it asks
    ''' Yes/No: No cancels the close and keeps the window shown, and Yes calls formschliessen, as
    ''' the buttons do before Close.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            Dim Antwort_MsgBox As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If Antwort_MsgBox = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The overloads choose the format by argument type: strings are written in quotes, numbers and
    ''' Boolean values bare, and the one-argument form writes the text alone, which is used for the
    ''' separator lines. None of them returns a value.
    ''' </summary>
    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As String)
        System.Diagnostics.Debug.WriteLine(Variable & " = """ & Wert & """")
    End Function
    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Single)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Integer)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Boolean)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Function Debugwert_schreiben(ByVal Variable As String)
        System.Diagnostics.Debug.WriteLine(Variable)
    End Function
    ''' <summary>
    ''' A click on a box with nothing selected selects all its text; a click while text is selected
    ''' moves the caret to the end, so repeated clicks alternate between the two.
    ''' </summary>
    Private Sub Textfelder_Markieren(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Click
        With sender
            If (.SelectedText.Length = 0) Then
                .SelectAll()
            Else
                .Select(.Text.Length, 0)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Filters typed characters for decimal input: digits and backspace (code 8) pass through, and
    ''' every other key except comma and period is discarded.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        With sender
            Select Case Asc(e.KeyChar)

                ' A period counts as a comma here. If the text has no comma and the box is empty
                ' or fully selected, the text becomes "0," and the key itself is dropped, so
                ' typing a period into an empty box yields "0,". If the text already has a comma,
                ' the key is refused.
                Case Asc(","), Asc(".")  'Komma
                    If (InStr(.Text, ",") < 1) Then
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If

                Case Asc("0") To Asc("9"), 8

                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Everything is first hidden and disabled, then each type turns on only what it uses. Type 1
    ''' shows the group alone, type 4 also enables n_exch_mth, and type 5 enables n_exch_mth and the
    ''' volume share. Any other code leaves the group hidden and both fields disabled.
    ''' </summary>
    Private Sub Auswahl_WLA_Anlagentyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_WLA_Anlagentyp.SelectedIndexChanged
        Dim Wert As Integer

        Wert = GetItemData(Auswahl_WLA_Anlagentyp, Auswahl_WLA_Anlagentyp.SelectedIndex)

        Group_Anlage_1.Visible = False

        Label_n_exch_mth.Enabled = False
        n_exch_mth.Enabled = False
        Label_Anteil_Gesamtvolumen.Enabled = False
        Anteil_Gesamtvolumen.Enabled = False

        Select Case Wert
            Case 1
                Group_Anlage_1.Visible = True
                Group_Anlage_1.Text = MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_1)

            Case 4
                Group_Anlage_1.Visible = True
                Group_Anlage_1.Text = MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_4)
                Label_n_exch_mth.Enabled = True
                n_exch_mth.Enabled = True
            Case 5
                Group_Anlage_1.Visible = True
                Group_Anlage_1.Text = MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_5)
                Label_n_exch_mth.Enabled = True
                n_exch_mth.Enabled = True
                Label_Anteil_Gesamtvolumen.Enabled = True
                Anteil_Gesamtvolumen.Enabled = True

        End Select
    End Sub
    ''' <summary>
    ''' Entering the name box selects its whole text, so typing replaces the old name.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub
    ''' <summary>
    ''' The sender is late bound; the Try absorbs the error raised when the object has no Select or
    ''' Text member.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub
End Class
