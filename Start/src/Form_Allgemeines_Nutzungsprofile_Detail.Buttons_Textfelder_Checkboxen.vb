' Edits one entry of VB_Zonen_Nutzungsprofil, the one at index VB_Nummer_Randbedingung, through
' the usage-profile detail form. OK copies every control into that entry, taking text boxes as
' typed and combo boxes through their ItemData numbers; Cancel writes nothing. Both buttons and
' the window's own close box end in OnClosing, so formschliessen(Me.Name) runs on every close.
' Entering a numeric box selects its text, and leaving one replaces non-numeric text with 0. The
' parent-usage check box enables or disables the schedule controls depending on the legislation
' code in VB_Allgemein. Option Strict Off is what lets the late-bound calls on sender and the
' implicit text-to-field conversions compile.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

#Region "Variablen"
    'Deklaration der Variablen für das Formular. 
#End Region

#Region "Steuerelemente"
#End Region

#Region "Buttons"
    ''' <summary>
    ''' Hides the form first, then overwrites every field of the selected profile entry, and only
    ''' then closes. Every field is written, whether or not its control was changed, so the entry
    ''' afterwards matches the form exactly.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Visible = False

        'Schreiben der geänderten Daten in die entsprechende Variable 
        With VB_Zonen_Nutzungsprofil(VB_Nummer_Randbedingung)
            ' The text boxes are assigned straight to the record fields. Where a field is numeric,
            ' Option Strict Off converts the string at assignment, which is why the LostFocus
            ' handler keeps most numeric boxes numeric.
            .Bezeichnung = Text_Bezeichnung.Text
            .Beschreibung = Text_Beschreibung.Text

            ' These four boxes are handled by neither the Enter nor the LostFocus handler, so
            ' their text reaches the record exactly as typed.
            .Nummer_2018 = Text_Nummer_2018.Text
            .Nutzungsprofil_XML_2018 = Text_Nutzungsprofil_XML_2018.Text
            .Nummer_2023 = Text_Nummer_2023.Text
            .Nutzungsprofil_XML_2023 = Text_Nutzungsprofil_XML_2023.Text

            ' Check boxes map one to one onto Boolean flags of the entry.
            .Aktiv = CheckAktiv.Checked
            .DIN = CheckDIN.Checked

            ' Only the checked state is saved here. The enabling and disabling it causes on screen
            ' is handled in Check_Uebergeordnete_Nutzung_CheckedChanged and is not stored.
            .Uebergeordnete_Nutzung = Check_Uebergeordnete_Nutzung.Checked

            ' GetItemData returns the number attached to the selected list entry, not its visible
            ' text. The combo lists must therefore have been filled with ItemData values that
            ' match what the record expects.
            .Taegliche_Nutzungszeit_von = VB6.GetItemData(Combo_Taegliche_Nutzungszeit_von, Combo_Taegliche_Nutzungszeit_von.SelectedIndex)
            .Taegliche_Nutzungszeit_bis = VB6.GetItemData(Combo_Taegliche_Nutzungszeit_bis, Combo_Taegliche_Nutzungszeit_bis.SelectedIndex)

            ' These annual-usage boxes are checked by the LostFocus handler, so by the time OK is
            ' pressed they hold either a number or "0".
            .Jaehrliche_Nutzungstage = Text_jaehrliche_Nutzungstage.Text
            .Jaehrliche_Nutzungsstunden_Tag = Text_jaehrliche_Nutzungsstunden_Tag.Text
            .Jaehrliche_Nutzungsstunden_Nacht = Text_jaehrliche_Nutzungsstunden_Nacht.Text

            ' The RLT and heating times are read the same way as the usage times above, through
            ' the ItemData of the selected entry.
            .Taegliche_Betriebszeit_RLT_von = VB6.GetItemData(Combo_Taegliche_Betriebszeit_RLT_von, Combo_Taegliche_Betriebszeit_RLT_von.SelectedIndex)
            .Taegliche_Betriebszeit_RLT_bis = VB6.GetItemData(Combo_Taegliche_Betriebszeit_RLT_bis, Combo_Taegliche_Betriebszeit_RLT_bis.SelectedIndex)

            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Text

            .Taegliche_Betriebszeit_Heizung_von = VB6.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_von, Combo_Taegliche_Betriebszeit_Heizung_von.SelectedIndex)
            .Taegliche_Betriebszeit_Heizung_bis = VB6.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_bis, Combo_Taegliche_Betriebszeit_Heizung_bis.SelectedIndex)

            .Nutzung_niedrige_Innentemperatur = Check_Nutzung_niedrige_Innentemperatur.Checked

            ' The heating and cooling temperature boxes are all in the LostFocus list, so each
            ' arrives here as a number or as "0".
            .Raum_Solltemperatur_Heizung = Text_Raum_Solltemperatur_Heizung.Text
            .Raum_Solltemperatur_Kuehlung = Text_Raum_Solltemperatur_Kuehlung.Text
            .Minimaltemperatur_Auslegung_Heizung = Text_Minimaltemperatur_Auslegung_Heizung.Text
            .Maximaltemperatur_Auslegung_Kuehlung = Text_Minimaltemperatur_Auslegung_Kuehlung.Text
            .Temperaturabsenkung_reduzierter_Betrieb = Text_Temperaturabsenkung_reduzierter_Betrieb.Text

            ' The humidity requirement and the climate tables are stored as ItemData codes.
            ' Changing the order or content of those combo lists changes what gets saved.
            .Feuchteanforderung = VB6.GetItemData(Combo_Feuchteanforderung, Combo_Feuchteanforderung.SelectedIndex)

            ' The 2018 table and the two 2023 tables are all saved on every OK, whatever the
            ' current legislation code is.
            .Klimakennwerttabelle_2018 = VB6.GetItemData(Combo_Klimakennwerttabelle_2018, Combo_Klimakennwerttabelle_2018.SelectedIndex)
            .Klimakennwerttabelle_1_2023 = VB6.GetItemData(Combo_Klimakennwerttabelle_1_2023, Combo_Klimakennwerttabelle_1_2023.SelectedIndex)
            .Klimakennwerttabelle_2_2023 = VB6.GetItemData(Combo_Klimakennwerttabelle_2_2023, Combo_Klimakennwerttabelle_2_2023.SelectedIndex)
            .keine_Kuehlfunktion_Referenzgebaeude = Check_keine_Kuehlfunktion_Referenzgebaeude.Checked

            ' The per-person and per-area air-flow boxes are checked by LostFocus. The minimum
            ' outdoor-air, RLT absence and partial-operation boxes only get the select-on-enter
            ' behaviour, so their text is saved unchecked.
            .Luftvolumenstrom_personenbezogen = Text_Luftvolumenstrom_personenbezogen.Text
            .Luftvolumenstrom_flaechenbezogen = Text_Luftvolumenstrom_flaechenbezogen.Text
            .Mindestaußenluftvolumenstrom_Gebaeude = Text_Mindestaußenluftvolumenstrom_Gebaeude.Text
            .Relative_Abwesenheit_RLT = Text_Relative_Abwesenheit_RLT.Text
            .Teilbetriebsfaktor_Gebaeudebetriebszeit = Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Text

            ' The four air-change boxes are in neither handler list, so they are neither selected
            ' on entry nor reset to 0 on leaving.
            .Luftvolumenstrom_Luftwechsel_von = Text_Luftvolumenstrom_Luftwechsel_von.Text
            .Luftvolumenstrom_Luftwechsel_bis = Text_Luftvolumenstrom_Luftwechsel_bis.Text
            .Luftvolumenstrom_Luftwechsel_Luft_von = Text_Luftvolumenstrom_Luftwechsel_Luft_von.Text
            .Luftvolumenstrom_Luftwechsel_Luft_bis = Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Text
            .Wartungswert_der_Beleuchtung_erforderlich = Text_Wartungswert_der_Beleuchtung_erforderlich.Text
            .Wartungswert_minus_1_Stufe_der_Beleuchtung = Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Text
            .Wartungswert_plus_1_Stufe_der_Beleuchtung = Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Text
            .Wartungswert_plus_2_Stufe_der_Beleuchtung = Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Text

            .Hoehe_der_Nutzebene = Text_Hoehe_der_Nutzebene.Text
            .Minderungsfaktor = Text_Minderungsfaktor.Text
            .relative_Abwesenheit = Text_relative_Abwesenheit.Text
            .Raumindex = Text_Raumindex.Text
            .Minderungsfaktor_Betriebszeit = Text_Minderungsfaktor_Betriebszeit.Text
            .Anpassungsfaktor_vertikaler_Flaechen = Text_Anpassungsfaktor_vertikaler_Flaechen.Text

            .Belegungsdichte_gering = Text_Belegungsdichte_gering.Text
            .Belegungsdichte_mittel = Text_Belegungsdichte_mittel.Text
            .Belegungsdichte_hoch = Text_Belegungsdichte_hoch.Text

            .Intern_Personen_Vollnutzung = Text_Intern_Personen_Vollnutzung.Text
            .Intern_Personen_tief = Text_Intern_Personen_tief.Text
            .Intern_Personen_mittel = Text_Intern_Personen_mittel.Text
            .Intern_Personen_hoch = Text_Intern_Personen_hoch.Text
            .Intern_Arbeitshilfen_Vollnutzung = Text_Intern_Arbeitshilfen_Vollnutzung.Text
            .Intern_Arbeitshilfen_tief = Text_Intern_Arbeitshilfen_tief.Text
            .Intern_Arbeitshilfen_mittel = Text_Intern_Arbeitshilfen_mittel.Text
            .Intern_Arbeitshilfen_hoch = Text_Intern_Arbeitshilfen_hoch.Text

            .Intern_Waermezufuhr_Personen_tief = Text_Intern_Waermezufuhr_Personen_tief.Text
            .Intern_Waermezufuhr_Personen_mittel = Text_Intern_Waermezufuhr_Personen_mittel.Text
            .Intern_Waermezufuhr_Personen_hoch = Text_Intern_Waermezufuhr_Personen_hoch.Text
            .Intern_Waermezufuhr_Arbeitshilfen_tief = Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Text
            .Intern_Waermezufuhr_Arbeitshilfen_mittel = Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Text
            .Intern_Waermezufuhr_Arbeitshilfen_hoch = Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Text
            .Intern_Waermezufuhr_tief = Text_Intern_Waermezufuhr_tief.Text
            .Intern_Waermezufuhr_mittel = Text_Intern_Waermezufuhr_mittel.Text
            .Intern_Waermezufuhr_hoch = Text_Intern_Waermezufuhr_hoch.Text

            ' The automation-grade summands and the f_adapt factors select their text on entry but
            ' are not in the LostFocus list, so non-numeric text can reach these fields.
            .Summand_Automationsgrad_D = Text_Summand_Automationsgrad_D.Text
            .Summand_Automationsgrad_C = Text_Summand_Automationsgrad_C.Text
            .Summand_Automationsgrad_B = Text_Summand_Automationsgrad_B.Text
            .Summand_Automationsgrad_A = Text_Summand_Automationsgrad_A.Text

            .f_adapt_D = Text_f_adapt_D.Text
            .f_adapt_C = Text_f_adapt_C.Text
            .f_adapt_B = Text_f_adapt_B.Text
            .f_adapt_A = Text_f_adapt_A.Text
        End With

        ' Runs formschliessen before Close. Close then raises OnClosing, which calls
        ' formschliessen a second time with the same name.
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves the profile entry as it was, because nothing is copied from the controls on
    ''' this path.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        'Variable löschen, dass das Formular geschlossen
        formschliessen(Me.Name)

        ' Close raises OnClosing, so formschliessen is reached here a second time as well.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Covers every way the form can close: both buttons and the window's close box. For the close
    ''' box, this is the only place formschliessen is called.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' The base call raises the Closing event first. formschliessen then runs even if a handler
        ' has set e.Cancel, because the flag is never checked.
        MyBase.OnClosing(e)

        'Variable löschen, dass das Formular geschlossen
        formschliessen(Me.Name)
    End Sub
#End Region

#Region "Inhalt der Textboxen markieren beim Anklicken"
    ''' <summary>
    ''' One handler serves all numeric boxes listed in Handles. A box added to the form gets the
    ''' select-all behaviour only once it is added to this list.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_jaehrliche_Nutzungsstunden_Tag.Enter, Text_jaehrliche_Nutzungstage.Enter, Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Enter, Text_jaehrliche_Nutzungsstunden_Nacht.Enter, Text_Temperaturabsenkung_reduzierter_Betrieb.Enter, Text_Minimaltemperatur_Auslegung_Kuehlung.Enter, Text_Minimaltemperatur_Auslegung_Heizung.Enter, Text_Raum_Solltemperatur_Kuehlung.Enter, Text_Raum_Solltemperatur_Heizung.Enter, Text_Luftvolumenstrom_flaechenbezogen.Enter, Text_Luftvolumenstrom_personenbezogen.Enter, Text_Minderungsfaktor_Betriebszeit.Enter, Text_Raumindex.Enter, Text_relative_Abwesenheit.Enter, Text_Minderungsfaktor.Enter, Text_Hoehe_der_Nutzebene.Enter, Text_Wartungswert_der_Beleuchtung_erforderlich.Enter, Text_Belegungsdichte_hoch.Enter, Text_Belegungsdichte_mittel.Enter, Text_Belegungsdichte_gering.Enter, Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Enter, Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Enter, Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Enter, Text_Intern_Waermezufuhr_Personen_hoch.Enter, Text_Intern_Waermezufuhr_Personen_mittel.Enter, Text_Intern_Waermezufuhr_Personen_tief.Enter, Text_Intern_Arbeitshilfen_Vollnutzung.Enter, Text_Intern_Personen_Vollnutzung.Enter, Text_Intern_Arbeitshilfen_hoch.Enter, Text_Intern_Arbeitshilfen_mittel.Enter, Text_Intern_Arbeitshilfen_tief.Enter, Text_Intern_Personen_hoch.Enter, Text_Intern_Personen_mittel.Enter, Text_Intern_Personen_tief.Enter, Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Enter, Text_Relative_Abwesenheit_RLT.Enter, Text_Mindestaußenluftvolumenstrom_Gebaeude.Enter, Text_Summand_Automationsgrad_B.Enter, Text_Summand_Automationsgrad_C.Enter, Text_Summand_Automationsgrad_D.Enter, Text_f_adapt_A.Enter, Text_f_adapt_B.Enter, Text_f_adapt_C.Enter, Text_f_adapt_D.Enter, Text_Summand_Automationsgrad_A.Enter, Text_Anpassungsfaktor_vertikaler_Flaechen.Enter, Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Enter, Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Enter, Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Enter, Text_Intern_Waermezufuhr_hoch.Enter, Text_Intern_Waermezufuhr_mittel.Enter, Text_Intern_Waermezufuhr_tief.Enter
        ' Passes the box itself, so a single helper works for every control in the list.
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Selects the whole text, so the first key pressed replaces the value instead of adding to it.
    ''' For example, with "21" in the box, the call is Select(0, 2).
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        ' sender is an Object, so Select and Text are resolved at run time. The Try catches the
        ' error thrown when sender has no such members.
        Try
            'Markieren der Eingabe sonst Eingabe dieselbe Zahl 
            sender.Select(0, sender.Text.Length)
        Catch Excep As System.Exception
            ' Any failure is swallowed, and the box simply keeps its caret where it was.
            Return
        End Try
    End Sub
#End Region

#Region "Lost Focus"
    ''' <summary>
    ''' Guards the numeric boxes in the Handles list. This list is shorter than the Enter list: the
    ''' Summand, f_adapt, RLT absence, partial-operation and minimum outdoor-air boxes are not in
    ''' it.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_jaehrliche_Nutzungsstunden_Tag.LostFocus, Text_jaehrliche_Nutzungstage.LostFocus, Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.LostFocus, Text_jaehrliche_Nutzungsstunden_Nacht.LostFocus, Text_Temperaturabsenkung_reduzierter_Betrieb.LostFocus, Text_Minimaltemperatur_Auslegung_Kuehlung.LostFocus, Text_Minimaltemperatur_Auslegung_Heizung.LostFocus, Text_Raum_Solltemperatur_Kuehlung.LostFocus, Text_Raum_Solltemperatur_Heizung.LostFocus, Text_Luftvolumenstrom_flaechenbezogen.LostFocus, Text_Luftvolumenstrom_personenbezogen.LostFocus, Text_Minderungsfaktor_Betriebszeit.LostFocus, Text_Raumindex.LostFocus, Text_relative_Abwesenheit.LostFocus, Text_Minderungsfaktor.LostFocus, Text_Hoehe_der_Nutzebene.LostFocus, Text_Wartungswert_der_Beleuchtung_erforderlich.LostFocus, Text_Belegungsdichte_hoch.LostFocus, Text_Belegungsdichte_mittel.LostFocus, Text_Belegungsdichte_gering.LostFocus, Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.LostFocus, Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.LostFocus, Text_Intern_Waermezufuhr_Arbeitshilfen_tief.LostFocus, Text_Intern_Waermezufuhr_Personen_hoch.LostFocus, Text_Intern_Waermezufuhr_Personen_mittel.LostFocus, Text_Intern_Waermezufuhr_Personen_tief.LostFocus, Text_Intern_Arbeitshilfen_Vollnutzung.LostFocus, Text_Intern_Personen_Vollnutzung.LostFocus, Text_Intern_Arbeitshilfen_hoch.LostFocus, Text_Intern_Arbeitshilfen_mittel.LostFocus, Text_Intern_Arbeitshilfen_tief.LostFocus, Text_Intern_Personen_hoch.LostFocus, Text_Intern_Personen_mittel.LostFocus, Text_Intern_Personen_tief.LostFocus, Text_Anpassungsfaktor_vertikaler_Flaechen.LostFocus, Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.LostFocus, Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.LostFocus, Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.LostFocus, Text_Intern_Waermezufuhr_hoch.LostFocus, Text_Intern_Waermezufuhr_mittel.LostFocus, Text_Intern_Waermezufuhr_tief.LostFocus

        ' IsNumeric is False for empty text as well, so clearing a box and leaving it also gives
        ' 0.
        If Not IsNumeric(sender.Text) Then
            ' The late-bound assignment turns the integer 0 into the text "0". For example, "abc"
            ' becomes "0".
            sender.text = 0
            ' Calls Select to put the focus back on the box that was reset.
            sender.select()
        Else
        End If
    End Sub
#End Region

#Region "Checkboxen"
    ''' <summary>
    ''' Runs only when the box's checked state changes. The legislation code is read at that moment,
    ''' so changing the code later does not update the controls until the box is toggled again.
    ''' </summary>
    Private Sub Check_Uebergeordnete_Nutzung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Uebergeordnete_Nutzung.CheckedChanged
        ' The schedule controls depend on the legislation setting first and on the parent-usage
        ' box second. For codes 5 to 12 (the 2018 tables) they are always enabled, even when the box is checked.
        ' Any legislation value not listed here leaves their enabled state as it was.
        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            ' For these five codes all seventeen labels, combos and text boxes are enabled, and
            ' the checked state is ignored.
            Case 5, 6, 8, 10, 12
                Label_Nutzungszeit.Enabled = True
                Label_Nutzungstage.Enabled = True
                Label_Nutzungsstunden_Tag.Enabled = True
                Label_Nutzungsstunden_Nacht.Enabled = True
                Label_Betriebszeit_RLT.Enabled = True
                Label_Betriebstage_RLT.Enabled = True
                Label_Betriebszeit_Heizung.Enabled = True
                Combo_Taegliche_Nutzungszeit_von.Enabled = True
                Combo_Taegliche_Nutzungszeit_bis.Enabled = True
                Text_jaehrliche_Nutzungstage.Enabled = True
                Text_jaehrliche_Nutzungsstunden_Tag.Enabled = True
                Text_jaehrliche_Nutzungsstunden_Nacht.Enabled = True
                Combo_Taegliche_Betriebszeit_RLT_von.Enabled = True
                Combo_Taegliche_Betriebszeit_RLT_bis.Enabled = True
                Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Enabled = True
                Combo_Taegliche_Betriebszeit_Heizung_von.Enabled = True
                Combo_Taegliche_Betriebszeit_Heizung_bis.Enabled = True
            ' Under code 14 the enabled state of the same seventeen controls follows the box: all
            ' are enabled when it is unchecked and all are disabled when it is checked.
            Case 14
                ' Only under code 14 (the 2023 tables) does a checked parent-usage box disable the
                ' usage-time and operating-time controls. Unchecking it enables them again.
                Select Case Check_Uebergeordnete_Nutzung.Checked
                    ' Unchecked: all seventeen controls are editable again. Their values are kept,
                    ' because only Enabled is touched.
                    Case False
                        Label_Nutzungszeit.Enabled = True
                        Label_Nutzungstage.Enabled = True
                        Label_Nutzungsstunden_Tag.Enabled = True
                        Label_Nutzungsstunden_Nacht.Enabled = True
                        Label_Betriebszeit_RLT.Enabled = True
                        Label_Betriebstage_RLT.Enabled = True
                        Label_Betriebszeit_Heizung.Enabled = True
                        Combo_Taegliche_Nutzungszeit_von.Enabled = True
                        Combo_Taegliche_Nutzungszeit_bis.Enabled = True
                        Text_jaehrliche_Nutzungstage.Enabled = True
                        Text_jaehrliche_Nutzungsstunden_Tag.Enabled = True
                        Text_jaehrliche_Nutzungsstunden_Nacht.Enabled = True
                        Combo_Taegliche_Betriebszeit_RLT_von.Enabled = True
                        Combo_Taegliche_Betriebszeit_RLT_bis.Enabled = True
                        Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Enabled = True
                        Combo_Taegliche_Betriebszeit_Heizung_von.Enabled = True
                        Combo_Taegliche_Betriebszeit_Heizung_bis.Enabled = True
                    ' Checked: the controls are disabled but keep their values. OK still writes
                    ' those values into the record.
                    Case True
                        Label_Nutzungszeit.Enabled = False
                        Label_Nutzungstage.Enabled = False
                        Label_Nutzungsstunden_Tag.Enabled = False
                        Label_Nutzungsstunden_Nacht.Enabled = False
                        Label_Betriebszeit_RLT.Enabled = False
                        Label_Betriebstage_RLT.Enabled = False
                        Label_Betriebszeit_Heizung.Enabled = False
                        Combo_Taegliche_Nutzungszeit_von.Enabled = False
                        Combo_Taegliche_Nutzungszeit_bis.Enabled = False
                        Text_jaehrliche_Nutzungstage.Enabled = False
                        Text_jaehrliche_Nutzungsstunden_Tag.Enabled = False
                        Text_jaehrliche_Nutzungsstunden_Nacht.Enabled = False
                        Combo_Taegliche_Betriebszeit_RLT_von.Enabled = False
                        Combo_Taegliche_Betriebszeit_RLT_bis.Enabled = False
                        Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Enabled = False
                        Combo_Taegliche_Betriebszeit_Heizung_von.Enabled = False
                        Combo_Taegliche_Betriebszeit_Heizung_bis.Enabled = False
                End Select
        End Select
    End Sub
#End Region

End Class
