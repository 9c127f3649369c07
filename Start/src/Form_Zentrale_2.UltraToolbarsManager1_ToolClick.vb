' Routes each click on a toolbar or menu tool of the main form to an action routine, chosen by the
' clicked tool's key string. The handler keeps no state of its own. It only reads shared settings,
' namely the calculation mode of the non-residential boundary conditions, the version type and the
' template data path, and passes them or fixed codes on to the action routines. Creating or
' loading a project is followed by a rebuild of the menu. Keys that no Case lists are ignored.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock
Imports Lizenzdaten

Partial Public Class Form_Zentrale_2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Raised by the toolbars manager for every tool click. The branch is picked only by
	''' e.Tool.Key, so a tool whose key is renamed in the toolbar definition no longer reaches its
	''' branch here and its click does nothing.
	''' </summary>
	Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

		' Matching is on exact key strings. A key with no matching Case leaves the Select without
		' any action or message.
		Select Case e.Tool.Key

			Case "Menue_Neu"
				' Load_Menue runs after the new project is created so the menu is built from the
				' new state. Reversing the two calls would build it from the previous project.
				Aktion_Neu()
				Load_Menue()


			Case "Menue_Daten_Laden"
				' Same order as for a new project: load first, then rebuild the menu from the
				' loaded data. The two save branches below do not rebuild the menu.
				Aktion_Laden()
				Load_Menue()

			Case "Menue_Daten_Speichern"
				Aktion_Speichern()


			Case "Menue_Daten_Speichern_unter"
				Aktion_Speichern_unter()


			Case "Menue_Firmendaten"
				Aktion_Firmendaten()


			Case "Menue_CAD_Import"
				' The import routine is called with an empty string here.
				Aktion_ArCon_Import("")


			Case "Menue_Drucken_NWB_18599"
				' The non-residential print takes its mode from the current boundary conditions.
				' Both residential print keys below share one routine that takes no argument.
				Aktion_Drucken(VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart)

			Case "Menue_Drucken_WB_18599"
				Aktion_Drucken_Wohnbau()

			Case "Menue_Drucken_WB_4108"
				Aktion_Drucken_Wohnbau()

			Case "Energieausweis_NWB_18599"
				' The certificate routine gets a mode code. The non-residential key forwards the
				' stored calculation mode, the 18599 residential key passes a fixed 3 and the 4108
				' residential key a fixed 2.
				Aktion_Energieausweis(VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart)

			Case "Energieausweis_WB_18599"
				Aktion_Energieausweis(3)

			Case "Energieausweis_WB_4108"
				Aktion_Energieausweis(2)


			Case "Menue_Beenden"
				Aktion_Beenden()


			Case "Menue_Randbedingungen_18599" 'Nichtwohnbau
				Aktion_Form_Nichtwohnbau()


			Case "Menue_Projektbeschreibung_18599"
				Aktion_Form_Projektbeschreibung()


			Case "Menue_Vorbemerkung_18599"
				Aktion_Form_Vorbemerkung()


			Case "Menue_Primaerenergiefaktoren_18599"
				Aktion_Form_Energiefaktoren()


			Case "Menue_MZM_Zonen"
				Aktion_Form_Zonen()


			Case "Menue_MZM_Ergebnisse"
				Aktion_Form_Ergebnisse()


			Case "Menue_EZM_Zone"
				Aktion_Form_Ein_Zonen_Modell_Allgemeines()


			Case "Menue_EZM_Ergebnisse"
				Aktion_Form_Ein_Zonen_Modell_Ergebnisse()

			Case "Menue_Anbau_Daten"
				Aktion_Form_Anbau_Daten()

			Case "Menue_Anbau_Ergebnisse"
				Aktion_Form_Anbau_Ergebnisse()

			Case "Menue_Berechnungsverfahren_4108" 'Wohnbau
				Aktion_Form_Wohnbau_Berechnungsverfahren()

			Case "Menue_Randbedingungen_4108" 'Wohnbau
				Aktion_Form_Wohnbau()


			Case "Menue_Projektbeschreibung_4108"
				' The 4108 keys for project description, preliminary remarks and energy factors
				' open the same forms as their 18599 counterparts above.
				Aktion_Form_Projektbeschreibung()


			Case "Menue_Vorbemerkung_4108"
				Aktion_Form_Vorbemerkung()


			Case "Menue_Primaerenergiefaktoren_4108"
				Aktion_Form_Energiefaktoren()


			Case "Menue_Ergebnisse_4108"
				Aktion_Form_Ergebnisse_4108()


			Case "Menue_Referenzbauteil"
				Aktion_Form_Referenzbauteil()


			Case "Menue_Referenzfenster"
				Aktion_Form_Referenzfenster()


			Case "Menue_Wand"
				Aktion_Form_Wand()


			Case "Menue_Fenster"
				Aktion_Form_Fenster()


			Case "Menue_Sohle"
				Aktion_Form_Sohle()


			Case "Menue_Decke"
				Aktion_Form_Decke()


			Case "Menue_Dach"
				Aktion_Form_Dach()


			Case "Menue_Dachfenster"
				Aktion_Form_Dachfenster()


			Case "Menue_Abseite"
				Aktion_Form_Abseite()


			Case "Menue_Kellerbauteil"
				Aktion_Form_Kellerbauteil()


			Case "Menue_Wintergarten"
				Aktion_Form_Wintergarten()


			Case "Menue_TWD"
				Aktion_Form_TWD()


			Case "Menue_Raum"
				Aktion_Form_Raum()


			Case "Menue_Bauteile_Uebersicht"
				Aktion_Bauteile_Uebersicht()


			Case "Menue_Beleuchtung_18599"
				Aktion_Form_Beleuchtung()

			Case "Menue_Heizung_18599"
				Aktion_Form_Heizung()

			Case "Menue_Warmwasser_18599"
				Aktion_Form_Warmwasser()

			Case "Menue_Klima_18599"
				' Only version types 6 and 7 have a branch. For any other VB_Version.Typ this key
				' does nothing, and the same holds for the ventilation key below.
				If VB_Version.Typ = 6 Then
					Aktion_Form_Klima_NWB()
				ElseIf VB_Version.Typ = 7 Then
					Aktion_Form_Klima_WB()
				End If

			Case "Menue_Lueftung_18599"
				If VB_Version.Typ = 6 Then
					Aktion_Form_Luftaufbereitung()
				ElseIf VB_Version.Typ = 7 Then
					Aktion_Form_Wohnungslueftung()
				End If

			Case "Menue_Uebersicht_Warmwasser_4108" 'Wohnbau
				Aktion_Form_Warmwasser_WB()

			Case "Menue_Bearbeiten_Warmwasser_4108" 'Wohnbau
				Aktion_Form_Warmwasser_WB_Detail()

			Case "Menue_Laden_Warmwasser_4108" 'Wohnbau
				Aktion_Form_Warmwasser_WB_Laden()

			Case "Menue_Speichern_Warmwasser_4108" 'Wohnbau
				Aktion_Form_Warmwasser_WB_Speichern()

			Case "Menue_Uebersicht_Heizung_4108" 'Wohnbau
				Aktion_Form_Heizung_WB()

			Case "Menue_Bearbeiten_Heizung_4108" 'Wohnbau
				Aktion_Form_Heizung_WB_Detail()

			Case "Menue_Laden_Heizung_4108" 'Wohnbau
				Aktion_Form_Heizung_WB_Laden()

			Case "Menue_Speichern_Heizung_4108" 'Wohnbau
				Aktion_Form_Heizung_WB_Speichern()

			Case "Menue_Uebersicht_Lueftung_4108" 'Wohnbau
				Aktion_Form_Lueftung_WB()

			Case "Menue_Bearbeiten_Lueftung_4108" 'Wohnbau
				Aktion_Form_Lueftung_WB_Detail()

			Case "Menue_Laden_Lueftung_4108" 'Wohnbau
				Aktion_Form_Lueftung_WB_Laden()

			Case "Menue_Speichern_Lueftung_4108" 'Wohnbau
				Aktion_Form_Lueftung_WB_Speichern()

			Case "Menue_Klima_4108" 'Wohnbau
				' Unlike the 18599 climate key, this key opens the residential climate form
				' without checking the version type.
				Aktion_Form_Klima_WB()

			Case "Menue_Laden_Anlage_4108" 'Wohnbau
				Aktion_Form_Anlage_WB_Laden()

			Case "Menue_Speichern_Anlage_4108" 'Wohnbau
				Aktion_Form_Anlage_WB_Speichern()

			Case "Menue_Gebaeude_drehen"
				Aktion_Form_Gebaeude_Drehen()

			Case "Menue_Gebaeude_spiegeln"
				Aktion_Form_Gebaeude_Spiegeln()

			Case "Menue_Investitionskosten"
				Aktion_Form_Investitionskosten_Allgemein()

			Case "Menue_Investitionskosten_Positionen"
				Aktion_Form_Investitionskosten_Positionen()


			Case "Menue_EEWaermeG"
				Aktion_Form_ErneuerbareEnergien()

			Case "Menue_Manuelle_Werte"
				Aktion_Form_Manuelle_Werte()

			Case "Menue_KfW_XML"
				Aktion_Form_KfW_XML()

			Case "Menue_ISFP"
				Aktion_ISFP()

			Case "Menue_Sommerlicher_Waermeschutz_Randbedingungen"
				Aktion_Form_SommerlicherWaermeschutz_Randbedingungen()

			Case "Menue_Sommerlicher_Waermeschutz_Raeume"
				Aktion_Form_SommerlicherWaermeschutz_Raum()

			Case "Menue_DB_Nutzungsprofile_18599"
				Aktion_Form_Nutzungsprofile()

			Case "Menue_DB_Nutzungsprofile_18599_EFH"
				' The EFH key passes 0 and the MFH key passes 1 to the same profile routine.
				Aktion_Form_Nutzungsprofil_WB(0)

			Case "Menue_DB_Nutzungsprofile_18599_MFH"
				Aktion_Form_Nutzungsprofil_WB(1)

			Case "Menue_DB_Richtwerte_Warmwasser"
				Aktion_Form_RichtwerteWW()

			Case "Menue_DB_Baustoffe"
				Aktion_Form_Baustoffe()

			Case "Menue_DB_Verglasung"
				Aktion_Form_Verglasung()

			Case "Menue_DB_Rahmen"
				Aktion_Form_Rahmen()

			Case "Menue_DB_Abstandshalter"
				Aktion_Form_Abstandshalter()

			Case "Menue_Handbuch"
				Aktion_Form_Handbuch()

			Case "Menue_EnEV_2009"
				' Each document key passes the file name separately from the folder. The folder is
				' built as VB_Version.DatenPfadVorlagen followed by "\Dokumente\", so the routine
				' receives a folder ending in a backslash.
				Aktion_Form_PDF_Laden("EnEV-2009.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_EnEV_2014"
				Aktion_Form_PDF_Laden("EnEV-2014.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_GEG_2020"
				Aktion_Form_PDF_Laden("GEG-2020.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_GEG_2023"
				Aktion_Form_PDF_Laden("GEG-2023.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_GEG_2024"
				Aktion_Form_PDF_Laden("GEG-2024.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_BEG_2021"
				Aktion_Form_PDF_Laden("BEG-2021.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_BEG_2022"
				Aktion_Form_PDF_Laden("BEG-2022.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_BEG_2024"
				Aktion_Form_PDF_Laden("BEG-2024.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_EEWaermG"
				Aktion_Form_PDF_Laden("EEWaermeG-2009.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Vergleichsberechnungen"
				' This key has no "Menue_" prefix, unlike the other document keys. The Case must
				' match the tool's key exactly as registered.
				Aktion_Form_PDF_Laden("Vergleichsberechnung18599.pdf", VB_Version.DatenPfadVorlagen & "\Dokumente\")

			Case "Menue_Lizenzdatei_einlesen"
				Aktion_Form_Lizenzdatei_2022_einlesen()

			Case "Menue_Testlizenz"
				Aktion_Form_Testlizenz()

			' Both keys open the same lock dialog.
			Case "Menue_Lock", "Menue_Freischalten"
				Aktion_Form_Lock()

			Case "Menue_MDI_schliessen"
				Alle_MDI_Formulare_Zentrale_Schliessen()

			Case "Menue_Versionsinfo"
				Aktion_Form_Versionsinfo()

			Case "Menue_Info_Software"
				Aktion_Form_Info()

			' The ten recent-file entries share one branch. Any entry beyond ten would need its
			' key added to this list.
			Case "Eintrag_Geladene_Dateien_1", "Eintrag_Geladene_Dateien_2", "Eintrag_Geladene_Dateien_3", "Eintrag_Geladene_Dateien_4", "Eintrag_Geladene_Dateien_5", "Eintrag_Geladene_Dateien_6", "Eintrag_Geladene_Dateien_7", "Eintrag_Geladene_Dateien_8", "Eintrag_Geladene_Dateien_9", "Eintrag_Geladene_Dateien_10"
				' The caption is read back from the manager's Tools collection using the clicked
				' key and passed on. Whatever text the entry displays is therefore exactly what
				' Eintrag_Geladene_Dateien receives.
				Eintrag_Geladene_Dateien(Me.UltraToolbarsManager1.Tools(e.Tool.Key).SharedProps.Caption)

		End Select


	End Sub

End Class
