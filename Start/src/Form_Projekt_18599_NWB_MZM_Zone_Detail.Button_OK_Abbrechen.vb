' Handles the OK and cancel buttons of a zone detail dialog. OK validates the entered texts and
' combo selections in a fixed order and stops at the first failure, showing a message and focusing
' the control involved. Once everything passes, it copies each control value into the zone record
' VB_Zonen(VB_Nummer_Zonen) and closes the form. Cancel closes without writing anything. Both
' buttons call formschliessen with the form's Name, and OnClosing calls it on every close as well.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6

Imports DLL_Structure.Class_Structure

Partial Public Class Form_Projekt_18599_NWB_MZM_Zone_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates in stages: name, areas and volumes, dimensions, hot-water reference values,
    ''' coverage sums, then numeric conversion. Only after all of them pass does it hide the form
    ''' and write the zone record. Each failing stage returns early, leaving the form open and
    ''' nothing stored.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' Any failed CDbl or CSng conversion, such as empty or non-numeric text, jumps to the
        ' Catch. Execution then leaves the handler after the message, so the dialog stays open.
        Try

            ' The name is the only field checked directly for being empty; the numeric fields rely
            ' on their conversion throwing instead.
            If Text_Bezeichnung.Text = "" Then
                ' Every validation message follows this pattern: a My.Settings entry is passed
                ' through MySprache and the result is shown in a message box.
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()

                Exit Sub
            End If

            ' With Check_Flaeche_Volumen checked, all four zero checks are skipped; the same flag
            ' is stored as Flaeche_Volumen_durch_Raum below. The ElseIf chain reports only the
            ' first field that equals zero, so a user with several zero fields gets one message
            ' per OK press.
            If Not (Check_Flaeche_Volumen.Checked) Then
                If CDbl(Text_Bruttoflaeche.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Flaeche_fehlt))
                    Text_Bruttoflaeche.Select()

                    Exit Sub

                ElseIf CDbl(Text_Nettoflaeche.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Flaeche_fehlt))
                    Text_Nettoflaeche.Select()

                    Exit Sub

                ElseIf CDbl(Text_Bruttovolumen.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Bruttovolumen_fehlt))
                    Text_Bruttovolumen.Select()

                    Exit Sub

                ElseIf CDbl(Text_Lueftungsvolumen.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Lueftungsvolumen_fehlt))
                    Text_Lueftungsvolumen.Select()

                    Exit Sub
                End If
            End If

            ' Dimensions become mandatory once heating or hot-water slot 1 has any entry past
            ' index 0 selected; slots 2 to 5 do not trigger this check. Or evaluates both sides,
            ' which only reads SelectedIndex twice.
            If Auswahl_Heizung_1.SelectedIndex > 0 Or
                Auswahl_Warmwasser_1.SelectedIndex > 0 Then

                If CDbl(Text_Laenge.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Laenge_fehlt))
                    Text_Laenge.Select()

                    Exit Sub

                ElseIf CDbl(Text_Breite.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Breite_fehlt))
                    Text_Breite.Select()

                    Exit Sub

                ElseIf CDbl(Text_Hoehe.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Hoehe_fehlt))
                    Text_Hoehe.Select()

                    Exit Sub

                End If
            End If


            ' Like the dimension check, the hot-water reference and sanitary checks depend on slot
            ' 1 only.
            If Auswahl_Warmwasser_1.SelectedIndex > 0 Then
                ' The item data of the reference combo decides which value must be nonzero: 0
                ' checks the usage-based value, 1 the area-based value, and any other item data
                ' skips both checks. In both cases focus goes to the usage combo, not to the text
                ' that was zero.
                Select Case GetItemData(Auswahl_RichtwerteWW_Bezug, Auswahl_RichtwerteWW_Bezug.SelectedIndex)
                    Case 0
                        If CDbl(Wert_Nutzungsbezogen.Text) = 0 Then
                            MsgBox(MySprache(My.Settings.Meldung_WW_Nutzung_fehlt))
                            ' Tab 5 of the outer tab control holds these fields; selecting it
                            ' before Select makes the focused control visible to the user.
                            UltraTabControl1.Tabs(5).Selected = True
                            Auswahl_RichtwerteWW_Nutzung.Select()
                            Exit Sub
                        End If
                    Case 1
                        If CDbl(Wert_Flaechenbezogen.Text) = 0 Then
                            MsgBox(MySprache(My.Settings.Meldung_WW_Nutzung_fehlt))
                            UltraTabControl1.Tabs(5).Selected = True
                            Auswahl_RichtwerteWW_Nutzung.Select()
                            Exit Sub
                        End If
                End Select

                ' The four sanitary fields are checked one after another, and each switches to tab
                ' 5 before focusing, as above.
                If CDbl(Text_Nettogrundflaeche_San.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Nettogrundflaeche_San))
                    UltraTabControl1.Tabs(5).Selected = True
                    Text_Nettogrundflaeche_San.Select()
                    Exit Sub
                End If

                If CDbl(Text_Laenge_San.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Laenge_San))
                    UltraTabControl1.Tabs(5).Selected = True
                    Text_Laenge_San.Select()
                    Exit Sub
                End If

                If CDbl(Text_Hoehe_San.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Hoehe_San))
                    UltraTabControl1.Tabs(5).Selected = True
                    Text_Hoehe_San.Select()
                    Exit Sub
                End If

                If CDbl(Text_Anzahl_Geschosse_San.Text) = 0 Then
                    MsgBox(MySprache(My.Settings.Meldung_Anzahl_Geschosse_San))
                    UltraTabControl1.Tabs(5).Selected = True
                    Text_Anzahl_Geschosse_San.Select()
                    Exit Sub
                End If

            End If


            ' Here the item data decides whether a slot is in use, not SelectedIndex. A slot whose
            ' selected entry carries item data 0 counts as empty even when its index is above 0.
            Dim Nummer_WW_1 As Single = GetItemData(Auswahl_Warmwasser_1, Auswahl_Warmwasser_1.SelectedIndex)
            Dim Nummer_WW_2 As Single = GetItemData(Auswahl_Warmwasser_2, Auswahl_Warmwasser_2.SelectedIndex)
            Dim Nummer_WW_3 As Single = GetItemData(Auswahl_Warmwasser_3, Auswahl_Warmwasser_3.SelectedIndex)
            Dim Nummer_WW_4 As Single = GetItemData(Auswahl_Warmwasser_4, Auswahl_Warmwasser_4.SelectedIndex)
            Dim Nummer_WW_5 As Single = GetItemData(Auswahl_Warmwasser_5, Auswahl_Warmwasser_5.SelectedIndex)

            ' Coverage shares are only enforced when at least one slot is in use; with all five
            ' empty, no sum is checked.
            If Nummer_WW_1 > 0 Or Nummer_WW_2 > 0 Or Nummer_WW_3 > 0 Or Nummer_WW_4 > 0 Or Nummer_WW_5 > 0 Then
                Dim Wert As Single = 0

                ' Only the shares of used slots are summed. For example, slots 1 and 3 in use with
                ' 70 and 30 give 100 and pass, whatever slot 2's text holds. The comparison
                ' against 100 is exact, so a sum of 99.9 is rejected.
                If Nummer_WW_1 > 0 Then Wert += CDbl(Text_Anteil_Warmwasser_1.Text)
                If Nummer_WW_2 > 0 Then Wert += CDbl(Text_Anteil_Warmwasser_2.Text)
                If Nummer_WW_3 > 0 Then Wert += CDbl(Text_Anteil_Warmwasser_3.Text)
                If Nummer_WW_4 > 0 Then Wert += CDbl(Text_Anteil_Warmwasser_4.Text)
                If Nummer_WW_5 > 0 Then Wert += CDbl(Text_Anteil_Warmwasser_5.Text)

                ' On failure, outer tab 1 and its inner tab 1 are opened so the hot-water shares
                ' are shown; the heating block below opens inner tab 2 instead.
                If Wert <> 100 Then
                    MsgBox(MySprache(My.Settings.Meldung_Abdeckungsgrad_Warmwasser_ungleich_100))
                    UltraTabControl1.Tabs(1).Selected = True
                    UltraTabControl2.Tabs(1).Selected = True

                    Exit Sub
                End If
            End If

            ' Heating slots follow the same item-data rule and the same exact sum of 100 as the
            ' hot-water block above.
            Dim Nummer_HZ_1 As Single = GetItemData(Auswahl_Heizung_1, Auswahl_Heizung_1.SelectedIndex)
            Dim Nummer_HZ_2 As Single = GetItemData(Auswahl_Heizung_2, Auswahl_Heizung_2.SelectedIndex)
            Dim Nummer_HZ_3 As Single = GetItemData(Auswahl_Heizung_3, Auswahl_Heizung_3.SelectedIndex)
            Dim Nummer_HZ_4 As Single = GetItemData(Auswahl_Heizung_4, Auswahl_Heizung_4.SelectedIndex)
            Dim Nummer_HZ_5 As Single = GetItemData(Auswahl_Heizung_5, Auswahl_Heizung_5.SelectedIndex)

            If Nummer_HZ_1 > 0 Or Nummer_HZ_2 > 0 Or Nummer_HZ_3 > 0 Or Nummer_HZ_4 > 0 Or Nummer_HZ_5 > 0 Then
                Dim Wert As Single = 0

                If Nummer_HZ_1 > 0 Then Wert += CDbl(Text_Anteil_Heizung_1.Text)
                If Nummer_HZ_2 > 0 Then Wert += CDbl(Text_Anteil_Heizung_2.Text)
                If Nummer_HZ_3 > 0 Then Wert += CDbl(Text_Anteil_Heizung_3.Text)
                If Nummer_HZ_4 > 0 Then Wert += CDbl(Text_Anteil_Heizung_4.Text)
                If Nummer_HZ_5 > 0 Then Wert += CDbl(Text_Anteil_Heizung_5.Text)

                If Wert <> 100 Then
                    MsgBox(MySprache(My.Settings.Meldung_Abdeckungsgrad_Heizung_ungleich_100))
                    UltraTabControl1.Tabs(1).Selected = True
                    UltraTabControl2.Tabs(2).Selected = True
                    Exit Sub
                End If
            End If

            ' Every text value stored below is converted once here, so a bad value stops before
            ' anything is written.
            For Each Feld As Control In New Control() {Text_Bruttoflaeche, Text_Nettoflaeche, Text_Nutzflaeche,
                    Text_Bruttovolumen, Text_Lueftungsvolumen, Text_Anzahl_Personen, Text_Einstufung_der_Dichtheit_Wert,
                    Text_Zuluftvolumen, Text_Abluftvolumen, Text_Bauart_Wert, Text_Laenge, Text_Breite, Text_Hoehe,
                    Text_Geschosse, Text_Sohlenumfang, Text_Menge_Nutzungsbezug, Text_Bezugsflaeche_Wert,
                    Text_Nettogrundflaeche_San, Text_Laenge_San, Text_Hoehe_San, Text_Anzahl_Geschosse_San,
                    Text_Anteil_Beleuchtung_1, Text_Anteil_Warmwasser_1, Text_Anteil_Warmwasser_2, Text_Anteil_Warmwasser_3,
                    Text_Anteil_Warmwasser_4, Text_Anteil_Warmwasser_5, Text_Anteil_Heizung_1, Text_Anteil_Heizung_2,
                    Text_Anteil_Heizung_3, Text_Anteil_Heizung_4, Text_Anteil_Heizung_5, Text_Anteil_Luftaufbereitung_1,
                    Text_Anteil_Klima_1, Text_Wert_WQ_Personen_WE, Text_Wert_WQ_Geraete_WE, Text_Wert_WQ_Stofftransport_WE}
                ' The converted value is discarded; only a possible exception matters. CSng also
                ' throws for numbers outside the Single range, which the earlier CDbl checks would
                ' accept.
                Dim Probe As Single = CSng(Feld.Text)
            Next

            ' The form is hidden before writing. If a later step throws, the Catch shows it again,
            ' and fields assigned before the failing step keep their new values.
            Visible = False

            ' Every listed field of the zone at index VB_Nummer_Zonen is overwritten from the
            ' controls; that index alone selects which zone receives the values.
            With VB_Zonen(VB_Nummer_Zonen)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked
                .Bruttoflaeche = CSng(Text_Bruttoflaeche.Text)
                .Nettoflaeche = CSng(Text_Nettoflaeche.Text)
                .Nutzflaeche = CSng(Text_Nutzflaeche.Text)
                .Bruttovolumen = CSng(Text_Bruttovolumen.Text)
                .Lueftungsvolumen = CSng(Text_Lueftungsvolumen.Text)

                .Flaeche_Volumen_durch_Raum = Check_Flaeche_Volumen.Checked

                ' Combo values are stored as the item data of the selected entry, not as its index
                ' or visible text.
                .Nutzungsprofil_Normal_Nr = GetItemData(Auswahl_Nutzungsprofil_Normal, Auswahl_Nutzungsprofil_Normal.SelectedIndex)
                .Nutzungsprofil_WE_Nr = GetItemData(Auswahl_Nutzungsprofil_WE, Auswahl_Nutzungsprofil_WE.SelectedIndex)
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

                ' When the classification item data is 0 and no tightness test was done, the typed
                ' value written just above is replaced. It becomes 2 when air handling slot 1 is
                ' at index 0 and 1 when a later entry is selected; at index -1 neither line runs
                ' and the typed value stays. FormatNumber returns text, which is converted back to
                ' a number on assignment.
                If .Einstufung_der_Dichtheit = 0 Then
                    If Not (.Dichtheitspruefung_erfolgt) Then
                        If Auswahl_Luftaufbereitung_1.SelectedIndex = 0 Then .Einstufung_der_Dichtheit_Wert = FormatNumber(2, 0)
                        If Auswahl_Luftaufbereitung_1.SelectedIndex > 0 Then .Einstufung_der_Dichtheit_Wert = FormatNumber(1, 0)
                    End If
                End If

                .Luftaustausch_vorhanden = Check_Luftaustausch_vorhanden.Checked
                .Luftaustausch_Zone = GetItemData(Auswahl_Luftaustausch_Zone, Auswahl_Luftaustausch_Zone.SelectedIndex)
                .Luftaustausch_Zuluftvolumen_Wert = CSng(Text_Zuluftvolumen.Text)
                .Luftaustausch_Abluftvolumen_Wert = CSng(Text_Abluftvolumen.Text)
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

                .RichtwerteWW_Nutzung = GetItemData(Auswahl_RichtwerteWW_Nutzung, Auswahl_RichtwerteWW_Nutzung.SelectedIndex)
                .RichtwerteWW_Bezug = GetItemData(Auswahl_RichtwerteWW_Bezug, Auswahl_RichtwerteWW_Bezug.SelectedIndex)
                .RichtwerteWW_Menge_Nutzungsbezug = CSng(Text_Menge_Nutzungsbezug.Text)
                .RichtwerteWW_Bezugsflaeche_Aktiv = Check_Bezugsflaeche_Aktiv.Checked
                .RichtwerteWW_Bezugsflaeche = CSng(Text_Bezugsflaeche_Wert.Text)

                .Nettoflaeche_San = CSng(Text_Nettogrundflaeche_San.Text)
                .Laenge_San = CSng(Text_Laenge_San.Text)
                .Hoehe_San = CSng(Text_Hoehe_San.Text)
                .Geschosse_San = CSng(Text_Anzahl_Geschosse_San.Text)
                .Konditonierung = GetItemData(Auswahl_Konditonierung, Auswahl_Konditonierung.SelectedIndex)

                .Wochenendnutzung = Check_Wochenendnutzung.Checked
                .Luftaufbereitung_WE_eingeschaltet = Check_WE_Luftaufbereitung.Checked
                .Beleuchtung_WE_eingeschaltet = Check_WE_Beleuchtung.Checked
                .Klima_WE_eingeschaltet = Check_WE_Klima.Checked
                .Heizung_WE_eingeschaltet = Check_WE_Heizung.Checked
                .Warmwasser_WE_eingeschaltet = Check_WE_Warmwasser.Checked
                .KWK_WE_eingeschaltet = Check_WE_KWK.Checked

                .Beleuchtung_Nr = GetItemData(Auswahl_Beleuchtung_1, Auswahl_Beleuchtung_1.SelectedIndex)

                ' Slots 1 to 5 map to array positions 0 to 4, both for the equipment numbers here
                ' and for the shares below.
                .Warmwasser_Nr(0) = GetItemData(Auswahl_Warmwasser_1, Auswahl_Warmwasser_1.SelectedIndex)
                .Warmwasser_Nr(1) = GetItemData(Auswahl_Warmwasser_2, Auswahl_Warmwasser_2.SelectedIndex)
                .Warmwasser_Nr(2) = GetItemData(Auswahl_Warmwasser_3, Auswahl_Warmwasser_3.SelectedIndex)
                .Warmwasser_Nr(3) = GetItemData(Auswahl_Warmwasser_4, Auswahl_Warmwasser_4.SelectedIndex)
                .Warmwasser_Nr(4) = GetItemData(Auswahl_Warmwasser_5, Auswahl_Warmwasser_5.SelectedIndex)

                .Heizung_Nr(0) = GetItemData(Auswahl_Heizung_1, Auswahl_Heizung_1.SelectedIndex)
                .Heizung_Nr(1) = GetItemData(Auswahl_Heizung_2, Auswahl_Heizung_2.SelectedIndex)
                .Heizung_Nr(2) = GetItemData(Auswahl_Heizung_3, Auswahl_Heizung_3.SelectedIndex)
                .Heizung_Nr(3) = GetItemData(Auswahl_Heizung_4, Auswahl_Heizung_4.SelectedIndex)
                .Heizung_Nr(4) = GetItemData(Auswahl_Heizung_5, Auswahl_Heizung_5.SelectedIndex)

                .Luftaufbereitung_Nr = GetItemData(Auswahl_Luftaufbereitung_1, Auswahl_Luftaufbereitung_1.SelectedIndex)
                .Klima_Nr = GetItemData(Auswahl_Klima_1, Auswahl_Klima_1.SelectedIndex)
                .KWK_Nr = GetItemData(Auswahl_KWK_1, Auswahl_KWK_1.SelectedIndex)

                .Beleuchtung_Anteil = CSng(Text_Anteil_Beleuchtung_1.Text)

                ' All five shares are stored, including those of unused slots that the coverage
                ' check left out of the sum.
                .Warmwasser_Anteil(0) = CSng(Text_Anteil_Warmwasser_1.Text)
                .Warmwasser_Anteil(1) = CSng(Text_Anteil_Warmwasser_2.Text)
                .Warmwasser_Anteil(2) = CSng(Text_Anteil_Warmwasser_3.Text)
                .Warmwasser_Anteil(3) = CSng(Text_Anteil_Warmwasser_4.Text)
                .Warmwasser_Anteil(4) = CSng(Text_Anteil_Warmwasser_5.Text)

                .Heizung_Anteil(0) = CSng(Text_Anteil_Heizung_1.Text)
                .Heizung_Anteil(1) = CSng(Text_Anteil_Heizung_2.Text)
                .Heizung_Anteil(2) = CSng(Text_Anteil_Heizung_3.Text)
                .Heizung_Anteil(3) = CSng(Text_Anteil_Heizung_4.Text)
                .Heizung_Anteil(4) = CSng(Text_Anteil_Heizung_5.Text)

                .Luftaufbereitung_Anteil = CSng(Text_Anteil_Luftaufbereitung_1.Text)
                .Klima_Anteil = CSng(Text_Anteil_Klima_1.Text)

                .Berechnung_Aktiv_Personen_Normal = Check_Aktiv_WQ_Personen_Normal.Checked
                .Berechnung_Aktiv_Personen_WE = Check_Aktiv_WQ_Personen_WE.Checked
                .Berechnung_Aktiv_Personen_WE_Wert = CSng(Text_Wert_WQ_Personen_WE.Text)

                .Berechnung_Aktiv_Geraete_Normal = Check_Aktiv_WQ_Geraete_Normal.Checked
                .Berechnung_Aktiv_Geraete_WE = Check_Aktiv_WQ_Geraete_WE.Checked
                .Berechnung_Aktiv_Geraete_WE_Wert = CSng(Text_Wert_WQ_Geraete_WE.Text)

                .Berechnung_Aktiv_Stofftransport_Normal = Check_Aktiv_WQ_Stofftransport_Normal.Checked
                .Berechnung_Aktiv_Stofftransport_WE = Check_Aktiv_WQ_Stofftransport_WE.Checked
                .Berechnung_Aktiv_Stofftransport_WE_Wert = CSng(Text_Wert_WQ_Stofftransport_WE.Text)

                .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = Check_Aktiv_Mindestaussenluftvolumenstrom_WE.Checked
            End With

        Catch ex As Exception
            ' Shows the exception's message together with its stack trace; conversion failures
            ' from every stage end up here.
            MsgBox(ex.Message & "-" & ex.StackTrace)
            ' Undoes the hiding above so the user can correct the input. Exit Sub then skips
            ' formschliessen and Close, so the dialog stays open.
            Visible = True
            Exit Sub
        End Try

        ' Reached only when nothing threw. Close raises OnClosing, which calls formschliessen with
        ' the same name again.
        formschliessen(Name)
        Close()

    End Sub

    ''' <summary>
    ''' Nothing is written to the zone record; the form is hidden and then closed the same way as
    ''' after OK.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Visible = False

        formschliessen(Name)
        Close()

    End Sub

    ''' <summary>
    ''' Runs on every close, whether it comes from either button or from the window's own close box,
    ''' so formschliessen is reached on each path. The base call raises the Closing event before
    ''' formschliessen runs.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As CancelEventArgs)
        MyBase.OnClosing(e)
        formschliessen(Me.Name)

    End Sub

End Class
