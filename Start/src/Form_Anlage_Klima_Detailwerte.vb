''' <summary>
''' Edits the chilled-water distribution circuit length and its active flag for one zone in the
''' shared VB_Zonen collection. The constructor stores the zone index, applies styling and
''' translated captions, and disables the length box. Load then copies the zone's stored values into
''' the controls. OK writes both values back and closes the form, while Cancel closes without
''' writing. Non-numeric length input is reset to 0 when the box loses focus.
''' </summary>
Public Class Form_Anlage_Klima_Detailwerte
    ''' <summary>
    ''' Zone index passed in by the caller, used without checks to index VB_Zonen in both Load and
    ''' OK.
    ''' </summary>
    Dim VB_Nummer_Zonen As Single


    Sub New(ByVal Nummer_Zonen As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            'Variablen zuweisen
            VB_Nummer_Zonen = Nummer_Zonen

            'Optik anpassen
            FormHintergrundFarbe(VB_Version.Optik, Me)
            GroupBoxStyle(VB_Version.Optik, Group_Detailwerte_Klima)

            'Form übersetzen
            Group_Detailwerte_Klima.Text = MySprache(My.Settings.Beschriftung_Detailwerte_Klima)
            Label_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung)

            Label_Kaltwasserverteilkreis.Text = MySprache(My.Settings.Beschriftung_Kaltwasserverteilkreis)
            Label_Kaltwasserverteilkreis_Laenge.Text = MySprache(My.Settings.Beschriftung_Laenge)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

            'Eigenschaften deaktivieren
            Text_Kaltwasserverteilkreis_Laenge.Enabled = False

        Catch ex As Exception
            MsgBox((ex.Message & ("-" & ex.StackTrace)))

        End Try


    End Sub

    'OK, Form laden
    Private Sub Form_Anlage_Klima_Detailwerte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try


            'Daten aus Parameterdatei entnehmen
            With VB_Zonen(VB_Nummer_Zonen)

                'Detailwerte Klima
                Text_Kaltwasserverteilkreis_Laenge.Text = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis
                Check_Kaltwasserverteilkreis_Laenge.Checked = .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv

            End With

        Catch ex As Exception
            MsgBox((ex.Message & ("-" & ex.StackTrace)))

        End Try

    End Sub
    'Button Abbrechen
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Closes without touching VB_Zonen, so any edits are discarded.
        Me.Close()
    End Sub

    'Button OK
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

            'Daten in Parameterdatei eintragen
            With VB_Zonen(VB_Nummer_Zonen)

                'Detailwerte Klima
                .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = Text_Kaltwasserverteilkreis_Laenge.Text
                ' The length text is saved even while the flag is off, so an inactive length is
                ' still kept for later.
                .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = Check_Kaltwasserverteilkreis_Laenge.Checked
            End With

        Catch ex As Exception
            MsgBox((ex.Message & ("-" & ex.StackTrace)))

        End Try

        ' Runs after the Catch too, so a failed write still closes the dialog once the message box
        ' is dismissed.
        Me.Close()

    End Sub

    'Steigleitung Länge anwenden
    Private Sub Check_Kaltwasserverteilkreis_Laenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Kaltwasserverteilkreis_Laenge.CheckedChanged
        ' The checkbox is the only thing that unlocks the length field.
        If Check_Kaltwasserverteilkreis_Laenge.Checked = True Then
            Text_Kaltwasserverteilkreis_Laenge.Enabled = True
        Else
            Text_Kaltwasserverteilkreis_Laenge.Enabled = False
        End If
    End Sub

    'Eingaben überprüfen
    Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Kaltwasserverteilkreis_Laenge.LostFocus
        ' Example: typing "abc" fails IsNumeric, the text becomes "0", and focus is sent back to
        ' the box.
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()

        End If
    End Sub


End Class
