' Shows and edits one domestic hot water guideline record, picked by the number passed to the
' constructor, in either VB_Richtwerte_WW_2018 or VB_Richtwerte_WW_2023, depending on
' VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung. The constructor fills the usage and
' area type lists with localized captions, gives each item its own position as item data, and sets
' the labels. Load then copies the record into the controls and selects the list entries whose
' item data match the stored types. OK writes the controls back into the same record and closes,
' while Cancel closes without writing. The constructor, Load and OK each branch on the same law
' value, so it must stay unchanged while the dialog is open, or the lists and the record array can
' come from different sets.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The record being edited stays in the shared array; the form keeps only its number, and only
''' Button_OK_Click writes to the record.
''' </summary>
Public Class Form_Allgemeines_Richtwerte_Warmwasser_Detail

    ''' <summary>
    ''' Index into VB_Richtwerte_WW_2018 or VB_Richtwerte_WW_2023. It is a Single, and Option Strict
    ''' Off lets it be converted implicitly to an integer array index each time it is used.
    ''' </summary>
    Private VB_Nummer_Richtwert As Single

    ''' <summary>
    ''' Must run before Load, because the lists it fills are what Load searches when it restores the
    ''' stored types. For an Energiegesetzgebung value outside the listed cases, both lists stay
    ''' empty and only the captions are set.
    ''' </summary>
    Sub New(ByVal Nummer_Bauteil As Single)

        ' Der Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Styling from VB_Version.Optik is applied before any content is added.
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemein)

        VB_Nummer_Richtwert = Nummer_Bauteil

        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            Case 5, 6, 8, 10, 12
                'Beschriftung der Auswahloptionen füllen
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_1))
                ' The item data equals the item's position, 0 to 7 for usage types here. Load and
                ' OK compare and store this number, not the caption, so the stored type does not
                ' depend on the language MySprache returns.
                SetItemData(Auswahl_Nutzung_Art, 0, 0)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2))
                SetItemData(Auswahl_Nutzung_Art, 1, 1)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_3))
                SetItemData(Auswahl_Nutzung_Art, 2, 2)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_4))
                SetItemData(Auswahl_Nutzung_Art, 3, 3)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_5))
                SetItemData(Auswahl_Nutzung_Art, 4, 4)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_6))
                SetItemData(Auswahl_Nutzung_Art, 5, 5)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_7))
                SetItemData(Auswahl_Nutzung_Art, 6, 6)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_8))
                SetItemData(Auswahl_Nutzung_Art, 7, 7)
                ' Eleven area type entries with item data 0 to 10 for this group of law values.
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_1))
                SetItemData(Auswahl_Flaeche_Art, 0, 0)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2))
                SetItemData(Auswahl_Flaeche_Art, 1, 1)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_3))
                SetItemData(Auswahl_Flaeche_Art, 2, 2)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_4))
                SetItemData(Auswahl_Flaeche_Art, 3, 3)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_5))
                SetItemData(Auswahl_Flaeche_Art, 4, 4)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_6))
                SetItemData(Auswahl_Flaeche_Art, 5, 5)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_7))
                SetItemData(Auswahl_Flaeche_Art, 6, 6)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_8))
                SetItemData(Auswahl_Flaeche_Art, 7, 7)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_9))
                SetItemData(Auswahl_Flaeche_Art, 8, 8)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_10))
                SetItemData(Auswahl_Flaeche_Art, 9, 9)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_11))
                SetItemData(Auswahl_Flaeche_Art, 10, 10)

                'Einheiten anzeigen
                Einheit_Flaechenbezogen.Text = "[Wh/(m²d)]"
                Einheit_Nutzungsbezogen.Text = "[kWh/Einheit]"

            ' The 2023 set has nine usage types (item data 0 to 8) and nineteen area types (0 to
            ' 18), so its ranges differ from the case above.
            Case 14 'EnEV 2023

                'Beschriftung der Auswahloptionen füllen
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_1))
                SetItemData(Auswahl_Nutzung_Art, 0, 0)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_2))
                SetItemData(Auswahl_Nutzung_Art, 1, 1)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_3))
                SetItemData(Auswahl_Nutzung_Art, 2, 2)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_4))
                SetItemData(Auswahl_Nutzung_Art, 3, 3)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_5))
                SetItemData(Auswahl_Nutzung_Art, 4, 4)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_6))
                SetItemData(Auswahl_Nutzung_Art, 5, 5)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_7))
                SetItemData(Auswahl_Nutzung_Art, 6, 6)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_8))
                SetItemData(Auswahl_Nutzung_Art, 7, 7)
                Auswahl_Nutzung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Nutzung_Art_2023_9))
                SetItemData(Auswahl_Nutzung_Art, 8, 8)

                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_1))
                SetItemData(Auswahl_Flaeche_Art, 0, 0)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_2))
                SetItemData(Auswahl_Flaeche_Art, 1, 1)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_3))
                SetItemData(Auswahl_Flaeche_Art, 2, 2)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_4))
                SetItemData(Auswahl_Flaeche_Art, 3, 3)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_5))
                SetItemData(Auswahl_Flaeche_Art, 4, 4)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_6))
                SetItemData(Auswahl_Flaeche_Art, 5, 5)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_7))
                SetItemData(Auswahl_Flaeche_Art, 6, 6)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_8))
                SetItemData(Auswahl_Flaeche_Art, 7, 7)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_9))
                SetItemData(Auswahl_Flaeche_Art, 8, 8)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_10))
                SetItemData(Auswahl_Flaeche_Art, 9, 9)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_11))
                SetItemData(Auswahl_Flaeche_Art, 10, 10)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_12))
                SetItemData(Auswahl_Flaeche_Art, 11, 11)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_13))
                SetItemData(Auswahl_Flaeche_Art, 12, 12)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_14))
                SetItemData(Auswahl_Flaeche_Art, 13, 13)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_15))
                SetItemData(Auswahl_Flaeche_Art, 14, 14)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_16))
                SetItemData(Auswahl_Flaeche_Art, 15, 15)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_17))
                SetItemData(Auswahl_Flaeche_Art, 16, 16)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_18))
                SetItemData(Auswahl_Flaeche_Art, 17, 17)
                Auswahl_Flaeche_Art.Items.Add(MySprache(My.Settings.Beschriftung_Flaeche_Art_2023_19))
                SetItemData(Auswahl_Flaeche_Art, 18, 18)

                'Einheiten anzeigen
                Einheit_Flaechenbezogen.Text = "[kWh/(m²d)]"
                Einheit_Nutzungsbezogen.Text = "[kWh/xd]"

        End Select

        'Beschriftungen anpassen
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        ' Captions are set after the Select whatever the law value is; the tab, the tab page and
        ' the frame all get the same Allgemeines caption.
        Label_Nutzung.Text = MySprache(My.Settings.Beschriftung_Nutzung)
        Label_Nutzungsbezogen.Text = MySprache(My.Settings.Beschriftung_Nutzungsbezogen)
        Label_Flaechenbezogen.Text = MySprache(My.Settings.Beschriftung_Flaechenbezogen)
        Label_Anzahl_Zapfungen.Text = MySprache(My.Settings.Beschriftung_Anzahl_Zapfungen)
        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Allgemein.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        ' This replaces the usage unit text set in the Select above for every version except 14,
        ' so the shown unit there is kWh per localized unit.
        If VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung <> 14 Then Einheit_Nutzungsbezogen.Text = "[kWh/" & MySprache(My.Settings.Beschriftung_Einheit) & "]"
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub 'New

    ''' <summary>
    ''' Copies the selected record into the controls. The two Case branches differ only in the array
    ''' they read, so a field added to one branch must also be added to the other to appear under
    ''' that law.
    ''' </summary>
    Private Sub Form_Allgemeines_Richtwerte_Warmwasser_Detail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Single loop counter that is also passed as an item index to GetItemData and assigned to
        ' SelectedIndex, relying on implicit conversion.
        Dim Laufvariable As Single

        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            Case 5, 6, 8, 10, 12  'EnEV 2018

                With VB_Richtwerte_WW_2018(VB_Nummer_Richtwert)

                    CheckAktiv.Checked = .Aktiv
                    CheckDIN.Checked = .DIN
                    Text_Nutzung.Text = .Bezeichnung
                    Text_Anwendung.Text = .Anwendung
                    ' Stored values reach the text boxes through implicit conversion to text,
                    ' which Option Strict Off permits.
                    Text_Nutzung_Wert.Text = .Nutzungsbezogen_Wert
                    Text_Flaeche_Wert.Text = .Flaechenbezogen_Wert

                    'Datenspeicherung auslesen und Auswahloptionen richtig setzen
                    Laufvariable = 0
                    ' Linear search over every item with no early exit. Item data equals position,
                    ' so at most one item matches. If the stored type has no match, for example 9
                    ' against the 2018 usage list with data 0 to 7, this loop selects nothing.
                    Do While Laufvariable <= Auswahl_Nutzung_Art.Items.Count - 1
                        If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Nutzung_Art, Laufvariable) = .Nutzungsbezogen_Art Then
                            Auswahl_Nutzung_Art.SelectedIndex = Laufvariable
                        End If
                        Laufvariable = Laufvariable + 1
                    Loop

                    Laufvariable = 0
                    Do While Laufvariable <= Auswahl_Flaeche_Art.Items.Count - 1
                        If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Flaeche_Art, Laufvariable) = .Flaechenbezogen_Art Then
                            Auswahl_Flaeche_Art.SelectedIndex = Laufvariable
                        End If
                        Laufvariable = Laufvariable + 1
                    Loop

                    Text_Anzahl_Zapfungen.Text = .Anzahl_Spitzenzapfungen

                End With

            ' Same steps as above, reading VB_Richtwerte_WW_2023 and matching against the lists
            ' filled for case 14.
            Case 14

                With VB_Richtwerte_WW_2023(VB_Nummer_Richtwert)

                    CheckAktiv.Checked = .Aktiv
                    CheckDIN.Checked = .DIN
                    Text_Nutzung.Text = .Bezeichnung
                    Text_Anwendung.Text = .Anwendung
                    Text_Nutzung_Wert.Text = .Nutzungsbezogen_Wert
                    Text_Flaeche_Wert.Text = .Flaechenbezogen_Wert

                    'Datenspeicherung auslesen und Auswahloptionen richtig setzen
                    Laufvariable = 0
                    Do While Laufvariable <= Auswahl_Nutzung_Art.Items.Count - 1
                        If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Nutzung_Art, Laufvariable) = .Nutzungsbezogen_Art Then
                            Auswahl_Nutzung_Art.SelectedIndex = Laufvariable
                        End If
                        Laufvariable = Laufvariable + 1
                    Loop

                    Laufvariable = 0
                    Do While Laufvariable <= Auswahl_Flaeche_Art.Items.Count - 1
                        If Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Auswahl_Flaeche_Art, Laufvariable) = .Flaechenbezogen_Art Then
                            Auswahl_Flaeche_Art.SelectedIndex = Laufvariable
                        End If
                        Laufvariable = Laufvariable + 1
                    Loop

                    Text_Anzahl_Zapfungen.Text = .Anzahl_Spitzenzapfungen

                End With

        End Select

        ' The user can never change CheckDIN here, so OK writes back the value it was loaded with.
        CheckDIN.Enabled = False
        ' A DIN record can only be viewed: OK stays disabled, so this dialog cannot save it.
        If CheckDIN.Checked = True Then Button_OK.Enabled = False

    End Sub

    ''' <summary>
    ''' Validates the name, writes every control back into the record at VB_Nummer_Richtwert, then
    ''' closes.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click

        Try

            ' Only the name is required. If it is empty, a message is shown, the cursor goes back
            ' into the field, and the dialog stays open with nothing written.
            If Text_Nutzung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Nutzung_fehlt))
                Text_Nutzung.Select()
                Exit Sub
            End If

            ' Any exception while writing the record is shown by the Catch, and the dialog stays
            ' open. Fields assigned before the exception keep their new values.
            Visible = False

            ' The branch must match the one used in the constructor and Load, because the item
            ' data read below belongs to that set's lists.
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                Case 5, 6, 8, 10, 12  'EnEV 2018

                    With VB_Richtwerte_WW_2018(VB_Nummer_Richtwert)

                        .Aktiv = CheckAktiv.Checked
                        .DIN = CheckDIN.Checked
                        .Bezeichnung = Text_Nutzung.Text
                        .Anwendung = Text_Anwendung.Text
                        .Nutzungsbezogen_Wert = Text_Nutzung_Wert.Text
                        .Flaechenbezogen_Wert = Text_Flaeche_Wert.Text
                        ' The stored type is the item data of the selected entry, which equals its
                        ' position; for example, choosing the third usage entry stores 2.
                        .Nutzungsbezogen_Art = GetItemData(Auswahl_Nutzung_Art, Auswahl_Nutzung_Art.SelectedIndex)
                        .Flaechenbezogen_Art = GetItemData(Auswahl_Flaeche_Art, Auswahl_Flaeche_Art.SelectedIndex)
                        .Anzahl_Spitzenzapfungen = Text_Anzahl_Zapfungen.Text

                    End With

                Case 14

                    ' Same fields as the branch above, written into VB_Richtwerte_WW_2023.
                    With VB_Richtwerte_WW_2023(VB_Nummer_Richtwert)

                        .Aktiv = CheckAktiv.Checked
                        .DIN = CheckDIN.Checked
                        .Bezeichnung = Text_Nutzung.Text
                        .Anwendung = Text_Anwendung.Text
                        .Nutzungsbezogen_Wert = Text_Nutzung_Wert.Text
                        .Flaechenbezogen_Wert = Text_Flaeche_Wert.Text
                        .Nutzungsbezogen_Art = GetItemData(Auswahl_Nutzung_Art, Auswahl_Nutzung_Art.SelectedIndex)
                        .Flaechenbezogen_Art = GetItemData(Auswahl_Flaeche_Art, Auswahl_Flaeche_Art.SelectedIndex)
                        .Anzahl_Spitzenzapfungen = Text_Anzahl_Zapfungen.Text

                    End With

            End Select

        Catch ex As Exception
            ' On failure the message is shown and the dialog becomes visible again instead of
            ' closing, so the user can correct the input and press OK again.
            MsgBox(ex.Message)
            Visible = True
            Exit Sub
        End Try

        ' Reached only when the Try block completed, including when Energiegesetzgebung matched no
        ' case and nothing was written.
        formschliessen(Name)
        ' Close runs OnClosing, which calls formschliessen(Name) a second time on this path.
        Close()

    End Sub


    ''' <summary>
    ''' Leaves without writing anything back; edits in the controls are discarded because only
    ''' Button_OK_Click writes to the record.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Abbrechen.Click

        Visible = False
        formschliessen(Name)
        Close()

    End Sub

    ''' <summary>
    ''' Runs for every way of closing, including closing the window directly, so
    ''' formschliessen(Name) is reached even when neither button is used.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)

        ' The base call raises the Closing event first; formschliessen is then called without
        ' checking whether a handler set e.Cancel.
        MyBase.OnClosing(e)
        formschliessen(Name)

    End Sub

    ''' <summary>
    ''' Shared by the three numeric boxes. Under Option Strict Off, sender is late bound, so Text
    ''' and Select are resolved at run time on whichever box lost focus.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Text_Nutzung_Wert.LostFocus, Text_Flaeche_Wert.LostFocus, Text_Anzahl_Zapfungen.LostFocus

        ' Empty text does not count as numeric, so a box that is cleared and left becomes 0, and
        ' text such as abc becomes 0 the same way.
        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            ' Selecting the box again moves focus back to it, so the user sees the replacement 0
            ' in the field they just left.
            sender.select()
        Else
        End If

    End Sub

    ''' <summary>
    ''' Text_Anwendung is not in this list, so entering it does not select its text.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Text_Nutzung.Enter, Text_Nutzung.Enter, Text_Nutzung_Wert.Enter, Text_Flaeche_Wert.Enter, Text_Anzahl_Zapfungen.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Selects the whole text from position 0, so typing replaces the old value; for empty text the
    ''' selection is empty.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)

        ' Any exception from the late-bound call is ignored, and the current selection stays as it
        ' was.
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try

    End Sub

End Class
