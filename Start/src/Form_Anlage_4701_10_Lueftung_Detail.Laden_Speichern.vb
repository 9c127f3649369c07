' Shows the first ventilation entry, VB_Allgemein.Wohnbau.Lueftung(0), in text boxes, check boxes
' and combo boxes when the form loads, and writes every control back into that entry when OK is
' pressed. Combo boxes are matched and read through their item data, so each stored value is a
' code, not a list position. The Sofortbeenden flag decides whether closing asks for confirmation:
' OK and Cancel set it to 1 before calling formschliessen and Close, so only other ways of closing
' reach the prompt. Changing the procedure selection or any of the four option check boxes calls
' Felder_Aktivieren.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Anlage_4701_10_Lueftung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each field of Lueftung(0) into its control. Setting Checked or SelectedIndex to a
    ''' different value raises the change handlers at the end of this form, so Felder_Aktivieren can
    ''' run several times while loading. It runs first after the procedure is selected and again
    ''' after each option check box is set.
    ''' </summary>
    Private Sub Form_Anlage_4701_10_Lueftung_Detail_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        'Vorbelegen der Eigenschaften 
        With VB_Allgemein.Wohnbau.Lueftung(0)

            Text_Bezeichnung.Text = .Bezeichnung
            Text_Anteil.Text = .q_l_Anteil

            ' Single is used as the loop counter and as the index passed to GetItemData and
            ' SelectedIndex. Its value is converted implicitly at each use, and whole numbers of
            ' list size convert exactly.
            Dim Zaehler As Single

            'Auswahl_Lueftung_Verfahren
            For Zaehler = 0 To Auswahl_Lueftung_Berechnungsverfahren.Items.Count - 1
                ' Scans every entry and selects the one whose item data equals the stored code.
                ' The loop does not stop at a match, so duplicate codes leave the last match
                ' selected. If no entry matches, SelectedIndex keeps whatever value the control
                ' already had. For example, with item data 0, 1 and 2 and a stored value of 2,
                ' index 2 is selected.
                If VB6.GetItemData(Auswahl_Lueftung_Berechnungsverfahren, Zaehler) = .q_l_verfahren Then Auswahl_Lueftung_Berechnungsverfahren.SelectedIndex = Zaehler
            Next


            ' These four flags are set after the procedure combo box, so each CheckedChanged call
            ' to Felder_Aktivieren sees the restored procedure.
            Check_Lueftung_Abluftanlage.Checked = .q_l_Abluftanlage
            Check_Lueftung_WRG.Checked = .q_l_WRG
            Check_Lueftung_WP.Checked = .q_l_WP
            Check_Lueftung_HR.Checked = .q_l_HR

            ' The detailed values are plain text. The combo box with the same subject further down
            ' holds the coded choice.
            Text_Lueftung_Anlagenluftwechsel.Text = .q_l_Anlagenluftwechsel_Detailliert
            Text_Lueftung_Waermebereitstellungsgrad.Text = .q_l_Waermebereitstellungsgrad_Detailliert
            'Auswahl_Lueftung_Anlagenluftwechsel
            For Zaehler = 0 To Auswahl_Lueftung_Anlagenluftwechsel.Items.Count - 1
                ' This line and the following combo box loops use the same match-by-item-data rule
                ' as the procedure selection.
                If VB6.GetItemData(Auswahl_Lueftung_Anlagenluftwechsel, Zaehler) = .q_l_Anlagenluftwechsel Then Auswahl_Lueftung_Anlagenluftwechsel.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Waermebereitstellungsgrad
            For Zaehler = 0 To Auswahl_Lueftung_Waermebereitstellungsgrad.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Waermebereitstellungsgrad, Zaehler) = .q_l_Waermebereitstellungsgrad Then Auswahl_Lueftung_Waermebereitstellungsgrad.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Versorgung
            For Zaehler = 0 To Auswahl_Lueftung_Versorgung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Versorgung, Zaehler) = .q_l_Versorgung Then Auswahl_Lueftung_Versorgung.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Ventilator
            For Zaehler = 0 To Auswahl_Lueftung_Ventilator.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Ventilator, Zaehler) = .q_l_Ventilator Then Auswahl_Lueftung_Ventilator.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Auslegungstemperatur
            For Zaehler = 0 To Auswahl_Lueftung_Auslegungstemperatur.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Auslegungstemperatur, Zaehler) = .q_l_Auslegungstemperatur Then Auswahl_Lueftung_Auslegungstemperatur.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Waermeverlust
            For Zaehler = 0 To Auswahl_Lueftung_Waermeverlust.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Waermeverlust, Zaehler) = .q_l_Waermeverlust Then Auswahl_Lueftung_Waermeverlust.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Anordnung
            For Zaehler = 0 To Auswahl_Lueftung_Anordnung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Anordnung, Zaehler) = .q_l_Anordnung Then Auswahl_Lueftung_Anordnung.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_Regelung
            For Zaehler = 0 To Auswahl_Lueftung_Regelung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Regelung, Zaehler) = .q_l_Regelung Then Auswahl_Lueftung_Regelung.SelectedIndex = Zaehler
            Next

            'Auswahl_Lueftung_WP_Typ
            For Zaehler = 0 To Auswahl_Lueftung_WP_Typ.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_WP_Typ, Zaehler) = .q_l_WP_Typ Then Auswahl_Lueftung_WP_Typ.SelectedIndex = Zaehler
            Next

            'Detailwerte
            Text_Detailwert_Lueftung_Bezeichnung.Text = .q_l_Detail_Bezeichnung
            ' The detail block starts here and repeats the same pattern: text and check boxes are
            ' assigned directly, and combo boxes are selected by code.
            Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Checked = .q_l_Detail_Frostbetrieb_beruecksichtigt
            'Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren
            For Zaehler = 0 To Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, Zaehler) = .q_l_Detail_Schutz_Einfrieren Then Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.SelectedIndex = Zaehler
            Next
            Text_Lueftung_Detailwerte_Grenz_Temperatur.Text = .q_l_Detail_Grenz_Temperatur
            Check_Lueftung_Detailwerte_Grenz_Temperatur.Checked = .q_l_Detail_Grenz_Temperatur_Check
            Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Text = .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator
            Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Text = .q_l_Detail_Volumenbezogene_Ventilatorleistung
            Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Checked = .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check
            Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Checked = .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt
            Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Text = .q_l_Detail_Leistungsbedarf_Regelung
            ' The manufacturer values are grouped by stage. Each group has a heat value and an
            ' auxiliary energy value (the _HE fields), and the generator groups also have an
            ' effort figure.
            Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Text = .q_L_ce_Hersteller
            Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Text = .q_L_ce_Hersteller_HE
            '"Verteilung"
            Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Text = .q_L_d_Hersteller
            Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Text = .q_L_d_Hersteller_HE
            'Luftwechsel
            Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Text = .nA_Hersteller
            Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Text = .q_h_n_Hersteller
            Text_Lueftung_Herstellerwerte_fg.Text = .fG_Hersteller
            Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.Text = .q_L_g_Hersteller_WRG
            Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Text = .e_L_g_Hersteller_WRG
            Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Text = .q_L_g_Hersteller_HE_WRG

            Text_Lueftung_Herstellerwerte_WP_Heizarbeit.Text = .q_L_g_Hersteller_WP
            Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Text = .e_L_g_Hersteller_WP
            Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.Text = .q_L_g_Hersteller_HE_WP
            'Auswahl_Herstellerwerte_Energietraeger_WP
            For Zaehler = 0 To Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.Items.Count - 1
                ' The heat pump and HR generator groups each also have an energy carrier combo
                ' box, matched by code like the others.
                If VB6.GetItemData(Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger, Zaehler) = .q_L_g_Hersteller_Energietraeger_WP Then Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.SelectedIndex = Zaehler
            Next

            Text_Lueftung_Herstellerwerte_HR_Heizarbeit.Text = .q_L_g_Hersteller_HR
            Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Text = .e_L_g_Hersteller_HR
            Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.Text = .q_L_g_Hersteller_HE_HR
            'Auswahl_Herstellerwerte_Energietraeger_HR
            For Zaehler = 0 To Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.Items.Count - 1
                If VB6.GetItemData(Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger, Zaehler) = .q_L_g_Hersteller_Energietraeger_HR Then Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.SelectedIndex = Zaehler
            Next

        End With

    End Sub

    ''' <summary>
    ''' Checks one combination first, then hides the form and copies every control back into
    ''' Lueftung(0) in the same order Load read them.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As System.EventArgs) Handles Button_OK.Click

        Try
            With VB_Allgemein.Wohnbau.Lueftung(0)
                ' HR checked while WRG and WP are both unchecked is rejected. The message is
                ' shown, focus moves to the name field, and the method returns before any field is
                ' written, so Lueftung(0) keeps its old values.
                If Check_Lueftung_WRG.Checked = False And Check_Lueftung_WP.Checked = False And Check_Lueftung_HR.Checked = True Then
                    MsgBox(MySprache(My.Settings.Meldung_nur_HR))
                    Text_Bezeichnung.Select()
                    Exit Sub
                Else
                    ' The form is hidden only once the check has passed. The Catch block shows it
                    ' again if any assignment below throws.
                    Me.Visible = False
                End If
                .Bezeichnung = Text_Bezeichnung.Text
                ' Each combo box stores the item data of its selected entry, which is the same
                ' code Load matches against. Values that were loaded and left unchanged therefore
                ' come back as the same codes.
                .q_l_verfahren = VB6.GetItemData(Auswahl_Lueftung_Berechnungsverfahren, Auswahl_Lueftung_Berechnungsverfahren.SelectedIndex)
                .q_l_Abluftanlage = Check_Lueftung_Abluftanlage.Checked
                .q_l_WRG = Check_Lueftung_WRG.Checked
                .q_l_WP = Check_Lueftung_WP.Checked
                .q_l_HR = Check_Lueftung_HR.Checked
                ' Text box contents are assigned directly to the entry's fields. Any exception
                ' raised by one of these assignments goes to the Catch block, and the fields after
                ' it are not written.
                .q_l_Anlagenluftwechsel_Detailliert = Text_Lueftung_Anlagenluftwechsel.Text
                .q_l_Waermebereitstellungsgrad_Detailliert = Text_Lueftung_Waermebereitstellungsgrad.Text
                .q_l_Anlagenluftwechsel = VB6.GetItemData(Auswahl_Lueftung_Anlagenluftwechsel, Auswahl_Lueftung_Anlagenluftwechsel.SelectedIndex)
                .q_l_Waermebereitstellungsgrad = VB6.GetItemData(Auswahl_Lueftung_Waermebereitstellungsgrad, Auswahl_Lueftung_Waermebereitstellungsgrad.SelectedIndex)
                .q_l_Versorgung = VB6.GetItemData(Auswahl_Lueftung_Versorgung, Auswahl_Lueftung_Versorgung.SelectedIndex)
                .q_l_Ventilator = VB6.GetItemData(Auswahl_Lueftung_Ventilator, Auswahl_Lueftung_Ventilator.SelectedIndex)
                .q_l_Auslegungstemperatur = VB6.GetItemData(Auswahl_Lueftung_Auslegungstemperatur, Auswahl_Lueftung_Auslegungstemperatur.SelectedIndex)
                .q_l_Waermeverlust = VB6.GetItemData(Auswahl_Lueftung_Waermeverlust, Auswahl_Lueftung_Waermeverlust.SelectedIndex)
                .q_l_Anordnung = VB6.GetItemData(Auswahl_Lueftung_Anordnung, Auswahl_Lueftung_Anordnung.SelectedIndex)
                .q_l_Regelung = VB6.GetItemData(Auswahl_Lueftung_Regelung, Auswahl_Lueftung_Regelung.SelectedIndex)
                .q_l_WP_Typ = VB6.GetItemData(Auswahl_Lueftung_WP_Typ, Auswahl_Lueftung_WP_Typ.SelectedIndex)
                .q_l_Detail_Bezeichnung = Text_Detailwert_Lueftung_Bezeichnung.Text
                .q_l_Detail_Frostbetrieb_beruecksichtigt = Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Checked
                .q_l_Detail_Schutz_Einfrieren = VB6.GetItemData(Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.SelectedIndex)
                .q_l_Detail_Grenz_Temperatur = Text_Lueftung_Detailwerte_Grenz_Temperatur.Text
                .q_l_Detail_Grenz_Temperatur_Check = Check_Lueftung_Detailwerte_Grenz_Temperatur.Checked
                .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator = Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Text
                .q_l_Detail_Volumenbezogene_Ventilatorleistung = Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Text
                .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Checked
                .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt = Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Checked
                .q_l_Detail_Leistungsbedarf_Regelung = Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Text
                .q_L_ce_Hersteller = Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Text
                .q_L_ce_Hersteller_HE = Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Text
                '"Verteilung"
                .q_L_d_Hersteller = Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Text
                .q_L_d_Hersteller_HE = Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Text
                'Luftwechsel
                .nA_Hersteller = Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Text
                .q_h_n_Hersteller = Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Text
                .fG_Hersteller = Text_Lueftung_Herstellerwerte_fg.Text
                .q_L_g_Hersteller_WRG = Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.Text
                .e_L_g_Hersteller_WRG = Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Text
                .q_L_g_Hersteller_HE_WRG = Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Text
                .q_L_g_Hersteller_WP = Text_Lueftung_Herstellerwerte_WP_Heizarbeit.Text
                .e_L_g_Hersteller_WP = Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Text
                .q_L_g_Hersteller_HE_WP = Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.Text
                ' This energy carrier code is written between the heat pump text values and the HR
                ' values, following the layout Load uses.
                .q_L_g_Hersteller_Energietraeger_WP = VB6.GetItemData(Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger, Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.SelectedIndex)
                .q_L_g_Hersteller_HR = Text_Lueftung_Herstellerwerte_HR_Heizarbeit.Text
                .e_L_g_Hersteller_HR = Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Text
                .q_L_g_Hersteller_HE_HR = Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.Text
                .q_L_g_Hersteller_Energietraeger_HR = VB6.GetItemData(Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger, Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.SelectedIndex)
            End With
        Catch ex As Exception
            ' After the message, the window is shown again and stays open for correction. Fields
            ' assigned before the failing line keep their new values in Lueftung(0), and later
            ' ones keep their old values until OK succeeds.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try
        ' Setting the flag to 1 before Close makes OnClosing skip its confirmation prompt. The
        ' values were already saved, so closing needs no further question.
        Sofortbeenden = 1
        ' formschliessen receives this form's Name. It is called here and not in OnClosing,
        ' because OnClosing only calls it on the prompt path when the flag is 0.
        formschliessen(Name)
        Me.Close()


    End Sub

    ''' <summary>
    ''' Discards the edits, since nothing is copied into Lueftung(0). It then follows the same hide,
    ''' flag, formschliessen and Close sequence as OK, so the form closes without the prompt.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' The base class runs first, so Closing event handlers run before the prompt. The prompt
    ''' appears only while Sofortbeenden is 0, which means OK and Cancel, both of which set it to 1,
    ''' never reach it.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        If Sofortbeenden = 0 Then
            ' Antwort holds the MsgBoxResult as a number, and the comparison with MsgBoxResult.No
            ' relies on that numeric value.
            Dim Antwort As Single
            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            ' Answering No cancels the close and shows the form again. Answering Yes calls
            ' formschliessen and lets the close continue without saving the controls into
            ' Lueftung(0).
            If Antwort = MsgBoxResult.No Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each change handler below only calls Felder_Aktivieren. Because Load sets these controls
    ''' from stored values, these handlers can also fire before the user touches anything.
    ''' </summary>
    Private Sub Auswahl_Lueftung_Berechnungsverfahren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Lueftung_Berechnungsverfahren.SelectedIndexChanged
        Call Felder_Aktivieren()
    End Sub

    ''' <summary>
    ''' Runs when the exhaust system check box changes, whether the user clicks it or Load assigns a
    ''' different value.
    ''' </summary>
    Private Sub Check_Lueftung_Abluftanlage_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Lueftung_Abluftanlage.CheckedChanged
        Call Felder_Aktivieren()
    End Sub

    ''' <summary>
    ''' Runs for the heat pump option. OK refuses HR alone, so WP and WRG are the two flags that
    ''' make HR acceptable.
    ''' </summary>
    Private Sub Check_Lueftung_WP_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Lueftung_WP.CheckedChanged
        Call Felder_Aktivieren()
    End Sub

    ''' <summary>
    ''' Runs for the heat recovery option. It is one of the two flags OK requires when HR is
    ''' checked.
    ''' </summary>
    Private Sub Check_Lueftung_WRG_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Lueftung_WRG.CheckedChanged
        Call Felder_Aktivieren()
    End Sub

    ''' <summary>
    ''' Runs for the HR option. HR checked with WRG and WP both unchecked is accepted here, but OK
    ''' blocks saving that combination.
    ''' </summary>
    Private Sub Check_Lueftung_HR_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Lueftung_HR.CheckedChanged
        Call Felder_Aktivieren()
    End Sub

End Class
