' Sets which ventilation input controls, tabs and sub-tabs are visible or enabled, based on the
' calculation method picked in a combo box and on four component checkboxes (Abluftanlage, WRG,
' WP, HR). Felder_Aktivieren reads the method value and the four boxes, then runs three Select
' Case blocks in order over the same value, so a later block can override tab visibility set by an
' earlier one. The other handlers each react to one control. Two checkboxes toggle their detail
' fields, and the frost-protection selection switches between the limit-temperature and
' fan-runtime fields. A button opens a VDI 3805 form modally, and a shared LostFocus handler
' replaces non-numeric text with 0.
Imports System.Math
Imports LanlaTia
Partial Public Class Form_Anlage_4701_10_Lueftung_Detail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Works as reset-then-enable: for methods 0 to 2 it first disables every detail selector, then
    ''' one combination block re-enables the controls the ticked components need, so a control left
    ''' out of the matching block stays disabled. The method value comes from GetItemData, the
    ''' number attached to the selected entry, not the entry's position in the list. A value outside
    ''' 0 to 3 matches no case and leaves every control as the previous call left it.
    ''' </summary>
    Private Sub Felder_Aktivieren()

        'Deklaration------------------------------------------------------------------------------------
        'Berechnungsverfahren
        '0: Nutzungsbereich
        '1: Bilanzbereich
        '2: Nutzungs- und Bilanzbereich
        '3: Vereinfachte Erfassung mit Herstellerangaben

        Dim Berechnungsverfahren As Single 'Berechnungsverfahren
        Dim Check_AB As Boolean 'CheckStatus
        Dim Check_WRG As Boolean 'CheckStatus
        Dim Check_WP As Boolean 'CheckStatus
        Dim Check_HR As Boolean 'CheckStatus
        '-----------------------------------------------------------------------------------------------


        '-----------------------------------------------------------------------------------------------
        'Belegen der Variablen
        Berechnungsverfahren = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Auswahl_Lueftung_Berechnungsverfahren, Auswahl_Lueftung_Berechnungsverfahren.SelectedIndex)
        ' The four flags are read once, before any Checked property is written below. Every later
        ' test uses these copies. Except where noted, a box this method unticks still counts as
        ' ticked for the rest of this call.
        Check_AB = Check_Lueftung_Abluftanlage.Checked
        Check_WRG = Check_Lueftung_WRG.Checked
        Check_WP = Check_Lueftung_WP.Checked
        Check_HR = Check_Lueftung_HR.Checked
        '-----------------------------------------------------------------------------------------------


        '-----------------------------------------------------------------------------------------------
        Select Case Berechnungsverfahren
            ' Shared setup for methods 0, 1 and 2. Both detail tabs are hidden and the general
            ' frame is shown. The three component checkboxes are enabled and every detail label
            ' and selector is disabled, so each call starts from the same state before the
            ' method-specific and combination blocks below enable what is needed.
            Case 0, 1, 2 'Nutzungsbereich, Bilanzbereich, Nutzungs- und Bilanzbereich (alle gleich mit Ausnahmen)

                '--------------------------------------------------------------------------------------------
                'Ausblenden Tab Detailwerte
                UltraTabControl_Allgemein.Tabs.Item("Detailwerte").Visible = False

                'Ausblenden Tab Herstellerwerte
                UltraTabControl_Allgemein.Tabs.Item("Herstellerwerte").Visible = False

                'Einblenden Tab allgemein
                Frame_Allgemein.Visible = True
                '--------------------------------------------------------------------------------------------


                '--------------------------------------------------------------------------------------------
                Label_Lueftung_WRG.Enabled = True
                Label_Lueftung_WP.Enabled = True
                Label_Lueftung_HR.Enabled = True
                Check_Lueftung_WRG.Enabled = True
                Check_Lueftung_WP.Enabled = True
                Check_Lueftung_HR.Enabled = True
                Label_Lueftung_Anlagenluftwechsel.Enabled = False
                Label_Lueftung_Waermebereitstellungsgrad.Enabled = False
                Label_Lueftung_Versorgung.Enabled = False
                Label_Lueftung_Ventilator.Enabled = False
                Label_Lueftung_Auslegungstemperatur.Enabled = False
                Label_Lueftung_Waermeverlust.Enabled = False
                Label_Lueftung_Anordnung.Enabled = False
                Label_Lueftung_Regelung.Enabled = False
                Label_Lueftung_WP_Typ.Enabled = False
                Auswahl_Lueftung_Anlagenluftwechsel.Enabled = False
                Text_Lueftung_Anlagenluftwechsel.Enabled = False
                Auswahl_Lueftung_Waermebereitstellungsgrad.Enabled = False
                Text_Lueftung_Waermebereitstellungsgrad.Enabled = False
                Auswahl_Lueftung_Versorgung.Enabled = False
                Auswahl_Lueftung_Ventilator.Enabled = False
                Auswahl_Lueftung_Auslegungstemperatur.Enabled = False
                Auswahl_Lueftung_Waermeverlust.Enabled = False
                Auswahl_Lueftung_Anordnung.Enabled = False
                Auswahl_Lueftung_Regelung.Enabled = False
                Auswahl_Lueftung_WP_Typ.Enabled = False
                '--------------------------------------------------------------------------------------------


                '--------------------------------------------------------------------------------------------
                Select Case Berechnungsverfahren
                    ' Method 0 uses the combo boxes for heat-provision degree and air change rate
                    ' and hides their text boxes, and method 1 does the reverse. Method 2 matches
                    ' neither case, so these four controls keep the visibility a previous call
                    ' gave them.
                    Case 0 'Nutzungsbereich

                        Auswahl_Lueftung_Waermebereitstellungsgrad.Visible = True
                        Text_Lueftung_Waermebereitstellungsgrad.Visible = False
                        Auswahl_Lueftung_Anlagenluftwechsel.Visible = True
                        Text_Lueftung_Anlagenluftwechsel.Visible = False

                    ' Besides switching to the text boxes, method 1 disables WP and HR, so of the
                    ' three component boxes only WRG stays selectable unless Abluftanlage is
                    ' ticked.
                    Case 1 'Bilanzbereich

                        Auswahl_Lueftung_Waermebereitstellungsgrad.Visible = False
                        Text_Lueftung_Waermebereitstellungsgrad.Visible = True
                        Auswahl_Lueftung_Anlagenluftwechsel.Visible = False
                        Text_Lueftung_Anlagenluftwechsel.Visible = True

                        Label_Lueftung_WP.Enabled = False
                        Label_Lueftung_HR.Enabled = False
                        Check_Lueftung_WP.Enabled = False
                        Check_Lueftung_HR.Enabled = False
                        ' Unticking here also clears Check_WP and Check_HR, so the blocks below
                        ' see them as unticked in this call.
                        Check_Lueftung_WP.Checked = False
                        Check_Lueftung_HR.Checked = False
                        Check_WP = False
                        Check_HR = False

                End Select
                '--------------------------------------------------------------------------------------------

                If Check_AB Then
                    Label_Lueftung_WRG.Enabled = False 'Bei der Luftversorgung mit Abluftanlage darf kein WRG-System gewählt werden
                    Label_Lueftung_WP.Enabled = False 'Bei der Luftversorgung mit Abluftanlage darf kein WP-System gewählt werden
                    Label_Lueftung_HR.Enabled = False 'Bei der Luftversorgung mit Abluftanlage darf kein HR-System gewählt werden
                    Check_Lueftung_WRG.Enabled = False 'Bei der Luftversorgung mit Abluftanlage darf kein WRG-System gewählt werden
                    Check_Lueftung_WP.Enabled = False 'Bei der Luftversorgung mit Abluftanlage darf kein WP-System gewählt werden
                    Check_Lueftung_HR.Enabled = False 'Bei der Luftversorgung mit Abluftanlage darf kein HR-System gewählt werden
                    Check_Lueftung_WRG.Checked = False  'Bei der Luftversorgung mit Abluftanlage darf kein WRG-System gewählt werden
                    Check_Lueftung_WP.Checked = False  'Bei der Luftversorgung mit Abluftanlage darf kein WP-System gewählt werden
                    Check_Lueftung_HR.Checked = False  'Bei der Luftversorgung mit Abluftanlage darf kein HR-System gewählt werden
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Ventilator.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Ventilator.Enabled = True
                End If

                ' The seven blocks from here cover every non-empty combination of WRG, WP and HR
                ' with Abluftanlage unticked. Their conditions exclude one another, so at most one
                ' runs. With none of the four ticked no block matches and all detail controls stay
                ' disabled. This block is WRG alone: air change, heat-provision degree, supply,
                ' fan and heat loss.
                If Check_AB = False And Check_WRG And Check_WP = False And Check_HR = False Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Label_Lueftung_Versorgung.Enabled = True
                    Label_Lueftung_Ventilator.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Text_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Auswahl_Lueftung_Versorgung.Enabled = True
                    Auswahl_Lueftung_Ventilator.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                End If

                ' WP alone enables no heat-provision degree or supply, but it does enable
                ' arrangement, control and heat pump type. Under method 1 this can never match,
                ' because Check_WP was cleared above. For example, method 1 with only WP ticked
                ' runs no block here, and further down the Detailwerte tab is hidden.
                If Check_AB = False And Check_WRG = False And Check_WP And Check_HR = False Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Ventilator.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Label_Lueftung_Anordnung.Enabled = True
                    Label_Lueftung_Regelung.Enabled = True
                    Label_Lueftung_WP_Typ.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Ventilator.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anordnung.Enabled = True
                    Auswahl_Lueftung_Regelung.Enabled = True
                    Auswahl_Lueftung_WP_Typ.Enabled = True
                End If

                ' HR alone enables the design temperature instead of the fan and, like the WP
                ' cases, the heat pump type controls.
                If Check_AB = False And Check_WRG = False And Check_WP = False And Check_HR Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Auslegungstemperatur.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Label_Lueftung_Anordnung.Enabled = True
                    Label_Lueftung_Regelung.Enabled = True
                    Label_Lueftung_WP_Typ.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Auslegungstemperatur.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anordnung.Enabled = True
                    Auswahl_Lueftung_Regelung.Enabled = True
                    Auswahl_Lueftung_WP_Typ.Enabled = True
                End If

                ' For WRG with WP, the labels for heat-provision degree and supply are enabled but
                ' their selectors stay disabled. The last three lines fix those selectors to their
                ' first entry and the text to 0.6, so the value cannot be edited in this
                ' combination.
                If Check_AB = False And Check_WRG And Check_WP And Check_HR = False Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Label_Lueftung_Versorgung.Enabled = True
                    Label_Lueftung_Ventilator.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Label_Lueftung_Anordnung.Enabled = True
                    Label_Lueftung_Regelung.Enabled = True
                    Label_Lueftung_WP_Typ.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Ventilator.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anordnung.Enabled = True
                    Auswahl_Lueftung_Regelung.Enabled = True
                    Auswahl_Lueftung_WP_Typ.Enabled = True
                    ' SelectedIndex = 0 needs the combo box to hold at least one item, otherwise
                    ' WinForms throws. Assigning the Double 0.6 to Text converts it with the
                    ' current culture, so a German culture shows "0,6", which IsNumeric in the
                    ' LostFocus handler also accepts.
                    Auswahl_Lueftung_Waermebereitstellungsgrad.SelectedIndex = 0
                    Text_Lueftung_Waermebereitstellungsgrad.Text = 0.6
                    Auswahl_Lueftung_Versorgung.SelectedIndex = 0
                End If

                ' WP with HR enables exactly the same controls as HR alone.
                If Check_AB = False And Check_WRG = False And Check_WP And Check_HR Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Auslegungstemperatur.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Label_Lueftung_Anordnung.Enabled = True
                    Label_Lueftung_Regelung.Enabled = True
                    Label_Lueftung_WP_Typ.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Auslegungstemperatur.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anordnung.Enabled = True
                    Auswahl_Lueftung_Regelung.Enabled = True
                    Auswahl_Lueftung_WP_Typ.Enabled = True
                End If

                ' WRG with HR enables the WRG-alone set plus design temperature, arrangement and
                ' control, without the heat pump type.
                If Check_AB = False And Check_WRG And Check_WP = False And Check_HR Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Label_Lueftung_Versorgung.Enabled = True
                    Label_Lueftung_Ventilator.Enabled = True
                    Label_Lueftung_Auslegungstemperatur.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Label_Lueftung_Anordnung.Enabled = True
                    Label_Lueftung_Regelung.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Text_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Auswahl_Lueftung_Versorgung.Enabled = True
                    Auswahl_Lueftung_Ventilator.Enabled = True
                    Auswahl_Lueftung_Auslegungstemperatur.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anordnung.Enabled = True
                    Auswahl_Lueftung_Regelung.Enabled = True
                End If

                ' All three enable the WP-with-HR set plus the labels for heat-provision degree,
                ' supply and fan. Their selectors stay disabled and are fixed below to their first
                ' entry, with 0.6 as text, and the fan selector is included.
                If Check_AB = False And Check_WRG And Check_WP And Check_HR Then
                    Label_Lueftung_Anlagenluftwechsel.Enabled = True
                    Label_Lueftung_Waermebereitstellungsgrad.Enabled = True
                    Label_Lueftung_Versorgung.Enabled = True
                    Label_Lueftung_Ventilator.Enabled = True
                    Label_Lueftung_Auslegungstemperatur.Enabled = True
                    Label_Lueftung_Waermeverlust.Enabled = True
                    Label_Lueftung_Anordnung.Enabled = True
                    Label_Lueftung_Regelung.Enabled = True
                    Label_Lueftung_WP_Typ.Enabled = True
                    Auswahl_Lueftung_Anlagenluftwechsel.Enabled = True
                    Text_Lueftung_Anlagenluftwechsel.Enabled = True
                    Auswahl_Lueftung_Auslegungstemperatur.Enabled = True
                    Auswahl_Lueftung_Waermeverlust.Enabled = True
                    Auswahl_Lueftung_Anordnung.Enabled = True
                    Auswahl_Lueftung_Regelung.Enabled = True
                    Auswahl_Lueftung_WP_Typ.Enabled = True
                    Auswahl_Lueftung_Waermebereitstellungsgrad.SelectedIndex = 0
                    Text_Lueftung_Waermebereitstellungsgrad.Text = 0.6
                    Auswahl_Lueftung_Versorgung.SelectedIndex = 0
                    Auswahl_Lueftung_Ventilator.SelectedIndex = 0
                End If
                '--------------------------------------------------------------------------------------------

        End Select

        Select Case Berechnungsverfahren
            ' Runs after the first Select Case. That order lets it show the Detailwerte tab again
            ' after the shared setup hid it. The tab appears only when at least one component flag is
            ' still set.
            Case 1 'Bilanzbereich

                '--------------------------------------------------------------------------------------------
                'Einblenden Tab Detailwerte
                If Check_AB Or Check_WRG Or Check_WP Or Check_HR Then 'Mind. eine Option muss ausgewählt sein
                    UltraTabControl_Allgemein.Tabs.Item("Detailwerte").Visible = True
                Else
                    UltraTabControl_Allgemein.Tabs.Item("Detailwerte").Visible = False
                End If


                'Ausblenden untergeordnete Tabs
                UltraTabControl_Detailwerte.Tabs.Item("WRG").Visible = False
                UltraTabControl_Detailwerte.Tabs.Item("WP").Visible = False
                UltraTabControl_Detailwerte.Tabs.Item("HR").Visible = False
                UltraTabControl_Detailwerte.Tabs.Item("Ventilator").Visible = False

                If Check_WRG Then
                    UltraTabControl_Detailwerte.Tabs.Item("WRG").Visible = True
                End If
                If Check_WP Then UltraTabControl_Detailwerte.Tabs.Item("WP").Visible = True
                If Check_HR Then UltraTabControl_Detailwerte.Tabs.Item("HR").Visible = True
                If Check_AB Or Check_WRG Or Check_WP Or Check_HR Then UltraTabControl_Detailwerte.Tabs.Item("Ventilator").Visible = True
                '--------------------------------------------------------------------------------------------

        End Select

        Select Case Berechnungsverfahren
            ' Method 3 replaces the general frame and the Detailwerte tab with the Herstellerwerte
            ' tab. It changes only tabs and the frame, so checkbox and selector enable states
            ' remain as the previous method left them.
            Case 3 'Vereinfachte Erfassung mit Herstellerangaben

                '--------------------------------------------------------------------------------------------
                'Ausblenden Tab Detailwerte
                UltraTabControl_Allgemein.Tabs.Item("Detailwerte").Visible = False

                'Einblenden Tab Herstellerwerte
                UltraTabControl_Allgemein.Tabs.Item("Herstellerwerte").Visible = True

                'Ausblenden Tab allgemein
                Frame_Allgemein.Visible = False
                '--------------------------------------------------------------------------------------------

        End Select
        '-----------------------------------------------------------------------------------------------

    End Sub


    ''' <summary>
    ''' Ticking the box disables the label, unit and text box for the control power demand, and
    ''' unticking enables them again.
    ''' </summary>
    Private Sub Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_Check_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.CheckedChanged

        Select Case Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Checked
            Case False
                Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Enabled = True
                Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Enabled = True
                Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Enabled = True
            Case True
                Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Enabled = False
                Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Enabled = False
                Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Enabled = False
        End Select

    End Sub
    ''' <summary>
    ''' The text box for the volume-related fan power is editable only while its own box is ticked.
    ''' </summary>
    Private Sub Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.CheckedChanged

        Select Case Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Checked
            Case False
                Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Enabled = False
            Case True
                Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Enabled = True
        End Select

    End Sub


    ''' <summary>
    ''' Bound to both the frost-protection selection and the limit-temperature checkbox, so the
    ''' limit-temperature text box is re-evaluated when either changes. It branches on the item data
    ''' of the selected entry, and a value other than 0, 1 or 2 changes nothing.
    ''' </summary>
    Private Sub Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.SelectedIndexChanged, Check_Lueftung_Detailwerte_Grenz_Temperatur.CheckedChanged

        Select Case Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.SelectedIndex)

            Case 0 'keine Frostschutzduckregelungen etc.
                Label_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = True
                Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = True
                Text_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = True
                Check_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = True

                ' Overrides the enable set just above, so with no frost protection the text box
                ' follows the checkbox while label and unit stay enabled.
                Select Case Check_Lueftung_Detailwerte_Grenz_Temperatur.Checked
                    Case False
                        Text_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                    Case True
                        Text_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = True
                End Select

                Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False
                Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False
                Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False

            ' If the limit-temperature box was ticked, unticking it raises its CheckedChanged,
            ' which re-enters this handler. The second pass takes the same branch and sets the
            ' same states. The box is already unticked by then, so no further event is raised and
            ' the recursion stops after one level.
            Case 1 'behelfsmäßiger Frostschutz
                Label_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Text_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Check_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Check_Lueftung_Detailwerte_Grenz_Temperatur.Checked = False
                Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False
                Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False
                Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False

            ' Duct thermostats enable the fan runtime correction factor instead of the limit
            ' temperature. The limit-temperature box is cleared as in case 1, with the same single
            ' re-entry.
            Case 2 'Gefrierschutz mit Kanalthermostaten vor Ort
                Label_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Text_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Check_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
                Check_Lueftung_Detailwerte_Grenz_Temperatur.Checked = False
                Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = True
                Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = True
                Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = True

        End Select

    End Sub


    ''' <summary>
    ''' Opens the VDI 3805 form modally with the argument 3 and reads nothing back from it here. A
    ''' form shown with ShowDialog is hidden, not disposed, when it closes, so the Dispose call
    ''' after it returns releases it.
    ''' </summary>
    Private Sub Button_VDI_Click(sender As Object, e As EventArgs) Handles Button_VDI.Click

        Dim obj_Anlage_4701_10_VDI3805 As New Form_Anlage_4701_10_VDI_3805(3)

        obj_Anlage_4701_10_VDI3805.ShowDialog()
        obj_Anlage_4701_10_VDI3805.Dispose()

    End Sub

    ''' <summary>
    ''' Shared by the numeric text boxes of both the detail and manufacturer tabs. Because sender is
    ''' Object, Text and Select are late-bound and resolved at run time on the text box that lost
    ''' focus.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Lueftung_Detailwerte_Grenz_Temperatur.LostFocus, Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.LostFocus, Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.LostFocus, Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.LostFocus, Text_Lueftung_Anlagenluftwechsel.LostFocus, Text_Lueftung_Waermebereitstellungsgrad.LostFocus,
        Text_Lueftung_Herstellerwerte_HR_Heizarbeit.LostFocus, Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.LostFocus, Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.LostFocus, Text_Lueftung_Herstellerwerte_WP_Heizarbeit.LostFocus, Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.LostFocus, Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.LostFocus, Text_Lueftung_Herstellerwerte_fg.LostFocus, Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.LostFocus, Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.LostFocus,
        Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.LostFocus, Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.LostFocus, Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.LostFocus, Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.LostFocus, Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.LostFocus, Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.LostFocus, Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.LostFocus
        ' IsNumeric follows the current culture, so under a German culture "0,6" is kept while
        ' "abc" becomes "0". Select puts focus back into the box, so the user sees the replaced
        ' value at once. The next time the box loses focus, "0" passes and nothing changes. Valid
        ' input is left untouched.
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else

        End If
    End Sub

End Class
