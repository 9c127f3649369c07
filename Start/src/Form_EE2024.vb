' Lets the user view and edit the renewable-energy (from 2024) settings held in
' VB_Allgemein.ErneuerbareEnergien_ab_2024, and shows a grouped table of heat output per generator
' and energy carrier from VB_Allgemein.Bewertung.EE2024. The constructor fills the fulfilment-type
' combo box, and Load copies the stored record into the controls and starts Timer1, whose single
' tick builds the table. Changing the combo box or a checkbox adjusts dependent checkboxes and
' group boxes and rebuilds the table. OK writes every control back into the stored record before
' closing, while Cancel closes without writing anything.
Option Strict On
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Public Class Form_EE2024
	Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
		'Try-Anweisung wegen der Variable Optik !
		Try
            Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
            Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Regeln)
            ' Each option's item data equals its position (0 to 3). Load matches the stored
            ' Art_der_Erfuellung against this data, while the selection handler switches on
            ' SelectedIndex directly, so both only agree while data and position stay identical.
            Auswahl_Art_der_Erfuellung.Items.Add("keine Erfüllung")
            SetItemData(Auswahl_Art_der_Erfuellung, 0, 0)
            Auswahl_Art_der_Erfuellung.Items.Add("Erfüllung der 65%-EE-Regel durch pauschale Erfüllungsoptionen nach § 71 Abs. 1,3,4 und 5 in Verbindung mit § 71b bis h GEG")
            SetItemData(Auswahl_Art_der_Erfuellung, 1, 1)
            Auswahl_Art_der_Erfuellung.Items.Add("Erfüllung der 65%-EE-Regel auf Grundlage einer Berechnung im Einzelfall nach § 71 Abs. 2 GEG")
            SetItemData(Auswahl_Art_der_Erfuellung, 2, 2)
            Auswahl_Art_der_Erfuellung.Items.Add("Nutzung bei Anlagen, für die die 65%-EE-Regel nicht gilt.")
            SetItemData(Auswahl_Art_der_Erfuellung, 3, 3)

            ' Any exception from styling or filling the list jumps to the Catch, so the remaining
            ' items and the OK caption are not set, but the form is still created.
            Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

	Private Sub Form_EE2024_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Try
			'Variable vorher einlesen
            With VB_Allgemein.ErneuerbareEnergien_ab_2024


					'Art der Erfüllung
					For i As Single = 0 To Auswahl_Art_der_Erfuellung.Items.Count - 1
					' Setting SelectedIndex raises SelectedIndexChanged, which rewrites the rule
					' and scope checkboxes and rebuilds the table. If the stored value is not 0 to
					' 3, no item is selected and that handler never runs. Example: a stored value
					' of 2 selects index 2, which checks the 65% rule and calculation boxes.
					If CInt(GetItemData(Auswahl_Art_der_Erfuellung, CInt(i))) = .Art_der_Erfuellung Then
						Auswahl_Art_der_Erfuellung.SelectedIndex = CInt(i)
					End If
				Next

                ' These assignments come after the combo selection so the stored flags override
                ' whatever the selection handler set automatically. Each assignment that actually
                ' changes a Checked value raises that checkbox's CheckedChanged handler, which may
                ' rebuild the table again during Load.
                Check_EE_ab_2024_Erfuellung_65_EE_Regel.Checked = .Erfuellung_65_EE_Regel
                Check_EE_ab_2024_Erfuellung_pauschal.Checked = .Erfuellung_pauschal
                Check_EE_ab_2024_Erfuellung_Berechnung.Checked = .Erfuellung_Berechnung
                Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Checked = .Erfuellung_ohne_65_EE_Regel

				'Bereich
                Check_EE_ab_2024_fuer_Heizung.Checked = .fuer_Heizung
                Check_EE_ab_2024_fuer_Warmwasser.Checked = .fuer_Warmwasser
                Check_EE_ab_2024_Hausuebergabestation.Checked = .Hausuebergabestation
                Check_EE_ab_2024_Waermepumpe.Checked = .Waermepumpe
                Check_EE_ab_2024_Stromdirektheizung.Checked = .Stromdirektheizung
                Check_EE_ab_2024_Solarthermische_Anlage.Checked = .Solarthermische_Anlage
				Check_EE_ab_2024_Heizungsanlage_Biomasse.Checked = .Heizungsanlage_Biomasse
                Check_EE_ab_2024_Waermepumpe_Hybrid.Checked = .Waermepumpe_Hybrid
                Check_EE_ab_2024_Solarthermie_Hybrid.Checked = .Solarthermie_Hybrid
                Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Checked = .dezentrale_elektr_Warmwasser
                Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.Checked = .weitere_Eintraege_in_der_Anlage
                ' Only the combo-box handler disables the scope and generator checkboxes. Under
                ' option 0 they stay disabled here but still show the stored checked values
                ' assigned in this block.
                Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Text = .Ergaenzende_Erlaeuterungen_EE

				 'Zusatzanforderunge wegen Bildungunterstützung (BEG EM)
                Check_Zusatz_Waermepumpe.Checked = .Zusatz_Waermepumpe
                Check_Zusatz_Solaranlage.Checked = .Zusatz_Solaranlage
                Check_Zusatz_Stromdirektheizung.Checked = .Zusatz_Stromdirektheizung
                Check_Zusatz_Solarthermie_Hybridheizung.Checked = .Zusatz_Solarthermie_Hybridheizung
                Check_Zusatz_Waermepumpen_Hybridheizung.Checked = .Zusatz_Waermepumpen_Hybridheizung
            End With

			'Timer vorbereiten
			Timer1.Start()

		Catch ex As Exception
			MsgBox(ex.Message + "-" + ex.StackTrace)
		End Try
	End Sub

#Region "Timer zur Ausfürung"
	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
		' Stopping first makes the timer a one-shot, so the table is built once instead of at
		' every interval.
		Timer1.Stop()
		Tabellen_erstellen()
	End Sub
#End Region

#Region "Buttons"
	Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
		' Closes without touching the stored record, so all edits made in the form are discarded.
		Me.Close()
	End Sub

	Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
		Try
			'Variablen speichern
            With VB_Allgemein.ErneuerbareEnergien_ab_2024

					 'Art der Erfüllung
                .Art_der_Erfuellung = CInt(GetItemData(Auswahl_Art_der_Erfuellung, Auswahl_Art_der_Erfuellung.SelectedIndex))
                ' If any step in this block throws, fields assigned before it keep their new
                ' values and later ones keep their old values. The message box is shown and the
                ' form still closes below.
                .Erfuellung_65_EE_Regel = Check_EE_ab_2024_Erfuellung_65_EE_Regel.Checked
                .Erfuellung_pauschal = Check_EE_ab_2024_Erfuellung_pauschal.Checked
                .Erfuellung_Berechnung = Check_EE_ab_2024_Erfuellung_Berechnung.Checked
                .Erfuellung_ohne_65_EE_Regel = Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Checked

					'Bereich
                .fuer_Heizung = Check_EE_ab_2024_fuer_Heizung.Checked
                .fuer_Warmwasser = Check_EE_ab_2024_fuer_Warmwasser.Checked
                .Hausuebergabestation = Check_EE_ab_2024_Hausuebergabestation.Checked
                .Waermepumpe = Check_EE_ab_2024_Waermepumpe.Checked
                .Stromdirektheizung = Check_EE_ab_2024_Stromdirektheizung.Checked
                .Solarthermische_Anlage = Check_EE_ab_2024_Solarthermische_Anlage.Checked
                .Heizungsanlage_Biomasse = Check_EE_ab_2024_Heizungsanlage_Biomasse.Checked
                .Waermepumpe_Hybrid = Check_EE_ab_2024_Waermepumpe_Hybrid.Checked
                .Solarthermie_Hybrid = Check_EE_ab_2024_Solarthermie_Hybrid.Checked
                .dezentrale_elektr_Warmwasser = Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Checked
                .weitere_Eintraege_in_der_Anlage = Check_EE_ab_2024_weitere_Eintraege_in_der_Anlage.Checked
                ' The free-text explanation is stored exactly as typed. Nothing here trims it or
                ' limits its length.
                .Ergaenzende_Erlaeuterungen_EE = Text_EE_ab_2024_Ergaenzende_Erlaeuterungen_EE.Text

					'Zusatzanforderunge wegen Bildungunterstützung (BEG EM)
                .Zusatz_Waermepumpe = Check_Zusatz_Waermepumpe.Checked
                .Zusatz_Solaranlage = Check_Zusatz_Solaranlage.Checked
                .Zusatz_Stromdirektheizung = Check_Zusatz_Stromdirektheizung.Checked
                .Zusatz_Solarthermie_Hybridheizung = Check_Zusatz_Solarthermie_Hybridheizung.Checked
                .Zusatz_Waermepumpen_Hybridheizung = Check_Zusatz_Waermepumpen_Hybridheizung.Checked
            End With

		Catch ex As Exception
			MsgBox(ex.Message + "-" + ex.StackTrace)
		End Try

		'form beenden
		Me.Close()
	End Sub
#End Region

#Region "Listen erstellen"
	''' <summary>
	''' The order matters: Tabellen_Abmessung clears and recreates the groups, and the filling step
	''' attaches items to groups by position, so the groups must exist first.
	''' </summary>
	Private Sub Tabellen_erstellen()
		Tabellen_Abmessung()
		ListView_Liste_erneuerbare_Energien_fuellen()
	End Sub

	Private Sub Tabellen_Abmessung()
		With ListView_Liste_erneuerbare_Energien
			' Items and columns are cleared before being rebuilt, so repeated calls from the
			' checkbox handlers don't pile up duplicate columns or groups.
			.CheckBoxes = False

			'Spalten der ListView bestimmen
			.Items.Clear()
			With .Columns
				.Clear()
				' Column 0 has no header and matches the empty ListViewItem.Text. The four
				' subitems added in ListViewItem_Eintraege fill columns 1 to 4 in this order.
				.Add("", 30, HorizontalAlignment.Center)
                ' The two text columns share the control's width after fixed offsets. Example: a
                ' width of 600 gives 300-100 = 200 and 300-75 = 225, and with the fixed 30, 75 and
                ' 50 the columns total 580.
                .Add(MySprache(My.Settings.Beschriftung_Waermeerzeuger), CInt(ListView_Liste_erneuerbare_Energien.Width * 0.5) - 100, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Energietraeger), CInt(ListView_Liste_erneuerbare_Energien.Width * 0.5) - 75, HorizontalAlignment.Left)
                .Add("Q_outg", 75, HorizontalAlignment.Center)
                .Add("Anteil", 50, HorizontalAlignment.Center)
			End With

			'Gruppen
			With .Groups
				.Clear()
                ' Group positions 0 to 3 follow this order. Gruppe 0, 1 and 2 in the filling
                ' routine therefore land in Key1, Key2 and Key3, and no item built in this form
                ' uses position 3.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Allgemeines))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Waermeerzeuger))
                .Add("Key3", MySprache(My.Settings.Beschriftung_Solarthermie))
                .Add("Key4", MySprache(My.Settings.Beschriftung_Photovoltaik))
			End With

		End With
	End Sub

	Private Sub ListView_Liste_erneuerbare_Energien_fuellen()
		' The counters are Single and are converted with CInt wherever they are used as array
		' indices or group positions.
		Dim Gruppe As Single
		Dim Zaehler_Erzeuger As Single
		Dim Zaehler_EnergieTraeger As Single

		'ListView zuruecksetzen
		ListView_Liste_erneuerbare_Energien.BeginUpdate()

		'Liste löschen
		For Each element As ListViewItem In ListView_Liste_erneuerbare_Energien.Items.Cast(Of ListViewItem)().ToArray()
			element.Remove()
		Next

		'EE-Allgemein
		'--------------------------------------------------------------------
		Gruppe = 0
		' At most one of these three rows is added, chosen by the scope checkboxes: both checked
		' gives the total with a share of 100, and heating only gives Q_h_outg as a percentage of
		' Q_outg. Example: 6000 / 8000 * 100 = 75.0. With neither checked, the general group stays
		' empty.
		If Check_EE_ab_2024_fuer_Heizung.Checked And Check_EE_ab_2024_fuer_Warmwasser.Checked Then
            ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(0, "Q_outg (Gesamt)", "", VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg, 100, CInt(Gruppe)))
        End If
		If Check_EE_ab_2024_fuer_Heizung.Checked And Not Check_EE_ab_2024_fuer_Warmwasser.Checked Then
            ' The share is Single division, so a Q_outg of zero yields Infinity or NaN instead of
            ' an exception.
            ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(0, "Q_h_outg", "", VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg, VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_outg / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100, CInt(Gruppe)))
        End If
		If Not Check_EE_ab_2024_fuer_Heizung.Checked And Check_EE_ab_2024_fuer_Warmwasser.Checked Then
            ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(0, "Q_w_outg", "", VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg, VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_outg / VB_Allgemein.Bewertung.EE2024.EE2024_Q_outg * 100, CInt(Gruppe)))
        End If

		'Wärmeerzeuger
		'--------------------------------------------------------------------
		Gruppe = 1
		' Both bounds are inclusive, so the result arrays need upper bounds of at least
		' VB_Anzahl_EE2024_Erzeuger and VB_Anzahl_EE2024_Energietraeger. A pair gets a row only if
		' its value for the active scope is non-zero. The three scope conditions exclude each
		' other, so a pair yields at most one row.
		For Zaehler_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
			For Zaehler_EnergieTraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)) <> 0 Then
                    If Check_EE_ab_2024_fuer_Heizung.Checked And Check_EE_ab_2024_fuer_Warmwasser.Checked Then
                        ' The generator index becomes the item's Name. One generator with several
                        ' non-zero carriers therefore produces several rows sharing the same Name.
                        ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(CInt(Zaehler_Erzeuger), VB_Konstante.EE2024_Erzeuger(CInt(Zaehler_Erzeuger)), VB_Konstante.EE2024_Energietraeger(CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Q_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), CInt(Gruppe)))
                    End If
                End If
                ' Heating-only scope reads the separate heating arrays for both the output and the
                ' share. Each share is taken precomputed from Bewertung and is not recalculated
                ' here.
                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)) <> 0 Then
                    If Check_EE_ab_2024_fuer_Heizung.Checked And Not Check_EE_ab_2024_fuer_Warmwasser.Checked Then
                        ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(CInt(Zaehler_Erzeuger), VB_Konstante.EE2024_Erzeuger(CInt(Zaehler_Erzeuger)), VB_Konstante.EE2024_Energietraeger(CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), CInt(Gruppe)))
                    End If
                End If
                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)) <> 0 Then
                    If Not Check_EE_ab_2024_fuer_Heizung.Checked And Check_EE_ab_2024_fuer_Warmwasser.Checked Then
                        ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(CInt(Zaehler_Erzeuger), VB_Konstante.EE2024_Erzeuger(CInt(Zaehler_Erzeuger)), VB_Konstante.EE2024_Energietraeger(CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), CInt(Gruppe)))
                    End If
                End If
			Next
		Next

		'Solarthermie
		'--------------------------------------------------------------------
		Gruppe = 2
		' Same scheme as the generator loop, but it reads the solar-thermal arrays and places rows
		' in group 2. Row labels still come from the generator and carrier name tables indexed by
		' the same counters.
		For Zaehler_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
			For Zaehler_EnergieTraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)) <> 0 Then
                    If Check_EE_ab_2024_fuer_Heizung.Checked And Check_EE_ab_2024_fuer_Warmwasser.Checked Then
                        ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(CInt(Zaehler_Erzeuger), VB_Konstante.EE2024_Erzeuger(CInt(Zaehler_Erzeuger)), VB_Konstante.EE2024_Energietraeger(CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Q_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), CInt(Gruppe)))
                    End If
                End If
                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)) <> 0 Then
                    If Check_EE_ab_2024_fuer_Heizung.Checked And Not Check_EE_ab_2024_fuer_Warmwasser.Checked Then
                        ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(CInt(Zaehler_Erzeuger), VB_Konstante.EE2024_Erzeuger(CInt(Zaehler_Erzeuger)), VB_Konstante.EE2024_Energietraeger(CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Q_h_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), CInt(Gruppe)))
                    End If
                End If
                If VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)) <> 0 Then
                    If Not Check_EE_ab_2024_fuer_Heizung.Checked And Check_EE_ab_2024_fuer_Warmwasser.Checked Then
                        ListView_Liste_erneuerbare_Energien.Items.Add(ListViewItem_Eintraege(CInt(Zaehler_Erzeuger), VB_Konstante.EE2024_Erzeuger(CInt(Zaehler_Erzeuger)), VB_Konstante.EE2024_Energietraeger(CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Q_w_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), VB_Allgemein.Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(CInt(Zaehler_Erzeuger), CInt(Zaehler_EnergieTraeger)), CInt(Gruppe)))
                    End If
                End If
			Next
		Next

		'Ende
		'--------------------------------------------------------------------
		ListView_Liste_erneuerbare_Energien.EndUpdate()
	End Sub

	Public Function ListViewItem_Eintraege(Nr As Integer, Bezeichnung As String, Energietraeger As String, Q_outg As Single, Anteil As Single, Gruppe As Integer) As ListViewItem
		' Assigning to the function name builds the return value in place. Text stays empty so
		' column 0 shows nothing, and the data starts at the first subitem.
		ListViewItem_Eintraege = New ListViewItem
		ListViewItem_Eintraege.Text = ""
		With ListViewItem_Eintraege.SubItems
			.Add(Bezeichnung)
			.Add(Energietraeger)
			' Output is shown without decimals and the share with one decimal, using the current
			' regional separators. Example: 12345.6 becomes 12,346 and 75 becomes 75.0 under
			' English settings.
			.Add(FormatNumber(Q_outg, 0))
			.Add(FormatNumber(Anteil, 1))
		End With
		' The Name holds the index passed in as Nr, so items can be looked up by key, although
		' several rows may share a key.
		ListViewItem_Eintraege.Name = CStr(Nr)
		' The group is chosen by position, so a Gruppe value beyond the groups created in
		' Tabellen_Abmessung raises an exception.
		ListViewItem_Eintraege.Group = ListView_Liste_erneuerbare_Energien.Groups(Gruppe)
	End Function
#End Region

#Region "Checkboxen und Co"
	''' <summary>
	''' Two passes over the selection: the first sets the four rule flags to match the option, and
	''' the second enables or disables the scope and generator checkboxes. Every checkbox change
	''' raises its own handler, which can rebuild the table several times before the final rebuild
	''' here.
	''' </summary>
	Private Sub Auswahl_Art_der_Erfuellung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Art_der_Erfuellung.SelectedIndexChanged

		'Checkboxen automatisch einstellen
        '----------------------------------------------------------------------------
        Select Case Auswahl_Art_der_Erfuellung.SelectedIndex
            ' Option 0 clears all four flags. Options 1 and 2 both set the 65% rule, marking
            ' either the flat-rate or the calculation path, and option 3 marks only the
            ' outside-the-rule flag.
            Case 0
            Check_EE_ab_2024_Erfuellung_65_EE_Regel.Checked = False
            Check_EE_ab_2024_Erfuellung_pauschal.Checked = False
            Check_EE_ab_2024_Erfuellung_Berechnung.Checked = False
            Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Checked = False
            Check_EE_ab_2024_fuer_Heizung.Checked = False
            Check_EE_ab_2024_fuer_Warmwasser.Checked = False
			' Options 1 to 3 leave the scope checkboxes unchanged, so the user's heating and
			' hot-water choices survive a switch between these options.
			Case 1
            Check_EE_ab_2024_Erfuellung_65_EE_Regel.Checked = True
            Check_EE_ab_2024_Erfuellung_pauschal.Checked = True
            Check_EE_ab_2024_Erfuellung_Berechnung.Checked = False
            Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Checked = False
			Case 2
            Check_EE_ab_2024_Erfuellung_65_EE_Regel.Checked = True
            Check_EE_ab_2024_Erfuellung_pauschal.Checked = False
            Check_EE_ab_2024_Erfuellung_Berechnung.Checked = True
            Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Checked = False
			Case 3
            Check_EE_ab_2024_Erfuellung_65_EE_Regel.Checked = False
            Check_EE_ab_2024_Erfuellung_pauschal.Checked = False
            Check_EE_ab_2024_Erfuellung_Berechnung.Checked = False
            Check_EE_ab_2024_Erfuellung_ohne_65_EE_Regel.Checked = True
        End Select

        'Wenn Erfüllung-> Untergeordneten
        '----------------------------------------------------------------------------
        Select Case Auswahl_Art_der_Erfuellung.SelectedIndex
            ' With no fulfilment, the scope and generator checkboxes are cleared and locked.
            ' Because every table row needs a scope checkbox, the table then stays empty. The
            ' additional-information checkbox is not touched here.
            Case 0
                Check_EE_ab_2024_fuer_Heizung.Checked = False
                Check_EE_ab_2024_fuer_Warmwasser.Checked = False
                Check_EE_ab_2024_fuer_Heizung.Enabled = False
                Check_EE_ab_2024_fuer_Warmwasser.Enabled = False
                Check_EE_ab_2024_Hausuebergabestation.Checked = False
                Check_EE_ab_2024_Waermepumpe.Checked = False
                Check_EE_ab_2024_Stromdirektheizung.Checked = False
                Check_EE_ab_2024_Solarthermische_Anlage.Checked = False
                Check_EE_ab_2024_Heizungsanlage_Biomasse.Checked = False
                Check_EE_ab_2024_Waermepumpe_Hybrid.Checked = False
                Check_EE_ab_2024_Solarthermie_Hybrid.Checked = False
                Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Checked = False
                Check_EE_ab_2024_Hausuebergabestation.Enabled = False
                Check_EE_ab_2024_Waermepumpe.Enabled = False
                Check_EE_ab_2024_Stromdirektheizung.Enabled = False
                Check_EE_ab_2024_Solarthermische_Anlage.Enabled = False
                Check_EE_ab_2024_Heizungsanlage_Biomasse.Enabled = False
                Check_EE_ab_2024_Waermepumpe_Hybrid.Enabled = False
                Check_EE_ab_2024_Solarthermie_Hybrid.Enabled = False
                Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Enabled = False
            ' These options only unlock the checkboxes. Their checked states are left as they
            ' were, so locking and then unlocking does not restore states that option 0 cleared.
            Case 1, 2, 3
                Check_EE_ab_2024_fuer_Heizung.Enabled = True
                Check_EE_ab_2024_fuer_Warmwasser.Enabled = True
                Check_EE_ab_2024_Hausuebergabestation.Enabled = True
                Check_EE_ab_2024_Waermepumpe.Enabled = True
                Check_EE_ab_2024_Stromdirektheizung.Enabled = True
                Check_EE_ab_2024_Solarthermische_Anlage.Enabled = True
                Check_EE_ab_2024_Heizungsanlage_Biomasse.Enabled = True
                Check_EE_ab_2024_Waermepumpe_Hybrid.Enabled = True
                Check_EE_ab_2024_Solarthermie_Hybrid.Enabled = True
                Check_EE_ab_2024_dezentrale_elektr_Warmwasser.Enabled = True
        End Select


		'Liste neu erstellen
		Tabellen_erstellen()

	End Sub

	Private Sub Check_EE_ab_2024_Elektrische_Waermepumpe_CheckedChanged(sender As Object, e As EventArgs) Handles Check_EE_ab_2024_Waermepumpe.CheckedChanged

		' The heat-pump group box and its additional-requirement checkbox follow this checkbox's
		' state. Disabling them keeps the additional checkbox's checked value, which OK still
		' saves.
		Select Case Check_EE_ab_2024_Waermepumpe.Checked
			Case False
				Group_Elektrische_Waermepumpe.Enabled = False
				Check_Zusatz_Waermepumpe.Enabled = False
			Case True
				Group_Elektrische_Waermepumpe.Enabled = True
				Check_Zusatz_Waermepumpe.Enabled = True
		End Select

		'Liste neu erstellen
		Tabellen_erstellen()
	End Sub

    Private Sub Check_EE_ab_2024_Solarthermische_Anlage_CheckedChanged(sender As Object, e As EventArgs) Handles Check_EE_ab_2024_Solarthermische_Anlage.CheckedChanged

        ' Same pattern for the solar-thermal system: its group box and additional checkbox are
        ' enabled only while it is checked, and the table is then rebuilt.
        Select Case Check_EE_ab_2024_Solarthermische_Anlage.Checked
            Case False
                Group_Solarthermische_Anlage.Enabled = False
                Check_Zusatz_Solaranlage.Enabled = False
            Case True
                Group_Solarthermische_Anlage.Enabled = True
                Check_Zusatz_Solaranlage.Enabled = True
        End Select

		'Liste neu erstellen
		Tabellen_erstellen()
	End Sub
    Private Sub Check_EE_ab_2024_Stromdirektheizung_CheckedChanged(sender As Object, e As EventArgs) Handles Check_EE_ab_2024_Stromdirektheizung.CheckedChanged

        ' Same pattern for direct electric heating: its group box and additional checkbox follow
        ' the checked state.
        Select Case Check_EE_ab_2024_Stromdirektheizung.Checked
            Case False
                Group_Stromdirektheizung.Enabled = False
                Check_Zusatz_Stromdirektheizung.Enabled = False
            Case True
                Group_Stromdirektheizung.Enabled = True
                Check_Zusatz_Stromdirektheizung.Enabled = True
        End Select

		'Liste neu erstellen
		Tabellen_erstellen()
	End Sub
    Private Sub Check_EE_ab_2024_Solarthermie_Hybrid_CheckedChanged(sender As Object, e As EventArgs) Handles Check_EE_ab_2024_Solarthermie_Hybrid.CheckedChanged

        ' Same pattern for the solar-thermal hybrid heating group box and its additional checkbox.
        Select Case Check_EE_ab_2024_Solarthermie_Hybrid.Checked
            Case False
                Group_Solarthermie_Hybridheizung.Enabled = False
                Check_Zusatz_Solarthermie_Hybridheizung.Enabled = False
            Case True
                Group_Solarthermie_Hybridheizung.Enabled = True
                Check_Zusatz_Solarthermie_Hybridheizung.Enabled = True
        End Select

		'Liste neu erstellen
		Tabellen_erstellen()
	End Sub
    Private Sub Check_EE_ab_2024_Waermepumpe_Hybrid_CheckedChanged(sender As Object, e As EventArgs) Handles Check_EE_ab_2024_Waermepumpe_Hybrid.CheckedChanged

        ' Same pattern for the heat-pump hybrid heating group box and its additional checkbox.
        Select Case Check_EE_ab_2024_Waermepumpe_Hybrid.Checked
            Case False
                Group_Waermepumpen_Hybridheizung.Enabled = False
                Check_Zusatz_Waermepumpen_Hybridheizung.Enabled = False
            Case True
                Group_Waermepumpen_Hybridheizung.Enabled = True
                Check_Zusatz_Waermepumpen_Hybridheizung.Enabled = True
        End Select

		'Liste neu erstellen
		Tabellen_erstellen()
	End Sub

    ''' <summary>
    ''' One shared handler rebuilds the table for checkboxes that need no extra enabling logic. The
    ''' heat-pump and heat-pump hybrid additional checkboxes are not listed, so toggling them does
    ''' not rebuild the table.
    ''' </summary>
    Private Sub Check_EE_CheckedChanged(sender As Object, e As EventArgs) Handles Check_EE_ab_2024_dezentrale_elektr_Warmwasser.CheckedChanged, Check_EE_ab_2024_Heizungsanlage_Biomasse.CheckedChanged, Check_EE_ab_2024_fuer_Warmwasser.CheckedChanged, Check_EE_ab_2024_fuer_Heizung.CheckedChanged, Check_EE_ab_2024_Hausuebergabestation.CheckedChanged, Check_Zusatz_Solaranlage.CheckedChanged, Check_Zusatz_Stromdirektheizung.CheckedChanged, Check_Zusatz_Solarthermie_Hybridheizung.CheckedChanged
		'Liste neu erstellen
		Tabellen_erstellen()
	End Sub
#End Region

End Class
