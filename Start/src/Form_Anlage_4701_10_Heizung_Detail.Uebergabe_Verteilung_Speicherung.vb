' Shows, hides, enables and disables the heat-transfer, distribution and storage controls of the
' heating detail form as the user makes choices, and keeps many numeric text boxes from holding
' non-numeric text. Each selection handler reads the code stored for the chosen list entry through
' GetItemData and switches a fixed group of labels, inputs and tabs for that code. A code with no
' matching Case leaves every control as it was. Some handlers set another list's SelectedIndex,
' which can raise that list's own SelectedIndexChanged handler here, so one user choice may update
' two parts of the form in sequence.
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports C1.Win.C1FlexGrid


Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

#Region "Definition der lokalen Variablen"


#End Region

#Region "Prozesse zu allgemeinen Objekten"

#Region "Prozesse nach Erzeugung der Objekte"


#End Region

#Region "Prozesse vor Freigabe zum Schliessen"

#End Region

#Region "Prozesse vor Freigabe zum Verlassen der Felder"

    ''' <summary>
    ''' One handler serves every listed text box because sender is used late bound through its Text
    ''' property, so adding a box only needs another entry in the Handles clause, and the box must
    ''' expose Text and Select.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Verteilung_Herstellerwerte_Verlust.LostFocus, Text_Verteilung_Herstellerwerte_Hilfsenergie.LostFocus, Text_Uebergabe_Herstellerwerte_Verlust.LostFocus, Text_Uebergabe_Herstellerwerte_Hilfsenergie.LostFocus, Text_Speicherung_Herstellerwerte_Verlust.LostFocus, Text_Speicherung_Herstellerwerte_Hilfsenergie.LostFocus, Text_Erzeugung_Herstellerwerte_Hilfsenergie_3.LostFocus, Text_Erzeugung_Herstellerwerte_Hilfsenergie_2.LostFocus, Text_Erzeugung_Herstellerwerte_Hilfsenergie_1.LostFocus, Text_Erzeugung_Herstellerwerte_Aufwandszahl_3.LostFocus, Text_Erzeugung_Herstellerwerte_Aufwandszahl_2.LostFocus, Text_Erzeugung_Herstellerwerte_Aufwandszahl_1.LostFocus, Text_Erzeugung_Herstellerwerte_Deckungsgrad_3.LostFocus, Text_Erzeugung_Herstellerwerte_Deckungsgrad_2.LostFocus, Text_Erzeugung_Herstellerwerte_Deckungsgrad_1.LostFocus, Text_Erzeugung_Deckungsanteil_3.LostFocus, Text_Erzeugung_Deckungsanteil_2.LostFocus, Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.LostFocus, Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.LostFocus, Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.LostFocus, Text_Detailwert_Verteilung_Stichleitung_Laenge.LostFocus, Text_Detailwert_Verteilung_Leistungsaufnahme.LostFocus, Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.LostFocus, Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.LostFocus, Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.LostFocus, Text_Detailwert_Verteilung_Strangleitung_Laenge.LostFocus, Text_Detailwert_Verteilung_Laufzeit.LostFocus, Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.LostFocus, Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.LostFocus, Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.LostFocus, Text_Detailwert_Verteilung_Horizontal_Laenge.LostFocus, Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.LostFocus, Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.LostFocus, Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.LostFocus, Text_Detailwert_Erzeuger_Vorlauftemperatur_1.LostFocus, Text_Detailwert_Erzeuger_Teillastwirkungsgrad_2.LostFocus, Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.LostFocus, Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.LostFocus, Text_Detailwert_Erzeuger_Nennwaermeleistung_2.LostFocus, Text_Detailwert_Erzeuger_Nennwaermeleistung_1.LostFocus, Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.LostFocus, Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.LostFocus
        ' IsNumeric rejects empty and alphabetic text, so clearing a box or typing "abc" both lead
        ' to the reset below; text such as "12.5" passes and is kept exactly as typed.
        If Not IsNumeric(sender.Text) Then
            ' Assigning the integer 0 stores the text "0", so the field always holds something
            ' numeric after focus leaves; Select then puts focus back on the same box so the user
            ' sees the corrected value.
            sender.text = 0
            sender.select()
            Exit Sub
        End If
    End Sub


#Region "Prozesse der Übergabe, Verteilung und Speicherung"

    ''' <summary>
    ''' Switches the heat-transfer section between manual selection and manufacturer values; only
    ''' visibility changes here, so the Enabled states set by the transfer system handler below are
    ''' kept for when the controls are shown again.
    ''' </summary>
    Private Sub Auswahl_Uebergabe_Berechnungsverfahren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Uebergabe_Berechnungsverfahren.SelectedIndexChanged
        ' The Case tests the code stored for the selected entry, not the list position, so
        ' reordering the list items does not change which layout appears as long as each item
        ' keeps its code.
        Select Case GetItemData(Auswahl_Uebergabe_Berechnungsverfahren, Auswahl_Uebergabe_Berechnungsverfahren.SelectedIndex)
            Case 0, 1, 2 'Vereinfacht oder detailliert
                UltraTabControl_Uebergabe.Tabs("Herstellerwerte").Visible = False
                Label_Uebergabe_Uebergabesystem.Visible = True
                Auswahl_Uebergabe_Uebergabesystem.Visible = True
                Label_Uebergabe_Regelung.Visible = True
                Auswahl_Uebergabe_Regelung.Visible = True
                Label_Uebergabe_Anordnung.Visible = True
                Auswahl_Uebergabe_Anordnung.Visible = True
                Label_Uebergabe_Ventilator.Visible = True
                Check_Uebergabe_Ventilator.Visible = True

            ' With manufacturer values, the Herstellerwerte tab replaces all four selection rows
            ' (system, control, arrangement, fan); codes 0 to 2 all share the reverse layout
            ' above.
            Case 3 'Hersteller
                UltraTabControl_Uebergabe.Tabs("Herstellerwerte").Visible = True
                Label_Uebergabe_Uebergabesystem.Visible = False
                Auswahl_Uebergabe_Uebergabesystem.Visible = False
                Label_Uebergabe_Regelung.Visible = False
                Auswahl_Uebergabe_Regelung.Visible = False
                Label_Uebergabe_Anordnung.Visible = False
                Auswahl_Uebergabe_Anordnung.Visible = False
                Label_Uebergabe_Ventilator.Visible = False
                Check_Uebergabe_Ventilator.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the control-type list to match the chosen heat-transfer system and enables only the
    ''' options that system allows; each system gets its own block of codes, so the code read from
    ''' the control list later tells both the system family and the variant.
    ''' </summary>
    Private Sub Auswahl_Uebergabe_Uebergabesystem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Uebergabe_Uebergabesystem.SelectedIndexChanged
        ' Worked example: choosing code 1 and then the third control entry gives that entry the
        ' stored code 6, because the control list is refilled with codes 4 to 7 at positions 0 to
        ' 3.
        Select Case GetItemData(Auswahl_Uebergabe_Uebergabesystem, Auswahl_Uebergabe_Uebergabesystem.SelectedIndex)
            Case 0 'Heizkoerper
                Label_Uebergabe_Regelung.Enabled = True
                Auswahl_Uebergabe_Regelung.Enabled = True
                ' Clearing first prevents entries from a previously chosen system from remaining;
                ' each Add is followed by SetItemData for the same position, so position and code
                ' stay paired.
                Auswahl_Uebergabe_Regelung.Items.Clear()
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_0))
                SetItemData(Auswahl_Uebergabe_Regelung, 0, 0)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_1))
                SetItemData(Auswahl_Uebergabe_Regelung, 1, 1)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_2))
                SetItemData(Auswahl_Uebergabe_Regelung, 2, 2)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_3))
                SetItemData(Auswahl_Uebergabe_Regelung, 3, 3)

                ' Clearing leaves no entry selected, so the first entry is always selected
                ' explicitly after a refill, so that a control type is selected once the system
                ' changes.
                Auswahl_Uebergabe_Regelung.SelectedIndex = 0

                Label_Uebergabe_Anordnung.Enabled = True
                Auswahl_Uebergabe_Anordnung.Enabled = True
                Label_Uebergabe_Ventilator.Enabled = True
                Check_Uebergabe_Ventilator.Enabled = True

            ' Convectors use codes 4 to 7 and keep the fan option, but the arrangement choice is
            ' disabled.
            Case 1 'Konvektoren
                Label_Uebergabe_Regelung.Enabled = True
                Auswahl_Uebergabe_Regelung.Enabled = True
                Auswahl_Uebergabe_Regelung.Items.Clear()
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_4))
                SetItemData(Auswahl_Uebergabe_Regelung, 0, 4)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_5))
                SetItemData(Auswahl_Uebergabe_Regelung, 1, 5)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_6))
                SetItemData(Auswahl_Uebergabe_Regelung, 2, 6)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_7))
                SetItemData(Auswahl_Uebergabe_Regelung, 3, 7)
                Auswahl_Uebergabe_Regelung.SelectedIndex = 0

                ' Only Enabled is changed, so the arrangement list keeps its last selection while
                ' greyed out.
                Label_Uebergabe_Anordnung.Enabled = False
                Auswahl_Uebergabe_Anordnung.Enabled = False
                Label_Uebergabe_Ventilator.Enabled = True
                Check_Uebergabe_Ventilator.Enabled = True

            ' Surface heating offers just two control entries, codes 8 and 9, enables the
            ' arrangement choice and disables the fan checkbox.
            Case 2 'Flaechenheizung
                Label_Uebergabe_Regelung.Enabled = True
                Auswahl_Uebergabe_Regelung.Enabled = True
                Auswahl_Uebergabe_Regelung.Items.Clear()
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_8))
                SetItemData(Auswahl_Uebergabe_Regelung, 0, 8)
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_9))
                SetItemData(Auswahl_Uebergabe_Regelung, 1, 9)

                Auswahl_Uebergabe_Regelung.SelectedIndex = 0

                Label_Uebergabe_Anordnung.Enabled = True
                Auswahl_Uebergabe_Anordnung.Enabled = True
                Label_Uebergabe_Ventilator.Enabled = False
                Check_Uebergabe_Ventilator.Enabled = False

            ' Air heating offers no choice: the list holds a single entry and is disabled together
            ' with arrangement and fan.
            Case 3 'Luftheizung
                Label_Uebergabe_Regelung.Enabled = False
                Auswahl_Uebergabe_Regelung.Enabled = False
                Auswahl_Uebergabe_Regelung.Items.Clear()
                Auswahl_Uebergabe_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_keine))
                ' The single entry is tagged with code 10, which no other system uses, so
                ' downstream code can recognise the no-control case by its code alone.
                SetItemData(Auswahl_Uebergabe_Regelung, 0, 10)
                Auswahl_Uebergabe_Regelung.SelectedIndex = 0

                Label_Uebergabe_Anordnung.Enabled = False
                Auswahl_Uebergabe_Anordnung.Enabled = False
                Label_Uebergabe_Ventilator.Enabled = False
                Check_Uebergabe_Ventilator.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Shows the tab for the chosen distribution method: code 0 shows none of the three tabs, code
    ''' 1 Detailwerte, code 2 Bestandsberechnung, code 3 Herstellerwerte; the supply selector stays
    ''' visible except for code 3.
    ''' </summary>
    Private Sub Auswahl_Verteilung_Berechnungsverfahren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Verteilung_Berechnungsverfahren.SelectedIndexChanged
        ' Any exception raised while switching tabs or setting the supply selection is caught and
        ' discarded, so the form keeps whatever state it had reached before the exception.
        Try
            Select Case GetItemData(Auswahl_Verteilung_Berechnungsverfahren, Auswahl_Verteilung_Berechnungsverfahren.SelectedIndex)
                Case 0  ' Vereinfacht
                    UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = False
                    UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = False
                    UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = False
                    Label_Verteilung_Versorgung.Visible = True
                    Auswahl_Verteilung_Versorgung.Visible = True

                Case 1  ' Detailliert
                    UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = False
                    UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = True
                    UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = False
                    Label_Verteilung_Versorgung.Visible = True
                    Auswahl_Verteilung_Versorgung.Visible = True

                Case 2 ' Bestandsberechnung
                    UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = True
                    UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = False
                    UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = False
                    Label_Verteilung_Versorgung.Visible = True
                    Auswahl_Verteilung_Versorgung.Visible = True

                ' For manufacturer values the supply choice is hidden and cannot be changed by the
                ' user, so it is set from code below.
                Case 3 'Hersteller 
                    UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = False
                    UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = False
                    UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = True
                    Label_Verteilung_Versorgung.Visible = False
                    Auswahl_Verteilung_Versorgung.Visible = False
                    ' Setting SelectedIndex to 1 raises the supply handler below when the index
                    ' actually changes, which then applies the layout for whatever code is stored
                    ' at position 1; if position 1 is already selected, no event fires and the
                    ' current layout remains.
                    Auswahl_Verteilung_Versorgung.SelectedIndex = 1
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies the supply type to the distribution controls: code 0 shows the central-system frame,
    ''' circulation pump frame and pipe tabs and enables the existing-building choices, code 1 hides
    ''' or disables the same set; any other code changes nothing.
    ''' </summary>
    Private Sub Auswahl_Verteilung_Versorgung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Verteilung_Versorgung.SelectedIndexChanged
        Select Case GetItemData(Auswahl_Verteilung_Versorgung, Auswahl_Verteilung_Versorgung.SelectedIndex)
            ' Both cases touch the same thirteen members with opposite values, so a control added
            ' to one case must also be added to the other to keep the two states symmetrical.
            Case 0  ' Alle Heizsysteme
                Frame_Verteilung_Zentrales_System.Visible = True
                Label_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Enabled = True
                Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Enabled = True
                Label_Verteilung_Bestand_Zustand_Verteilung.Enabled = True
                Auswahl_Verteilung_Bestand_Zustand_Verteilung.Enabled = True
                Label_Verteilung_Zustand_Rohrleitungen.Enabled = True
                Label_Verteilung_Bestand_Verteilsysteme_V.Enabled = True
                Auswahl_Verteilung_Bestand_Verteilsysteme_V.Enabled = True
                Label_Verteilung_Bestand_Verteilsysteme_S.Enabled = True
                Auswahl_Verteilung_Bestand_Verteilsysteme_S.Enabled = True
                Label_Verteilung_Bestand_Verteilsysteme_SL.Enabled = True
                Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Enabled = True
                Frame_Verteilung_Detailwerte_Zirkulationspumpe.Visible = True
                UltraTabControl_Verteilung_Detailwerte_Leitungen.Visible = True
            ' With code 1 the existing-building lists are only disabled, not hidden, so their
            ' selections stay visible but cannot be changed.
            Case 1  ' Einzelraumfeuerstätte
                Frame_Verteilung_Zentrales_System.Visible = False
                Label_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Enabled = False
                Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Enabled = False
                Label_Verteilung_Bestand_Zustand_Verteilung.Enabled = False
                Auswahl_Verteilung_Bestand_Zustand_Verteilung.Enabled = False
                Label_Verteilung_Zustand_Rohrleitungen.Enabled = False
                Label_Verteilung_Bestand_Verteilsysteme_V.Enabled = False
                Auswahl_Verteilung_Bestand_Verteilsysteme_V.Enabled = False
                Label_Verteilung_Bestand_Verteilsysteme_S.Enabled = False
                Auswahl_Verteilung_Bestand_Verteilsysteme_S.Enabled = False
                Label_Verteilung_Bestand_Verteilsysteme_SL.Enabled = False
                Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Enabled = False
                Frame_Verteilung_Detailwerte_Zirkulationspumpe.Visible = False
                UltraTabControl_Verteilung_Detailwerte_Leitungen.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Enables or locks the storage settings according to whether a storage unit is checked as
    ''' present.
    ''' </summary>
    Private Sub Check_Speicherung_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Speicherung_vorhanden.CheckedChanged
        ' Checked is a Boolean, so Case Else covers exactly the unchecked state.
        Select Case Check_Speicherung_vorhanden.Checked
            Case True
                'Freigeben der Elemente 
                Label_Speicherung_Berechnungsverfahren.Enabled = True
                Auswahl_Speicherung_Berechnungsverfahren.Enabled = True
                Label_Speicherung_Systemtemperatur.Enabled = True
                Auswahl_Speicherung_Systemtemperatur.Enabled = True
                Label_Speicherung_Aufstellung.Enabled = True
                Auswahl_Speicherung_Aufstellung.Enabled = True
                Label_Speicherung_Reihenschaltung_Pufferspeicher.Enabled = True
                Check_Speicherung_Reihenschaltung_Pufferspeicher.Enabled = True
            ' Unchecking first resets the storage method and then disables the storage controls,
            ' leaving the method list at its first entry.
            Case Else
                ' If the index changes, this raises the storage method handler below, which shows
                ' or hides the storage tabs and fields for the code stored at position 0.
                Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = 0
                'Sperren der Elemente
                Label_Speicherung_Berechnungsverfahren.Enabled = False
                Auswahl_Speicherung_Berechnungsverfahren.Enabled = False
                Label_Speicherung_Systemtemperatur.Enabled = False
                Auswahl_Speicherung_Systemtemperatur.Enabled = False
                Label_Speicherung_Aufstellung.Enabled = False
                Auswahl_Speicherung_Aufstellung.Enabled = False
                Label_Speicherung_Reihenschaltung_Pufferspeicher.Enabled = False
                Check_Speicherung_Reihenschaltung_Pufferspeicher.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Two passes over the same stored code: the first chooses which storage tab is visible, the
    ''' second which input rows and notice are visible.
    ''' </summary>
    Private Sub Auswahl_Speicherung_Berechnungsverfahren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Speicherung_Berechnungsverfahren.SelectedIndexChanged
        ' Codes 0 and 2 hide both tabs, code 1 shows only Detailwerte and code 3 only
        ' Herstellerwerte; an unmatched code leaves both tabs as they were.
        Select Case GetItemData(Auswahl_Speicherung_Berechnungsverfahren, Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex)
            Case 0  ' vereinfacht, Detailwerte für Eingabe in Detailansichten ausblenden
                UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = False
                UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = False
            Case 1  ' detailliert, Detailwerte für Eingabe in Detailansichten einblenden
                UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = True
                UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = False
            Case 2  ' Bestandsberechnung, Detailwerte für Eingabe in Detailansichten ausblenden
                UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = False
                UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = False

            Case 3  ' Hersteller, Herstellerwerte für Eingabe einblenden
                UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = False
                UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = True

        End Select

        ' The code is read again rather than cached, which gives the same result because nothing
        ' in the first pass changes the selection.
        Select Case GetItemData(Auswahl_Speicherung_Berechnungsverfahren, Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex)
            Case 0, 1
                Label_Speicherung_Systemtemperatur.Visible = True
                Auswahl_Speicherung_Systemtemperatur.Visible = True
                Label_Speicherung_Aufstellung.Visible = True
                Auswahl_Speicherung_Aufstellung.Visible = True
                Label_Speicherung_Reihenschaltung_Pufferspeicher.Visible = True
                Check_Speicherung_Reihenschaltung_Pufferspeicher.Visible = True
                Meldung_Speicherung_Bestandsberechnung.Visible = False
            ' Code 2 hides the system temperature, placement and buffer series inputs and shows
            ' the Meldung_Speicherung_Bestandsberechnung notice in their place.
            Case 2
                Label_Speicherung_Systemtemperatur.Visible = False
                Auswahl_Speicherung_Systemtemperatur.Visible = False
                Label_Speicherung_Aufstellung.Visible = False
                Auswahl_Speicherung_Aufstellung.Visible = False
                Label_Speicherung_Reihenschaltung_Pufferspeicher.Visible = False
                Check_Speicherung_Reihenschaltung_Pufferspeicher.Visible = False
                Meldung_Speicherung_Bestandsberechnung.Visible = True
            ' Code 3 hides the same inputs as code 2 but also hides the notice, leaving only the
            ' Herstellerwerte tab from the first pass for input.
            Case 3
                Label_Speicherung_Systemtemperatur.Visible = False
                Auswahl_Speicherung_Systemtemperatur.Visible = False
                Label_Speicherung_Aufstellung.Visible = False
                Auswahl_Speicherung_Aufstellung.Visible = False
                Label_Speicherung_Reihenschaltung_Pufferspeicher.Visible = False
                Check_Speicherung_Reihenschaltung_Pufferspeicher.Visible = False
                Meldung_Speicherung_Bestandsberechnung.Visible = False

        End Select

    End Sub


#End Region

#End Region


#End Region


End Class
