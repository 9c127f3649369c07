Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form_Projekt_18599_NWB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form-Designer generierter Code"
    Public Sub New(ByVal Typ As Single)
        MyBase.New()

        'Wird vom Windows Form-Designer benötigt.
        InitializeComponent()
        Ausdrucktyp = Typ


        Me.Text = MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen) & " - EnEV"
        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)


        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
        SetItemData(Combo_Anlass, 0, 0)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
        SetItemData(Combo_Anlass, 1, 1)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2))
        SetItemData(Combo_Anlass, 2, 2)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3))
        SetItemData(Combo_Anlass, 3, 3)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4))
        SetItemData(Combo_Anlass, 4, 4)

        Dim i As Single = 0
        Combo_Gebaeudetyp_NWB.Visible = True
        Combo_Gebaeudetyp_NWB.Items.Clear()
        Combo_Gebaeudetyp_NWB.DropDownHeight = 480
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1100))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1100)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1200))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1200)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1201))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1201)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1300))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1300)
        Combo_Gebaeudetyp_NWB.SelectedIndex = CInt(i)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1301))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1301)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1311))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1311)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1320))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1320)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1340))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1340)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1350))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 1350)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2100))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2100)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2200))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2200)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2210))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2210)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2211))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2211)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2220))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2220)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2230))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2230)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2240))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2240)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2250))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2250)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2300))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2300)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2400))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 2400)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3000))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 3000)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3200))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 3200)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4100))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 4100)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4101))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 4101)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4200))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 4200)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4300))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 4300)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4400))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 4400)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4500))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 4500)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_5000))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 5000)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_5100))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 5100)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_5200))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 5200)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_5300))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 5300)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_6300))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 6300)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_7000))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 7000)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_7001))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 7001)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_7700))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 7700)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_8000))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 8000)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_9100))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 9100)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_9120))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 9120)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_9130))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 9130)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_9140))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 9140)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_9150))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 9150)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_9600))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 9600)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_11))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 11)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_12))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 12)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_13))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 13)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_14))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 14)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_15))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 15)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_21))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 21)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_22))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 22)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_23))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 23)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_31))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 31)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_32))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 32)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_33))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 33)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_34))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 34)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_51))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 51)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_52))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 52)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_53))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 53)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_54))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 54)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_55))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 55)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_61))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 61)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_62))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 62)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_63))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 63)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_64))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 64)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_65))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 65)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_66))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 66)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_67))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 67)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_71))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 71)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_72))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 72)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_73))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 73)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_74))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 74)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_81))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 81)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_82))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 82)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_83))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 83)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_84))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 84)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_85))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 85)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_86))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 86)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_91))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 91)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_92))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 92)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_93))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 93)
        i += 1
        Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_frei))
        SetItemData(Combo_Gebaeudetyp_NWB, CInt(i), 0)

        Combo_Anbaugrad.Items.Add("freistehend")
        SetItemData(Combo_Anbaugrad, 0, 0)
        Combo_Anbaugrad.Items.Add("einseitig angebaut")
        SetItemData(Combo_Anbaugrad, 1, 1)
        Combo_Anbaugrad.Items.Add("zweiseitig angebaut")
        SetItemData(Combo_Anbaugrad, 2, 2)
        Combo_Anbaugrad.Items.Add("Nichtwohnteil gemischt genutztes Gebäude")
        SetItemData(Combo_Anbaugrad, 3, 3)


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

    End Sub '(new)

#End Region
End Class
