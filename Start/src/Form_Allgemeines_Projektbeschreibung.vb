' Edits the general project description: project object data, owner, architect and specialist
' planner, shown on four tabs. The constructor applies the visual style from VB_Version.Optik,
' sets every caption through MySprache, fills the fixed combo lists and picks which postcode box
' is visible from the calculation mode. The Load handler then copies values from the shared
' VB_Allgemein.Projektadressen and VB_Allgemein.Energieausweis structures into the controls. It
' selects combo entries by matching the stored code against each item's data. The order matters:
' the combos must be filled in the constructor before Load searches them.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_Projektbeschreibung
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form-Designer generierter Code"

    ''' <summary>
    ''' Runs before Load, so everything Load relies on is prepared here: the combo lists, the
    ''' captions and the postcode box visibility.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        'Einstellungen für Design und Sprache setzen
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        ' These style calls need the controls that InitializeComponent creates, so they must stay
        ' after that call.
        Modul_Version.TabStyle(VB_Version.Optik, TabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Projekt)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Bauherr)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Architekt)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Fachplaner)
        Modul_Version.ToolTipDisplayStyle(VB_Version.Optik, UltraToolTipManager1)
        ' Tab positions 0 to 3 are taken as Projekt, Bauherr, Architekt and Fachplaner, in that
        ' order. The designer must supply at least four tabs in this sequence.
        TabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Projekt)
        TabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Bauherr)
        TabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Architekt)
        TabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Fachplaner)
        Group_Projekt.Text = MySprache(My.Settings.Beschriftung_Projekt)
        ' Each state gets item data equal to its list position, 0 to 15. Load finds the stored
        ' Objekt_Bundesland code by searching this item data, so a stored 9 selects
        ' "Nordrhein-Westfalen". Inserting or reordering entries changes which state an existing
        ' stored code points to.
        Combo_Bundesland.Items.Add("Baden-Württemberg") : SetItemData(Combo_Bundesland, 0, 0)
        Combo_Bundesland.Items.Add("Bayern") : SetItemData(Combo_Bundesland, 1, 1)
        Combo_Bundesland.Items.Add("Berlin") : SetItemData(Combo_Bundesland, 2, 2)
        Combo_Bundesland.Items.Add("Brandenburg") : SetItemData(Combo_Bundesland, 3, 3)
        Combo_Bundesland.Items.Add("Bremen") : SetItemData(Combo_Bundesland, 4, 4)
        Combo_Bundesland.Items.Add("Hamburg") : SetItemData(Combo_Bundesland, 5, 5)
        Combo_Bundesland.Items.Add("Hessen") : SetItemData(Combo_Bundesland, 6, 6)
        Combo_Bundesland.Items.Add("Mecklenburg-Vorpommern") : SetItemData(Combo_Bundesland, 7, 7)
        Combo_Bundesland.Items.Add("Niedersachsen") : SetItemData(Combo_Bundesland, 8, 8)
        Combo_Bundesland.Items.Add("Nordrhein-Westfalen") : SetItemData(Combo_Bundesland, 9, 9)
        Combo_Bundesland.Items.Add("Rheinland-Pfalz") : SetItemData(Combo_Bundesland, 10, 10)
        Combo_Bundesland.Items.Add("Saarland") : SetItemData(Combo_Bundesland, 11, 11)
        Combo_Bundesland.Items.Add("Sachsen") : SetItemData(Combo_Bundesland, 12, 12)
        Combo_Bundesland.Items.Add("Sachsen-Anhalt") : SetItemData(Combo_Bundesland, 13, 13)
        Combo_Bundesland.Items.Add("Schleswig-Holstein") : SetItemData(Combo_Bundesland, 14, 14)
        Combo_Bundesland.Items.Add("Thüringen") : SetItemData(Combo_Bundesland, 15, 15)
        ' The eleven building age classes are coded 0 to 10 by position. A stored
        ' Randbedingung_Altersklasse_Gebaeude of 6 selects "1983...1994", and 10 selects "ab
        ' 2016".
        Combo_Altersklasse_Gebaeude.Items.Add("bis 1918") : SetItemData(Combo_Altersklasse_Gebaeude, 0, 0)
        Combo_Altersklasse_Gebaeude.Items.Add("1919...1948") : SetItemData(Combo_Altersklasse_Gebaeude, 1, 1)
        Combo_Altersklasse_Gebaeude.Items.Add("1949...1957") : SetItemData(Combo_Altersklasse_Gebaeude, 2, 2)
        Combo_Altersklasse_Gebaeude.Items.Add("1958...1968") : SetItemData(Combo_Altersklasse_Gebaeude, 3, 3)
        Combo_Altersklasse_Gebaeude.Items.Add("1969...1978") : SetItemData(Combo_Altersklasse_Gebaeude, 4, 4)
        Combo_Altersklasse_Gebaeude.Items.Add("1979...1982") : SetItemData(Combo_Altersklasse_Gebaeude, 5, 5)
        Combo_Altersklasse_Gebaeude.Items.Add("1983...1994") : SetItemData(Combo_Altersklasse_Gebaeude, 6, 6)
        Combo_Altersklasse_Gebaeude.Items.Add("1995...2002") : SetItemData(Combo_Altersklasse_Gebaeude, 7, 7)
        Combo_Altersklasse_Gebaeude.Items.Add("2003...2007") : SetItemData(Combo_Altersklasse_Gebaeude, 8, 8)
        Combo_Altersklasse_Gebaeude.Items.Add("2008...2015") : SetItemData(Combo_Altersklasse_Gebaeude, 9, 9)
        Combo_Altersklasse_Gebaeude.Items.Add("ab 2016") : SetItemData(Combo_Altersklasse_Gebaeude, 10, 10)
        ' Same class list and codes as the building combo, filled separately so building and
        ' system can hold different selections. Any change to one list must be mirrored in the
        ' other.
        Combo_Altersklasse_Anlage.Items.Add("bis 1918") : SetItemData(Combo_Altersklasse_Anlage, 0, 0)
        Combo_Altersklasse_Anlage.Items.Add("1919...1948") : SetItemData(Combo_Altersklasse_Anlage, 1, 1)
        Combo_Altersklasse_Anlage.Items.Add("1949...1957") : SetItemData(Combo_Altersklasse_Anlage, 2, 2)
        Combo_Altersklasse_Anlage.Items.Add("1958...1968") : SetItemData(Combo_Altersklasse_Anlage, 3, 3)
        Combo_Altersklasse_Anlage.Items.Add("1969...1978") : SetItemData(Combo_Altersklasse_Anlage, 4, 4)
        Combo_Altersklasse_Anlage.Items.Add("1979...1982") : SetItemData(Combo_Altersklasse_Anlage, 5, 5)
        Combo_Altersklasse_Anlage.Items.Add("1983...1994") : SetItemData(Combo_Altersklasse_Anlage, 6, 6)
        Combo_Altersklasse_Anlage.Items.Add("1995...2002") : SetItemData(Combo_Altersklasse_Anlage, 7, 7)
        Combo_Altersklasse_Anlage.Items.Add("2003...2007") : SetItemData(Combo_Altersklasse_Anlage, 8, 8)
        Combo_Altersklasse_Anlage.Items.Add("2008...2015") : SetItemData(Combo_Altersklasse_Anlage, 9, 9)
        Combo_Altersklasse_Anlage.Items.Add("ab 2016") : SetItemData(Combo_Altersklasse_Anlage, 10, 10)
        ' Every label caption comes from a settings key passed through MySprache, so changing
        ' wording or language means editing settings, not this code.
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Registriernummer.Text = MySprache(My.Settings.Beschriftung_Registriernummer)
        Label_Bauvorhaben.Text = MySprache(My.Settings.Beschriftung_Bauvorhaben)
        Label_Kurzbezeichnung.Text = MySprache(My.Settings.Beschriftung_Kurzbezeichnung)
        Label_Bearbeiter.Text = MySprache(My.Settings.Beschriftung_Bearbeiter)
        Label_ProjektNr.Text = MySprache(My.Settings.Beschriftung_ProjektNr)
        Label_Datum_Erstellt.Text = MySprache(My.Settings.Beschriftung_Datum_Erstellt)
        Label_Datum_Bearbeitet.Text = MySprache(My.Settings.Beschriftung_Datum_Bearbeitet)
        Label_Strasse.Text = MySprache(My.Settings.Beschriftung_Strasse)
        Label_PLZ.Text = MySprache(My.Settings.Beschriftung_PLZ)
        Label_Ort.Text = MySprache(My.Settings.Beschriftung_Ort)
        Label_Gebaeudeteil.Text = MySprache(My.Settings.Beschriftung_Gebaeudeteil)
        Label_Gemarkung.Text = MySprache(My.Settings.Beschriftung_Gemarkung)
        Label_Flurstueck.Text = MySprache(My.Settings.Beschriftung_Flurstueck)
        Label_Bemerkung.Text = MySprache(My.Settings.Beschriftung_Bemerkung)
        Label_Baujahr_Gebaeude.Text = MySprache(My.Settings.Beschriftung_Baujahr_Gebaeude)
        Label_Baujahr_Anlage.Text = MySprache(My.Settings.Beschriftung_Baujahr_Anlage)
        Label_Baujahr_Klima.Text = MySprache(My.Settings.Beschriftung_Baujahr_Klima)
        Label_Anzahl_Wohneinheiten.Text = MySprache(My.Settings.Beschriftung_Anzahl_Wohneinheiten)
        Label_Ausstelldatum.Text = MySprache(My.Settings.Beschriftung_Ausstelldatum)
        Group_Bauherr.Text = MySprache(My.Settings.Beschriftung_Bauherr)
        ' The owner name labels use their own BH_ keys. The architect and planner name labels
        ' below share the generic Name_1 and Name_2 keys.
        Label_BH_Name_1.Text = MySprache(My.Settings.Beschriftung_BH_Name_1)
        Label_BH_Name_2.Text = MySprache(My.Settings.Beschriftung_BH_Name_2)
        ' Street, postcode, town, phone, fax and e-mail captions reuse the same keys across all
        ' three address groups.
        Label_BH_Strasse.Text = MySprache(My.Settings.Beschriftung_Strasse)
        Label_BH_PLZ.Text = MySprache(My.Settings.Beschriftung_PLZ)
        Label_BH_Ort.Text = MySprache(My.Settings.Beschriftung_Ort)
        Label_BH_Telefon.Text = MySprache(My.Settings.Beschriftung_Telefon)
        Label_BH_Fax.Text = MySprache(My.Settings.Beschriftung_Fax)
        Label_BH_EMail.Text = MySprache(My.Settings.Beschriftung_EMail)
        Group_Architekt.Text = MySprache(My.Settings.Beschriftung_Architekt)
        Label_A_Name_1.Text = MySprache(My.Settings.Beschriftung_Name_1)
        Label_A_Name_2.Text = MySprache(My.Settings.Beschriftung_Name_2)
        Label_A_Strasse.Text = MySprache(My.Settings.Beschriftung_Strasse)
        Label_A_PLZ.Text = MySprache(My.Settings.Beschriftung_PLZ)
        Label_A_Ort.Text = MySprache(My.Settings.Beschriftung_Ort)
        Label_A_Telefon.Text = MySprache(My.Settings.Beschriftung_Telefon)
        Label_A_Fax.Text = MySprache(My.Settings.Beschriftung_Fax)
        Label_A_EMail.Text = MySprache(My.Settings.Beschriftung_EMail)
        Group_Fachplaner.Text = MySprache(My.Settings.Beschriftung_Fachplaner)
        Label_F_Name_1.Text = MySprache(My.Settings.Beschriftung_Name_1)
        Label_F_Name_2.Text = MySprache(My.Settings.Beschriftung_Name_2)
        Label_F_Strasse.Text = MySprache(My.Settings.Beschriftung_Strasse)
        Label_F_PLZ.Text = MySprache(My.Settings.Beschriftung_PLZ)
        Label_F_Ort.Text = MySprache(My.Settings.Beschriftung_Ort)
        Label_F_Telefon.Text = MySprache(My.Settings.Beschriftung_Telefon)
        Label_F_Fax.Text = MySprache(My.Settings.Beschriftung_Fax)
        Label_F_EMail.Text = MySprache(My.Settings.Beschriftung_EMail)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button carries the "save" caption rather than an OK caption.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
        'Dann das REG Feld "Postleitzahl" anzeigen
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            ' Modes 0, 1, 3 and 4 show Text_PLZ, the object address postcode. Mode 2 shows
            ' Text_Postleitzahl, which Load fills from Energieausweis.Postleitzahl. Any other mode
            ' leaves both boxes at their designer visibility.
            Case 0, 1, 3, 4
                Text_PLZ.Visible = True
                Text_Postleitzahl.Visible = False
            Case 2
                Text_PLZ.Visible = False
                Text_Postleitzahl.Visible = True
        End Select
        ' Tooltips are set last, after all captions and visibility are in place.
        ToolTip_setzen()
    End Sub
#End Region

    ''' <summary>
    ''' Fires when the form is first shown, after the constructor has filled the combos. It only
    ''' reads the shared project structures into the controls.
    ''' </summary>
    Private Sub Form_Allgemeines_Projektbeschreibung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text_Bezeichnung.Text = VB_Allgemein.Projektadressen.Bezeichnung
        Text_Registriernummer.Text = VB_Allgemein.Energieausweis.Registriernummer
        Check_Registriernummer_im_Ausdruck.Checked = VB_Allgemein.Energieausweis.Registriernummer_drucken
        Text_Bauvorhaben.Text = VB_Allgemein.Projektadressen.Bauvorhaben
        Text_Kurzbezeichnung.Text = VB_Allgemein.Projektadressen.Kurzbezeichnung
        Text_ProjektNr.Text = VB_Allgemein.Projektadressen.ProjektNr
        Text_Bearbeiter.Text = VB_Allgemein.Projektadressen.Bearbeiter
        Text_Datum_Erstellt.Text = VB_Allgemein.Projektadressen.Datum_Erstellt
        Text_Datum_Bearbeitet.Text = VB_Allgemein.Projektadressen.Datum_Bearbeitet
        Text_Strasse.Text = VB_Allgemein.Projektadressen.Objekt_Strasse
        Text_Hausnummer.Text = VB_Allgemein.Projektadressen.Objekt_Hausnummer
        Text_PLZ.Text = VB_Allgemein.Projektadressen.Objekt_PLZ
        ' Both postcode boxes are filled whatever the mode, so the hidden box still holds its
        ' stored value.
        Text_Postleitzahl.Text = VB_Allgemein.Energieausweis.Postleitzahl
        Text_Ort.Text = VB_Allgemein.Projektadressen.Objekt_Ort
        ' i is a Single. It serves as the list index for GetItemData and is implicitly converted
        ' when assigned to SelectedIndex.
        Dim i As Single
        ' The loop does not stop at a match, so if several items shared a code the last one would
        ' win. If no item matches, the selection stays at the combo's initial state, with no entry
        ' chosen.
        For i = 0 To Combo_Bundesland.Items.Count - 1
            If GetItemData(Combo_Bundesland, i) = VB_Allgemein.Projektadressen.Objekt_Bundesland Then Combo_Bundesland.SelectedIndex = i
        Next i
        Text_Gebaeudeteil.Text = VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil
        Text_Gemarkung.Text = VB_Allgemein.Projektadressen.Objekt_Gemarkung
        Text_Flurstueck.Text = VB_Allgemein.Projektadressen.Objekt_Flurstueck
        Text_Bemerkung.Text = VB_Allgemein.Projektadressen.Objekt_Bemerkung
        CheckStart.Checked = VB_Allgemein.Projektadressen.Objekt_Bemerkung_Start
        ' The three year fields are free text boxes, independent of the age class combos below.
        ' Nothing here checks that a year agrees with its class.
        Text_Baujahr_Gebaeude.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude
        Text_Baujahr_Anlage.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage
        Text_Baujahr_Klima.Text = VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Klima
        For i = 0 To Combo_Altersklasse_Gebaeude.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Gebaeude, i) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude Then Combo_Altersklasse_Gebaeude.SelectedIndex = i
        Next i
        For i = 0 To Combo_Altersklasse_Anlage.Items.Count - 1
            If GetItemData(Combo_Altersklasse_Anlage, i) = VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage Then Combo_Altersklasse_Anlage.SelectedIndex = i
        Next i
        ' FormatNumber with 0 decimals rounds to a whole number and applies regional digit
        ' grouping. For example, 12.6 shows as "13".
        Text_Anzahl_Wohneinheiten.Text = FormatNumber(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0)
        ' The date picker raises an exception if the stored date lies outside its MinDate to
        ' MaxDate range.
        DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
        ' Owner fields map to the Eigentuemer_ members of Projektadressen.
        Text_BH_Name_1.Text = VB_Allgemein.Projektadressen.Eigentuemer_Name_1
        Text_BH_Name_2.Text = VB_Allgemein.Projektadressen.Eigentuemer_Name_2
        Text_BH_Strasse.Text = VB_Allgemein.Projektadressen.Eigentuemer_Strasse
        Text_BH_PLZ.Text = VB_Allgemein.Projektadressen.Eigentuemer_PLZ
        Text_BH_Ort.Text = VB_Allgemein.Projektadressen.Eigentuemer_Ort
        Text_BH_Telefon.Text = VB_Allgemein.Projektadressen.Eigentuemer_Telefon
        Text_BH_Fax.Text = VB_Allgemein.Projektadressen.Eigentuemer_Fax
        Text_BH_EMail.Text = VB_Allgemein.Projektadressen.Eigentuemer_Email
        Text_A_Name_1.Text = VB_Allgemein.Projektadressen.Architekt_Name_1
        Text_A_Name_2.Text = VB_Allgemein.Projektadressen.Architekt_Name_2
        Text_A_Strasse.Text = VB_Allgemein.Projektadressen.Architekt_Strasse
        Text_A_PLZ.Text = VB_Allgemein.Projektadressen.Architekt_PLZ
        Text_A_Ort.Text = VB_Allgemein.Projektadressen.Architekt_Ort
        Text_A_Telefon.Text = VB_Allgemein.Projektadressen.Architekt_Telefon
        Text_A_Fax.Text = VB_Allgemein.Projektadressen.Architekt_Fax
        Text_A_EMail.Text = VB_Allgemein.Projektadressen.Architekt_Email
        ' Only the first specialist planner set (Fachplaner_1_) is shown and edited on this form.
        Text_F_Name_1.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Name_1
        Text_F_Name_2.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Name_2
        Text_F_Strasse.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Strasse
        Text_F_PLZ.Text = VB_Allgemein.Projektadressen.Fachplaner_1_PLZ
        Text_F_Ort.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Ort
        Text_F_Telefon.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Telefon
        Text_F_Fax.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Fax
        Text_F_EMail.Text = VB_Allgemein.Projektadressen.Fachplaner_1_Email
    End Sub

    ''' <summary>
    ''' Closes without copying any control values back into VB_Allgemein, so edits made in the
    ''' dialog are discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

End Class
