' Runs the plant calculation for one usage period, then overwrites that period's air-handling
' results with Nullnummer(0) when no air-handling unit applies. Berechnung reads the shared
' DLL_Zone and writes DLL_Zone_Ergebnisse, so both must be set before it is called. The Nutzung
' argument keeps the _Normal and _WE result fields apart.
Partial Public Class Class_18599_3_2014

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarLuftaufbereitungErgebnisse

    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
	Public DLL_Referenzgebaeude As Boolean = False

	Public Sub Clear()
	End Sub

	Public Sub Berechnung(Nutzung As VarNutzung)
		'Berechnung des die Nachweise erzeugenden Moduls
		Anlagenberechnung(Nutzung)

		With DLL_Zone
			' A Nutzung value other than Nutz or WE leaves the results as Anlagenberechnung
			' produced them.
			Select Case Nutzung
				'-------------------------------------------------
				Case VarNutzung.Nutz
					' For the normal period only Luftaufbereitung_Nr = 0 triggers the reset of all
					' nineteen _Normal fields.
					If .Luftaufbereitung_Nr = 0 Then
						DLL_Zone_Ergebnisse.Q_vh_f_BW_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_f_BW_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vm_f_BW_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_v_f_BW_aux_Normal = Nullnummer(0)

						DLL_Zone_Ergebnisse.Q_vh_f_HW_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_f_HW_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vm_f_HW_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_v_f_HW_aux_Normal = Nullnummer(0)

						DLL_Zone_Ergebnisse.Q_vh_p_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_p_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vm_p_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_v_p_aux_Normal = Nullnummer(0)

						DLL_Zone_Ergebnisse.q_h_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vh_ce_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vh_d_Normal = Nullnummer(0)

						DLL_Zone_Ergebnisse.q_c_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_ce_Normal = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_d_Normal = Nullnummer(0)

						DLL_Zone_Ergebnisse.q_m_Normal = Nullnummer(0)
					End If

				'-------------------------------------------------
				Case VarNutzung.WE
					' The WE period also resets when WE air handling is off: Luftaufbereitung_Nr =
					' 3 with Luftaufbereitung_WE_eingeschaltet False still sets all nineteen _WE
					' fields to Nullnummer(0).
					If Not .Luftaufbereitung_WE_eingeschaltet Or .Luftaufbereitung_Nr = 0 Then
						DLL_Zone_Ergebnisse.Q_vh_f_BW_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_f_BW_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vm_f_BW_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_v_f_BW_aux_WE = Nullnummer(0)

						DLL_Zone_Ergebnisse.Q_vh_f_HW_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_f_HW_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vm_f_HW_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_v_f_HW_aux_WE = Nullnummer(0)

						DLL_Zone_Ergebnisse.Q_vh_p_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_p_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vm_p_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_v_p_aux_WE = Nullnummer(0)

						DLL_Zone_Ergebnisse.q_h_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vh_ce_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vh_d_WE = Nullnummer(0)

						DLL_Zone_Ergebnisse.q_c_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_ce_WE = Nullnummer(0)
						DLL_Zone_Ergebnisse.Q_vc_d_WE = Nullnummer(0)

						DLL_Zone_Ergebnisse.q_m_WE = Nullnummer(0)
					End If
			End Select
		End With
	End Sub

End Class
