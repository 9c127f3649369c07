' Handles the heating detail dialog's closing buttons and its storage manufacturer picker. OK
' copies every control into the first element of the shared Heizung array, then sets Sofortbeenden
' to 1 and closes. Cancel sets the same flag and closes without copying anything. OnClosing reads
' Sofortbeenden to decide whether to ask the user for confirmation. The manufacturer picker works
' as a chain: a click on a node in the upper tree turns its key into a manufacturer number, which
' rebuilds the detail tree. Selecting a detail node then passes its Tag to
' Herstellerdatenbank_Speicher_Selektieren. With Option Strict Off, the implicit conversions used
' here compile, such as Object Tags into Single and a Single into an Integer parameter.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports DLL_Structure
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every control into Heizung(0). A failed conversion jumps to the catch, so fields
    ''' after the failing one keep their earlier values while those before it are already
    ''' overwritten. The form closes only when every conversion succeeds.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
        ' The form is hidden before any value is written. The catch makes it visible again, so the
        ' user only sees it disappear for good when saving succeeds.
        Try
            Me.Visible = False

            ' All writes go to element 0 of the shared Heizung array. Any other part of the
            ' program reading that element sees these values right after the block runs.
            With Modul_Variablen.VB_Allgemein.Wohnbau.Heizung(0)
                .Bezeichnung = Text_Bezeichnung.Text

                ' GetItemData stores the integer attached to the chosen list entry, not its
                ' visible position. The lists can therefore be reordered without changing the
                ' saved codes, as long as each entry keeps its item data.
                .q_h_ce_verfahren = VB6.GetItemData(Auswahl_Uebergabe_Berechnungsverfahren, Auswahl_Uebergabe_Berechnungsverfahren.SelectedIndex)
                .q_h_ce_Uebergabesystem = VB6.GetItemData(Auswahl_Uebergabe_Uebergabesystem, Auswahl_Uebergabe_Uebergabesystem.SelectedIndex)
                .q_h_ce_Regelung = VB6.GetItemData(Auswahl_Uebergabe_Regelung, Auswahl_Uebergabe_Regelung.SelectedIndex)
                .q_h_ce_Anordnung = VB6.GetItemData(Auswahl_Uebergabe_Anordnung, Auswahl_Uebergabe_Anordnung.SelectedIndex)
                .q_h_ce_Ventilator = Check_Uebergabe_Ventilator.Checked
                ' CSng parses with the current culture and throws on an empty or non-numeric box.
                ' For example, "1,5" gives 1.5 under a German culture but 15 under an English one,
                ' because there the comma is a thousands separator. Any throw sends control to the
                ' catch.
                .q_h_ce_Hersteller_Verlust = CSng(Text_Uebergabe_Herstellerwerte_Verlust.Text)
                .q_h_ce_Hersteller_Hilfsenergie = CSng(Text_Uebergabe_Herstellerwerte_Hilfsenergie.Text)

                .q_h_d_verfahren = VB6.GetItemData(Auswahl_Verteilung_Berechnungsverfahren, Auswahl_Verteilung_Berechnungsverfahren.SelectedIndex)
                .q_h_d_Versorgung = VB6.GetItemData(Auswahl_Verteilung_Versorgung, Auswahl_Verteilung_Versorgung.SelectedIndex)
                .q_h_d_Verteilung = VB6.GetItemData(Auswahl_Verteilung_Verteilung, Auswahl_Verteilung_Verteilung.SelectedIndex)
                .q_h_d_Verteilungsstraenge = VB6.GetItemData(Auswahl_Verteilung_Verteilungsstraenge, Auswahl_Verteilung_Verteilungsstraenge.SelectedIndex)
                .q_h_d_Systemtemperatur = VB6.GetItemData(Auswahl_Verteilung_Systemtemperatur, Auswahl_Verteilung_Systemtemperatur.SelectedIndex)
                .q_h_d_Pumpenregelung_Art = VB6.GetItemData(Auswahl_Verteilung_Pumpenregelung_Art, Auswahl_Verteilung_Pumpenregelung_Art.SelectedIndex)
                .q_h_d_Bestand_Baujahr_Umwaelzpumpe = VB6.GetItemData(Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe, Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.SelectedIndex)
                .q_h_d_Bestand_Zustand_Verteilung = VB6.GetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, Auswahl_Verteilung_Bestand_Zustand_Verteilung.SelectedIndex)
                .q_h_d_Bestand_Verteilsysteme_V = VB6.GetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, Auswahl_Verteilung_Bestand_Verteilsysteme_V.SelectedIndex)
                .q_h_d_Bestand_Verteilsysteme_S = VB6.GetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, Auswahl_Verteilung_Bestand_Verteilsysteme_S.SelectedIndex)
                .q_h_d_Bestand_Verteilsysteme_SL = VB6.GetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, Auswahl_Verteilung_Bestand_Verteilsysteme_SL.SelectedIndex)
                ' The detail values are saved whether or not their matching Check box below is
                ' ticked. Each value and its flag are two separate fields, and both are always
                ' written.
                .q_h_d_Detailwert_Leistungsaufnahme = CSng(Text_Detailwert_Verteilung_Leistungsaufnahme.Text)
                .q_h_d_Detailwert_Laufzeit = CSng(Text_Detailwert_Verteilung_Laufzeit.Text)
                .q_h_d_Detailwert_Horizontal_Laenge = CSng(Text_Detailwert_Verteilung_Horizontal_Laenge.Text)
                .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = CSng(Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Text)
                .q_h_d_Detailwert_Horizontal_Umgebungstemperatur = CSng(Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Text)
                .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor = CSng(Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Text)
                .q_h_d_Detailwert_Strangleitung_Laenge = CSng(Text_Detailwert_Verteilung_Strangleitung_Laenge.Text)
                .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = CSng(Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Text)
                .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur = CSng(Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Text)
                .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor = CSng(Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Text)
                .q_h_d_Detailwert_Stichleitung_Laenge = CSng(Text_Detailwert_Verteilung_Stichleitung_Laenge.Text)
                .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = CSng(Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Text)
                .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur = CSng(Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Text)
                .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor = CSng(Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Text)

                ' These flags record which detail values the user chose to supply. They are plain
                ' Boolean copies and cannot fail.
                .q_h_d_Detailwert_Check_Leistungsaufnahme = Check_Detailwert_Verteilung_Leistungsaufnahme.Checked
                .q_h_d_Detailwert_Check_Laufzeit = Check_Detailwert_Verteilung_Laufzeit.Checked
                .q_h_d_Detailwert_Check_Horizontal_Laenge = Check_Detailwert_Verteilung_Horizontal_Laenge.Checked
                .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Checked
                .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur = Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Checked
                .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Checked
                .q_h_d_Detailwert_Check_Strangleitung_Laenge = Check_Detailwert_Verteilung_Strangleitung_Laenge.Checked
                .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Checked
                .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Checked
                .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Checked
                .q_h_d_Detailwert_Check_Stichleitung_Laenge = Check_Detailwert_Verteilung_Stichleitung_Laenge.Checked
                .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Checked
                .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Checked
                .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Checked

                .q_h_d_Hersteller_Verlust = CSng(Text_Verteilung_Herstellerwerte_Verlust.Text)
                .q_h_d_Hersteller_Hilfsenergie = CSng(Text_Verteilung_Herstellerwerte_Hilfsenergie.Text)

                ' The field receives the checkbox state directly, without inverting it.
                .q_h_s_kein_Speicher = Check_Speicherung_vorhanden.Checked
                .q_h_s_verfahren = VB6.GetItemData(Auswahl_Speicherung_Berechnungsverfahren, Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex)
                .q_h_s_Aufstellung = VB6.GetItemData(Auswahl_Speicherung_Aufstellung, Auswahl_Speicherung_Aufstellung.SelectedIndex)
                .q_h_s_Systemtemperatur = VB6.GetItemData(Auswahl_Speicherung_Systemtemperatur, Auswahl_Speicherung_Systemtemperatur.SelectedIndex)
                .q_h_s_Pufferspeicher = Check_Speicherung_Reihenschaltung_Pufferspeicher.Checked
                ' Text fields such as this name are copied unchanged. Unlike the CSng lines, they
                ' can never trigger the catch.
                .q_h_s_Detailwert_Bezeichnung = Text_Detailwert_Speicher_Bezeichnung.Text
                .q_h_s_Detailwert_Bereitschaftswaermeverlust = CSng(Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text)
                .q_h_s_Detailwert_Speicherinhalt_Hauptteil = CSng(Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text)
                .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = CSng(Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text)
                .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust = Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked
                .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil = Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked
                .q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked
                .q_h_s_Hersteller_Verlust = CSng(Text_Speicherung_Herstellerwerte_Verlust.Text)
                .q_h_s_Hersteller_Hilfsenergie = CSng(Text_Speicherung_Herstellerwerte_Hilfsenergie.Text)

                .q_h_g_verfahren = VB6.GetItemData(Auswahl_Erzeugung_Berechnungsverfahren, Auswahl_Erzeugung_Berechnungsverfahren.SelectedIndex)
                .q_h_g_Raumluftunabhaengige_Betriebsweise = Check_Raumluftunabhaengige_Betriebsweise.Checked
                .q_h_g_Erzeuger_1 = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_1, Auswahl_Erzeugung_Erzeuger_1.SelectedIndex)
                .q_h_g_Erzeuger_2 = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_2, Auswahl_Erzeugung_Erzeuger_2.SelectedIndex)
                .q_h_g_Erzeuger_3 = VB6.GetItemData(Auswahl_Erzeugung_Erzeuger_3, Auswahl_Erzeugung_Erzeuger_3.SelectedIndex)
                .q_h_g_Energietraeger_1 = VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_1, Auswahl_Erzeugung_Energietraeger_1.SelectedIndex)
                .q_h_g_Energietraeger_2 = VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_2, Auswahl_Erzeugung_Energietraeger_2.SelectedIndex)
                .q_h_g_Energietraeger_3 = VB6.GetItemData(Auswahl_Erzeugung_Energietraeger_3, Auswahl_Erzeugung_Energietraeger_3.SelectedIndex)
                .q_h_g_Berechnung_Deckungsanteil_2 = VB6.GetItemData(Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.SelectedIndex)
                .q_h_g_Bivalenztemperatur_2 = VB6.GetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, Auswahl_Erzeugung_Bivalenztemperatur_2.SelectedIndex)
                ' Both coverage shares are parsed from free text. A blank box here aborts the save
                ' just as it would for any other number.
                .q_h_g_Deckungsanteil_2 = CSng(Text_Erzeugung_Deckungsanteil_2.Text)
                .q_h_g_Deckungsanteil_3 = CSng(Text_Erzeugung_Deckungsanteil_3.Text)

                ' Generator 1 saves flow and return temperatures, but generator 2 has no such
                ' fields. This is why the blocks for the two generators differ in length.
                .q_h_g_Detailwert_Bezeichnung_1 = Text_Detailwert_Erzeuger_Bezeichnung_1.Text
                .q_h_g_Detailwert_Nennwaermeleistung_1 = CSng(Text_Detailwert_Erzeuger_Nennwaermeleistung_1.Text)
                .q_h_g_Detailwert_Teillastwirkungsgrad_1 = CSng(Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Text)
                .q_h_g_Detailwert_Bereitschaftswaermeverlust_1 = CSng(Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Text)
                .q_h_g_Detailwert_Vorlauf_1 = CSng(Text_Detailwert_Erzeuger_Vorlauftemperatur_1.Text)
                .q_h_g_Detailwert_Ruecklauf_1 = CSng(Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Text)
                .q_h_g_Detailwert_Jahresarbeitszahl_1 = CSng(Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text)
                .q_h_g_Detailwert_WP_Leistungsaufnahme_1 = CSng(Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Text)
                .q_h_g_Detailwert_Bezeichnung_2 = Text_Detailwert_Erzeuger_Bezeichnung_2.Text
                .q_h_g_Detailwert_Nennwaermeleistung_2 = CSng(Text_Detailwert_Erzeuger_Nennwaermeleistung_2.Text)
                .q_h_g_Detailwert_Teillastwirkungsgrad_2 = CSng(Text_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Text)
                .q_h_g_Detailwert_Bereitschaftswaermeverlust_2 = CSng(Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Text)
                .q_h_g_Detailwert_Jahresarbeitszahl_2 = CSng(Text_Detailwert_Erzeuger_Jahresarbeitszahl_2.Text)
                .q_h_g_Detailwert_WP_Leistungsaufnahme_2 = CSng(Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Text)

                ' The flag list mirrors the value list above, so generator 2 also has no flags for
                ' flow or return temperature.
                .q_h_g_Detailwert_Check_Nennwaermeleistung_1 = Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked
                .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 = Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked
                .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 = Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked
                .q_h_g_Detailwert_Check_Vorlauf_1 = Check_Detailwert_Erzeuger_Vorlauftemperatur_1.Checked
                .q_h_g_Detailwert_Check_Ruecklauf_1 = Check_Detailwert_Erzeuger_Ruecklauftemperatur_1.Checked
                .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 = Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked
                .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 = Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked

                .q_h_g_Detailwert_Check_Nennwaermeleistung_2 = Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked
                .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 = Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked
                .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 = Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked
                .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 = Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Checked
                .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 = Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked

                ' The manufacturer values come in three sets, numbered 1 to 3, one for each
                ' generator slot. Each set holds coverage, effort factor, auxiliary energy and an
                ' energy carrier code.
                .q_h_g_Hersteller_Deckungsgrad_1 = CSng(Text_Erzeugung_Herstellerwerte_Deckungsgrad_1.Text)
                .q_h_g_Hersteller_Deckungsgrad_2 = CSng(Text_Erzeugung_Herstellerwerte_Deckungsgrad_2.Text)
                .q_h_g_Hersteller_Deckungsgrad_3 = CSng(Text_Erzeugung_Herstellerwerte_Deckungsgrad_3.Text)

                .q_h_g_Hersteller_Aufwandszahl_1 = CSng(Text_Erzeugung_Herstellerwerte_Aufwandszahl_1.Text)
                .q_h_g_Hersteller_Aufwandszahl_2 = CSng(Text_Erzeugung_Herstellerwerte_Aufwandszahl_2.Text)
                .q_h_g_Hersteller_Aufwandszahl_3 = CSng(Text_Erzeugung_Herstellerwerte_Aufwandszahl_3.Text)
                .q_h_g_Hersteller_Hilfsenergie_1 = CSng(Text_Erzeugung_Herstellerwerte_Hilfsenergie_1.Text)
                .q_h_g_Hersteller_Hilfsenergie_2 = CSng(Text_Erzeugung_Herstellerwerte_Hilfsenergie_2.Text)
                .q_h_g_Hersteller_Hilfsenergie_3 = CSng(Text_Erzeugung_Herstellerwerte_Hilfsenergie_3.Text)
                .q_h_g_Hersteller_Energietraeger_1 = VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1, Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.SelectedIndex)
                .q_h_g_Hersteller_Energietraeger_2 = VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2, Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.SelectedIndex)
                .q_h_g_Hersteller_Energietraeger_3 = VB6.GetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3, Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.SelectedIndex)
            End With

        Catch ex As Exception
            ' Shows the error and keeps the window open, so a bad entry can be corrected.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Me.Visible = True
            Exit Sub
        End Try

        ' The flag must be set before Close, because Close runs OnClosing at once. There, a value
        ' of 1 skips the confirmation prompt.
        Sofortbeenden = 1
        ' This call is made here with the form's name, before Close. OnClosing only repeats it
        ' when the flag is 0, so the call is not made twice.
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel writes nothing into Heizung(0), so the values saved earlier stay as they were. Apart
    ''' from that, it closes the same way OK does.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' The base class runs first, so Closing event handlers see the close before the prompt does.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        MyBase.OnClosing(e)

        ' A flag value of 0 means the close was not started by OK or Cancel, for example through
        ' the window's title bar.
        If Sofortbeenden = 0 Then

            ' MsgBox returns a MsgBoxResult, which lands in a Single only because Option Strict is
            ' Off. The comparison below uses the number 7, which is vbNo.
            Dim Antwort As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            ' Answering No cancels the close and shows the hidden form again. Answering Yes falls
            ' through to formschliessen, and the window then closes without any data being copied.
            If Antwort = 7 Then
                e.Cancel = True 'abbrechen
                Me.Visible = True
                Return
            End If
            formschliessen(Me.Name)
        End If

    End Sub

    ''' <summary>
    ''' The VDI form is shown modally with the argument 1. It is disposed by hand because a form
    ''' shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub Button_VDI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_VDI.Click
        Dim neu As New Form_Anlage_4701_10_VDI_3805(1)
        neu.ShowDialog()
        neu.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the storage picker first, then the generator picker.
    ''' </summary>
    Private Sub Hersteller_Erzeuger_setzen()
        Auswahl_Hersteller_Speicher_fuellen()
        Auswahl_Hersteller_Erzeuger_fuellen()
    End Sub

    ''' <summary>
    ''' Rebuilds the upper tree with one node whose key is "0", whose text is empty and which uses
    ''' image 0. It then resets the detail tree to its placeholder, so the two trees start out
    ''' matching.
    ''' </summary>
    Private Sub Auswahl_Hersteller_Speicher_fuellen()
        TreeView_Speicher_Herstellerdatenbank.Nodes.Clear()
        TreeView_Speicher_Herstellerdatenbank.Nodes.Add("0", "", 0, 0)
        TreeView_Speicher_Herstellerdatenbank.Tag = "0"
        Auswahl_Herstellerwerte_Speicher_fuellen(0)


    End Sub

    ''' <summary>
    ''' The manufacturer number picks the detail tree's contents. 0 shows a single placeholder node,
    ''' and 10 builds a category, series and model hierarchy. 1, and any other number, leaves the
    ''' detail tree exactly as it was.
    ''' </summary>
    Private Sub Auswahl_Herstellerwerte_Speicher_fuellen(ByVal Hersteller As Integer)

        Select Case Hersteller
            Case 0 'Keine Auswahl
                With TreeView_Speicher_Herstellerdatenbank_Detail
                    .Nodes.Clear()

                    ' The placeholder text is shown to the user. Its Tag "0" means that selecting
                    ' it passes 0 to the selection routine.
                    Dim Neu As TreeNode = .Nodes.Add("Daten wurden noch nicht freigegeben!")
                    Neu.Tag = "0"
                    Neu.Collapse()
                End With

            Case 10
                With TreeView_Speicher_Herstellerdatenbank_Detail
                    .Nodes.Clear()
                    ' The category and series nodes carry the Tag "0", so clicking a heading
                    ' passes 0 rather than a model code.
                    Dim Hersteller_1 As TreeNode = .Nodes.Add("Solar-Kombispeicher")
                    Hersteller_1.Tag = "0"

                    Dim Neu_1 As TreeNode = Hersteller_1.Nodes.Add("allSTOR")
                    Neu_1.Tag = "0"

                    ' Each model node stores its code as a string Tag. The handlers below convert
                    ' it to Single when the node is chosen.
                    Dim Neu_2 As TreeNode = Neu_1.Nodes.Add("VIH VPA 500")
                    Neu_2.Tag = "4013"

                    Neu_2 = Neu_1.Nodes.Add("VIH VPA 750")
                    Neu_2.Tag = "4014"

                    Neu_2 = Neu_1.Nodes.Add("VIH VPA 1000")
                    Neu_2.Tag = "4015"

                    Neu_2 = Neu_1.Nodes.Add("VIH VPA 1500")
                    Neu_2.Tag = "4034"

                    Neu_2 = Neu_1.Nodes.Add("VPS S 500")
                    Neu_2.Tag = "4050"

                    Neu_2 = Neu_1.Nodes.Add("VPS S 750")
                    Neu_2.Tag = "4051"

                    Neu_2 = Neu_1.Nodes.Add("VPS S 1000")
                    Neu_2.Tag = "4052"

                    Neu_2 = Neu_1.Nodes.Add("VPS SC 700")
                    Neu_2.Tag = "4032"

                    Neu_2 = Neu_1.Nodes.Add("VPS SC 1000")
                    Neu_2.Tag = "4033"
                End With

            ' No branch is taken for 1, so the detail tree keeps whatever it showed before.
            Case 1

        End Select

    End Sub

    Private Sub TreeView_Speicher_Herstellerdatenbank_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeView_Speicher_Herstellerdatenbank.NodeMouseClick
        Try
            ' The manufacturer is read from the node's Name, which is the key given to Nodes.Add,
            ' not from its Tag or Text. The only node added here has the key "0", so clicking it
            ' gives 0 and shows the placeholder. A non-numeric key throws, the empty catch
            ' swallows it, and the detail tree stays unchanged.
            Dim Hersteller As Single = CInt(e.Node.Name)

            ' The Single is passed to an Integer parameter through an implicit conversion.
            Auswahl_Herstellerwerte_Speicher_fuellen(Hersteller)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both KeyDown and KeyUp. A single key press therefore calls the selection
    ''' routine twice, each time with whichever node is selected at that moment.
    ''' </summary>
    Private Sub TreeView_Speicher_Herstellerdatenbank_Detail_Key(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView_Speicher_Herstellerdatenbank_Detail.KeyUp, TreeView_Speicher_Herstellerdatenbank_Detail.KeyDown
        Try
            ' If no node is selected, SelectedNode is Nothing and reading Tag throws. The empty
            ' catch swallows this, so the selection routine is not called.
            Dim Hersteller As Single = TreeView_Speicher_Herstellerdatenbank_Detail.SelectedNode.Tag
            Herstellerdatenbank_Speicher_Selektieren(Hersteller)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeView_Speicher_Herstellerdatenbank_Detail_Auswahl(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeView_Speicher_Herstellerdatenbank_Detail.NodeMouseClick
        Try
            ' The node comes from the event arguments, so the value always belongs to the node
            ' that was clicked. For example, clicking a model node passes its numeric Tag, while
            ' clicking a category or series heading passes 0.
            Dim Hersteller As Single = e.Node.Tag
            Herstellerdatenbank_Speicher_Selektieren(Hersteller)

        Catch ex As Exception

        End Try
    End Sub


End Class
