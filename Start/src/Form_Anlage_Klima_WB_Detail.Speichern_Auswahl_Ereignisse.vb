' Edits one cooling system record (the VB_Klima entry at index VB_Nummer_Anlage) and manages the
' dialog's close path. Button_OK_Click checks that a name was entered, copies every control into
' that record, optionally dumps it through the Debugwert_schreiben overloads, and then closes.
' Button_Abbrechen_Click closes without writing. Both buttons set the shared Sofortbeenden flag
' before calling Close, so OnClosing only asks for confirmation when the window is closed some
' other way. The CheckedChanged and SelectedIndexChanged handlers enable or disable dependent
' inputs and switch tabs, so that the visible layout follows the current choices.
Partial Public Class Form_Anlage_Klima_WB_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the dialog into the record and closes it. Validation happens first and returns early,
    ''' so nothing is written and the dialog stays visible when the name is missing.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

            ' Only an exactly empty string is rejected. A name made of spaces passes and is stored
            ' as typed.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                ' Puts focus back on the name field so the user can type right away. The Exit Sub
                ' that follows also skips the closing steps after the Try block.
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The dialog is hidden before the record is written. The closing steps further down
            ' run after the Try block once every assignment has succeeded.
            Me.Visible = False


            ' Every assignment below writes into the entry chosen by VB_Nummer_Anlage. If that
            ' index is not valid for VB_Klima, the resulting exception goes to the Catch before
            ' any field is written.
            With VB_Klima(VB_Nummer_Anlage)

                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                ' Each dropdown stores whatever GetItemData returns for the selected index, not
                ' the index itself. Reordering list items therefore does not change stored values,
                ' as long as their item data stays the same.
                .WB_Kuehlsystem_Art = GetItemData(Auswahl_Kuehlsystem_Art, Auswahl_Kuehlsystem_Art.SelectedIndex)

                .WB_Gebaeudetyp_Waermeschutz = GetItemData(Auswahl_Gebaeudetyp_Waermeschutz, Auswahl_Gebaeudetyp_Waermeschutz.SelectedIndex)
                .WB_Erzeuger_Zone = GetItemData(Auswahl_Erzeuger_Zone, Auswahl_Erzeuger_Zone.SelectedIndex)
                .WB_Baujahr = GetItemData(Auswahl_Baujahr, Auswahl_Baujahr.SelectedIndex)

                ' The area text below is stored even when this box is checked and the area field
                ' is disabled. The record therefore keeps both the flag and whatever text was last
                ' entered.
                .WB_gesamte_Flaeche_kuehlen = Check_gesamte_Flaeche_kuehlen.Checked
                ' Text fields are assigned as raw strings. Any conversion to the member's type
                ' happens here, and a failure jumps to the Catch with the earlier members of this
                ' record already overwritten.
                .WB_Gekuehlte_Flaeche = Text_Gekuehlte_Flaeche.Text
                .WB_Nennkaelteleistung = Text_Nennkaelteleistung.Text

                .WB_Uebergabe_Art = GetItemData(Auswahl_Uebergabe_Art, Auswahl_Uebergabe_Art.SelectedIndex)
                .WB_Verteilung_Art = GetItemData(Auswahl_Verteilung_Art, Auswahl_Verteilung_Art.SelectedIndex)
                .WB_Lage_Verteilung = GetItemData(Auswahl_Lage_Verteilung, Auswahl_Lage_Verteilung.SelectedIndex)

                ' Each "vorhanden" flag is saved together with its power text whether or not that
                ' text box is enabled. Consumers of the record must check the flag themselves.
                .WB_Verteilung_Pumpe_vorhanden = Check_Verteilung_Pumpe_vorhanden.Checked
                .WB_Verteilung_Pumpenleistung = Text_Verteilung_Pumpenleistung.Text
                .WB_Verteilung_Ventilator_vorhanden = Check_Verteilung_Ventilator_vorhanden.Checked
                .WB_Verteilung_Ventilatorleistung = Text_Verteilung_Ventilatorleistung.Text

                .WB_Kaeltemaschine_Art_Aktive_Kuehlung = GetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.SelectedIndex)
                .WB_Regelung_Aktive_Kuehlung = GetItemData(Auswahl_Regelung_Aktive_Kuehlung, Auswahl_Regelung_Aktive_Kuehlung.SelectedIndex)

                .WB_Erzeugung_Aktiv_Regelung_vorhanden = Check_Erzeugung_Aktiv_Regelung_vorhanden.Checked
                .WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Text
                .WB_Erzeugung_Aktiv_Regelung_Leistung_Standby = Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Text

                .WB_Erzeuger_Aktiv_Pumpe_vorhanden = Check_Erzeuger_Aktiv_Pumpe_vorhanden.Checked
                .WB_Erzeuger_Aktiv_Pumpenleistung = Text_Erzeuger_Aktiv_Pumpenleistung.Text

                .WB_Kaeltemaschine_Art_Passive_Kuehlung = GetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.SelectedIndex)

                .WB_Erzeugung_Passiv_Regelung_vorhanden = Check_Erzeugung_Passiv_Regelung_vorhanden.Checked
                .WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit = Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Text
                .WB_Erzeugung_Passiv_Regelung_Leistung_Standby = Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Text

                .WB_Erzeuger_Passiv_Pumpe_vorhanden = Check_Erzeuger_Passiv_Pumpe_vorhanden.Checked
                .WB_Erzeuger_Passiv_Pumpenleistung = Text_Erzeuger_Passiv_Pumpenleistung.Text
                .WB_Erzeuger_Passiv_Ventilator_vorhanden = Check_Erzeuger_Passiv_Ventilator_vorhanden.Checked
                .WB_Erzeuger_Passiv_Ventilatorleistung = Text_Erzeuger_Passiv_Ventilatorleistung.Text
                ' This air change selection is stored even when the passive fan checkbox is
                ' cleared and the dropdown is disabled.
                .WB_Erzeuger_Passiv_Anlagenluftwechsel = GetItemData(Auswahl_Erzeuger_Passiv_Anlagenluftwechsel, Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.SelectedIndex)

                ' Runs only in development mode. It reads the values back from the record, so the
                ' output shows what was actually stored after any type conversion, not what the
                ' controls contained.
                If VB_Version.Entwicklung = True Then

                    ' The single-argument overload writes a separator line. The two-argument calls
                    ' pick the overload that matches each member's declared type.
                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".Bezeichnung", .Bezeichnung)
                    Debugwert_schreiben(".Aktiv", .Aktiv)

                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".WB_Kuehlsystem_Art", .WB_Kuehlsystem_Art)

                    Debugwert_schreiben(".WB_Gebaeudetyp_Waermeschutz", .WB_Gebaeudetyp_Waermeschutz)
                    Debugwert_schreiben(".WB_Erzeuger_Zone", .WB_Erzeuger_Zone)
                    Debugwert_schreiben(".WB_Baujahr", .WB_Baujahr)

                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".WB_gesamte_Flaeche_kuehlen", .WB_gesamte_Flaeche_kuehlen)
                    Debugwert_schreiben(".WB_Gekuehlte_Flaeche", .WB_Gekuehlte_Flaeche)
                    Debugwert_schreiben(".WB_Nennkaelteleistung", .WB_Nennkaelteleistung)

                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".WB_Uebergabe_Art", .WB_Uebergabe_Art)
                    Debugwert_schreiben(".WB_Verteilung_Art", .WB_Verteilung_Art)
                    Debugwert_schreiben(".WB_Lage_Verteilung", .WB_Lage_Verteilung)
                    Debugwert_schreiben(".WB_Verteilung_Pumpe_vorhanden", .WB_Verteilung_Pumpe_vorhanden)
                    Debugwert_schreiben(".WB_Verteilung_Pumpenleistung", .WB_Verteilung_Pumpenleistung)
                    Debugwert_schreiben(".WB_Verteilung_Ventilator_vorhanden", .WB_Verteilung_Ventilator_vorhanden)
                    Debugwert_schreiben(".WB_Verteilung_Ventilatorleistung", .WB_Verteilung_Ventilatorleistung)

                    Debugwert_schreiben("'---------------------------------------------------")
                    Debugwert_schreiben(".WB_Kaeltemaschine_Art_Aktive_Kuehlung", .WB_Kaeltemaschine_Art_Aktive_Kuehlung)
                    Debugwert_schreiben(".WB_Regelung_Aktive_Kuehlung", .WB_Regelung_Aktive_Kuehlung)
                    Debugwert_schreiben(".WB_Erzeugung_Aktiv_Regelung_vorhanden", .WB_Erzeugung_Aktiv_Regelung_vorhanden)
                    Debugwert_schreiben(".WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit", .WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit)
                    Debugwert_schreiben(".WB_Erzeugung_Aktiv_Regelung_Leistung_Standby", .WB_Erzeugung_Aktiv_Regelung_Leistung_Standby)

                    Debugwert_schreiben(".WB_Erzeuger_Aktiv_Pumpe_vorhanden", .WB_Erzeuger_Aktiv_Pumpe_vorhanden)
                    Debugwert_schreiben(".WB_Erzeuger_Aktiv_Pumpenleistung", .WB_Erzeuger_Aktiv_Pumpenleistung)

                    Debugwert_schreiben("'---------------------------------------------------")

                    Debugwert_schreiben(".WB_Kaeltemaschine_Art_Passive_Kuehlung", .WB_Kaeltemaschine_Art_Passive_Kuehlung)

                    Debugwert_schreiben(".WB_Erzeugung_Passiv_Regelung_vorhanden", .WB_Erzeugung_Passiv_Regelung_vorhanden)
                    Debugwert_schreiben(".WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit", .WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit)
                    Debugwert_schreiben(".WB_Erzeugung_Passiv_Regelung_Leistung_Standby", .WB_Erzeugung_Passiv_Regelung_Leistung_Standby)

                    Debugwert_schreiben(".WB_Erzeuger_Passiv_Pumpe_vorhanden", .WB_Erzeuger_Passiv_Pumpe_vorhanden)
                    Debugwert_schreiben(".WB_Erzeuger_Passiv_Pumpenleistung", .WB_Erzeuger_Passiv_Pumpenleistung)

                    Debugwert_schreiben(".WB_Erzeuger_Passiv_Ventilator_vorhanden", .WB_Erzeuger_Passiv_Ventilator_vorhanden)
                    Debugwert_schreiben(".WB_Erzeuger_Passiv_Ventilatorleistung", .WB_Erzeuger_Passiv_Ventilatorleistung)

                    Debugwert_schreiben(".WB_Erzeuger_Passiv_Anlagenluftwechsel", .WB_Erzeuger_Passiv_Anlagenluftwechsel)

                    Debugwert_schreiben("'---------------------------------------------------")
                End If

            End With


        Catch ex As Exception
            ' Shows the message and stack trace, then makes the hidden dialog visible again.
            ' Fields assigned before the failing line keep their new values in the record.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try
        ' This runs after the Try block only when no assignment threw, so the dialog stays open on errors.
        ' Setting the flag to 1 before Close makes OnClosing skip the unsaved-changes question.
        Sofortbeenden = 1
        Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Discards all edits: nothing is copied into the record, and the dialog is hidden,
    ''' unregistered and closed.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        ' Without this flag, Close would trigger the confirmation question in OnClosing even
        ' though the user has already chosen to cancel.
        Sofortbeenden = 1
        Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Intercepts every close of the form. The buttons arrive here with Sofortbeenden = 1 and pass
    ''' straight through. Closing from the title bar, or any other close while the flag is 0, asks
    ''' the user first.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        ' The base call raises the Closing event for any other handlers before this form decides
        ' whether to cancel.
        MyBase.OnClosing(e)
        If Sofortbeenden = 0 Then
            ' MsgBox returns a MsgBoxResult. Storing it in a Single still compares correctly with
            ' vbNo, because both sides are numeric.
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            ' Answering No sets Cancel, so the form stays open. Visible is reset because the OK
            ' handler may have hidden the form before an earlier close attempt.
            If Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                ' formschliessen is called here only on the prompt path. Each button calls it
                ' itself before Close, so every route out of the form calls it once.
                Modul_Form_geoeffnet.formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the value in quotes so empty or space-only strings are visible. For example,
    ''' (".Bezeichnung", "Halle 1") writes .Bezeichnung = "Halle 1". Debug.WriteLine produces output
    ''' only in builds with the DEBUG symbol defined.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As String)
        System.Diagnostics.Debug.WriteLine(Variable & " = """ & Wert & """")
    End Function
    ''' <summary>
    ''' The &amp; operator converts the Single using the current culture, so 2.5 appears as 2,5
    ''' under a German locale.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Single)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Integer)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Boolean)
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    ''' <summary>
    ''' Writes the text unchanged. The OK handler uses this form for its separator lines.
    ''' </summary>
    Public Function Debugwert_schreiben(ByVal Variable As String)
        System.Diagnostics.Debug.WriteLine(Variable)
    End Function
    ''' <summary>
    ''' Attached only to Text_Bezeichnung.Click. Repeated clicks toggle between selecting all the
    ''' text and placing the caret at the end.
    ''' </summary>
    Private Sub Textfelder_Markieren(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Click
        ' sender is typed Object, so the members below are resolved by late binding at run time.
        ' They work only if the control exposes SelectedText, SelectAll, Select and Text.
        With sender
            ' First click, with nothing selected: the whole name is selected, so typing replaces
            ' it.
            If .SelectedText.Length = 0 Then
                .SelectAll()
            Else
                ' Second click, with text selected: the selection collapses to a zero-length caret
                ' after the last character. For example, for "Halle 1" this is Select(7, 0).
                .Select(.Text.Length, 0)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shows the generator tab that matches the chosen cooling system kind, so only one of the
    ''' active and passive generator tabs is offered at a time.
    ''' </summary>
    Private Sub Auswahl_Kuehlsystem_Art_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Kuehlsystem_Art.SelectedIndexChanged

        With Auswahl_Kuehlsystem_Art

            Dim Zahl As Single
            Zahl = GetItemData(Auswahl_Kuehlsystem_Art, Auswahl_Kuehlsystem_Art.SelectedIndex)

            ' Code 0 shows the active-cooling tab and 1 shows the passive one. Any other value
            ' leaves both tabs as they were, so the previous layout stays.
            Select Case Zahl
                Case 0
                    ' Tabs are looked up by key string. A tab renamed in the designer would make
                    ' this lookup fail at run time.
                    UltraTabControl.Tabs("Erzeuger_Aktive_Kuehlung").Visible = True
                    UltraTabControl.Tabs("Erzeuger_Passive_Kuehlung").Visible = False
                Case 1
                    UltraTabControl.Tabs("Erzeuger_Aktive_Kuehlung").Visible = False
                    UltraTabControl.Tabs("Erzeuger_Passive_Kuehlung").Visible = True

            End Select
        End With
    End Sub

    ''' <summary>
    ''' The logic is inverted compared with the handlers below. Checking "whole area" disables the
    ''' cooled area input, because no partial area is then needed.
    ''' </summary>
    Private Sub Check_gesamte_Flaeche_kuehlen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_gesamte_Flaeche_kuehlen.CheckedChanged
        Select Case Check_gesamte_Flaeche_kuehlen.Checked
            Case True
                Label_Gekuehlte_Flaeche.Enabled = False
                Einheit_Gekuehlte_Flaeche.Enabled = False
                Text_Gekuehlte_Flaeche.Enabled = False
            Case False
                Label_Gekuehlte_Flaeche.Enabled = True
                Einheit_Gekuehlte_Flaeche.Enabled = True
                Text_Gekuehlte_Flaeche.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Checking the pump box enables the pump power label, unit and text field together. Clearing
    ''' it disables all three but keeps the text for saving.
    ''' </summary>
    Private Sub Check_Verteilung_Pumpe_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Verteilung_Pumpe_vorhanden.CheckedChanged
        Select Case Check_Verteilung_Pumpe_vorhanden.Checked
            Case True
                Label_Verteilung_Pumpenleistung.Enabled = True
                Einheit_Verteilung_Pumpenleistung.Enabled = True
                Text_Verteilung_Pumpenleistung.Enabled = True
            Case False
                Label_Verteilung_Pumpenleistung.Enabled = False
                Einheit_Verteilung_Pumpenleistung.Enabled = False
                Text_Verteilung_Pumpenleistung.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Works the same way as the pump handler, for the distribution fan power inputs.
    ''' </summary>
    Private Sub Check_Verteilung_Ventilator_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Verteilung_Ventilator_vorhanden.CheckedChanged
        Select Case Check_Verteilung_Ventilator_vorhanden.Checked
            Case True
                Label_Verteilung_Ventilatorleistung.Enabled = True
                Einheit_Verteilung_Ventilatorleistung.Enabled = True
                Text_Verteilung_Ventilatorleistung.Enabled = True
            Case False
                Label_Verteilung_Ventilatorleistung.Enabled = False
                Einheit_Verteilung_Ventilatorleistung.Enabled = False
                Text_Verteilung_Ventilatorleistung.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' One checkbox controls two value rows, the operating-time power and the standby power of the
    ''' active generator's control.
    ''' </summary>
    Private Sub Check_Erzeugung_Aktiv_Regelung_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erzeugung_Aktiv_Regelung_vorhanden.CheckedChanged
        Select Case Check_Erzeugung_Aktiv_Regelung_vorhanden.Checked
            Case True
                Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = True
                Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = True
                Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = True
                Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = True
                Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = True
                Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = True
            Case False
                Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = False
                Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = False
                Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = False
                Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = False
                Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = False
                Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Enables or disables the active generator's pump power inputs to match the checkbox.
    ''' </summary>
    Private Sub Check_Erzeuger_Aktiv_Pumpe_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erzeuger_Aktiv_Pumpe_vorhanden.CheckedChanged
        Select Case Check_Erzeuger_Aktiv_Pumpe_vorhanden.Checked
            Case True
                Label_Erzeuger_Aktiv_Pumpenleistung.Enabled = True
                Einheit_Erzeuger_Aktiv_Pumpenleistung.Enabled = True
                Text_Erzeuger_Aktiv_Pumpenleistung.Enabled = True
            Case False
                Label_Erzeuger_Aktiv_Pumpenleistung.Enabled = False
                Einheit_Erzeuger_Aktiv_Pumpenleistung.Enabled = False
                Text_Erzeuger_Aktiv_Pumpenleistung.Enabled = False
        End Select

    End Sub


    ''' <summary>
    ''' Mirrors the active control handler for the passive generator's operating-time and standby
    ''' power inputs.
    ''' </summary>
    Private Sub Check_Erzeugung_Passiv_Regelung_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erzeugung_Passiv_Regelung_vorhanden.CheckedChanged
        Select Case Check_Erzeugung_Passiv_Regelung_vorhanden.Checked
            Case True
                Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = True
                Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = True
                Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = True
                Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = True
                Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = True
                Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = True
            Case False
                Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = False
                Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = False
                Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = False
                Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = False
                Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = False
                Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Enables or disables the passive generator's pump power inputs to match the checkbox.
    ''' </summary>
    Private Sub Check_Erzeuger_Passiv_Pumpe_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erzeuger_Passiv_Pumpe_vorhanden.CheckedChanged
        Select Case Check_Erzeuger_Passiv_Pumpe_vorhanden.Checked
            Case True
                Label_Erzeuger_Passiv_Pumpenleistung.Enabled = True
                Einheit_Erzeuger_Passiv_Pumpenleistung.Enabled = True
                Text_Erzeuger_Passiv_Pumpenleistung.Enabled = True
            Case False
                Label_Erzeuger_Passiv_Pumpenleistung.Enabled = False
                Einheit_Erzeuger_Passiv_Pumpenleistung.Enabled = False
                Text_Erzeuger_Passiv_Pumpenleistung.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Besides the fan power inputs, this also gates the system air change dropdown, so the air
    ''' change can only be chosen when a passive fan is present.
    ''' </summary>
    Private Sub Check_Erzeuger_Passiv_Ventilator_vorhanden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erzeuger_Passiv_Ventilator_vorhanden.CheckedChanged
        Select Case Check_Erzeuger_Passiv_Ventilator_vorhanden.Checked
            Case True
                Label_Erzeuger_Passiv_Ventilatorleistung.Enabled = True
                Einheit_Erzeuger_Passiv_Ventilatorleistung.Enabled = True
                Text_Erzeuger_Passiv_Ventilatorleistung.Enabled = True
                ' The air change row has no unit label, so only the label and the dropdown are
                ' switched here.
                Label_Erzeuger_Passiv_Anlagenluftwechsel.Enabled = True
                Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Enabled = True
            Case False
                Label_Erzeuger_Passiv_Ventilatorleistung.Enabled = False
                Einheit_Erzeuger_Passiv_Ventilatorleistung.Enabled = False
                Text_Erzeuger_Passiv_Ventilatorleistung.Enabled = False
                Label_Erzeuger_Passiv_Anlagenluftwechsel.Enabled = False
                Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Offers the passive fan checkbox only for generator codes that allow one. Exceptions are
    ''' shown in a message and swallowed, so the selection change itself is never undone.
    ''' </summary>
    Private Sub Auswahl_Kaeltemaschine_Art_Passive_Kuehlung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.SelectedIndexChanged
        Try

            With Auswahl_Kaeltemaschine_Art_Passive_Kuehlung

                Dim Kaeltemaschine_Art As Single
                Kaeltemaschine_Art = GetItemData(Auswahl_Kaeltemaschine_Art_Passive_Kuehlung, Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.SelectedIndex)

                Select Case Kaeltemaschine_Art
                    Case 0    '-----------------------------------------------------------------
                        'Absorptionskältemaschine
                    Case 1     '-----------------------------------------------------------------
                        'Kompressionskältemaschine
                    Case 2      '-----------------------------------------------------------------
                        'Adsorptionskältemaschine
                    Case 3      '-----------------------------------------------------------------
                        'Freie Kühlung
                    Case 4      '-----------------------------------------------------------------
                        'Luft-Wasser-Wärmepumpe
                    Case 5  '-----------------------------------------------------------------
                        'Sole-, Wasser-Wärmepumpe
                End Select

                ' Codes 2 to 5 make the fan checkbox available. The user still decides whether to
                ' check it, so enabling it does not change its state.
                Select Case Kaeltemaschine_Art
                    Case 2, 3, 4, 5
                        Label_Erzeuger_Passiv_Ventilator_vorhanden.Enabled = True
                        Check_Erzeuger_Passiv_Ventilator_vorhanden.Enabled = True
                    ' Codes 0 and 1, and any value outside 2 to 5, lock the fan option.
                    Case Else
                        Label_Erzeuger_Passiv_Ventilator_vorhanden.Enabled = False
                        Check_Erzeuger_Passiv_Ventilator_vorhanden.Enabled = False
                        ' Clearing the box raises
                        ' Check_Erzeuger_Passiv_Ventilator_vorhanden_CheckedChanged when it was
                        ' checked, which also disables the fan power and air change inputs. For
                        ' example, switching to code 1 with the fan checked leaves all of them
                        ' disabled.
                        Check_Erzeuger_Passiv_Ventilator_vorhanden.Checked = False
                End Select

            End With
        Catch ex As Exception
            ' Shows the message with its stack trace and leaves the controls in whatever state
            ' they reached before the exception.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try

    End Sub

End Class
