' Fills the general residential-building settings form from the shared VB_Allgemein data when the
' form loads, and handles its timer and two buttons. Stored codes pick combo box entries by
' matching each item's data value, while numbers, formulas and flags go straight into text boxes,
' check boxes and formula controls. After loading, Formelberechnung runs on the filled controls
' and Timer1 is started. Its first tick stops the timer and then runs Tabellen_Abmessung and
' Werte_Strom_P5, so that work happens after the load or activation event has returned. OK hands
' off to Werte_speichern, while Abbrechen only closes the form.
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_WB_4108
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each stored value into its control in one pass inside a Try. An exception on any line
    ''' skips all later assignments, Formelberechnung and the timer start, and is only reported with
    ''' its message and stack trace in a message box.
    ''' </summary>
    Private Sub Form_Allgemeines_WB_4108_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim I As Single

            With VB_Allgemein.Wohnbau
                ' Berechnungsart takes the stored Energiegesetz code, the same code used just
                ' below to pick the entry in Auswahl_Energieeinsparverordnung.
                Berechnungsart = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                'Berechnungsart
                For I = 0 To Auswahl_Energieeinsparverordnung.Items.Count - 1
                    ' Each selection loop scans every item and does not stop at a hit, so with
                    ' duplicate item data the last matching index wins. With no match the box
                    ' keeps whatever selection it already had. For example, items with data 1, 2,
                    ' 2 and a stored 2 end with SelectedIndex 2.
                    If GetItemData(Auswahl_Energieeinsparverordnung, I) = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz Then Auswahl_Energieeinsparverordnung.SelectedIndex = I
                Next

                'Gebäudeart
                For I = 0 To Combo_Gebaeudetyp.Items.Count - 1
                    If GetItemData(Combo_Gebaeudetyp, I) = .Gebaeudetyp Then Combo_Gebaeudetyp.SelectedIndex = I
                Next

                'Rechtsgrund / Rechtsstand
                For I = 0 To Combo_Rechtsgrund.Items.Count - 1
                    ' Rechtsgrund comes from VB_Allgemein.Energieausweis rather than from the
                    ' Wohnbau record opened by the With block.
                    If GetItemData(Combo_Rechtsgrund, I) = VB_Allgemein.Energieausweis.Rechtsstand_Grund Then Combo_Rechtsgrund.SelectedIndex = I
                Next

                'Anlass
                For I = 0 To Combo_Anlass.Items.Count - 1
                    If GetItemData(Combo_Anlass, I) = .Anlass_der_Berechnung Then Combo_Anlass.SelectedIndex = I
                Next

                For I = 0 To Combo_Anlass_Typ.Items.Count - 1
                    If GetItemData(Combo_Anlass_Typ, I) = .Anlass_der_Berechnung_Typ Then Combo_Anlass_Typ.SelectedIndex = I
                Next

                'Förderbedingungen
                For I = 0 To Auswahl_Foerderbedingungen.Items.Count - 1
                    If GetItemData(Auswahl_Foerderbedingungen, I) = .Foerderbedingungen Then Auswahl_Foerderbedingungen.SelectedIndex = I
                Next

                ' The three class flags are loaded regardless of which Förderbedingungen entry was
                ' selected above.
                Check_EE_Klasse.Checked = .Foerderbedingungen_EE_Klasse
                Check_NH_Klasse.Checked = .Foerderbedingungen_NH_Klasse
                Check_Plus_Klasse.Checked = .Foerderbedingungen_Plus_Klasse

                'Bruttovolumen
                Text_Bruttovolumen.Text = .Bruttovolumen
                Check_Bruttovolumen_Formelberechnung.Checked = .Bruttovolumen_Formelberechnung

                ' FormatNumber with -1 digits and UseDefault for leading digit, parentheses and
                ' grouping follows the regional settings. For example, 1234.5 shows as 1,234.50
                ' under an English locale or 1.234,50 under a German one. Only the volume parts
                ' are formatted this way.
                FormelControl_Bruttovolumen_1.Wert = FormatNumber(.Bruttovolumen_1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Bruttovolumen_2.Wert = FormatNumber(.Bruttovolumen_2, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Bruttovolumen_3.Wert = FormatNumber(.Bruttovolumen_3, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Bruttovolumen_4.Wert = FormatNumber(.Bruttovolumen_4, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Bruttovolumen_5.Wert = FormatNumber(.Bruttovolumen_5, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                FormelControl_Bruttovolumen_1.Formel = .Bruttovolumen_Formel_1
                FormelControl_Bruttovolumen_2.Formel = .Bruttovolumen_Formel_2
                FormelControl_Bruttovolumen_3.Formel = .Bruttovolumen_Formel_3
                FormelControl_Bruttovolumen_4.Formel = .Bruttovolumen_Formel_4
                FormelControl_Bruttovolumen_5.Formel = .Bruttovolumen_Formel_5

                'Nettovolumen
                Text_Nettovolumen.Text = .Nettovolumen
                Check_Nettovolumen_Formelberechnung.Checked = .Nettovolumen_Formelberechnung

                FormelControl_Nettovolumen_1.Wert = FormatNumber(.Nettovolumen_1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Nettovolumen_2.Wert = FormatNumber(.Nettovolumen_2, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Nettovolumen_3.Wert = FormatNumber(.Nettovolumen_3, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Nettovolumen_4.Wert = FormatNumber(.Nettovolumen_4, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                FormelControl_Nettovolumen_5.Wert = FormatNumber(.Nettovolumen_5, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                FormelControl_Nettovolumen_1.Formel = .Nettovolumen_Formel_1
                FormelControl_Nettovolumen_2.Formel = .Nettovolumen_Formel_2
                FormelControl_Nettovolumen_3.Formel = .Nettovolumen_Formel_3
                FormelControl_Nettovolumen_4.Formel = .Nettovolumen_Formel_4
                FormelControl_Nettovolumen_5.Formel = .Nettovolumen_Formel_5

                'Wohnfläche
                Text_Wohnflaeche.Text = .Wohnflaeche
                Check_Wohnflaeche_Formelberechnung.Checked = .Wohnflaeche_Formelberechnung

                ' Unlike the volume parts, these values are handed to Wert as stored, without
                ' FormatNumber.
                FormelControl_Wohnflaeche_1.Wert = .Wohnflaeche_1
                FormelControl_Wohnflaeche_2.Wert = .Wohnflaeche_2
                FormelControl_Wohnflaeche_3.Wert = .Wohnflaeche_3
                FormelControl_Wohnflaeche_4.Wert = .Wohnflaeche_4
                FormelControl_Wohnflaeche_5.Wert = .Wohnflaeche_5

                FormelControl_Wohnflaeche_1.Formel = .Wohnflaeche_Formel_1
                FormelControl_Wohnflaeche_2.Formel = .Wohnflaeche_Formel_2
                FormelControl_Wohnflaeche_3.Formel = .Wohnflaeche_Formel_3
                FormelControl_Wohnflaeche_4.Formel = .Wohnflaeche_Formel_4
                FormelControl_Wohnflaeche_5.Formel = .Wohnflaeche_Formel_5

                'Geschosshöhe
                Text_Geschosshoehe.Text = .Geschosshoehe
                Check_Geschosshoehe_Formelberechnung.Checked = .Geschosshoehe_Formelberechnung

                ' Geschosshöhe and Sohlenumfang each use a single formula control, against five
                ' for the volumes and Wohnfläche.
                FormelControl_Geschosshoehe_1.Wert = .Geschosshoehe_1
                FormelControl_Geschosshoehe_1.Formel = .Geschosshoehe_Formel_1

                'Sohlenumfang
                Text_Sohlenumfang.Text = .Sohlenumfang
                Check_Sohlenumfang_Formelberechnung.Checked = .Sohlenumfang_Formelberechnung

                FormelControl_Sohlenumfang_1.Wert = .Sohlenumfang_1
                FormelControl_Sohlenumfang_1.Formel = .Sohlenumfang_Formel_1

                Text_Flaeche.Text = .ANutz     'Nettogrundfläche

                '1. Dichtheitsprüfung
                For I = 0 To Auswahl_Einstufung_der_Dichtheit.Items.Count - 1
                    ' The continued lines still form a single-line If, so only the SelectedIndex
                    ' assignment is conditional.
                    If GetItemData(Auswahl_Einstufung_der_Dichtheit, I) = .Dichtheitspruefung _
                    Then Auswahl_Einstufung_der_Dichtheit.SelectedIndex = I
                Next

                'Wärmebrückenfaktor
                For I = 0 To Combo_Waermebrueckenfaktor.Items.Count - 1
                    If GetItemData(Combo_Waermebrueckenfaktor, I) = .Waermebrueckenfaktor _
                    Then Combo_Waermebrueckenfaktor.SelectedIndex = I
                Next

                ' The numeric factor is loaded independently of whichever combo entry was selected
                ' above.
                Text_Waermebrueckenfaktor.Text = .Waermebrueckenfaktor_Wert
                Check_Warmwasserbereitung_Strom.Checked = .Warmwasserbereitung_Strom
                Check_Nachtabschaltung.Checked = .Nachtabschaltung
                Text_Nachtabschaltung_Stunden.Text = .Nachtabschaltung_Stunden
                Check_CWirk_NA.Checked = .CWirk_NA
                Text_CWirk_NA_Wert.Text = .CWirk_NA_Wert

                'Bauart
                For I = 0 To Combo_Bauart.Items.Count - 1
                    If GetItemData(Combo_Bauart, I) = .Bauart Then Combo_Bauart.SelectedIndex = I
                Next
                Check_CWirk.Checked = .CWirk
                Text_CWirk_Wert.Text = .CWirk_Wert

                'Natürliche_Be_Entlüftung
                For I = 0 To Combo_Be_Entlueftung.Items.Count - 1
                    If GetItemData(Combo_Be_Entlueftung, I) = .Be_Entlueftung Then Combo_Be_Entlueftung.SelectedIndex = I
                Next
                Text_Be_Entlueftung_Anteil.Text = .Be_Entlueftung_Anteil
                Check_Gebaeude_Vollgeschosse.Checked = .Gebaeude_Vollgeschosse

                'Lage des Gebäudes
                For I = 0 To Combo_GEOLage.Items.Count - 1
                    If GetItemData(Combo_GEOLage, I) = .GEOLage Then Combo_GEOLage.SelectedIndex = I
                Next

            End With

            'Fotovoltaikanlage
            With VB_Allgemein.Photovoltaikanlage
                ' Only the manual EE/PE choice is taken from the PV record here. Its Aktiv flag is
                ' read later by Werte_Strom_P5.
                For I = 0 To Auswahl_PV_Manuell_EE_PE.Items.Count - 1
                    If GetItemData(Auswahl_PV_Manuell_EE_PE, I) = .Manuell_EE_PE Then Auswahl_PV_Manuell_EE_PE.SelectedIndex = I
                Next
            End With

            'Strom PV manuell, Spalte 5
            With VB_Allgemein
                ' All twelve monthly values are loaded even when a PV system is active.
                ' Werte_Strom_P5 then only disables the boxes, so the stored numbers stay visible.
                Text_Strom_P5_Januar.Text = .Strom_PV_Manuell.Januar
                Text_Strom_P5_Februar.Text = .Strom_PV_Manuell.Februar
                Text_Strom_P5_Maerz.Text = .Strom_PV_Manuell.Maerz
                Text_Strom_P5_April.Text = .Strom_PV_Manuell.April
                Text_Strom_P5_Mai.Text = .Strom_PV_Manuell.Mai
                Text_Strom_P5_Juni.Text = .Strom_PV_Manuell.Juni
                Text_Strom_P5_Juli.Text = .Strom_PV_Manuell.Juli
                Text_Strom_P5_August.Text = .Strom_PV_Manuell.August
                Text_Strom_P5_September.Text = .Strom_PV_Manuell.September
                Text_Strom_P5_Oktober.Text = .Strom_PV_Manuell.Oktober
                Text_Strom_P5_November.Text = .Strom_PV_Manuell.November
                Text_Strom_P5_Dezember.Text = .Strom_PV_Manuell.Dezember
            End With

            ' Runs only after every field above has been filled, so it works from the loaded
            ' values rather than from partly filled controls.
            Formelberechnung()
            ' Starting the timer defers Tabellen_Abmessung and Werte_Strom_P5 until the message
            ' loop handles its tick, which is after this handler has returned.
            Timer1.Start()

        Catch ex As Exception
            ' Errors are shown but not rethrown, so the form still opens with whatever was loaded
            ' before the failing line.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Restarts the timer each time the form becomes active. This refreshes the layout and the PV
    ''' month boxes on every return to the form, and also after a load that failed before its own
    ''' timer start.
    ''' </summary>
    Private Sub Form_Allgemeines_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each Start produce exactly one run of the two calls below, instead
        ' of repeating at every interval.
        Timer1.Stop()
        Tabellen_Abmessung()
        Werte_Strom_P5()
    End Sub

    ''' <summary>
    ''' Enables the twelve manual monthly PV power boxes only while no PV system is marked Aktiv in
    ''' VB_Allgemein.Photovoltaikanlage. With Aktiv True they are disabled but keep their text.
    ''' </summary>
    Private Sub Werte_Strom_P5()

        'Strom PV manuell, Spalte 5
        If VB_Allgemein.Photovoltaikanlage.Aktiv = True Then
            Text_Strom_P5_Januar.Enabled = False
            Text_Strom_P5_Februar.Enabled = False
            Text_Strom_P5_Maerz.Enabled = False
            Text_Strom_P5_April.Enabled = False
            Text_Strom_P5_Mai.Enabled = False
            Text_Strom_P5_Juni.Enabled = False
            Text_Strom_P5_Juli.Enabled = False
            Text_Strom_P5_August.Enabled = False
            Text_Strom_P5_September.Enabled = False
            Text_Strom_P5_Oktober.Enabled = False
            Text_Strom_P5_November.Enabled = False
            Text_Strom_P5_Dezember.Enabled = False
        Else
            Text_Strom_P5_Januar.Enabled = True
            Text_Strom_P5_Februar.Enabled = True
            Text_Strom_P5_Maerz.Enabled = True
            Text_Strom_P5_April.Enabled = True
            Text_Strom_P5_Mai.Enabled = True
            Text_Strom_P5_Juni.Enabled = True
            Text_Strom_P5_Juli.Enabled = True
            Text_Strom_P5_August.Enabled = True
            Text_Strom_P5_September.Enabled = True
            Text_Strom_P5_Oktober.Enabled = True
            Text_Strom_P5_November.Enabled = True
            Text_Strom_P5_Dezember.Enabled = True
        End If
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Closes without calling Werte_speichern.
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' Saving is delegated to Werte_speichern; this handler does not close the form itself.
        Werte_speichern()
    End Sub

End Class
