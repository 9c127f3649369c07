' Keeps the hot-water distribution and storage sections of the form consistent with the user's
' choices, and filters keystrokes in numeric text boxes. Each combo box handler reads the code
' stored as ItemData on the selected entry, not its index. From that code it shows or hides tabs
' and frames and enables, disables or unchecks dependent controls. The handlers chain: unchecking
' storage resets the storage method list, whose handler rebuilds the storage type list and selects
' its first entry, which in turn runs the storage type handler. A change of supply type runs two
' handlers, and the second acts only once Laden_Fertig is 1.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form-Designer generierter Code"
#End Region

    ''' <summary>
    ''' Keystroke filter for decimal text boxes that use a comma as separator. Digits and backspace
    ''' pass unchanged, one comma is allowed, a period is turned into a comma, and every other key
    ''' is swallowed by setting Handled.
    ''' </summary>
    Private Sub Textfelder_pruefen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The sender is held as Object, and with Option Strict Off, Text, TextLength,
        ' SelectionLength and AppendText are resolved late at run time, so the sender must be a
        ' control that offers these members.
        Dim TB As Object = sender
        Select Case e.KeyChar
            ' The comma is written as a String and the period as a Char; with Option Strict Off
            ' both compare against the Char KeyChar.
            Case ",", "."c
                ' InStr is 1-based and returns 0 when no comma exists. The whole text is checked,
                ' selection included, so with "1,5" fully selected a "." is still rejected.
                If InStr(TB.Text, ",") < 1 Then
                    ' Typing "," or "." into empty or fully selected text gives "0,". Example:
                    ' "12" fully selected gives "0,". With "12" and the caret at the end, the key
                    ' goes in as a comma, so "," or "." gives "12,".
                    If TB.textLength = 0 Or TB.Selectionlength = TB.TextLength Then
                        ' Clearing first makes AppendText produce "0," alone instead of adding it
                        ' after the old text.
                        If TB.Selectionlength > 0 Then TB.Text = "" 'Gesamte Eingabe ist markiert, d.h. es wird was neues eingegeben
                        TB.Appendtext("0,")
                        ' Handled stops the typed key from also being inserted, since the text has
                        ' already been written.
                        e.Handled = True
                    Else
                        ' Changing KeyChar instead of handling the key lets the control insert it
                        ' at the caret and replace a partial selection as usual, e.g. "125" with
                        ' "25" selected becomes "1,".
                        e.KeyChar = ","c
                    End If
                Else
                    e.Handled = True
                End If
            ' An empty branch: digits and backspace are neither changed nor marked handled.
            Case "0"c To "9"c, Chr(Keys.Back)
            Case Else ' kein gültiges Zeichen
                e.Handled = True
        End Select
        ' Clears only the local reference; the control itself is unaffected.
        TB = Nothing
    End Sub

    ''' <summary>
    ''' Shows at most one of the three distribution tabs, depending on the method code: 0 hides all
    ''' three, 1 shows the detail tab, 2 the existing-stock tab and 3 the manufacturer tab. Any
    ''' other code leaves the tabs as they were.
    ''' </summary>
    Private Sub Auswahl_Verteilung_Berechnungsverfahren_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Verteilung_Berechnungsverfahren.SelectedIndexChanged
        Dim Auswahl_Verteilung_Berechnungsverfahren_Wert As Single

        ' GetItemData returns the code stored with the entry, so the mapping below holds even if
        ' the list order differs from the codes. The code is stored in a Single and compared
        ' numerically.
        Auswahl_Verteilung_Berechnungsverfahren_Wert = VB6.GetItemData(Me.Auswahl_Verteilung_Berechnungsverfahren, Auswahl_Verteilung_Berechnungsverfahren.SelectedIndex)
        Select Case Auswahl_Verteilung_Berechnungsverfahren_Wert
            Case 0 'Keine Berechnung)
                Me.UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = False
                Me.UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = False
                Me.UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = False

            Case 1 'Detailwerte 
                Me.UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = False
                Me.UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = True
                Me.UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = False

            Case 2 'Bestandsberechnung 
                Me.UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = True
                Me.UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = False
                Me.UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = False

            Case 3 'Herstellerwerte
                Me.UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Visible = False
                Me.UltraTabControl_Verteilung.Tabs("Detailwerte").Visible = False
                Me.UltraTabControl_Verteilung.Tabs("Herstellerwerte").Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Switches between central and decentral supply. Central (code 0) shows the central frame,
    ''' enables the three existing-system selectors with their labels and shows all three pipe tabs.
    ''' Decentral (code 1) does the reverse but keeps tab 2 visible. Unlike the circulation handler,
    ''' this one also runs before Laden_Fertig is 1.
    ''' </summary>
    Private Sub Auswahl_Verteilung_Versorgung_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Verteilung_Versorgung.SelectedIndexChanged
        Dim Auswahl_Verteilung_Versorgung_Wert As Single

        Auswahl_Verteilung_Versorgung_Wert = VB6.GetItemData(Me.Auswahl_Verteilung_Versorgung, Auswahl_Verteilung_Versorgung.SelectedIndex)
        Select Case Auswahl_Verteilung_Versorgung_Wert
            Case 0 'Zentrale Versorgung
                Me.Frame_Verteilung_Zentrales_System.Visible = True
                Me.Frame_Verteilung_Dezentrales_System.Visible = False
                Me.Label_Verteilung_Bestand_Verteilsysteme_V.Enabled = True
                Me.Label_Verteilung_Bestand_Verteilsysteme_S.Enabled = True
                Me.Label_Verteilung_Bestand_Verteilsysteme_SL.Enabled = True
                Me.Auswahl_Bestand_Verteilsysteme_V.Enabled = True
                Me.Auswahl_Bestand_Verteilsysteme_S.Enabled = True
                Me.Auswahl_Bestand_Verteilsysteme_SL.Enabled = True
                Me.UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs(0).Visible = True
                Me.UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs(1).Visible = True
                Me.UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs(2).Visible = True

            Case 1 'Dezentrale Versorgung
                Me.Frame_Verteilung_Zentrales_System.Visible = False
                Me.Frame_Verteilung_Dezentrales_System.Visible = True
                Me.Label_Verteilung_Bestand_Verteilsysteme_V.Enabled = False
                Me.Label_Verteilung_Bestand_Verteilsysteme_S.Enabled = False
                Me.Label_Verteilung_Bestand_Verteilsysteme_SL.Enabled = False
                Me.Auswahl_Bestand_Verteilsysteme_V.Enabled = False
                Me.Auswahl_Bestand_Verteilsysteme_S.Enabled = False
                Me.Auswahl_Bestand_Verteilsysteme_SL.Enabled = False
                Me.UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs(0).Visible = False
                Me.UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs(1).Visible = False
                Me.UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs(2).Visible = True

        End Select
    End Sub

    ''' <summary>
    ''' Handles both the supply and the circulation combo boxes, so a change in either one
    ''' re-evaluates both codes together. The circulation pump checkboxes and frame are active only
    ''' for central supply with circulation "Ja" (0). Central with "Nein" (1), or decentral supply,
    ''' disables, unchecks and hides them.
    ''' </summary>
    Private Sub Auswahl_Verteilung_Zirkulation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Verteilung_Versorgung.SelectedIndexChanged, Auswahl_Verteilung_Zirkulation.SelectedIndexChanged
        ' While Laden_Fertig is anything other than 1 the handler does nothing, leaving the
        ' checkbox and frame state untouched.
        If Laden_Fertig = 1 Then
            Dim Auswahl_Verteilung_Versorgung_Wert As Single
            Dim Auswahl_Verteilung_Zirkulation_Wert As Single

            Auswahl_Verteilung_Versorgung_Wert = VB6.GetItemData(Me.Auswahl_Verteilung_Versorgung, Auswahl_Verteilung_Versorgung.SelectedIndex)
            Auswahl_Verteilung_Zirkulation_Wert = VB6.GetItemData(Me.Auswahl_Verteilung_Zirkulation, Auswahl_Verteilung_Zirkulation.SelectedIndex)
            Select Case Auswahl_Verteilung_Versorgung_Wert
                Case 0 'Zentrale Versorgung
                    ' A central supply with a circulation code other than 0 or 1 changes nothing.
                    Select Case Auswahl_Verteilung_Zirkulation_Wert
                        Case 0 'Ja
                            Me.Check_Detailwert_Verteilung_Leistungsaufnahme.Enabled = True
                            Me.Check_Detailwert_Verteilung_Laufzeit.Enabled = True
                            Me.Frame_Verteilung_Detailwerte_Zirkulationspumpe.Visible = True
                        Case 1 'Nein
                            Me.Check_Detailwert_Verteilung_Leistungsaufnahme.Enabled = False
                            Me.Check_Detailwert_Verteilung_Laufzeit.Enabled = False
                            ' Unchecking together with disabling keeps a disabled box from still
                            ' carrying a checked value.
                            Me.Check_Detailwert_Verteilung_Leistungsaufnahme.Checked = False
                            Me.Check_Detailwert_Verteilung_Laufzeit.Checked = False
                            Me.Frame_Verteilung_Detailwerte_Zirkulationspumpe.Visible = False
                    End Select

                Case 1 'Dezentrale Versorgung
                    Me.Check_Detailwert_Verteilung_Leistungsaufnahme.Enabled = False
                    Me.Check_Detailwert_Verteilung_Laufzeit.Enabled = False
                    Me.Check_Detailwert_Verteilung_Leistungsaufnahme.Checked = False
                    Me.Check_Detailwert_Verteilung_Laufzeit.Checked = False
                    Me.Frame_Verteilung_Detailwerte_Zirkulationspumpe.Visible = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the storage inputs. Checking enables all four selectors and their
    ''' labels, including Nachheizung, whatever storage type is selected; the storage type handler
    ''' otherwise enables Nachheizung only for code 4.
    ''' </summary>
    Private Sub Check_Speicherung_vorhanden_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check_Speicherung_vorhanden.CheckedChanged
        Select Case Me.Check_Speicherung_vorhanden.Checked
            Case True
                Me.Label_Speicherung_Berechnungsverfahren.Enabled = True
                Me.Auswahl_Speicherung_Berechnungsverfahren.Enabled = True
                Me.Label_Speicherung_Speicherart.Enabled = True
                Me.Auswahl_Speicherung_Speicherart.Enabled = True
                Me.Label_Speicherung_Aufstellung.Enabled = True
                Me.Auswahl_Speicherung_Aufstellung.Enabled = True
                Me.Label_Speicherung_Nachheizung.Enabled = True
                Me.Auswahl_Speicherung_Nachheizung.Enabled = True

            Case Else
                ' Setting index 0 first raises the method handler when the index changes, which
                ' resets the storage tabs and rebuilds the storage type list. The disabling below
                ' runs afterwards, so it overrides any Nachheizung state that this chain set.
                Me.Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex = 0
                Me.Label_Speicherung_Berechnungsverfahren.Enabled = False
                Me.Auswahl_Speicherung_Berechnungsverfahren.Enabled = False
                Me.Label_Speicherung_Speicherart.Enabled = False
                Me.Auswahl_Speicherung_Speicherart.Enabled = False
                Me.Label_Speicherung_Aufstellung.Enabled = False
                Me.Auswahl_Speicherung_Aufstellung.Enabled = False
                Me.Label_Speicherung_Nachheizung.Enabled = False
                Me.Auswahl_Speicherung_Nachheizung.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Runs in two steps: it first picks the storage tab from the method code, then refills the
    ''' storage type list for that code. Codes 0 and 2 show neither tab.
    ''' </summary>
    Private Sub Auswahl_Speicherung_Berechnungsverfahren_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Speicherung_Berechnungsverfahren.SelectedIndexChanged
        Dim Auswahl_Speicherung_Berechnungsverfahren_Wert As Single
        Auswahl_Speicherung_Berechnungsverfahren_Wert = VB6.GetItemData(Me.Auswahl_Speicherung_Berechnungsverfahren, Auswahl_Speicherung_Berechnungsverfahren.SelectedIndex)
        Select Case Auswahl_Speicherung_Berechnungsverfahren_Wert
            Case 0 'Keine Berechnung)
                Me.UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = False
                Me.UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = False

            Case 1 'Detailwerte 
                Me.UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = True
                Me.UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = False

            Case 2 'Bestandsberechnung 
                Me.UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = False
                Me.UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = False

            Case 3 'Herstellerwerte
                Me.UltraTabControl_Speicherung.Tabs("Detailwerte").Visible = False
                Me.UltraTabControl_Speicherung.Tabs("Herstellerwerte").Visible = True
        End Select
        ' The lists differ by code. Codes 0 and 1 give six entries with codes 0-5. Code 2 gives
        ' seven entries with codes 6-12 (index 0 carries 6, index 6 carries 12). Code 3 gives all
        ' thirteen, with each code equal to its index. In every list, code n has caption
        ' Beschriftung_Speicherart_(n+1), so a stored code keeps its meaning across lists.
        Select Case Auswahl_Speicherung_Berechnungsverfahren_Wert
            Case 0, 1 'Keine Berechnung 0 und Detailwerte 1
                ' Clearing first makes the new entries start at index 0, which the SetItemData
                ' calls rely on because they address entries by index.
                Me.Auswahl_Speicherung_Speicherart.Items.Clear()
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_1))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 0, 0)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_2))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 1, 1)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_3))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 2, 2)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_4))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 3, 3)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_5))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 4, 4)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_6))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 5, 5)

            Case 2 'Bestandsberechnung 
                Me.Auswahl_Speicherung_Speicherart.Items.Clear()
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_7))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 0, 6)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_8))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 1, 7)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_9))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 2, 8)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_10))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 3, 9)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_11))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 4, 10)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_12))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 5, 11)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_13))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 6, 12)

            Case 3 'Herstellerwerte
                Me.Auswahl_Speicherung_Speicherart.Items.Clear()
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_1))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 0, 0)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_2))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 1, 1)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_3))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 2, 2)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_4))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 3, 3)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_5))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 4, 4)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_6))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 5, 5)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_7))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 6, 6)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_8))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 7, 7)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_9))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 8, 8)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_10))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 9, 9)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_11))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 10, 10)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_12))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 11, 11)
                Me.Auswahl_Speicherung_Speicherart.Items.Add(MySprache(My.Settings.Beschriftung_Speicherart_13))
                VB6.SetItemData(Me.Auswahl_Speicherung_Speicherart, 12, 12)

        End Select
        ' Selecting the first entry runs the storage type handler with code 0 for methods 0, 1 and
        ' 3, or with code 6 for method 2. For a method code outside 0-3 the old list is kept and
        ' only the selection moves.
        Me.Auswahl_Speicherung_Speicherart.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sets the controls that depend on the storage type from the code of the selected entry.
    ''' Nachheizung is enabled only for code 4. The solar-part checkbox is enabled for codes 0 and
    ''' 4, the pump checkbox only for code 0, and any checkbox disabled here is also unchecked.
    ''' </summary>
    Private Sub Auswahl_Speicherung_Speicherart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Speicherung_Speicherart.SelectedIndexChanged
        Dim Auswahl_Speicherung_Speicherart_Wert As Single
        Auswahl_Speicherung_Speicherart_Wert = VB6.GetItemData(Me.Auswahl_Speicherung_Speicherart, Auswahl_Speicherung_Speicherart.SelectedIndex)

        Select Case Auswahl_Speicherung_Speicherart_Wert
            Case 4 '4 = Speicher-Wassererwärmer // Liegender Speicherwassererwärmer
                Me.Label_Speicherung_Nachheizung.Enabled = True
                Me.Auswahl_Speicherung_Nachheizung.Enabled = True
            Case Else
                Me.Label_Speicherung_Nachheizung.Enabled = False
                Me.Auswahl_Speicherung_Nachheizung.Enabled = False
        End Select
        Select Case Auswahl_Speicherung_Speicherart_Wert
            Case 0 '0 = Speicher-Wassererwärmer // Stehender Speicherwassererwärmer
                ' Enabling does not restore a previous Checked value; a box unchecked earlier
                ' stays unchecked.
                Me.Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Enabled = True
                Me.Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = True
            Case 4 '4 = Speicher-Wassererwärmer // Liegender Speicherwassererwärmer
                Me.Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Enabled = True
                Me.Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = False
                Me.Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = False
            ' For example, index 0 of the existing-stock list carries code 6, which lands here and
            ' disables and unchecks both checkboxes.
            Case Else
                Me.Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Enabled = False
                Me.Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked = False
                Me.Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = False
                Me.Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked = False
        End Select
    End Sub

End Class
