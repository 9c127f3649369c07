' Fills and labels the energy certificate dialog for residential buildings. The constructor
' records the print type, sets the window title for type 4108 or 18599, and applies the look from
' VB_Version.Optik. It then loads every selection list and caption. Each combo entry is appended
' with Items.Add and then tagged through the VB6 compatibility SetItemData with a number equal to
' its position, so the stored value and the list index coincide. Auswahl_Bauteil_fuellen and
' Auswahl_Massnahme_fuellen supply the shared lists for the ten modernisation rows, and both must
' run on empty combo boxes for those numbers to line up.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typ selects the variant and is kept in Ausdrucktyp before anything else, so the title switch
    ''' below and any later code reading that field see the same value. InitializeComponent must
    ''' come first because every statement after it touches designer-created controls.
    ''' </summary>
    Sub New(ByVal Typ As Single)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Ausdrucktyp = Typ

        ' Only 4108 and 18599 change the title; any other value leaves the caption set by the
        ' designer. Both titles share the same prefix and differ only in the bracketed suffix, so
        ' Typ 18599 appends the text looked up from Beschriftung_Wohnbau_18599.
        Select Case Ausdrucktyp

            Case 4108
                Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - EnEV - [" & MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"

            Case 18599
                Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - EnEV - [" & MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"

        End Select

        ' Styling is applied to the form and to Group_Energieausweis before the lists are filled;
        ' the order does not affect the list entries themselves.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)

        '#################################################################################################################################################################################


        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
        ' SetItemData(combo, index, value) attaches value to the item at that index, so it must
        ' follow the Add that created the item. Here the first Add lands at index 0 only if
        ' Combo_Anlass started empty, because this box is not cleared first.
        SetItemData(Combo_Anlass, 0, 0)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
        SetItemData(Combo_Anlass, 1, 1)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2))
        SetItemData(Combo_Anlass, 2, 2)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3))
        SetItemData(Combo_Anlass, 3, 3)

        ' The building type box is shown unconditionally here, overriding whatever visibility the
        ' designer gave it.
        Combo_Gebaeudetyp.Visible = True

        Combo_Gebaeudetyp.Items.Add("Einfamilienhaus")
        SetItemData(Combo_Gebaeudetyp, 0, 0)
        Combo_Gebaeudetyp.Items.Add("Zweifamilienhaus")
        SetItemData(Combo_Gebaeudetyp, 1, 1)
        Combo_Gebaeudetyp.Items.Add("Mehrfamilienhaus")
        SetItemData(Combo_Gebaeudetyp, 2, 2)
        Combo_Gebaeudetyp.Items.Add("Wohnteil gemischt genutztes Gebäude")
        SetItemData(Combo_Gebaeudetyp, 3, 3)
        Combo_Gebaeudetyp.Items.Add("Sonstiges")
        SetItemData(Combo_Gebaeudetyp, 4, 4)

        ' Only the building type and attachment boxes get a default selection in this constructor.
        ' The remaining lists keep whatever selection they had, so code reading them must handle
        ' the case of no selection.
        Combo_Gebaeudetyp.SelectedIndex = 0

        Combo_Anbaugrad.Items.Add("freistehend")
        SetItemData(Combo_Anbaugrad, 0, 0)
        Combo_Anbaugrad.Items.Add("einseitig angebaut")
        SetItemData(Combo_Anbaugrad, 1, 1)
        Combo_Anbaugrad.Items.Add("zweiseitig angebaut")
        SetItemData(Combo_Anbaugrad, 2, 2)

        Combo_Anbaugrad.SelectedIndex = 0

        ' The sixteen states are listed alphabetically and tagged 0 to 15 by position, so a stored
        ' number such as 9 means the tenth entry, Nordrhein-Westfalen. Reordering this list would
        ' change the meaning of any values saved from it.
        Combo_Bundesland.Items.Add("Baden-Württemberg")
        SetItemData(Combo_Bundesland, 0, 0)
        Combo_Bundesland.Items.Add("Bayern")
        SetItemData(Combo_Bundesland, 1, 1)
        Combo_Bundesland.Items.Add("Berlin")
        SetItemData(Combo_Bundesland, 2, 2)
        Combo_Bundesland.Items.Add("Brandenburg")
        SetItemData(Combo_Bundesland, 3, 3)
        Combo_Bundesland.Items.Add("Bremen")
        SetItemData(Combo_Bundesland, 4, 4)
        Combo_Bundesland.Items.Add("Hamburg")
        SetItemData(Combo_Bundesland, 5, 5)
        Combo_Bundesland.Items.Add("Hessen")
        SetItemData(Combo_Bundesland, 6, 6)
        Combo_Bundesland.Items.Add("Mecklenburg-Vorpommern")
        SetItemData(Combo_Bundesland, 7, 7)
        Combo_Bundesland.Items.Add("Niedersachsen")
        SetItemData(Combo_Bundesland, 8, 8)
        Combo_Bundesland.Items.Add("Nordrhein-Westfalen")
        SetItemData(Combo_Bundesland, 9, 9)
        Combo_Bundesland.Items.Add("Rheinland-Pfalz")
        SetItemData(Combo_Bundesland, 10, 10)
        Combo_Bundesland.Items.Add("Saarland")
        SetItemData(Combo_Bundesland, 11, 11)
        Combo_Bundesland.Items.Add("Sachsen")
        SetItemData(Combo_Bundesland, 12, 12)
        Combo_Bundesland.Items.Add("Sachsen-Anhalt")
        SetItemData(Combo_Bundesland, 13, 13)
        Combo_Bundesland.Items.Add("Schleswig-Holstein")
        SetItemData(Combo_Bundesland, 14, 14)
        Combo_Bundesland.Items.Add("Thüringen")
        SetItemData(Combo_Bundesland, 15, 15)

        ' Eleven age bands are tagged 0 to 10. The same list is built again for the plant below,
        ' so both boxes map a given number to the same period; for example, 7 means 1995...2002 in
        ' either box.
        Combo_Altersklasse_Gebaeude.Items.Add("bis 1918")
        SetItemData(Combo_Altersklasse_Gebaeude, 0, 0)
        Combo_Altersklasse_Gebaeude.Items.Add("1919...1948")
        SetItemData(Combo_Altersklasse_Gebaeude, 1, 1)
        Combo_Altersklasse_Gebaeude.Items.Add("1949...1957")
        SetItemData(Combo_Altersklasse_Gebaeude, 2, 2)
        Combo_Altersklasse_Gebaeude.Items.Add("1958...1968")
        SetItemData(Combo_Altersklasse_Gebaeude, 3, 3)
        Combo_Altersklasse_Gebaeude.Items.Add("1969...1978")
        SetItemData(Combo_Altersklasse_Gebaeude, 4, 4)
        Combo_Altersklasse_Gebaeude.Items.Add("1979...1982")
        SetItemData(Combo_Altersklasse_Gebaeude, 5, 5)
        Combo_Altersklasse_Gebaeude.Items.Add("1983...1994")
        SetItemData(Combo_Altersklasse_Gebaeude, 6, 6)
        Combo_Altersklasse_Gebaeude.Items.Add("1995...2002")
        SetItemData(Combo_Altersklasse_Gebaeude, 7, 7)
        Combo_Altersklasse_Gebaeude.Items.Add("2003...2007")
        SetItemData(Combo_Altersklasse_Gebaeude, 8, 8)
        Combo_Altersklasse_Gebaeude.Items.Add("2008...2015")
        SetItemData(Combo_Altersklasse_Gebaeude, 9, 9)
        Combo_Altersklasse_Gebaeude.Items.Add("ab 2016")
        SetItemData(Combo_Altersklasse_Gebaeude, 10, 10)

        Combo_Altersklasse_Anlage.Items.Add("bis 1918")
        SetItemData(Combo_Altersklasse_Anlage, 0, 0)
        Combo_Altersklasse_Anlage.Items.Add("1919...1948")
        SetItemData(Combo_Altersklasse_Anlage, 1, 1)
        Combo_Altersklasse_Anlage.Items.Add("1949...1957")
        SetItemData(Combo_Altersklasse_Anlage, 2, 2)
        Combo_Altersklasse_Anlage.Items.Add("1958...1968")
        SetItemData(Combo_Altersklasse_Anlage, 3, 3)
        Combo_Altersklasse_Anlage.Items.Add("1969...1978")
        SetItemData(Combo_Altersklasse_Anlage, 4, 4)
        Combo_Altersklasse_Anlage.Items.Add("1979...1982")
        SetItemData(Combo_Altersklasse_Anlage, 5, 5)
        Combo_Altersklasse_Anlage.Items.Add("1983...1994")
        SetItemData(Combo_Altersklasse_Anlage, 6, 6)
        Combo_Altersklasse_Anlage.Items.Add("1995...2002")
        SetItemData(Combo_Altersklasse_Anlage, 7, 7)
        Combo_Altersklasse_Anlage.Items.Add("2003...2007")
        SetItemData(Combo_Altersklasse_Anlage, 8, 8)
        Combo_Altersklasse_Anlage.Items.Add("2008...2015")
        SetItemData(Combo_Altersklasse_Anlage, 9, 9)
        Combo_Altersklasse_Anlage.Items.Add("ab 2016")
        SetItemData(Combo_Altersklasse_Anlage, 10, 10)

        ' Each of the ten modernisation rows gets an identical 32-entry component list. The return
        ' value is ignored because the helper is called only for its effect on the combo box.
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_1)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_2)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_3)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_4)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_5)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_6)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_7)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_8)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_9)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_10)

        ' The matching measure boxes for the same ten rows each receive the two measure kinds,
        ' tagged 0 and 1.
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_1)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_2)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_3)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_4)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_5)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_6)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_7)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_8)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_9)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_10)

        ' Clearing first guarantees the new entries start at index 0, so the SetItemData indices
        ' match even if the designer or an earlier fill left items behind. The ventilation concept
        ' box below is cleared for the same reason.
        Combo_Datenerhebung.Items.Clear()
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Eigentuemer))
        SetItemData(Combo_Datenerhebung, 0, 0)
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Aussteller))
        SetItemData(Combo_Datenerhebung, 1, 1)

        Combo_Lueftungskonzept.Items.Clear()
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_1))
        SetItemData(Combo_Lueftungskonzept, 0, 0)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_2))
        SetItemData(Combo_Lueftungskonzept, 1, 1)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_3))
        SetItemData(Combo_Lueftungskonzept, 2, 2)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_4))
        SetItemData(Combo_Lueftungskonzept, 3, 3)

        '#################################################################################################################################################################################

        Group_Energieausweis.Text = MySprache(My.Settings.Beschriftung_Energieausweis)
        ' Captions are resolved from settings keys through MySprache after the lists are built;
        ' nothing in the lists depends on them.
        Label_Registriernummer.Text = MySprache(My.Settings.Beschriftung_Registriernummer)
        Label_Anlass.Text = MySprache(My.Settings.Beschriftung_Anlass)
        Label_Datenerhebung.Text = MySprache(My.Settings.Beschriftung_Datenerhebung)
        Label_Ausstelldatum.Text = MySprache(My.Settings.Beschriftung_Ausstelldatum)
        Label_Gueltig_bis.Text = MySprache(My.Settings.Beschriftung_Gueltig_bis)
        Label_Erneuerbare_Energien.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Check_Sommerlicher_WS.Text = MySprache(My.Settings.Beschriftung_Sommerlicher_WS_eingehalten)
        Check_Weitere_Informationen.Text = MySprache(My.Settings.Beschriftung_Weitere_Informationen)

        ' These three captions are fixed German strings, unlike the surrounding captions, which go
        ' through MySprache with a settings key.
        Button_Vorschau_Energieausweis_erzeugen.Text = "Vorschau als PDF erzeugen"
        Button_Vorschau_Druckapplikation.Text = "Vorschau in Druckapplikation öffnen"
        Button_Energieausweis_erzeugen.Text = "Endgültigen Energieausweis erzeugen"

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)

        ' The OK button takes its caption from the Beschriftung_Speichern key rather than from an
        ' OK key.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    ''' <summary>
    ''' Appends 32 component entries to Steuerelement and tags each with its position, from 0 for no
    ''' measure up to 31 for the last entry. Because SetItemData is addressed by absolute index, the
    ''' combo must be empty on entry. With two existing items, the call after the first Add would
    ''' tag the first old item instead of the new one. The function assigns no result, so callers
    ''' receive Nothing.
    ''' </summary>
    Function Auswahl_Bauteil_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox) As Object
        Steuerelement.Items.Add("keine Maßnahme")
        SetItemData(Steuerelement, 0, 0)
        Steuerelement.Items.Add("Dach")
        SetItemData(Steuerelement, 1, 1)
        Steuerelement.Items.Add("oberste Geschossdecke")
        SetItemData(Steuerelement, 2, 2)
        Steuerelement.Items.Add("Abseiten")
        SetItemData(Steuerelement, 3, 3)
        Steuerelement.Items.Add("Gauben")
        SetItemData(Steuerelement, 4, 4)
        Steuerelement.Items.Add("Dachfenster")
        SetItemData(Steuerelement, 5, 5)
        Steuerelement.Items.Add("Außenwand gg. Außenluft")
        SetItemData(Steuerelement, 6, 6)
        Steuerelement.Items.Add("Fenster")
        SetItemData(Steuerelement, 7, 7)
        Steuerelement.Items.Add("Rollläden und -kästen")
        SetItemData(Steuerelement, 8, 8)
        Steuerelement.Items.Add("Eingangstür")
        SetItemData(Steuerelement, 9, 9)
        Steuerelement.Items.Add("Nebentür")
        SetItemData(Steuerelement, 10, 10)
        Steuerelement.Items.Add("Kellerdecke")
        SetItemData(Steuerelement, 11, 11)
        Steuerelement.Items.Add("Boden gg. Außenluft")
        SetItemData(Steuerelement, 12, 12)
        Steuerelement.Items.Add("Außenwand gg. Erdreich")
        SetItemData(Steuerelement, 13, 13)
        Steuerelement.Items.Add("Boden gegen Erdreich")
        SetItemData(Steuerelement, 14, 14)
        Steuerelement.Items.Add("Luftundichtigkeiten")
        SetItemData(Steuerelement, 15, 15)
        ' Entries from 16 onward cover building services rather than envelope components, and
        ' their tags continue the same running count without a gap.
        Steuerelement.Items.Add("Heizung")
        SetItemData(Steuerelement, 16, 16)
        Steuerelement.Items.Add("Wärmeerzeuger")
        SetItemData(Steuerelement, 17, 17)
        Steuerelement.Items.Add("Wärmeverteilung / -abgabe")
        SetItemData(Steuerelement, 18, 18)
        Steuerelement.Items.Add("Warmwasserbereitung")
        SetItemData(Steuerelement, 19, 19)
        Steuerelement.Items.Add("Lüftung")
        SetItemData(Steuerelement, 20, 20)
        Steuerelement.Items.Add("Lüftungskonzept")
        SetItemData(Steuerelement, 21, 21)
        Steuerelement.Items.Add("Lüftungsanlage")
        SetItemData(Steuerelement, 22, 22)
        Steuerelement.Items.Add("Luftverteilung / -abgabe")
        SetItemData(Steuerelement, 23, 23)
        Steuerelement.Items.Add("Kühlung")
        SetItemData(Steuerelement, 24, 24)
        Steuerelement.Items.Add("Kälteerzeugung")
        SetItemData(Steuerelement, 25, 25)
        Steuerelement.Items.Add("Kälteverteilung / -abgabe")
        SetItemData(Steuerelement, 26, 26)
        Steuerelement.Items.Add("Be-/Entfeuchtung")
        SetItemData(Steuerelement, 27, 27)
        Steuerelement.Items.Add("Beleuchtung")
        SetItemData(Steuerelement, 28, 28)
        Steuerelement.Items.Add("Anlagenregelung")
        SetItemData(Steuerelement, 29, 29)
        Steuerelement.Items.Add("Gebäudeautomation")
        SetItemData(Steuerelement, 30, 30)
        Steuerelement.Items.Add("Sonstiges")
        SetItemData(Steuerelement, 31, 31)
    End Function

    ''' <summary>
    ''' Fills a measure box with two entries, tagged 0 for a larger modernisation and 1 for a single
    ''' measure. Like the component helper, it relies on an empty combo and gives nothing back to
    ''' its callers.
    ''' </summary>
    Function Auswahl_Massnahme_fuellen(ByVal Steuerelement As System.Windows.Forms.ComboBox) As Object
        Steuerelement.Items.Add("größere Modernisierung")
        SetItemData(Steuerelement, 0, 0)
        Steuerelement.Items.Add("Einzelmaßnahme")
        SetItemData(Steuerelement, 1, 1)
    End Function

End Class
