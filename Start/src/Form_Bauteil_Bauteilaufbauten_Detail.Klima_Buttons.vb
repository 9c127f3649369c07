' Edits the climate boundary conditions of the current Bauteilaufbau in the Box_Klima_editieren
' panel. Bauteilaufbau.DIN_Norm_4108_3 picks the target: 0 means Klima and 1 means Klima_2010, and
' both share one set of text boxes. The DIN button only fills those boxes with preset values. OK
' then copies the boxes into the chosen record, hides the panel and calls Alles_Aktualisieren,
' while Abbrechen hides the panel without writing anything back.
Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

#Region "Auswertung"
#Region "Klima"

#Region "Klima Buttons"
    ''' <summary>
    ''' Copies every climate text box into the record that matches the active norm, then closes the
    ''' panel and refreshes.
    ''' </summary>
    Private Sub Button_Klima_OK_Click(sender As Object, e As EventArgs) Handles Button_Klima_OK.Click

        ' For any value other than 0 or 1, no field is written, but the panel still closes and the
        ' refresh still runs.
        Select Case Bauteilaufbau.DIN_Norm_4108_3
            Case 0

                Bauteilaufbau.Klima.Tau_Temp_Innen = Text_Tau_Temp_Innen.Text 'Klimarandbedingung Dampfdiffusion
                Bauteilaufbau.Klima.Tau_Temp_Aussen = Text_Tau_Temp_Aussen.Text
                Bauteilaufbau.Klima.Tau_Feucht_Innen = Text_Tau_Feucht_Innen.Text
                Bauteilaufbau.Klima.Tau_Feucht_Aussen = Text_Tau_Feucht_Aussen.Text
                Bauteilaufbau.Klima.Tau_Dauer = Text_Tau_Stunden.Text

                Bauteilaufbau.Klima.Dunst_Temp_Innen = Text_Dunst_Temp_Innen.Text    'Klimarandbedingung Dampfdiffusion
                Bauteilaufbau.Klima.Dunst_Temp_Aussen = Text_Dunst_Temp_Aussen.Text
                Bauteilaufbau.Klima.Dunst_Feucht_Innen = Text_Dunst_Feucht_Innen.Text
                Bauteilaufbau.Klima.Dunst_Feucht_Aussen = Text_Dunst_Feucht_Aussen.Text
                Bauteilaufbau.Klima.Dunst_Dauer = Text_Dunst_Stunden.Text

                Bauteilaufbau.Klima.Dunst_Wasserdampfteildruck_Innen = Text_Dunst_Wasserdampfteildruck_Innen.Text    'Klimarandbedingung Dampfdiffusion
                Bauteilaufbau.Klima.Dunst_Wasserdampfteildruck_Aussen = Text_Dunst_Wasserdampfteildruck_Aussen.Text
                Bauteilaufbau.Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand = Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text
                Bauteilaufbau.Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach = Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text


            ' Uses the same text boxes and field names as case 0, but writes to Klima_2010, so
            ' switching the norm changes which record the panel edits.
            Case 1

                Bauteilaufbau.Klima_2010.Tau_Temp_Innen = Text_Tau_Temp_Innen.Text 'Klimarandbedingung Dampfdiffusion
                Bauteilaufbau.Klima_2010.Tau_Temp_Aussen = Text_Tau_Temp_Aussen.Text
                Bauteilaufbau.Klima_2010.Tau_Feucht_Innen = Text_Tau_Feucht_Innen.Text
                Bauteilaufbau.Klima_2010.Tau_Feucht_Aussen = Text_Tau_Feucht_Aussen.Text
                Bauteilaufbau.Klima_2010.Tau_Dauer = Text_Tau_Stunden.Text

                Bauteilaufbau.Klima_2010.Dunst_Temp_Innen = Text_Dunst_Temp_Innen.Text    'Klimarandbedingung Dampfdiffusion
                Bauteilaufbau.Klima_2010.Dunst_Temp_Aussen = Text_Dunst_Temp_Aussen.Text
                Bauteilaufbau.Klima_2010.Dunst_Feucht_Innen = Text_Dunst_Feucht_Innen.Text
                Bauteilaufbau.Klima_2010.Dunst_Feucht_Aussen = Text_Dunst_Feucht_Aussen.Text
                Bauteilaufbau.Klima_2010.Dunst_Dauer = Text_Dunst_Stunden.Text

                Bauteilaufbau.Klima_2010.Dunst_Wasserdampfteildruck_Innen = Text_Dunst_Wasserdampfteildruck_Innen.Text    'Klimarandbedingung Dampfdiffusion
                Bauteilaufbau.Klima_2010.Dunst_Wasserdampfteildruck_Aussen = Text_Dunst_Wasserdampfteildruck_Aussen.Text
                Bauteilaufbau.Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand = Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text
                Bauteilaufbau.Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach = Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text

        End Select


        ' This step runs only after every value is stored, so Alles_Aktualisieren sees the updated
        ' record.
        Box_Klima_editieren.Visible = False

        Alles_Aktualisieren()

    End Sub
    ''' <summary>
    ''' Closes the panel without touching Bauteilaufbau, so edits left in the text boxes never reach
    ''' the record.
    ''' </summary>
    Private Sub Button_Klima_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Klima_Abbrechen.Click

        Box_Klima_editieren.Visible = False

    End Sub
    ''' <summary>
    ''' Fills the text boxes with the preset values for the active norm. Nothing is stored until OK
    ''' is pressed, and for a norm value other than 0 or 1 the boxes stay unchanged.
    ''' </summary>
    Private Sub Button_Klima_DIN_Click(sender As Object, e As EventArgs) Handles Button_Klima_DIN.Click
        Select Case Bauteilaufbau.DIN_Norm_4108_3
            Case 0

                ' The integer presets become their text form when assigned, so -10 shows as "-10".
                Text_Tau_Temp_Innen.Text = 20
                Text_Tau_Temp_Aussen.Text = -10
                Text_Tau_Feucht_Innen.Text = 50
                Text_Tau_Feucht_Aussen.Text = 80
                ' The product is 60 days times 24 hours, which is 1440 hours.
                Text_Tau_Stunden.Text = 60 * 24 * 1 '(=1440 Stunden)

                Text_Dunst_Temp_Innen.Text = 12
                Text_Dunst_Temp_Aussen.Text = 12
                Text_Dunst_Feucht_Innen.Text = 70
                Text_Dunst_Feucht_Aussen.Text = 70
                ' The product is 90 days times 24 hours, which is 2160 hours.
                Text_Dunst_Stunden.Text = 90 * 24 * 1 '(=2160 Stunden)

                Text_Dunst_Wasserdampfteildruck_Innen.Text = 0
                Text_Dunst_Wasserdampfteildruck_Aussen.Text = 0
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = 0
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = 0

            ' Compared with case 0, the outside dew temperature is -5 instead of -10 and the dew
            ' period is 2160 hours. The Dunst temperatures and humidities are zero, and the
            ' pressure fields carry values instead.
            Case 1

                Text_Tau_Temp_Innen.Text = 20
                Text_Tau_Temp_Aussen.Text = -5
                Text_Tau_Feucht_Innen.Text = 50
                Text_Tau_Feucht_Aussen.Text = 80
                Text_Tau_Stunden.Text = 90 * 24 * 1 '(=2160 Stunden)

                Text_Dunst_Temp_Innen.Text = 0
                Text_Dunst_Temp_Aussen.Text = 0
                Text_Dunst_Feucht_Innen.Text = 0
                Text_Dunst_Feucht_Aussen.Text = 0
                Text_Dunst_Stunden.Text = 90 * 24 * 1 '(=2160 Stunden)

                ' Case 0 sets these four pressure fields to 0, while this preset uses 1200 for
                ' both partial pressures, 1700 for the wall and 2000 for the roof.
                Text_Dunst_Wasserdampfteildruck_Innen.Text = 1200
                Text_Dunst_Wasserdampfteildruck_Aussen.Text = 1200
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = 1700
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = 2000

        End Select

        ' Moves the focus to the first field so the user can check or adjust the presets before
        ' pressing OK.
        Text_Tau_Temp_Innen.Select()

    End Sub 'DIN temp ermitteln
#End Region 'Klima Buttons
#End Region 'Klima
#End Region 'Auswertung

End Class
