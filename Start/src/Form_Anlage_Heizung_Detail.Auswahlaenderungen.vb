' Event handlers for the heating detail form that react to list selections, check boxes, focus
' entry and focus loss by enabling, disabling, showing or hiding dependent controls, and sometimes
' by writing default values. Each list handler reads the item data code of the selected entry with
' VB6.GetItemData and branches on that code rather than on the list position. A code that no
' branch lists leaves the controls as they were. Several handlers write to the same controls, such
' as the heat pump floor heating fields, so whichever handler ran last decides their state.
' Numeric text boxes are coerced to 0 when they lose focus holding non-numeric text.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinExplorerBar
Imports C1.Win.C1FlexGrid
Partial Public Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

#Region "Auswahländerungen"

    ''' <summary>
    ''' Code 0 gives the two-pipe layout: the radiator mass flow box is locked and only the two-pipe
    ''' balancing list is shown. Codes 1 and 2 share the one-pipe layout, which unlocks the mass
    ''' flow box and swaps which balancing list is visible.
    ''' </summary>
    Private Sub Auswahl_Netzform_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Netzform.SelectedIndexChanged
        ' The item data is held as a Single, and the Case values below compare against it
        ' numerically.
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Netzform, Auswahl_Netzform.SelectedIndex)
        Select Case Auswahl
            Case 0 'Zweirohr
                Text_Heizkoerpermassestrom.Enabled = False
                Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Visible = False
                Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Visible = True
            Case 1, 2 'Einrohr
                Text_Heizkoerpermassestrom.Enabled = True
                Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Visible = True
                Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Unchecking only disables the EEI text box; any value already typed stays in it.
    ''' </summary>
    Private Sub Check_Energieeffizienzindex_Pumpe_EEI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Energieeffizienzindex_Pumpe_EEI.CheckedChanged
        Select Case Check_Energieeffizienzindex_Pumpe_EEI.Checked
            Case True
                Text_Energieeffizienzindex_Pumpe_EEI.Enabled = True
            Case False
                Text_Energieeffizienzindex_Pumpe_EEI.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Codes 0 and 1 show exactly one of the two regulation lists, so the user never sees both at
    ''' once.
    ''' </summary>
    Private Sub Auswahl_Waermetraegermedium_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Waermetraegermedium_2.SelectedIndexChanged
        'Elektro oder Wasser
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Waermetraegermedium_2, Auswahl_Waermetraegermedium_2.SelectedIndex)
        Select Case Auswahl
            Case 0
                Auswahl_Regelung_Art_Wasser_2.Visible = True
                Auswahl_Regelung_Art_Elektro_2.Visible = False
            Case 1
                Auswahl_Regelung_Art_Wasser_2.Visible = False
                Auswahl_Regelung_Art_Elektro_2.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Codes 0 and 1 show exactly one of the two regulation lists, as in the handler above.
    ''' </summary>
    Private Sub Auswahl_Elektroheizung_Art_3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Elektroheizung_Art_3.SelectedIndexChanged
        'Direkt oder Speicher
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Elektroheizung_Art_3, Auswahl_Elektroheizung_Art_3.SelectedIndex)
        Select Case Auswahl
            Case 0
                Auswahl_Regelung_Art_Direktheizung_3.Visible = True
                Auswahl_Regelung_Art_Speicherheizung_3.Visible = False
            Case 1
                Auswahl_Regelung_Art_Direktheizung_3.Visible = False
                Auswahl_Regelung_Art_Speicherheizung_3.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Codes 0 and 1 show exactly one of the indirect and direct system lists.
    ''' </summary>
    Private Sub Auswahl_Hallenheizung_System_5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Hallenheizung_System_5.SelectedIndexChanged
        'Indirekt oder direkt?
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Hallenheizung_System_5, Auswahl_Hallenheizung_System_5.SelectedIndex)
        Select Case Auswahl
            Case 0
                Auswahl_indirektes_System_Art_5.Visible = True
                Auswahl_direktes_System_Art_5.Visible = False
            Case 1
                Auswahl_indirektes_System_Art_5.Visible = False
                Auswahl_direktes_System_Art_5.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Codes 0 to 2 each show exactly one of Frame_Heizungstyp_1 to 3 and hide the rest. Code 3
    ''' hides all four frames.
    ''' </summary>
    Private Sub Auswahl_Hallenheizung_Art_5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Hallenheizung_Art_5.SelectedIndexChanged
        'Welche Heizungstechnik?
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Hallenheizung_Art_5, Auswahl_Hallenheizung_Art_5.SelectedIndex)
        Select Case Auswahl
            Case 0
                Frame_Heizungstyp_1.Visible = True
                Frame_Heizungstyp_2.Visible = False
                Frame_Heizungstyp_3.Visible = False
                Frame_Heizungstyp_4.Visible = False
            Case 1
                Frame_Heizungstyp_1.Visible = False
                Frame_Heizungstyp_2.Visible = True
                Frame_Heizungstyp_3.Visible = False
                Frame_Heizungstyp_4.Visible = False
            Case 2
                Frame_Heizungstyp_1.Visible = False
                Frame_Heizungstyp_2.Visible = False
                Frame_Heizungstyp_3.Visible = True
                Frame_Heizungstyp_4.Visible = False
            Case 3
                Frame_Heizungstyp_1.Visible = False
                Frame_Heizungstyp_2.Visible = False
                Frame_Heizungstyp_3.Visible = False
                Frame_Heizungstyp_4.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Overwrites both temperature boxes with a fixed pair, given as flow/return: code 0 gives
    ''' 70/55, code 1 gives 55/45 and code 2 gives 35/28. The integers become text through implicit
    ''' conversion. Whatever the user typed before is lost.
    ''' </summary>
    Private Sub Auswahl_Auslegungstemperaturen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Auslegungstemperaturen.SelectedIndexChanged
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Auslegungstemperaturen, Auswahl_Auslegungstemperaturen.SelectedIndex)
        Select Case Auswahl
            Case 0
                Text_Vorlauftemperatur.Text = 70
                Text_Ruecklauftemperatur.Text = 55
            Case 1
                Text_Vorlauftemperatur.Text = 55
                Text_Ruecklauftemperatur.Text = 45
            Case 2
                Text_Vorlauftemperatur.Text = 35
                Text_Ruecklauftemperatur.Text = 28
        End Select
    End Sub

    ''' <summary>
    ''' The description is filled only when VB_Version.Typ is 6. Energiegesetzgebung 5 or 6 picks
    ''' the _2009 settings and 8, 10, 12 or 14 picks the _2020 settings. Each text goes through
    ''' MySprache. For example, Energiegesetzgebung 10 with item data 3 shows
    ''' MySprache(Referenzanlage_Heizung_3_2020). Code 0, or any other value, keeps the previous
    ''' description.
    ''' </summary>
    Private Sub Auswahl_Referenzanlage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzanlage.SelectedIndexChanged
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)
        If VB_Version.Typ = 6 Then
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 5, 6
                    Select Case Auswahl
                        Case 1
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_1_2009)
                        Case 2
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_2_2009)
                        Case 3
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_3_2009)
                        Case 4
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_4_2009)
                        Case 5
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_5_2009)
                    End Select
                Case 8, 10, 12, 14
                    Select Case Auswahl
                        Case 1
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_1_2020)
                        Case 2
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_2_2020)
                        Case 3
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_3_2020)
                        Case 4
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_4_2020)
                        Case 5
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Heizung_5_2020)
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Every control this handler governs is first put into a locked baseline, and only then does
    ''' the branch for the current code unlock what it needs. Because of that order, the result
    ''' depends only on the newly selected code and not on the previous selection.
    ''' </summary>
    Private Sub Auswahl_Erzeuger_Typ_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeuger_Typ.SelectedIndexChanged
        Dim Erzeugertyp As Single
        Erzeugertyp = VB6.GetItemData(Auswahl_Erzeuger_Typ, Auswahl_Erzeuger_Typ.SelectedIndex)

        Label_Auslegungstemperaturen.Enabled = False
        Auswahl_Auslegungstemperaturen.Enabled = False
        Label_Vorlauftemperatur.Enabled = False
        Label_Ruecklauftemperatur.Enabled = False

        Label_Erzeuger_Zone.Enabled = False
        Auswahl_Erzeuger_Zone.Enabled = False

        Label_Gleicher_Erzeuger_Warmwasser.Enabled = False
        Auswahl_Gleicher_Erzeuger_Warmwasser.Enabled = False

        Label_Geblaeseunterstuetzte_Feuerung.Enabled = False
        Check_Geblaeseunterstuetzte_Feuerung.Enabled = False

        Label_Kesselregulierung.Enabled = False
        Check_Kesselregulierung.Enabled = False

        Label_Erzeuger_Zone.Enabled = False
        Auswahl_Erzeuger_Zone.Enabled = False

        ' The presence check boxes are unlocked again here because some generator types below
        ' uncheck and lock them. The solar box only where the constructor unlocked its label.
        Check_Uebergabe_vorhanden.Enabled = True
        ' This unlock has to come before the Select Case, because the branches for codes 50 to 59,
        ' 62 to 64 and 100 to 124 lock these boxes again.
        Check_Verteilung_vorhanden.Enabled = True
        Check_Speicher_vorhanden.Enabled = True
        Check_Solaranlage_vorhanden.Enabled = Label_Solaranlage_vorhanden.Enabled

        ' Both tabs are hidden before the branch, so at most the one tab that matches the current
        ' range ends up visible.
        UltraTabControl1.Tabs("Fernwaerme").Visible = False
        UltraTabControl1.Tabs("Waermepumpe").Visible = False

        'Auswahl Heizzentrale
        Select Case Erzeugertyp

            ' Boiler codes unlock the design temperature selection, zone, shared hot water
            ' generator and boiler regulation. For example, code 22 also falls into the nested 20
            ' To 25 range and unlocks the blower check box, while code 30 leaves that box locked
            ' from the baseline.
            Case 1 To 49 'Nur Kessel
                Label_Auslegungstemperaturen.Enabled = True
                Auswahl_Auslegungstemperaturen.Enabled = True
                Label_Vorlauftemperatur.Enabled = True
                Label_Ruecklauftemperatur.Enabled = True

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True

                Label_Gleicher_Erzeuger_Warmwasser.Enabled = True
                Auswahl_Gleicher_Erzeuger_Warmwasser.Enabled = True

                Label_Kesselregulierung.Enabled = True
                Check_Kesselregulierung.Enabled = True

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True

                Select Case Erzeugertyp
                    Case 20 To 25 'Kessel mit Brenner
                        Label_Geblaeseunterstuetzte_Feuerung.Enabled = True
                        Check_Geblaeseunterstuetzte_Feuerung.Enabled = True
                End Select

            ' Each box is unchecked before it is disabled, so the locked boxes keep a False state
            ' that the user cannot change.
            Case 50 To 59 'Keine Heizung vorhanden
                Check_Uebergabe_vorhanden.Checked = False
                Check_Verteilung_vorhanden.Checked = False
                Check_Speicher_vorhanden.Checked = False
                Check_Solaranlage_vorhanden.Checked = False

                Check_Uebergabe_vorhanden.Enabled = False
                Check_Verteilung_vorhanden.Enabled = False
                Check_Speicher_vorhanden.Enabled = False
                Check_Solaranlage_vorhanden.Enabled = False

            ' Codes 62 to 64 clear and lock only distribution and storage. Transfer and solar stay
            ' as the baseline left them.
            Case 62, 63, 64
                Check_Verteilung_vorhanden.Checked = False
                Check_Speicher_vorhanden.Checked = False

                Check_Verteilung_vorhanden.Enabled = False
                Check_Speicher_vorhanden.Enabled = False

            ' Codes 75 to 99 unlock only the design temperature controls. Zone and shared hot
            ' water stay locked.
            Case 75 To 99 'Etagenheizung
                Label_Auslegungstemperaturen.Enabled = True
                Label_Vorlauftemperatur.Enabled = True
                Label_Ruecklauftemperatur.Enabled = True
                Auswahl_Auslegungstemperaturen.Enabled = True

            ' District heating codes show the Fernwaerme tab and unlock temperatures, zone and
            ' shared hot water. They also uncheck and lock storage and solar.
            Case 100 To 124 'Fernwärme
                UltraTabControl1.Tabs("Fernwaerme").Visible = True

                Label_Auslegungstemperaturen.Enabled = True
                Auswahl_Auslegungstemperaturen.Enabled = True

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True

                Label_Gleicher_Erzeuger_Warmwasser.Enabled = True
                Auswahl_Gleicher_Erzeuger_Warmwasser.Enabled = True

                Label_Vorlauftemperatur.Enabled = True
                Label_Ruecklauftemperatur.Enabled = True

                Check_Speicher_vorhanden.Checked = False

                Check_Solaranlage_vorhanden.Checked = False

                Check_Speicher_vorhanden.Enabled = False
                Check_Solaranlage_vorhanden.Enabled = False

            ' The heat pump detail controls set below are not part of the baseline reset at the
            ' top. They change only inside this branch, and for other codes they keep their last
            ' state while their tab is hidden.
            Case 125 To 149
                UltraTabControl1.Tabs("Waermepumpe").Visible = True

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True
                Select Case Erzeugertyp
                    ' Code 125 shares Label_WP_Baujahr with the other heat pumps but shows
                    ' Auswahl_WP_Baujahr_Luft_Wasser in place of Auswahl_WP_Baujahr.
                    Case 125
                        Label_Auslegungstemperaturen.Enabled = True
                        Auswahl_Auslegungstemperaturen.Enabled = True
                        Label_Vorlauftemperatur.Enabled = True
                        Label_Ruecklauftemperatur.Enabled = True

                        Label_WP_Baujahr.Visible = True
                        Auswahl_WP_Baujahr.Visible = False
                        Auswahl_WP_Baujahr_Luft_Wasser.Visible = True

                        Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = True

                        Label_WP_Regelung.Visible = True
                        Auswahl_WP_Regelung.Visible = True

                        Label_WP_Warmeverteilsystem.Visible = True
                        Auswahl_WP_Warmeverteilsystem.Visible = True

                        Label_WP_Eigenschaften_Flaechenheizung.Visible = True
                        Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = True

                        Label_WP_Verlegeabstand.Visible = True
                        Auswahl_WP_Verlegeabstand.Visible = True

                    ' These codes hide every heat pump detail control. They also lock the
                    ' operating mode list after forcing it to its first entry, so a previously
                    ' chosen mode does not remain selected.
                    Case 129, 130, 131, 132 'WP zur Erneuerung der Lüftungsluft mit und ohne WRG
                        Label_Auslegungstemperaturen.Enabled = False
                        Auswahl_Auslegungstemperaturen.Enabled = False
                        Label_Vorlauftemperatur.Enabled = False
                        Label_Ruecklauftemperatur.Enabled = False

                        Label_WP_Baujahr.Visible = False
                        Auswahl_WP_Baujahr.Visible = False
                        Auswahl_WP_Baujahr_Luft_Wasser.Visible = False

                        Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = False
                        Auswahl_Erzeuger_WP_Betriebsmodus.SelectedIndex = 0

                        Label_WP_Regelung.Visible = False
                        Auswahl_WP_Regelung.Visible = False

                        Label_WP_Warmeverteilsystem.Visible = False
                        Auswahl_WP_Warmeverteilsystem.Visible = False

                        Label_WP_Eigenschaften_Flaechenheizung.Visible = False
                        Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = False

                        Label_WP_Verlegeabstand.Visible = False
                        Auswahl_WP_Verlegeabstand.Visible = False

                    ' Any other code from 125 to 149 shows the general build year list and all
                    ' heat pump detail controls.
                    Case Else 'Alle anderen WP
                        Label_Auslegungstemperaturen.Enabled = True
                        Auswahl_Auslegungstemperaturen.Enabled = True
                        Label_Vorlauftemperatur.Enabled = True
                        Label_Ruecklauftemperatur.Enabled = True

                        Label_WP_Baujahr.Visible = True
                        Auswahl_WP_Baujahr.Visible = True
                        Auswahl_WP_Baujahr_Luft_Wasser.Visible = False

                        Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = True

                        Label_WP_Regelung.Visible = True
                        Auswahl_WP_Regelung.Visible = True

                        Label_WP_Warmeverteilsystem.Visible = True
                        Auswahl_WP_Warmeverteilsystem.Visible = True

                        Label_WP_Eigenschaften_Flaechenheizung.Visible = True
                        Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = True

                        Label_WP_Verlegeabstand.Visible = True
                        Auswahl_WP_Verlegeabstand.Visible = True

                End Select
        End Select

    End Sub

    ''' <summary>
    ''' The layout depends on EnEV as well as on the selection. Under EnEV 5 or 6, code 0 shows the
    ''' floor heating properties and laying distance and hides water content, while codes 1 and 2
    ''' reverse that. Under 8, 10, 12 or 14, all six controls are hidden whatever is selected. Any
    ''' other EnEV value changes nothing.
    ''' </summary>
    Private Sub Auswahl_WP_Warmeverteilsystem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_WP_Warmeverteilsystem.SelectedIndexChanged
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_WP_Warmeverteilsystem, Auswahl_WP_Warmeverteilsystem.SelectedIndex)
        Select Case EnEV
            Case 5, 6
                Select Case Auswahl
                    Case 0
                        Label_WP_Eigenschaften_Flaechenheizung.Visible = True
                        Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = True
                        Label_WP_Verlegeabstand.Visible = True
                        Auswahl_WP_Verlegeabstand.Visible = True
                        Label_WP_Wassergehalt.Visible = False
                        Auswahl_WP_Wassergehalt.Visible = False
                    Case 1, 2
                        Label_WP_Eigenschaften_Flaechenheizung.Visible = False
                        Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = False
                        Label_WP_Verlegeabstand.Visible = False
                        Auswahl_WP_Verlegeabstand.Visible = False
                        Label_WP_Wassergehalt.Visible = True
                        Auswahl_WP_Wassergehalt.Visible = True
                End Select
            Case 8, 10, 12, 14
                Label_WP_Eigenschaften_Flaechenheizung.Visible = False
                Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = False
                Label_WP_Verlegeabstand.Visible = False
                Auswahl_WP_Verlegeabstand.Visible = False
                Label_WP_Wassergehalt.Visible = False
                Auswahl_WP_Wassergehalt.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Operating mode controls which fields are unlocked: code 0 unlocks neither field, code 1
    ''' unlocks only the shut-off temperature, code 2 unlocks only the bivalence temperature and
    ''' code 3 unlocks both.
    ''' </summary>
    Private Sub Auswahl_WP_Betriebsart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_WP_Betriebsart.SelectedIndexChanged
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_WP_Betriebsart, Auswahl_WP_Betriebsart.SelectedIndex)
        Select Case Auswahl
            Case 0 'monovalent
                Label_WP_Bivalenztemperatur.Enabled = False
                Text_WP_Bivalenztemperatur.Enabled = False
                Label_WP_Abschalttemperatur.Enabled = False
                Text_WP_Abschalttemperatur.Enabled = False
            Case 1 'monoenergetisch
                Label_WP_Bivalenztemperatur.Enabled = False
                Text_WP_Bivalenztemperatur.Enabled = False
                Label_WP_Abschalttemperatur.Enabled = True
                Text_WP_Abschalttemperatur.Enabled = True
            Case 2 'bivalent-parallel
                Label_WP_Bivalenztemperatur.Enabled = True
                Text_WP_Bivalenztemperatur.Enabled = True
                Label_WP_Abschalttemperatur.Enabled = False
                Text_WP_Abschalttemperatur.Enabled = False
            Case 3 'bivalent- alternativ
                Label_WP_Bivalenztemperatur.Enabled = True
                Text_WP_Bivalenztemperatur.Enabled = True
                Label_WP_Abschalttemperatur.Enabled = True
                Text_WP_Abschalttemperatur.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' The label, unit and text box are enabled and disabled together. A value typed into the text
    ''' box is kept while it is disabled.
    ''' </summary>
    Private Sub Check_WP_Heizleistung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_WP_Heizleistung.CheckedChanged
        If Check_WP_Heizleistung.Checked = True Then
            Label_WP_Heizleistung.Enabled = True
            Einheit_WP_Heizleistung.Enabled = True
            Text_WP_Heizleistung.Enabled = True
        Else
            Label_WP_Heizleistung.Enabled = False
            Einheit_WP_Heizleistung.Enabled = False
            Text_WP_Heizleistung.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Entering Text_Bezeichnung selects its whole text, so typing replaces the old name.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter

        Call Text_Markieren(sender)

    End Sub

    ''' <summary>
    ''' Sender is late bound as Object, so Select and Text are resolved at run time. Select(0,
    ''' length) marks everything from the first character onward. Any exception, for instance from a
    ''' sender without these members, is swallowed and the call simply has no effect.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The three lists for the first renewable entry follow the check box state.
    ''' </summary>
    Private Sub Check_Erneuerbare_Energie_Aktiv_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erneuerbare_Energie_Aktiv_1.CheckedChanged
        If Check_Erneuerbare_Energie_Aktiv_1.Checked = True Then
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Enabled = True
            Auswahl_Erneuerbare_Energie_Energietraeger_1.Enabled = True
            Auswahl_Erneuerbare_Energie_Zuordnung_1.Enabled = True
        Else
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Enabled = False
            Auswahl_Erneuerbare_Energie_Energietraeger_1.Enabled = False
            Auswahl_Erneuerbare_Energie_Zuordnung_1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The second renewable entry also locks and unlocks its share text box along with the three
    ''' lists.
    ''' </summary>
    Private Sub Check_Erneuerbare_Energie_Aktiv_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Erneuerbare_Energie_Aktiv_2.CheckedChanged
        If Check_Erneuerbare_Energie_Aktiv_2.Checked = True Then
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Enabled = True
            Auswahl_Erneuerbare_Energie_Energietraeger_2.Enabled = True
            Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Enabled = True
            Auswahl_Erneuerbare_Energie_Zuordnung_2.Enabled = True
        Else
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Enabled = False
            Auswahl_Erneuerbare_Energie_Energietraeger_2.Enabled = False
            Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Enabled = False
            Auswahl_Erneuerbare_Energie_Zuordnung_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every listed numeric text box. Text that IsNumeric rejects, including an
    ''' empty box, is replaced by "0", and Select puts focus back on the box. For example, "abc"
    ''' becomes "0", while "-3" passes unchanged because no range is checked.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Vorlauftemperatur.LostFocus, Text_Ruecklauftemperatur.LostFocus, Text_Anzahl_Ventilatoren_1.LostFocus, Text_Anzahl_Pumpen_1.LostFocus, Text_Anzahl_Ventilatoren_2.LostFocus, Text_Anzahl_Pumpen_2.LostFocus, Text_Anzahl_Ventilatoren_3.LostFocus, Text_Anzahl_Pumpen_3.LostFocus, Text_Anzahl_Ventilatoren_4.LostFocus, Text_Anzahl_Pumpen_4.LostFocus, Text_Anzahl_Ventilatoren_5.LostFocus, Text_Anzahl_Antriebe_4.LostFocus, Text_Anzahl_Antriebe_3.LostFocus, Text_Anzahl_Antriebe_2.LostFocus, Text_Anzahl_Antriebe_1.LostFocus

        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else
        End If

    End Sub

#End Region

End Class
