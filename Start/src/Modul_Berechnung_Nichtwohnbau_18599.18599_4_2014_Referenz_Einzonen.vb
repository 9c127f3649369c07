' Runs the part-4 2014 calculation from the DLL_18599 library for three cases: each zone of the
' reference building, the single-zone actual building, and the single-zone reference building.
' Every case follows the same order of steps: create a new Class_18599_4_2014, set Konstante, call
' Clear, fill the usage profiles and systems, assign DLL_Zone, pack the windows and roof windows,
' set the usage condition numbers, call Berechnung(1) and then Berechnung(2), and copy DLL_Zone
' and DLL_Zone_Ergebnisse back into module-level arrays. When the Anbau_P9_A4 flag is off,
' DLL_Referenzgebaeude is set and reference systems are swapped in. When the flag is on, the
' actual systems are copied over unchanged.
Partial Module Modul_Berechnung_Nichtwohnbau_18599

	'###############################################################################################################################################################################################
	'Zonenbilanz Referenzgebäude Mehrzonen

	Sub Berechnen_NWB_18599_4_2014_Referenzgebaeude()
		' Zones are numbered from 1 to VB_Anzahl_Zonen. A zone that is inactive or has an empty
		' Bezeichnung is skipped, so its reference entries and result slots keep whatever they
		' held before.
		For Zone = 1 To VB_Anzahl_Zonen
			If VB_Zonen(Zone).Aktiv = True Then
				If VB_Zonen(Zone).Bezeichnung <> "" Then

					' A new instance is created for each zone, so the window list and results of
					' one zone are never mixed into the next.
					Dim My18599 As New DLL_18599.Class_18599_4_2014

					My18599.Konstante = VB_Konstante
					With My18599
						.Clear()
						' DLL_Referenzgebaeude is only ever set to True here. When Anbau_P9_A4 is
						' on, the flag keeps whatever value the new instance has after Clear.
						If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then .DLL_Referenzgebaeude = True
						' The profile numbers are read from the reference zone entry itself, so
						' those Nr fields must already be set before this runs.
						VB_Zonen_Referenzgebaeude(Zone).Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Zonen_Referenzgebaeude(Zone).Nutzungsprofil_Normal_Nr)
						VB_Zonen_Referenzgebaeude(Zone).Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Zonen_Referenzgebaeude(Zone).Nutzungsprofil_WE_Nr)
						VB_Zonen_Referenzgebaeude(Zone).Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Zonen_Referenzgebaeude(Zone).RichtwerteWW_Nutzung)

						If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
							' This is a two-step lookup. The zone's actual system number picks the
							' actual system, and that system's Referenzanlage picks the reference
							' system. For example, Beleuchtung_Nr 3 with
							' VB_Beleuchtung(3).Referenzanlage = 2 yields
							' VB_Beleuchtung_Referenzgebaeude(2). Heating and hot water are mapped
							' this way for all five slots, 0 to 4.
							VB_Zonen_Referenzgebaeude(Zone).Beleuchtung = VB_Beleuchtung_Referenzgebaeude(VB_Beleuchtung(VB_Zonen(Zone).Beleuchtung_Nr).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(0) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(Zone).Heizung_Nr(0)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(1) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(Zone).Heizung_Nr(1)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(2) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(Zone).Heizung_Nr(2)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(3) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(Zone).Heizung_Nr(3)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(4) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Zonen(Zone).Heizung_Nr(4)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(0) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(Zone).Warmwasser_Nr(0)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(1) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(Zone).Warmwasser_Nr(1)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(2) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(Zone).Warmwasser_Nr(2)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(3) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(Zone).Warmwasser_Nr(3)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(4) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Zonen(Zone).Warmwasser_Nr(4)).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung = VB_Luftaufbereitung_Referenzgebaeude(VB_Luftaufbereitung(VB_Zonen(Zone).Luftaufbereitung_Nr).Referenzanlage)
							VB_Zonen_Referenzgebaeude(Zone).Klima = VB_Klima_Referenzgebaeude(VB_Klima(VB_Zonen(Zone).Klima_Nr).Referenzanlage)
						Else
							' With Anbau_P9_A4 on, the reference zone takes the actual zone's
							' systems slot for slot, so both buildings are calculated with the
							' same equipment.
							VB_Zonen_Referenzgebaeude(Zone).Beleuchtung = VB_Zonen(Zone).Beleuchtung
							VB_Zonen_Referenzgebaeude(Zone).Heizung(0) = VB_Zonen(Zone).Heizung(0)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(1) = VB_Zonen(Zone).Heizung(1)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(2) = VB_Zonen(Zone).Heizung(2)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(3) = VB_Zonen(Zone).Heizung(3)
							VB_Zonen_Referenzgebaeude(Zone).Heizung(4) = VB_Zonen(Zone).Heizung(4)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(0) = VB_Zonen(Zone).Warmwasser(0)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(1) = VB_Zonen(Zone).Warmwasser(1)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(2) = VB_Zonen(Zone).Warmwasser(2)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(3) = VB_Zonen(Zone).Warmwasser(3)
							VB_Zonen_Referenzgebaeude(Zone).Warmwasser(4) = VB_Zonen(Zone).Warmwasser(4)
							VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung = VB_Zonen(Zone).Luftaufbereitung
							VB_Zonen_Referenzgebaeude(Zone).Klima = VB_Zonen(Zone).Klima
						End If

						' DLL_Zone is assigned only after the profiles and systems are filled, so
						' the calculation receives the completed zone.
						.DLL_Zone = VB_Zonen_Referenzgebaeude(Zone)
						'#############################################################################################################################################
						'Bauteile die zur Zone gehören

						Dim i_BT As Single = 0


						'Fenster
						For Bauteil = 1 To VB_Anzahl_BT_Fenster
							'Wenn eine Zonennummer dem Bauteil zugeordnet ist
							If VB_BT_Fenster(Bauteil).Zone1 = Zone Or VB_BT_Fenster(Bauteil).Zone2 = Zone Then
								' A window counts for this zone if either Zone1 or Zone2 matches
								' it. Windows with zero area are skipped, which keeps
								' DLL_Bauteil_Fenster packed from index 0 with no gaps.
								If VB_BT_Fenster(Bauteil).Flaeche <> 0 Then
									.DLL_Bauteil_Fenster(i_BT) = VB_BT_Fenster(Bauteil)
									i_BT += 1
								End If
							End If
						Next

						'Dachfenster
						For Bauteil = 1 To VB_Anzahl_BT_Dachfenster
							'Wenn eine Zonennummer dem Bauteil zugeordnet ist
							If VB_BT_Dachfenster(Bauteil).Zone1 = Zone Or VB_BT_Dachfenster(Bauteil).Zone2 = Zone Then
								If VB_BT_Dachfenster(Bauteil).Flaeche <> 0 Then
									' Roof windows go into the same DLL_Bauteil_Fenster array,
									' continuing the index after the facade windows. For example,
									' 3 windows and 2 roof windows fill indices 0 to 4.
									.DLL_Bauteil_Fenster(i_BT) = VB_BT_Dachfenster(Bauteil)
									i_BT += 1
								End If
							End If
						Next

						'#############################################################################################################################################

						.DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
						' The usage condition numbers come from VB_Zonen, whereas the profiles
						' above were looked up through the reference entry's own Nr fields.
						.DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr
						' Berechnung(1) is called before Berechnung(2), and both run on the same
						' instance state.
						.Berechnung(1)
						.Berechnung(2)

						' The lighting inputs and the results are stored per zone number. The
						' whole reference zone entry is then overwritten with DLL_Zone, so any
						' values the DLL filled in become visible to later steps.
						VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(Zone) = .DLL_Zone.Beleuchtung
						VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(Zone) = .DLL_Zone_Ergebnisse
						VB_Zonen_Referenzgebaeude(Zone) = .DLL_Zone
					End With
				End If
			End If
		Next
	End Sub

	'###############################################################################################################################################################################################
	'Zonenbilanz Einzonengebäude

	Sub Berechnen_NWB_18599_4_2014_Einzonengebaeude()
		' The actual single-zone building uses one instance for the whole building and applies no
		' zone filter.
		Dim My18599 As New DLL_18599.Class_18599_4_2014

		My18599.Konstante = VB_Konstante
		With My18599
			.Clear()

			' Both the normal and the WE profile come from the same
			' Nutzungsprofil_Ein_Zonen_Modell index.
			VB_Einzonengebaeude.Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
			VB_Einzonengebaeude.Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
			VB_Einzonengebaeude.Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Einzonengebaeude.RichtwerteWW_Nutzung)

			' Only heating and hot water slot 0 are filled. The systems are looked up directly
			' from the actual system tables, without any reference mapping.
			VB_Einzonengebaeude.Beleuchtung = VB_Beleuchtung(VB_Einzonengebaeude.Beleuchtung_Nr)
			VB_Einzonengebaeude.Heizung(0) = VB_Heizung(VB_Einzonengebaeude.Heizung_Nr(0))
			VB_Einzonengebaeude.Warmwasser(0) = VB_Warmwasser(VB_Einzonengebaeude.Warmwasser_Nr(0))

			.DLL_Zone = VB_Einzonengebaeude

			'#############################################################################################################################################
			'Bauteile die zur Zone gehören

			Dim i_BT As Single = 0


			'Fenster
			For Bauteil = 1 To VB_Anzahl_BT_Fenster
				' There is no zone check here, so every window and roof window with a nonzero area
				' belongs to the single zone.
				If VB_BT_Fenster(Bauteil).Flaeche <> 0 Then
					.DLL_Bauteil_Fenster(i_BT) = VB_BT_Fenster(Bauteil)
					i_BT += 1
				End If
			Next

			'Dachfenster
			For Bauteil = 1 To VB_Anzahl_BT_Dachfenster
				If VB_BT_Dachfenster(Bauteil).Flaeche <> 0 Then
					.DLL_Bauteil_Fenster(i_BT) = VB_BT_Dachfenster(Bauteil)
					i_BT += 1
				End If
			Next

			'#############################################################################################################################################

			.DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
			.DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr
			.Berechnung(1)
			.Berechnung(2)

			' The results are written to index 1 of the per-zone arrays, replacing whatever zone 1
			' held there.
			VB_Zonen_Eingaben_Beleuchtung(1) = .DLL_Zone.Beleuchtung
			VB_Zonen_Ergebnisse_Beleuchtung(1) = .DLL_Zone_Ergebnisse
			VB_Einzonengebaeude = .DLL_Zone
		End With
	End Sub

	'###############################################################################################################################################################################################
	'Zonenbilanz Einzonengebäude

	Sub Berechnen_NWB_18599_4_2014_Einzonengebaeude_Referenzgebaeude()
		Dim My18599 As New DLL_18599.Class_18599_4_2014

		My18599.Konstante = VB_Konstante
		With My18599
			.Clear()

			' The same flag rule as in the multizone reference calculation applies:
			' DLL_Referenzgebaeude is set only when Anbau_P9_A4 is off.
			If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then .DLL_Referenzgebaeude = True
			' The profile indices are taken from VB_Einzonengebaeude rather than from the
			' reference object, so both single-zone buildings share the same profiles.
			VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_Normal = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
			VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_WE = VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell)
			VB_Einzonengebaeude_Referenzgebaeude.Nutzungsprofil_Warmwasser = VB_Richtwerte_WW_2018(VB_Einzonengebaeude.RichtwerteWW_Nutzung)
			If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
				' The system numbers come from the reference object's own Nr fields. Each one is
				' then mapped through the actual system's Referenzanlage, as in the multizone
				' case.
				VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung = VB_Beleuchtung_Referenzgebaeude(VB_Beleuchtung(VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung_Nr).Referenzanlage)
				VB_Einzonengebaeude_Referenzgebaeude.Heizung(0) = VB_Heizung_Referenzgebaeude(VB_Heizung(VB_Einzonengebaeude_Referenzgebaeude.Heizung_Nr(0)).Referenzanlage)
				VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0) = VB_Warmwasser_Referenzgebaeude(VB_Warmwasser(VB_Einzonengebaeude_Referenzgebaeude.Warmwasser_Nr(0)).Referenzanlage)
			Else
				' These values are copied from VB_Einzonengebaeude, which holds whatever
				' Berechnen_NWB_18599_4_2014_Einzonengebaeude last wrote back, if that method ran
				' first.
				VB_Einzonengebaeude_Referenzgebaeude.Beleuchtung = VB_Einzonengebaeude.Beleuchtung
				VB_Einzonengebaeude_Referenzgebaeude.Heizung(0) = VB_Einzonengebaeude.Heizung(0)
				VB_Einzonengebaeude_Referenzgebaeude.Warmwasser(0) = VB_Einzonengebaeude.Warmwasser(0)
			End If

			.DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude

			'#############################################################################################################################################
			'Bauteile die zur Zone gehören

			Dim i_BT As Single = 0


			'Fenster
			For Bauteil = 1 To VB_Anzahl_BT_Fenster
				' Every window and roof window with a nonzero area is packed into
				' DLL_Bauteil_Fenster, as for the actual single-zone building.
				If VB_BT_Fenster(Bauteil).Flaeche <> 0 Then
					.DLL_Bauteil_Fenster(i_BT) = VB_BT_Fenster(Bauteil)
					i_BT += 1
				End If
			Next

			'Dachfenster
			For Bauteil = 1 To VB_Anzahl_BT_Dachfenster
				If VB_BT_Dachfenster(Bauteil).Flaeche <> 0 Then
					.DLL_Bauteil_Fenster(i_BT) = VB_BT_Dachfenster(Bauteil)
					i_BT += 1
				End If
			Next

			'#############################################################################################################################################

			.DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
			' The usage condition numbers come from the actual single-zone building, not from the
			' reference object.
			.DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr
			.Berechnung(1)
			.Berechnung(2)

			' The reference results go to index 1 of the reference lighting arrays, replacing
			' whatever zone 1 held there.
			VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(1) = .DLL_Zone.Beleuchtung
			VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1) = .DLL_Zone_Ergebnisse
			' The reference object is replaced by the DLL's zone state after both calculation
			' steps.
			VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
		End With
	End Sub

End Module
