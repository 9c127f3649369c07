' Edits one residential usage profile, the element of the array VB_Nutzungsprofil_Wohnbau_18599
' picked by VB_Nummer_Randbedingung, which must be set before the form loads. Loading copies the
' element's fields into text boxes, check boxes and combo boxes. OK copies them back, turning text
' into numbers with CSng. Cancel leaves the element untouched. Every way of closing reaches
' formschliessen with the form's name, and numeric text boxes reset non-numeric input to 0 when
' they lose focus.
Imports System.Windows
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Allgemeines_Nutzungsprofil_Wohnbau
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only reads from the array element, so the stored profile stays the same until OK is clicked.
    ''' </summary>
    Private Sub Form_Allgemeines_Nutzungsprofil_Wohnbau_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The index must be valid for the array when the form loads; every read below comes from
        ' this one element.
        With VB_Nutzungsprofil_Wohnbau_18599(VB_Nummer_Randbedingung)

            Text_Bezeichnung.Text = .Bezeichnung
            Text_Beschreibung.Text = .Beschreibung
            Text_Nummer.Text = .Nummer_2018
            CheckAktiv.Checked = .Aktiv
            CheckDIN.Checked = .DIN
            ' wenn eine DIN Temp. Bedingung gewählt ist, dann sperre die Bearbeitung der Werte
            If CheckDIN.Checked = True Then
                ' With DIN set, disabling OK leaves only Cancel or closing the window, so a DIN
                ' profile opened here cannot be written back from this form.
                Button_OK.Enabled = False
                ' The hint text is looked up through MySprache from a settings key, so its wording
                ' follows the selected language.
                Label_DIN_Hinweis.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_DIN_klein)
                Label_DIN_Hinweis.Visible = True
            End If


            ' Tägliche Nutzungszeit von
            Dim i As Single
            ' The combo boxes keep their time values in item data, not in the visible text.
            ' Scanning every item selects the one whose item data equals the stored value. For
            ' example, item data 6, 7, 8, 9 and a stored 8 select index 2. If no item matches, the
            ' selection stays as it was. If several match, the last one wins.
            For i = 0 To Combo_Taegliche_Nutzungszeit_von.Items.Count - 1
                If VB6.GetItemData(Combo_Taegliche_Nutzungszeit_von, i) = .Taegliche_Nutzungszeit_von Then Combo_Taegliche_Nutzungszeit_von.SelectedIndex = i
            Next i

            ' Tägliche Nutzungszeit bis
            For i = 0 To Combo_Taegliche_Nutzungszeit_bis.Items.Count - 1
                If VB6.GetItemData(Combo_Taegliche_Nutzungszeit_bis, i) = .Taegliche_Nutzungszeit_bis Then Combo_Taegliche_Nutzungszeit_bis.SelectedIndex = i
            Next i


            ' Jährliche Nutzungstage
            Text_jaehrliche_Nutzungstage.Text = FormatNumber(.Jaehrliche_Nutzungstage, 0)

            ' Jährliche Nutzungsstunden Tag (am Tag)
            Text_jaehrliche_Nutzungsstunden_Tag.Text = FormatNumber(.Jaehrliche_Nutzungsstunden_Tag, 0)

            ' Jährliche Nutzungsstunden in der Nacht
            Text_jaehrliche_Nutzungsstunden_Nacht.Text = FormatNumber(.Jaehrliche_Nutzungsstunden_Nacht, 0)


            ' Wartungslüftungsanlagen Betriebszeit von
            For i = 0 To Combo_Taegliche_Betriebszeit_WLA_von.Items.Count - 1
                If VB6.GetItemData(Combo_Taegliche_Betriebszeit_WLA_von, i) = .Taegliche_Betriebszeit_WLA_von Then Combo_Taegliche_Betriebszeit_WLA_von.SelectedIndex = i
            Next i

            ' Wartungslüftungsanlagen Betriebszeit bis
            For i = 0 To Combo_Taegliche_Betriebszeit_WLA_bis.Items.Count - 1
                If VB6.GetItemData(Combo_Taegliche_Betriebszeit_WLA_bis, i) = .Taegliche_Betriebszeit_WLA_bis Then Combo_Taegliche_Betriebszeit_WLA_bis.SelectedIndex = i
            Next i

            ' Wartungslüftungsanlagen - Jährliche Betriebstage
            Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Text = FormatNumber(.Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung, 0)

            ' Heizungs Betriebszeit von
            For i = 0 To Combo_Taegliche_Betriebszeit_Heizung_von.Items.Count - 1
                If VB6.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_von, i) = .Taegliche_Betriebszeit_Heizung_von Then Combo_Taegliche_Betriebszeit_Heizung_von.SelectedIndex = i
            Next i

            ' Heizungs Betriebszeit bis
            For i = 0 To Combo_Taegliche_Betriebszeit_Heizung_bis.Items.Count - 1
                If VB6.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_bis, i) = .Taegliche_Betriebszeit_Heizung_bis Then Combo_Taegliche_Betriebszeit_Heizung_bis.SelectedIndex = i
            Next i

            ' Raum Solltemperatur Heizung
            Text_Raum_Solltemperatur_Heizung.Text = FormatNumber(.Raum_Solltemperatur_Heizung, 2)

            ' Unlike its neighbours, this value is shown by implicit conversion instead of
            ' FormatNumber, so it keeps all its digits and has no digit grouping.
            Text_Anteil_mitbeheizte_Flaeche.Text = .Anteil_mitbeheizte_Flaeche

            ' Minimaltemperatur Auslegung Heizung
            Text_Minimaltemperatur_Auslegung_Heizung.Text = FormatNumber(.Minimaltemperatur_Auslegung_Heizung, 2)

            ' Temperaturabsenkung für reduzierten Betrieb
            Text_Temperaturabsenkung_reduzierter_Betrieb.Text = FormatNumber(.Temperaturabsenkung_reduzierter_Betrieb, 2)
            
            ' Mindestaussenluftwechsel  nichtbefühgeführt
            Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Text = .Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt

            ' Mindestaussenluftwechsel befühgeführt
            Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Text = .Mindestaussenluftwechsel_Bedarfsgefuehrt

            ' Mindestaussenluftwechsel befühgeführt - Raumweise
            Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Text = .Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt

            ' Anlagenluftwechsel nichtbedürfnisgeführt
            Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Text = .Anlagenluftwechsel_nicht_Bedarfsgefuehrt

            ' Anlagenluftwechsel bedürfnisgeführt
            Text_Anlagenluftwechsel_Bedarfsgefuehrt.Text = .Anlagenluftwechsel_Bedarfsgefuehrt

            ' Anlagenluftwechsel bedürfnisgeführt - Raumweise
            Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Text = .Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt

            ' Interne Wärmelasten Wärmequelle
            Text_Intern_WB_Waermequelle.Text = .Intern_WB_Waermequelle

            ' Automationsgrad
            ' Summand D
            Text_Summand_Automationsgrad_D.Text = FormatNumber(.Summand_Automationsgrad_D, 1)
            ' Summand C
            Text_Summand_Automationsgrad_C.Text = FormatNumber(.Summand_Automationsgrad_C, 1)
            ' Summand B
            Text_Summand_Automationsgrad_B.Text = FormatNumber(.Summand_Automationsgrad_B, 1)
            ' Summand A
            Text_Summand_Automationsgrad_A.Text = FormatNumber(.Summand_Automationsgrad_A, 1)


            ' adaptierungsfaktor D
            Text_f_adapt_D.Text = FormatNumber(.f_adapt_D, 2)
            ' adaptierungsfaktor C
            Text_f_adapt_C.Text = FormatNumber(.f_adapt_C, 2)
            ' adaptierungsfaktor B
            Text_f_adapt_B.Text = FormatNumber(.f_adapt_B, 2)
            ' adaptierungsfaktor A
            Text_f_adapt_A.Text = FormatNumber(.f_adapt_A, 2)

        End With


    End Sub

    ''' <summary>
    ''' Writes every control back into the same array element, then closes the form. The values come
    ''' from the displayed text, so rounding done by FormatNumber at load is what gets stored. A
    ''' heating setpoint of 20.456, shown with two decimals as 20.46, is saved as 20.46.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click

        Visible = False

        With VB_Nutzungsprofil_Wohnbau_18599(VB_Nummer_Randbedingung)
            .Bezeichnung = Text_Bezeichnung.Text
            .Beschreibung = Text_Beschreibung.Text
            .Nummer_2018 = Text_Nummer.Text
            .Aktiv = CheckAktiv.Checked
            .DIN = CheckDIN.Checked
            ' Reads the item data of the selected entry, reversing the match done at load, so the
            ' stored value is the hidden number and not the text the user sees.
            .Taegliche_Nutzungszeit_von = VB6.GetItemData(Combo_Taegliche_Nutzungszeit_von, Combo_Taegliche_Nutzungszeit_von.SelectedIndex)
            .Taegliche_Nutzungszeit_bis = VB6.GetItemData(Combo_Taegliche_Nutzungszeit_bis, Combo_Taegliche_Nutzungszeit_bis.SelectedIndex)
            ' CSng parses with the current culture, the same culture FormatNumber used to build
            ' this text at load.
            .Jaehrliche_Nutzungstage = CSng(Text_jaehrliche_Nutzungstage.Text)
            .Jaehrliche_Nutzungsstunden_Tag = CSng(Text_jaehrliche_Nutzungsstunden_Tag.Text)
            .Jaehrliche_Nutzungsstunden_Nacht = CSng(Text_jaehrliche_Nutzungsstunden_Nacht.Text)
            .Taegliche_Betriebszeit_WLA_von = VB6.GetItemData(Combo_Taegliche_Betriebszeit_WLA_von, Combo_Taegliche_Betriebszeit_WLA_von.SelectedIndex)
            .Taegliche_Betriebszeit_WLA_bis = VB6.GetItemData(Combo_Taegliche_Betriebszeit_WLA_bis, Combo_Taegliche_Betriebszeit_WLA_bis.SelectedIndex)
            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = CSng(Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Text)
            .Taegliche_Betriebszeit_Heizung_von = VB6.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_von, Combo_Taegliche_Betriebszeit_Heizung_von.SelectedIndex)
            .Taegliche_Betriebszeit_Heizung_bis = VB6.GetItemData(Combo_Taegliche_Betriebszeit_Heizung_bis, Combo_Taegliche_Betriebszeit_Heizung_bis.SelectedIndex)
            .Raum_Solltemperatur_Heizung = CSng(Text_Raum_Solltemperatur_Heizung.Text)
            ' This field was filled without FormatNumber, so its full precision survives the round
            ' trip unless the user edits it.
            .Anteil_mitbeheizte_Flaeche = CSng(Text_Anteil_mitbeheizte_Flaeche.Text)
            .Minimaltemperatur_Auslegung_Heizung = CSng(Text_Minimaltemperatur_Auslegung_Heizung.Text)
            .Temperaturabsenkung_reduzierter_Betrieb = CSng(Text_Temperaturabsenkung_reduzierter_Betrieb.Text)
            .Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt = CSng(Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Text)
            .Mindestaussenluftwechsel_Bedarfsgefuehrt = CSng(Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Text)

            .Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt = CSng(Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Text)

            .Anlagenluftwechsel_nicht_Bedarfsgefuehrt = CSng(Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Text)
            .Anlagenluftwechsel_Bedarfsgefuehrt = CSng(Text_Anlagenluftwechsel_Bedarfsgefuehrt.Text)

            .Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt = CSng(Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Text)

            .Intern_WB_Waermequelle = CSng(Text_Intern_WB_Waermequelle.Text)
            .Summand_Automationsgrad_D = CSng(Text_Summand_Automationsgrad_D.Text)
            .Summand_Automationsgrad_C = CSng(Text_Summand_Automationsgrad_C.Text)
            .Summand_Automationsgrad_B = CSng(Text_Summand_Automationsgrad_B.Text)
            .Summand_Automationsgrad_A = CSng(Text_Summand_Automationsgrad_A.Text)
            .f_adapt_D = CSng(Text_f_adapt_D.Text)
            .f_adapt_C = CSng(Text_f_adapt_C.Text)
            .f_adapt_B = CSng(Text_f_adapt_B.Text)
            .f_adapt_A = CSng(Text_f_adapt_A.Text)
        End With


        ' formschliessen runs here with the form's name, and runs again from OnClosing once Close
        ' below starts the closing sequence.
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Discards all edits: the array element is not touched, and the form is only hidden and
    ''' closed.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click

        Visible = False
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's own close button, so formschliessen is reached
    ''' even when neither button was used.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As ComponentModel.CancelEventArgs)

        ' The base call comes first, so Closing event subscribers run before formschliessen.
        ' formschliessen is called whatever they set in e.Cancel.
        MyBase.OnClosing(e)

        formschliessen(Name)

    End Sub

    ''' <summary>
    ''' Selects the whole content when the field is entered, so typing replaces the old value
    ''' instead of adding to it.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As System.EventArgs)
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            ' sender is late bound, so any control that has Text and Select(start, length) works
            ' here. Any exception, such as from a sender without these members, is swallowed and
            ' nothing is selected.
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Covers every numeric field that OK converts with CSng, so none of them reaches it empty or
    ''' non-numeric.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As System.EventArgs) Handles Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.LostFocus, Text_Anlagenluftwechsel_Bedarfsgefuehrt.LostFocus, Text_Intern_WB_Waermequelle.LostFocus, Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.LostFocus, Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.LostFocus, Text_Minimaltemperatur_Auslegung_Heizung.LostFocus, Text_Raum_Solltemperatur_Heizung.LostFocus, Text_Temperaturabsenkung_reduzierter_Betrieb.LostFocus, Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.LostFocus, Text_jaehrliche_Nutzungsstunden_Nacht.LostFocus, Text_jaehrliche_Nutzungsstunden_Tag.LostFocus, Text_jaehrliche_Nutzungstage.LostFocus, Text_Anteil_mitbeheizte_Flaeche.LostFocus, Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.LostFocus, Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.LostFocus, Text_Summand_Automationsgrad_D.LostFocus, Text_Summand_Automationsgrad_C.LostFocus, Text_Summand_Automationsgrad_B.LostFocus, Text_Summand_Automationsgrad_A.LostFocus, Text_f_adapt_D.LostFocus, Text_f_adapt_C.LostFocus, Text_f_adapt_B.LostFocus, Text_f_adapt_A.LostFocus

        ' IsNumeric accepts numbers in the current culture's format, like those FormatNumber
        ' produced at load. It rejects empty or alphabetic text, so a cleared field or an entry
        ' like "abc" becomes "0".
        If Not IsNumeric(sender.Text) Then
            ' Assigning the integer 0 to Text stores the string "0". Select then returns focus to
            ' the field so the user sees the reset value.
            sender.text = 0
            sender.select()
        Else

        End If

    End Sub

End Class
