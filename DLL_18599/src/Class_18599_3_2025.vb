' Computes one zone's air-handling results for normal use or for WE use and writes them into the
' public DLL_Zone_Ergebnisse structure. Berechnung first calls Anlagenberechnung for the requested
' use. It then resets every result field of that use to Nullnummer(0) when the zone's
' Luftaufbereitung_Nr is 0, or, for WE only, when WE air handling is switched off. DLL_Zone must
' be set before calling.
Partial Public Class Class_18599_3_2025
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Holds separate _Normal and _WE fields, so each Berechnung call touches only the half that
    ''' matches its Nutzung argument.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarLuftaufbereitungErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal, DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False


    ''' <summary>
    ''' The body is empty, so calling Clear leaves every field, including earlier results,
    ''' unchanged.
    ''' </summary>
    Public Sub Clear()
    End Sub

    Public Sub Berechnung(ByVal Nutzung As VarNutzung)
        ' Runs before the reset below, so for a zone with Luftaufbereitung_Nr = 0 the reset
        ' overrides whatever this call stored.
        Anlagenberechnung(Nutzung)
        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Only a zero Luftaufbereitung_Nr triggers the reset for normal use; any other
                    ' number keeps the computed values.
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

                        ' The specific values and the ce and d stage values are reset together
                        ' with the energy sums, so no stale figure survives.
                        DLL_Zone_Ergebnisse.q_h_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_vh_ce_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_vh_d_Normal = Nullnummer(0)

                        DLL_Zone_Ergebnisse.q_c_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_vc_ce_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_vc_d_Normal = Nullnummer(0)

                        DLL_Zone_Ergebnisse.q_m_Normal = Nullnummer(0)
                    End If
                Case VarNutzung.WE
                    ' Either condition resets the WE fields; for example, Luftaufbereitung_Nr = 3
                    ' with WE switched off still zeroes them.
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
