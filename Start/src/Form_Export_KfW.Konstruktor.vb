' Sets up the export dialog by picking one of three global calculation records from the type
' argument (Wohnbau, Wohnbau_18599 or Nichtwohnbau), reading its calculation occasion and its
' funding-conditions code, and turning that code into a year. Occasion, year and type then decide
' which efficiency-house entries fill Combo_Effizienzhaus, while the other combo boxes get fixed
' lists and all styled controls follow the global Optik setting. Each list entry is paired through
' the VB6 compatibility SetItemData with an integer, so other code can read the chosen entry's
' number instead of its position. Any exception during setup is reported in a message box, and the
' form is still constructed.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Export_KfW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typ 1 and 2 select the two residential records and Typ 3 and 4 the non-residential one. Any
    ''' other value skips the mapping, so VB_Anlass and VB_Foerderung keep whatever they already
    ''' held.
    ''' </summary>
    Public Sub New(ByVal Typ As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Everything after InitializeComponent is guarded. An exception part way through, for
        ' example from reading a global record, stops the remaining setup, so later combo boxes
        ' stay unfilled.
        Try


            ' VB_Typ is kept in a field because the efficiency-house lists below branch on it
            ' again to separate residential (1, 2) from non-residential (3, 4) entries.
            VB_Typ = Typ
            Select Case VB_Typ
                Case 1
                    ' The occasion is converted to an integer because the list below branches on
                    ' it: 0 builds the new-build list, 1 the modernisation list, and any other
                    ' value adds no efficiency-house entries.
                    VB_Anlass = CInt(Modul_Variablen.VB_Allgemein.Wohnbau.Anlass_der_Berechnung)
                    ' Maps the record's funding-conditions code to a year, for example code 9
                    ' gives 2024. Codes outside 6 to 10 leave VB_Foerderung unchanged.
                    Select Case Modul_Variablen.VB_Allgemein.Wohnbau.Foerderbedingungen
                        Case 10
                            VB_Foerderung = 2025
                        Case 9
                            VB_Foerderung = 2024
                        Case 8
                            VB_Foerderung = 2023
                        Case 7
                            VB_Foerderung = 2022
                        Case 6
                            VB_Foerderung = 2021
                    End Select
                Case 2
                    VB_Anlass = CInt(Modul_Variablen.VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung)
                    ' This record's scale has one extra code: both 11 and 10 map to 2025, and 6 to
                    ' 9 match the Wohnbau mapping.
                    Select Case Modul_Variablen.VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                        Case 11
                            VB_Foerderung = 2025
                        Case 10
                            VB_Foerderung = 2025
                        Case 9
                            VB_Foerderung = 2024
                        Case 8
                            VB_Foerderung = 2023
                        Case 7
                            VB_Foerderung = 2022
                        Case 6
                            VB_Foerderung = 2021
                    End Select
                Case 3, 4
                    VB_Anlass = CInt(Modul_Variablen.VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung)
                    ' The non-residential scale is shifted: codes run from 1 to 6, and 5 and 6
                    ' both give 2025. Code 4 therefore means 2024 here but is not mapped for the
                    ' residential records.
                    Select Case Modul_Variablen.VB_Allgemein.Nichtwohnbau.Foerderbedingungen
                        Case 6
                            VB_Foerderung = 2025
                        Case 5
                            VB_Foerderung = 2025
                        Case 4
                            VB_Foerderung = 2024
                        Case 3
                            VB_Foerderung = 2023
                        Case 2
                            VB_Foerderung = 2022
                        Case 1
                            VB_Foerderung = 2021
                    End Select
            End Select

            ' The form background, three tab controls and thirteen group boxes all take their look
            ' from the same global Optik value.
            FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)

            TabStyle(Modul_Variablen.VB_Version.Optik, TabControl)
            TabStyle(Modul_Variablen.VB_Version.Optik, TabControl2)
            TabStyle(Modul_Variablen.VB_Version.Optik, TabControl3)

            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Investitionsobjekt)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Basisanganben)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Antragsteller)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Primaerenergiebedarf)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Transmissionswaermeverlust)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Einsparung)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Waermebruecken)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Solarthermische_Anlagen)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Anlage_Stromerzeugung)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Photovoltaik)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Windkraft)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_KWKAnlage)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Erneuerbare_Energien)

            ' Here the item data equals the list position (Frau 0 to Firma 3). If entries are
            ' reordered, the SetItemData values must move with them, or saved numbers will point
            ' to different salutations.
            Combo_Anrede.Items.Add("Frau") : SetItemData(Combo_Anrede, 0, 0)
            Combo_Anrede.Items.Add("Herr") : SetItemData(Combo_Anrede, 1, 1)
            Combo_Anrede.Items.Add("Divers") : SetItemData(Combo_Anrede, 2, 2)
            Combo_Anrede.Items.Add("Firma") : SetItemData(Combo_Anrede, 3, 3)

            ' Eleven applicant types carry data values 0 to 10 in list order.
            Combo_Art_Antragsteller.Items.Add("Bauträger") : SetItemData(Combo_Art_Antragsteller, 0, 0)
            Combo_Art_Antragsteller.Items.Add("Contractor") : SetItemData(Combo_Art_Antragsteller, 1, 1)
            Combo_Art_Antragsteller.Items.Add("Hauseigentümer") : SetItemData(Combo_Art_Antragsteller, 2, 2)
            Combo_Art_Antragsteller.Items.Add("Mieter") : SetItemData(Combo_Art_Antragsteller, 3, 3)
            Combo_Art_Antragsteller.Items.Add("Vermieter Eigentumswohnungen") : SetItemData(Combo_Art_Antragsteller, 4, 4)
            Combo_Art_Antragsteller.Items.Add("Vermieter (ohne ETW)") : SetItemData(Combo_Art_Antragsteller, 5, 5)
            Combo_Art_Antragsteller.Items.Add("Wohnungseigentümergemeinschaft (WEG)") : SetItemData(Combo_Art_Antragsteller, 6, 6)
            Combo_Art_Antragsteller.Items.Add("Wohnheimbetreiber") : SetItemData(Combo_Art_Antragsteller, 7, 7)
            Combo_Art_Antragsteller.Items.Add("Wohnungseigentümer") : SetItemData(Combo_Art_Antragsteller, 8, 8)
            Combo_Art_Antragsteller.Items.Add("Kommunales Unternehmen") : SetItemData(Combo_Art_Antragsteller, 9, 9)
            Combo_Art_Antragsteller.Items.Add("Kommunale GK/GV/ZV") : SetItemData(Combo_Art_Antragsteller, 10, 10)

            ' The housing-stock classes run from largest to smallest, so data 0 means over 100
            ' flats and 2 means under 15.
            Combo_Wohnungsbestand.Items.Add("über 100") : SetItemData(Combo_Wohnungsbestand, 0, 0)
            Combo_Wohnungsbestand.Items.Add("von 16 bis 99") : SetItemData(Combo_Wohnungsbestand, 1, 1)
            Combo_Wohnungsbestand.Items.Add("unter 15") : SetItemData(Combo_Wohnungsbestand, 2, 2)

            ' The list starts empty, so the positions passed to SetItemData below (0, 1, 2 …)
            ' match the actual item indices.
            Combo_Effizienzhaus.Items.Clear()
            Select Case VB_Anlass
                ' For a new build, the group caption and the two explanatory labels switch to the
                ' new-build wording. The modernisation branch swaps them back the other way.
                Case 0
                    'Neubau
                    Group_Einsparung.Text = "Einsparung von Energie und CO2 (Neubau)"
                    Label_Einsparung_Neubau.Visible = True
                    Label_Einsparung_Moderniserung.Visible = False
                    ' The data values here are codes, not positions, and each label keeps one code
                    ' in every list: "Effizenzhaus 55" is always 8, "40" always 11, "40 mit
                    ' NH-Klasse" always 13. For 2021 the new-build list holds seven entries with
                    ' codes 8 to 14, so index 3 ("Effizenzhaus 40") carries 11.
                    Select Case VB_Foerderung
                        Case 2021
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 55") : SetItemData(Combo_Effizienzhaus, 0, 8)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 1, 9)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 2, 10)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 40") : SetItemData(Combo_Effizienzhaus, 3, 11)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 4, 12)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 5, 13)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit Plus-Klasse") : SetItemData(Combo_Effizienzhaus, 6, 14)

                        ' From 2022 on, a new build offers only one entry, code 13. Both type
                        ' branches add the identical entry.
                        Case 2022, 2023, 2024, 2025
                            Select Case VB_Typ
                                Case 1, 2
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 0, 13)
                                Case 3, 4
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 0, 13)
                            End Select
                    End Select
                    ' Preselects the first entry. For years 2022 to 2025 this is the single
                    ' code-13 entry.
                    Combo_Effizienzhaus.SelectedIndex = 0

                Case 1
                    'Sanierung
                    Group_Einsparung.Text = "Einsparung von Energie und CO2 (Modernisierung)"
                    Label_Einsparung_Neubau.Visible = False
                    Label_Einsparung_Moderniserung.Visible = True
                    ' For modernisation under 2021, ten entries carry codes 2 to 12 except 10,
                    ' because no NH variant is offered. Index 8, for example, is "Effizenzhaus 40"
                    ' with code 11.
                    Select Case VB_Foerderung
                        Case 2021
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 100") : SetItemData(Combo_Effizienzhaus, 0, 2)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 100 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 1, 3)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 85") : SetItemData(Combo_Effizienzhaus, 2, 4)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 85 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 3, 5)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 70") : SetItemData(Combo_Effizienzhaus, 4, 6)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 70 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 5, 7)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 55") : SetItemData(Combo_Effizienzhaus, 6, 8)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 7, 9)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 40") : SetItemData(Combo_Effizienzhaus, 8, 11)
                            Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 9, 12)

                        Case 2022, 2023, 2024, 2025
                            ' From 2022, residential types get twelve entries. These include the
                            ' 85 classes (codes 4, 5) and the WPB variants, coded 15 and 16 for
                            ' level 55 and 18 and 19 for level 40.
                            Select Case VB_Typ
                                Case 1, 2
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 85") : SetItemData(Combo_Effizienzhaus, 0, 4)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 85 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 1, 5)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 70") : SetItemData(Combo_Effizienzhaus, 2, 6)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 70 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 3, 7)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55") : SetItemData(Combo_Effizienzhaus, 4, 8)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 5, 9)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 6, 15)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit EE und WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 7, 16)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40") : SetItemData(Combo_Effizienzhaus, 8, 11)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 9, 12)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 10, 18)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit EE und WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 11, 19)

                                ' Non-residential types get fifteen entries instead. These drop
                                ' the 85 classes but add the NH variants: 70 NH is 21, 55 NH 10,
                                ' 55 NH+WPB 17, 40 NH 13 and 40 NH+WPB 20.
                                Case 3, 4
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 70") : SetItemData(Combo_Effizienzhaus, 0, 6)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 70 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 1, 7)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 70 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 2, 21)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55") : SetItemData(Combo_Effizienzhaus, 3, 8)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 4, 9)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 5, 10)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 6, 15)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit EE und WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 7, 16)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 55 mit NH und WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 8, 17)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40") : SetItemData(Combo_Effizienzhaus, 9, 11)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit EE-Klasse") : SetItemData(Combo_Effizienzhaus, 10, 12)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit NH-Klasse") : SetItemData(Combo_Effizienzhaus, 11, 13)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 12, 18)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit EE und WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 13, 19)
                                    Combo_Effizienzhaus.Items.Add("Effizenzhaus 40 mit NH und WPB-Klasse") : SetItemData(Combo_Effizienzhaus, 14, 20)
                            End Select
                    End Select

                    ' Preselects the first modernisation entry. That is "Effizenzhaus 100" for
                    ' 2021, "85" for residential types from 2022 on, and "70" for non-residential
                    ' types.
                    Combo_Effizienzhaus.SelectedIndex = 0

            End Select


            ' Two calculation methods follow. Data 0 is the DIN V 4108-6 / 4701-10 pair and data 1
            ' is DIN V 18599.
            Combo_Berechnungsart.Items.Add("DIN V 4108-6 / DIN V 4701-10") : SetItemData(Combo_Berechnungsart, 0, 0)
            Combo_Berechnungsart.Items.Add("DIN V 18599") : SetItemData(Combo_Berechnungsart, 1, 1)

            Combo_Bauart.Items.Add("LEICHT") : SetItemData(Combo_Bauart, 0, 0)
            Combo_Bauart.Items.Add("NICHT LEICHT") : SetItemData(Combo_Bauart, 1, 1)

            Combo_Gebaeudetyp.Items.Add("FREISTEHEND") : SetItemData(Combo_Gebaeudetyp, 0, 0)
            Combo_Gebaeudetyp.Items.Add("EINSEITIG ANGEBAUT") : SetItemData(Combo_Gebaeudetyp, 1, 1)
            Combo_Gebaeudetyp.Items.Add("ANDERS GEBAUT") : SetItemData(Combo_Gebaeudetyp, 2, 2)

            ' Data 0 is the differentiated thermal-bridge value, and 1 to 4 are the flat rates in
            ' ascending order. The stored number is the position code, not the W/(m²K) amount; for
            ' example, 0.100 is stored as 3.
            Combo_Waermebrueckenansatz_Pauschalerwert.Items.Add("Differenzierter Wert") : SetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, 0, 0)
            Combo_Waermebrueckenansatz_Pauschalerwert.Items.Add("0.030 W/(m²K)") : SetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, 1, 1)
            Combo_Waermebrueckenansatz_Pauschalerwert.Items.Add("0.050 W/(m²K)") : SetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, 2, 2)
            Combo_Waermebrueckenansatz_Pauschalerwert.Items.Add("0.100 W/(m²K)") : SetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, 3, 3)
            Combo_Waermebrueckenansatz_Pauschalerwert.Items.Add("0.150 W/(m²K)") : SetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, 4, 4)

            ' The collector types (flat 0, tube 1) and the heating-circuit temperatures (35/28 °C
            ' as 0 up to 70 °C as 2) also use positions as their data values.
            Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Items.Add("Flachkollektoren") : SetItemData(Combo_Solarthermischeanlage_Kollektoren_Kollektorenart, 0, 0)
            Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Items.Add("Röhrenkollektoren") : SetItemData(Combo_Solarthermischeanlage_Kollektoren_Kollektorenart, 1, 1)

            Combo_Solarthermischeanlage_Heizkreistemperatur.Items.Add("35°C/28°C") : SetItemData(Combo_Solarthermischeanlage_Heizkreistemperatur, 0, 0)
            Combo_Solarthermischeanlage_Heizkreistemperatur.Items.Add("55°C") : SetItemData(Combo_Solarthermischeanlage_Heizkreistemperatur, 1, 1)
            Combo_Solarthermischeanlage_Heizkreistemperatur.Items.Add("70°C") : SetItemData(Combo_Solarthermischeanlage_Heizkreistemperatur, 2, 2)

            ' Both captions come from stored settings texts passed through MySprache. The OK
            ' button shows the save caption, not an OK caption.
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

            ' Tooltips are set last, after every control has its content and styling.
            ToolTip_setzen()

        Catch ex As Exception
            ' The message joins the error text and the stack trace with a hyphen. Nothing is
            ' rethrown, so the caller still receives a form whose lists may be only partly filled.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

End Class
