' Calculates the air-handling results of one zone for one usage profile: normal use (Nutz) or WE.
' Berechnung first calls Anlagenberechnung for that profile. If the zone has no air-handling unit
' assigned, it then overwrites that profile's result fields in DLL_Zone_Ergebnisse with
' Nullnummer(0). For WE, the same happens when air handling is switched off for WE. The caller
' must set DLL_Zone and DLL_Zone_Ergebnisse before calling.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_3_2018

    ''' <summary>
    ''' Berechnung reads DLL_Zone and writes its results into DLL_Zone_Ergebnisse, so both must be
    ''' filled before the call.
    ''' </summary>
    Public Konstante As VarKonstante
    Public DLL_Zone As VarZonen
    Public DLL_Zone_Ergebnisse As VarLuftaufbereitungErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal, DLL_Nutzungsrandbedingung_WE As Single

    Public DLL_Referenzgebaeude As Boolean = False

    Public Sub Clear()

    End Sub


    ''' <summary>
    ''' Any Nutzung value other than Nutz or WE matches no Case below, so only Anlagenberechnung
    ''' affects the results.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)

        ' This runs first, so the resets below replace whatever Anlagenberechnung stored for a
        ' zone without active air handling.
        Anlagenberechnung(Nutzung)

        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Luftaufbereitung_Nr = 0 means no unit is assigned, so every *_Normal energy,
                    ' auxiliary and loss field gets Nullnummer(0).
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
                Case VarNutzung.WE
                    ' Or evaluates both operands, and either one triggers the reset. For example,
                    ' WE switched on with Luftaufbereitung_Nr = 0 still resets every *_WE field.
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
