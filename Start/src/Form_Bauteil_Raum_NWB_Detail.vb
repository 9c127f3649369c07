' Edits one room record in the shared VB_BT_Raum array. The constructor fills the zone list and
' the captions, Load copies the record's values and formulas into the controls, and OK writes them
' back. Each zone list item stores the real zone number as ItemData, so an item's list index and
' its zone number can differ. Sofortbeenden tells a close started by OK or Cancel, which closes
' without asking, from a close through the window frame, which asks first.
Imports Microsoft.VisualBasic.Compatibility

Public Class Form_Bauteil_Raum_NWB_Detail


    ''' <summary>
    ''' Index into VB_BT_Raum. It is set in the constructor, before Load reads it.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' Stays 0 until OK or Cancel sets it to 1. OnClosing asks for confirmation only while it is 0.
    ''' </summary>
    Private Sofortbeenden As Single = 0


    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügt Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Zone)



        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Zonen laden
        Dim VB_Zaehler As Single
        Dim VB_Zone_Zaehler As Single = 0
        ' Only active zones are listed, so list positions are packed. Example: zones 1 and 3
        ' active, zone 2 inactive, gives index 0 with ItemData 1 and index 1 with ItemData 3.
        For VB_Zaehler = 1 To VB_Anzahl_Zonen
            If VB_Zonen(VB_Zaehler).Aktiv Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & VB_Zaehler & " (" & VB_Zonen(VB_Zaehler).Bezeichnung & ")")
                ' The zone number goes into ItemData because the list index no longer matches the
                ' zone number once a zone is skipped.
                VB6.SetItemData(Auswahl_Zone1, VB_Zone_Zaehler, VB_Zaehler) '<--hier, ItemData 1 sonst klappt es nicht im Array, wenn eine Zone weggelassen wurde
                VB_Zone_Zaehler = VB_Zone_Zaehler + 1
            End If
        Next VB_Zaehler

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Bruttoflaeche)
        Label_Nettoflaeche.Text = MySprache(My.Settings.Beschriftung_Nettogrundflaeche)
        Label_Nutzflaeche.Text = MySprache(My.Settings.Beschriftung_Nutzflaeche)
        Label_Bruttovolumen.Text = MySprache(My.Settings.Beschriftung_Bruttovolumen)
        Label_Lueftungsvolumen.Text = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' For version type 7 with these Energiegesetz values the zone frame is hidden. The list is
        ' still filled, so Load's preselection and OK's write-back of Zone1 still run unseen.
        Select Case VB_Version.Typ
            Case 7
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 5, 6, 8, 10, 12, 14
                        Frame_Zone.Visible = False
                End Select
        End Select

    End Sub

    Private Sub Form_Raum_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim VB_Zaehler As Single
        With VB_BT_Raum(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            FormelControl_Bruttoflaeche.Wert = FormatNumber(.Bruttoflaeche)
            FormelControl_Bruttoflaeche.Formel = .Bruttoflaeche_Formel
            FormelControl_Nettoflaeche.Wert = FormatNumber(.Nettoflaeche)
            FormelControl_Nettoflaeche.Formel = .Nettoflaeche_Formel
            FormelControl_Nutzflaeche.Wert = FormatNumber(.Nutzflaeche)
            FormelControl_Nutzflaeche.Formel = .Nutzflaeche_Formel
            FormelControl_Bruttovolumen.Wert = FormatNumber(.Bruttovolumen)
            FormelControl_Bruttovolumen.Formel = .Bruttovolumen_Formel
            FormelControl_Lueftungsvolumen.Wert = FormatNumber(.Lueftungsvolumen)
            FormelControl_Lueftungsvolumen.Formel = .Lueftungsvolumen_Formel


            ' Searches by ItemData rather than by index, so the zone number stored in Zone1 finds
            ' its item. If no active zone matches, SelectedIndex stays -1.
            For VB_Zaehler = 0 To Auswahl_Zone1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone1, VB_Zaehler) = .Zone1 Then
                    Auswahl_Zone1.SelectedIndex = VB_Zaehler
                End If
            Next VB_Zaehler

        End With

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Try

            ' An empty name stops here, before the form is hidden or any field is written, so the
            ' record is unchanged and the user can correct it.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Call Text_Bezeichnung.Select()
                Exit Sub
            End If

            Me.Visible = False

            ' Formula controls give both a computed value and its formula text. Both are stored so
            ' the formula can be shown again on the next Load.
            With VB_BT_Raum(VB_Nummer_Bauteil)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Bruttoflaeche = FormelControl_Bruttoflaeche.Wert
                .Bruttoflaeche_Formel = FormelControl_Bruttoflaeche.Formel
                .Nettoflaeche = FormelControl_Nettoflaeche.Wert
                .Nettoflaeche_Formel = FormelControl_Nettoflaeche.Formel
                .Nutzflaeche = FormelControl_Nutzflaeche.Wert
                .Nutzflaeche_Formel = FormelControl_Nutzflaeche.Formel
                .Bruttovolumen = FormelControl_Bruttovolumen.Wert
                .Bruttovolumen_Formel = FormelControl_Bruttovolumen.Formel
                .Lueftungsvolumen = FormelControl_Lueftungsvolumen.Wert
                .Lueftungsvolumen_Formel = FormelControl_Lueftungsvolumen.Formel
                ' With no selection, for example when the stored zone is now inactive, Zone1 keeps
                ' its old value instead of being overwritten.
                If Auswahl_Zone1.SelectedIndex >= 0 Then .Zone1 = VB6.GetItemData(Auswahl_Zone1, Auswahl_Zone1.SelectedIndex)
            End With
        Catch ex As Exception

        End Try

        ' Setting the flag before Close makes OnClosing skip the prompt. formschliessen is called
        ' here because OnClosing only calls it on its prompt path.
        Sofortbeenden = 1
        Call formschliessen(Me.Name)
        Me.Close()

    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Visible = False

        ' Cancel discards edits: nothing is written to VB_BT_Raum. It closes the same way as OK,
        ' without a prompt.
        Sofortbeenden = 1
        Call formschliessen(Me.Name)
        Me.Close()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        MyBase.OnClosing(e)

        ' Reached only when the window is closed through its frame. Answering No cancels the close
        ' and makes the form visible again. Yes lets it close after calling formschliessen.
        If Sofortbeenden = 0 Then
            Dim VB_Antwort As Single
            VB_Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            If VB_Antwort = vbNo Then
                e.Cancel = True
                Me.Visible = True
            Else
                Call formschliessen(Me.Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts digits and backspace. A comma or point typed into empty or fully selected text
    ''' becomes "0,". Once the text holds a comma, further separators are dropped. Any other key is
    ''' suppressed.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Numerische Felder, Kommazahlen
        With sender
            Select Case (Asc(e.KeyChar))
                Case 44, 46 : 'Komma, Punkt
                    If InStr(.Text, ",") < 1 Then
                        ' ein Komma wurde noch nicht hinzugefügt
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            ' das erste Zeichen ist ein Komma
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        End If
                    Else
                        ' es wurde schon ein Komma hinzugefügt
                        e.Handled = True
                    End If
                Case 48 To 57, 8 :  ' Zahlen, Löschtaste
                    ' zulassen
                Case Else
                    ' alle Zeichen, die nicht zulässig sind
                    ' unterdrücken
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Selects the whole content on focus so that typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Text_Bezeichnung.Enter, FormelControl_Bruttovolumen.Enter, FormelControl_Bruttoflaeche.Enter, FormelControl_Lueftungsvolumen.Enter

        Call Text_Markieren(sender)

    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)
        ' The late-bound Select(0, length) fails on a control that lacks that overload. Such
        ' errors are swallowed, so entering the control has no effect.
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter (13) moves focus forward to the next tab stop, including nested controls. The last
    ''' argument wraps from the last control back to the first.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Text_Bezeichnung.KeyPress, FormelControl_Bruttovolumen.KeyPress, FormelControl_Bruttoflaeche.KeyPress, FormelControl_Nettoflaeche.KeyPress, FormelControl_Nutzflaeche.KeyPress, FormelControl_Lueftungsvolumen.KeyPress, Auswahl_Zone1.KeyPress, UltraTabControl.KeyPress

        With sender
            Select Case (Asc(e.KeyChar))
                Case 13 ' Enter
                    Me.SelectNextControl(sender, True, True, True, True)
            End Select
        End With

    End Sub

End Class
