' A dialog edits one extension's data held in the shared VB_Anbau record. The constructor fills
' the target-temperature list and the localized captions, and Load copies VB_Anbau's fields into
' the controls. OK validates the input, writes it back to VB_Anbau, then calls Alles_Berechnen and
' closes. Cancel leaves VB_Anbau untouched but still recalculates and closes. A check box switches
' the area and volume fields between manual entry and being taken from rooms, and two buttons
' derive one volume from the other with the factor 0.8.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Projekt_18599_NWB_Anbau_Daten

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Try
            FormHintergrundFarbe(VB_Version.Optik, Me)
            TabStyle(VB_Version.Optik, UltraTabControl1)
            GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
            ' Each entry gets item data equal to its index (0 and 1). Load and OK map between the
            ' list position and the stored Raum_Solltemperatur through this item data, not through
            ' the index itself.
            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_1))
            SetItemData(Auswahl_Raum_Solltemperatur, 0, 0)
            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_2))
            SetItemData(Auswahl_Raum_Solltemperatur, 1, 1)

            Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
            CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
            Me.UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Bruttoflaeche)
            Label_Nettogrundflaeche.Text = MySprache(My.Settings.Beschriftung_Nettogrundflaeche)
            Label_Nutzflaeche.Text = MySprache(My.Settings.Beschriftung_Nutzflaeche)
            Label_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen)
            Label_Lueftungsvolumen.Text = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)
            Check_Flaeche_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen_Flaeche_Raumdaten)
            Label_Raum_Solltemperatur.Text = MySprache(My.Settings.Beschriftung_Raum_Solltemperatur)
            Label_Sohlenumfang.Text = MySprache(My.Settings.Beschriftung_Sohlenumfang)


            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Form_Projekt_18599_NWB_Anbau_Daten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim schlüssel As Single
        With VB_Anbau
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            Text_Bruttoflaeche.Text = FormatNumber(.Bruttoflaeche)
            Text_Nettoflaeche.Text = FormatNumber(.Nettoflaeche)
            Text_Nutzflaeche.Text = FormatNumber(.Nutzflaeche)
            Text_Bruttovolumen.Text = FormatNumber(.Bruttovolumen)
            Text_Lueftungsvolumen.Text = FormatNumber(.Lueftungsvolumen)
            Check_Flaeche_Volumen.Checked = .Flaeche_Volumen_durch_Raum
            Text_Sohlenumfang.Text = FormatNumber(.Sohlenumfang)
            ' Selects the entry whose item data equals the stored value. If no entry matches, this
            ' loop leaves the selection unchanged.
            For schlüssel = 0 To Auswahl_Raum_Solltemperatur.Items.Count - 1
                If GetItemData(Auswahl_Raum_Solltemperatur, schlüssel) = .Raum_Solltemperatur Then Auswahl_Raum_Solltemperatur.SelectedIndex = schlüssel

            Next schlüssel
        End With
    End Sub

    Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
        Try
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The zero checks apply only while values are entered by hand. When the box is
            ' checked, these fields are disabled and zero is accepted. Comparing Text with 0
            ' converts the text to a number, and non-numeric text throws into the Catch below.
            If Check_Flaeche_Volumen.Checked = False Then
                If Text_Bruttoflaeche.Text = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Flaeche_fehlt))
                    Text_Bruttoflaeche.Select()
                    Exit Sub
                End If

                If Text_Bruttovolumen.Text = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Bruttovolumen_fehlt))
                    Text_Bruttovolumen.Select()
                    Exit Sub
                End If
                If Text_Lueftungsvolumen.Text = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Lueftungsvolumen_fehlt))
                    Text_Lueftungsvolumen.Select()
                    Exit Sub
                End If

            End If

            ' The form is hidden before the record is written, and the Catch makes it visible
            ' again so the user can correct the entry.
            Me.Visible = False

            With VB_Anbau
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                ' The text fields are assigned to VB_Anbau's members by implicit conversion. A
                ' text that cannot be converted throws into the Catch.
                .Bruttoflaeche = Text_Bruttoflaeche.Text
                .Nettoflaeche = Text_Nettoflaeche.Text
                .Nutzflaeche = Text_Nutzflaeche.Text
                .Bruttovolumen = Text_Bruttovolumen.Text
                .Lueftungsvolumen = Text_Lueftungsvolumen.Text
                .Flaeche_Volumen_durch_Raum = Check_Flaeche_Volumen.Checked
                .Sohlenumfang = Text_Sohlenumfang.Text

                ' Stores the selected entry's item data (0 or 1) rather than its position.
                .Raum_Solltemperatur = GetItemData(Auswahl_Raum_Solltemperatur, Auswahl_Raum_Solltemperatur.SelectedIndex)
            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try

        ' Runs outside the Try, but is not reached after a failed store or after a validation
        ' exit above.
        Alles_Berechnen()

        ' Me.Close raises the closing sequence, so OnClosing calls formschliessen a second time on
        ' this path.
        formschliessen(Me.Name)


        Me.Close()
    End Sub

    ''' <summary>
    ''' Does not write anything to VB_Anbau, but still runs the full recalculation before closing.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Alles_Berechnen()
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every close path, including the window's own close button, so formschliessen is
    ''' called even when neither OK nor Cancel was pressed.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Before the form is closed 
        MyBase.OnClosing(e) ' Raise the Closing event 
        formschliessen(Me.Name)
    End Sub

    ''' <summary>
    ''' Any non-numeric text in these fields is replaced by 0 and focus is returned to the
    ''' field.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As System.EventArgs) Handles Text_Bruttovolumen.LostFocus, Text_Bruttoflaeche.LostFocus, Text_Lueftungsvolumen.LostFocus, Text_Sohlenumfang.LostFocus, Text_Nettoflaeche.LostFocus, Text_Nutzflaeche.LostFocus
        ' sender is late-bound as Object. Non-numeric text becomes "0", and focus is put back on
        ' the field, so the save-time zero checks then reject it.
        If IsNumeric(sender.Text) = False Then
            sender.text = 0
            sender.select()
            Exit Sub
        Else
        End If

    End Sub

    ''' <summary>
    ''' Nutzflaeche and Sohlenumfang stay editable in both states, and only the fields checked by
    ''' OK's zero tests plus Nettoflaeche and the two volume buttons are switched.
    ''' </summary>
    Private Sub Check_Flaechen_Volumen_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Flaeche_Volumen.CheckedChanged
        Try
            If Check_Flaeche_Volumen.Checked = True Then
                Text_Bruttoflaeche.Enabled = False
                Text_Nettoflaeche.Enabled = False
                Text_Bruttovolumen.Enabled = False
                Text_Lueftungsvolumen.Enabled = False
                Button_Berechnen_Bruttovolumen.Enabled = False
                Button_Berechnen_Nettovolumen.Enabled = False
            Else
                Text_Bruttoflaeche.Enabled = True
                Text_Nettoflaeche.Enabled = True
                Text_Bruttovolumen.Enabled = True
                Text_Lueftungsvolumen.Enabled = True
                Button_Berechnen_Bruttovolumen.Enabled = True
                Button_Berechnen_Nettovolumen.Enabled = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each click toggles the selection. The first click selects all the text, and a second click
    ''' clears the selection and places the caret at the end.
    ''' </summary>
    Private Sub Textfelder_Markieren(sender As Object, e As EventArgs) Handles Text_Bezeichnung.Click
        With sender
            If .SelectedText.Length = 0 Then
                .SelectAll()
            Else
                .Select(.Text.Length, 0)
            End If
        End With
    End Sub

    Private Sub Button_Berechnen_Nettovolumen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen_Nettovolumen.Click
        ' The ventilation volume is 80 % of the gross volume, e.g. 500 becomes 400. Non-numeric
        ' text makes CSng throw, and there is no handler here.
        Text_Lueftungsvolumen.Text = CSng(Text_Bruttovolumen.Text) * 0.8
    End Sub
    Private Sub Button_Berechnen_Bruttovolumen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen_Bruttovolumen.Click
        ' This is the inverse of the other button: 400 / 0.8 gives back 500.
        Text_Bruttovolumen.Text = CSng(Text_Lueftungsvolumen.Text) / 0.8
    End Sub

    ''' <summary>
    ''' Entering one of these fields selects its whole content. Text_Nettoflaeche and
    ''' Text_Nutzflaeche are not in this list.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Bruttoflaeche.Enter, Text_Bruttovolumen.Enter, Text_Lueftungsvolumen.Enter, Text_Bezeichnung.Enter, Text_Sohlenumfang.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(sender As Object)
        Try
            With sender
                ' Select(0, length) selects all the text. Any error from the late-bound call is
                ' ignored.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

End Class
