Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTabControl
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Law edition year that drives the title, the extra renewables entry and the tab choice. It
    ''' stays 0 when Energiegesetzgebung holds any code other than 8, 10, 12 or 14.
    ''' </summary>
    Private VB_GEG As Integer = 0

    ''' <summary>
    ''' Builds the whole dialog in the constructor: the title by edition, every choice list with its
    ''' ItemData values, the captions and the tab visibility. Typ is handed on to Ausdrucktyp
    ''' unchanged.
    ''' </summary>
    Sub New(ByVal Typ As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Ausdrucktyp = Typ
        ' This has to run before the renewables lists and the tab setup further down, because both
        ' branch on VB_GEG. Codes 8, 10, 12 and 14 map to 2020, 2023, 2024 and 2025. With any
        ' other code the title keeps its designer text and VB_GEG stays 0.
        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            ' Each case sets the window title and VB_GEG together. A new edition needs both lines,
            ' and its year also decides the renewables tab at the end: any year of 2024 or later
            ' shows the newer tab.
            Case 8
                ' The title is the MySprache result for Beschriftung_Energieausweis_erzeugen
                ' followed by a fixed suffix. For example, a caption C becomes "C - GEG 2020".
                Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2020"
                VB_GEG = 2020

            ' 2023 is not 2020, so this edition gets no thirteenth renewables entry. It still
            ' takes the older tab branch at the end, because 2023 satisfies Is <= 2023.
            Case 10
                Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2023"
                VB_GEG = 2023

            ' 2024 is the first year that takes the EE_ab_2024 branch at the end.
            Case 12
                Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2024"
                VB_GEG = 2024

            ' 2025 also satisfies Is >= 2024, so it shows the same tab as 2024. Like 2023 and
            ' 2024, it gets only the twelve shared renewables entries.
            Case 14
                Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - GEG 2025"
                VB_GEG = 2025

        End Select

        ' The form and Group_Energieausweis below both receive VB_Version.Optik, so both are
        ' styled from the same value.
        FormHintergrundFarbe(VB_Version.Optik, Me)

        ' This call must come after InitializeComponent, because that call creates
        ' Group_Energieausweis.
        GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)

        ' Each SetItemData call addresses the row that was just added, so the Add must come first.
        ' Here the stored value equals the row index, 0 to 4.
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
        ' Index and value are both 0, so for this list ItemData and SelectedIndex give the same
        ' number. This constructor sets no selection for Combo_Anlass.
        SetItemData(Combo_Anlass, 0, 0)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
        SetItemData(Combo_Anlass, 1, 1)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2))
        SetItemData(Combo_Anlass, 2, 2)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3))
        SetItemData(Combo_Anlass, 3, 3)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4))
        ' This is the fifth and last row. A sixth entry would follow the same pattern: Add, then
        ' SetItemData(Combo_Anlass, 5, 5).
        SetItemData(Combo_Anlass, 4, 4)

        ' Row counter passed as the SetItemData index. Each building type is stored one higher
        ' than its row, so row 0 holds 1 and row 51 holds 52.
        Dim zeile As Single = 0

        ' The control is made visible here, whatever Visible value the designer gave it.
        Combo_Gebaeudetyp_NWB.Visible = True
        ' The list is cleared before filling so it never carries duplicates. Most other lists
        ' below are only appended to.
        Combo_Gebaeudetyp_NWB.Items.Clear()
        ' 15 * 32 gives 480 pixels for the open drop-down.
        Combo_Gebaeudetyp_NWB.DropDownHeight = 15 * 32
        ' This is the first building type: row 0 stores value 1. In general, a stored type value v
        ' sits at row v - 1. For example, value 30 is at row 29.
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_1))
        ' zeile is a Single, and SetItemData takes an integer index, so each call converts it.
        ' Every count reached here, 0 to 51, is a whole number, so the conversion is exact.
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 1)
        ' The counter is advanced after each Add/SetItemData pair, so it always names the next
        ' row. Skipping one increment would write the next value onto the previous row and leave
        ' the newly added row without its own value.
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_2))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 2)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_3))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 3)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_4))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 4)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_5))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 5)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_6))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 6)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_7))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 7)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_8))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 8)
        zeile += 1
        ' Caption number, stored value and row stay aligned throughout.
        ' Beschriftung_Gebaeudetyp_2020_9 is row 8 with value 9.
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_9))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 9)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_10))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 10)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_11))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 11)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_12))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 12)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_13))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 13)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_14))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 14)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_15))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 15)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_16))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 16)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_17))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 17)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_18))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 18)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_19))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 19)
        zeile += 1
        ' Halfway example: Beschriftung_Gebaeudetyp_2020_20 lands at row 19 with value 20, because
        ' zeile has been incremented nineteen times by now.
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_20))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 20)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_21))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 21)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_22))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 22)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_23))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 23)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_24))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 24)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_25))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 25)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_26))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 26)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_27))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 27)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_28))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 28)
        zeile += 1
        ' Inserting an entry anywhere in this sequence shifts the row of every later type by one.
        ' The stored values do not shift, because they are written explicitly and not taken from
        ' zeile.
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_29))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 29)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_30))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 30)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_31))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 31)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_32))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 32)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_33))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 33)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_34))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 34)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_35))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 35)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_36))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 36)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_37))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 37)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_38))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 38)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_39))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 39)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_40))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 40)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_41))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 41)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_42))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 42)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_43))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 43)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_44))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 44)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_45))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 45)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_46))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 46)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_47))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 47)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_48))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 48)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_49))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 49)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_50))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 50)
        zeile += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_51))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 51)
        zeile += 1
        ' This is the last of 52 rows: zeile is 51 here and the value is 52.
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_52))
        SetItemData(Combo_Gebaeudetyp_NWB, zeile, 52)
        ' After this increment, zeile equals the row count, 52. No later line of the constructor
        ' reads it.
        zeile += 1

        ' The list must already be filled, since index 0 on an empty ComboBox throws. The change
        ' from -1 to 0 also raises SelectedIndexChanged while the constructor is still running.
        Combo_Gebaeudetyp_NWB.SelectedIndex = 0

        ' The part-of-building entry is stored as 2, not 1. Code must read the ItemData rather
        ' than the row index.
        Combo_Gebaudeteil.Items.Add("Ganzes Gebäude")
        ' The whole building uses row 0 and value 0.
        SetItemData(Combo_Gebaudeteil, 0, 0)
        Combo_Gebaudeteil.Items.Add("Teil des Nichtwohngebäudes")
        ' Row 1 stores value 2. With this constructor's data, a value of 1 matches no row of this
        ' list.
        SetItemData(Combo_Gebaudeteil, 1, 2)

        ' Defaults to the whole-building row. The assignment must follow both Adds, because index
        ' 0 needs at least one row.
        Combo_Gebaudeteil.SelectedIndex = 0

        ' Values equal the row index, 0 to 3. These texts, like the states and age classes below,
        ' are fixed German and are not passed through MySprache.
        Combo_Anbaugrad.Items.Add("freistehend")
        ' Four fixed rows with values 0 to 3. This constructor sets no default for this list or
        ' for the state list.
        SetItemData(Combo_Anbaugrad, 0, 0)
        Combo_Anbaugrad.Items.Add("einseitig angebaut")
        SetItemData(Combo_Anbaugrad, 1, 1)
        Combo_Anbaugrad.Items.Add("zweiseitig angebaut")
        SetItemData(Combo_Anbaugrad, 2, 2)
        Combo_Anbaugrad.Items.Add("Nichtwohnteil gemischt genutztes Gebäude")
        SetItemData(Combo_Anbaugrad, 3, 3)

        ' Sixteen states in alphabetical order, stored as 0 to 15.
        Combo_Bundesland.Items.Add("Baden-Württemberg")
        ' Value 0 is Baden-Württemberg. A stored state code maps straight to its row. For example,
        ' 9 is Nordrhein-Westfalen and 12 is Sachsen.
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
        ' Thüringen closes the list at 15. Inserting a state in the middle would shift the code of
        ' every later state, because values follow row positions.
        SetItemData(Combo_Bundesland, 15, 15)

        ' Eleven age classes stored as 0 to 10. The installation list below repeats this one entry
        ' for entry, so both must change together.
        Combo_Altersklasse_Gebaeude.Items.Add("bis 1918")
        ' The classes are consecutive year spans with open ends: value 0 covers everything up to
        ' 1918, and value 10 covers everything from 2017 on.
        SetItemData(Combo_Altersklasse_Gebaeude, 0, 0)
        Combo_Altersklasse_Gebaeude.Items.Add("1919...1948")
        SetItemData(Combo_Altersklasse_Gebaeude, 1, 1)
        Combo_Altersklasse_Gebaeude.Items.Add("1949...1957")
        SetItemData(Combo_Altersklasse_Gebaeude, 2, 2)
        Combo_Altersklasse_Gebaeude.Items.Add("1958...1968")
        SetItemData(Combo_Altersklasse_Gebaeude, 3, 3)
        Combo_Altersklasse_Gebaeude.Items.Add("1969...1978")
        SetItemData(Combo_Altersklasse_Gebaeude, 4, 4)
        Combo_Altersklasse_Gebaeude.Items.Add("1979...1983")
        SetItemData(Combo_Altersklasse_Gebaeude, 5, 5)
        Combo_Altersklasse_Gebaeude.Items.Add("1984...1994")
        SetItemData(Combo_Altersklasse_Gebaeude, 6, 6)
        Combo_Altersklasse_Gebaeude.Items.Add("1995...2002")
        SetItemData(Combo_Altersklasse_Gebaeude, 7, 7)
        Combo_Altersklasse_Gebaeude.Items.Add("2003...2009")
        SetItemData(Combo_Altersklasse_Gebaeude, 8, 8)
        Combo_Altersklasse_Gebaeude.Items.Add("2010...2016")
        SetItemData(Combo_Altersklasse_Gebaeude, 9, 9)
        Combo_Altersklasse_Gebaeude.Items.Add("ab 2017")
        ' This is the last class. For a build year of 2012, the matching row is 9, the
        ' "2010...2016" entry, since 2012 lies in that span.
        SetItemData(Combo_Altersklasse_Gebaeude, 10, 10)

        ' This is a separate list for the installation age, with the same eleven classes. A
        ' building and its installation can therefore carry different classes, for example
        ' building at value 3 and installation at value 9.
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
        Combo_Altersklasse_Anlage.Items.Add("1979...1983")
        SetItemData(Combo_Altersklasse_Anlage, 5, 5)
        Combo_Altersklasse_Anlage.Items.Add("1984...1994")
        SetItemData(Combo_Altersklasse_Anlage, 6, 6)
        Combo_Altersklasse_Anlage.Items.Add("1995...2002")
        SetItemData(Combo_Altersklasse_Anlage, 7, 7)
        Combo_Altersklasse_Anlage.Items.Add("2003...2009")
        SetItemData(Combo_Altersklasse_Anlage, 8, 8)
        Combo_Altersklasse_Anlage.Items.Add("2010...2016")
        SetItemData(Combo_Altersklasse_Anlage, 9, 9)
        Combo_Altersklasse_Anlage.Items.Add("ab 2017")
        ' Like the building list, this one ends at value 10, and neither list gets a preselected
        ' row in this constructor.
        SetItemData(Combo_Altersklasse_Anlage, 10, 10)

        ' Each of the ten modernisation rows gets its own component list and, below, its own
        ' measure list.
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_1)
        ' Each row's component control is passed by itself, one call per row from 1 to 10. Adding
        ' an eleventh row would need its own call here.
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_2)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_3)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_4)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_5)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_6)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_7)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_8)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_9)
        Auswahl_Bauteil_fuellen(Auswahl_Modernisierung_Bauteil_10)

        ' The measure lists are filled after all ten component lists, in the same order, 1 to 10,
        ' with one call per control.
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_1)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_2)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_3)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_4)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_5)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_6)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_7)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_8)
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_9)
        ' This is the last of the ten measure calls. The data-collection and ventilation lists
        ' that follow do not depend on it.
        Auswahl_Massnahme_fuellen(Auswahl_Modernisierung_Massnahme_10)

        ' Cleared first. Stored values equal the row index.
        Combo_Datenerhebung.Items.Clear()
        ' Beschriftung_Eigentuemer takes value 0 and Beschriftung_Aussteller takes value 1.
        ' Because the list was cleared just before, these are its only two rows.
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Eigentuemer))
        SetItemData(Combo_Datenerhebung, 0, 0)
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Aussteller))
        SetItemData(Combo_Datenerhebung, 1, 1)

        ' Cleared like the data-collection list, so its four captions always sit at rows 0 to 3
        ' with values 0 to 3.
        Combo_Lueftungskonzept.Items.Clear()
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_1))
        SetItemData(Combo_Lueftungskonzept, 0, 0)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_2))
        SetItemData(Combo_Lueftungskonzept, 1, 1)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_3))
        SetItemData(Combo_Lueftungskonzept, 2, 2)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_4))
        ' This is the fourth and last ventilation entry. This constructor selects no default row
        ' for this list.
        SetItemData(Combo_Lueftungskonzept, 3, 3)

        ' Entries 0 to 11 are present for every edition, with value equal to row. Row 0, "keine
        ' Auswahl", is the default selected below.
        Combo_EE_Art_1.Items.Add("keine Auswahl")
        ' Value 0 stands for no renewable type chosen, not for the first real type. Solar thermal
        ' starts at value 1.
        SetItemData(Combo_EE_Art_1, 0, 0)
        Combo_EE_Art_1.Items.Add("solarthermische Anlagen")
        SetItemData(Combo_EE_Art_1, 1, 1)
        Combo_EE_Art_1.Items.Add("Strom aus erneuerbaren Energien")
        SetItemData(Combo_EE_Art_1, 2, 2)
        Combo_EE_Art_1.Items.Add("Geothermie oder Umweltwärme")
        SetItemData(Combo_EE_Art_1, 3, 3)
        Combo_EE_Art_1.Items.Add("feste Biomasse")
        SetItemData(Combo_EE_Art_1, 4, 4)
        Combo_EE_Art_1.Items.Add("flüssige Biomasse")
        SetItemData(Combo_EE_Art_1, 5, 5)
        Combo_EE_Art_1.Items.Add("gasförmige Biomasse")
        SetItemData(Combo_EE_Art_1, 6, 6)
        Combo_EE_Art_1.Items.Add("Kälte aus erneuerbaren Energien")
        SetItemData(Combo_EE_Art_1, 7, 7)
        Combo_EE_Art_1.Items.Add("Abwärme")
        SetItemData(Combo_EE_Art_1, 8, 8)
        Combo_EE_Art_1.Items.Add("Kraft-Wärme-Kopplung hocheff. KWK-Anlage")
        SetItemData(Combo_EE_Art_1, 9, 9)
        Combo_EE_Art_1.Items.Add("Kraft-Wärme-Kopplung Brennstoffzellenh.")
        SetItemData(Combo_EE_Art_1, 10, 10)
        Combo_EE_Art_1.Items.Add("Fernwärme oder Fernkälte")
        ' This is the last entry shared by all editions, at value 11. The list ends here with 12
        ' rows for 2023, 2024, 2025, and when VB_GEG is 0.
        SetItemData(Combo_EE_Art_1, 11, 11)
        ' 1.Region "GEGOption"
        Select Case VB_GEG
            ' Only 2020 appends a thirteenth row. A stored value of 12 therefore has no matching
            ' row in the list built for any other edition.
            Case 2020
                Combo_EE_Art_1.Items.Add("Maßnahmen zur Einsparung von Energie")
                ' Index 12 is correct only because exactly rows 0 to 11 were added above. If a
                ' shared entry is inserted, this index and value must move with it.
                SetItemData(Combo_EE_Art_1, 12, 12)
                ' Ende 1.Region "GEGOption"
        End Select

        ' Row 0 is "keine Auswahl". Setting it raises SelectedIndexChanged during construction.
        Combo_EE_Art_1.SelectedIndex = 0

        ' Must match Combo_EE_Art_1 in order, values and the entry that only 2020 adds.
        Combo_EE_Art_2.Items.Add("keine Auswahl")
        SetItemData(Combo_EE_Art_2, 0, 0)
        Combo_EE_Art_2.Items.Add("solarthermische Anlagen")
        SetItemData(Combo_EE_Art_2, 1, 1)
        Combo_EE_Art_2.Items.Add("Strom aus erneuerbaren Energien")
        SetItemData(Combo_EE_Art_2, 2, 2)
        Combo_EE_Art_2.Items.Add("Geothermie oder Umweltwärme")
        SetItemData(Combo_EE_Art_2, 3, 3)
        Combo_EE_Art_2.Items.Add("feste Biomasse")
        SetItemData(Combo_EE_Art_2, 4, 4)
        Combo_EE_Art_2.Items.Add("flüssige Biomasse")
        SetItemData(Combo_EE_Art_2, 5, 5)
        Combo_EE_Art_2.Items.Add("gasförmige Biomasse")
        SetItemData(Combo_EE_Art_2, 6, 6)
        Combo_EE_Art_2.Items.Add("Kälte aus erneuerbaren Energien")
        SetItemData(Combo_EE_Art_2, 7, 7)
        Combo_EE_Art_2.Items.Add("Abwärme")
        SetItemData(Combo_EE_Art_2, 8, 8)
        Combo_EE_Art_2.Items.Add("Kraft-Wärme-Kopplung hocheff. KWK-Anlage")
        SetItemData(Combo_EE_Art_2, 9, 9)
        Combo_EE_Art_2.Items.Add("Kraft-Wärme-Kopplung Brennstoffzellenh.")
        SetItemData(Combo_EE_Art_2, 10, 10)
        Combo_EE_Art_2.Items.Add("Fernwärme oder Fernkälte")
        SetItemData(Combo_EE_Art_2, 11, 11)

        ' 2.Region "GEGOption"
        Select Case VB_GEG
            ' This is appended after the twelve shared rows, again at index 12 with value 12, so
            ' both lists agree for 2020.
            Case 2020
                Combo_EE_Art_2.Items.Add("Maßnahmen zur Einsparung von Energie")
                SetItemData(Combo_EE_Art_2, 12, 12)
                ' ENDE 2.Region "GEGOption"
        End Select

        ' The default is set after the 2020 branch, so index 0 is valid whichever edition was
        ' matched.
        Combo_EE_Art_2.SelectedIndex = 0

        ' Unlike the renewables lists, no entry is preselected here.
        Combo_Klimaanlage.Items.Add("Klimaanlage größer als 12 kW ohne Gebäudeautomation (inspektionspflichtig)")
        ' There are three air-conditioning classes with values 0 to 2. The texts are fixed German,
        ' like most of the lists above.
        SetItemData(Combo_Klimaanlage, 0, 0)
        Combo_Klimaanlage.Items.Add("Klimaanlage größer als 12 kW mit Gebäudeautomation (inspektionspflichtig)")
        SetItemData(Combo_Klimaanlage, 1, 1)
        Combo_Klimaanlage.Items.Add("Klimaanlage größer als 70 kW, nach DIN SPEC 15240 zu bewerten.")
        SetItemData(Combo_Klimaanlage, 2, 2)

        ' From here on, every caption comes from a My.Settings key passed through MySprache, the
        ' same lookup used for the title.
        Group_Energieausweis.Text = MySprache(My.Settings.Beschriftung_Energieausweis)
        Label_Registriernummer.Text = MySprache(My.Settings.Beschriftung_Registriernummer)
        Label_Anlass.Text = MySprache(My.Settings.Beschriftung_Anlass)
        Label_Datenerhebung.Text = MySprache(My.Settings.Beschriftung_Datenerhebung)
        Label_Ausstelldatum.Text = MySprache(My.Settings.Beschriftung_Ausstelldatum)
        Label_Gueltig_bis.Text = MySprache(My.Settings.Beschriftung_Gueltig_bis)
        Label_Erneuerbare_Energien.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

        ' The check box and button texts use the same lookup. Button_OK shows the
        ' Beschriftung_Speichern caption rather than a separate OK text.
        Check_Sommerlicher_WS.Text = MySprache(My.Settings.Beschriftung_Sommerlicher_WS_eingehalten)
        Check_Weitere_Informationen.Text = MySprache(My.Settings.Beschriftung_Weitere_Informationen)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' Values up to 2023 show the older renewables tab and hide the newer one. This includes 0,
        ' when no edition matched. 2024 and 2025 do the reverse.
        Select Case VB_GEG
            ' Is <= 2023 is tested first, so 2020, 2023 and the fallback 0 all take this branch.
            Case Is <= 2023
                TabControl.Tabs("EE_bis_2023").Visible = True
                TabControl.Tabs("EE_ab_2024").Visible = False
            ' Every Integer is either <= 2023 or >= 2024, so one of the two branches always runs,
            ' and exactly one of the two EE tabs ends up visible.
            Case Is >= 2024
                TabControl.Tabs("EE_bis_2023").Visible = False
                TabControl.Tabs("EE_ab_2024").Visible = True
        End Select

        ' Hidden for every edition.
        TabControl.Tabs("Energieausweis_bis_2024").Visible = False

    End Sub


End Class
