' Sets up a form that collects general building and calculation settings. The constructor first
' creates the designer controls, then styles them with VB_Version.Optik, fills the drop-down lists
' and sets all captions. Each list entry's visible text is a My.Settings value passed through
' MySprache. The VB6-compatibility SetItemData attaches an integer code to each entry, so code
' that reads a choice can use that code instead of the entry's position.
' VB_Version.fuer_welche_GEG decides which standard and funding entries exist and which funding
' entry is preselected. All steps run in a fixed order inside one Try block, so a failure in any
' step skips the steps after it.
Imports System.Windows.Forms
Imports Start.Modul_Variablen
Imports Start.Modul_Allgemeine_Funktionen
Imports Start.Modul_Zugriffsrechte_Programm
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_WB_4108
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"
#End Region

#Region "Konstruktor"
    ''' <summary>
    ''' InitializeComponent runs first because it creates every control used below. Until it runs
    ''' those control fields are Nothing, so any style, Items or Text call placed before it would
    ''' throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Everything from styling through the tooltips sits in this one Try. If a step throws, the
        ' remaining steps are skipped, the error is shown, and the constructor still returns a
        ' form. That form keeps only the lists and captions that were set before the failure.
        Try
            ' The background colour, tab style, group box styles and tooltip style all take the
            ' same VB_Version.Optik value, so one shared look setting drives the whole form.
            FormHintergrundFarbe(VB_Version.Optik, Me)

            '-------------------------------------------------------------------------------------------------------------------
            '------------------------------------------ Design ---------------------------------------------------------------
            TabStyle(VB_Version.Optik, TabControl)
            ' These ten group boxes are the same ten that get captions further down. A new group
            ' box needs both a style call here and a caption line there to match the others.
            GroupBoxStyle(VB_Version.Optik, Group_Randbedingungen)
            GroupBoxStyle(VB_Version.Optik, Group_Klimazone)
            GroupBoxStyle(VB_Version.Optik, Group_Primaerenergiefaktoren)
            GroupBoxStyle(VB_Version.Optik, Group_Bruttovolumen)
            GroupBoxStyle(VB_Version.Optik, Group_Nettovolumen)
            GroupBoxStyle(VB_Version.Optik, Group_Nutzflaeche)
            GroupBoxStyle(VB_Version.Optik, Group_Wohnflaeche)
            GroupBoxStyle(VB_Version.Optik, Group_Sohlenumfang)
            GroupBoxStyle(VB_Version.Optik, Group_Geschosshoehe)
            GroupBoxStyle(VB_Version.Optik, Group_Strom)
            ToolTipDisplayStyle(VB_Version.Optik, UltraToolTipManager1)

            '-------------------------------------------------------------------------------------------------------------------
            '------------------------------------------ Combobox auswaehlen --------------------------------------------------
            '-------------------------------------------------------------------------------------------------------------------
            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Energieeinsparverordnung) & " 2014 - vom 16.10.2013")
            ' SetItemData attaches an integer code to the item at the given position, so position
            ' 0 carries code 2. Codes in this list run 2, 3, 7 and then 9, 11, 13 rather than
            ' matching positions. Anything reading the chosen standard must therefore use the
            ' item's code, not SelectedIndex.
            SetItemData(Auswahl_Energieeinsparverordnung, 0, 2)

            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Energieeinsparverordnung) & " 2016 - vom 16.10.2013")
            SetItemData(Auswahl_Energieeinsparverordnung, 1, 3)


            ' This third fixed entry takes its label from the Gebaeudeenergiegesetz caption
            ' setting while staying in the same list as the two entries before it. Its code 7
            ' leaves a gap after code 3.
            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2020 - vom 08.08.2020")
            SetItemData(Auswahl_Energieeinsparverordnung, 2, 7)


            ' The list grows with the edition the program is built for, and each newer edition
            ' keeps all earlier ones. For 2024 there are five entries, with codes up to 11. For
            ' any value other than 2023, 2024 or 2026, only the three fixed entries exist.
            Select Case VB_Version.fuer_welche_GEG
                ' With 2023 the list ends with four entries, carrying codes 2, 3, 7 and 9.
                Case 2023
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2023 - vom 08.07.2022")
                    SetItemData(Auswahl_Energieeinsparverordnung, 3, 9)
                Case 2024
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2023 - vom 08.07.2022")
                    SetItemData(Auswahl_Energieeinsparverordnung, 3, 9)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2024 - vom 16.10.2023")
                    SetItemData(Auswahl_Energieeinsparverordnung, 4, 11)
                ' With 2026 the list holds six entries at positions 0 to 5, and the last carries
                ' code 13. Each case repeats the entries added by earlier cases because a VB
                ' Select Case branch never falls through to the next one.
                Case 2026
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2023 - vom 08.07.2022")
                    SetItemData(Auswahl_Energieeinsparverordnung, 3, 9)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2024 - vom 16.10.2023")
                    SetItemData(Auswahl_Energieeinsparverordnung, 4, 11)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudeenergiegesetz) & " 2025 - vom xx.xx.20xx")
                    SetItemData(Auswahl_Energieeinsparverordnung, 5, 13)
            End Select


            ' Codes here follow the position, not the number in the caption setting's name. The
            ' second entry takes the _4108_6 caption but gets code 1, and the third takes _4108_3
            ' with code 2.
            Combo_Gebaeudetyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_4108_1))
            SetItemData(Combo_Gebaeudetyp, 0, 0)

            Combo_Gebaeudetyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_4108_6))
            SetItemData(Combo_Gebaeudetyp, 1, 1)

            Combo_Gebaeudetyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_4108_3))
            SetItemData(Combo_Gebaeudetyp, 2, 2)

            Combo_Gebaeudetyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_4108_4))
            SetItemData(Combo_Gebaeudetyp, 3, 3)

            Combo_Gebaeudetyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_4108_5))
            SetItemData(Combo_Gebaeudetyp, 4, 4)

            ' The two entries get codes 0 and 1, equal to their positions, and take their captions
            ' from the Gebaeudetyp_0 and Gebaeudetyp_1 settings.
            Combo_Anlass.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_0))
            SetItemData(Combo_Anlass, 0, 0)

            Combo_Anlass.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp_1))
            SetItemData(Combo_Anlass, 1, 1)

            ' Five entries with codes 0 to 4, each code equal to its position.
            Combo_Rechtsgrund.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Rechtsgrund_0))
            SetItemData(Combo_Rechtsgrund, 0, 0)

            Combo_Rechtsgrund.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Rechtsgrund_1))
            SetItemData(Combo_Rechtsgrund, 1, 1)

            Combo_Rechtsgrund.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Rechtsgrund_2))
            SetItemData(Combo_Rechtsgrund, 2, 2)

            Combo_Rechtsgrund.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Rechtsgrund_3))
            SetItemData(Combo_Rechtsgrund, 3, 3)

            Combo_Rechtsgrund.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Rechtsgrund_4))
            SetItemData(Combo_Rechtsgrund, 4, 4)

            ' Three entries with codes 0 to 2, equal to their positions. The last SetItemData call
            ' is only split across lines and behaves like the others.
            Combo_Anlass_Typ.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Oeffentlich_Rechtlicher_Nachweis))
            SetItemData(Combo_Anlass_Typ, 0, 0)

            Combo_Anlass_Typ.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Nachweis))
            SetItemData(Combo_Anlass_Typ, 1, 1)

            Combo_Anlass_Typ.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Energieberatung))
            SetItemData(Combo_Anlass_Typ, _
                            2, _
                            2)

            ' Seven entries are always added, with codes 0 to 6 equal to their positions. The
            ' first six use one family of caption settings and the seventh uses a different one.
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Foerderbedingungen_0))
            SetItemData(Auswahl_Foerderbedingungen, 0, 0)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Foerderbedingungen_1))
            SetItemData(Auswahl_Foerderbedingungen, 1, 1)
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Foerderbedingungen_2))
            SetItemData(Auswahl_Foerderbedingungen, 2, 2)
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Foerderbedingungen_3))
            SetItemData(Auswahl_Foerderbedingungen, 3, 3)
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Foerderbedingungen_4))
            SetItemData(Auswahl_Foerderbedingungen, 4, 4)
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_KfW_Foerderbedingungen_5))
            SetItemData(Auswahl_Foerderbedingungen, 5, 5)
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_0))
            SetItemData(Auswahl_Foerderbedingungen, 6, 6)
            ' Selecting position 6 here is the final choice for any fuer_welche_GEG value the
            ' Select below does not handle. The 2023, 2024 and 2026 cases overwrite it after
            ' adding their entries. Moving this line below the Select would discard those choices.
            Auswahl_Foerderbedingungen.SelectedIndex = 6


            ' Each case adds further funding entries, continuing position and code from 7. It then
            ' preselects the newest one, so index 10 for 2026.
            Select Case VB_Version.fuer_welche_GEG
                ' With 2023 the list reaches nine entries at positions 0 to 8, and the last of
                ' them is selected.
                Case 2023
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    SetItemData(Auswahl_Foerderbedingungen, 7, 7)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    SetItemData(Auswahl_Foerderbedingungen, 8, 8)
                    Auswahl_Foerderbedingungen.SelectedIndex = 8
                ' With 2024 the list reaches ten entries, and position 9, the last one, is
                ' selected.
                Case 2024
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    SetItemData(Auswahl_Foerderbedingungen, 7, 7)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    SetItemData(Auswahl_Foerderbedingungen, 8, 8)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_3))
                    SetItemData(Auswahl_Foerderbedingungen, 9, 9)
                    Auswahl_Foerderbedingungen.SelectedIndex = 9
                Case 2026
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    SetItemData(Auswahl_Foerderbedingungen, 7, 7)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    SetItemData(Auswahl_Foerderbedingungen, 8, 8)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_3))
                    SetItemData(Auswahl_Foerderbedingungen, 9, 9)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_BEG_WB_Foerderbedingungen_4))
                    SetItemData(Auswahl_Foerderbedingungen, 10, 10)
                    Auswahl_Foerderbedingungen.SelectedIndex = 10
            End Select


            ' Captions come from the settings numbered 1, 2 and 4, yet the codes run 0, 1, 2. The
            ' code therefore cannot be derived from the caption setting's name.
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Einstufung_der_Dichtheit_1))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 0, 0)
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Einstufung_der_Dichtheit_2))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 1, 1)
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Einstufung_der_Dichtheit_4))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 2, 2)

            ' In this list the code differs from the position. Position 1 gets code 5, and
            ' positions 2 to 5 get codes 1 to 4. For example, choosing the second entry gives
            ' index 1 but code 5, and choosing the third gives index 2 but code 1.
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.MySettings.Default.Beschriftung_WBF_0))
            SetItemData(Combo_Waermebrueckenfaktor, 0, 0)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.MySettings.Default.Beschriftung_WBF_5))
            SetItemData(Combo_Waermebrueckenfaktor, 1, 5)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.MySettings.Default.Beschriftung_WBF_1))
            SetItemData(Combo_Waermebrueckenfaktor, 2, 1)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.MySettings.Default.Beschriftung_WBF_2))
            SetItemData(Combo_Waermebrueckenfaktor, 3, 2)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.MySettings.Default.Beschriftung_WBF_3))
            SetItemData(Combo_Waermebrueckenfaktor, 4, 3)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.MySettings.Default.Beschriftung_WBF_4))
            SetItemData(Combo_Waermebrueckenfaktor, 5, 4)

            ' Like the lists after it, this one gets codes equal to positions and no selection in
            ' this constructor. Only the funding list is preselected here.
            Combo_Bauart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bauart_5))
            SetItemData(Combo_Bauart, 0, 0)

            Combo_Bauart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bauart_6))
            SetItemData(Combo_Bauart, 1, 1)

            Combo_Be_Entlueftung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Be_Entlueftung_1))
            SetItemData(Combo_Be_Entlueftung, 0, 0)

            Combo_Be_Entlueftung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Be_Entlueftung_2))
            SetItemData(Combo_Be_Entlueftung, 1, 1)

            Combo_Be_Entlueftung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Be_Entlueftung_3))
            SetItemData(Combo_Be_Entlueftung, 2, 2)

            Combo_Be_Entlueftung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Be_Entlueftung_4))
            SetItemData(Combo_Be_Entlueftung, 3, 3)

            Combo_GEOLage.Items.Add(MySprache(My.MySettings.Default.Beschriftung_GEOLage_1))
            SetItemData(Combo_GEOLage, 0, 0)

            Combo_GEOLage.Items.Add(MySprache(My.MySettings.Default.Beschriftung_GEOLage_2))
            SetItemData(Combo_GEOLage, 1, 1)

            ' This is the last list filled. After it, the constructor moves from list contents to
            ' captions.
            Auswahl_PV_Manuell_EE_PE.Items.Add(MySprache(My.MySettings.Default.Beschriftung_PV_Manuell_1))
            SetItemData(Auswahl_PV_Manuell_EE_PE, 0, 0)

            Auswahl_PV_Manuell_EE_PE.Items.Add(MySprache(My.MySettings.Default.Beschriftung_PV_Manuell_2))
            SetItemData(Auswahl_PV_Manuell_EE_PE, 1, 1)

            '------------------------------------------------------------------------------------------------------------------------
            '----------------------------- labels ändern --------------------------------------------------------------------------
            '------------------------------------------------------------------------------------------------------------------------
            TabControl.Tabs(0).Text = MySprache(My.MySettings.Default.Beschriftung_Randbedingungen)
            ' The first four tabs are addressed by position and the last three by key. The first
            ' four captions therefore depend on the tab order from the designer. The other three
            ' depend on the keys Strom, Klimazone and PE being present on the tab control.
            TabControl.Tabs(1).Text = MySprache(My.MySettings.Default.Beschriftung_Volumen)
            TabControl.Tabs(2).Text = MySprache(My.MySettings.Default.Beschriftung_Flaechen)
            TabControl.Tabs(3).Text = MySprache(My.MySettings.Default.Beschriftung_Laengen)
            TabControl.Tabs("Strom").Text = MySprache(My.MySettings.Default.Beschriftung_erneuerbarer_Strom)
            TabControl.Tabs("Klimazone").Text = MySprache(My.MySettings.Default.Beschriftung_Klimazone)
            TabControl.Tabs("PE").Text = MySprache(My.MySettings.Default.Beschriftung_Primaerenergiefaktoren)

            ' Several captions reuse one setting. Tab 0 and this group share
            ' Beschriftung_Randbedingungen, and each volume, area, length and height group shares
            ' its setting with the matching label further below.
            Group_Randbedingungen.Text = MySprache(My.MySettings.Default.Beschriftung_Randbedingungen)
            Group_Klimazone.Text = MySprache(My.MySettings.Default.Beschriftung_Klimazone)
            Group_Primaerenergiefaktoren.Text = MySprache(My.MySettings.Default.Beschriftung_Primaerenergiefaktoren)
            Group_Bruttovolumen.Text = MySprache(My.MySettings.Default.Beschriftung_Bruttovolumen)
            Group_Nettovolumen.Text = MySprache(My.MySettings.Default.Beschriftung_Nettovolumen)
            Group_Nutzflaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Nutzflaeche)
            Group_Wohnflaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Wohnflaeche)
            Group_Sohlenumfang.Text = MySprache(My.MySettings.Default.Beschriftung_nur_Sohlenumfang)
            Group_Geschosshoehe.Text = MySprache(My.MySettings.Default.Beschriftung_Geschosshoehe)
            ' The unit is appended after MySprache returns, so " [kWh]" here and " [%]" on the
            ' ventilation share label appear unchanged whatever text MySprache produces.
            Group_Strom.Text = MySprache(My.MySettings.Default.Beschriftung_erneuerbarer_Strom) & " [kWh]"

            Label_Gebaeudetyp.Text = MySprache(My.MySettings.Default.Beschriftung_Gebaeudetyp)
            Label_Anlass.Text = MySprache(My.MySettings.Default.Beschriftung_Anlass_der_Berechnung)
            Label_Foerderbedingungen.Text = MySprache(My.MySettings.Default.Beschriftung_Foerderbedingungen)

            ' The three class check boxes are captioned here but not checked or unchecked. Their
            ' state is left as InitializeComponent set it.
            Check_EE_Klasse.Text = MySprache(My.MySettings.Default.Beschriftung_EE_Klasse)
            Check_NH_Klasse.Text = MySprache(My.MySettings.Default.Beschriftung_NH_Klasse)
            Check_Plus_Klasse.Text = MySprache(My.MySettings.Default.Beschriftung_Plus_Klasse)

            Label_Bruttovolumen.Text = MySprache(My.MySettings.Default.Beschriftung_Bruttovolumen)
            ' The gross and net formula labels share the same Formelberechnung caption setting.
            Label_Bruttovolumen_Formelberechnung.Text = MySprache(My.MySettings.Default.Beschriftung_Formelberechnung)
            Label_Nettovolumen.Text = MySprache(My.MySettings.Default.Beschriftung_Nettovolumen)
            Label_Nettovolumen_Formelberechnung.Text = MySprache(My.MySettings.Default.Beschriftung_Formelberechnung)
            Label_Wohnflaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Wohnflaeche)
            Label_Nutzflaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Nutzflaeche)
            Label_Geschosshoehe.Text = MySprache(My.MySettings.Default.Beschriftung_Geschosshoehe)
            Label_Sohlenumfang.Text = MySprache(My.MySettings.Default.Beschriftung_nur_Sohlenumfang)
            Label_Einstufung_der_Dichtheit.Text = MySprache(My.MySettings.Default.Beschriftung_Einstufung_der_Dichtheit)

            ' The heat bridge factor label is captioned here. Its combo box was filled above with
            ' codes that differ from positions.
            Label_Waermebrueckenfaktor.Text = MySprache(My.MySettings.Default.Beschriftung_Waermebrueckenfaktor)

            Label_Warmwasserbereitung_Strom.Text = MySprache(My.MySettings.Default.Beschriftung_Warmwasserbereitung_Strom)
            Label_Nachtabschaltung.Text = MySprache(My.MySettings.Default.Beschriftung_Nachtabschaltung)
            Label_Nachtabschaltung_Stunden.Text = MySprache(My.MySettings.Default.Beschriftung_Nachtabschaltung_Stunden)

            Label_Bauart.Text = MySprache(My.MySettings.Default.Beschriftung_Bauart)
            Label_CWirk_NA.Text = MySprache(My.MySettings.Default.Beschriftung_CWirk_NA)
            Label_CWirk.Text = MySprache(My.MySettings.Default.Beschriftung_CWirk)
            Label_Gebaeude_Vollgeschosse.Text = MySprache(My.MySettings.Default.Beschriftung_Gebaeude_Vollgeschosse)
            Label_Be_Entlueftung.Text = MySprache(My.MySettings.Default.Beschriftung_Be_Entlueftung)
            Label_Be_Entlueftung_Anteil.Text = MySprache(My.MySettings.Default.Beschriftung_Be_Entlueftung_Anteil) & " [%]"
            Label_GEOLage.Text = MySprache(My.MySettings.Default.Beschriftung_GEOLage)

            ' The three buttons get their captions last, just before the tooltip texts are set.
            Button_Laden.Text = MySprache(My.MySettings.Default.Beschriftung_Laden)
            Button_Abbrechen.Text = MySprache(My.MySettings.Default.Beschriftung_Abbrechen)
            ' The OK button is captioned with the Speichern setting, so its caption and its
            ' control name refer to different wording.
            Button_OK.Text = MySprache(My.MySettings.Default.Beschriftung_Speichern)

            '------------------- Text der ToolTips ändern
            ToolTip_setzen()


        Catch ex As Exception
            ' The message and the stack trace are joined with a hyphen into one box. After the box
            ' is closed the exception is not rethrown, so the caller receives a form whose setup
            ' may be partial.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
