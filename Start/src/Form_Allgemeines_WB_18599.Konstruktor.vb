' Builds the general settings form for the calculation. After the designer creates the controls,
' the constructor applies the look selected by VB_Version.Optik. It fills every selection list
' with translated labels and attaches an integer item value to each entry. It then sets the
' captions of the tabs, group boxes, labels, check boxes and buttons through MySprache.
' VB_Version.fuer_welche_GEG decides which regulation and funding entries appear, and the four
' system lists are built from whichever heating, hot water, ventilation and climate systems are
' currently active.
Imports System.Runtime
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip
Imports Microsoft.VisualBasic.Compatibility
Imports Start.Modul_Sprache
Partial Public Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Constructor that prepares the form before it is shown. Each list entry is a translated text
    ''' paired with an integer item value. Elsewhere in the form a selection has to be turned back
    ''' into that value, not into its list position, because several lists below use values that
    ''' differ from the index.
    ''' </summary>
    Public Sub New()

        '' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' All filling happens inside one Try. An exception at any step skips the remaining steps,
        ' leaving lists and captions partly filled, but the form is still constructed.
        Try

            ' The background, tab, group box and tooltip styling all read the same
            ' VB_Version.Optik value, so the form's look follows one shared setting.
            FormHintergrundFarbe(VB_Version.Optik, Me)

            TabStyle(VB_Version.Optik, TabControl)

            ' Only these five group boxes get the themed style. Frame_Unterer_Gebaeudeabschluss
            ' gets a caption further down but no style call.
            GroupBoxStyle(VB_Version.Optik, Group_Randbedingungen)
            GroupBoxStyle(VB_Version.Optik, Frame_Anlagentechnik)
            GroupBoxStyle(VB_Version.Optik, Frame_Fensterlueftung)
            GroupBoxStyle(VB_Version.Optik, Group_Klimazone)
            GroupBoxStyle(VB_Version.Optik, Group_Primaerenergiefaktoren)

            ToolTipDisplayStyle(VB_Version.Optik, UltraToolTipManager1)


            ' Each Add is paired with a VB6.SetItemData call on the position just added. The two
            ' must stay in step: inserting or removing an entry without shifting the following
            ' indices would attach values to the wrong items.
            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Energieeinsparverordnung) + " 2014 - vom 16.10.2013")
            ' The item values in this list skip numbers (5, 6, 8, then 10, 12, 14), so position
            ' and value differ. For example, the third entry sits at index 2 but carries value 8.
            VB6.SetItemData(Auswahl_Energieeinsparverordnung, 0, 5)

            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Energieeinsparverordnung) + " 2016 - vom 16.10.2013")
            VB6.SetItemData(Auswahl_Energieeinsparverordnung, 1, 6)

            Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2020 - vom 08.08.2020")
            VB6.SetItemData(Auswahl_Energieeinsparverordnung, 2, 8)

            ' Three entries are always present. A value of 2023 adds one more, 2024 adds two and
            ' 2026 adds three, so the list ends with 4, 5 or 6 entries. Any other value adds
            ' nothing and leaves 3.
            Select Case VB_Version.fuer_welche_GEG
                Case 2023
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2023 - vom 08.07.2022")
                    VB6.SetItemData(Auswahl_Energieeinsparverordnung, 3, 10)
                Case 2024
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2023 - vom 08.07.2022")
                    VB6.SetItemData(Auswahl_Energieeinsparverordnung, 3, 10)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2024 - vom 16.10.2023")
                    VB6.SetItemData(Auswahl_Energieeinsparverordnung, 4, 12)
                ' The 2026 case repeats the 2023 and 2024 entries at indices 3 and 4 before adding
                ' its own at index 5, so each case lists every entry up to its own year.
                Case 2026
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2023 - vom 08.07.2022")
                    VB6.SetItemData(Auswahl_Energieeinsparverordnung, 3, 10)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeenergiegesetz) + " 2024 - vom 16.10.2023")
                    VB6.SetItemData(Auswahl_Energieeinsparverordnung, 4, 12)
                    Auswahl_Energieeinsparverordnung.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudemodernisierungsgesetz) + " 2026 - vom xx.xx.2026")
                    VB6.SetItemData(Auswahl_Energieeinsparverordnung, 5, 14)

            End Select


            ' In the building type, reason, legal basis and calculation type lists, each item
            ' value equals its index, so position and value can be swapped for each other in these
            ' lists.
            Combo_Gebaeudetyp.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_1))
            VB6.SetItemData(Combo_Gebaeudetyp, 0, 0)

            Combo_Gebaeudetyp.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_2))
            VB6.SetItemData(Combo_Gebaeudetyp, 1, 1)

            Combo_Gebaeudetyp.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_3))
            VB6.SetItemData(Combo_Gebaeudetyp, 2, 2)

            Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
            VB6.SetItemData(Combo_Anlass, 0, 0)

            ' The second reason entry joins two translated texts, with the second one placed in
            ' parentheses.
            Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1) + " (" + MySprache(My.Settings.Beschriftung_140_Regel) + ")")
            VB6.SetItemData(Combo_Anlass, 1, 1)

            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_0))
            VB6.SetItemData(Combo_Rechtsgrund, 0, 0)

            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_1))
            VB6.SetItemData(Combo_Rechtsgrund, 1, 1)

            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_2))
            VB6.SetItemData(Combo_Rechtsgrund, 2, 2)

            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_3))
            VB6.SetItemData(Combo_Rechtsgrund, 3, 3)

            Combo_Rechtsgrund.Items.Add(MySprache(My.Settings.Beschriftung_Rechtsgrund_4))
            VB6.SetItemData(Combo_Rechtsgrund, 4, 4)

            Combo_Anlass_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Oeffentlich_Rechtlicher_Nachweis))
            VB6.SetItemData(Combo_Anlass_Typ, 0, 0)

            Combo_Anlass_Typ.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Nachweis))
            VB6.SetItemData(Combo_Anlass_Typ, 1, 1)

            Combo_Anlass_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Energieberatung))
            VB6.SetItemData(Combo_Anlass_Typ, 2, 2)


            ' Seven funding entries are always added with values 0 to 6, and index 6 is selected
            ' as the default for every case that the following Select Case does not override.
            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_0))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 0, 0)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_1))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 1, 1)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_2))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 2, 2)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_3))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 3, 3)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_4))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 4, 4)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_5))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 5, 5)

            Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_0))
            VB6.SetItemData(Auswahl_Foerderbedingungen, 6, 6)
            ' Selecting here, before the version-specific entries exist, gives index 6 as the
            ' fallback when fuer_welche_GEG is none of the handled values. Changing SelectedIndex
            ' in the constructor can already raise the control's change event if a handler is
            ' attached.
            Auswahl_Foerderbedingungen.SelectedIndex = 6

            ' Cases 2024 and 2026 add the same five entries and select the same last one. Case
            ' 2023 adds only two and selects index 8.
            Select Case VB_Version.fuer_welche_GEG
                ' Each case appends entries from index 7 onward and moves the selection to the
                ' last entry it added, so the newest funding option is preselected.
                Case 2023
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 7, 7)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 8, 8)
                    Auswahl_Foerderbedingungen.SelectedIndex = 8

                Case 2024
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 7, 7)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 8, 8)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_3))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 9, 9)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_4))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 10, 10)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_5))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 11, 11)
                    Auswahl_Foerderbedingungen.SelectedIndex = 11

                Case 2026
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 7, 7)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 8, 8)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_3))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 9, 9)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_4))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 10, 10)
                    Auswahl_Foerderbedingungen.Items.Add(MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_5))
                    VB6.SetItemData(Auswahl_Foerderbedingungen, 11, 11)
                    Auswahl_Foerderbedingungen.SelectedIndex = 11

            End Select

            ' Item values in this list are not in index order. The WBF_5 entry sits second with
            ' value 5, and WBF_1 to WBF_4 follow with values 1 to 4. For example, choosing the
            ' third entry yields value 1, not 2.
            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_0))
            VB6.SetItemData(Combo_Waermebrueckenfaktor, 0, 0)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_5))
            VB6.SetItemData(Combo_Waermebrueckenfaktor, 1, 5)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_1))
            VB6.SetItemData(Combo_Waermebrueckenfaktor, 2, 1)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_2))
            VB6.SetItemData(Combo_Waermebrueckenfaktor, 3, 2)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_3))
            VB6.SetItemData(Combo_Waermebrueckenfaktor, 4, 3)

            Combo_Waermebrueckenfaktor.Items.Add(MySprache(My.Settings.Beschriftung_WBF_4))
            VB6.SetItemData(Combo_Waermebrueckenfaktor, 5, 4)


            ' In the usage profile, construction type, air inlet, air change, air tightness and
            ' night setback lists, each item value equals its index.
            Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Einfamilienhaus))
            VB6.SetItemData(Auswahl_Nutzungsprofil_Normal, 0, 0)

            Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Mehrfamilienhaus))
            VB6.SetItemData(Auswahl_Nutzungsprofil_Normal, 1, 1)

            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_1))
            VB6.SetItemData(Auswahl_Bauart, 0, 0)

            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_2))
            VB6.SetItemData(Auswahl_Bauart, 1, 1)

            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_3))
            VB6.SetItemData(Auswahl_Bauart, 2, 2)

            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_4))
            VB6.SetItemData(Auswahl_Bauart, 3, 3)

            ' The yes entry has value 0 and the no entry has value 1, so a stored 0 means yes
            ' here.
            Auswahl_Aussenluftdurchlaesse_vorhanden.Items.Add(MySprache(My.Settings.Beschriftung_Ja))
            VB6.SetItemData(Auswahl_Aussenluftdurchlaesse_vorhanden, 0, 0)

            Auswahl_Aussenluftdurchlaesse_vorhanden.Items.Add(MySprache(My.Settings.Beschriftung_Nein))
            VB6.SetItemData(Auswahl_Aussenluftdurchlaesse_vorhanden, 1, 1)

            Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Items.Add(MySprache(My.Settings.Beschriftung_nicht_bedarfsgefuehrt))
            VB6.SetItemData(Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel, 0, 0)

            Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Items.Add(MySprache(My.Settings.Beschriftung_bedarfsgefuehrt))
            VB6.SetItemData(Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel, 1, 1)

            Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Items.Add(MySprache(My.Settings.Beschriftung_Raumweise_bedarfsgefuehrt))
            VB6.SetItemData(Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel, 2, 2)

            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))
            VB6.SetItemData(Auswahl_Einstufung_der_Dichtheit, 0, 0)

            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_2))
            VB6.SetItemData(Auswahl_Einstufung_der_Dichtheit, 1, 1)

            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_3))
            VB6.SetItemData(Auswahl_Einstufung_der_Dichtheit, 2, 2)
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_4))
            VB6.SetItemData(Auswahl_Einstufung_der_Dichtheit, 3, 3)

            ' The first two entries get their own texts, and the third reuses the general night
            ' setback caption that also labels Label_Nachtabschaltung.
            Auswahl_Nachtabschaltung_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_1))
            VB6.SetItemData(Auswahl_Nachtabschaltung_Nutzungstage, 0, 0)
            Auswahl_Nachtabschaltung_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_2))
            VB6.SetItemData(Auswahl_Nachtabschaltung_Nutzungstage, 1, 1)
            Auswahl_Nachtabschaltung_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung))
            VB6.SetItemData(Auswahl_Nachtabschaltung_Nutzungstage, 2, 2)

            ' The automation classes are listed from D to A without translation, with values 0 to
            ' 3, so D maps to 0 and A maps to 3.
            Auswahl_Gebaeudeautomation.Items.Add("D")
            VB6.SetItemData(Auswahl_Gebaeudeautomation, 0, 0)

            Auswahl_Gebaeudeautomation.Items.Add("C")
            VB6.SetItemData(Auswahl_Gebaeudeautomation, 1, 1)

            Auswahl_Gebaeudeautomation.Items.Add("B")
            VB6.SetItemData(Auswahl_Gebaeudeautomation, 2, 2)

            Auswahl_Gebaeudeautomation.Items.Add("A")
            VB6.SetItemData(Auswahl_Gebaeudeautomation, 3, 3)

            ' Each of the four system lists reserves index 0 with value 0 for none present. Value
            ' 0 can mean no system only because the loops below number systems from 1.
            Auswahl_Teil8.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            VB6.SetItemData(Auswahl_Teil8, 0, 0)
            ' zaehler is the next free list position, and i_Zaehler is the system number being
            ' checked. Both are Single but only ever hold whole numbers, so CStr prints them
            ' without decimals.
            Dim zaehler As Single = 1
            Dim i_Zaehler As Single


            With VB_Version
                ' Only active systems are listed, so list position and system number can drift
                ' apart. For example, if hot water systems 1 and 3 are active and 2 is not, index
                ' 1 gets value 1 and index 2 gets value 3. With a count of zero the loop does not
                ' run and only the none entry remains.
                For i_Zaehler = 1 To VB_Anzahl_Anlage_Warmwasser
                    If VB_Warmwasser(i_Zaehler).Aktiv Then
                        ' The entry text combines the translated system type, its number and its
                        ' description in parentheses, so two systems with the same description can
                        ' still be told apart.
                        Auswahl_Teil8.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) + " " + CStr(i_Zaehler) + " (" + VB_Warmwasser(i_Zaehler).Bezeichnung + ")")
                        VB6.SetItemData(Auswahl_Teil8, zaehler, i_Zaehler)
                        zaehler = zaehler + 1
                    End If
                Next
            End With

            Auswahl_Teil5.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            VB6.SetItemData(Auswahl_Teil5, 0, 0)
            ' The counter is reset before each list because every list starts its system entries
            ' at index 1, right after its own none entry.
            zaehler = 1

            With VB_Version
                ' The same pattern is applied to heating systems, with each stored value being the
                ' heating system number.
                For i_Zaehler = 1 To VB_Anzahl_Anlage_Heizung
                    If VB_Heizung(i_Zaehler).Aktiv Then
                        Auswahl_Teil5.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) + " " + CStr(i_Zaehler) + " (" + VB_Heizung(i_Zaehler).Bezeichnung + ")")
                        VB6.SetItemData(Auswahl_Teil5, zaehler, i_Zaehler)
                        zaehler = zaehler + 1
                    End If
                Next
            End With

            Auswahl_Teil6.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            VB6.SetItemData(Auswahl_Teil6, 0, 0)
            zaehler = 1

            With VB_Version
                ' The same pattern is applied to residential ventilation systems.
                For i_Zaehler = 1 To VB_Anzahl_Anlage_Wohnungslueftung
                    If VB_Wohnungslueftung(i_Zaehler).Aktiv Then
                        Auswahl_Teil6.Items.Add(MySprache(My.Settings.Beschriftung_Wohnungslueftung) + " " + CStr(i_Zaehler) + " (" + VB_Wohnungslueftung(i_Zaehler).Bezeichnung + ")")
                        VB6.SetItemData(Auswahl_Teil6, zaehler, i_Zaehler)
                        zaehler = zaehler + 1
                    End If
                Next
            End With

            Auswahl_Teil7.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            VB6.SetItemData(Auswahl_Teil7, 0, 0)
            zaehler = 1

            With VB_Version
                ' The same pattern is applied to climate systems. This is the last of the four
                ' system lists.
                For i_Zaehler = 1 To VB_Anzahl_Anlage_Klima
                    If VB_Klima(i_Zaehler).Aktiv Then
                        Auswahl_Teil7.Items.Add(MySprache(My.Settings.Beschriftung_Klima) + " " + CStr(i_Zaehler) + " (" + VB_Klima(i_Zaehler).Bezeichnung + ")")
                        VB6.SetItemData(Auswahl_Teil7, zaehler, i_Zaehler)
                        zaehler = zaehler + 1
                    End If
                Next
            End With

            ' A two-entry list whose values equal their indices.
            Auswahl_PV_Manuell_EE_PE.Items.Add(MySprache(My.Settings.Beschriftung_PV_Manuell_1))
            VB6.SetItemData(Auswahl_PV_Manuell_EE_PE, 0, 0)

            Auswahl_PV_Manuell_EE_PE.Items.Add(MySprache(My.Settings.Beschriftung_PV_Manuell_2))
            VB6.SetItemData(Auswahl_PV_Manuell_EE_PE, 1, 1)


            ' Tabs are found by their key strings, so these keys must match the keys given to the
            ' tabs in the designer. The key Versorgungsbereiche gets the system technology
            ' caption.
            TabControl.Tabs("Randbedingungen").Text = MySprache(My.Settings.Beschriftung_Randbedingungen)
            TabControl.Tabs("Versorgungsbereiche").Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
            TabControl.Tabs("Fensterlueftung").Text = MySprache(My.Settings.Beschriftung_Fensterlueftung)
            TabControl.Tabs("Klimazone").Text = MySprache(My.Settings.Beschriftung_Klimazone)
            TabControl.Tabs("Primaerenergiefaktoren").Text = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren)
            TabControl.Tabs("DIN13370").Text = MySprache(My.Settings.Beschriftung_Unterer_Gebaeudeabschluss)

            Group_Randbedingungen.Text = MySprache(My.Settings.Beschriftung_Randbedingungen)

            Frame_Anlagentechnik.Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)

            Frame_Fensterlueftung.Text = MySprache(My.Settings.Beschriftung_Fensterlueftung)

            ' This frame gets a caption but, unlike the other group boxes, was not styled above.
            Frame_Unterer_Gebaeudeabschluss.Text = MySprache(My.Settings.Beschriftung_Unterer_Gebaeudeabschluss)
            Group_Klimazone.Text = MySprache(My.Settings.Beschriftung_Klimazone)

            Group_Primaerenergiefaktoren.Text = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren)

            Label_Gebaeudetyp.Text = MySprache(My.Settings.Beschriftung_Gebaeudetyp)
            Label_Anlass.Text = MySprache(My.Settings.Beschriftung_Anlass_der_Berechnung)

            Label_Foerderbedingungen.Text = MySprache(My.Settings.Beschriftung_Foerderbedingungen)

            Check_EE_Klasse.Text = MySprache(My.Settings.Beschriftung_EE_Klasse)
            Check_NH_Klasse.Text = MySprache(My.Settings.Beschriftung_NH_Klasse)
            Check_Plus_Klasse.Text = MySprache(My.Settings.Beschriftung_Plus_Klasse)

            Label_Waermebrueckenfaktor.Text = MySprache(My.Settings.Beschriftung_Waermebrueckenfaktor)
            ' The area, volume and dwelling labels each get their own translated caption. No units
            ' are appended here, unlike the storey count below.
            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Bruttoflaeche)
            Label_Nettogrundflaeche.Text = MySprache(My.Settings.Beschriftung_Nettogrundflaeche)
            Label_Nutzflaeche.Text = MySprache(My.Settings.Beschriftung_Nutzflaeche)
            Label_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen)
            Label_Lueftungsvolumen.Text = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)
            Label_Anzahl_Wohneinheiten.Text = MySprache(My.Settings.Beschriftung_Anzahl_Wohneinheiten)
            Label_Nettoflaeche_je_Wohneinheit.Text = MySprache(My.Settings.Beschriftung_Nettoflaeche_je_Wohneinheit)

            Check_Flaeche_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen_Flaeche_Raumdaten)
            Check_Flaechen_Volumen_nach_EnEV.Text = MySprache(My.Settings.Beschriftung_Flaechen_Volumen_nach_EnEV)

            Label_Nutzungsprofil_Normal.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofil)
            Label_Nachtabschaltung.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung)
            Label_Bauart.Text = MySprache(My.Settings.Beschriftung_Bauart)
            Label_Gebaeudeautomation.Text = MySprache(My.Settings.Beschriftung_Gebaeudeautomation)
            Label_Charakteristische_Angaben.Text = MySprache(My.Settings.Beschriftung_Charakteristische_Angaben)
            Label_Charakteristische_Angaben_Laenge.Text = MySprache(My.Settings.Beschriftung_Laenge)
            Label_Charakteristische_Angaben_Breite.Text = MySprache(My.Settings.Beschriftung_Breite)
            Label_Charakteristische_Angaben_Hoehe.Text = MySprache(My.Settings.Beschriftung_Geschosshoehe)
            ' Only this caption gets a unit suffix, added as fixed text after the translation.
            Label_Charakteristische_Angaben_Geschosse.Text = MySprache(My.Settings.Beschriftung_Geschosse) + " [Stk]"

            Label_Aussenluftdurchlaesse_vorhanden.Text = MySprache(My.Settings.Beschriftung_Aussenluftdurchlaesse_vorhanden)

            Label_Nutzungsbedingter_Mindestaußenluftwechsel.Text = MySprache(My.Settings.Beschriftung_Nutzungsbedingter_Mindestaußenluftwechsel)

            Label_Dichtheitspruefung_erfolgt.Text = MySprache(My.Settings.Beschriftung_Dichtheitspruefung_erfolgt)
            Label_Einstufung_der_Dichtheit.Text = MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit)
            Label_Einstufung_der_Dichtheit_Wert.Text = MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_Wert)


            ' The four system labels reuse the same captions as the type prefixes in their list
            ' entries, so label and entries read alike.
            Label_Teil8.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            Label_Teil5.Text = MySprache(My.Settings.Beschriftung_Heizung)
            Label_Teil6.Text = MySprache(My.Settings.Beschriftung_Wohnungslueftung)
            Label_Teil7.Text = MySprache(My.Settings.Beschriftung_Klima)


            Check_DIN13370.Text = MySprache(My.Settings.Beschriftung_DIN13370_durchfuehren)

            Button_Laden.Text = MySprache(My.Settings.Beschriftung_Laden)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            ' The OK button shows the save caption rather than an OK text.
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)


            ' Tooltips are set after every caption and list is filled, so they are applied to
            ' controls whose texts are already final.
            ToolTip_setzen()

            ' The tab gets its caption above but is hidden at the end of construction, while
            ' Check_DIN13370 is still labelled.
            TabControl.Tabs("DIN13370").Visible = False

        Catch ex As Exception
            ' The error is only shown, with the message joined to the stack trace by a hyphen, and
            ' is not rethrown, so the caller still gets a form object.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try


    End Sub

End Class
