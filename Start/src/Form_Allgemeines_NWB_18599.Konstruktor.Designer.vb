Partial Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

    Sub New()
        MyBase.New()

        Laden_Fertig = False

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        Try

            Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)

            Call Modul_Version.TabStyle(VB_Version.Optik, TabControl)
            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Randbedingungen)
            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Klimazone)
            Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Primaerenergiefaktoren)
            Call Modul_Version.ToolTipDisplayStyle(VB_Version.Optik, UltraToolTipManager1)

            'Berechnungsart:
            '--------------------      
            Combo_Berechnungsart_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell))
            Compatibility.VB6.SetItemData(Combo_Berechnungsart_NWB, 0, 0)

            Combo_Berechnungsart_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell))
            Compatibility.VB6.SetItemData(Combo_Berechnungsart_NWB, 1, 1)
            Select Case VB_Version.fuer_welche_GEG
                Case Is >= 2023
                    Combo_Berechnungsart_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_5))
                    Compatibility.VB6.SetItemData(Combo_Berechnungsart_NWB, 2, 3) 'Infrastruktur öffentliche Gebäude
            End Select
            'EnEV:
            '--------------------      
            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Energieeinsparverordnung) + " 2014 - vom 16.10.2013")
            Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 0, 5)
            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Energieeinsparverordnung) + " 2016 - vom 16.10.2013")
            Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 1, 6)

            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2020 - vom 08.08.2020")
            Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 2, 8)

            Select Case VB_Version.fuer_welche_GEG
                Case 2023
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2023 - vom 08.07.2022")
                    Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 3, 10)
                Case 2024
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2023 - vom 08.07.2022")
                    Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 3, 10)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2024 - vom 16.10.2023")
                    Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 4, 12)
                Case 2026
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2023 - vom 08.07.2022")
                    Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 3, 10)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2024 - vom 16.10.2023")
                    Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 4, 12)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2025 - vom xx.xx.20xx")
                    Compatibility.VB6.SetItemData(Auswahl_Energieeinsparverordnung, 5, 14)
            End Select


            'Auswahl Förderbedingungen:
            '--------------------      
            Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_NWB_0)))
            Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 0, 0)
            Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_0)))
            Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 1, 1)

            Auswahl_Foerderbedingungen.SelectedIndex = 1

            Select Case VB_Version.fuer_welche_GEG
                Case 2023
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_1)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 2, 2)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_2)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 3, 3)

                    Auswahl_Foerderbedingungen.SelectedIndex = 3
                Case 2024
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_1)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 2, 2)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_2)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 3, 3)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_3)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 4, 4)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_4)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 5, 5)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_5)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 6, 6)

                    Auswahl_Foerderbedingungen.SelectedIndex = 6
                Case 2026
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_1)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 2, 2)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_2)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 3, 3)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_3)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 4, 4)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_4)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 5, 5)
                    Auswahl_Foerderbedingungen.Items.Add((MySprache(My.Settings.Beschriftung_BEG_NWB_Foerderbedingungen_5)))
                    Compatibility.VB6.SetItemData(Auswahl_Foerderbedingungen, 6, 6)

                    Auswahl_Foerderbedingungen.SelectedIndex = 6

            End Select


            Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
            Compatibility.VB6.SetItemData(Combo_Anlass, 0, 0) 'Neubau
            Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1) + " (" & MySprache(My.Settings.Beschriftung_140_Regel) & ")")
            Compatibility.VB6.SetItemData(Combo_Anlass, 1, 1) 'Bestand

            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_0))
            Compatibility.VB6.SetItemData(Combo_Rechtsgrund, 0, 0) 'keine Angabe
            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_1))
            Compatibility.VB6.SetItemData(Combo_Rechtsgrund, 1, 1) 'EnEV
            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_2))
            Compatibility.VB6.SetItemData(Combo_Rechtsgrund, 2, 2) 'Freiwillig
            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_3))
            Compatibility.VB6.SetItemData(Combo_Rechtsgrund, 3, 3) 'KfW
            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_4))
            Compatibility.VB6.SetItemData(Combo_Rechtsgrund, 4, 4) 'beides

            Combo_Anlass_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Oeffentlich_Rechtlicher_Nachweis))
            Compatibility.VB6.SetItemData(Combo_Anlass_Typ, 0, 0)
            Combo_Anlass_Typ.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Nachweis))
            Compatibility.VB6.SetItemData(Combo_Anlass_Typ, 1, 1)
            Combo_Anlass_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Energieberatung))
            Compatibility.VB6.SetItemData(Combo_Anlass_Typ, 2, 2)

            Combo_U_Durchschnitt_Betrachtung.Items.Add(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Betrachtung_1))
            Compatibility.VB6.SetItemData(Combo_U_Durchschnitt_Betrachtung, 0, 0)
            Combo_U_Durchschnitt_Betrachtung.Items.Add(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Betrachtung_2))
            Compatibility.VB6.SetItemData(Combo_U_Durchschnitt_Betrachtung, 1, 1)

            Dim Index_Combo_GT As Single = 0

            Combo_Gebaeudetyp_NWB.Visible = True
            Combo_Gebaeudetyp_NWB.Items.Clear()
            Combo_Gebaeudetyp_NWB.DropDownHeight = 480

            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_1))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 1) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_2))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 2) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_3))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 3) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_4))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 4) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_5))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 5) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_6))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 6) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_7))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 7) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_8))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 8) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_9))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 9) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_10))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 10) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_11))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 11) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_12))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 12) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_13))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 13) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_14))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 14) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_15))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 15) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_16))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 16) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_17))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 17) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_18))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 18) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_19))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 19) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_20))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 20) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_21))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 21) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_22))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 22) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_23))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 23) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_24))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 24) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_25))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 25) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_26))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 26) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_27))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 27) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_28))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 28) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_29))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 29) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_30))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 30) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_31))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 31) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_32))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 32) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_33))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 33) : Index_Combo_GT = Index_Combo_GT + 1

            '2023
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_34))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 34) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_35))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 35) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_36))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 36) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_37))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 37) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_38))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 38) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_39))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 39) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_40))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 40) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_41))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 41) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_42))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 42) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_43))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 43) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_44))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 44) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_45))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 45) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_46))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 46) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_47))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 47) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_48))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 48) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_49))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 49) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_50))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 50) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_51))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 51) : Index_Combo_GT = Index_Combo_GT + 1
            Combo_Gebaeudetyp_NWB.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_52))
            Compatibility.VB6.SetItemData(Combo_Gebaeudetyp_NWB, Index_Combo_GT, 52) : Index_Combo_GT = Index_Combo_GT + 1

            Combo_Gebaeudetyp_NWB.SelectedIndex = 0

            'Wärmebrückenfaktor:
            '---------------------------
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_0))
            Compatibility.VB6.SetItemData(Combo_Waermebrueckenfaktor, 0, 0)
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_5))
            Compatibility.VB6.SetItemData(Combo_Waermebrueckenfaktor, 1, 5)
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_1))
            Compatibility.VB6.SetItemData(Combo_Waermebrueckenfaktor, 2, 1)
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_2))
            Compatibility.VB6.SetItemData(Combo_Waermebrueckenfaktor, 3, 2)
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_3))
            Compatibility.VB6.SetItemData(Combo_Waermebrueckenfaktor, 4, 3)
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_4))
            Compatibility.VB6.SetItemData(Combo_Waermebrueckenfaktor, 5, 4)


            'PV:
            '---------------------------
            Auswahl_PV_Manuell_EE_PE.Items.Add(MySprache(My.Settings.Beschriftung_PV_Manuell_1))
            Compatibility.VB6.SetItemData(Auswahl_PV_Manuell_EE_PE, 0, 0)
            Auswahl_PV_Manuell_EE_PE.Items.Add(MySprache(My.Settings.Beschriftung_PV_Manuell_2))
            Compatibility.VB6.SetItemData(Auswahl_PV_Manuell_EE_PE, 1, 1)

            TabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Randbedingungen)
            TabControl.Tabs("Strom").Text = MySprache(My.Settings.Beschriftung_erneuerbarer_Strom)
            TabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Klimazone)
            TabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren)
            Group_Randbedingungen.Text = MySprache(My.Settings.Beschriftung_Randbedingungen)
            Group_Klimazone.Text = MySprache(My.Settings.Beschriftung_Klimazone)
            Group_Primaerenergiefaktoren.Text = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren)
            Group_Strom.Text = MySprache(My.Settings.Beschriftung_erneuerbarer_Strom) + " [kWh]"
            Label_Berechnungsart.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
            Label_Gebaeudetyp.Text = MySprache(My.Settings.Beschriftung_Gebaeudetyp)
            Label_Anlass.Text = MySprache(My.Settings.Beschriftung_Anlass_der_Berechnung)
            Label_Anbau.Text = MySprache(My.Settings.Beschriftung_Anbau_P5)
            Label_Waermebrueckenfaktor.Text = MySprache(My.Settings.Beschriftung_Waermebrueckenfaktor)
            Label_Gebaeude_Solltemperatur.Text = MySprache(My.Settings.Beschriftung_Gebaeude_Solltemperatur)
            Label_Nettogrundflaeche.Text = MySprache(My.Settings.Beschriftung_Nettogrundflaeche)


            Button_Laden.Text = MySprache(My.Settings.Beschriftung_Laden)
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

            Call ToolTip_setzen()

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

End Class
