' Edits the single-zone building record held in VB_Einzonengebaeude through one dialog. Loading
' copies each stored field into a text box, check box or combo box, and picks combo entries by
' matching their item data against the stored code. OK checks the required entries in a fixed
' order, hides the form and writes every control back into the same record. It then runs
' Alles_Berechnen, formschliessen and Close; a failed conversion shows the dialog again instead.
' Cancel writes nothing back but still recalculates and closes, and two selection handlers fill
' the Bauart and Dichtheit value boxes with fixed figures.
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6


Partial Public Class Form_Projekt_18599_NWB_EZM_Zone
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every control from VB_Einzonengebaeude. Setting SelectedIndex on a combo can raise its
    ''' SelectedIndexChanged handler during loading, so some value boxes are written twice; the
    ''' stored value is written last.
    ''' </summary>
    Private Sub Form_Zonen_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim I As Single

        With VB_Einzonengebaeude

            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            Text_Bruttoflaeche.Text = FormatNumber(.Bruttoflaeche)
            Text_Nettoflaeche.Text = FormatNumber(.Nettoflaeche)
            Text_Nutzflaeche.Text = FormatNumber(.Nutzflaeche)

            Text_Bruttovolumen.Text = FormatNumber(.Bruttovolumen)
            Text_Lueftungsvolumen.Text = FormatNumber(.Lueftungsvolumen)

            Check_Flaeche_Volumen.Checked = .Flaeche_Volumen_durch_Raum

            ' The search does not stop at a match, so with duplicate item data the last matching
            ' entry wins. If nothing matches, the combo keeps the selection it already had.
            For I = 0 To Auswahl_Nutzungsprofil_Normal.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsprofil_Normal, I) = .Nutzungsprofil_Normal_Nr Then
                    Auswahl_Nutzungsprofil_Normal.SelectedIndex = I
                End If
            Next I

            For I = 0 To Auswahl_Mindestaussenluftvolumenstrom.Items.Count - 1
                If GetItemData(Auswahl_Mindestaussenluftvolumenstrom, I) = .Mindestaussenluftvolumenstrom Then
                    Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex = I
                End If
            Next I

            For I = 0 To Auswahl_Personenbelegung.Items.Count - 1
                If GetItemData(Auswahl_Personenbelegung, I) = .Personenbelegung Then
                    Auswahl_Personenbelegung.SelectedIndex = I
                End If
            Next I

            ' The zero-decimal format rounds the shown count, e.g. 12.6 persons appears as 13, and
            ' that rounded text is what OK saves.
            Text_Anzahl_Personen.Text = FormatNumber(.Anzahl_Personen, 0)

            For I = 0 To Auswahl_Waermezufuhr.Items.Count - 1
                If GetItemData(Auswahl_Waermezufuhr, I) = .Waermezufuhr Then
                    Auswahl_Waermezufuhr.SelectedIndex = I
                End If
            Next I

            For I = 0 To Auswahl_Fensterlueftung_Art.Items.Count - 1
                If GetItemData(Auswahl_Fensterlueftung_Art, I) = .Fensterlueftung_Art Then
                    Auswahl_Fensterlueftung_Art.SelectedIndex = I
                End If
            Next I

            Check_Fassaden_Wind.Checked = .Fassaden_Wind

            For I = 0 To Auswahl_Windabschirmungsklasse.Items.Count - 1
                If GetItemData(Auswahl_Windabschirmungsklasse, I) = .Windabschirmungsklasse Then
                    Auswahl_Windabschirmungsklasse.SelectedIndex = I
                End If
            Next I

            Check_Dichtheitspruefung_erfolgt.Checked = .Dichtheitspruefung_erfolgt

            ' A changed selection raises the Dichtheit handler, which fills the value box with its
            ' fixed figure; the next step then replaces it with the stored value.
            For I = 0 To Auswahl_Einstufung_der_Dichtheit.Items.Count - 1
                If GetItemData(Auswahl_Einstufung_der_Dichtheit, I) = .Einstufung_der_Dichtheit Then
                    Auswahl_Einstufung_der_Dichtheit.SelectedIndex = I
                End If
            Next I

            ' Shown with one decimal, so a stored 3.25 reappears as 3.3 and is saved that way on
            ' OK.
            Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(.Einstufung_der_Dichtheit_Wert, 1)

            ' Selecting Bauart code 0, 1 or 2 raises the Bauart handler, which writes 50, 90 or
            ' 130 and locks the value box.
            For I = 0 To Auswahl_Bauart.Items.Count - 1
                If GetItemData(Auswahl_Bauart, I) = .Bauart Then
                    Auswahl_Bauart.SelectedIndex = I
                End If
            Next I

            ' Replaces the handler's fixed figure with the stored Bauart_Wert, so a saved manual
            ' value survives loading. The box stays locked for codes 0 to 2.
            Text_Bauart_Wert.Text = FormatNumber(.Bauart_Wert)

            Text_Laenge.Text = FormatNumber(.Laenge)
            Text_Breite.Text = FormatNumber(.Breite)
            Text_Hoehe.Text = FormatNumber(.Hoehe)
            Text_Geschosse.Text = FormatNumber(.Geschosse)

            Text_Sohlenumfang.Text = FormatNumber(.Sohlenumfang)

            For I = 0 To Auswahl_Raum_Solltemperatur.Items.Count - 1
                If GetItemData(Auswahl_Raum_Solltemperatur, I) = .Raum_Solltemperatur Then
                    Auswahl_Raum_Solltemperatur.SelectedIndex = I
                End If
            Next I

            For I = 0 To Auswahl_Nachtabschaltung_Nutzungstage.Items.Count - 1
                If GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, I) = .Nachtabschaltung_Nutzungstage Then
                    Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex = I
                End If
            Next I

            For I = 0 To Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Items.Count - 1
                If GetItemData(Auswahl_Nachtabschaltung_Nicht_Nutzungstage, I) = .Nachtabschaltung_Nicht_Nutzungstage Then
                    Auswahl_Nachtabschaltung_Nicht_Nutzungstage.SelectedIndex = I
                End If
            Next I

            ' This text is replaced further down in this block by Nutzungsbezogen_Wert, so this
            ' assignment is not what the user sees.
            Text_Menge_Nutzungsbezug.Text = .RichtwerteWW_Menge_Nutzungsbezug

            Check_Bezugsflaeche_Aktiv.Checked = .RichtwerteWW_Bezugsflaeche_Aktiv

            ' Assigned without FormatNumber, so the Single is shown in its plain string form
            ' rather than with grouping and fixed decimals.
            Text_Bezugsflaeche_Wert.Text = .RichtwerteWW_Bezugsflaeche

            For I = 0 To Auswahl_Teil8.Items.Count - 1
                ' Only element 0 of Warmwasser_Nr is shown here and written back on OK; other
                ' elements are left alone.
                If GetItemData(Auswahl_Teil8, I) = .Warmwasser_Nr(0) Then
                    Auswahl_Teil8.SelectedIndex = I
                End If
            Next

            ' A missing registration only disables the combo; its loaded selection is still saved
            ' unchanged by OK.
            If VB_Version.Registrierung.Versorgungsbereich_Warmwasser = False Then
                Auswahl_Teil8.Enabled = False
            End If

            For I = 0 To Auswahl_Teil5.Items.Count - 1
                If GetItemData(Auswahl_Teil5, I) = .Heizung_Nr(0) Then
                    Auswahl_Teil5.SelectedIndex = I
                End If
            Next

            If VB_Version.Registrierung.Versorgungsbereich_Heizung = False Then
                Auswahl_Teil5.Enabled = False
            End If

            For I = 0 To Auswahl_Teil4.Items.Count - 1
                If GetItemData(Auswahl_Teil4, I) = .Beleuchtung_Nr Then
                    Auswahl_Teil4.SelectedIndex = I
                End If
            Next

            If VB_Version.Registrierung.Versorgungsbereich_Beleuchtung = False Then
                Auswahl_Teil4.Enabled = False
            End If

            For I = 0 To Auswahl_Konditonierung.Items.Count - 1
                If GetItemData(Auswahl_Konditonierung, I) = .Konditonierung Then
                    Auswahl_Konditonierung.SelectedIndex = I
                End If
            Next I


            Check_Wochenendnutzung.Checked = .Wochenendnutzung

            Check_WE_Teil3.Checked = .Luftaufbereitung_WE_eingeschaltet

            Check_WE_Teil4.Checked = .Beleuchtung_WE_eingeschaltet

            Check_WE_Teil5.Checked = .Heizung_WE_eingeschaltet

            Check_WE_Teil8.Checked = .Warmwasser_WE_eingeschaltet

            Check_Serverraum_vorhanden.Checked = .Serverraum_vorhanden
            Text_Serverraum_Flaeche.Text = FormatNumber(.Serverraum_Flaeche, 0)

            Check_Gewerberaum_vorhanden.Checked = .Gewerberaum_vorhanden
            Text_Gewerberaum_Flaeche.Text = FormatNumber(.Gewerberaum_Flaeche, 0)

            ' Final text of this box: the usage value with no decimals.
            Text_Menge_Nutzungsbezug.Text = FormatNumber(.Nutzungsbezogen_Wert, 0)

        End With
    End Sub

    ''' <summary>
    ''' Each check shows a message, focuses the offending control and exits. The record then stays
    ''' untouched and the form stays open, so the user can correct the entry and press OK again.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try

            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The area and volume checks apply only while Check_Flaeche_Volumen is cleared. CDbl
            ' throws on text that is not numeric, which sends control to the Catch block.
            If Not Check_Flaeche_Volumen.Checked Then
                If CDbl(Text_Bruttoflaeche.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Flaeche_fehlt))
                    Text_Bruttoflaeche.Select()
                    Exit Sub
                End If

                If CDbl(Text_Bruttovolumen.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Bruttovolumen_fehlt))
                    Text_Bruttovolumen.Select()
                    Exit Sub
                End If


                If CDbl(Text_Lueftungsvolumen.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Lueftungsvolumen_fehlt))
                    Text_Lueftungsvolumen.Select()
                    Exit Sub
                End If
            End If


            ' The dimension checks run when either the Teil5 or the Teil8 combo has any entry
            ' other than the first selected. Or evaluates both sides, which is harmless here.
            If Auswahl_Teil5.SelectedIndex > 0 Or Auswahl_Teil8.SelectedIndex > 0 Then

                If CDbl(Text_Laenge.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Laenge_fehlt))
                    Text_Laenge.Select()
                    Exit Sub
                End If

                ' Raises the same message as the gross-area check, but points focus at the
                ' net-area box.
                If CDbl(Text_Nettoflaeche.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Flaeche_fehlt))
                    Text_Nettoflaeche.Select()
                    Exit Sub
                End If

                If CDbl(Text_Breite.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Breite_fehlt))
                    Text_Breite.Select()
                    Exit Sub
                End If

                If CDbl(Text_Hoehe.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Hoehe_fehlt))
                    Text_Hoehe.Select()
                    Exit Sub
                End If

            End If

            If GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex) = 2 Then    'Nutzungsprofil Normal - Schulung
                If CDbl(Text_Menge_Nutzungsbezug.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Anzahl_Sitzplaetze_fehlt))
                    Text_Menge_Nutzungsbezug.Select()
                    Exit Sub
                End If
            End If

            ' Hidden before the write-back so that a conversion failure can show the same dialog
            ' again from the Catch block.
            Me.Visible = False

            ' Fields are assigned one by one in this order. An exception partway through leaves
            ' the earlier fields already changed in the shared record.
            With VB_Einzonengebaeude

                .Bezeichnung = Text_Bezeichnung.Text

                .Aktiv = CheckAktiv.Checked

                .Bruttoflaeche = CSng(Text_Bruttoflaeche.Text)
                .Nettoflaeche = CSng(Text_Nettoflaeche.Text)
                .Nutzflaeche = CSng(Text_Nutzflaeche.Text)

                .Bruttovolumen = CSng(Text_Bruttovolumen.Text)
                .Lueftungsvolumen = CSng(Text_Lueftungsvolumen.Text)

                .Flaeche_Volumen_durch_Raum = Check_Flaeche_Volumen.Checked

                ' With no entry selected, SelectedIndex is -1 and is passed to GetItemData as is.
                .Nutzungsprofil_Normal_Nr = GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex)

                .Mindestaussenluftvolumenstrom = GetItemData(Auswahl_Mindestaussenluftvolumenstrom, Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex)
                .Personenbelegung = GetItemData(Auswahl_Personenbelegung, Auswahl_Personenbelegung.SelectedIndex)
                .Anzahl_Personen = CSng(Text_Anzahl_Personen.Text)
                .Waermezufuhr = GetItemData(Auswahl_Waermezufuhr, Auswahl_Waermezufuhr.SelectedIndex)
                .Fensterlueftung_Art = GetItemData(Auswahl_Fensterlueftung_Art, Auswahl_Fensterlueftung_Art.SelectedIndex)

                .Fassaden_Wind = Check_Fassaden_Wind.Checked
                .Windabschirmungsklasse = GetItemData(Auswahl_Windabschirmungsklasse, Auswahl_Windabschirmungsklasse.SelectedIndex)
                .Dichtheitspruefung_erfolgt = Check_Dichtheitspruefung_erfolgt.Checked
                .Einstufung_der_Dichtheit = GetItemData(Auswahl_Einstufung_der_Dichtheit, Auswahl_Einstufung_der_Dichtheit.SelectedIndex)
                .Einstufung_der_Dichtheit_Wert = CSng(Text_Einstufung_der_Dichtheit_Wert.Text)
                .Bauart = GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex)
                .Bauart_Wert = CSng(Text_Bauart_Wert.Text)
                .Laenge = CSng(Text_Laenge.Text)
                .Breite = CSng(Text_Breite.Text)
                .Hoehe = CSng(Text_Hoehe.Text)
                .Geschosse = CSng(Text_Geschosse.Text)
                .Sohlenumfang = CSng(Text_Sohlenumfang.Text)
                .Raum_Solltemperatur = GetItemData(Auswahl_Raum_Solltemperatur, Auswahl_Raum_Solltemperatur.SelectedIndex)
                .Nachtabschaltung_Nutzungstage = GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex)
                .Nachtabschaltung_Nicht_Nutzungstage = GetItemData(Auswahl_Nachtabschaltung_Nicht_Nutzungstage, Auswahl_Nachtabschaltung_Nicht_Nutzungstage.SelectedIndex)

                ' The same text box also feeds Nutzungsbezogen_Wert at the end of this block, so
                ' both fields always receive the same number.
                .RichtwerteWW_Menge_Nutzungsbezug = CSng(Text_Menge_Nutzungsbezug.Text)
                .RichtwerteWW_Bezugsflaeche_Aktiv = Check_Bezugsflaeche_Aktiv.Checked
                .RichtwerteWW_Bezugsflaeche = CSng(Text_Bezugsflaeche_Wert.Text)

                ' Disabled combos are still read, so a field blocked by registration keeps the
                ' value it was loaded with.
                .Warmwasser_Nr(0) = GetItemData(Auswahl_Teil8, Auswahl_Teil8.SelectedIndex)
                .Heizung_Nr(0) = GetItemData(Auswahl_Teil5, Auswahl_Teil5.SelectedIndex)
                .Beleuchtung_Nr = GetItemData(Auswahl_Teil4, Auswahl_Teil4.SelectedIndex)
                .Konditonierung = GetItemData(Auswahl_Konditonierung, Auswahl_Konditonierung.SelectedIndex)

                .Wochenendnutzung = Check_Wochenendnutzung.Checked

                .Luftaufbereitung_WE_eingeschaltet = Check_WE_Teil3.Checked

                .Beleuchtung_WE_eingeschaltet = Check_WE_Teil4.Checked

                .Heizung_WE_eingeschaltet = Check_WE_Teil5.Checked

                .Warmwasser_WE_eingeschaltet = Check_WE_Teil8.Checked

                .Serverraum_vorhanden = Check_Serverraum_vorhanden.Checked
                .Serverraum_Flaeche = CSng(Text_Serverraum_Flaeche.Text)
                .Gewerberaum_vorhanden = Check_Gewerberaum_vorhanden.Checked
                .Gewerberaum_Flaeche = CSng(Text_Gewerberaum_Flaeche.Text)

                .Nutzungsbezogen_Wert = CSng(Text_Menge_Nutzungsbezug.Text)

            End With

        Catch ex As Exception
            ' A failed CSng/CDbl conversion lands here. Fields assigned before the failure keep
            ' their new values; the dialog is shown again so the entry can be corrected.
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try

        ' Reached only after a complete write-back, because the Catch block exits early, so the
        ' calculation always sees the saved entries.
        Alles_Berechnen()

        ' formschliessen is called again from OnClosing when Close runs, so it runs twice on this
        ' path.
        formschliessen(Me.Name)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves VB_Einzonengebaeude untouched, but values the handlers typed into the form are
    ''' discarded. The calculation and close sequence still run the same way as for OK.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Visible = False

        Alles_Berechnen()

        formschliessen(Me.Name)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the title-bar button and the Close calls above. Base handlers
    ''' run first, and formschliessen is called even if e.Cancel was set.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        formschliessen(Me.Name)
    End Sub

    ''' <summary>
    ''' Shared by all the numeric text boxes. sender is declared as Object, so Text and Select are
    ''' resolved through late binding at run time.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bruttoflaeche.LostFocus, Text_Anzahl_Personen.LostFocus, Text_Bruttovolumen.LostFocus, Text_Breite.LostFocus, Text_Lueftungsvolumen.LostFocus, Text_Hoehe.LostFocus, Text_Laenge.LostFocus, Text_Geschosse.LostFocus, Text_Sohlenumfang.LostFocus, Text_Bauart_Wert.LostFocus, Text_Einstufung_der_Dichtheit_Wert.LostFocus, Text_Gewerberaum_Flaeche.LostFocus, Text_Serverraum_Flaeche.LostFocus, Text_Menge_Nutzungsbezug.LostFocus

        ' An empty box also fails IsNumeric, so clearing a field turns it into 0 and returns focus
        ' to it. A zero in a required field is then rejected by OK.
        If IsNumeric(sender.Text) = False Then
            ' The integer 0 is converted to the text "0".
            sender.text = 0
            sender.select()
        Else

        End If


    End Sub

    ''' <summary>
    ''' Codes 0 to 2 lock the value box and fill a fixed figure. For example, code 1 shows
    ''' FormatNumber(90), which is 90 with the regional default number of decimals. Code 3 unlocks
    ''' the box and keeps whatever value is already there. Any other code changes nothing.
    ''' </summary>
    Private Sub Auswahl_Bauart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Bauart.SelectedIndexChanged

        Select Case GetItemData(Auswahl_Bauart, Auswahl_Bauart.SelectedIndex)

            Case 0 'Leichte Bauart: 50

                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(50)

            Case 1 'Mittlere Bauart: 90

                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(90)

            Case 2 'Schwere Bauart: 130

                Text_Bauart_Wert.Enabled = False
                Text_Bauart_Wert.Text = FormatNumber(130)

            Case 3 'Manuelle Bauart

                ' The box is unlocked but not cleared, so switching from code 2 to code 3 leaves
                ' 130 as the starting manual value.
                Text_Bauart_Wert.Enabled = True

        End Select


    End Sub

    ''' <summary>
    ''' Fills the Dichtheit value box with a whole-number figure for codes 0 to 3 and leaves it
    ''' unchanged for other codes. Unlike the Bauart handler, it never locks the box, so the figure
    ''' can always be edited by hand.
    ''' </summary>
    Private Sub Auswahl_Einstufung_der_Dichtheit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Einstufung_der_Dichtheit.SelectedIndexChanged

        Select Case GetItemData(Auswahl_Einstufung_der_Dichtheit, Auswahl_Einstufung_der_Dichtheit.SelectedIndex)


            Case 0 'Keine Dichtheitsklasse (Standard)

                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(2, 0)

            Case 1 'Dichtheitsklasse B

                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(4, 0)

            Case 2 'Dichtheitsklasse A

                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(6, 0)

            Case 3 'Klasseneinteilung n.50

                ' During loading this figure is overwritten by the stored
                ' Einstufung_der_Dichtheit_Wert right after the selection is set.
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(10, 0)

        End Select
    End Sub

End Class
