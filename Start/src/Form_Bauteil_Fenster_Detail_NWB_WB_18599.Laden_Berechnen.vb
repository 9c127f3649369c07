' Fills the window detail form from the entry VB_BT_Fenster(VB_Nummer_Bauteil) when it loads, and
' recomputes the displayed area and U-value on demand. Loading copies the stored values into text
' boxes, check boxes and lists, then calls Aktualisieren so the result labels match the loaded
' data before any edit. Aktualisieren reads only the text boxes, never the stored record, so
' loading must fill them first. The calculate button reruns the same path with whatever the user
' has typed, and nothing here writes back to VB_BT_Fenster.
Imports Microsoft.VisualBasic.Compatibility
Imports DLL_Structure

Partial Public Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB_Nummer_Bauteil must already index the entry to show, since every field is read from that
    ''' array element through the With block.
    ''' </summary>
    Private Sub Form_Bauteil_Fenster_Detail_NWB_WB_18599_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With VB_BT_Fenster(VB_Nummer_Bauteil)

            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            ' Selects the list entry whose item data equals the stored code. If no entry matches,
            ' the selection stays as it was; if several match, the last one wins because the loop
            ' never exits early. The same search repeats for each list below.
            For VB_Zaehler As Single = 0 To Auswahl_Berechnungsart.Items.Count - 1
                If VB6.GetItemData(Auswahl_Berechnungsart, VB_Zaehler) = .Berechnungsart Then Auswahl_Berechnungsart.SelectedIndex = VB_Zaehler
            Next

            ' FormatNumber without a digit count uses the regional default number of decimals,
            ' while the formula text is restored separately into the same control.
            FormelControl_Flaeche.Wert = FormatNumber(.Herstellerwerte_Flaeche)
            FormelControl_Flaeche.Formel = .Herstellerwerte_Flaeche_Formel
            ' The manufacturer values are assigned without FormatNumber, so they appear with their
            ' full stored precision rather than rounded like the other fields.
            Text_Herstellerwerte_UWert.Text = .Herstellerwerte_UWert
            Text_Herstellerwerte_GWert.Text = .Herstellerwerte_GWert
            Text_Herstellerwerte_TD65.Text = .Herstellerwerte_TD65

            For VB_Zaehler As Single = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If VB6.GetItemData(Auswahl_Referenzbauteil, VB_Zaehler) = .Referenzfenster Then Auswahl_Referenzbauteil.SelectedIndex = VB_Zaehler
            Next
            Text_Breite.Text = FormatNumber(.Fensterbreite)
            Text_Hoehe.Text = FormatNumber(.Fensterhoehe)
            Text_Bruestung.Text = FormatNumber(.Bruestungshoehe)
            Text_Rahmendicke.Text = FormatNumber(.Rahmendicke)
            ' The count is formatted with zero decimals, so a stored 3 shows as "3" rather than
            ' "3.00".
            Text_Anzahl.Text = FormatNumber(.Fensteranzahl, 0)
            For VB_Zaehler As Single = 0 To Auswahl_Verglasung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Verglasung, VB_Zaehler) = .Verglasung_Auswahl Then Auswahl_Verglasung.SelectedIndex = VB_Zaehler
            Next
            Text_UWert_Verglasung.Text = FormatNumber(.Verglasung.UWert)
            Text_GWert.Text = FormatNumber(.Verglasung.GWert)
            Check_Sonnenschutzverglasung.Checked = .Verglasung.Sonnenschutzverglasung
            For VB_Zaehler As Single = 0 To Auswahl_Glastyp.Items.Count - 1
                If VB6.GetItemData(Auswahl_Glastyp, VB_Zaehler) = .Verglasung.Glastyp Then Auswahl_Glastyp.SelectedIndex = VB_Zaehler
            Next
            Text_Te.Text = FormatNumber(.Verglasung.Teta_e)
            Text_TD65.Text = FormatNumber(.Verglasung.Teta_D65)
            ' The seventeen total g-values are taken from indices 1 to 17 in order; index 0 is not
            ' shown.
            Text_gtot_1.Text = FormatNumber(.Verglasung.GWert_tot(1))
            Text_gtot_2.Text = FormatNumber(.Verglasung.GWert_tot(2))
            Text_gtot_3.Text = FormatNumber(.Verglasung.GWert_tot(3))
            Text_gtot_4.Text = FormatNumber(.Verglasung.GWert_tot(4))
            Text_gtot_5.Text = FormatNumber(.Verglasung.GWert_tot(5))
            Text_gtot_6.Text = FormatNumber(.Verglasung.GWert_tot(6))
            Text_gtot_7.Text = FormatNumber(.Verglasung.GWert_tot(7))
            Text_gtot_8.Text = FormatNumber(.Verglasung.GWert_tot(8))
            Text_gtot_9.Text = FormatNumber(.Verglasung.GWert_tot(9))
            Text_gtot_10.Text = FormatNumber(.Verglasung.GWert_tot(10))
            Text_gtot_11.Text = FormatNumber(.Verglasung.GWert_tot(11))
            Text_gtot_12.Text = FormatNumber(.Verglasung.GWert_tot(12))
            Text_gtot_13.Text = FormatNumber(.Verglasung.GWert_tot(13))
            Text_gtot_14.Text = FormatNumber(.Verglasung.GWert_tot(14))
            Text_gtot_15.Text = FormatNumber(.Verglasung.GWert_tot(15))
            Text_gtot_16.Text = FormatNumber(.Verglasung.GWert_tot(16))
            Text_gtot_17.Text = FormatNumber(.Verglasung.GWert_tot(17))
            For VB_Zaehler As Single = 0 To Auswahl_Rahmen.Items.Count - 1
                If VB6.GetItemData(Auswahl_Rahmen, VB_Zaehler) = .Rahmen_Auswahl Then Auswahl_Rahmen.SelectedIndex = VB_Zaehler
            Next
            Text_UWert_Rahmen.Text = FormatNumber(.Rahmen.UWert)
            For VB_Zaehler As Single = 0 To Auswahl_Abstandshalter.Items.Count - 1
                If VB6.GetItemData(Auswahl_Abstandshalter, VB_Zaehler) = .Abstandshalter_Auswahl Then Auswahl_Abstandshalter.SelectedIndex = VB_Zaehler
            Next
            Text_UWert_Abstandshalter.Text = FormatNumber(.Abstandshalter.UWert)
            For VB_Zaehler As Single = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If VB6.GetItemData(Auswahl_Nutzungsart, VB_Zaehler) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = VB_Zaehler
            Next
            For VB_Zaehler As Single = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If VB6.GetItemData(Auswahl_Himmelsrichtung, VB_Zaehler) = .Himmelsrichtung Then Auswahl_Himmelsrichtung.SelectedIndex = VB_Zaehler
            Next
            For VB_Zaehler As Single = 0 To Auswahl_Zone1.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone1, VB_Zaehler) = .Zone1 Then Auswahl_Zone1.SelectedIndex = VB_Zaehler
            Next
            For VB_Zaehler As Single = 0 To Auswahl_Zone2.Items.Count - 1
                If VB6.GetItemData(Auswahl_Zone2, VB_Zaehler) = .Zone2 Then Auswahl_Zone2.SelectedIndex = VB_Zaehler
            Next
            ' Only the values 1 and 2 check a radio button; any other value leaves both buttons in
            ' their designer state.
            Select Case .Zone_Bauteillage
                Case Is = 1
                    Button_Zone_Bauteillage1.Checked = True
                Case Is = 2
                    Button_Zone_Bauteillage2.Checked = True
            End Select
            For VB_Zaehler As Single = 0 To Auswahl_Sonnenschutz_Art.Items.Count - 1
                If VB6.GetItemData(Auswahl_Sonnenschutz_Art, VB_Zaehler) = .Sonnenschutz_Art Then Auswahl_Sonnenschutz_Art.SelectedIndex = VB_Zaehler
            Next
            For VB_Zaehler As Single = 0 To Auswahl_Sonnenschutz_Typ.Items.Count - 1
                If VB6.GetItemData(Auswahl_Sonnenschutz_Typ, VB_Zaehler) = .Sonnenschutz_Typ Then Auswahl_Sonnenschutz_Typ.SelectedIndex = VB_Zaehler
            Next
            Check_Verschattung_Standard.Checked = .Verschattung_Standard
            For VB_Zaehler As Single = 0 To Auswahl_Horizontwinkel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Horizontwinkel, VB_Zaehler) = .Faktor_F_h Then Auswahl_Horizontwinkel.SelectedIndex = VB_Zaehler
            Next
            For VB_Zaehler As Single = 0 To Auswahl_Ueberhangwinkel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Ueberhangwinkel, VB_Zaehler) = .Faktor_F_o Then Auswahl_Ueberhangwinkel.SelectedIndex = VB_Zaehler
            Next
            For VB_Zaehler As Single = 0 To Auswahl_Seitenwinkel.Items.Count - 1
                If VB6.GetItemData(Auswahl_Seitenwinkel, VB_Zaehler) = .Faktor_F_f Then Auswahl_Seitenwinkel.SelectedIndex = VB_Zaehler
            Next
            Text_Rahmenanteil.Text = FormatNumber(.Faktor_FF)
            Text_Tageslichtbereich_Tiefe.Text = FormatNumber(.Tageslichtbereich_Tiefe)
            Text_Tageslichtbereich_Breite.Text = FormatNumber(.Tageslichtbereich_Breite)
            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            ' Runs only after all text boxes are filled because it parses them; called earlier, it
            ' would hit empty fields and show the error message instead of results.
            Aktualisieren()
            ' Calls the zone position handler directly with the load event's arguments, after the
            ' radio button above has been set, so the handler sees the loaded choice.
            Button_Zone_Bauteillage_Auswahl(sender, e)
        End With
    End Sub

    ''' <summary>
    ''' Recalculates from the current text box contents, so edits take effect without being saved to
    ''' the record.
    ''' </summary>
    Private Sub Button_Berechnen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Berechnen.Click
        Aktualisieren()
    End Sub

    Private Sub Aktualisieren()
        ' Any conversion failure, such as an empty or non-numeric field, is shown in a message box.
        ' Both labels then keep their previous text and the frame share field is not overwritten.
        Try
            ' The product is computed in Double and then narrowed to Single; for example 1.25 m by
            ' 1.4 m with count 2 gives 3.5 m². The count enters only this area, because the window
            ' object below receives no count.
            Dim VB_Flaeche As Single = CDbl(Text_Breite.Text) * CDbl(Text_Hoehe.Text) * CDbl(Text_Anzahl.Text)
            Dim VB_U_Wert As Single

            ' A new calculation object is built on every call, so no result from an earlier click
            ' carries over.
            Dim VB_NWB_18599_Fenster As New Class_Fenster
            VB_NWB_18599_Fenster.Clear()

            VB_NWB_18599_Fenster.Breite = CSng(Text_Breite.Text)
            VB_NWB_18599_Fenster.Hoehe = CSng(Text_Hoehe.Text)
            VB_NWB_18599_Fenster.Rahmendicke = CSng(Text_Rahmendicke.Text)
            VB_NWB_18599_Fenster.U_Wert_Verglasung = CSng(Text_UWert_Verglasung.Text)
            VB_NWB_18599_Fenster.U_Wert_Rahmen = CSng(Text_UWert_Rahmen.Text)
            VB_NWB_18599_Fenster.U_Wert_Abstandshalter = CSng(Text_UWert_Abstandshalter.Text)
            ' UWERT is read only after Berechnung_Fenster has run with all six inputs set, so the
            ' calculation must stay after the assignments and before the read.
            VB_NWB_18599_Fenster.Berechnung_Fenster()
            VB_U_Wert = VB_NWB_18599_Fenster.UWERT

            ' With standard shading checked, the frame share box is overwritten by the object's
            ' FS, discarding any typed value; unchecked, the user's entry stays untouched.
            If Check_Verschattung_Standard.Checked Then
                Text_Rahmenanteil.Text = VB_NWB_18599_Fenster.FS
            End If

            ' Each label is built from the MySprache result for the settings key, then the value
            ' with regional default decimals, then the unit.
            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche) & ": " & FormatNumber(VB_Flaeche) & " [m²]"
            Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(VB_U_Wert) & " [W/(m²K)]"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
