' Sets the display text of the main form's ribbon tabs, ribbon groups, toolbar tools, status bar
' panel and docked panes. Most captions come from passing a value from My.Settings through
' MySprache; a few literal strings are assigned as they stand. The single method Load_Sprache
' works inside an outer With block on the toolbar manager's Tools collection. For each tab it
' briefly switches to a With block on the Ribbon.Tabs collection, so the meaning of a leading dot
' changes with the nesting. Tools, tabs and groups are found by string keys, which must match the
' keys defined for those controls.
Partial Public Class Form_Zentrale_2
    Inherits Form

    ''' <summary>
    ''' Only assigns text and creates, hides or removes nothing, so every key named here must
    ''' already exist on the toolbar manager, tab or group. Calling it again rewrites the same
    ''' captions from whatever MySprache returns at that time.
    ''' </summary>
    Private Sub Load_Sprache()

        'Menü Datei
        With UltraToolbarsManager1.Tools
            ' Item keys are tool keys, and the setting name often differs from them
            ' (Menue_Daten_Laden reads Menue_Laden). Renaming a tool therefore means editing the
            ' string key here, not the setting.
            .Item("Menue_Neu").SharedProps.Caption = MySprache(My.Settings.Menue_Neu)
            .Item("Menue_Daten_Laden").SharedProps.Caption = MySprache(My.Settings.Menue_Laden)
            .Item("Menue_Daten_Speichern").SharedProps.Caption = MySprache(My.Settings.Menue_Speichern)
            .Item("Menue_Daten_Speichern_unter").SharedProps.Caption = MySprache(My.Settings.Menue_Speichern_unter)
            .Item("Menue_Firmendaten").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Firmendaten)
            .Item("Menue_CAD_Import").SharedProps.Caption = MySprache(My.Settings.Beschriftung_CAD_Import)
            ' All three print tools read Beschriftung_Drucken, and the three certificate tools
            ' below all read Beschriftung_Energieausweis. Changing one of those settings changes
            ' three captions at once, and the tools differ only by their key suffix.
            .Item("Menue_Drucken_NWB_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Drucken)
            .Item("Menue_Drucken_WB_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Drucken)
            .Item("Menue_Drucken_WB_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Drucken)
            .Item("Energieausweis_NWB_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Energieausweis)
            .Item("Energieausweis_WB_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Energieausweis)
            .Item("Energieausweis_WB_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Energieausweis)
            .Item("Menue_Beenden").SharedProps.Caption = MySprache(My.Settings.Menue_Beenden)

            'Oberes Menü Allgemeines
            With UltraToolbarsManager1.Ribbon.Tabs

                ' Inside this inner With a leading dot means Ribbon.Tabs, and one level deeper the
                ' tab returned by Item. So .Caption is the tab's own caption and .Groups(...)
                ' reaches groups of that tab; after the End With lines the dot means the Tools
                ' collection again.
                With .Item("Obermenue_Allgemeines_18599")
                    .Caption = MySprache(My.Settings.Beschriftung_Allgemeines)
                    ' The tab and its first group both read Beschriftung_Allgemeines, so they show
                    ' the same text; the 4108 tab below does the same.
                    .Groups("Group_Allgemeines_18599").Caption = MySprache(My.Settings.Beschriftung_Allgemeines)
                    .Groups("Group_MZM").Caption = MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell)
                    .Groups("Group_EZM").Caption = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell)
                    ' This group caption is a literal and skips MySprache, unlike its sibling
                    ' groups; the tool Menue_Anbau below gets the same literal.
                    .Groups("Group_Anbau").Caption = "Erweiterung und Ausbau"
                End With

            End With

            ' Back on the Tools collection. The _18599 tools here and the _4108 tools further down
            ' reuse the same settings in pairs, e.g. both Randbedingungen tools read
            ' Beschriftung_Randbedingungen.
            .Item("Menue_Randbedingungen_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Randbedingungen)
            .Item("Menue_Projektbeschreibung_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Projektbeschreibung)
            .Item("Menue_Vorbemerkung_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Vorbemerkung)
            .Item("Menue_Primaerenergiefaktoren_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren)

            'MZM
            .Item("Menue_MZM_Zonen").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Gebaeudezonen)
            ' Menue_Ergebnisse is shared by the MZM, EZM, Anbau and 4108 results tools, so all
            ' four show the same caption.
            .Item("Menue_MZM_Ergebnisse").SharedProps.Caption = MySprache(My.Settings.Menue_Ergebnisse)
            'EZM
            .Item("Menue_EZM_Zone").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Gebaeudezone)
            .Item("Menue_EZM_Ergebnisse").SharedProps.Caption = MySprache(My.Settings.Menue_Ergebnisse)

            'Anbau
            .Item("Menue_Anbau").SharedProps.Caption = "Erweiterung und Ausbau"
            ' Literal caption that stays the same whatever MySprache returns.
            .Item("Menue_Anbau_Daten").SharedProps.Caption = "Daten"
            .Item("Menue_Anbau_Ergebnisse").SharedProps.Caption = MySprache(My.Settings.Menue_Ergebnisse)
            'EE-Energie-/Wärmeerzeugung
            .Item("Menue_EEWaermeG").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

            'Oberes Menü Allgemeines
            With UltraToolbarsManager1.Ribbon.Tabs

                ' Second visit to Ribbon.Tabs, this time for the 4108 tab; each tab gets its own
                ' short With block between runs of tool assignments.
                With .Item("Obermenue_Allgemeines_4108")
                    .Caption = MySprache(My.Settings.Beschriftung_Allgemeines)
                    .Groups("Group_Allgemeines_4108").Caption = MySprache(My.Settings.Beschriftung_Allgemeines)
                End With

            End With

            .Item("Menue_Berechnungsverfahren_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Berechnungsverfahren)
            .Item("Menue_Randbedingungen_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Randbedingungen)
            .Item("Menue_Projektbeschreibung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Projektbeschreibung)
            .Item("Menue_Vorbemerkung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Vorbemerkung)
            .Item("Menue_Primaerenergiefaktoren_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Primaerenergiefaktoren)
            .Item("Menue_Ergebnisse_4108").SharedProps.Caption = MySprache(My.Settings.Menue_Ergebnisse)

            'Oberes Menü Bauteile
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Bauteile")
                    .Caption = MySprache(My.Settings.Beschriftung_Bauteile)
                    ' Key names and setting names do not line up here: Group_Bauteilaufbauten
                    ' reads Beschriftung_Referenzbauteile, while the tool Menue_Referenzbauteil
                    ' below reads Beschriftung_Bauteilaufbauten. Go by these assignments, not by
                    ' the names.
                    .Groups("Group_Bauteilaufbauten").Caption = MySprache(My.Settings.Beschriftung_Referenzbauteile)
                    .Groups("Group_Bauteile").Caption = MySprache(My.Settings.Beschriftung_Bauteile)
                    .Groups("Group_Bauteiluebersicht").Caption = MySprache(My.Settings.Beschriftung_Bauteiluebersicht)
                End With

            End With

            '237 EnEV2009
            .Item("Menue_Referenzbauteil").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Bauteilaufbauten)
            .Item("Menue_Referenzfenster").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Referenzfenster)
            .Item("Menue_Raum").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Raum)
            .Item("Menue_Wand").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Wand)
            ' Menue_Fenster reads Beschriftung_Oeffnung; Beschriftung_Fenster is used instead for
            ' Menue_DB_Fenster on the database tab.
            .Item("Menue_Fenster").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Oeffnung)
            .Item("Menue_Sohle").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Sohle)
            .Item("Menue_Decke").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Decke)
            .Item("Menue_Dach").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Dach)
            .Item("Menue_Dachfenster").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Dachfenster)
            .Item("Menue_Abseite").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Abseitenwand)
            .Item("Menue_Kellerbauteil").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Kellerbauteil)
            .Item("Menue_Wintergarten").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Wintergarten)
            .Item("Menue_TWD").SharedProps.Caption = MySprache(My.Settings.Beschriftung_TWD)

            .Item("Menue_Bauteile_Uebersicht").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Bauteiluebersicht)

            'Oberes Menü Anlagentechnik
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Anlagentechnik_18599")
                    .Caption = MySprache(My.Settings.Beschriftung_Anlagentechnik)
                    .Groups("Group_Anlagentechnik_18599").Caption = MySprache(My.Settings.Beschriftung_Anlagentechnik)
                End With

            End With

            'DIN V 18599
            .Item("Menue_Beleuchtung_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Beleuchtung)
            .Item("Menue_Heizung_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Heizung)
            .Item("Menue_Warmwasser_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Warmwasser)
            .Item("Menue_Klima_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Klima)
            .Item("Menue_Lueftung_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Lueftung)

            'Oberes Menü Anlagentechnik
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Anlagentechnik_4108")
                    .Caption = MySprache(My.Settings.Beschriftung_Anlagentechnik)
                    .Groups("Group_Anlagentechnik_4108").Caption = MySprache(My.Settings.Beschriftung_Anlagentechnik)
                End With

            End With

            'Anlagentechnik 4108
            .Item("Menue_Heizung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Heizung)
            .Item("Menue_Warmwasser_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Warmwasser)
            .Item("Menue_Lueftung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Lueftung)
            .Item("Menue_Klima_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Klima)

            ' The three overview tools share Beschriftung_Uebersicht and the three edit tools
            ' below share Beschriftung_Bearbeiten. They are told apart only by their keys, so each
            ' still needs its own line.
            .Item("Menue_Uebersicht_Heizung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Uebersicht)
            .Item("Menue_Uebersicht_Warmwasser_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Uebersicht)
            .Item("Menue_Uebersicht_Lueftung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Uebersicht)

            .Item("Menue_Bearbeiten_Heizung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Bearbeiten)
            .Item("Menue_Bearbeiten_Warmwasser_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Bearbeiten)
            .Item("Menue_Bearbeiten_Lueftung_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Bearbeiten)

            'Laden & Speichern von Anlagen
            .Item("Menue_Laden_Anlage_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Laden)
            ' Saving a plant reads Beschriftung_Speichern, a different setting from
            ' Menue_Speichern used by the file menu's save tool.
            .Item("Menue_Speichern_Anlage_4108").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Speichern)

            'Oberes Menü Energieberatung
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Energieberatung")
                    .Caption = MySprache(My.Settings.Beschriftung_Energieberatung)
                    .Groups("Group_Energieberatung_Optimierung").Caption = MySprache(My.Settings.Beschriftung_Optimieren)
                    .Groups("Group_Energieberatung_Investitionskosten").Caption = MySprache(My.Settings.Beschriftung_Investitionskosten)
                    ' This group shares Beschriftung_Manuelle_Gebaeudedaten with the tool
                    ' Menue_Manuelle_Werte below, and Group_ISFP shares
                    ' Beschriftung_MeinSanierungsfahrplan with Menue_ISFP.
                    .Groups("Group_Energieberatung_Manuelle_Daten").Caption = MySprache(My.Settings.Beschriftung_Manuelle_Gebaeudedaten)
                    .Groups("Group_ISFP").Caption = MySprache(My.Settings.Beschriftung_MeinSanierungsfahrplan)
                End With

            End With

            '11.02.2013
            .Item("Menue_Gebaeude_drehen").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Gebaeude_drehen)
            .Item("Menue_Gebaeude_spiegeln").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Gebaeude_spiegeln)
            ' The tool reads Beschriftung_Investitionen_Allgemeines while its group reads
            ' Beschriftung_Investitionskosten, so tool and group can show different texts.
            .Item("Menue_Investitionskosten").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Investitionen_Allgemeines)
            .Item("Menue_Manuelle_Werte").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Manuelle_Gebaeudedaten)
            .Item("Menue_ISFP").SharedProps.Caption = MySprache(My.Settings.Beschriftung_MeinSanierungsfahrplan)

            'Oberes Menü Sommerlicher Wärmeschutz
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Sommerlicher_Waermeschutz")
                    '16.07.2013
                    .Caption = MySprache(My.Settings.Menue_SommerlicherWaermeschutz)
                    ' The tab, its group and the Menue_Sommerlicher_Waermeschutz tool below all
                    ' read Menue_SommerlicherWaermeschutz.
                    .Groups("Group_Sommerlicher_Waermeschutz").Caption = MySprache(My.Settings.Menue_SommerlicherWaermeschutz)
                End With

            End With

            '16.07.2013
            .Item("Menue_Sommerlicher_Waermeschutz").SharedProps.Caption = MySprache(My.Settings.Menue_SommerlicherWaermeschutz)
            ' Reuses Beschriftung_Randbedingungen, the same setting as the 18599 and 4108
            ' Randbedingungen tools.
            .Item("Menue_Sommerlicher_Waermeschutz_Randbedingungen").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Randbedingungen)
            .Item("Menue_Sommerlicher_Waermeschutz_Raeume").SharedProps.Caption = MySprache(My.Settings.Menue_SommerlicherWaermeschutz_Raum)

            'Oberes Menü Datenbank
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Datenbank")
                    .Caption = MySprache(My.Settings.Menue_Datenbank)
                    ' The NWB and WB groups show the same text from Beschriftung_Nutzungsprofile,
                    ' as do the two Menue_DB_Nutzungsprofile tools without EFH or MFH below. Only
                    ' EFH and MFH get settings of their own.
                    .Groups("Group_Nutzungsprofile_NWB").Caption = MySprache(My.Settings.Beschriftung_Nutzungsprofile)
                    .Groups("Group_Nutzungsprofile_WB").Caption = MySprache(My.Settings.Beschriftung_Nutzungsprofile)
                    .Groups("Group_Baustoffe").Caption = MySprache(My.Settings.Menue_Baustoffe)
                End With

            End With

            .Item("Menue_DB_Nutzungsprofile_18599").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Nutzungsprofile)
            .Item("Menue_DB_Nutzungsprofile_18599_WB").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Nutzungsprofile)
            .Item("Menue_DB_Nutzungsprofile_18599_EFH").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Einfamilienhaus)
            .Item("Menue_DB_Nutzungsprofile_18599_MFH").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Mehrfamilienhaus)
            .Item("Menue_DB_Richtwerte_Warmwasser").SharedProps.Caption = MySprache(My.Settings.Menue_RichtwerteWW)
            .Item("Menue_DB_Baustoffe").SharedProps.Caption = MySprache(My.Settings.Menue_Baustoffe)
            .Item("Menue_DB_Fenster").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Fenster)
            .Item("Menue_DB_Verglasung").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Verglasung)
            .Item("Menue_DB_Rahmen").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Rahmen)
            .Item("Menue_DB_Abstandshalter").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Abstandshalter)

            'Oberes Menü Hilfe
            With UltraToolbarsManager1.Ribbon.Tabs

                With .Item("Obermenue_Hilfe")
                    ' Tab, group Group_Hilfe and the tool Menue_Hilfe all read Beschriftung_Hilfe.
                    .Caption = MySprache(My.Settings.Beschriftung_Hilfe)
                    .Groups("Group_Hilfe").Caption = MySprache(My.Settings.Beschriftung_Hilfe)
                    .Groups("Group_Dokumente").Caption = MySprache(My.Settings.Beschriftung_Dokumente)
                End With

            End With

            .Item("Menue_Hilfe").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Hilfe)
            .Item("Menue_Handbuch").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Handbuch)
            ' The year is appended after the MySprache call, so it stays fixed while the word
            ' before it comes from the setting. For example, if MySprache returns X for
            ' Menue_Dokument_GEG, the three GEG tools read "X 2020", "X 2023" and "X 2024".
            .Item("Menue_EnEV_2009").SharedProps.Caption = MySprache(My.Settings.Menue_Dokument_EnEV) + " 2009"
            .Item("Menue_EnEV_2014").SharedProps.Caption = MySprache(My.Settings.Menue_Dokument_EnEV) + " 2014"
            .Item("Menue_GEG_2020").SharedProps.Caption = MySprache(My.Settings.Menue_Dokument_GEG) + " 2020"
            .Item("Menue_GEG_2023").SharedProps.Caption = MySprache(My.Settings.Menue_Dokument_GEG) + " 2023"
            .Item("Menue_GEG_2024").SharedProps.Caption = MySprache(My.Settings.Menue_Dokument_GEG) + " 2024"
            ' The BEG tools get fixed literals with no MySprache call.
            .Item("Menue_BEG_2021").SharedProps.Caption = "BEG 2021"
            .Item("Menue_BEG_2022").SharedProps.Caption = "BEG 2022"
            .Item("Menue_BEG_2024").SharedProps.Caption = "BEG 2024"
            ' Menue_EEWaermG is a different key from Menue_EEWaermeG set earlier, and both tools
            ' read Beschriftung_Erneuerbare_Energien.
            .Item("Menue_EEWaermG").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

            ' Literal caption that MySprache does not affect.
            .Item("Vergleichsberechnungen").SharedProps.Caption = "DIN V 18599 Validierung"

            ' None of the settings read for the remaining tools here is used by any other tool in
            ' this method.
            .Item("Menue_Lizenzdatei_einlesen").SharedProps.Caption = MySprache(My.Settings.Menue_LizenzdateiEinlesen)
            .Item("Menue_Freischalten").SharedProps.Caption = MySprache(My.Settings.Beschriftung_Freischalten)
            .Item("Menue_Testlizenz").SharedProps.Caption = MySprache(My.Settings.Menue_Testlizenz)
            .Item("Menue_MDI_schliessen").SharedProps.Caption = MySprache(My.Settings.Menue_AlleFormulareBeenden)
            .Item("Menue_Versionsinfo").SharedProps.Caption = MySprache(My.Settings.Menue_Versionsinfo)
            .Item("Menue_Info_Software").SharedProps.Caption = MySprache(My.Settings.Menue_Info)

        End With

        'Statusleiste (Freischaltcode)
        With UltraStatusBar
            ' Appends a colon with &, so the panel keyed StripStatusLizenz shows the looked-up
            ' text followed by ":".
            .Panels("StripStatusLizenz").Text = MySprache(My.Settings.Beschriftung_Lizenz) & ":"
        End With

        'Windows "Ergebnisse" und "Plausibilitätsprüfung"
        With UltraDockManager1
            ' Panes are reached by position, not by key: index 0 and index 2 get captions and
            ' index 1 is left as it is. Reordering the panes in the dock manager would put these
            ' texts on other panes.
            .ControlPanes(0).Text = MySprache(My.Settings.Beschriftung_Ergebnisse)
            .ControlPanes(2).Text = MySprache(My.Settings.Beschriftung_Plausibilitaetspruefung)
        End With

        'Hilfemenü
        SwitchButton_EnEV_KfW.OnText = "GEG"
        ' Set last, outside every With block: the switch shows the literal GEG when on and BEG
        ' when off, and neither text goes through MySprache.
        SwitchButton_EnEV_KfW.OffText = "BEG"

    End Sub

End Class
