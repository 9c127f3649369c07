' Sets up the energy-certificate dialog from the calculation type passed in (4108 or 18599) and
' the project's Energiegesetz code. The constructor first chooses the window caption and a year
' code kept in VB_GEG, and for two 4108 codes it disables certificate generation. It then fills
' every selection list with fixed entries whose item data equal their position. VB_GEG decides
' which extra list entries are added and which tabs are visible, so the caption switch must run
' before the list filling and the tab switch.
Option Strict Off
Option Explicit On

Imports combit.ListLabel27
Imports combit.ListLabel27.DataProviders
Imports Infragistics.Win

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Year code derived in the constructor from Ausdrucktyp and Energiegesetz. It stays 0 when no
    ''' case matches, for example type 4108 with code 8, or any type other than 4108 or 18599. With
    ''' 0, the five-entry building-type list is used, the 2020-only EE entry is left out, and the
    ''' "EE_bis_2023" tab is shown because 0 falls under Case Is &lt;= 2023.
    ''' </summary>
    Dim VB_GEG As Integer = 0

    Public Sub New(ByVal Typ As Single)
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Set after InitializeComponent, so the buttons and combo boxes touched below already
        ' exist when the caption and button states are changed.
        Ausdrucktyp = Typ


        ' The 4108 branch accepts only the odd codes 7, 9, 11 and 13, and the 18599 branch accepts
        ' only the even codes 8, 10, 12 and 14. A code from the other family leaves the designer
        ' caption in place and VB_GEG at 0.
        Select Case Ausdrucktyp

            Case 4108
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    ' Worked case: Energiegesetz 9 gives the caption "<Energieausweis erzeugen> -
                    ' GEG 2023 - [<Wohnbau 4108>]" and VB_GEG = 2023, which later adds building
                    ' types 5 and 6 and shows the "EE_bis_2023" tab.
                    Case 7
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2020 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"
                        VB_GEG = 2020
                    Case 9
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2023 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"
                        VB_GEG = 2023
                    ' For code 11 the modal message box appears during construction, before the
                    ' form is displayed. Both generate buttons are then disabled, but Button_OK
                    ' stays enabled, so input can still be saved.
                    Case 11
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2024 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"
                        VB_GEG = 2024
                        MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", MsgBoxStyle.Information, "Fehlermeldung")
                        Button_Vorschau_Energieausweis_erzeugen.Enabled = False
                        Button_Energieausweis_erzeugen.Enabled = False
                    ' Same behaviour as code 11; only the caption ("GModG 2026") and VB_GEG = 2026
                    ' differ, and 2026 later hides both EE tabs.
                    Case 13
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GModG 2026 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"
                        VB_GEG = 2026
                        MsgBox("Für eine Berechnung nach DIN V 4108-6/DIN V 4701-10, darf ab dem 01.01.2024 kein Energieausweis mehr erstellt werden.", MsgBoxStyle.Information, "Fehlermeldung")
                        Button_Vorschau_Energieausweis_erzeugen.Enabled = False
                        Button_Energieausweis_erzeugen.Enabled = False
                End Select

            ' The 18599 path never shows a message and never disables the generate buttons,
            ' whatever the code.
            Case 18599
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 8
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2020 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"
                        VB_GEG = 2020
                    Case 10
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2023 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"
                        VB_GEG = 2023
                    Case 12
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2024 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"
                        VB_GEG = 2024
                    Case 14
                        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GModG 2026 - [" & MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"
                        VB_GEG = 2026

                End Select

        End Select

        ' Form colour and group-box style follow VB_Version.Optik and are applied before the lists
        ' are filled.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)

        ' Item data for each entry equals its position (0 to 3), so code that reads item data gets
        ' the same number as the index. SetItemData must follow its Add, because it addresses an
        ' item that already exists. No default selection is set for this list.
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
        VB6.SetItemData(Combo_Anlass, 0, 0)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
        VB6.SetItemData(Combo_Anlass, 1, 1)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2))
        VB6.SetItemData(Combo_Anlass, 2, 2)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3))
        VB6.SetItemData(Combo_Anlass, 3, 3)


        Combo_Gebaeudetyp.Visible = True
        Combo_Gebaeudetyp.Items.Add("Einfamilienhaus")
        VB6.SetItemData(Combo_Gebaeudetyp, 0, 0)
        Combo_Gebaeudetyp.Items.Add("Zweifamilienhaus")
        VB6.SetItemData(Combo_Gebaeudetyp, 1, 1)
        Combo_Gebaeudetyp.Items.Add("Mehrfamilienhaus")
        VB6.SetItemData(Combo_Gebaeudetyp, 2, 2)
        Combo_Gebaeudetyp.Items.Add("Wohnteil gemischt genutztes Gebäude")
        VB6.SetItemData(Combo_Gebaeudetyp, 3, 3)
        Combo_Gebaeudetyp.Items.Add("Sonstiges")
        VB6.SetItemData(Combo_Gebaeudetyp, 4, 4)

        ' Building types 5 and 6 are added only for 2023, 2024 and 2026. For 2020 or 0 the list
        ' ends at index 4, so a stored value of 5 or 6 has no matching entry there.
        Select Case VB_GEG
            Case 2023, 2024, 2026
                Combo_Gebaeudetyp.Items.Add("Beidseitig angebautes Gebäude")
                VB6.SetItemData(Combo_Gebaeudetyp, 5, 5)
                Combo_Gebaeudetyp.Items.Add("Einseitig angebautes Gebäude")
                VB6.SetItemData(Combo_Gebaeudetyp, 6, 6)

        End Select

        ' The default is set after the conditional additions, so "Einfamilienhaus" (index 0) is
        ' preselected whatever the list length.
        Combo_Gebaeudetyp.SelectedIndex = 0

        ' Two entries with item data 0 and 1; index 0 ("Ganzes Gebäude") is preselected.
        Combo_Gebaudeteil.Items.Add("Ganzes Gebäude")
        VB6.SetItemData(Combo_Gebaudeteil, 0, 0)
        Combo_Gebaudeteil.Items.Add("Teil des Wohngebäudes")
        VB6.SetItemData(Combo_Gebaudeteil, 1, 1)
        Combo_Gebaudeteil.SelectedIndex = 0

        ' Three degrees of attachment with item data 0 to 2; the default is freestanding (index
        ' 0).
        Combo_Anbaugrad.Items.Add("freistehend")
        VB6.SetItemData(Combo_Anbaugrad, 0, 0)
        Combo_Anbaugrad.Items.Add("einseitig angebaut")
        VB6.SetItemData(Combo_Anbaugrad, 1, 1)
        Combo_Anbaugrad.Items.Add("zweiseitig angebaut")
        VB6.SetItemData(Combo_Anbaugrad, 2, 2)

        Combo_Anbaugrad.SelectedIndex = 0

        ' The sixteen federal states in alphabetical order, with item data 0 to 15 equal to the
        ' index. No default selection is made.
        Combo_Bundesland.Items.Add("Baden-Württemberg")
        VB6.SetItemData(Combo_Bundesland, 0, 0)
        Combo_Bundesland.Items.Add("Bayern")
        VB6.SetItemData(Combo_Bundesland, 1, 1)
        Combo_Bundesland.Items.Add("Berlin")
        VB6.SetItemData(Combo_Bundesland, 2, 2)
        Combo_Bundesland.Items.Add("Brandenburg")
        VB6.SetItemData(Combo_Bundesland, 3, 3)
        Combo_Bundesland.Items.Add("Bremen")
        VB6.SetItemData(Combo_Bundesland, 4, 4)
        Combo_Bundesland.Items.Add("Hamburg")
        VB6.SetItemData(Combo_Bundesland, 5, 5)
        Combo_Bundesland.Items.Add("Hessen")
        VB6.SetItemData(Combo_Bundesland, 6, 6)
        Combo_Bundesland.Items.Add("Mecklenburg-Vorpommern")
        VB6.SetItemData(Combo_Bundesland, 7, 7)
        Combo_Bundesland.Items.Add("Niedersachsen")
        VB6.SetItemData(Combo_Bundesland, 8, 8)
        Combo_Bundesland.Items.Add("Nordrhein-Westfalen")
        VB6.SetItemData(Combo_Bundesland, 9, 9)
        Combo_Bundesland.Items.Add("Rheinland-Pfalz")
        VB6.SetItemData(Combo_Bundesland, 10, 10)
        Combo_Bundesland.Items.Add("Saarland")
        VB6.SetItemData(Combo_Bundesland, 11, 11)
        Combo_Bundesland.Items.Add("Sachsen")
        VB6.SetItemData(Combo_Bundesland, 12, 12)
        Combo_Bundesland.Items.Add("Sachsen-Anhalt")
        VB6.SetItemData(Combo_Bundesland, 13, 13)
        Combo_Bundesland.Items.Add("Schleswig-Holstein")
        VB6.SetItemData(Combo_Bundesland, 14, 14)
        Combo_Bundesland.Items.Add("Thüringen")
        VB6.SetItemData(Combo_Bundesland, 15, 15)

        ' Eleven age classes, index 0 ("bis 1918") to 10 ("ab 2017"). The plant list below has
        ' identical entries in the same order, so an index means the same age range in both lists.
        Combo_Altersklasse_Gebaeude.Items.Add("bis 1918")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 0, 0)
        Combo_Altersklasse_Gebaeude.Items.Add("1919...1948")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 1, 1)
        Combo_Altersklasse_Gebaeude.Items.Add("1949...1957")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 2, 2)
        Combo_Altersklasse_Gebaeude.Items.Add("1958...1968")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 3, 3)
        Combo_Altersklasse_Gebaeude.Items.Add("1969...1978")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 4, 4)
        Combo_Altersklasse_Gebaeude.Items.Add("1979...1983")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 5, 5)
        Combo_Altersklasse_Gebaeude.Items.Add("1984...1994")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 6, 6)
        Combo_Altersklasse_Gebaeude.Items.Add("1995...2002")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 7, 7)
        Combo_Altersklasse_Gebaeude.Items.Add("2003...2009")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 8, 8)
        Combo_Altersklasse_Gebaeude.Items.Add("2010...2016")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 9, 9)
        Combo_Altersklasse_Gebaeude.Items.Add("ab 2017")
        VB6.SetItemData(Combo_Altersklasse_Gebaeude, 10, 10)

        ' Same eleven entries as the building age list, filled separately, with no default
        ' selection in either.
        Combo_Altersklasse_Anlage.Items.Add("bis 1918")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 0, 0)
        Combo_Altersklasse_Anlage.Items.Add("1919...1948")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 1, 1)
        Combo_Altersklasse_Anlage.Items.Add("1949...1957")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 2, 2)
        Combo_Altersklasse_Anlage.Items.Add("1958...1968")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 3, 3)
        Combo_Altersklasse_Anlage.Items.Add("1969...1978")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 4, 4)
        Combo_Altersklasse_Anlage.Items.Add("1979...1983")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 5, 5)
        Combo_Altersklasse_Anlage.Items.Add("1984...1994")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 6, 6)
        Combo_Altersklasse_Anlage.Items.Add("1995...2002")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 7, 7)
        Combo_Altersklasse_Anlage.Items.Add("2003...2009")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 8, 8)
        Combo_Altersklasse_Anlage.Items.Add("2010...2016")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 9, 9)
        Combo_Altersklasse_Anlage.Items.Add("ab 2017")
        VB6.SetItemData(Combo_Altersklasse_Anlage, 10, 10)


        ' Each of the ten modernisation rows is filled by passing its building-component control
        ' to the same helper.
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

        ' Each of the ten measure controls is likewise filled by passing it to one shared helper.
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

        ' Only this list and the ventilation list are cleared before filling. The other lists are
        ' appended to, so their item data match their positions only if they start empty.
        Combo_Datenerhebung.Items.Clear()
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Eigentuemer))
        VB6.SetItemData(Combo_Datenerhebung, 0, 0)
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Aussteller))
        VB6.SetItemData(Combo_Datenerhebung, 1, 1)

        ' Four ventilation concepts with item data 0 to 3, with captions taken through MySprache.
        ' No default selection is made.
        Combo_Lueftungskonzept.Items.Clear()
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_1))
        VB6.SetItemData(Combo_Lueftungskonzept, 0, 0)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_2))
        VB6.SetItemData(Combo_Lueftungskonzept, 1, 1)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_3))
        VB6.SetItemData(Combo_Lueftungskonzept, 2, 2)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_4))
        VB6.SetItemData(Combo_Lueftungskonzept, 3, 3)

        ' Three air-conditioning categories with item data 0 to 2 and fixed German text. No
        ' default selection is made.
        Combo_Klimaanlage.Items.Add("Klimaanlage größer als 12 kW ohne Gebäudeautomation (inspektionspflichtig)")
        VB6.SetItemData(Combo_Klimaanlage, 0, 0)
        Combo_Klimaanlage.Items.Add("Klimaanlage größer als 12 kW mit Gebäudeautomation (inspektionspflichtig)")
        VB6.SetItemData(Combo_Klimaanlage, 1, 1)
        Combo_Klimaanlage.Items.Add("Klimaanlage größer als 70 kW, nach DIN SPEC 15240 zu bewerten.")
        VB6.SetItemData(Combo_Klimaanlage, 2, 2)

        ' Twelve base entries, index 0 ("keine Auswahl") to 11. Index 12 ("Maßnahmen zur
        ' Einsparung von Energie") is added only when VB_GEG is 2020. With 2023, 2024, 2026 or 0
        ' the list ends at 11.
        Combo_EE_Art_1.Items.Add("keine Auswahl")
        VB6.SetItemData(Combo_EE_Art_1, 0, 0)
        Combo_EE_Art_1.Items.Add("solarthermische Anlagen")
        VB6.SetItemData(Combo_EE_Art_1, 1, 1)
        Combo_EE_Art_1.Items.Add("Strom aus erneuerbaren Energien")
        VB6.SetItemData(Combo_EE_Art_1, 2, 2)
        Combo_EE_Art_1.Items.Add("Geothermie oder Umweltwärme")
        VB6.SetItemData(Combo_EE_Art_1, 3, 3)
        Combo_EE_Art_1.Items.Add("feste Biomasse")
        VB6.SetItemData(Combo_EE_Art_1, 4, 4)
        Combo_EE_Art_1.Items.Add("flüssige Biomasse")
        VB6.SetItemData(Combo_EE_Art_1, 5, 5)
        Combo_EE_Art_1.Items.Add("gasförmige Biomasse")
        VB6.SetItemData(Combo_EE_Art_1, 6, 6)
        Combo_EE_Art_1.Items.Add("Kälte aus erneuerbaren Energien")
        VB6.SetItemData(Combo_EE_Art_1, 7, 7)
        Combo_EE_Art_1.Items.Add("Abwärme")
        VB6.SetItemData(Combo_EE_Art_1, 8, 8)
        Combo_EE_Art_1.Items.Add("Kraft-Wärme-Kopplung hocheff. KWK-Anlage")
        VB6.SetItemData(Combo_EE_Art_1, 9, 9)
        Combo_EE_Art_1.Items.Add("Kraft-Wärme-Kopplung Brennstoffzellenh.")
        VB6.SetItemData(Combo_EE_Art_1, 10, 10)
        Combo_EE_Art_1.Items.Add("Fernwärme oder Fernkälte")
        VB6.SetItemData(Combo_EE_Art_1, 11, 11)
        Select Case VB_GEG
            Case 2020
                Combo_EE_Art_1.Items.Add("Maßnahmen zur Einsparung von Energie")
                VB6.SetItemData(Combo_EE_Art_1, 12, 12)

        End Select


        ' Preselects "keine Auswahl" at index 0, which exists for every VB_GEG value.
        Combo_EE_Art_1.SelectedIndex = 0

        ' Second renewable-energy list with exactly the same entries and the same 2020-only
        ' addition as the first. A change to one list must be repeated here to keep the indices
        ' aligned.
        Combo_EE_Art_2.Items.Add("keine Auswahl")
        VB6.SetItemData(Combo_EE_Art_2, 0, 0)
        Combo_EE_Art_2.Items.Add("solarthermische Anlagen")
        VB6.SetItemData(Combo_EE_Art_2, 1, 1)
        Combo_EE_Art_2.Items.Add("Strom aus erneuerbaren Energien")
        VB6.SetItemData(Combo_EE_Art_2, 2, 2)
        Combo_EE_Art_2.Items.Add("Geothermie oder Umweltwärme")
        VB6.SetItemData(Combo_EE_Art_2, 3, 3)
        Combo_EE_Art_2.Items.Add("feste Biomasse")
        VB6.SetItemData(Combo_EE_Art_2, 4, 4)
        Combo_EE_Art_2.Items.Add("flüssige Biomasse")
        VB6.SetItemData(Combo_EE_Art_2, 5, 5)
        Combo_EE_Art_2.Items.Add("gasförmige Biomasse")
        VB6.SetItemData(Combo_EE_Art_2, 6, 6)
        Combo_EE_Art_2.Items.Add("Kälte aus erneuerbaren Energien")
        VB6.SetItemData(Combo_EE_Art_2, 7, 7)
        Combo_EE_Art_2.Items.Add("Abwärme")
        VB6.SetItemData(Combo_EE_Art_2, 8, 8)
        Combo_EE_Art_2.Items.Add("Kraft-Wärme-Kopplung hocheff. KWK-Anlage")
        VB6.SetItemData(Combo_EE_Art_2, 9, 9)
        Combo_EE_Art_2.Items.Add("Kraft-Wärme-Kopplung Brennstoffzellenh.")
        VB6.SetItemData(Combo_EE_Art_2, 10, 10)
        Combo_EE_Art_2.Items.Add("Fernwärme oder Fernkälte")
        VB6.SetItemData(Combo_EE_Art_2, 11, 11)
        Select Case VB_GEG
            Case 2020
                Combo_EE_Art_2.Items.Add("Maßnahmen zur Einsparung von Energie")
                VB6.SetItemData(Combo_EE_Art_2, 12, 12)

        End Select


        Combo_EE_Art_2.SelectedIndex = 0

        ' Captions of the group box, labels, check boxes and buttons come from language-resolved
        ' settings keys through MySprache, not from fixed text.
        Group_Energieausweis.Text = MySprache(My.Settings.Beschriftung_Energieausweis)
        Label_Registriernummer.Text = MySprache(My.Settings.Beschriftung_Registriernummer)
        Label_Anlass.Text = MySprache(My.Settings.Beschriftung_Anlass)
        Label_Datenerhebung.Text = MySprache(My.Settings.Beschriftung_Datenerhebung)
        Label_Ausstelldatum.Text = MySprache(My.Settings.Beschriftung_Ausstelldatum)
        Label_Gueltig_bis.Text = MySprache(My.Settings.Beschriftung_Gueltig_bis)
        Label_Erneuerbare_Energien.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Check_Sommerlicher_WS.Text = MySprache(My.Settings.Beschriftung_Sommerlicher_WS_eingehalten)
        Check_Weitere_Informationen.Text = MySprache(My.Settings.Beschriftung_Weitere_Informationen)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' Case Is <= 2023 covers 2020, 2023 and the unmatched value 0, and shows only
        ' "EE_bis_2023". Example: VB_GEG = 2024 shows only "EE_ab_2024", and 2026 matches neither
        ' earlier case and hides both EE tabs.
        Select Case VB_GEG
            Case Is <= 2023
                TabControl.Tabs("EE_bis_2023").Visible = True
                TabControl.Tabs("EE_ab_2024").Visible = False

            Case 2024
                TabControl.Tabs("EE_bis_2023").Visible = False
                TabControl.Tabs("EE_ab_2024").Visible = True

            Case 2026
                TabControl.Tabs("EE_bis_2023").Visible = False
                TabControl.Tabs("EE_ab_2024").Visible = False
        End Select

        ' Hidden unconditionally, after the version-dependent switch, so this tab is never visible
        ' when the dialog opens.
        TabControl.Tabs("Energieausweis_bis_2024").Visible = False

    End Sub

End Class
