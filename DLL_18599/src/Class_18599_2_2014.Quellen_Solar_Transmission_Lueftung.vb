Imports System.Math
Imports DLL_Structure

Partial Public Class Class_18599_2_2014

#Region "Wärmequellen"

#Region "solation"
    ''' <summary>
    ''' Only July and September are accumulated. Every other month, and Jahr, keeps the value
    ''' returned by Nullnummer(0).
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_S_op(Nutzung As VarNutzung) As Class_Structure.VarErgebnisse
        Dim Ergebnis As Class_Structure.VarErgebnisse = Nullnummer(0)
        ' This counter and the window counter i are Single but only ever hold whole numbers from 0
        ' upward, one step at a time, so each index lands exactly on an entry.
        Dim a As Single
        Dim i As Single
        ' Every threshold test in both blocks reads this one local value. Changing it moves the
        ' cut-off for opaque parts and windows alike, in July and September.
        Dim Emissionsgrad As Single = 0.8F

        ' The Boolean select runs exactly one of two parallel blocks. Each block walks the opaque
        ' components and then the windows, and both blocks apply the same threshold test. The
        ' blocks differ only in which intensity and U-value fields they read, so a change to the
        ' formula must be made in both.
        Select Case DLL_Referenzgebaeude
            Case False
                ' The loop bound is inclusive, so DLL_Bauteil needs Anzahl_Bauteil + 1
                ' entries. The Single counter is converted to an integer index.
                For a = 0 To Anzahl_Bauteil
                    ' A component counts only when both fields equal exactly 1. Any other value of
                    ' either field skips it for both months, so nothing is added for that
                    ' component.
                    If DLL_Bauteil(a).Zone_Bauteillage = 1 And DLL_Bauteil(a).Opak = 1 Then
                        ' A component adds gain only when its absorbed radiation exceeds
                        ' Formfaktor × 5 × Emissionsgrad × 10, which is Formfaktor × 40 here.
                        ' Otherwise it adds nothing, never a negative value. Example:
                        ' absorption 0.6, intensity 100 and Formfaktor 0.5 give 60 against 20,
                        ' so the net is 40. With RSE 0.04, UWert 0.3 and net area 8, July
                        ' gains 0.04 × 0.3 × 8 × 40 = 3.84.
                        If (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet.Juli > (DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                            ' Opaque parts use the net area, Flaeche minus Abzugsflaeche.
                            Ergebnis.Juli += DLL_Bauteil(a).RSE * DLL_Bauteil(a).UWert * (DLL_Bauteil(a).Flaeche - DLL_Bauteil(a).Abzugsflaeche) * (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet.Juli - DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad) * 10)
                        End If
                        ' September is tested on its own, apart from July, so one component can
                        ' add to one month and not the other. Example: absorption 0.6 and
                        ' Formfaktor 1 give a threshold of 40. July intensity 100 gives 60 and
                        ' adds a net of 20, while September intensity 50 gives 30, fails the test
                        ' and adds nothing.
                        If (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet.September > (DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                            ' This is the same product as for July, with September's intensity in
                            ' both the test and the excess. The two must read the same month, or
                            ' the guard would no longer match the value it protects.
                            Ergebnis.September += DLL_Bauteil(a).RSE * DLL_Bauteil(a).UWert * (DLL_Bauteil(a).Flaeche - DLL_Bauteil(a).Abzugsflaeche) * (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet.September - DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad) * 10)
                        End If
                    End If
                Next a
                ' The loop bound is inclusive, so DLL_Bauteil_Fenster needs
                ' Anzahl_Bauteil_Fenster + 1 entries.
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Only Nutzungsart 5 contributes. Values 0 to 4 add nothing, and any other
                    ' value skips the window as well.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                        Case 5
                            ' Windows are filtered by Nutzungsart and by zone position only.
                            ' Unlike opaque components, no Opak flag is checked.
                            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                                ' The threshold is the same Formfaktor × 40 used for opaque parts,
                                ' built from the window's own absorption, intensity and
                                ' Formfaktor.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                                    ' Windows use their full Flaeche and UWert_Gesamt, with no
                                    ' Abzugsflaeche deducted.
                                    Ergebnis.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                                End If
                                ' Example: absorption 0.5, September intensity 120 and Formfaktor
                                ' 0.5 give 60 against 20. With RSE 0.04, UWert_Gesamt 1.2 and
                                ' Flaeche 2, the window adds 0.04 × 1.2 × 2 × 40 = 3.84.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                                    Ergebnis.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                                End If
                            End If
                        Case 0 To 4
                            Ergebnis.Juli += 0
                            Ergebnis.September += 0
                    End Select
                Next i
            ' This branch runs when DLL_Referenzgebaeude is True. It uses the reference
            ' radiation intensities and reference U-values in place of the real ones.
            Case True
                ' The reference block keeps the same inclusive bounds and the same zone and Opak
                ' filter as the other block. The same components are therefore visited, and only
                ' the values read from them change.
                For a = 0 To Anzahl_Bauteil
                    If DLL_Bauteil(a).Zone_Bauteillage = 1 And DLL_Bauteil(a).Opak = 1 Then
                        ' The test uses the reference intensity. A component can clear the
                        ' threshold in one block and fail it in the other, even though its
                        ' absorption and Formfaktor are the same.
                        If (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet_Referenz.Juli > (DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                            ' Only the U-value and the intensity are swapped for reference fields.
                            ' RSE, net area, absorption and Formfaktor are still the component's
                            ' own values.
                            Ergebnis.Juli += DLL_Bauteil(a).RSE * DLL_Bauteil(a).UWert_Referenz * (DLL_Bauteil(a).Flaeche - DLL_Bauteil(a).Abzugsflaeche) * (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad) * 10)
                        End If
                        ' Example: absorption 0.6, reference September intensity 80 and Formfaktor
                        ' 0.5 give 48 against 20. With RSE 0.04, UWert_Referenz 0.2 and net area
                        ' 10, September gains 0.04 × 0.2 × 10 × 28 = 2.24.
                        If (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet_Referenz.September > (DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                            Ergebnis.September += DLL_Bauteil(a).RSE * DLL_Bauteil(a).UWert_Referenz * (DLL_Bauteil(a).Flaeche - DLL_Bauteil(a).Abzugsflaeche) * (DLL_Bauteil(a).Strahlungsabsorptionsgrad * DLL_Bauteil(a).Strahlungsintensitaet_Referenz.September - DLL_Bauteil(a).Formfaktor * (5 * Emissionsgrad) * 10)
                        End If
                    End If
                Next a
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' The same filter applies here: only Nutzungsart 5 with zone position 1 adds
                    ' anything in the reference case.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                        Case 5
                            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                                    ' The reference window uses UWert_Referenz in place of
                                    ' UWert_Gesamt.
                                    Ergebnis.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                                End If
                                ' The September test pairs the reference intensity with the
                                ' window's own absorption and Formfaktor, as in July.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September > (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad)) * 10) Then
                                    Ergebnis.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September - DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10)
                                End If
                            End If
                        Case 0 To 4
                            Ergebnis.Juli += 0
                            Ergebnis.September += 0
                    End Select
                Next i

        End Select
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Q_S_ti(Nutzung As VarNutzung, Bilanzanteil As Single) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_S_ti(Nutzung As VarNutzung) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
#End Region
#Region "Transmission"
    Public Function Berechnung_Source_Q_T_e(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_T_e(Nutzung As VarNutzung, v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Q_T_u(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_T_u(Nutzung As VarNutzung, v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Q_T_z(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_T_z(Nutzung As VarNutzung, v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Q_T_s(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_T_s(Nutzung As VarNutzung, v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
#End Region
#Region "Lüftung"
    Public Function Berechnung_Source_Q_V_inf(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_V_inf(Nutzung As VarNutzung, v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Q_V_win(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_V_win(Nutzung As VarNutzung, v_e_max As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    ''' <summary>
    ''' The monthly value comes from the mechanical-ventilation coefficient and a reference
    ''' temperature supplied by a helper routine. For each month where v_i_h lies below that
    ''' temperature, the value is the coefficient times the difference, scaled by 0.024, the month's
    ''' day count and Bilanzanteil. Jahr is the sum of the twelve months.
    ''' </summary>
    Public Function Berechnung_Source_Q_V_mech(Nutzung As VarNutzung, Bilanzanteil As Single, v_i_h As Class_Structure.VarErgebnisse, v_i_c As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        ' Nullnummer(0) is the starting value for every month whose condition below is not
        ' met.
        Dim Ergebnis As Class_Structure.VarErgebnisse = Nullnummer(0)
        ' H_V_mech carries two monthly series, the coefficient H_V_mech_v and the comparison value
        ' v_V_mech. Each month below reads both series for the same month.
        Dim H_V_mech As Class_Structure.VarH_V_mech

        ' Non-residential and residential buildings get H_V_mech from different routines.
        If DLL_Wohnbau = False Then
            ' The building type is read once per call, so all twelve months come from the same
            ' helper routine.
            H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            H_V_mech = Berechnung_H_V_mech_WB(Nutzung)
        End If

        ' A month gets a value only when v_i_h is below v_V_mech. Otherwise it keeps its value
        ' from Nullnummer(0).
        If v_i_h.Januar < H_V_mech.v_V_mech.Januar Then
            ' 0.024 is 24 hours per day divided by 1000, so a W/K coefficient times a kelvin
            ' difference times days yields kWh. Example: H_V_mech_v 50, difference 2, 31 days
            ' and Bilanzanteil 1 give 50 × 2 × 0.024 × 31 = 74.4.
            Ergebnis.Januar = H_V_mech.H_V_mech_v.Januar * (H_V_mech.v_V_mech.Januar - v_i_h.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
        End If
        ' Example: H_V_mech_v 50, a difference of 2, 28 days and Bilanzanteil 0.5 give 50 × 2 ×
        ' 0.024 × 28 × 0.5 = 33.6. Bilanzanteil scales every month linearly, so 0 yields 0 for
        ' each month that passes the test.
        If v_i_h.Februar < H_V_mech.v_V_mech.Februar Then
            Ergebnis.Februar = H_V_mech.H_V_mech_v.Februar * (H_V_mech.v_V_mech.Februar - v_i_h.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
        End If
        ' The test is strict. When v_i_h equals v_V_mech the month keeps its starting value
        ' instead of having a zero difference computed.
        If v_i_h.Maerz < H_V_mech.v_V_mech.Maerz Then
            Ergebnis.Maerz = H_V_mech.H_V_mech_v.Maerz * (H_V_mech.v_V_mech.Maerz - v_i_h.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
        End If
        If v_i_h.April < H_V_mech.v_V_mech.April Then
            Ergebnis.April = H_V_mech.H_V_mech_v.April * (H_V_mech.v_V_mech.April - v_i_h.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
        End If
        If v_i_h.Mai < H_V_mech.v_V_mech.Mai Then
            Ergebnis.Mai = H_V_mech.H_V_mech_v.Mai * (H_V_mech.v_V_mech.Mai - v_i_h.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
        End If
        If v_i_h.Juni < H_V_mech.v_V_mech.Juni Then
            Ergebnis.Juni = H_V_mech.H_V_mech_v.Juni * (H_V_mech.v_V_mech.Juni - v_i_h.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
        End If
        ' Each month is tested and set apart from the others, so the gain can appear in some
        ' months and not in their neighbours.
        If v_i_h.Juli < H_V_mech.v_V_mech.Juli Then
            Ergebnis.Juli = H_V_mech.H_V_mech_v.Juli * (H_V_mech.v_V_mech.Juli - v_i_h.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
        End If
        If v_i_h.August < H_V_mech.v_V_mech.August Then
            Ergebnis.August = H_V_mech.H_V_mech_v.August * (H_V_mech.v_V_mech.August - v_i_h.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
        End If
        If v_i_h.September < H_V_mech.v_V_mech.September Then
            Ergebnis.September = H_V_mech.H_V_mech_v.September * (H_V_mech.v_V_mech.September - v_i_h.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
        End If
        If v_i_h.Oktober < H_V_mech.v_V_mech.Oktober Then
            Ergebnis.Oktober = H_V_mech.H_V_mech_v.Oktober * (H_V_mech.v_V_mech.Oktober - v_i_h.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
        End If
        If v_i_h.November < H_V_mech.v_V_mech.November Then
            Ergebnis.November = H_V_mech.H_V_mech_v.November * (H_V_mech.v_V_mech.November - v_i_h.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
        End If
        If v_i_h.Dezember < H_V_mech.v_V_mech.Dezember Then
            Ergebnis.Dezember = H_V_mech.H_V_mech_v.Dezember * (H_V_mech.v_V_mech.Dezember - v_i_h.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
        End If

        ' Jahr is summed only after all twelve months are set, so any later change to a month
        ' leaves it out of date.
        Ergebnis.Jahr = Ergebnis.Januar + Ergebnis.Februar + Ergebnis.Maerz + Ergebnis.April + Ergebnis.Mai + Ergebnis.Juni + Ergebnis.Juli + Ergebnis.August + Ergebnis.September + Ergebnis.Oktober + Ergebnis.November + Ergebnis.Dezember

        ' Jahr includes every month left at its Nullnummer(0) starting value as well as the months
        ' computed above.
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Q_V_z(Nutzung As VarNutzung, Bilanzanteil As Single) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
    Public Function Berechnung_Source_Klima_Q_V_z(Nutzung As VarNutzung, Bilanzanteil As Single) As Class_Structure.VarErgebnisse
        Dim Ergebnis As New Class_Structure.VarErgebnisse
        Return Ergebnis
    End Function
#End Region

#End Region


End Class
