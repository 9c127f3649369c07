' Copies one record, VB_Klima(VB_Nummer_Anlage), into this dialog's text boxes, check box and
' combo boxes, and writes the user's choices back into it on OK. On Load each combo box is set to
' the entry whose VB6 ItemData code equals the stored field. Button_OK_Click reads the codes of
' the selected entries back into those same fields, but only after a name has been entered. Both
' buttons set the shared flag Sofortbeenden to 1 before closing, so OnClosing asks for
' confirmation only when the window is closed some other way. VB_Nummer_Anlage must point at the
' wanted record before the form loads and stay unchanged until OK runs, because Load and OK each
' index with its current value.
Imports DLL_Structure.Class_Structure
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Form_Anlage_Klima_Detail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once when the form loads. It copies plain fields directly and turns each coded field
    ''' into a combo box selection by a linear scan of that box's items, so the combo boxes must
    ''' already hold their items and codes when this handler starts.
    ''' </summary>
    Private Sub Form_Anlage_Klima_Detail_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Shared counter for every scan below; it only takes the whole values 0 to Count - 1 and
        ' is passed as the item index on each GetItemData call.
        Dim VA_Klima As Single
        ' Every read below targets the record at the current VB_Nummer_Anlage, so that index has
        ' to be set before the form is shown.
        With VB_Klima(VB_Nummer_Anlage)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            ' Kühlsystem-Art
            For VA_Klima = 0 To Auswahl_Kuehlsystem_Art.Items.Count - 1
                ' Example: items coded 10, 20, 30 and a stored value of 20 select index 1. A
                ' stored 25 matches nothing and leaves SelectedIndex as it was before the scan. If
                ' two items carry 20, the scan keeps going and the later one wins. An empty list
                ' gives the range 0 to -1, so the body never runs.
                If VB6.GetItemData(Auswahl_Kuehlsystem_Art, VA_Klima) = .Kuehlsystem_Art Then Auswahl_Kuehlsystem_Art.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Erzeuger / Zone
            For VA_Klima = 0 To Auswahl_Erzeuger_Zone.Items.Count - 1
                If VB6.GetItemData(Auswahl_Erzeuger_Zone, VA_Klima) = .Erzeuger_Zone Then Auswahl_Erzeuger_Zone.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Baujahr
            For VA_Klima = 0 To Auswahl_Baujahr.Items.Count - 1
                If VB6.GetItemData(Auswahl_Baujahr, VA_Klima) = .Baujahr Then Auswahl_Baujahr.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Übergabe/Verteilung Kältesystem
            For VA_Klima = 0 To Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Count - 1
                If VB6.GetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, VA_Klima) = .Uebergabe_Verteilung_Kaeltesystem Then Auswahl_Uebergabe_Verteilung_Kaeltesystem.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Übergabeart
            For VA_Klima = 0 To Auswahl_Uebergabe_Art.Items.Count - 1
                If VB6.GetItemData(Auswahl_Uebergabe_Art, VA_Klima) = .Uebergabe_Art Then Auswahl_Uebergabe_Art.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Betriebszeit Pumpen
            For VA_Klima = 0 To Auswahl_Betriebszeit_Pumpen.Items.Count - 1
                If VB6.GetItemData(Auswahl_Betriebszeit_Pumpen, VA_Klima) = .Betriebszeit_Pumpen Then Auswahl_Betriebszeit_Pumpen.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Betriebsart Pumpen
            For VA_Klima = 0 To Auswahl_Betriebsart_Pumpen.Items.Count - 1
                If VB6.GetItemData(Auswahl_Betriebsart_Pumpen, VA_Klima) = .Betriebsart_Pumpen Then Auswahl_Betriebsart_Pumpen.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Adaption Pumpen
            For VA_Klima = 0 To Auswahl_Adaption_Pumpen.Items.Count - 1
                If VB6.GetItemData(Auswahl_Adaption_Pumpen, VA_Klima) = .Adaption_Pumpen Then Auswahl_Adaption_Pumpen.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Hydraulischer Abgleich
            For VA_Klima = 0 To Auswahl_Hydraulischer_Abgleich.Items.Count - 1
                If VB6.GetItemData(Auswahl_Hydraulischer_Abgleich, VA_Klima) = .Hydraulischer_Abgleich Then Auswahl_Hydraulischer_Abgleich.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Überstromeinrichtung
            For VA_Klima = 0 To Auswahl_Ueberstromeinrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Ueberstromeinrichtung, VA_Klima) = .Ueberstromeinrichtung Then Auswahl_Ueberstromeinrichtung.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Hydraulische Entkopplung
            For VA_Klima = 0 To Auswahl_Hydraulische_Entkopplung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Hydraulische_Entkopplung, VA_Klima) = .Hydraulische_Entkopplung Then Auswahl_Hydraulische_Entkopplung.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Pumpe Neu Altbau
            For VA_Klima = 0 To Auswahl_Pumpe_Neu_Altbau.Items.Count - 1
                If VB6.GetItemData(Auswahl_Pumpe_Neu_Altbau, VA_Klima) = .Pumpe_Neu_Altbau Then Auswahl_Pumpe_Neu_Altbau.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Temperaturspreizung
            Text_Temperaturspreizung.Text = .Temperaturspreizung

            ' Kältetraeger
            For VA_Klima = 0 To Auswahl_Kaeltetraeger.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltetraeger, VA_Klima) = .Kaeltetraeger Then Auswahl_Kaeltetraeger.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Erzeuger
            For VA_Klima = 0 To Auswahl_Druckverluste_Erzeuger.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Erzeuger, VA_Klima) = .Druckverluste_Erzeuger Then Auswahl_Druckverluste_Erzeuger.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Verbraucher
            For VA_Klima = 0 To Auswahl_Druckverluste_Verbraucher.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Verbraucher, VA_Klima) = .Druckverluste_Verbraucher Then Auswahl_Druckverluste_Verbraucher.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Uebergabe
            For VA_Klima = 0 To Auswahl_Druckverluste_Uebergabe.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Uebergabe, VA_Klima) = .Druckverluste_Uebergabe Then Auswahl_Druckverluste_Uebergabe.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Uebergabeart
            For VA_Klima = 0 To Auswahl_Druckverluste_Uebergabeart.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Uebergabeart, VA_Klima) = .Druckverluste_Uebergabeart Then Auswahl_Druckverluste_Uebergabeart.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Kuehlturm
            For VA_Klima = 0 To Auswahl_Druckverluste_Kuehlturm.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Kuehlturm, VA_Klima) = .Druckverluste_Kuehlturm Then Auswahl_Druckverluste_Kuehlturm.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Ventile
            For VA_Klima = 0 To Auswahl_Druckverluste_Ventile.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Ventile, VA_Klima) = .Druckverluste_Ventile Then Auswahl_Druckverluste_Ventile.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Druckverluste Regelventile
            For VA_Klima = 0 To Auswahl_Druckverluste_Regelventile.Items.Count - 1
                If VB6.GetItemData(Auswahl_Druckverluste_Regelventile, VA_Klima) = .Druckverluste_Regelventile Then Auswahl_Druckverluste_Regelventile.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kaeltemaschine Art Direkt
            For VA_Klima = 0 To Auswahl_Kaeltemaschine_Art_Direkt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltemaschine_Art_Direkt, VA_Klima) = .Kaeltemaschine_Art_Direkt Then Auswahl_Kaeltemaschine_Art_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kuehlwassereintritt Direkt
            Auswahl_Kuehlwassereintritt_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_konstant))
            ' Index 0 gets code 0, so a stored Kuehlwassereintritt_Direkt of 0 selects index 0 in
            ' the scan further down.
            VB6.SetItemData(Auswahl_Kuehlwassereintritt_Direkt, 0, 0)

            ' Teillastregelung Direkt
            For VA_Klima = 0 To Auswahl_Teillastregelung_Direkt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Teillastregelung_Direkt, VA_Klima) = .Teillastregelung_Direkt Then Auswahl_Teillastregelung_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kuehlwassereintritt Direkt
            For VA_Klima = 0 To Auswahl_Kuehlwassereintritt_Direkt.Items.Count - 1
                ' This scan runs after the entry added above, so that entry can be matched.
                If VB6.GetItemData(Auswahl_Kuehlwassereintritt_Direkt, VA_Klima) = .Kuehlwassereintritt_Direkt Then Auswahl_Kuehlwassereintritt_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kaeltemittel Direkt
            For VA_Klima = 0 To Auswahl_Kaeltemittel_Direkt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltemittel_Direkt, VA_Klima) = .Kaeltemittel_Direkt Then Auswahl_Kaeltemittel_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kuehlwasser_Ein_Austritt_Direkt
            For VA_Klima = 0 To Auswahl_Kuehlwasser_Ein_Austritt_Direkt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Direkt, VA_Klima) = .Kuehlwasser_Ein_Austritt_Direkt Then Auswahl_Kuehlwasser_Ein_Austritt_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kaltwasseraustrittstemperatur Direkt
            For VA_Klima = 0 To Auswahl_Kaltwasseraustrittstemperatur_Direkt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaltwasseraustrittstemperatur_Direkt, VA_Klima) = .Kaltwasseraustrittstemperatur_Direkt Then Auswahl_Kaltwasseraustrittstemperatur_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kreislauf Direkt
            For VA_Klima = 0 To Auswahl_Kreislauf_Direkt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kreislauf_Direkt, VA_Klima) = .Kreislauf_Direkt Then Auswahl_Kreislauf_Direkt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kaeltemaschine_Art_Indirekt
            For VA_Klima = 0 To Auswahl_Kaeltemaschine_Art_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltemaschine_Art_Indirekt, VA_Klima) = .Kaeltemaschine_Art_Indirekt Then Auswahl_Kaeltemaschine_Art_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Teillastregelung_Indirekt
            For VA_Klima = 0 To Auswahl_Teillastregelung_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Teillastregelung_Indirekt, VA_Klima) = .Teillastregelung_Indirekt Then Auswahl_Teillastregelung_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kuehlwassereintritt_Indirekt
            For VA_Klima = 0 To Auswahl_Kuehlwassereintritt_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kuehlwassereintritt_Indirekt, VA_Klima) = .Kuehlwassereintritt_Indirekt Then Auswahl_Kuehlwassereintritt_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kaeltemittel_Indirekt
            For VA_Klima = 0 To Auswahl_Kaeltemittel_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaeltemittel_Indirekt, VA_Klima) = .Kaeltemittel_Indirekt Then Auswahl_Kaeltemittel_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kuehlwasser_Ein_Austritt_Indirekt
            For VA_Klima = 0 To Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Indirekt, VA_Klima) = .Kuehlwasser_Ein_Austritt_Indirekt Then Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kaltwasseraustrittstemperatur_Indirekt
            For VA_Klima = 0 To Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kaltwasseraustrittstemperatur_Indirekt, VA_Klima) = .Kaltwasseraustrittstemperatur_Indirekt Then Auswahl_Kaltwasseraustrittstemperatur_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Heizmedientemperatur_Indirekt
            For VA_Klima = 0 To Auswahl_Heizmedientemperatur_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Heizmedientemperatur_Indirekt, VA_Klima) = .Heizmedientemperatur_Indirekt Then Auswahl_Heizmedientemperatur_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Kreislauf_Indirekt
            For VA_Klima = 0 To Auswahl_Kreislauf_Indirekt.Items.Count - 1
                If VB6.GetItemData(Auswahl_Kreislauf_Indirekt, VA_Klima) = .Kreislauf_Indirekt Then Auswahl_Kreislauf_Indirekt.SelectedIndex = VA_Klima
            Next VA_Klima

            ' Referenzanlage
            For VA_Klima = 0 To Auswahl_Referenzanlage.Items.Count - 1
                ' Same matching rule as the other boxes: the last item whose code equals the
                ' stored value is selected, and no match keeps the earlier selection.
                If VB6.GetItemData(Auswahl_Referenzanlage, VA_Klima) = .Referenzanlage Then Auswahl_Referenzanlage.SelectedIndex = VA_Klima
            Next VA_Klima

            ' FormatNumber is called without a digits argument, so the text uses the current
            ' regional settings for decimal places and separators.
            Text_Flaeche.Text = FormatNumber(.Flaeche)

        End With

    End Sub

    ''' <summary>
    ''' Validates the name, hides the dialog, and copies every control back into the record in
    ''' roughly the order Load filled them. The form closes only if every assignment completes; an
    ''' empty name or any exception leaves it open.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As System.EventArgs) Handles Button_OK.Click
        ' Any exception while copying values restores the old record, shows the error and keeps
        ' the dialog open.
        Dim VA_Alt = VB_Klima(VB_Nummer_Anlage)
        ' VA_Alt is taken before this block, so it holds the record's state from before the first
        ' assignment below.
        Try
            ' Only the exact empty string is rejected; a name made only of spaces passes and is
            ' stored.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                ' Focus goes back to the name box, and the Exit Sub below returns before the
                ' record is touched or the form is hidden.
                Text_Bezeichnung.Select()
                Exit Sub
            Else
                ' Hiding comes before copying; the dialog is shown again if saving fails.
                Me.Visible = False
                ' Fields are written one at a time. An exception partway through leaves the
                ' earlier fields already changed, which is why the Catch writes VA_Alt back into
                ' the same slot.
                With VB_Klima(VB_Nummer_Anlage)
                    .Bezeichnung = Text_Bezeichnung.Text
                    .Aktiv = CheckAktiv.Checked

                    ' Each combo box writes the code of its current entry. An untouched box that
                    ' Load matched writes back its loaded value. An untouched box that Load could
                    ' not match writes whatever entry was selected before, which replaces the
                    ' stored value.
                    .Kuehlsystem_Art = VB6.GetItemData(Auswahl_Kuehlsystem_Art, Auswahl_Kuehlsystem_Art.SelectedIndex)
                    .Erzeuger_Zone = VB6.GetItemData(Auswahl_Erzeuger_Zone, Auswahl_Erzeuger_Zone.SelectedIndex)
                    .Baujahr = VB6.GetItemData(Auswahl_Baujahr, Auswahl_Baujahr.SelectedIndex)
                    .Uebergabe_Verteilung_Kaeltesystem = VB6.GetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, Auswahl_Uebergabe_Verteilung_Kaeltesystem.SelectedIndex)
                    .Uebergabe_Art = VB6.GetItemData(Auswahl_Uebergabe_Art, Auswahl_Uebergabe_Art.SelectedIndex)
                    .Betriebszeit_Pumpen = VB6.GetItemData(Auswahl_Betriebszeit_Pumpen, Auswahl_Betriebszeit_Pumpen.SelectedIndex)
                    .Betriebsart_Pumpen = VB6.GetItemData(Auswahl_Betriebsart_Pumpen, Auswahl_Betriebsart_Pumpen.SelectedIndex)
                    .Adaption_Pumpen = VB6.GetItemData(Auswahl_Adaption_Pumpen, Auswahl_Adaption_Pumpen.SelectedIndex)
                    .Hydraulischer_Abgleich = VB6.GetItemData(Auswahl_Hydraulischer_Abgleich, Auswahl_Hydraulischer_Abgleich.SelectedIndex)
                    .Ueberstromeinrichtung = VB6.GetItemData(Auswahl_Ueberstromeinrichtung, Auswahl_Ueberstromeinrichtung.SelectedIndex)
                    .Hydraulische_Entkopplung = VB6.GetItemData(Auswahl_Hydraulische_Entkopplung, Auswahl_Hydraulische_Entkopplung.SelectedIndex)
                    .Pumpe_Neu_Altbau = VB6.GetItemData(Auswahl_Pumpe_Neu_Altbau, Auswahl_Pumpe_Neu_Altbau.SelectedIndex)
                    ' Text goes into the field by implicit conversion. If the field's type cannot
                    ' take the typed text, the conversion throws and the Catch below runs.
                    .Temperaturspreizung = Text_Temperaturspreizung.Text

                    .Kaeltetraeger = VB6.GetItemData(Auswahl_Kaeltetraeger, Auswahl_Kaeltetraeger.SelectedIndex)
                    .Druckverluste_Erzeuger = VB6.GetItemData(Auswahl_Druckverluste_Erzeuger, Auswahl_Druckverluste_Erzeuger.SelectedIndex)
                    .Druckverluste_Verbraucher = VB6.GetItemData(Auswahl_Druckverluste_Verbraucher, Auswahl_Druckverluste_Verbraucher.SelectedIndex)
                    .Druckverluste_Uebergabe = VB6.GetItemData(Auswahl_Druckverluste_Uebergabe, Auswahl_Druckverluste_Uebergabe.SelectedIndex)
                    .Druckverluste_Uebergabeart = VB6.GetItemData(Auswahl_Druckverluste_Uebergabeart, Auswahl_Druckverluste_Uebergabeart.SelectedIndex)
                    .Druckverluste_Kuehlturm = VB6.GetItemData(Auswahl_Druckverluste_Kuehlturm, Auswahl_Druckverluste_Kuehlturm.SelectedIndex)
                    .Druckverluste_Ventile = VB6.GetItemData(Auswahl_Druckverluste_Ventile, Auswahl_Druckverluste_Ventile.SelectedIndex)
                    .Druckverluste_Regelventile = VB6.GetItemData(Auswahl_Druckverluste_Regelventile, Auswahl_Druckverluste_Regelventile.SelectedIndex)

                    .Kaeltemaschine_Art_Direkt = VB6.GetItemData(Auswahl_Kaeltemaschine_Art_Direkt, Auswahl_Kaeltemaschine_Art_Direkt.SelectedIndex)
                    .Teillastregelung_Direkt = VB6.GetItemData(Auswahl_Teillastregelung_Direkt, Auswahl_Teillastregelung_Direkt.SelectedIndex)
                    ' This box may contain the entry appended in Load, and that entry's code
                    ' depends on where it was placed.
                    .Kuehlwassereintritt_Direkt = VB6.GetItemData(Auswahl_Kuehlwassereintritt_Direkt, Auswahl_Kuehlwassereintritt_Direkt.SelectedIndex)
                    .Kaeltemittel_Direkt = VB6.GetItemData(Auswahl_Kaeltemittel_Direkt, Auswahl_Kaeltemittel_Direkt.SelectedIndex)
                    .Kuehlwasser_Ein_Austritt_Direkt = VB6.GetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Direkt, Auswahl_Kuehlwasser_Ein_Austritt_Direkt.SelectedIndex)
                    .Kaltwasseraustrittstemperatur_Direkt = VB6.GetItemData(Auswahl_Kaltwasseraustrittstemperatur_Direkt, Auswahl_Kaltwasseraustrittstemperatur_Direkt.SelectedIndex)
                    .Kreislauf_Direkt = VB6.GetItemData(Auswahl_Kreislauf_Direkt, Auswahl_Kreislauf_Direkt.SelectedIndex)

                    .Kaeltemaschine_Art_Indirekt = VB6.GetItemData(Auswahl_Kaeltemaschine_Art_Indirekt, Auswahl_Kaeltemaschine_Art_Indirekt.SelectedIndex)
                    .Teillastregelung_Indirekt = VB6.GetItemData(Auswahl_Teillastregelung_Indirekt, Auswahl_Teillastregelung_Indirekt.SelectedIndex)
                    .Kuehlwassereintritt_Indirekt = VB6.GetItemData(Auswahl_Kuehlwassereintritt_Indirekt, Auswahl_Kuehlwassereintritt_Indirekt.SelectedIndex)
                    .Kaeltemittel_Indirekt = VB6.GetItemData(Auswahl_Kaeltemittel_Indirekt, Auswahl_Kaeltemittel_Indirekt.SelectedIndex)
                    .Kuehlwasser_Ein_Austritt_Indirekt = VB6.GetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Indirekt, Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.SelectedIndex)
                    .Kaltwasseraustrittstemperatur_Indirekt = VB6.GetItemData(Auswahl_Kaltwasseraustrittstemperatur_Indirekt, Auswahl_Kaltwasseraustrittstemperatur_Indirekt.SelectedIndex)
                    .Heizmedientemperatur_Indirekt = VB6.GetItemData(Auswahl_Heizmedientemperatur_Indirekt, Auswahl_Heizmedientemperatur_Indirekt.SelectedIndex)
                    .Kreislauf_Indirekt = VB6.GetItemData(Auswahl_Kreislauf_Indirekt, Auswahl_Kreislauf_Indirekt.SelectedIndex)


                    ' Text_Flaeche does not appear in this assignment list.
                    .Referenzanlage = VB6.GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

                End With
            End If
        Catch ex As Exception
            ' Writes the saved state back into the record before the dialog reappears, so the
            ' record matches what it was before OK was clicked.
            VB_Klima(VB_Nummer_Anlage) = VA_Alt
            ' Reverses the hiding done before the copy, so the user can correct the input and try
            ' again.
            Me.Visible = True
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Setting the flag before Close makes OnClosing skip its confirmation prompt and its own
        ' formschliessen call, so this path reaches formschliessen once.
        Sofortbeenden = 1
        Call formschliessen(Name)
        ' Close raises OnClosing, which now does nothing beyond the base call because
        ' Sofortbeenden is 1.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without reading any control, so the record keeps whatever state it had; only the
    ''' controls held the user's edits.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Hiding first matches the OK path, so the window disappears before formschliessen runs.
        Me.Visible = False
        Sofortbeenden = 1
        Call formschliessen(Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation whenever the form closes while Sofortbeenden is 0, for example from
    ''' the title bar or a system close. Either button sets the flag to 1 first, so closing through
    ''' them skips the question.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        ' The base call raises the Closing event before the check. The prompt below depends only
        ' on Sofortbeenden, not on any e.Cancel value a handler may have set.
        MyBase.OnClosing(e)
        ' Within this file only the two button handlers assign Sofortbeenden, and they set it to
        ' 1; this is the only place that reads it.
        If Sofortbeenden = 0 Then
            Dim Ergebnis As Single
            ' MsgBox returns a MsgBoxResult, which is stored as a Single and then compared with
            ' vbNo.
            Ergebnis = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))

            ' Answering No cancels the close and keeps the dialog open with its current control
            ' values; nothing is written to the record.
            If Ergebnis = vbNo Then
                e.Cancel = True
                ' Ensures the form is shown after the cancelled close.
                Me.Visible = True
            Else
                ' Answering Yes lets the close go ahead without saving. formschliessen runs here
                ' because the button paths, which normally call it, were not used.
                Call formschliessen(Name)
            End If
        End If
    End Sub


End Class
