' Fills the EE2024 generator, energy-carrier and assignment combo boxes of the hot-water detail
' form, and keeps the form's dependent controls in step with the user's choices. Each fill
' function appends captions and uses the VB6 compatibility SetItemData to tag each item with a
' table index. That index can differ from the item's position, so code that reads a selection has
' to go through GetItemData, as the handlers here do. A Solar flag picks a shorter list in each
' fill function. The event handlers read a combo box's item data or a check box's state, then
' toggle Visible, Enabled or Checked on other controls or tabs, or set a description text; an item
' data value with no matching Case leaves every control as it was.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches only append, while SetItemData addresses items by position starting at 0, so
    ''' the combo box must be empty when this is called; if it already held items, the tags would
    ''' land on the old entries. The non-solar branch adds 50 entries and the solar branch 6. Each
    ''' caption is taken from VB_Konstante.EE2024_Erzeuger at the index that is stored as its item
    ''' data.
    ''' </summary>
    Public Function Auswahl_Erzeuger_EE2024_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox, ByVal Solar As Boolean)

        Select Case Solar
            Case False
                ' Positions 0 to 39 carry item data equal to their own position, so within this
                ' range SelectedIndex and GetItemData agree.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(1))
                SetItemData(Steuerelement, 1, 1)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(2))
                SetItemData(Steuerelement, 2, 2)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(3))
                SetItemData(Steuerelement, 3, 3)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(4))
                SetItemData(Steuerelement, 4, 4)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(5))
                SetItemData(Steuerelement, 5, 5)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(6))
                SetItemData(Steuerelement, 6, 6)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(7))
                SetItemData(Steuerelement, 7, 7)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(8))
                SetItemData(Steuerelement, 8, 8)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(9))
                SetItemData(Steuerelement, 9, 9)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(10))
                SetItemData(Steuerelement, 10, 10)

                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(11))
                SetItemData(Steuerelement, 11, 11)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(12))
                SetItemData(Steuerelement, 12, 12)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(13))
                SetItemData(Steuerelement, 13, 13)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(14))
                SetItemData(Steuerelement, 14, 14)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(15))
                SetItemData(Steuerelement, 15, 15)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(16))
                SetItemData(Steuerelement, 16, 16)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(17))
                SetItemData(Steuerelement, 17, 17)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(18))
                SetItemData(Steuerelement, 18, 18)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(19))
                SetItemData(Steuerelement, 19, 19)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(20))
                SetItemData(Steuerelement, 20, 20)

                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(21))
                SetItemData(Steuerelement, 21, 21)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(22))
                SetItemData(Steuerelement, 22, 22)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(23))
                SetItemData(Steuerelement, 23, 23)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(24))
                SetItemData(Steuerelement, 24, 24)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(25))
                SetItemData(Steuerelement, 25, 25)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(26))
                SetItemData(Steuerelement, 26, 26)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(27))
                SetItemData(Steuerelement, 27, 27)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(28))
                SetItemData(Steuerelement, 28, 28)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(29))
                SetItemData(Steuerelement, 29, 29)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(30))
                SetItemData(Steuerelement, 30, 30)

                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(31))
                SetItemData(Steuerelement, 31, 31)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(32))
                SetItemData(Steuerelement, 32, 32)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(33))
                SetItemData(Steuerelement, 33, 33)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(34))
                SetItemData(Steuerelement, 34, 34)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(35))
                SetItemData(Steuerelement, 35, 35)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(36))
                SetItemData(Steuerelement, 36, 36)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(37))
                SetItemData(Steuerelement, 37, 37)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(38))
                SetItemData(Steuerelement, 38, 38)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(39))
                SetItemData(Steuerelement, 39, 39)

                ' From here on, position and item data differ: table indices 40 and 42 are
                ' skipped, so position 40 holds 41 and each later position p holds p + 2, up to
                ' position 49 holding 51. Indices 40 and 42 are offered only in the solar list
                ' below.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(41))
                SetItemData(Steuerelement, 40, 41)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(43))
                SetItemData(Steuerelement, 41, 43)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(44))
                SetItemData(Steuerelement, 42, 44)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(45))
                SetItemData(Steuerelement, 43, 45)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(46))
                SetItemData(Steuerelement, 44, 46)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(47))
                SetItemData(Steuerelement, 45, 47)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(48))
                SetItemData(Steuerelement, 46, 48)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(49))
                SetItemData(Steuerelement, 47, 49)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(50))
                SetItemData(Steuerelement, 48, 50)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(51))
                SetItemData(Steuerelement, 49, 51)

            Case True
                ' Six entries: index 0, the indices 40 and 42 that the non-solar list leaves out,
                ' and 49 to 51, which both lists share. After position 0, no position here equals
                ' its item data; for example position 3 carries 49, the same tag that position 47
                ' carries in the non-solar list.
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(40))
                SetItemData(Steuerelement, 1, 40)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(42))
                SetItemData(Steuerelement, 2, 42)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(49))
                SetItemData(Steuerelement, 3, 49)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(50))
                SetItemData(Steuerelement, 4, 50)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Erzeuger(51))
                SetItemData(Steuerelement, 5, 51)
        End Select
    End Function
    ''' <summary>
    ''' Unlike the generator list, every entry's item data equals its position: the non-solar list
    ''' holds table indices 0 to 14 and the solar list only 0 and 1. As above, the combo box must
    ''' start empty for these tags to match the new items.
    ''' </summary>
    Public Function Auswahl_Energietraeger_EE2024_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox, ByVal Solar As Boolean)

        Select Case Solar
            Case False

                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(1))
                SetItemData(Steuerelement, 1, 1)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(2))
                SetItemData(Steuerelement, 2, 2)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(3))
                SetItemData(Steuerelement, 3, 3)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(4))
                SetItemData(Steuerelement, 4, 4)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(5))
                SetItemData(Steuerelement, 5, 5)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(6))
                SetItemData(Steuerelement, 6, 6)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(7))
                SetItemData(Steuerelement, 7, 7)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(8))
                SetItemData(Steuerelement, 8, 8)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(9))
                SetItemData(Steuerelement, 9, 9)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(10))
                SetItemData(Steuerelement, 10, 10)

                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(11))
                SetItemData(Steuerelement, 11, 11)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(12))
                SetItemData(Steuerelement, 12, 12)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(13))
                SetItemData(Steuerelement, 13, 13)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(14))
                SetItemData(Steuerelement, 14, 14)

            ' The solar list keeps only the first two carriers, tagged 0 and 1 just as in the
            ' non-solar list, so a tag of 0 or 1 selects the same caption in either list.
            Case True
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(0))
                SetItemData(Steuerelement, 0, 0)
                Steuerelement.Items.Add(VB_Konstante.EE2024_Energietraeger(1))
                SetItemData(Steuerelement, 1, 1)

        End Select

    End Function
    ''' <summary>
    ''' Captions are literal strings rather than VB_Konstante entries. In the non-solar list item
    ''' data is position plus one, giving 1 to 5; for example position 2 carries 3. The solar list
    ''' has one entry tagged 0, so tag 0 can only come from the solar list.
    ''' </summary>
    Public Function Auswahl_Zuordnung_EE2024_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox, ByVal Solar As Boolean)

        Select Case Solar
            Case False
                Steuerelement.Items.Add("Kessel/KWK (Q_outg,EE-Brennstoff)")
                SetItemData(Steuerelement, 0, 1)
                Steuerelement.Items.Add("Elektrische Wärmepumpe (Q_outg,WP)")
                SetItemData(Steuerelement, 1, 2)
                Steuerelement.Items.Add("Feste Biomasse (Q_outg,Bio)")
                SetItemData(Steuerelement, 2, 3)
                Steuerelement.Items.Add("Wärmenetz (Q_outg,Wärmenetz)")
                SetItemData(Steuerelement, 3, 4)
                Steuerelement.Items.Add("Stromdirektheizung (Q_outg,Strom)")
                SetItemData(Steuerelement, 4, 5)

            Case True
                Steuerelement.Items.Add("Solaranlage (Q_sol")
                SetItemData(Steuerelement, 0, 0)
        End Select

    End Function

    ''' <summary>
    ''' Each of item data 0 to 3 shows exactly one of the three construction-year boxes and hides
    ''' the other two: box 1 serves types 0 and 1, box 2 type 2 and box 3 type 3.
    ''' Auswahl_Speicher_Aufstellung is enabled in all four cases. A box that is hidden keeps
    ''' whatever Enabled state it had.
    ''' </summary>
    Private Sub Auswahl_Speicher_Typ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Speicher_Typ.SelectedIndexChanged
        Select Case GetItemData(Auswahl_Speicher_Typ, Auswahl_Speicher_Typ.SelectedIndex)
            Case 0
                Auswahl_Speicher_Baujahr_1.Visible = True
                Auswahl_Speicher_Baujahr_1.Enabled = True
                Auswahl_Speicher_Baujahr_2.Visible = False
                Auswahl_Speicher_Baujahr_3.Visible = False
                Auswahl_Speicher_Aufstellung.Enabled = True
                Auswahl_Speicher_Elektrospeichertyp.Enabled = False
            ' Type 1 shows box 1 but disables it. It hides boxes 2 and 3.
            Case 1
                Auswahl_Speicher_Baujahr_1.Visible = True
                Auswahl_Speicher_Baujahr_1.Enabled = False
                Auswahl_Speicher_Baujahr_2.Visible = False
                Auswahl_Speicher_Baujahr_3.Visible = False
                Auswahl_Speicher_Aufstellung.Enabled = True
                Auswahl_Speicher_Elektrospeichertyp.Enabled = False
            ' Only type 2 enables the electric-storage type selector; every other case disables it
            ' again, so switching away from 2 greys it out without clearing its last selection.
            Case 2
                Auswahl_Speicher_Baujahr_1.Visible = False
                Auswahl_Speicher_Baujahr_2.Visible = True
                Auswahl_Speicher_Baujahr_2.Enabled = True
                Auswahl_Speicher_Baujahr_3.Visible = False
                Auswahl_Speicher_Aufstellung.Enabled = True
                Auswahl_Speicher_Elektrospeichertyp.Enabled = True
            Case 3
                Auswahl_Speicher_Baujahr_1.Visible = False
                Auswahl_Speicher_Baujahr_2.Visible = False
                Auswahl_Speicher_Baujahr_3.Visible = True
                Auswahl_Speicher_Baujahr_3.Enabled = True
                Auswahl_Speicher_Aufstellung.Enabled = True
                Auswahl_Speicher_Elektrospeichertyp.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' The Speicherung tab, looked up by its key, follows the check box exactly; hiding it does not
    ''' reset any control on that tab, so their values stay as they were.
    ''' </summary>
    Private Sub Check_Speicher_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Speicher_vorhanden.CheckedChanged
        If Check_Speicher_vorhanden.Checked = True Then
            UltraTabControl.Tabs("Speicherung").Visible = True
        Else
            UltraTabControl.Tabs("Speicherung").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Unchecking both disables and clears Check_Erneuerbare_Energie_Aktiv_1, so it cannot stay
    ''' ticked while the Solar tab is hidden; checking again only re-enables it, and it stays
    ''' unticked until the user ticks it.
    ''' </summary>
    Private Sub Check_Solaranlage_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Solaranlage_vorhanden.CheckedChanged
        If Check_Solaranlage_vorhanden.Checked = True Then
            UltraTabControl.Tabs("Solar").Visible = True
            Check_Erneuerbare_Energie_Aktiv_1.Enabled = True
        Else
            UltraTabControl.Tabs("Solar").Visible = False
            Check_Erneuerbare_Energie_Aktiv_1.Enabled = False
            Check_Erneuerbare_Energie_Aktiv_1.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Item data 0 and 2 share the central setup and 1 selects the decentral one. The two cases are
    ''' mirror images: each control enabled or shown in one is disabled or hidden in the other. As a
    ''' result, exactly one of Auswahl_Gruppe_Berechnung and Auswahl_Gruppe_Dezentral_Berechnung is
    ''' visible after either case.
    ''' </summary>
    Private Sub Auswahl_Art_Berechnung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Art_Berechnung.SelectedIndexChanged
        Select Case GetItemData(Auswahl_Art_Berechnung, Auswahl_Art_Berechnung.SelectedIndex)
            Case 0, 2
                Auswahl_Zirkulation.Enabled = True
                Auswahl_Zirkulationspumpe.Enabled = True
                Auswahl_Verteilleitungen.Enabled = True
                Auswahl_Strangleitungen.Enabled = True
                Auswahl_Leitungsverlegung.Enabled = True
                Label_Gruppe_Verteilung.Visible = True
                Auswahl_Gruppe_Berechnung.Visible = True
                Label_Gruppe_Dezentral_Verteilung.Visible = False
                Auswahl_Gruppe_Dezentral_Berechnung.Visible = False
                Label_Gruppe_Dezentral_Typ.Enabled = False
                Auswahl_Gruppe_Dezentral_Typ.Enabled = False
                Check_Dezentral_Regelung.Enabled = False
            Case 1
                Auswahl_Zirkulation.Enabled = False
                Auswahl_Zirkulationspumpe.Enabled = False
                Auswahl_Verteilleitungen.Enabled = False
                Auswahl_Strangleitungen.Enabled = False
                Auswahl_Leitungsverlegung.Enabled = False
                Label_Gruppe_Verteilung.Visible = False
                Auswahl_Gruppe_Berechnung.Visible = False
                Label_Gruppe_Dezentral_Verteilung.Visible = True
                Auswahl_Gruppe_Dezentral_Berechnung.Visible = True
                Label_Gruppe_Dezentral_Typ.Enabled = True
                Auswahl_Gruppe_Dezentral_Typ.Enabled = True
                Check_Dezentral_Regelung.Enabled = True
        End Select
    End Sub
    Private Sub Auswahl_Referenzanlage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Referenzanlage.SelectedIndexChanged

        ' Item data is held as Single and compared numerically against the Case values 1 and 2, so
        ' any other tag, including 0, leaves the description text unchanged.
        Dim Auswahl As Single = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

        ' Text is only set when VB_Version.Typ is 6; for any other value, and for
        ' Energiegesetzgebung values outside 5, 6, 8, 10, 12 and 14, the handler does nothing.
        ' Values 5 and 6 use the first pair of settings and the even values 8 to 14 use the second
        ' pair. Each setting passes through MySprache before it is shown.
        Select Case VB_Version.Typ

            Case Is = 6
                Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    Case 5, 6
                        Select Case Auswahl
                            Case 1
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Warmwasser_1_2009)
                            Case 2
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Warmwasser_2_2009)
                        End Select

                    Case 8, 10, 12, 14
                        Select Case Auswahl
                            Case 1
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Warmwasser_1_2020)
                            Case 2
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Warmwasser_2_2020)
                        End Select
                End Select
        End Select
    End Sub
    Private Sub Auswahl_Solar_Anlagentyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Solar_Anlagentyp.SelectedIndexChanged
        Dim Auswahl As Single

        ' Tag 0 shows Frame_Solaranlage_1 and tag 1 hides it; any other tag keeps its current
        ' visibility.
        Auswahl = GetItemData(Auswahl_Solar_Anlagentyp, Auswahl_Solar_Anlagentyp.SelectedIndex)
        Select Case Auswahl
            Case 0
                Frame_Solaranlage_1.Visible = True
            Case 1
                Frame_Solaranlage_1.Visible = False
        End Select

    End Sub
    ''' <summary>
    ''' The label and value field are enabled together, so the manual collector area can only be
    ''' edited while the override is ticked; disabling the field does not clear the entered value.
    ''' </summary>
    Private Sub Check_Solar_Manuell_Kollektorflaeche_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Solar_Manuell_Kollektorflaeche.CheckedChanged
        If Check_Solar_Manuell_Kollektorflaeche.Checked = True Then
            Label_Solar_Manuell_Kollektorflaeche.Enabled = True
            Wert_Solar_Manuell_Kollektorflaeche.Enabled = True
        Else
            Label_Solar_Manuell_Kollektorflaeche.Enabled = False
            Wert_Solar_Manuell_Kollektorflaeche.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The same pattern applies to the standby part of the storage volume: the label and field
    ''' follow the check box, and the field keeps its value while disabled.
    ''' </summary>
    Private Sub Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.CheckedChanged
        If Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Checked = True Then
            Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Enabled = True
            Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Enabled = True
        Else
            Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Enabled = False
            Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The same pattern applies to the solar part of the storage volume; the three manual-override
    ''' handlers are independent, so each field depends only on its own check box.
    ''' </summary>
    Private Sub Check_Solar_Manuell_Speichervolumen_Solarteil_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Solar_Manuell_Speichervolumen_Solarteil.CheckedChanged
        If Check_Solar_Manuell_Speichervolumen_Solarteil.Checked = True Then
            Label_Solar_Manuell_Speichervolumen_Solarteil.Enabled = True
            Wert_Solar_Manuell_Speichervolumen_Solarteil.Enabled = True
        Else
            Label_Solar_Manuell_Speichervolumen_Solarteil.Enabled = False
            Wert_Solar_Manuell_Speichervolumen_Solarteil.Enabled = False
        End If
    End Sub
End Class
